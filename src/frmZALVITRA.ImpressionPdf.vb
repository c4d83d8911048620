' Builds PDF reports with iTextSharp from a pipe-separated UTF-8 file of register records: one
' document per commune and per date pass, or a single document for a user-chosen
' semicolon-separated census file. ImprimerPDF rereads the input for each document and filters
' records by field count and kind fields. It keeps the records whose fields 1 and 2 match the
' commune list entry and passes each to a per-type writer, while collecting index lines in the
' shared DHF array for births, marriages and deaths. Protection then appends a count and notice,
' and TriAlphabetique sorts DHF and appends it as a two-column index. Every routine here
' overwrites the shared form fields ChaineZALVITRA, ChampsBD and nbChampsBD.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO

Partial Public Class frmZALVITRA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Font for the blank spacer paragraphs added by every method here; it is not assigned in this
    ''' code, so it must be set before any of these methods add a spacer.
    ''' </summary>
    Dim Font_Normal As iTextSharp.text.Font
    ''' <summary>
    ''' Index lines for the closing table. Row 0 holds one line per record, with the first party
    ''' first; row 1 is used only for marriages and holds the wife-first variant. Row 2 is never
    ''' written here. The second dimension grows by one column per record, so one spare empty column
    ''' always follows index CompteurFiche - 1.
    ''' </summary>
    Dim DHF(,) As String


    ''' <summary>
    ''' Builds one PDF per commune and per date pass. cas=1 covers only NoCommuneChoisie; any other
    ''' value covers every commune from 0 to NbCommuneZALVITRA - 1. A type with no Case below applies no
    ''' record filter.
    ''' </summary>
    Private Sub ImprimerPDF(ByVal cas As Integer, ByVal type As String)
        'cas=1 -> création d'un fichier pour la commune choisie
        'cas=0 -> création de tous les fichiers pour toutes les communes
        'type = "B/N" pour les états de naissance seuls
        'type = "M" pour les états de mariage : sans contrat
        'type = "M-CM" pour les états de mariage : contrat seuls
        ' type = "Tous" pour les états de naissance et mariage
        'type = "S/D" pour les états de sépultures et décès

        Dim SR As StreamReader = Nothing
        ' Document for the current commune and pass; it is created by CréerFichierSortiePDF and
        ' closed at the end of each pass.
        Dim doc As Document
        Dim i As Integer
        ' Number of records written to the current document; it restarts at 0 for each pass and
        ' feeds Protection, TriAlphabetique, the status label and the empty-file check.
        Dim CompteurFiche As Integer
        Dim DateFiche As String = Nothing

        doc = Nothing

        'boucle sur les communes
        Dim CommuneDebut As Integer
        Dim CommuneFin As Integer
        ' Example: with cas=0 and NbCommuneZALVITRA=5, communes 0 to 4 are processed; with cas=1
        ' the range is the single index NoCommuneChoisie.
        If cas = 1 Then
            CommuneDebut = NoCommuneChoisie
            CommuneFin = NoCommuneChoisie
        Else
            CommuneDebut = 0
            CommuneFin = NbCommuneZALVITRA - 1
        End If

        'définition des types de récupération
        Dim RecupTypeDebut As Integer
        Dim RecupTypeFin As Integer
        ' B/N, M and S/D get two passes: u=1 keeps acts up to 1792-12-31 and u=2 keeps 1793
        ' onward. Every other type, M-CM included, gets the single pass u=3. The date Select below
        ' has no case for 3, so those types have no date filter.
        If type = "B/N" Or type = "M" Or type = "S/D" Then
            RecupTypeDebut = 1
            RecupTypeFin = 2
        Else
            RecupTypeDebut = 3
            RecupTypeFin = 3
        End If

        ' The bar range matches the commune index range, and its value is set to i at the start of
        ' each pass.
        pgrBar.Minimum = CommuneDebut
        pgrBar.Maximum = CommuneFin

        For i = CommuneDebut To CommuneFin

            ' DHF is reset once per commune, not per pass. The second pass overwrites entries from
            ' index 0 because CompteurFiche restarts.
            ReDim DHF(2, 0)

            ' u is passed to CréerFichierSortiePDF, which creates a separate output per pass.
            ' fsPdf and NomFichierSortie, which are closed and reported below, are not set in this
            ' method.
            For u = RecupTypeDebut To RecupTypeFin
                Try

                    ' The whole input file is reread for every commune and pass. For example, 10
                    ' communes of type B/N mean 20 full reads.
                    SR = New StreamReader(NomFichierEntree, System.Text.Encoding.UTF8)
                    doc = CréerFichierSortiePDF(type, i, u)
                    CompteurFiche = 0

                    pgrBar.Value = i
                    pgrBar.Refresh()

                    While SR.Peek <> -1

                        ChaineZALVITRA = SR.ReadLine()
                        ' nbChampsBD is the field count after splitting on "|". Each record kind
                        ' is recognised by one of two accepted counts, such as 39 or 40 for
                        ' births.
                        ChampsBD = ChaineZALVITRA.Split("|"c)
                        nbChampsBD = UBound(ChampsBD) + 1

                        ' Each Case identifies the record kind by field count and by the kind
                        ' letter in field 5, and Continue While skips records that don't match. A
                        ' type with no Case here passes every line through to the commune check.
                        Select Case type
                            Case "B/N"
                                'vérifier si l'enregistrement est une naissance
                                If nbChampsBD = 39 Or nbChampsBD = 40 Then
                                    'on vérifie que c'est un acte de naissance
                                    If ChampsBD(5) <> "N" Then
                                        Continue While
                                    End If
                                Else
                                    Continue While
                                End If
                            Case "M"
                                ' M and M-CM read the same marriage records and split them on
                                ' whether field 3 contains "contrat". ToLower makes that test
                                ' case-insensitive, so each marriage goes to exactly one of the
                                ' two types.
                                If nbChampsBD = 69 Or nbChampsBD = 70 Then
                                    'C'est un acte de mariage
                                    If ChampsBD(5) = "M" Then
                                        'on vérifie si le mariage a été établi sur contrat
                                        If ChampsBD(3).ToLower.Contains("contrat") Then
                                            Continue While
                                        End If
                                    Else
                                        Continue While
                                    End If
                                Else
                                    Continue While
                                End If
                            Case "M-CM"
                                If nbChampsBD = 69 Or nbChampsBD = 70 Then
                                    'C'est un acte de mariage
                                    If ChampsBD(5) = "M" Then
                                        'on vérifie si le mariage a été établi sur contrat
                                        If Not ChampsBD(3).ToLower.Contains("contrat") Then
                                            Continue While
                                        End If
                                    Else
                                        Continue While
                                    End If
                                Else
                                    Continue While
                                End If
                            Case "S/D"
                                If nbChampsBD = 47 Or nbChampsBD = 48 Then
                                    'C'est un acte de décès
                                    If ChampsBD(5) <> "D" Then
                                        Continue While
                                    End If
                                Else
                                    Continue While
                                End If
                            ' Type V records share the 73/74 field count and are told apart by the
                            ' code in field 10. RE, N10, N20 and N30 must match exactly.
                            Case "V-RE-Recensement"
                                'C'est un acte de recensement
                                If nbChampsBD = 73 Or nbChampsBD = 74 Then
                                    If ChampsBD(5) = "V" Then
                                        'c'est l'écriture d'un seul recensement dans le fichier Pdf
                                        If ChampsBD(10) <> "RE" Then
                                            Continue While
                                        End If
                                    Else
                                        Continue While
                                    End If
                                Else
                                    Continue While
                                End If
                            Case "V-N10-NotairePartage"
                                'C'est un acte de partage notarié dans le tableau des saignées
                                If nbChampsBD = 73 Or nbChampsBD = 74 Then
                                    If ChampsBD(5) = "V" Then
                                        If ChampsBD(10) <> "N10" Then
                                            Continue While
                                        End If
                                    Else
                                        Continue While
                                    End If
                                Else
                                    Continue While
                                End If
                            Case "V-N20-NotaireDivers"
                                'C'est un acte notarié divers
                                If nbChampsBD = 73 Or nbChampsBD = 74 Then
                                    If ChampsBD(5) = "V" Then
                                        If ChampsBD(10) <> "N20" Then
                                            Continue While
                                        End If
                                    Else
                                        Continue While
                                    End If
                                Else
                                    Continue While
                                End If
                            Case "V-N30-ControleActe"
                                'C'est un contrôle des actes
                                If nbChampsBD = 73 Or nbChampsBD = 74 Then
                                    If ChampsBD(5) = "V" Then
                                        If ChampsBD(10) <> "N30" Then
                                            Continue While
                                        End If
                                    Else
                                        Continue While
                                    End If
                                Else
                                    Continue While
                                End If
                            Case "V-Migrant"
                                'C'est un acte de migrant
                                If nbChampsBD = 73 Or nbChampsBD = 74 Then
                                    If ChampsBD(5) = "V" Then
                                        ' Unlike the other V types, this is a case-sensitive
                                        ' substring test, so any field 10 code that contains "MIG"
                                        ' is accepted.
                                        If Not ChampsBD(10).Contains("MIG") Then
                                            Continue While
                                        End If
                                    Else
                                        Continue While
                                    End If
                                Else
                                    Continue While
                                End If
                        End Select

                        ' The literal "NULL" becomes an empty string before the commune match, the
                        ' writers and the index lines, so none of them ever see it.
                        For m = 0 To nbChampsBD - 1
                            If ChampsBD(m) = "NULL" Then
                                ChampsBD(m) = ""
                            End If
                        Next

                        'si l'enregistrement correspond à celui de la commune choisie
                        'on écrit dans le fichier sortie
                        ChaineZALVITRA = ChampsBD(1) & "|" & ChampsBD(2)

                        ' Prefix match of "INSEE|Name | " against the list entry built by
                        ' Demarrage, with field 1 and field 2 exactly as they appear in the file.
                        If lstCommune.Items(i).ToString.StartsWith(ChaineZALVITRA & " | ") Then

                            'choix de la zone pour la date de l'acte
                            'pour trier les enregistrements par ordre alphabétique
                            'naissance 31 : date de l'acte
                            'mariage 61: date du mariage
                            'décès : 39 : date de l'acte

                            Select Case type
                                ' The sort date is taken from field 31 for births, 61 for
                                ' marriages and 39 for deaths. Field 6, not this one, goes into
                                ' the index line.
                                Case "B/N"
                                    DateFiche = ChampsBD(31) ' 1793-01-01--1792
                                Case "M", "M-CM"
                                    DateFiche = ChampsBD(61)
                                Case "S/D"
                                    DateFiche = ChampsBD(39)
                            End Select

                            'on retienct les actes dont la date est inférieure à 1793
                            'y compris BMS (1792)

                            If type = "B/N" Or type = "M" Or type = "M-CM" Or type = "S/D" Then
                                ' Dates are compared as strings, which works for yyyy-mm-dd text.
                                ' "1792-06-15" passes the u=1 test, while "1793-01-01" is rejected
                                ' in pass 1 and kept in pass 2 because it is not below
                                ' "1793-00-00". An empty date sorts below both bounds, so it goes
                                ' only to pass 1.
                                Select Case u
                                    Case 1
                                        If DateFiche <= "1792-12-31" Then
                                            'garder
                                        Else
                                            'refuser
                                            Continue While
                                        End If
                                    Case 2
                                        'pour la période de 1793 on ne retient que les dates après le 1793-01-01
                                        If DateFiche < "1793-00-00" Then
                                            'refuser
                                            Continue While
                                        Else
                                            'garder
                                        End If
                                End Select
                            End If

                            'écriture de la fiche selon l'état choisi--------------------
                            Select Case type
                                ' Each kind has its own writer. For B/N, M and S/D an index line
                                ' is built from fields 10 and 11 (plus 28 and 29 for the spouse)
                                ' and field 6. Then ReDim Preserve grows the last dimension: after
                                ' the third record, CompteurFiche=2 and DHF becomes DHF(2,3).
                                Case "B/N"
                                    EtatNaissancePDF(doc, ChampsBD)
                                    DHF(0, CompteurFiche) = ChampsBD(10) & " " & ChampsBD(11) & " ° le " & ChampsBD(6)
                                    ReDim Preserve DHF(2, CompteurFiche + 1)
                                Case "M", "M-CM"
                                    EtatMariagePDF(doc, ChampsBD)
                                    DHF(0, CompteurFiche) = ChampsBD(10) & " " & ChampsBD(11) & " x " & ChampsBD(28) & " " & ChampsBD(29) & " le " & ChampsBD(6)
                                    DHF(1, CompteurFiche) = ChampsBD(28) & " " & ChampsBD(29) & " x " & ChampsBD(10) & " " & ChampsBD(11) & " le " & ChampsBD(6)
                                    ReDim Preserve DHF(2, CompteurFiche + 1)
                                Case "S/D"
                                    EtatDecesPDF(doc, ChampsBD)
                                    DHF(0, CompteurFiche) = ChampsBD(10) & " " & ChampsBD(11) & " † le " & ChampsBD(6)
                                    ReDim Preserve DHF(2, CompteurFiche + 1)
                                ' Type V records add no DHF lines, and the Select after the loop
                                ' sends them to no index.
                                Case "V-RE-Recensement"
                                    EtatRecensementPDF(doc, ChampsBD)
                                Case "V-N10-NotairePartage"
                                    EtatNotairePartagePDF(doc, ChampsBD)
                                Case "V-N20-NotaireDivers"
                                    EtatNotaireDiversPDF(doc, ChampsBD)
                                Case "V-N30-ControleActe"
                                    EtatControleActePDF(doc, ChampsBD)
                                Case "V-Migrant"
                                    EtatMigrantPDF(doc, ChampsBD)
                            End Select

                            ' Only records that passed the kind, commune and date filters are
                            ' counted.
                            CompteurFiche = CompteurFiche + 1
                        End If

                    End While

                    ' The notice is appended after the records. For B/N, M, M-CM and S/D with at
                    ' least one record, TriAlphabetique adds the index and calls Protection again,
                    ' so the notice appears twice in those documents.
                    Protection(doc, CompteurFiche)

                    ' Tri Pdf

                    Select Case type
                        Case "B/N", "S/D"
                            ' tri=1 prints a single list in two columns; tri=2 prints the
                            ' husband-first and wife-first lists side by side.
                            TriAlphabetique(doc, CompteurFiche, 1)

                        Case "M", "M-CM"
                            TriAlphabetique(doc, CompteurFiche, 2)
                    End Select

                    ' The reader, the document and then the output stream are closed before the
                    ' empty file is deleted below.
                    SR.Close()
                    doc.Close()
                    fsPdf.Close()

                    ' The label shows the commune as a 1-based number, followed by the output file
                    ' name and the record count.
                    lblFichierTraite.Text = (i + 1).ToString & "  " & Path.GetFileName(NomFichierSortie) & "   - " & CompteurFiche.ToString & " fiches"
                    lblFichierTraite.Refresh()
                    Me.Refresh()
                    ' A document with no records is still created and closed, and is then removed
                    ' here.
                    If CompteurFiche = 0 Then
                        My.Computer.FileSystem.DeleteFile(NomFichierSortie)
                    End If

                Catch ex As Exception
                    ' After the message, the open handles are closed and the loop goes on to the
                    ' next pass or commune. doc.IsOpen avoids closing a document twice.
                    MsgBox("Erreur dans 'ImprimerPDF' " & ex.Message)
                    If SR IsNot Nothing Then SR.Close()
                    If doc IsNot Nothing AndAlso doc.IsOpen() Then doc.Close()
                    If fsPdf IsNot Nothing Then fsPdf.Close()
                End Try

            Next

        Next

    End Sub

    ''' <summary>
    ''' Builds a fixed sample PDF at c:\temp\Fichier.pdf containing a four-column table with mixed
    ''' cell and default-cell settings, then opens it with the shell's default viewer.
    ''' </summary>
    Private Sub PlusieursColonnes()
        Dim Doc As Document
        Doc = Nothing
        Dim Table1 As PdfPTable
        Dim Ligne As Phrase
        Ligne = Nothing
        Dim Police As iTextSharp.text.Font
        Police = Nothing
        Dim cell As PdfPCell


        Try

            ' Both the output path and the titles passed to CreeDocumentPdf are fixed strings
            ' here.
            Doc = CreeDocumentPdf("c:\temp\Fichier.pdf", "Naissance-Mariage-Deces", "23999-Commune")

            Table1 = New PdfPTable(4)
            Table1.WidthPercentage = 100
            ' Four equal relative widths across the full page width.
            Dim Largeur() As Single = {25, 25, 25, 25}
            Table1.SetWidths(Largeur)
            Table1.SpacingBefore = 20
            cell = New PdfPCell(New Phrase("Header spanning 3 columns"))
            Police = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 8, iTextSharp.text.Font.ITALIC, BaseColor.GREEN)
            Ligne = New Phrase("police", Police)
            cell.Phrase = Ligne
            ' Colspan 4 makes this first cell fill a whole row of the four-column table.
            cell.Colspan = 4
            cell.Border = 2
            cell.BorderColor = BaseColor.RED
            cell.BorderWidth = 3
            ' In iTextSharp, 15 is all four sides (TOP 1 + BOTTOM 2 + LEFT 4 + RIGHT 8), and it
            ' replaces the bottom-only value 2 set above.
            cell.Border = 15
            Table1.AddCell(cell)
            ' The same cell object is added again with span 1 and no border, after its first use
            ' at full row width.
            cell.Colspan = 1
            cell.Border = 0
            Table1.AddCell(cell)
            Table1.AddCell("coucou")

            Ligne = New Phrase("qdqdqsd", Police)
            cell.Phrase = Ligne

            Table1.AddCell(cell)
            Table1.AddCell("hola")
            Table1.AddCell("hej")
            Table1.AddCell("hi")


            ' DefaultCell settings apply only to cells added afterwards from a Phrase or a string,
            ' not to cells already added.
            Table1.DefaultCell.Colspan = 1
            Table1.DefaultCell.Border = 0
            Table1.DefaultCell.Phrase = Ligne
            Ligne = New Phrase("Hello", New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 8, iTextSharp.text.Font.NORMAL, BaseColor.BLACK))
            Table1.AddCell(Ligne)
            Table1.AddCell("salut")
            Table1.AddCell("hola")
            Table1.AddCell("hej")
            Table1.AddCell("hi")


            Doc.Add(Table1)

        Catch ex As Exception
            MsgBox("Erreur sur le fichier Pdf" & ex.Message)

        End Try


        ' The close and viewer launch run even after a caught error, as long as the document was
        ' created.
        If Doc IsNot Nothing Then
            Doc.Close()

            System.Diagnostics.Process.Start("c:\temp\Fichier.pdf")
        End If

    End Sub
    ''' <summary>
    ''' Sorts the DHF index lines and appends them to Doc as a borderless two-column table followed
    ''' by a second Protection notice. compt is the number of filled columns in DHF. tri=1 sorts row
    ''' 0 only; tri=2 also sorts row 1.
    ''' </summary>
    Private Sub TriAlphabetique(ByRef Doc As Document, ByVal compt As Integer, ByVal tri As Integer)

        Dim Font10 As iTextSharp.text.Font
        Font10 = Nothing
        Dim Ligne As Phrase
        Ligne = Nothing
        Dim Table1 As PdfPTable
        Table1 = Nothing

        Dim Largeur() As Single = {50, 50}
        Dim j As Integer
        Dim Encore As Boolean = False
        Dim temp As String = Nothing

        j = 0


        ' With no records, nothing is sorted or added, and Doc gets only the notice already
        ' written by the caller.
        If compt = 0 Then
            Exit Sub

        Else

            j = compt
            Encore = False

            ' Bubble sort on row 0 using string comparison: each pass moves the largest remaining
            ' line to index j-1, then j shrinks by one. Encore stays True only after a pass with
            ' no swap, which ends the loop.
            While Encore = False

                Encore = True
                For i As Integer = 0 To j - 2
                    If DHF(0, i) > DHF(0, i + 1) Then

                        temp = DHF(0, i)
                        DHF(0, i) = DHF(0, i + 1)
                        DHF(0, i + 1) = temp

                        Encore = False


                    End If

                Next

                j = j - 1

            End While


            ' Row 1 is sorted on its own, so the two cells of a printed row usually belong to
            ' different marriages. Each column is an independent alphabetical list.
            If tri = 2 Then

                j = compt
                Encore = False

                While Encore = False

                    Encore = True

                    For i As Integer = 0 To j - 2
                        If DHF(1, i) > DHF(1, i + 1) Then

                            temp = DHF(1, i)
                            DHF(1, i) = DHF(1, i + 1)
                            DHF(1, i + 1) = temp

                            Encore = False

                        End If

                    Next

                    j = j - 1

                End While

            End If

            ' Three spacer lines separate the index from the notice above it.
            Doc.Add(New Paragraph(9, "  ", Font_Normal))
            Doc.Add(New Paragraph(9, "  ", Font_Normal))
            Doc.Add(New Paragraph(9, "  ", Font_Normal))


            ' Two equal borderless columns in 8-point Helvetica.
            Table1 = New PdfPTable(2)
            Table1.WidthPercentage = 100
            Table1.SetWidths(Largeur)

            Table1.DefaultCell.Colspan = 1
            Table1.DefaultCell.Border = 0
            Font10 = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 8, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)


            Select Case tri
                Case 1
                    Dim EstPair As Integer
                    Dim z As Integer
                    EstPair = compt Mod 2

                    For i As Integer = 0 To (compt \ 2) - 1 + EstPair
                        ChaineZALVITRA = DHF(0, i)

                        Ligne = New Phrase(ChaineZALVITRA, Font10)
                        Table1.AddCell(Ligne)
                        z = i + compt \ 2 + EstPair

                        If z < compt Then
                            ChaineZALVITRA = DHF(0, z)
                        Else
                            ChaineZALVITRA = ""
                        End If

                        Ligne = New Phrase(ChaineZALVITRA, Font10)
                        Table1.AddCell(Ligne)
                    Next

                ' One row per marriage index, with position i of each separately sorted list
                ' printed side by side.
                Case 2
                    'tri2 =2 pour les mariages avec tri alphabetique pour le nom le prénom de chaque époux

                    For i As Integer = 0 To compt - 1
                        ChaineZALVITRA = DHF(0, i)

                        Ligne = New Phrase(ChaineZALVITRA, Font10)
                        Table1.AddCell(Ligne)

                        ChaineZALVITRA = DHF(1, i)

                        Ligne = New Phrase(ChaineZALVITRA, Font10)
                        Table1.AddCell(Ligne)
                    Next

            End Select

            Doc.Add(Table1)
            ' Adds a second count line and notice after the index.
            Protection(Doc, compt)

        End If

    End Sub

    ''' <summary>
    ''' Appends the closing footer to Doc: spacers, a centred bold line giving compt, and a
    ''' three-line red notice. ChaineZALVITRA is overwritten along the way.
    ''' </summary>
    Private Sub Protection(ByVal Doc As Document, ByVal compt As Integer)
        Dim Font10 As iTextSharp.text.Font
        Font10 = Nothing
        Dim Ligne As Paragraph
        Ligne = Nothing

        Doc.Add(New Paragraph(9, "  ", Font_Normal))
        Doc.Add(New Paragraph(9, "  ", Font_Normal))
        Doc.Add(New Paragraph(9, "  ", Font_Normal))

        Font10 = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 9, iTextSharp.text.Font.BOLD, BaseColor.BLACK)
        ChaineZALVITRA = "Ce document comporte " & compt.ToString & " actes."

        Ligne = New Paragraph(ChaineZALVITRA, Font10)
        Ligne.Alignment = Element.ALIGN_CENTER
        Doc.Add(Ligne)

        Doc.Add(New Paragraph(9, "  ", Font_Normal))
        Doc.Add(New Paragraph(9, "  ", Font_Normal))

        Font10 = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, BaseColor.RED)
        ChaineZALVITRA = "Les données présentes sur ce site sont le fruit du travail de nombreux bénévoles."
        Ligne = New Paragraph(ChaineZALVITRA, Font10)
        Ligne.Alignment = Element.ALIGN_CENTER
        Doc.Add(Ligne)

        ChaineZALVITRA = "Il est interdit de faire un usage commercial de ces données"
        Ligne = New Paragraph(ChaineZALVITRA, Font10)
        Ligne.Alignment = Element.ALIGN_CENTER
        Doc.Add(Ligne)

        ChaineZALVITRA = "ou de les redistribuer sur CD ou tout autre support."
        Ligne = New Paragraph(ChaineZALVITRA, Font10)
        Ligne.Alignment = Element.ALIGN_CENTER
        Doc.Add(Ligne)


    End Sub

    ''' <summary>
    ''' Lets the user pick a semicolon-separated text file and writes all its 64-field lines into a
    ''' single PDF with the same footer as Protection. The first two lines are headers: Tete2 goes
    ''' to the document creation and Tete1 to each record writer.
    ''' </summary>
    Public Sub RepriseRecensementPDF_NESERTARIEN()

        'fonction qui récupère les informations des recensements pour en faire une restitution Pdf à partir
        'du fichier texte

        'Pour une meilleure compréhension les attributs débutent à 1

        Dim openi As OpenFileDialog = New OpenFileDialog
        Dim SR As StreamReader = Nothing

        Dim doc As Document = Nothing
        Dim p As Paragraph

        Dim NomFic As String = Nothing

        Try

            openi.InitialDirectory = sDirSaisieacte
            openi.Title = "Choisir un fichier..."
            ' Filtres et choix de l'extension par défaut
            openi.Filter = "Fichiers (*.txt)|*.txt|Tous les fichiers  (*.*)|*.*"
            openi.Multiselect = False
            openi.FilterIndex = 1
            openi.ValidateNames = True

            ' If the dialog is cancelled, NomFic stays Nothing and the method exits before any
            ' file is opened.
            If openi.ShowDialog = Windows.Forms.DialogResult.OK Then
                NomFic = openi.FileName
            End If

            If String.IsNullOrEmpty(NomFic) Then
                Exit Sub
            End If

            ' The file is read with the system's default ANSI code page, not the UTF-8 that
            ' ImprimerPDF uses.
            SR = New StreamReader(NomFic, System.Text.Encoding.Default)

            Dim Tete1 As String = SR.ReadLine()
            Dim Tete2 As String = SR.ReadLine()

            ' doc is Nothing before this call, and the doc.Add calls below need it to be set once
            ' the call returns.
            CréerFichierRepriseRecensementPDF(doc, NomFic, Tete2)

            Dim CompteurFiche As Integer = 0

            'boucle sur les communes
            Dim i As Integer
            ' i is never assigned in this method, so the progress value below and the number in
            ' the label come from its default of 0.
            Dim k As Integer

            pgrBar.Minimum = 0
            pgrBar.Value = i
            pgrBar.Refresh()

            While SR.Peek <> -1

                ChaineZALVITRA = SR.ReadLine()
                ChampsBD = ChaineZALVITRA.Split(";"c)
                nbChampsBD = UBound(ChampsBD) + 1

                ' Lines with any field count other than 64 are skipped without being counted.
                If nbChampsBD = 64 Then

                    For k = 0 To nbChampsBD - 1
                        If ChampsBD(k) = "NULL" Then
                            ChampsBD(k) = ""
                        End If
                    Next
                    EtatRepriseRecensementPDF(doc, ChampsBD, Tete1)
                    CompteurFiche = CompteurFiche + 1

                End If

            End While

            ' Same footer as Protection, written inline with CompteurFiche as the count.
            doc.Add(New Paragraph(9, "  ", Font_Normal))
            doc.Add(New Paragraph(9, "  ", Font_Normal))
            doc.Add(New Paragraph(9, "  ", Font_Normal))

            Dim Font10 As iTextSharp.text.Font
            Font10 = Nothing
            Font10 = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 9, iTextSharp.text.Font.BOLD, BaseColor.BLACK)
            ChaineZALVITRA = "Ce document comporte " & CompteurFiche.ToString & " actes."

            p = New Paragraph(ChaineZALVITRA, Font10)
            p.Alignment = Element.ALIGN_CENTER
            doc.Add(p)
            doc.Add(New Paragraph(9, "  ", Font_Normal))
            doc.Add(New Paragraph(9, "  ", Font_Normal))

            Font10 = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, BaseColor.RED)
            ChaineZALVITRA = "Les données présentes sur ce site sont le fruit du travail de nombreux bénévoles."
            p = New Paragraph(ChaineZALVITRA, Font10)
            p.Alignment = Element.ALIGN_CENTER
            doc.Add(p)

            ChaineZALVITRA = "Il est interdit de faire un usage commercial de ces données"
            p = New Paragraph(ChaineZALVITRA, Font10)
            p.Alignment = Element.ALIGN_CENTER
            doc.Add(p)

            ChaineZALVITRA = "ou de les redistribuer sur CD ou tout autre support."
            p = New Paragraph(ChaineZALVITRA, Font10)
            p.Alignment = Element.ALIGN_CENTER
            doc.Add(p)

            SR.Close()
            doc.Close()

            ' Because i stays 0, the label always starts with 1. NomFichierSortie is not set in
            ' this method.
            lblFichierTraite.Text = (i + 1).ToString & "  " & Path.GetFileName(NomFichierSortie) & "   - " & CompteurFiche.ToString & " fiches"
            lblFichierTraite.Refresh()
            Me.Refresh()
            ' As in ImprimerPDF, the output is deleted when no line qualified.
            If CompteurFiche = 0 Then
                My.Computer.FileSystem.DeleteFile(NomFichierSortie)
            End If
        Catch ex As Exception
            ' The error text names ImprimerPDF even here. The reader and the document are closed
            ' if they were opened.
            MsgBox("Erreur dans 'ImprimerPDF'" & ex.Message)
            If SR IsNot Nothing Then SR.Close()
            If doc IsNot Nothing AndAlso doc.IsOpen() Then doc.Close()
        End Try


    End Sub

End Class
