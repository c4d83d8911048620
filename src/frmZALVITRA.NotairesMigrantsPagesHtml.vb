' Produces two kinds of output: text blocks for one record held in a fiche() string array, written
' as RTF lines or as iTextSharp paragraphs, and HTML index pages that list which PDF files exist
' for a commune. The Etat methods read fixed positions of fiche(), build each line in the shared
' ChaineZALVITRA string and write it straight away; they never open or close the StreamWriter or
' Document they are given. CreeFichiersIndexHtm_OLD walks the commune folders and writes each page
' frame from the HTML fragment fields below. Between the frame parts it calls six row writers in a
' fixed order, which scan the folder's file list for fixed name suffixes and emit table rows
' holding either a link or blank cells. CreeFichiersIndexHtm_NESERTPLUS instead fills the HTML
' template with the commune chosen on the form.
Imports System.IO

Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class frmZALVITRA
    Inherits System.Windows.Forms.Form

#Region "Déclaration des Variables"

    ''' <summary>
    ''' HTML has two uses. CreeFichiersIndexHtm_OLD writes it unchanged as a top-level index.htm,
    ''' and CreeFichiersIndexHtm_NESERTPLUS uses it as a template whose "COMMUNE" and "INSEE" text
    ''' is replaced.
    ''' </summary>
    Dim HTML As String
    ''' <summary>
    ''' A folder page is written in this order: ENTETE1, the &lt;title&gt; line, ENTETE2, then
    ''' TEXTE11 + heading + TEXTE12, then the table rows, then FIN.
    ''' </summary>
    Dim ENTETE1 As String
    Dim ENTETE2 As String
    Dim TEXTE11 As String
    Dim TEXTE12 As String
    Dim FIN As String

#End Region


#Region "Etats PDF des pages html"

    ''' <summary>
    ''' Writes one record as RTF lines to an already open writer, ending every line with a paragraph
    ''' mark. Unlike the PDF version, the fiche(62) text is written in one piece and is not split at
    ''' "§".
    ''' </summary>
    Private Sub EtatNotaireDiversRTF(ByRef SW As System.IO.StreamWriter, ByVal fiche() As String)
        ' G and N switch RTF bold on and off, so only the date and the two party names come out
        ' bold. P is the RTF paragraph break appended to every line.
        Dim G = "\b "
        Dim N = "\b0 "
        Dim P = "\par"

        ' PreparerDate turns fiche(65) into the text that follows "Le" on the first line.
        Dim dtac = PreparerDate(fiche(65))

        'Evènement
        ChaineZALVITRA = "Le " & G & dtac & N & " acte notarié divers de type '" & fiche(3) & "' à " & fiche(1) & "-" & fiche(2) & " entre "
        SW.WriteLine(ChaineZALVITRA & P)
        ChaineZALVITRA = " " & G & fiche(12) & " " & fiche(13) & N & " (" & fiche(18) & ")"
        SW.WriteLine(ChaineZALVITRA & P)
        ChaineZALVITRA = " et "
        SW.WriteLine(ChaineZALVITRA & P)
        ChaineZALVITRA = " " & G & fiche(31) & " " & fiche(32) & N & " (" & fiche(37) & ")"
        SW.WriteLine(ChaineZALVITRA & P)

        ' The witness heading is written only if at least one of the four witnesses has something
        ' in its first or second field. The third field of a witness never triggers the heading on
        ' its own.
        If fiche(50) <> "" Or fiche(51) <> "" Or fiche(53) <> "" Or fiche(54) <> "" Or fiche(56) <> "" Or fiche(57) <> "" Or fiche(59) <> "" Or fiche(60) <> "" Then
            ChaineZALVITRA = " devant les témoins suivants :"
            SW.WriteLine(ChaineZALVITRA & P)
            ' A witness line appears when either name field is set, and its third field always
            ' goes in parentheses. With fiche(50)="A", fiche(51)="" and fiche(52)="", the line
            ' reads " Témoin 1 : A  ()".
            If fiche(50) <> "" Or fiche(51) <> "" Then
                ChaineZALVITRA = " Témoin 1 : " & fiche(50) & " " & fiche(51) & " (" & fiche(52) & ")"
                SW.WriteLine(ChaineZALVITRA & P)
            End If
            If fiche(53) <> "" Or fiche(54) <> "" Then
                ChaineZALVITRA = " Témoin 2 : " & fiche(53) & " " & fiche(54) & " (" & fiche(55) & ")"
                SW.WriteLine(ChaineZALVITRA & P)
            End If
            If fiche(56) <> "" Or fiche(57) <> "" Then
                ChaineZALVITRA = " Témoin 3 : " & fiche(56) & " " & fiche(57) & " (" & fiche(58) & ")"
                SW.WriteLine(ChaineZALVITRA & P)
            End If
            If fiche(59) <> "" Or fiche(60) <> "" Then
                ChaineZALVITRA = " Témoin 4 : " & fiche(59) & " " & fiche(60) & " (" & fiche(61) & ")"
                SW.WriteLine(ChaineZALVITRA & P)
            End If
        End If

        ' The fiche(62) text is written as one line, so any "§" characters in it stay in the RTF
        ' output as literal text.
        If fiche(62) <> "" Then
            ChaineZALVITRA = " " & fiche(62)
            SW.WriteLine(ChaineZALVITRA & P)
        End If

        If fiche(69) <> "" Then
            ChaineZALVITRA = " Dépouilleur : " & fiche(69)
            SW.WriteLine(ChaineZALVITRA & P)
        End If

        ' The extra empty paragraph leaves a blank line before the next record that the caller
        ' writes to the same stream.
        SW.WriteLine(P)

    End Sub

    ''' <summary>
    ''' PDF counterpart of EtatNotaireDiversRTF, reading the same fiche() positions. The whole first
    ''' line and both party lines use Font_Gras, while "et" and the witness lines use Font_Normal.
    ''' Every paragraph is built with a leading of 9.
    ''' </summary>
    Private Sub EtatNotaireDiversPDF(ByRef Doc As iTextSharp.text.Document, ByVal fiche() As String)

        Dim dtac = PreparerDate(fiche(65))

        'Evènement
        ChaineZALVITRA = "Le " & dtac & " acte notarié divers de type '" & fiche(3) & "' à " & fiche(1) & "-" & fiche(2) & " entre "
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))
        ChaineZALVITRA = fiche(12) & " " & fiche(13) & " (" & fiche(18) & ")"
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))
        ChaineZALVITRA = "    et"
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        ChaineZALVITRA = fiche(31) & " " & fiche(32) & " (" & fiche(37) & ")"
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))

        ' The heading test is the same as in the RTF version. The per-witness tests below differ:
        ' they also look at the third field and reject placeholders.
        If fiche(50) <> "" Or fiche(51) <> "" Or fiche(53) <> "" Or fiche(54) <> "" Or fiche(56) <> "" Or fiche(57) <> "" Or fiche(59) <> "" Or fiche(60) <> "" Then
            ChaineZALVITRA = " devant les témoins suivants :"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))

            ' A witness is skipped when all three of its fields are empty, or when all three are
            ' exactly "...". For example, ("...", "...", "...") is skipped, but ("Jean", "...",
            ' "...") is printed, "..." included.
            If (fiche(50) <> "" Or fiche(51) <> "" Or fiche(52) <> "") And (fiche(50) <> "..." Or fiche(51) <> "..." Or fiche(52) <> "...") Then
                ChaineZALVITRA = "Témoin 1 : " & fiche(50) & " " & fiche(51) & " (" & fiche(52) & ")"
                Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
            End If

            If (fiche(53) <> "" Or fiche(54) <> "" Or fiche(55) <> "") And (fiche(53) <> "..." Or fiche(54) <> "..." Or fiche(55) <> "...") Then
                ChaineZALVITRA = "Témoin 2 : " & fiche(53) & " " & fiche(54) & " (" & fiche(55) & ")"
                Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
            End If

            If (fiche(56) <> "" Or fiche(57) <> "" Or fiche(58) <> "") And (fiche(56) <> "..." Or fiche(57) <> "..." Or fiche(58) <> "...") Then
                ChaineZALVITRA = "Témoin 3 : " & fiche(56) & " " & fiche(57) & " (" & fiche(58) & ")"
                Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
            End If

            If (fiche(59) <> "" Or fiche(60) <> "" Or fiche(61) <> "") And (fiche(59) <> "..." Or fiche(60) <> "..." Or fiche(61) <> "...") Then
                ChaineZALVITRA = "Témoin 4 : " & fiche(59) & " " & fiche(60) & " (" & fiche(61) & ")"
                Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
            End If

        End If

        'Analyse
        Dim Analyse As String = fiche(62)

        ' Each "§" in the analysis text starts a new paragraph. For "ab§cd", the paragraph "ab" is
        ' added when the "§" is reached, and "cd" is added after the loop.
        If Analyse <> "" Then

            'Analyse de la chaine de l'analyse

            Dim I, N As Integer
            Dim ChArray As Char() = Analyse.ToCharArray
            Dim ChArray2 As Char() = Nothing
            ' The buffer is as long as the whole text, and N never goes beyond the number of
            ' characters read so far. Because of that, the copy into ChArray2(N) can never run
            ' past the end.
            ReDim ChArray2(Analyse.Length - 1)

            N = 0
            For I = 0 To Analyse.Length - 1

                If ChArray(I) <> "§" Then
                    ChArray2(N) = ChArray(I)
                    N = N + 1
                Else

                    ' N goes back to 0 so that the next segment fills the buffer from the start.
                    ' The ReDim below replaces the buffer with a fresh array, so no characters
                    ' from the previous segment carry into the next paragraph.
                    N = 0
                    'Ecriture de la Ligne
                    ChaineZALVITRA = New String(ChArray2)

                    Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))

                    ReDim ChArray2(Analyse.Length - 1)

                End If

            Next I

            ' The text after the last "§" is always added, so a text that ends with "§" produces a
            ' final paragraph built from an empty buffer.
            ChaineZALVITRA = New String(ChArray2)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))

        End If


        If fiche(69) <> "" Then
            ChaineZALVITRA = "Dépouilleur : " & fiche(69)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        ' A paragraph holding only spaces separates this record from the next one added to the
        ' same Document.
        Doc.Add(New iTextSharp.text.Paragraph(9, "  ", Font_Normal))

    End Sub

    ''' <summary>
    ''' Adds a migrant record to the Document: one bold line built from the date, fiche(12),
    ''' fiche(13), fiche(1) and fiche(2), then the "§"-split analysis from fiche(62) and the
    ''' optional fiche(69) line. It handles no witnesses.
    ''' </summary>
    Private Sub EtatMigrantPDF(ByRef Doc As iTextSharp.text.Document, ByVal fiche() As String)

        Dim dtac = PreparerDate(fiche(65))

        'Evènement
        ChaineZALVITRA = "Le " & dtac & " évènement concernant " & fiche(12) & " " & fiche(13) & " migrant originaire de " & fiche(1) & "-" & fiche(2)
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))

        'Analyse
        Dim Analyse As String = fiche(62)

        If Analyse <> "" Then

            'Analyse de la chaine de l'analyse

            Dim I, N As Integer
            Dim ChArray As Char() = Analyse.ToCharArray
            Dim ChArray2 As Char() = Nothing
            ReDim ChArray2(Analyse.Length - 1)

            N = 0
            ' This is the same "§" splitting as in EtatNotaireDiversPDF. For "x§§y", it adds "x",
            ' then an empty paragraph, then "y".
            For I = 0 To Analyse.Length - 1

                If ChArray(I) <> "§" Then
                    ChArray2(N) = ChArray(I)
                    N = N + 1
                Else

                    N = 0
                    'Ecriture de la Ligne
                    ChaineZALVITRA = New String(ChArray2)

                    Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))

                    ReDim ChArray2(Analyse.Length - 1)

                End If

            Next I

            ChaineZALVITRA = New String(ChArray2)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))

        End If

        If fiche(69) <> "" Then
            ChaineZALVITRA = "Dépouilleur : " & fiche(69)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        ' A trailing paragraph of spaces separates this record from the next one in the Document.
        Doc.Add(New iTextSharp.text.Paragraph(9, "  ", Font_Normal))

    End Sub

#End Region


#Region "Routines pour la création des pages html"

    ''' <summary>
    ''' Builds one index.htm per subfolder of the fixed PDF folder. Each page lists the six document
    ''' categories in a table, with a link to the first PDF file found for each one.
    ''' </summary>
    Private Sub CreeFichiersIndexHtm_OLD()

        'Lecture de la liste des sous répertoires situés dans le répertoire PDF
        Dim fic1 As String
        Dim T() As String

        Dim Titre As String
        Dim D As Integer

        Dim SW As System.IO.StreamWriter = Nothing
        ' This index.htm is created in the current working directory, and its content is the HTML
        ' field exactly as it stands. It is closed before the folder loop starts.
        SW = New StreamWriter("index.htm", False, System.Text.Encoding.UTF8)
        SW.WriteLine(HTML)
        SW.Close()

        Try

            ' The per-folder Try sits inside the loop, so a folder that fails is reported and the
            ' loop goes on to the next folder.
            For Each fic1 In System.IO.Directory.GetDirectories("C:\wamp\www\genealogie23\PDF")

                Try

                Titre = fic1 & "\index.htm"

                ' False means overwrite, so running this again replaces each folder's index.htm
                ' rather than appending to it.
                SW = New StreamWriter(Titre, False, System.Text.Encoding.UTF8)
                SW.WriteLine(ENTETE1)

                'Obtenir Insee-Commune
                ChaineZALVITRA = System.IO.Path.GetFileName(fic1)
                ' The label shows which folder is being processed. Refresh repaints it straight
                ' away, because this loop runs on the UI thread without yielding.
                Me.lblFichierTraite.Text = ChaineZALVITRA
                Me.lblFichierTraite.Refresh()

                ' Folder names are "Insee-Commune", split at the first "-". "23001-Le-Bourg" gives
                ' the title "Le-Bourg" and the heading "Le-Bourg  (23001)". A name with no "-"
                ' makes Substring(0, D) throw, and the Catch then reports it and goes on with
                ' the remaining folders.
                D = ChaineZALVITRA.IndexOf("-")
                Titre = ChaineZALVITRA.Substring(D + 1)
                Titre = "<title>" & Titre & "</title>"

                SW.WriteLine(Titre)
                SW.WriteLine(ENTETE2)

                ChaineZALVITRA = ChaineZALVITRA.Substring(D + 1) & "  (" & ChaineZALVITRA.Substring(0, D) & ")"
                ChaineZALVITRA = TEXTE11 & ChaineZALVITRA & TEXTE12
                SW.WriteLine(ChaineZALVITRA)

                'Lecture de la liste des fichiers PDF 
                T = System.IO.Directory.GetFiles(fic1, "*.*", System.IO.SearchOption.AllDirectories)

                'Découpe par type de fichiers
                'Registre Paroissial
                'Etat Civil
                'Recensement
                'Contôle des Actes Notariés
                'Notarié de Partage
                'Divers

                RegistreParoissial(SW, T)
                ' The order of these calls sets the order of the table sections: parish registers,
                ' civil records, census, act control, division deeds, then miscellaneous deeds. T
                ' holds every file in the folder and its subfolders.
                EtatCivil(SW, T)
                Recensement(SW, T)
                ControleActe(SW, T)
                NotariePartage(SW, T)
                NotarieDivers(SW, T)

                ' FIN has to come after all the rows, because it closes the page frame that
                ' ENTETE1 and ENTETE2 opened.
                SW.WriteLine(FIN)
                SW.Close()

                Catch ex As Exception
                    ' SW is closed here as well, so that a failure part-way through a page does
                    ' not leave that index.htm file open.
                    If SW IsNot Nothing Then SW.Close()
                    MsgBox("Erreur pour le répertoire '" & fic1 & "' : " & ex.Message)
                End Try

            Next

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Creates a template page for the commune chosen on the form. It does not list any PDF files;
    ''' it only puts the commune name and code into the HTML field's text.
    ''' </summary>
    Private Sub CreeFichiersIndexHtm_NESERTPLUS()

        Dim Commune As String = Nothing
        Dim Insee As String = Nothing
        Dim NomFichier As String = Nothing
        Dim SR As System.IO.StreamWriter = Nothing

        ' txtCommuneChoisie is expected to hold "code|name". An empty text stops the method after
        ' a message, before any folder or file is touched.
        ChaineZALVITRA = txtCommuneChoisie.Text
        If ChaineZALVITRA = "" Then
            MsgBox("Il faut charger un fichier Insee puis sélectionner une commune")
            Exit Sub
        End If

        ' The text is split at the first "|". For "12345|Ville", Insee is "12345" and Commune is
        ' "Ville". A text with no "|" makes Substring(0, -1) throw, and nothing in this method
        ' catches that.
        Insee = ChaineZALVITRA.Substring(0, ChaineZALVITRA.IndexOf("|"))
        Commune = ChaineZALVITRA.Substring(ChaineZALVITRA.IndexOf("|") + 1)

        ' For that example, the folder is Chemin & "\12345_Ville" and the file is
        ' "index_12345_Ville.htm" inside it.
        NomFichier = Chemin & "\" & Insee & "_" & Commune


        ' The folder is created only if it is missing. An existing folder is reused, and a file of
        ' the same name in it is overwritten below.
        If Not My.Computer.FileSystem.DirectoryExists(NomFichier) Then
            My.Computer.FileSystem.CreateDirectory(NomFichier)
        End If


        'Création du fichier index.htm dans le répertoire Commune
        ChaineZALVITRA = NomFichier & "\" & "index_" & Insee & "_" & Commune & ".htm"
        SR = New StreamWriter(ChaineZALVITRA, False, System.Text.Encoding.UTF8)

        ' Replace works on a copy, so the HTML field keeps its "COMMUNE" and "INSEE" placeholders
        ' for the next call in the same session.
        Dim Page As String = HTML.Replace("COMMUNE", Commune)
        Page = Page.Replace("INSEE", Insee)

        SR.WriteLine(Page)
        SR.Close()

        ' ChaineZALVITRA still holds the full path of the new file at this point, so the message
        ' shows where it was written.
        ChaineZALVITRA = "Le fichier générique '" & ChaineZALVITRA & "' a été créé. " & vbCrLf & "Penser à le mettre au bon endroit et à le renommer en 'index.html' "
        MsgBox(ChaineZALVITRA)


    End Sub

    ''' <summary>
    ''' Writes the three "Registres Paroissiaux" rows: Baptême, Mariage and Sépulture. The files are
    ''' found by the suffixes "_Nai_AR.pdf", "_Mar_AR.pdf" and "_Dec_AR.pdf".
    ''' </summary>
    Private Sub RegistreParoissial(ByRef SW As System.IO.StreamWriter, ByVal tableFic() As String)
        Dim Ligneu As String
        Dim Present As Boolean
        Dim LignePresent As Boolean = True

        ' The href receives only the file name, so the link is relative to the folder that holds
        ' the index page.
        Dim Lien As String = "<a target=""_blank"" href=""NOMFICHIER.pdf"">Voir...</a>"

        ' Ligne0 first writes a blank separator row across all four columns. It then opens the
        ' first row, whose header cell spans the three rows of this section. Ligne1 and Ligne2
        ' therefore start with the type cell only.
        Dim Ligne0 = "<tr>" & vbCrLf & "<TH COLSPAN=4></TH>" & vbCrLf & "</tr>" & vbCrLf & _
                     "<tr>" & vbCrLf & "	<TH ROWSPAN=3 BGCOLOR=""#EAFFD5"">Registres Paroissiaux</TH>" & vbCrLf & _
                     "	<td BGCOLOR=""#EAFFD5"" class=""txtc"">Baptême</td>"

        Dim Ligne1 = "<tr>" & vbCrLf & "	<td BGCOLOR=""#EAFFD5"" class=""txtc"">Mariage</td>"

        Dim Ligne2 = "<tr>" & vbCrLf & "	<td BGCOLOR=""#EAFFD5"" class=""txtc"">Sépulture</td>"

        ' Ligne4 fills the link and remark columns with empty cells and closes the row. It is used
        ' when no matching file exists.
        Dim Ligne4 = "	<td class=""txtc""></td>" & vbCrLf & "	<td class=""txtc""></td>" & vbCrLf & "</tr>"

        Present = False
        Dim IndexFic As String
        Dim fic As String = ""
        ' Contains compares case-sensitively against the full path, and the loop stops at the
        ' first match. Since fic keeps that value, the link points to the first matching file in
        ' T's order.
        For Each fic In tableFic
            If fic.Contains("_Nai_AR.pdf") Then
                Present = True
                Exit For
            End If
        Next

        ' LignePresent is never changed from True, so the ElseIf branch runs whenever a match was
        ' found, and exactly one of the two branches always runs.
        If Present = False Then
            'Il n'y a pas de lien
            ChaineZALVITRA = Ligne0 & vbCrLf & Ligne4
        ElseIf Present = LignePresent Then
            'Il y a un lien
            Ligneu = System.IO.Path.GetFileName(fic)
            ' The placeholder "NOMFICHIER.pdf" in Lien is replaced by the real file name. For
            ' "12345_Nai_AR.pdf", the result is <a target="_blank"
            ' href="12345_Nai_AR.pdf">Voir...</a>.
            IndexFic = Lien.Replace("NOMFICHIER.pdf", Ligneu)
            ChaineZALVITRA = Ligne0 & vbCrLf & "<td class=""txtc"">" & IndexFic & "</td>" & vbCrLf & _
                        "	<td class=""txtc"">Pas de remarque</td>" & vbCrLf & "</tr>"
        End If

        SW.WriteLine(ChaineZALVITRA)

        ' Present and fic are reset before each search, so a match for one row cannot make the
        ' next row show a link.
        Present = False
        fic = ""
        For Each fic In tableFic
            If fic.Contains("_Mar_AR.pdf") Then
                Present = True
                Exit For
            End If
        Next

        If Present = False Then
            'Il n'y a pas de lien
            ChaineZALVITRA = Ligne1 & vbCrLf & Ligne4
        ElseIf Present = LignePresent Then
            'Il y a un lien
            Ligneu = System.IO.Path.GetFileName(fic)
            IndexFic = Lien.Replace("NOMFICHIER.pdf", Ligneu)
            ChaineZALVITRA = Ligne1 + vbCrLf + "<td class=""txtc"">" & IndexFic & "</td>" & vbCrLf & _
                        "	<td class=""txtc"">Pas de remarque</td>" & vbCrLf & "</tr>"
        End If

        SW.WriteLine(ChaineZALVITRA)

        Present = False
        fic = ""
        For Each fic In tableFic
            If fic.Contains("_Dec_AR.pdf") Then
                Present = True
                Exit For
            End If
        Next

        If Present = False Then
            'Il n'y a pas de lien
            ChaineZALVITRA = Ligne2 + vbCrLf + Ligne4
        ElseIf Present = LignePresent Then
            'Il y a un lien
            Ligneu = System.IO.Path.GetFileName(fic)
            IndexFic = Lien.Replace("NOMFICHIER.pdf", Ligneu)
            ChaineZALVITRA = Ligne2 + vbCrLf + "<td class=""txtc"">" & IndexFic & "</td>" & vbCrLf & _
                        "	<td class=""txtc"">Pas de remarque</td>" & vbCrLf & "</tr>"
        End If

        SW.WriteLine(ChaineZALVITRA)


    End Sub

    ''' <summary>
    ''' Same layout as RegistreParoissial, under the heading "État Civil" with the rows Naissance,
    ''' Mariage and Décès. The files are found by the suffixes "_Nai_NR.pdf", "_Mar_NR.pdf" and
    ''' "_Dec_NR.pdf".
    ''' </summary>
    Private Sub EtatCivil(ByRef SW As System.IO.StreamWriter, ByVal tableFic() As String)
        Dim Ligneu As String
        Dim Present As Boolean
        Dim LignePresent As Boolean = True

        Dim Lien As String = "<a target=""_blank"" href=""NOMFICHIER.pdf"">Voir...</a>"

        Dim Ligne0 = "<tr>" & vbCrLf & "<TH COLSPAN=4></TH>" & vbCrLf & "</tr>" & vbCrLf & _
                     "<tr>" & vbCrLf & "	<TH ROWSPAN=3 BGCOLOR=""#EAFFD5"">État Civil</TH>" & vbCrLf & _
                     "	<td BGCOLOR=""#EAFFD5"" class=""txtc"">Naissance</td>"

        Dim Ligne1 = "<tr>" & vbCrLf & "	<td BGCOLOR=""#EAFFD5"" class=""txtc"">Mariage</td>"

        Dim Ligne2 = "<tr>" & vbCrLf & "	<td BGCOLOR=""#EAFFD5"" class=""txtc"">Décès</td>"

        Dim Ligne4 = "	<td class=""txtc""></td>" & vbCrLf & "	<td class=""txtc""></td>" & vbCrLf & "</tr>"

        Present = False
        Dim IndexFic As String
        Dim fic As String = ""
        For Each fic In tableFic
            ' The "_NR" suffixes here and the "_AR" suffixes in RegistreParoissial keep the two
            ' sections from picking up each other's files.
            If fic.Contains("_Nai_NR.pdf") Then
                Present = True
                Exit For
            End If
        Next

        If Present = False Then
            'Il n'y a pas de lien
            ChaineZALVITRA = Ligne0 & vbCrLf & Ligne4
        ElseIf Present = LignePresent Then
            'Il y a un lien
            Ligneu = System.IO.Path.GetFileName(fic)
            IndexFic = Lien.Replace("NOMFICHIER.pdf", Ligneu)
            ChaineZALVITRA = Ligne0 & vbCrLf & "<td class=""txtc"">" & IndexFic & "</td>" & vbCrLf & _
                        "	<td class=""txtc"">Pas de remarque</td>" & vbCrLf & "</tr>"
        End If

        SW.WriteLine(ChaineZALVITRA)

        Present = False
        fic = ""
        For Each fic In tableFic
            If fic.Contains("_Mar_NR.pdf") Then
                Present = True
                Exit For
            End If
        Next

        If Present = False Then
            'Il n'y a pas de lien
            ChaineZALVITRA = Ligne1 & vbCrLf & Ligne4
        ElseIf Present = LignePresent Then
            'Il y a un lien
            Ligneu = System.IO.Path.GetFileName(fic)
            IndexFic = Lien.Replace("NOMFICHIER.pdf", Ligneu)
            ChaineZALVITRA = Ligne1 + vbCrLf + "<td class=""txtc"">" & IndexFic & "</td>" & vbCrLf & _
                        "	<td class=""txtc"">Pas de remarque</td>" & vbCrLf & "</tr>"
        End If

        SW.WriteLine(ChaineZALVITRA)

        Present = False
        fic = ""
        For Each fic In tableFic
            If fic.Contains("_Dec_NR.pdf") Then
                Present = True
                Exit For
            End If
        Next

        If Present = False Then
            'Il n'y a pas de lien
            ChaineZALVITRA = Ligne2 + vbCrLf + Ligne4
        ElseIf Present = LignePresent Then
            'Il y a un lien
            Ligneu = System.IO.Path.GetFileName(fic)
            IndexFic = Lien.Replace("NOMFICHIER.pdf", Ligneu)
            ChaineZALVITRA = Ligne2 + vbCrLf + "<td class=""txtc"">" & IndexFic & "</td>" & vbCrLf & _
                        "	<td class=""txtc"">Pas de remarque</td>" & vbCrLf & "</tr>"
        End If

        SW.WriteLine(ChaineZALVITRA)


    End Sub

    ''' <summary>
    ''' Writes one census row, found by the suffix "_Rec.pdf". The section has no row-spanning
    ''' header, so Ligne0 puts an empty cell in the first column instead.
    ''' </summary>
    Private Sub Recensement(ByRef SW As System.IO.StreamWriter, ByVal tableFic() As String)
        Dim Ligneu As String
        Dim Present As Boolean
        Dim LignePresent As Boolean = True

        Dim Lien As String = "<a target=""_blank"" href=""NOMFICHIER.pdf"">Voir...</a>"

        ' The separator row and the empty first cell keep four columns in the table, matching the
        ' three-row sections above.
        Dim Ligne0 = "<tr>" & vbCrLf & "<TH COLSPAN=4></TH>" & vbCrLf & "</tr>" & vbCrLf & _
                     "<tr>" & vbCrLf & "	<td class=""txtc""></td>" & vbCrLf & _
                     "	<td BGCOLOR=""#EAFFD5"" class=""txtc"">Recensement</td>"

        Dim Ligne1 = "	<td class=""txtc""></td>" & vbCrLf & "	<td class=""txtc""></td>" & vbCrLf & "</tr>"

        Present = False
        Dim IndexFic As String
        Dim fic As String = ""
        For Each fic In tableFic
            If fic.Contains("_Rec.pdf") Then
                Present = True
                Exit For
            End If
        Next

        If Present = False Then
            'Il n'y a pas de lien
            ChaineZALVITRA = Ligne0 & vbCrLf & Ligne1
        ElseIf Present = LignePresent Then
            'Il y a un lien
            Ligneu = System.IO.Path.GetFileName(fic)
            IndexFic = Lien.Replace("NOMFICHIER.pdf", Ligneu)
            ChaineZALVITRA = Ligne0 & vbCrLf & "<td class=""txtc"">" & IndexFic & "</td>" & vbCrLf & _
                        "	<td class=""txtc"">Pas de remarque</td>" & vbCrLf & "</tr>"
        End If

        SW.WriteLine(ChaineZALVITRA)

    End Sub

    ''' <summary>
    ''' Writes one row for the act control, found by the suffix "_Ctr.pdf". Its layout is identical
    ''' to Recensement.
    ''' </summary>
    Private Sub ControleActe(ByRef SW As System.IO.StreamWriter, ByVal tableFic() As String)
        Dim Ligneu As String
        Dim Present As Boolean
        Dim LignePresent As Boolean = True

        Dim Lien As String = "<a target=""_blank"" href=""NOMFICHIER.pdf"">Voir...</a>"

        Dim Ligne0 = "<tr>" & vbCrLf & "<TH COLSPAN=4></TH>" & vbCrLf & "</tr>" & vbCrLf & _
                     "<tr>" & vbCrLf & "	<td class=""txtc""></td>" & vbCrLf & _
                     "	<td BGCOLOR=""#EAFFD5"" class=""txtc"">Contrôle d'acte</td>"

        Dim Ligne1 = "	<td class=""txtc""></td>" & vbCrLf & "	<td class=""txtc""></td>" & vbCrLf & "</tr>"

        Present = False
        Dim IndexFic As String
        Dim fic As String = ""
        For Each fic In tableFic
            If fic.Contains("_Ctr.pdf") Then
                Present = True
                Exit For
            End If
        Next

        If Present = False Then
            'Il n'y a pas de lien
            ChaineZALVITRA = Ligne0 & vbCrLf & Ligne1
        ElseIf Present = LignePresent Then
            'Il y a un lien
            Ligneu = System.IO.Path.GetFileName(fic)
            IndexFic = Lien.Replace("NOMFICHIER.pdf", Ligneu)
            ChaineZALVITRA = Ligne0 & vbCrLf & "<td class=""txtc"">" & IndexFic & "</td>" & vbCrLf & _
                        "	<td class=""txtc"">Pas de remarque</td>" & vbCrLf & "</tr>"
        End If

        SW.WriteLine(ChaineZALVITRA)

    End Sub

    ''' <summary>
    ''' Writes one row for the division deed, found by the suffix "_Par.pdf". Only the first
    ''' matching file gets a link.
    ''' </summary>
    Private Sub NotariePartage(ByRef SW As System.IO.StreamWriter, ByVal tableFic() As String)
        Dim Ligneu As String
        Dim Present As Boolean
        Dim LignePresent As Boolean = True

        Dim Lien As String = "<a target=""_blank"" href=""NOMFICHIER.pdf"">Voir...</a>"

        Dim Ligne0 = "<tr>" & vbCrLf & "<TH COLSPAN=4></TH>" & vbCrLf & "</tr>" & vbCrLf & _
                     "<tr>" & vbCrLf & "	<td class=""txtc""></td>" & vbCrLf & _
                     "	<td BGCOLOR=""#EAFFD5"" class=""txtc"">Acte notarié de Partage</td>"

        Dim Ligne1 = "	<td class=""txtc""></td>" & vbCrLf & "	<td class=""txtc""></td>" & vbCrLf & "</tr>"

        Present = False
        Dim IndexFic As String
        Dim fic As String = ""
        For Each fic In tableFic
            If fic.Contains("_Par.pdf") Then
                Present = True
                Exit For
            End If
        Next

        If Present = False Then
            'Il n'y a pas de lien
            ChaineZALVITRA = Ligne0 & vbCrLf & Ligne1
        ElseIf Present = LignePresent Then
            'Il y a un lien
            Ligneu = System.IO.Path.GetFileName(fic)
            IndexFic = Lien.Replace("NOMFICHIER.pdf", Ligneu)
            ChaineZALVITRA = Ligne0 & vbCrLf & "<td class=""txtc"">" & IndexFic & "</td>" & vbCrLf & _
                        "	<td class=""txtc"">Pas de remarque</td>" & vbCrLf & "</tr>"
        End If

        SW.WriteLine(ChaineZALVITRA)

    End Sub

    ''' <summary>
    ''' Writes the last table row, for miscellaneous deeds found by the suffix "_Div.pdf".
    ''' CreeFichiersIndexHtm_OLD writes FIN straight after it.
    ''' </summary>
    Private Sub NotarieDivers(ByRef SW As System.IO.StreamWriter, ByVal tableFic() As String)
        Dim Ligneu As String
        Dim Present As Boolean
        Dim LignePresent As Boolean = True

        Dim Lien As String = "<a target=""_blank"" href=""NOMFICHIER.pdf"">Voir...</a>"

        Dim Ligne0 = "<tr>" & vbCrLf & "<TH COLSPAN=4></TH>" & vbCrLf & "</tr>" & vbCrLf & _
                     "<tr>" & vbCrLf & "	<td class=""txtc""></td>" & vbCrLf & _
                     "	<td BGCOLOR=""#EAFFD5"" class=""txtc"">Acte notarié divers</td>"

        Dim Ligne1 = "	<td class=""txtc""></td>" & vbCrLf & "	<td class=""txtc""></td>" & vbCrLf & "</tr>"

        Present = False
        Dim IndexFic As String
        Dim fic As String = ""
        For Each fic In tableFic
            If fic.Contains("_Div.pdf") Then
                Present = True
                Exit For
            End If
        Next

        If Present = False Then
            'Il n'y a pas de lien
            ChaineZALVITRA = Ligne0 & vbCrLf & Ligne1
        ElseIf Present = LignePresent Then
            'Il y a un lien
            Ligneu = System.IO.Path.GetFileName(fic)
            IndexFic = Lien.Replace("NOMFICHIER.pdf", Ligneu)
            ChaineZALVITRA = Ligne0 & vbCrLf & "<td class=""txtc"">" & IndexFic & "</td>" & vbCrLf & _
                        "	<td class=""txtc"">Pas de remarque</td>" & vbCrLf & "</tr>"
        End If

        SW.WriteLine(ChaineZALVITRA)

    End Sub

#End Region

End Class
