' Writes listings of parish or civil records for one commune to RTF or PDF files. Both output
' routes parse the selected lstCommune entry into a code and a folder name. They build a file name
' from the record type and the period, in a format-specific folder beside NomFichierEntree.
' CréerFichierSortieRTF hands back a StreamWriter that already holds an RTF header, while the PDF
' routes go through CreeDocumentPdf for an opened, encrypted A4 document with a header image and
' notice. The Etat* routines then append one record each from a split row whose fields sit at
' fixed positions. NomFichierSortie and ChaineZALVITRA are shared form fields that each call
' overwrites.
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Imports System.IO
Imports System.Text

Partial Public Class frmZALVITRA
    Inherits System.Windows.Forms.Form

    'Déclarations pour PDF
    Dim Font_Gras As iTextSharp.text.Font

    ''' <summary>
    ''' Folder that CreeDocumentPdf reads the header JPEG from; it is joined with a backslash, so it
    ''' is expected without a trailing separator.
    ''' </summary>
    Dim sDirResources As String

    'Déclarations pour RTF


    Private Sub CréerFichierSortieRTF(ByRef SW As StreamWriter, ByVal type As String, ByVal bou As Integer, ByVal periode As Integer)
        ' Opens SW on a new RTF file for commune entry bou. If type is not one of the listed
        ' codes, the sub returns early and SW keeps whatever was passed in.
        Dim dirName As String
        Dim CodeInsee As String
        Dim Chaine As String
        Dim Sep As Char() = "|".ToCharArray
        Dim Esp As Char() = " ".ToCharArray
        Dim iDeb As Integer

        Chaine = lstCommune.Items(bou).ToString
        ' The first "|" is searched from index 10 onward. An entry with no "|" at or after that
        ' index makes iDeb -1, and Substring then throws.
        iDeb = Chaine.IndexOfAny(Sep, 10)
        Chaine = Chaine.Substring(0, iDeb)
        Chaine = Chaine.Trim(Esp)
        ' Example: "12345|Ville Neuve |x" is cut to "12345|Ville Neuve ", trimmed, and becomes
        ' "12345|Ville_Neuve", then "12345-Ville_Neuve". CodeInsee is then "12345".
        Chaine = Chaine.Replace(" ", "_")
        Chaine = Chaine.Replace("|", "-")
        iDeb = Chaine.IndexOf("-")
        ' Relies on the "-" produced from the "|" above. If the cut text holds none, IndexOf
        ' returns -1 and Substring throws.
        CodeInsee = Chaine.Substring(0, iDeb)

        dirName = Path.GetDirectoryName(NomFichierEntree) & "\FichiersRTF\" & Chaine & "\"
        ' Apostrophes in the commune name are replaced in the folder path only. CodeInsee sits
        ' before the "-", so the file name part is not affected.
        dirName = dirName.Replace("'", "_")
        ' The folder is created before the type is checked, so an unsupported type still leaves an
        ' empty folder behind.
        If Not My.Computer.FileSystem.DirectoryExists(dirName) Then My.Computer.FileSystem.CreateDirectory(dirName)
        NomFichierSortie = dirName & CodeInsee
        Select Case type
            Case "V-RE-Recensement"
                NomFichierSortie = NomFichierSortie & "_Rec"
            Case "V-N10-NotairePartage"
                NomFichierSortie = NomFichierSortie & "_Par"
            Case "V-N20-NotaireDivers"
                NomFichierSortie = NomFichierSortie & "_Div"
            Case "V-N30-ControleActe"
                NomFichierSortie = NomFichierSortie & "_Ctr"
            Case "M-CM"
                NomFichierSortie = NomFichierSortie & "_CM"
            Case "N"
                NomFichierSortie = NomFichierSortie & "_Nai"
            Case "M"
                NomFichierSortie = NomFichierSortie & "_Mar"
            Case "D"
                NomFichierSortie = NomFichierSortie & "_Dec"
            Case Else
                Exit Sub
        End Select

        ' Period 1 adds "_AR" and period 2 adds "_NR"; any other value adds no suffix. Example:
        ' type "N" with period 1 gives ...\FichiersRTF\12345-Ville_Neuve\12345_Nai_AR.rtf.
        Select Case periode
            Case 1
                NomFichierSortie = NomFichierSortie & "_AR.rtf"
            Case 2
                NomFichierSortie = NomFichierSortie & "_NR.rtf"
            Case Else
                NomFichierSortie = NomFichierSortie & ".rtf"
        End Select

        ' False overwrites any existing file. Text is written in the system's default ANSI
        ' encoding, which the \ansicpg1252 header below assumes.
        SW = New StreamWriter(NomFichierSortie, False, Encoding.Default)
        ChaineZALVITRA = "{\rtf1\ansi\ansicpg1252\deff0{\fonttbl{\f0\fnil\fcharset0 Arial;}}"
        SW.WriteLine(ChaineZALVITRA)
        ChaineZALVITRA = "{\*\generator Msftedit 5.41.21.2510;}"
        SW.WriteLine(ChaineZALVITRA)
        ' Selects the French language code and a size of fs16, which is in half-points, so 8 pt.
        ' The "{" opened in the first header line stays open, so a closing "}" must be written
        ' before SW is closed for the file to be valid RTF.
        ChaineZALVITRA = "\viewkind4\uc1\pard\lang1036\fs16"
        SW.WriteLine(ChaineZALVITRA)

        Exit Sub
    End Sub

    ' The file of the last document made by CreeDocumentPdf: Document.Close leaves it open, so
    ' the caller closes it after the document.
    Private fsPdf As FileStream

    ''' <summary>
    ''' Creates nomfic, attaches a PdfWriter to it, sets the metadata, opens the document and lays
    ''' out the fixed header. On any exception the user gets a message and whatever Document exists
    ''' so far is returned, so a non-Nothing result does not prove the document was opened.
    ''' </summary>
    Private Function CreeDocumentPdf(ByVal nomfic As String, ByVal type_acte As String, ByVal nomcommuneinsee As String) As Document
        Dim doc_pdf As Document = Nothing
        Dim para As Paragraph = Nothing

        Try
            doc_pdf = New Document(PageSize.A4)
            fsPdf = New FileStream(nomfic, FileMode.Create)
            Dim Wri_pdf As PdfWriter = PdfWriter.GetInstance(doc_pdf, fsPdf)
            ' Strong encryption with no passwords given and a permission mask of 0: readers open
            ' the file without a password, but the mask grants none of the optional rights.
            Wri_pdf.SetEncryption(True, Nothing, Nothing, 0)

            doc_pdf.AddTitle("Commune/paroisse de " & nomcommuneinsee)
            doc_pdf.AddAuthor("Gérard Pelnetia")
            doc_pdf.AddCreator("Généalogie23")
            doc_pdf.AddSubject("Liste des actes de type " & type_acte)
            ' Needs nomcommuneinsee to be at least 5 characters long. Example: "12345-Ville_Neuve"
            ' gives the keywords "12345,Ville_Neuve,", followed by the fixed list.
            ChaineZALVITRA = nomcommuneinsee.Substring(0, 5) & ","
            ChaineZALVITRA = ChaineZALVITRA & nomcommuneinsee.Substring(nomcommuneinsee.IndexOf("-") + 1) & ","
            ChaineZALVITRA = ChaineZALVITRA & "Généalogie23, généalogie, SaisieActe, Creuse, Dépouillement, Pelnetia"
            doc_pdf.AddKeywords(ChaineZALVITRA)
            doc_pdf.AddProducer()

            ' Metadata must be set before Open. Content can only be added after it.
            doc_pdf.Open()
            Dim img As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(sDirResources & "\" & "Mivetor.jpg")
            img.ScalePercent(56.0F, 56.0F)
            ' Absolute position in points from the bottom-left corner. On A4 (595 x 842 pt) this
            ' puts the image near the top-left.
            img.SetAbsolutePosition(10.0F, 725.0F)
            doc_pdf.Add(img)
            ' An absolutely placed image takes no room in the text flow. These fourteen blank
            ' paragraphs with 9 pt leading push the notice below the image.
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            Dim fRouge10B1 As iTextSharp.text.Font = Nothing
            fRouge10B1 = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, BaseColor.RED)
            ChaineZALVITRA = "Les données présentes sur ce site sont le fruit du travail de nombreux bénévoles."
            para = New Paragraph(ChaineZALVITRA, fRouge10B1)
            para.Alignment = Element.ALIGN_CENTER
            doc_pdf.Add(para)
            ChaineZALVITRA = "Il est interdit de faire un usage commercial de ces données"
            para = New Paragraph(ChaineZALVITRA, fRouge10B1)
            para.Alignment = Element.ALIGN_CENTER
            doc_pdf.Add(para)
            ChaineZALVITRA = "ou de les redistribuer sur CD ou tout autre support."
            para = New Paragraph(ChaineZALVITRA, fRouge10B1)
            para.Alignment = Element.ALIGN_CENTER
            doc_pdf.Add(para)
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
            doc_pdf.Add(New Paragraph(9.0F, " ", Font_Normal))
        Catch ex As Exception
            MsgBox("Erreur sur le fichier Pdf" & ex.Message)
        End Try

        Return doc_pdf
    End Function

    ''' <summary>
    ''' PDF counterpart of CréerFichierSortieRTF, with the same entry parsing and the same
    ''' exceptions on malformed entries. Its type codes differ: it takes "B/N", "S/D" and
    ''' "V-Migrant" where the RTF route takes "N" and "D", and it also gives type_acte its title
    ''' text. An unknown type returns Nothing without creating a file.
    ''' </summary>
    Private Function CréerFichierSortiePDF(ByVal type As String, ByVal bou As Integer, ByVal periode As Integer) As Document
        Dim dirName As String, Doc As Document = Nothing
        Dim CodeInsee As String, Chaine As String, type_acte As String = Nothing
        Dim Sep As Char() = "|".ToCharArray
        Dim Esp As Char() = " ".ToCharArray
        Dim iDeb As Integer

        Chaine = lstCommune.Items(bou).ToString
        iDeb = Chaine.IndexOfAny(Sep, 10)
        Chaine = Chaine.Substring(0, iDeb)
        Chaine = Chaine.Trim(Esp)
        Chaine = Chaine.Replace(" ", "_")
        Chaine = Chaine.Replace("|", "-")
        iDeb = Chaine.IndexOf("-")
        CodeInsee = Chaine.Substring(0, iDeb)

        dirName = Path.GetDirectoryName(NomFichierEntree) & "\FichiersPDF\" & Chaine & "\"
        dirName = dirName.Replace("'", "_")
        If Not My.Computer.FileSystem.DirectoryExists(dirName) Then My.Computer.FileSystem.CreateDirectory(dirName)
        NomFichierSortie = dirName & CodeInsee
        Select Case type
            Case "B/N"
                type_acte = "Baptême/Naissance"
                NomFichierSortie = NomFichierSortie & "_Nai"
            Case "M"
                type_acte = "Mariage"
                NomFichierSortie = NomFichierSortie & "_Mar"
            Case "S/D"
                type_acte = "Sépulture/Décès"
                NomFichierSortie = NomFichierSortie & "_Dec"
            Case "V-RE-Recensement"
                type_acte = "Recensement"
                NomFichierSortie = NomFichierSortie & "_Rec"
                ' For census files the user is reminded that the CSV must already be sorted by
                ' hand by year and by house; nothing here sorts it.
                MessageBox.Show("Le fichier .csv a-t-il été rangé par ordre alphabétique(année et maisons)à la main ?", "ATTENTION NOUVEAU TRAITEMENT", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case "V-N10-NotairePartage"
                type_acte = "Partage Notarial"
                NomFichierSortie = NomFichierSortie & "_Par"
            Case "V-N20-NotaireDivers"
                type_acte = "Divers Notarial"
                NomFichierSortie = NomFichierSortie & "_Div"
            Case "V-N30-ControleActe"
                type_acte = "Contrôle d'acte"
                NomFichierSortie = NomFichierSortie & "_Ctr"
            Case "M-CM"
                type_acte = "Contrat de Mariage"
                NomFichierSortie = NomFichierSortie & "_CM"
            Case "V-Migrant"
                type_acte = "Migrant"
                NomFichierSortie = NomFichierSortie & "_Mig"
            Case Else
                Return Doc
        End Select
        Select Case periode
            Case 1
                NomFichierSortie = NomFichierSortie & "_AR.pdf"
            Case 2
                NomFichierSortie = NomFichierSortie & "_NR.pdf"
            Case Else
                NomFichierSortie = NomFichierSortie & ".pdf"
        End Select
        ' Chaine, such as "12345-Ville_Neuve", serves as the commune title and as the source of
        ' the keywords.
        Doc = CreeDocumentPdf(NomFichierSortie, type_acte, Chaine)
        Return Doc
    End Function

    ''' <summary>
    ''' Opens a census PDF under a caller-chosen path with ".pdf" appended. It replaces Doc and gets
    ''' the same header as the normal route.
    ''' </summary>
    Private Sub CréerFichierRepriseRecensementPDF(ByRef Doc As Document, ByVal nomfic As String, ByVal nominseecommune As String)
        Dim type_acte As String
        type_acte = "Recensement"
        nomfic = nomfic & ".pdf"
        Doc = CreeDocumentPdf(nomfic, type_acte, nominseecommune)
    End Sub

    ''' <summary>
    ''' Expects text in the form yyyy-mm-dd of at least 10 characters and reads fixed positions, so
    ''' "1789-07-14" becomes "14/07/1789". Shorter input throws.
    ''' </summary>
    Private Function PreparerDate(ByVal date1 As String) As String
        Dim annee As String = date1.Substring(0, 4)
        Dim mois As String = date1.Substring(5, 2)
        Dim jour As String = date1.Substring(8, 2)
        Return jour & "/" & mois & "/" & annee
    End Function

#Region "Fichiers RTF"
    ''' <summary>
    ''' Writes one birth record as RTF paragraphs. fiche must hold at least 36 fields.
    ''' </summary>
    Private Sub EtatNaissanceRTF(ByRef SW As StreamWriter, ByVal fiche As String())
        Dim gras0 As String = "\b "
        Dim gras1 As String = "\b0 "
        Dim fin_para As String = "\par"
        Dim date1 As String

        ' Field 31 is the normalized date. A "-00" part, meaning a zero month or day, makes the
        ' routine print the raw text from field 6 with a warning instead of reformatting it.
        If fiche(31).Contains("-00") Then
            date1 = fiche(6)
            ChaineZALVITRA = "(Date non valide) "
        Else
            date1 = PreparerDate(fiche(31))
            ChaineZALVITRA = ""
        End If

        ' "\b " and "\b0 " turn bold on and off around the date and the child's name.
        ChaineZALVITRA = ChaineZALVITRA & "Le " & gras0 & date1 & gras1 & " acte de type '" & fiche(3) & "' à " & fiche(1) & "-" & fiche(2) & " de " & gras0 & fiche(10) & " " & fiche(11) & gras1 & " (" & fiche(12) & ")"
        SW.WriteLine(ChaineZALVITRA & fin_para)

        ChaineZALVITRA = ""
        If fiche(13) <> "" Then ChaineZALVITRA = ChaineZALVITRA & " Lieu : " & fiche(13) & ","
        ChaineZALVITRA = ChaineZALVITRA & " enfant de"
        SW.WriteLine(ChaineZALVITRA & fin_para)

        ChaineZALVITRA = " " & fiche(14) & " " & fiche(15) & " (" & fiche(16) & ")" & " et de"
        SW.WriteLine(ChaineZALVITRA & fin_para)

        ChaineZALVITRA = " " & fiche(18) & " " & fiche(19) & " (" & fiche(20) & ")"
        SW.WriteLine(ChaineZALVITRA & fin_para)

        ChaineZALVITRA = " Parrain/Témoin 1 : " & fiche(22) & " " & fiche(23) & " (" & fiche(24) & ")"
        SW.WriteLine(ChaineZALVITRA & fin_para)

        ChaineZALVITRA = " Marraine/Témoin 2 : " & fiche(25) & " " & fiche(26) & " (" & fiche(27) & ")"
        SW.WriteLine(ChaineZALVITRA & fin_para)
        If fiche(28) <> "" Then
            ChaineZALVITRA = " " & fiche(28)
            SW.WriteLine(ChaineZALVITRA & fin_para)
        End If

        If fiche(35) <> "" Then
            ChaineZALVITRA = " Dépouilleur : " & fiche(35)
            SW.WriteLine(ChaineZALVITRA & fin_para)
        End If
        ' The extra empty paragraph separates this record from the next one.
        SW.WriteLine(fin_para)
    End Sub

#End Region

#Region "Fichiers PDF"
    ''' <summary>
    ''' PDF version of the birth record. It also prints field 7 after the date and leaves out empty
    ''' person lines.
    ''' </summary>
    Private Sub EtatNaissancePDF(ByRef Doc As Document, ByVal fiche As String())
        Dim date1 As String
        If fiche(31).Contains("-00") Then
            date1 = fiche(6)
            ChaineZALVITRA = "(Date non valide) "
        Else
            date1 = PreparerDate(fiche(31))
            ChaineZALVITRA = ""
        End If
        If fiche(7) <> "" Then date1 = date1 & " (" & fiche(7) & ") "

        ChaineZALVITRA = ChaineZALVITRA & "Le " & date1 & " acte de type '" & fiche(3) & "' à " & fiche(1) & "-" & fiche(2) & " de "
        Doc.Add(New Paragraph(9.0F, ChaineZALVITRA, Font_Gras))

        ChaineZALVITRA = fiche(10) & " " & fiche(11)
        ' The name and the sex are added as chunks rather than paragraphs, so they run on one
        ' line, with only the name in bold.
        Dim ch As Chunk = New Chunk(ChaineZALVITRA, Font_Gras)
        Doc.Add(ch)
        ChaineZALVITRA = " ( sexe : " & fiche(12) & " )"
        ch = New Chunk(ChaineZALVITRA, Font_Normal)
        Doc.Add(ch)

        If fiche(13) <> "" Then
            ChaineZALVITRA = "Lieu : " & fiche(13) & ","
            Doc.Add(New Paragraph(9.0F, ChaineZALVITRA, Font_Normal))
        End If

        ' A person line is printed only if one of its three fields is non-empty and not all three
        ' are "...". So three empty fields or three "..." are skipped, while "Jean", "...", "..."
        ' is printed.
        If (fiche(14) <> "" Or fiche(15) <> "" Or fiche(16) <> "") And (fiche(14) <> "..." Or fiche(15) <> "..." Or fiche(16) <> "...") Then
            ChaineZALVITRA = "Parent 1 : " & fiche(14) & " " & fiche(15) & " (" & fiche(16) & ")"
            Doc.Add(New Paragraph(9.0F, ChaineZALVITRA, Font_Normal))
        End If

        If (fiche(18) <> "" Or fiche(19) <> "" Or fiche(20) <> "") And (fiche(18) <> "..." Or fiche(19) <> "..." Or fiche(20) <> "...") Then
            ChaineZALVITRA = "Parent 2 : " & fiche(18) & " " & fiche(19) & " (" & fiche(20) & ")"
            Doc.Add(New Paragraph(9.0F, ChaineZALVITRA, Font_Normal))
        End If

        If (fiche(22) <> "" Or fiche(23) <> "" Or fiche(24) <> "") And (fiche(22) <> "..." Or fiche(23) <> "..." Or fiche(24) <> "...") Then
            ChaineZALVITRA = "Parrain/Témoin 1 : " & fiche(22) & " " & fiche(23) & " (" & fiche(24) & ")"
            Doc.Add(New Paragraph(9.0F, ChaineZALVITRA, Font_Normal))
        End If

        If (fiche(25) <> "" Or fiche(26) <> "" Or fiche(27) <> "") And (fiche(25) <> "..." Or fiche(26) <> "..." Or fiche(27) <> "...") Then
            ChaineZALVITRA = "Marraine/Témoin 2 : " & fiche(25) & " " & fiche(26) & " (" & fiche(27) & ")"
            Doc.Add(New Paragraph(9.0F, ChaineZALVITRA, Font_Normal))
        End If

        ' Field 28 is free text in which "§" separates lines. Each segment becomes its own
        ' paragraph, so "a§b" gives "a" and then "b".
        Dim s_lib As String = fiche(28)
        If s_lib <> "" Then
            Dim charsep As Char() = s_lib.ToCharArray()  'Dans la chaine de caractère
            Dim j As Integer, k As Integer
            Dim chardef As Char()
            chardef = New Char(s_lib.Length - 1) {}
            k = 0
            For j = 0 To s_lib.Length - 1
                If charsep(j) <> "§" Then
                    chardef(k) = charsep(j)
                    k = k + 1
                Else
                    k = 0
                    ChaineZALVITRA = New String(chardef)
                    Doc.Add(New Paragraph(9.0F, ChaineZALVITRA, Font_Normal))
                    ' A fresh buffer is needed because k restarts at 0, so a shorter next segment
                    ' would otherwise keep the tail of the previous one.
                    chardef = New Char(s_lib.Length - 1) {}
                End If
            Next
            ' The text after the last "§", or the whole field if it has none, is always added as
            ' the final paragraph.
            ChaineZALVITRA = New String(chardef)
            Doc.Add(New Paragraph(9.0F, ChaineZALVITRA, Font_Normal))
        End If

        If fiche(35) <> "" Then
            ChaineZALVITRA = "Dépouilleur : " & fiche(35)
            Doc.Add(New Paragraph(9.0F, ChaineZALVITRA, Font_Normal))
        End If

        ' A blank paragraph separates this record from the next.
        Doc.Add(New Paragraph(9.0F, "  ", Font_Normal))
    End Sub
#End Region

#Region "Fichiers RTF"
    ''' <summary>
    ''' Writes one marriage record as RTF paragraphs. fiche must hold at least 66 fields.
    ''' </summary>
    Private Sub EtatMariageRTF(ByRef SW As StreamWriter, ByVal fiche As String())
        Dim gras0 As String = "\b "
        Dim gras1 As String = "\b0 "
        Dim fin_para As String = "\par"
        Dim date1 As String

        ' Same date rule as for births, but the normalized date is read from field 61.
        If fiche(61).Contains("-00") Then
            date1 = fiche(6)
            ChaineZALVITRA = "(Date non valide) "
        Else
            date1 = PreparerDate(fiche(61))
            ChaineZALVITRA = ""
        End If
        ChaineZALVITRA = ChaineZALVITRA & "Le " & gras0 & date1 & gras1 & " acte de type '" & fiche(3) & "' à " & fiche(1) & "-" & fiche(2) & " de "
        SW.WriteLine(ChaineZALVITRA & fin_para)

        ChaineZALVITRA = " " & gras0 & fiche(10) & " " & fiche(11) & gras1 & " (" & fiche(15) & ")"
        ' Parent lines are written only if a name field of either parent is filled. Otherwise the
        ' groom's line stands alone; when they are written, the line printed after this block is
        ' the mother's.
        If fiche(20) <> "" Or fiche(21) <> "" Or fiche(24) <> "" Or fiche(25) <> "" Then
            ChaineZALVITRA = ChaineZALVITRA & ", fils de"
            SW.WriteLine(ChaineZALVITRA & fin_para)
            ChaineZALVITRA = "  " & fiche(20) & " " & fiche(21) & " (" & fiche(22) & ") et de"
            SW.WriteLine(ChaineZALVITRA & fin_para)
            ChaineZALVITRA = "  " & fiche(24) & " " & fiche(25) & " (" & fiche(26) & ")"
        End If
        SW.WriteLine(ChaineZALVITRA & fin_para)

        ' Fields 17 to 19 hold the groom's previous spouse, printed just after his parents.
        If fiche(17) <> "" Or fiche(18) <> "" Then
            ChaineZALVITRA = "  Conjointe précédente : " & fiche(17) & " " & fiche(18) & " (" & fiche(19) & ")"
            SW.WriteLine(ChaineZALVITRA & fin_para)
        End If

        ChaineZALVITRA = " et de"
        SW.WriteLine(ChaineZALVITRA & fin_para)

        ChaineZALVITRA = " " & gras0 & fiche(28) & " " & fiche(29) & gras1 & " (" & fiche(33) & ")"
        ' Same rule for the bride: her line is followed by her parents' lines only if one of their
        ' name fields is filled.
        If fiche(38) <> "" Or fiche(39) <> "" Or fiche(42) <> "" Or fiche(43) <> "" Then
            ChaineZALVITRA = ChaineZALVITRA & ", fille de"
            SW.WriteLine(ChaineZALVITRA & fin_para)
            ChaineZALVITRA = "  " & fiche(38) & " " & fiche(39) & " (" & fiche(40) & ") et de"
            SW.WriteLine(ChaineZALVITRA & fin_para)
            ChaineZALVITRA = "  " & fiche(42) & " " & fiche(43) & " (" & fiche(44) & ")"
        End If
        SW.WriteLine(ChaineZALVITRA & fin_para)

        If fiche(35) <> "" Or fiche(36) <> "" Then
            ChaineZALVITRA = " Conjoint précédent : " & fiche(35) & " " & fiche(36) & " (" & fiche(37) & ")"
            SW.WriteLine(ChaineZALVITRA & fin_para)
        End If

        ' Each of the four witnesses is printed only if its first or second field is filled; the
        ' third field alone is not enough.
        If fiche(46) <> "" Or fiche(47) <> "" Then
            ChaineZALVITRA = " Témoin 1 : " & fiche(46) & " " & fiche(47) & " (" & fiche(48) & ")"
            SW.WriteLine(ChaineZALVITRA & fin_para)
        End If
        If fiche(49) <> "" Or fiche(50) <> "" Then
            ChaineZALVITRA = " Témoin 2 : " & fiche(49) & " " & fiche(50) & " (" & fiche(51) & ")"
            SW.WriteLine(ChaineZALVITRA & fin_para)
        End If
        If fiche(52) <> "" Or fiche(53) <> "" Then
            ChaineZALVITRA = " Témoin 3 : " & fiche(52) & " " & fiche(53) & " (" & fiche(54) & ")"
            SW.WriteLine(ChaineZALVITRA & fin_para)
        End If
        If fiche(55) <> "" Or fiche(56) <> "" Then
            ChaineZALVITRA = " Témoin 4 : " & fiche(55) & " " & fiche(56) & " (" & fiche(57) & ")"
            SW.WriteLine(ChaineZALVITRA & fin_para)
        End If
        If fiche(58) <> "" Then
            ChaineZALVITRA = " " & fiche(58)
            SW.WriteLine(ChaineZALVITRA & fin_para)
        End If

        If fiche(65) <> "" Then
            ChaineZALVITRA = " Dépouilleur : " & fiche(65)
            SW.WriteLine(ChaineZALVITRA & fin_para)
        End If
        SW.WriteLine(fin_para)
    End Sub

#End Region

End Class
