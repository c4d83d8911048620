' Writes single marriage, death and census records, each passed as a positional string array,
' either into an iTextSharp PDF document or as RTF text into a StreamWriter. Each method builds
' one line at a time in the shared ChaineZALVITRA field and emits it at once, so that field's
' value only matters inside a single step. Optional person lines such as parents, previous spouses
' and witnesses are written only when their slots carry content. The PDF forms split free-text
' notes on "§" into separate paragraphs. The census PDF method keeps state between calls to group
' consecutive records, so its records must arrive in order, one document at a time.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class frmZALVITRA
    Inherits System.Windows.Forms.Form

#Region "Export d'une fiche mariage"
    ''' <summary>
    ''' Lays out one record in a fixed order: heading, first person, their parents and previous
    ''' spouse, "avec", second person with the same three lines, up to four witnesses, notes,
    ''' transcriber, and a trailing blank paragraph. Each person is read from a run of three slots
    ''' and printed as "a b (c)".
    ''' </summary>
    Private Sub EtatMariagePDF(ByRef Doc As iTextSharp.text.Document, ByVal fiche() As String)
        Dim DatePaginee As String
        ' Falls back to the raw value in fiche(6) and flags it when fiche(61) contains "-00". For
        ' example, "1750-00-00" contains "-00" and takes this branch, so PreparerDate is never
        ' called with it.
        If fiche(61).Contains("-00") Then
            DatePaginee = fiche(6)
            ChaineZALVITRA = "(Date non valide) "
        Else
            DatePaginee = PreparerDate(fiche(61))
            ChaineZALVITRA = ""
        End If

        ' fiche(7) is appended in brackets to whichever date text was chosen, including the
        ' fallback one.
        If fiche(7) <> "" Then DatePaginee = DatePaginee & " (" & fiche(7) & ") "
        ChaineZALVITRA = ChaineZALVITRA & "Le " & DatePaginee & " acte de type '" & fiche(3) & "' à " & fiche(1) & "-" & fiche(2) & " de "
        ' The first Paragraph argument, 9, is the leading. The name and bracketed value that
        ' follow are added as Chunks, bold for the name and normal for the bracket.
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))
        ChaineZALVITRA = fiche(10) & " " & fiche(11)
        Doc.Add(New iTextSharp.text.Chunk(ChaineZALVITRA, Font_Gras))
        ChaineZALVITRA = " (" & fiche(15) & ")"
        Doc.Add(New iTextSharp.text.Chunk(ChaineZALVITRA, Font_Normal))

        ' A line is written unless all three slots are empty or all three are exactly "...". For
        ' example, ("", "...", "") passes both clauses and prints "Parent 1 :  ... ()". ("...",
        ' "...", "...") fails the second clause and is skipped.
        If (fiche(20) <> "" Or fiche(21) <> "" Or fiche(22) <> "") _
           And (fiche(20) <> "..." Or fiche(21) <> "..." Or fiche(22) <> "...") Then
            ChaineZALVITRA = "Parent 1 : " & fiche(20) & " " & fiche(21) & " (" & fiche(22) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If (fiche(24) <> "" Or fiche(25) <> "" Or fiche(26) <> "") _
            And (fiche(24) <> "..." Or fiche(25) <> "..." Or fiche(26) <> "...") Then
            ChaineZALVITRA = "Parent 2 : " & fiche(24) & " " & fiche(25) & " (" & fiche(26) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If (fiche(17) <> "" Or fiche(18) <> "" Or fiche(19) <> "") _
           And (fiche(17) <> "..." Or fiche(18) <> "..." Or fiche(19) <> "...") Then
            ChaineZALVITRA = "Conjointe précédente : " & fiche(17) & " " & fiche(18) & " (" & fiche(19) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        ChaineZALVITRA = "    avec"
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        ' The second person uses slots 28, 29 and 33, mirroring 10, 11 and 15 for the first. Their
        ' relatives occupy 35 to 44, against 17 to 26 for the first person.
        ChaineZALVITRA = fiche(28) & " " & fiche(29)
        Doc.Add(New iTextSharp.text.Chunk(ChaineZALVITRA, Font_Gras))
        ChaineZALVITRA = " (" & fiche(33) & ")"
        Doc.Add(New iTextSharp.text.Chunk(ChaineZALVITRA, Font_Normal))

        If (fiche(38) <> "" Or fiche(39) <> "" Or fiche(40) <> "") _
           And (fiche(38) <> "..." Or fiche(39) <> "..." Or fiche(40) <> "...") Then
            ChaineZALVITRA = "Parent 1 : " & fiche(38) & " " & fiche(39) & " (" & fiche(40) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If (fiche(42) <> "" Or fiche(43) <> "" Or fiche(44) <> "") _
           And (fiche(42) <> "..." Or fiche(43) <> "..." Or fiche(44) <> "...") Then
            ChaineZALVITRA = "Parent 2 : " & fiche(42) & " " & fiche(43) & " (" & fiche(44) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If (fiche(35) <> "" Or fiche(36) <> "" Or fiche(37) <> "") _
           And (fiche(35) <> "..." Or fiche(36) <> "..." Or fiche(37) <> "...") Then
            ChaineZALVITRA = "Conjoint précédent : " & fiche(35) & " " & fiche(36) & " (" & fiche(37) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        ' The witnesses are four consecutive triples, 46 to 57, each filtered by the same
        ' empty-or-"..." rule.
        If (fiche(46) <> "" Or fiche(47) <> "" Or fiche(48) <> "") _
           And (fiche(46) <> "..." Or fiche(47) <> "..." Or fiche(48) <> "...") Then
            ChaineZALVITRA = "Témoin 1 : " & fiche(46) & " " & fiche(47) & " (" & fiche(48) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If (fiche(49) <> "" Or fiche(50) <> "" Or fiche(51) <> "") _
           And (fiche(49) <> "..." Or fiche(50) <> "..." Or fiche(51) <> "...") Then
            ChaineZALVITRA = "Témoin 2 : " & fiche(49) & " " & fiche(50) & " (" & fiche(51) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If (fiche(52) <> "" Or fiche(53) <> "" Or fiche(54) <> "") _
           And (fiche(52) <> "..." Or fiche(53) <> "..." Or fiche(54) <> "...") Then
            ChaineZALVITRA = "Témoin 3 : " & fiche(52) & " " & fiche(53) & " (" & fiche(54) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If (fiche(55) <> "" Or fiche(56) <> "" Or fiche(57) <> "") _
           And (fiche(55) <> "..." Or fiche(56) <> "..." Or fiche(57) <> "...") Then
            ChaineZALVITRA = "Témoin 4 : " & fiche(55) & " " & fiche(56) & " (" & fiche(57) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        'Gestion des lignes avec la protection automatique pour que le texte ne passe ps sous la marge droite du PDF
        Dim ChaineX As String
        Dim i As Integer
        ' Notes in fiche(58) may hold "§" marks. Each segment between marks becomes its own
        ' paragraph, so long notes are broken where the text says rather than running as one line.
        ChaineX = fiche(58)
        If ChaineX <> "" Then
            Dim CharArr() As Char = ChaineX.ToCharArray()
            Dim CharArr2() As Char = Nothing
            Dim j As Integer
            ReDim CharArr2(ChaineX.Length - 1)
            j = 0
            ' j is the write position in the segment buffer and restarts at 0 after each "§".
            ' Trace for "abc§de": positions 0 to 2 fill the buffer, position 3 emits the buffer
            ' holding "abc" and reallocates it, and positions 4 to 5 refill it with "de".
            For i = 0 To ChaineX.Length - 1
                If CharArr(i) <> "§" Then
                    'On continue d'ajouter des caractères dans la chaine
                    CharArr2(j) = CharArr(i)
                    j = j + 1
                Else
                    'On insère un paragraphe et on initialise le tableau
                    j = 0
                    ChaineZALVITRA = New String(CharArr2)
                    Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
                    ' The buffer is reallocated at full note length, so any later segment fits
                    ' without bounds checks.
                    ReDim CharArr2(ChaineX.Length - 1)
                End If
            Next
            ' Emits the last segment after the loop. A note ending in "§" therefore produces a
            ' final paragraph with no copied characters.
            ChaineZALVITRA = New String(CharArr2)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        ' The transcriber line appears only when fiche(65) is non-empty.
        If fiche(65) <> "" Then
            ChaineZALVITRA = "Dépouilleur : " & fiche(65)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        ' The blank paragraph separates this record from the next one added to the same document.
        Doc.Add(New iTextSharp.text.Paragraph(9, "  ", Font_Normal))
    End Sub

#End Region

#Region "Exports des fiches décès"
    ''' <summary>
    ''' Writes a death record as RTF source text. Every WriteLine ends with the \par control word,
    ''' so each call becomes one RTF paragraph, and bold runs are opened and closed inline.
    ''' </summary>
    Private Sub EtatDecesRTF(ByRef SW As StreamWriter, ByVal fiche() As String)
        ' "\b " and "\b0 " are the RTF bold on and off control words. The trailing space ends the
        ' control word, so it is not printed.
        Dim gras_on As String = "\b "
        Dim gras_off As String = "\b0 "
        Dim nl As String = "\par"
        Dim DatePaginee As String
        ' The date slot is fiche(39) for death records, with the same "-00" fallback to fiche(6)
        ' as marriages.
        If fiche(39).Contains("-00") Then
            DatePaginee = fiche(6)
            ChaineZALVITRA = "(Date non valide) "
        Else
            DatePaginee = PreparerDate(fiche(39))
            ChaineZALVITRA = ""
        End If
        ChaineZALVITRA = ChaineZALVITRA & "Le " & gras_on & DatePaginee & gras_off & " acte de type '" & fiche(3) & "' à " & fiche(1) & "-" & fiche(2) & " de "
        SW.WriteLine(ChaineZALVITRA & nl)
        ' Prints the name from slots 10 and 11, then fiche(14) and fiche(16) in separate brackets.
        ChaineZALVITRA = " " & gras_on & fiche(10) & " " & fiche(11) & gras_off & " (" & fiche(14) & ") (" & fiche(16) & ")"
        SW.WriteLine(ChaineZALVITRA & nl)

        ChaineZALVITRA = ""
        ' The place and the parents line share one buffer. With fiche(15)="X" and parents present,
        ' " Lieu : X, fils/fille de" is written, then parent 1, and parent 2 is written at the
        ' later check. With a place and no parents, only " Lieu : X" is written at that check.
        ' With neither, nothing is written.
        If fiche(15) <> "" Then ChaineZALVITRA = " Lieu : " & fiche(15)
        ' Only the name slots 22, 23, 26 and 27 decide whether parents are printed here. There is
        ' no "..." filter in the RTF form.
        If fiche(22) <> "" Or fiche(23) <> "" Or fiche(26) <> "" Or fiche(27) <> "" Then
            If ChaineZALVITRA = "" Then ChaineZALVITRA = " fils/fille de" Else ChaineZALVITRA = ChaineZALVITRA & ", fils/fille de"
            SW.WriteLine(ChaineZALVITRA & nl)
            ChaineZALVITRA = "  " & fiche(22) & " " & fiche(23) & " (" & fiche(24) & ") et de"
            SW.WriteLine(ChaineZALVITRA & nl)
            ChaineZALVITRA = "  " & fiche(26) & " " & fiche(27) & " (" & fiche(28) & ")"
        End If
        ' This single write emits either the second parent or the place-only line, depending on
        ' which branch filled the buffer.
        If ChaineZALVITRA <> "" Then SW.WriteLine(ChaineZALVITRA & nl)

        ' The previous spouse and the witnesses require a non-empty name slot. The bracketed third
        ' slot is printed even when it is empty.
        If fiche(18) <> "" Or fiche(19) <> "" Then
            ChaineZALVITRA = "  Conjoint(e) précédent(e) : " & fiche(18) & " " & fiche(19) & " (" & fiche(20) & ")"
            SW.WriteLine(ChaineZALVITRA & nl)
        End If
        If fiche(30) <> "" Or fiche(31) <> "" Then
            ChaineZALVITRA = " Témoin 1 : " & fiche(30) & " " & fiche(31) & " (" & fiche(32) & ")"
            SW.WriteLine(ChaineZALVITRA & nl)
        End If
        If fiche(33) <> "" Or fiche(34) <> "" Then
            ChaineZALVITRA = " Témoin 2 : " & fiche(33) & " " & fiche(34) & " (" & fiche(35) & ")"
            SW.WriteLine(ChaineZALVITRA & nl)
        End If
        ' Notes are written in one piece here. "§" marks are not split in the RTF form.
        If fiche(36) <> "" Then
            ChaineZALVITRA = " " & fiche(36)
            SW.WriteLine(ChaineZALVITRA & nl)
        End If
        If fiche(43) <> "" Then
            ChaineZALVITRA = " Dépouilleur : " & fiche(43)
            SW.WriteLine(ChaineZALVITRA & nl)
        End If
        ' The extra \par leaves an empty RTF paragraph between records.
        SW.WriteLine(nl)
    End Sub

    ''' <summary>
    ''' PDF form of the death record, following the marriage layout but with a single person,
    ''' optional place, two parents, previous spouse, two witnesses, notes and transcriber.
    ''' </summary>
    Private Sub EtatDecesPDF(ByRef Doc As iTextSharp.text.Document, ByVal fiche() As String)

        Dim DatePaginee As String
        If fiche(39).Contains("-00") Then
            DatePaginee = fiche(6)
            ChaineZALVITRA = "(Date non valide) "
        Else
            DatePaginee = PreparerDate(fiche(39))
            ChaineZALVITRA = ""
        End If

        If fiche(7) <> "" Then DatePaginee = DatePaginee & " (" & fiche(7) & ") "

        ChaineZALVITRA = ChaineZALVITRA & "Le " & DatePaginee & " acte de type '" & fiche(3) & "' à " & fiche(1) & "-" & fiche(2) & " de"
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))
        ChaineZALVITRA = fiche(10) & " " & fiche(11)
        Doc.Add(New iTextSharp.text.Chunk(ChaineZALVITRA, Font_Gras))
        ' fiche(14) is labelled as sex and fiche(16) follows in its own bracket, both in normal
        ' font after the bold name chunk.
        ChaineZALVITRA = " ( sexe : " & fiche(14) & ") (" & fiche(16) & " )"
        Doc.Add(New iTextSharp.text.Chunk(ChaineZALVITRA, Font_Normal))
        If fiche(15) <> "" Then
            ChaineZALVITRA = "Lieu : " & fiche(15)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        ' Uses the same rule as the marriage form: a line is skipped only when its three slots are
        ' all empty or all exactly "...".
        If (fiche(22) <> "" Or fiche(23) <> "" Or fiche(24) <> "") _
           And (fiche(22) <> "..." Or fiche(23) <> "..." Or fiche(24) <> "...") Then
            ChaineZALVITRA = "Parent 1 : " & fiche(22) & " " & fiche(23) & " (" & fiche(24) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If (fiche(26) <> "" Or fiche(27) <> "" Or fiche(28) <> "") _
           And (fiche(26) <> "..." Or fiche(27) <> "..." Or fiche(28) <> "...") Then
            ChaineZALVITRA = "Parent 2 : " & fiche(26) & " " & fiche(27) & " (" & fiche(28) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If (fiche(18) <> "" Or fiche(19) <> "" Or fiche(20) <> "") _
           And (fiche(18) <> "..." Or fiche(19) <> "..." Or fiche(20) <> "...") Then
            ChaineZALVITRA = "Conjoint(e) précédent(e) : " & fiche(18) & " " & fiche(19) & " (" & fiche(20) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If (fiche(30) <> "" Or fiche(31) <> "" Or fiche(32) <> "") _
           And (fiche(30) <> "..." Or fiche(31) <> "..." Or fiche(32) <> "...") Then
            ChaineZALVITRA = "Témoin 1 : " & fiche(30) & " " & fiche(31) & " (" & fiche(32) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If (fiche(33) <> "" Or fiche(34) <> "" Or fiche(35) <> "") _
           And (fiche(33) <> "..." Or fiche(34) <> "..." Or fiche(35) <> "...") Then
            ChaineZALVITRA = "Témoin 2 : " & fiche(33) & " " & fiche(34) & " (" & fiche(35) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        'Gestion des lignes avec la protection automatique pour que le texte ne passe ps sous la marge droite
        Dim ChaineX As String
        Dim i As Integer
        ' fiche(36) is split on "§" exactly as the marriage notes are.
        ChaineX = fiche(36)
        If ChaineX <> "" Then
            Dim CharArr() As Char = ChaineX.ToCharArray()
            Dim CharArr2() As Char = Nothing
            Dim j As Integer
            ReDim CharArr2(ChaineX.Length - 1)
            j = 0
            For i = 0 To ChaineX.Length - 1
                If CharArr(i) <> "§" Then
                    'On continue d'ajouter des caractères dans la chaine
                    CharArr2(j) = CharArr(i)
                    j = j + 1
                Else
                    'On insère un paragraphe et on initialise le tableau
                    j = 0
                    ChaineZALVITRA = New String(CharArr2)
                    Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
                    ReDim CharArr2(ChaineX.Length - 1)
                End If
            Next
            ChaineZALVITRA = New String(CharArr2)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        If fiche(43) <> "" Then
            ChaineZALVITRA = "Dépouilleur : " & fiche(43)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        Doc.Add(New iTextSharp.text.Paragraph(9, "  ", Font_Normal))
    End Sub

#End Region

#Region "Exports des fiches recensement"
    ''' <summary>
    ''' Census records take their date from fiche(65) with no "-00" fallback, so PreparerDate always
    ''' receives that slot.
    ''' </summary>
    Private Sub EtatRecensementRTF(ByRef SW As StreamWriter, ByVal fiche() As String)
        Dim gras_on As String = "\b "
        Dim gras_off As String = "\b0 "
        Dim nl As String = "\par"
        Dim DatePaginee As String
        DatePaginee = PreparerDate(fiche(65))
        ChaineZALVITRA = "Le " & gras_on & DatePaginee & gras_off & " acte de type '" & fiche(3) & "' à " & fiche(1) & "-" & fiche(2) & " de "
        SW.WriteLine(ChaineZALVITRA & nl)
        ' The person is read from slots 12, 13 and 18, and fiche(62) is written whole as a
        ' following line.
        ChaineZALVITRA = " " & gras_on & fiche(12) & " " & fiche(13) & gras_off & " (" & fiche(18) & ")"
        SW.WriteLine(ChaineZALVITRA & nl)
        If fiche(62) <> "" Then
            ChaineZALVITRA = " " & fiche(62)
            SW.WriteLine(ChaineZALVITRA & nl)
        End If
        If fiche(69) <> "" Then
            ChaineZALVITRA = " Dépouilleur : " & fiche(69)
            SW.WriteLine(ChaineZALVITRA & nl)
        End If
        SW.WriteLine(nl)
    End Sub

    ''' <summary>
    ''' Per-record census layout: a heading, the person, the "§"-split text of fiche(62) and the
    ''' transcriber from fiche(69), with no grouping between calls.
    ''' </summary>
    Private Sub EtatRecensementPDF_old(ByRef Doc As iTextSharp.text.Document, ByVal fiche() As String)
        Dim DatePaginee As String
        DatePaginee = PreparerDate(fiche(65))
        ChaineZALVITRA = "Le " & DatePaginee & " acte de type '" & fiche(3) & "' à " & fiche(1) & "-" & fiche(2) & " de "
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))
        ChaineZALVITRA = fiche(12) & " " & fiche(13)
        Doc.Add(New iTextSharp.text.Chunk(ChaineZALVITRA, Font_Gras))
        ChaineZALVITRA = " (" & fiche(18) & ")"
        Doc.Add(New iTextSharp.text.Chunk(ChaineZALVITRA, Font_Normal))

        'Gestion des lignes avec la protection automatique pour que le texte ne passe ps sous la marge droite
        Dim ChaineX As String
        Dim i As Integer
        ChaineX = fiche(62)
        If ChaineX <> "" Then
            Dim CharArr() As Char = ChaineX.ToCharArray()
            Dim CharArr2() As Char = Nothing
            Dim j As Integer
            ReDim CharArr2(ChaineX.Length - 1)
            j = 0
            For i = 0 To ChaineX.Length - 1
                If CharArr(i) <> "§" Then
                    'On continue d'ajouter des caractères dans la chaine
                    CharArr2(j) = CharArr(i)
                    j = j + 1
                Else
                    'On insère un paragraphe et on initialise le tableau
                    j = 0
                    ChaineZALVITRA = New String(CharArr2)
                    Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
                    ReDim CharArr2(ChaineX.Length - 1)
                End If
            Next
            ChaineZALVITRA = New String(CharArr2)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        If fiche(69) <> "" Then
            ChaineZALVITRA = " Dépouilleur : " & fiche(69)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        Doc.Add(New iTextSharp.text.Paragraph(9, "  ", Font_Normal))
    End Sub

    ''' <summary>
    ''' Groups consecutive census rows. A commune header is written when fiche(6) changes, a group
    ''' line from fiche(62) when its key changes, and one "- name (x)" line per person. Rows must
    ''' come sorted by commune and key, or headers repeat.
    ''' </summary>
    Private Sub EtatRecensementPDF(ByRef Doc As iTextSharp.text.Document, ByVal fiche() As String)
        ' Static locals keep their values across calls on the same form instance. They hold the
        ' last key, the last commune and the document they belong to.
        Static AncienneFiche As String = Nothing
        Static AncienneCommune As String = Nothing
        Static AncienDoc As iTextSharp.text.Document = Nothing
        Dim Fiche_en_cours As String

        ' Comparison is by reference. A new Document object clears the state, so its first row
        ' always gets a commune header.
        If Doc IsNot AncienDoc Then
            AncienDoc = Doc
            AncienneFiche = Nothing
            AncienneCommune = Nothing
        End If

        ' The group key is the text of fiche(62) before the first "." character. For example,
        ' "12.3" and "12.7" both give "12" and share a group, while "13.1" starts a new one. VB
        ' treats Nothing as equal to "", so an empty key also re-triggers the header test each
        ' time.
        Fiche_en_cours = fiche(62).Split(CType(".", Char))(0)

        'Gestion des cas ou le commune change
        If AncienneFiche = Nothing Or AncienneCommune <> fiche(6) Then
            'la paroisse a changé
            AncienneCommune = fiche(6)
            ' Reached for the first row of a document or when fiche(6) differs from the previous
            ' row. AncienneFiche is not reset here, so if the new commune starts with the same
            ' key, its group line is not repeated.
            Doc.Add(New iTextSharp.text.Paragraph(9, "  ", Font_Gras))
            ChaineZALVITRA = "-------------------- Recensement de " & fiche(6) & " à " & fiche(1) & "-" & fiche(2) & " --------------------"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))
            ' The transcriber from fiche(69) is printed once per commune header, not per person.
            ChaineZALVITRA = " Dépouillement de " & fiche(69)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        ' Rows whose key matches the previous row's key only add their person line under the
        ' current group.
        If Fiche_en_cours = AncienneFiche Then
            ChaineZALVITRA = "- " & fiche(12) & " " & fiche(13) & " (" & fiche(18) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))

        Else
            ' When the key changes, a blank paragraph is written, then the full fiche(62) text,
            ' then the first person of the new group.
            Doc.Add(New iTextSharp.text.Paragraph(9, " ", Font_Normal))
            AncienneFiche = Fiche_en_cours

            'La fiche a changé
            ChaineZALVITRA = fiche(62)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))

            ChaineZALVITRA = "- " & fiche(12) & " " & fiche(13) & " (" & fiche(18) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))

        End If
    End Sub

#End Region

End Class
