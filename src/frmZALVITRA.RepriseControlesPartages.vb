' Formats single records (string arrays indexed by fixed field positions) as report entries of
' three kinds: a census listing, an act control entry, and a notarial partition act entry. Each
' method builds its lines in the form's shared ChaineZALVITRA field. The PDF methods then add each
' line to an iTextSharp Document as a Paragraph with leading 9 in Font_Gras or Font_Normal. The
' RTF methods write each line to a StreamWriter as raw RTF text ending in \par. Act dates come
' from PreparerDate applied to field 65. The census method keeps Static state between calls, so it
' must receive a report's records in order and with the same Document.
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IndexOutOfRangeException
Imports System.IO
Imports System.Data.OleDb
Partial Public Class frmZALVITRA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds one census entry per call. It prints a commune header when the report starts or when
    ''' fiche(6) changes. Entries are grouped under their cote (fiche(62)) by the text before its
    ''' first dot. For example, cotes "A.1" then "A.2" print "A.1" and two person lines, because the
    ''' second call shows only its person line.
    ''' </summary>
    Private Sub EtatRepriseRecensementPDF(ByRef Doc As iTextSharp.text.Document, ByVal fiche() As String, ByVal depouilleur As String)
        ' Static locals survive between calls. codecommune holds the cote prefix of the last
        ' printed group, and NomCommuneReprise holds the last commune that got a header.
        Static codecommune As String
        Static NomCommuneReprise As String
        Static DocReprise As iTextSharp.text.Document
        ' The reference comparison detects a new report, meaning a different Document object.
        ' Clearing both values forces the header and the cote line on that report's first entry.
        If DocReprise IsNot Doc Then
            DocReprise = Doc
            codecommune = Nothing
            NomCommuneReprise = Nothing
        End If
        Dim cote() As String
        ' Split on "." returns the whole string as cote(0) when it has no dot.
        cote = fiche(62).Split(".")
        ' Comparing a String with = Nothing is also true for an empty string. Or evaluates both
        ' sides. The header is printed for the first entry or when the commune name differs from
        ' the previous call's.
        If codecommune = Nothing Or NomCommuneReprise <> fiche(6) Then
            NomCommuneReprise = fiche(6)
            ' Blank paragraph separating this header from the previous commune's entries.
            Doc.Add(New iTextSharp.text.Paragraph(9, "  ", Font_Gras))
            ChaineZALVITRA = "-------------------- Recensement de " + fiche(6) + " à " + fiche(1) + "-" + fiche(2) + " --------------------"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))
            ChaineZALVITRA = " Dépouillement de " + depouilleur
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        ' The header block does not clear codecommune. A new commune whose cote prefix matches the
        ' previous one therefore continues the group without reprinting the cote line.
        If cote(0) = codecommune Then
            ChaineZALVITRA = "- " & fiche(12) & " " & fiche(13) & " (" & fiche(18) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        Else
            Doc.Add(New iTextSharp.text.Paragraph(9, " ", Font_Normal))
            ' Store the new prefix before printing, so following records with the same prefix fall
            ' into the branch above.
            codecommune = cote(0)
            ChaineZALVITRA = fiche(62)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
            ChaineZALVITRA = "- " & fiche(12) & " " & fiche(13) & " (" & fiche(18) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

    End Sub

    ''' <summary>
    ''' Writes one act control entry as an RTF fragment. \b and \b0 switch bold on and off around
    ''' the date and the person names. Field values are inserted as they are.
    ''' </summary>
    Private Sub EtatControleActeRTF(ByRef SW As StreamWriter, ByVal fiche() As String)
        Dim Gras1 As String
        Dim Gras0 As String
        Dim SautLigne As String
        Dim DateJour As String

        ' The trailing space ends the control word, so it is not printed as text.
        Gras1 = "\b "
        Gras0 = "\b0 "
        SautLigne = "\par"
        DateJour = PreparerDate(fiche(65))     ' date de l'acte

        ' Fields 1 and 2 are joined with a hyphen after the place word. Field 3 is the act type,
        ' quoted.
        ChaineZALVITRA = "Le " + Gras1 + DateJour + Gras0 + " acte de type '" + fiche(3) + "' à " + fiche(1) + "-" + fiche(2)
        SW.WriteLine(ChaineZALVITRA + SautLigne)
        ChaineZALVITRA = " Notaire : " & fiche(12) & " " & fiche(13) & " (" & fiche(18) & ")"
        SW.WriteLine(ChaineZALVITRA + SautLigne)

        ' The four persons occupy triples 50-52, 53-55, 56-58 and 59-61 (surname, first name,
        ' bracketed detail). A person is written if either name is non-empty. The third field
        ' alone does not trigger a line.
        If fiche(50) <> "" Or fiche(51) <> "" Then
            ChaineZALVITRA = " Personnage 1 : " + Gras1 + fiche(50) & " " & fiche(51) + Gras0 & " (" & fiche(52) & ")"
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If

        If fiche(53) <> "" Or fiche(54) <> "" Then
            ChaineZALVITRA = " Personnage 2 : " + Gras1 + fiche(53) & " " & fiche(54) + Gras0 & " (" & fiche(55) & ")"
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If

        If fiche(56) <> "" Or fiche(57) <> "" Then
            ChaineZALVITRA = " Personnage 3 : " + Gras1 + fiche(56) & " " & fiche(57) + Gras0 & " (" & fiche(58) & ")"
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If

        If fiche(59) <> "" Or fiche(60) <> "" Then
            ChaineZALVITRA = " Personnage 4 : " + Gras1 + fiche(59) & " " & fiche(60) + Gras0 & " (" & fiche(61) & ")"
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If

        ' Field 62 is written as one line here. The § separators used by the PDF variants are not
        ' expanded.
        If fiche(62) <> "" Then
            ChaineZALVITRA = " " + fiche(62)
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If

        If fiche(69) <> "" Then
            ChaineZALVITRA = " Dépouilleur : " & fiche(69)
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If
        ' A second \par leaves an empty line between entries.
        SW.WriteLine(SautLigne)

    End Sub

    ''' <summary>
    ''' PDF counterpart of EtatControleActeRTF. The act line is bold, and the rest uses Font_Normal.
    ''' </summary>
    Private Sub EtatControleActePDF(ByRef Doc As iTextSharp.text.Document, ByVal fiche() As String)
        Dim DateJour As String

        DateJour = PreparerDate(fiche(65))     ' date de l'acte

        ChaineZALVITRA = "Le " + DateJour + " acte de type '" & fiche(3) & "' à " & fiche(1) + "-" + fiche(2)
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))
        ChaineZALVITRA = "Notaire : " & fiche(12) & " " & fiche(13) & " (" & fiche(18) & ")"
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))

        ' A person is printed when at least one of its three fields is non-empty and not all three
        ' are "...". For example, "...", "...", "..." is skipped. "...", "", "" passes both tests
        ' and is printed.
        If (fiche(50) <> "" Or fiche(51) <> "" Or fiche(52) <> "") And (fiche(50) <> "..." Or fiche(51) <> "..." Or fiche(52) <> "...") Then
            ChaineZALVITRA = "Personnage 1 : " & fiche(50) & " " & fiche(51) & " (" & fiche(52) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        If (fiche(53) <> "" Or fiche(54) <> "" Or fiche(55) <> "") And (fiche(53) <> "..." Or fiche(54) <> "..." Or fiche(55) <> "...") Then
            ChaineZALVITRA = "Personnage 2 : " & fiche(53) & " " & fiche(54) & " (" & fiche(55) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        If (fiche(56) <> "" Or fiche(57) <> "" Or fiche(58) <> "") And (fiche(56) <> "..." Or fiche(57) <> "..." Or fiche(58) <> "...") Then
            ChaineZALVITRA = "Personnage 3 : " & fiche(56) & " " & fiche(57) & " (" & fiche(58) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        If (fiche(59) <> "" Or fiche(60) <> "" Or fiche(61) <> "") And (fiche(59) <> "..." Or fiche(60) <> "..." Or fiche(61) <> "...") Then
            ChaineZALVITRA = "Personnage 4 : " & fiche(59) & " " & fiche(60) & " (" & fiche(61) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If


        ' Splits field 62 at each § into separate paragraphs. For example, "ab§c" yields one
        ' paragraph built from "ab" and one from "c".
        Dim chaine As String = fiche(62)
        If chaine <> "" Then
            Dim s As Integer, d As Integer
            Dim tb1() As Char = chaine.ToCharArray()
            Dim tb2() As Char = Nothing
            ' The buffer is sized to the whole text so any segment fits. Each paragraph string
            ' keeps that full length, with unused slots holding Chr(0).
            ReDim tb2(chaine.Length - 1)
            d = 0
            For s = 0 To chaine.Length - 1
                If tb1(s) <> "§" Then
                    tb2(d) = tb1(s)
                    d = d + 1
                Else
                    ' Restart writing at the buffer's start for the next segment.
                    d = 0   ' Nouvelle ligne pour le cas où on sort un paragraphe
                    ChaineZALVITRA = (New String(tb2))
                    Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
                    ' Reallocation clears the buffer, so a shorter next segment does not keep
                    ' characters from the previous one.
                    ReDim tb2(chaine.Length - 1)
                End If
            Next
            ' Emits the segment after the last §, or the whole text if there is none. A text
            ' ending in § gives a final paragraph with no visible characters.
            ChaineZALVITRA = (New String(tb2))
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If


        If fiche(69) <> "" Then
            ChaineZALVITRA = "Dépouilleur : " & fiche(69)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        ' Spacer paragraph after each entry.
        Doc.Add(New iTextSharp.text.Paragraph(9, "  ", Font_Normal))
    End Sub

    ''' <summary>
    ''' Writes one notarial partition entry as RTF. The main party uses fields 12, 13 and 18. Up to
    ''' four beneficiaries come from triples starting at 23, 27, 31 and 35, spaced four apart. Up to
    ''' four witnesses reuse the person triples 50-61.
    ''' </summary>
    Private Sub EtatNotairePartageRTF(ByRef SW As StreamWriter, ByVal fiche() As String)
        Dim Gras1 As String
        Dim Gras0 As String
        Dim SautLigne As String
        Dim DateJour As String

        Gras1 = "\b "
        Gras0 = "\b0 "
        SautLigne = "\par"
        DateJour = PreparerDate(fiche(65))     ' date de l'acte

        ChaineZALVITRA = "Le " + Gras1 + DateJour + Gras0 + " acte notarié de partage de type '" + fiche(3) + "' à " + fiche(1) + "-" + fiche(2) + " entre "
        SW.WriteLine(ChaineZALVITRA + SautLigne)
        ChaineZALVITRA = " " & Gras1 & fiche(12) & " " & fiche(13) & Gras0 & " (" & fiche(18) & ")"
        SW.WriteLine(ChaineZALVITRA + SautLigne)
        ChaineZALVITRA = " et les bénéficiaires suivants :"
        SW.WriteLine(ChaineZALVITRA + SautLigne)

        ' A beneficiary line is written if its surname or first name is non-empty. The third field
        ' goes in parentheses.
        If fiche(23) <> "" Or fiche(24) <> "" Then
            ChaineZALVITRA = " Bénéficiaire 1 : " + Gras1 + fiche(23) & " " & fiche(24) + Gras0 & " (" & fiche(25) & ")"
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If

        If fiche(27) <> "" Or fiche(28) <> "" Then
            ChaineZALVITRA = " Bénéficiaire 2 : " + Gras1 + fiche(27) & " " & fiche(28) + Gras0 & " (" & fiche(29) & ")"
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If

        If fiche(31) <> "" Or fiche(32) <> "" Then
            ChaineZALVITRA = " Bénéficiaire 3 : " + Gras1 + fiche(31) & " " & fiche(32) + Gras0 & " (" & fiche(33) & ")"
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If

        If fiche(35) <> "" Or fiche(36) <> "" Then
            ChaineZALVITRA = " Bénéficiaire 4 : " + Gras1 + fiche(35) & " " & fiche(36) + Gras0 & " (" & fiche(37) & ")"
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If


        ' The witness heading is written only when at least one witness has a surname or first
        ' name. The same name-only test selects each witness line below.
        If fiche(50) <> "" Or fiche(51) <> "" Or fiche(53) <> "" Or fiche(54) <> "" Or fiche(56) <> "" Or fiche(57) <> "" Or fiche(59) <> "" Or fiche(60) <> "" Then
            ChaineZALVITRA = " devant les témoins suivants :"
            SW.WriteLine(ChaineZALVITRA + SautLigne)

            ' Unlike the beneficiaries, witness names are not set in bold.
            If fiche(50) <> "" Or fiche(51) <> "" Then
                ChaineZALVITRA = " Témoin 1 : " & fiche(50) & " " & fiche(51) & " (" & fiche(52) & ")"
                SW.WriteLine(ChaineZALVITRA + SautLigne)
            End If

            If fiche(53) <> "" Or fiche(54) <> "" Then
                ChaineZALVITRA = " Témoin 2 : " & fiche(53) & " " & fiche(54) & " (" & fiche(55) & ")"
                SW.WriteLine(ChaineZALVITRA + SautLigne)
            End If

            If fiche(56) <> "" Or fiche(57) <> "" Then
                ChaineZALVITRA = " Témoin 3 : " & fiche(56) & " " & fiche(57) & " (" & fiche(58) & ")"
                SW.WriteLine(ChaineZALVITRA + SautLigne)
            End If

            If fiche(59) <> "" Or fiche(60) <> "" Then
                ChaineZALVITRA = " Témoin 4 : " & fiche(59) & " " & fiche(60) & " (" & fiche(61) & ")"
                SW.WriteLine(ChaineZALVITRA + SautLigne)
            End If
        End If
        If fiche(62) <> "" Then
            ChaineZALVITRA = " " + fiche(62)
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If

        If fiche(69) <> "" Then
            ChaineZALVITRA = " Dépouilleur : " + fiche(69)
            SW.WriteLine(ChaineZALVITRA + SautLigne)
        End If
        ' Extra \par leaves a blank line after the entry.
        SW.WriteLine(SautLigne)

    End Sub

    ''' <summary>
    ''' PDF counterpart of EtatNotairePartageRTF. The act line and the main party are bold.
    ''' Beneficiaries and witnesses use the same three-field and "..." filter as
    ''' EtatControleActePDF.
    ''' </summary>
    Private Sub EtatNotairePartagePDF(ByRef Doc As iTextSharp.text.Document, ByVal fiche() As String)
        Dim DateJour As String

        DateJour = PreparerDate(fiche(65))     ' date de l'acte

        ChaineZALVITRA = "Le " + DateJour + " acte notarié de partage de type '" & fiche(3) & "' à " & fiche(1) + "-" + fiche(2) + " entre "
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))
        ChaineZALVITRA = fiche(12) & " " & fiche(13) & " (" & fiche(18) & ")"
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Gras))
        ChaineZALVITRA = "   et les bénéficiaires suivants :"
        Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))

        If (fiche(23) <> "" Or fiche(24) <> "" Or fiche(25) <> "") And (fiche(23) <> "..." Or fiche(24) <> "..." Or fiche(25) <> "...") Then
            ChaineZALVITRA = "Bénéficiaire 1 : " & fiche(23) & " " & fiche(24) & " (" & fiche(25) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        If (fiche(27) <> "" Or fiche(28) <> "" Or fiche(29) <> "") And (fiche(27) <> "..." Or fiche(28) <> "..." Or fiche(29) <> "...") Then
            ChaineZALVITRA = "Bénéficiaire 2 : " & fiche(27) & " " & fiche(28) & " (" & fiche(29) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        If (fiche(31) <> "" Or fiche(32) <> "" Or fiche(33) <> "") And (fiche(31) <> "..." Or fiche(32) <> "..." Or fiche(33) <> "...") Then
            ChaineZALVITRA = "Bénéficiaire 3 : " & fiche(31) & " " & fiche(32) & " (" & fiche(33) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        If (fiche(35) <> "" Or fiche(36) <> "" Or fiche(37) <> "") And (fiche(35) <> "..." Or fiche(36) <> "..." Or fiche(37) <> "...") Then
            ChaineZALVITRA = "Bénéficiaire 4 : " & fiche(35) & " " & fiche(36) & " (" & fiche(37) & ")"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        ' The heading test checks only the name fields. The individual witness lines then apply
        ' the stricter "..." filter.
        If fiche(50) <> "" Or fiche(51) <> "" Or fiche(53) <> "" Or fiche(54) <> "" Or fiche(56) <> "" Or fiche(57) <> "" Or fiche(59) <> "" Or fiche(60) <> "" Then
            ChaineZALVITRA = "   devant les témoins suivants :"
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
            If (fiche(50) <> "" Or fiche(51) <> "" Or fiche(52) <> "") And (fiche(50) <> "..." Or fiche(51) <> "..." Or fiche(52) <> "...") Then
                ChaineZALVITRA = "Témoin1 : " & fiche(50) & " " & fiche(51) & " (" & fiche(52) & ")"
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

        ' Same § splitting as in EtatControleActePDF. Each segment becomes its own Font_Normal
        ' paragraph.
        Dim chaine As String = fiche(62)
        If chaine <> "" Then
            Dim s As Integer, d As Integer
            Dim tb1() As Char = chaine.ToCharArray()
            Dim tb2() As Char = Nothing
            ReDim tb2(chaine.Length - 1)
            d = 0
            For s = 0 To chaine.Length - 1
                If tb1(s) <> "§" Then
                    tb2(d) = tb1(s)
                    d = d + 1
                Else
                    d = 0   ' Nouvelle ligne pour le cas où on sort un paragraphe
                    ChaineZALVITRA = (New String(tb2))
                    Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
                    ReDim tb2(chaine.Length - 1)
                End If
            Next
            ChaineZALVITRA = (New String(tb2))
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If

        ' The depouilleur line (field 69) is added only when non-empty.
        If fiche(69) <> "" Then
            ChaineZALVITRA = "Dépouilleur : " + fiche(69)
            Doc.Add(New iTextSharp.text.Paragraph(9, ChaineZALVITRA, Font_Normal))
        End If
        ' Spacer paragraph separating this entry from the next.
        Doc.Add(New iTextSharp.text.Paragraph(9, "  ", Font_Normal))
    End Sub

End Class
