Imports System.IO

Partial Module modExportImport

#Region "ExportGedcom"

    ''' <summary>
    ''' Fiche(0) holds the record type code, which selects both the field that gives the sex and the
    ''' event tag.
    ''' </summary>
    Private Sub Exporter_Gedcom_Naissance_Deces(SW As StreamWriter, departement As String, region As String)
        Dim Sexe As String
        Dim J, M, A As Integer

        Dim Jour, Mois, Annee As String

        ' Birth-family codes take the sex from Fiche(31) and death-family codes from Fiche(35).
        ' Any other code writes "?".
        Select Case Fiche(0)
            Case "N", "B", "R", "Z", "b"
                Sexe = Fiche(31)
            Case "S", "D", "T", "W", "MPF", "s"
                Sexe = Fiche(35)
            Case Else
                Sexe = "?"
        End Select

        ' Writes the current counter and then advances it, so NbIndividu = 5 produces "@I5@" and
        ' leaves 6 for the next individual.
        Chaine = String.Format("0 @I{0}@ INDI", NbIndividu) & vbNewLine
        SW.Write(Chaine)
        NbIndividu += 1

        ' GEDCOM reads the part between slashes as the surname, so Fiche(4) = "Jean" and Fiche(5)
        ' = "MARTIN" give "1 NAME Jean/MARTIN/".
        Chaine = String.Format("1 NAME {0}/{1}/", Fiche(4), Fiche(5)) & vbNewLine
        SW.Write(Chaine)

        Chaine = String.Format("1 SEX {0}", Sexe) & vbNewLine
        SW.Write(Chaine)

        ' The DATE, PLAC and NOTE lines written below are at level 2, so they attach to this event
        ' line.
        Select Case Fiche(0)
            Case "N", "B", "R", "Z", "b"
                SW.WriteLine("1 BIRT")
            Case "S", "D", "T", "W", "MPF", "s"
                SW.WriteLine("1 DEAT")
        End Select

        Jour = Fiche(1)
        Mois = Fiche(2)
        Annee = Fiche(3)

        ' A non-numeric month goes through CalculerDateGregorienne. The Jour-Mois-Annee text is
        ' then stored in Fiche(44), replacing what it held, so it appears below in "Information
        ' sur la date", and the DATE line takes the Gregorian date when the date converts.
        If Not IsNumeric(Mois) Then
            ' When M comes back above zero, the converted day is padded to two digits and MoisGreg
            ' is read from zero, so month 1 uses MoisGreg(0). Otherwise the raw Jour, Mois and
            ' Annee text is written unchanged.
            CalculerDateGregorienne(Jour, Mois, Annee, J, M, A)
            Fiche(44) = Jour & "-" & Mois & "-" & Annee
            If M > 0 Then Jour = Format(J, "00") : Mois = MoisGreg(M - 1) : Annee = A.ToString
        Else
            ' In the numeric branch, text that is not a base-10 number, or that does not fit in
            ' Int16, raises an exception out of this method. Round-tripping through J strips and
            ' re-pads zeros, so "7" and "07" both become "07".
            J = Convert.ToInt16(Jour, 10)
            Jour = J.ToString
            If Jour.Length < 2 Then Jour = "0" & Jour
            M = Convert.ToInt16(Mois, 10)
            ' Only 1 to 12 map to a GEDCOM month abbreviation. Any other number, such as 13, stays
            ' as its own digits in the DATE line.
            Select Case M
                Case 1 : Mois = "JAN"
                Case 2 : Mois = "FEB"
                Case 3 : Mois = "MAR"
                Case 4 : Mois = "APR"
                Case 5 : Mois = "MAY"
                Case 6 : Mois = "JUN"
                Case 7 : Mois = "JUL"
                Case 8 : Mois = "AUG"
                Case 9 : Mois = "SEP"
                Case 10 : Mois = "OCT"
                Case 11 : Mois = "NOV"
                Case 12 : Mois = "DEC"
            End Select
            A = Convert.ToInt16(Annee, 10)
        End If

        ' For example, day "7", month "3" and year "1850" give "2 DATE 07 MAR 1850".
        Chaine = String.Format("2 DATE {0} {1} {2}", Jour, Mois, Annee) & vbNewLine
        SW.Write(Chaine)

        ' Six comma-separated place parts are written, with the fixed country in fifth position.
        ' For example, header fields A and B, department D and region R give "A,B,D,R,FRANCE,"
        ' followed by Fiche(22).
        Chaine = String.Format("2 PLAC {0},{1},{2},{3},FRANCE,{4}", FicheEntete(2), FicheEntete(1), departement, region, Fiche(22)) & vbNewLine
        SW.Write(Chaine)

        ' Death-family notes add Fiche(31) in parentheses after the name.
        Select Case Fiche(0)
            Case "N" : Chaine = String.Format("2 NOTE Naissance de {0} {1}", Fiche(4), Fiche(5))
            Case "B", "b" : Chaine = String.Format("2 NOTE Baptême de {0} {1}", Fiche(4), Fiche(5))
            Case "R" : Chaine = String.Format("2 NOTE Reconnaissance de {0} {1}", Fiche(4), Fiche(5))
            Case "Z" : Chaine = String.Format("2 NOTE Acte non connu de {0} {1}", Fiche(4), Fiche(5))
            Case "S", "s" : Chaine = String.Format("2 NOTE Sépulture de {0} {1} ({2})", Fiche(4), Fiche(5), Fiche(31))
            Case "D" : Chaine = String.Format("2 NOTE Décès de {0} {1} ({2})", Fiche(4), Fiche(5), Fiche(31))
            Case "T" : Chaine = String.Format("2 NOTE Transcription de {0} {1} ({2})", Fiche(4), Fiche(5), Fiche(31))
            Case "W" : Chaine = String.Format("2 NOTE Acte non connu de {0} {1}", Fiche(4), Fiche(5))
            Case "MPF" : Chaine = String.Format("2 NOTE Mort pour la France de {0} {1}", Fiche(4), Fiche(5))
        End Select
        ' The level-3 CONT lines that follow continue this NOTE text.
        SW.WriteLine(Chaine)

        ' Each optional line is written only when its field is non-empty. After a non-numeric
        ' month, Fiche(44) holds the original date text set above.
        If Fiche(44).Length <> 0 Then
            Chaine = String.Format("3 CONT Information sur la date : {0} ", Fiche(44))
            SW.WriteLine(Chaine)
        End If
        If Fiche(42).Length <> 0 Then
            Chaine = String.Format("3 CONT Date réelle : {0} ", Fiche(42))
            SW.WriteLine(Chaine)
        End If

        ' The line is written when either the first or the last name is present. The parenthesised
        ' note field is printed even when it is empty, giving "()".
        If Fiche(6).Length <> 0 Or Fiche(7).Length <> 0 Then
            Chaine = String.Format("3 CONT Père : {0} {1} ({2})", Fiche(6), Fiche(7), Fiche(33))
            SW.WriteLine(Chaine)
        End If

        If Fiche(8).Length <> 0 Or Fiche(9).Length <> 0 Then
            Chaine = String.Format("3 CONT Mère : {0} {1} ({2})", Fiche(8), Fiche(9), Fiche(34))
            SW.WriteLine(Chaine)
        End If

        ' The spouse line is written only for the six death-family codes, the same set that
        ' produced the DEAT tag.
        If (Fiche(0) = "S" Or Fiche(0) = "s" Or Fiche(0) = "D" Or Fiche(0) = "T" Or Fiche(0) = "MPF" Or Fiche(0) = "W") Then
            If Fiche(10).Length <> 0 Or Fiche(11).Length <> 0 Then
                Chaine = String.Format("3 CONT Conjoint(e) : {0} {1} ({2})", Fiche(10), Fiche(11), Fiche(32))
                SW.WriteLine(Chaine)
            End If
        End If

        ' The section headings are written unconditionally, even when no witness or miscellaneous
        ' line follows.
        SW.WriteLine("3 CONT --------------- TEMOINS ---------------------")

        ' The four witnesses use the name pairs 23/24, 25/26, 27/28 and 29/30, with their notes in
        ' fields 37 to 40.
        If Fiche(23).Length <> 0 Or Fiche(24).Length <> 0 Then
            Chaine = String.Format("3 CONT Témoin-1 : {0} {1} ({2})", Fiche(23), Fiche(24), Fiche(37))
            SW.WriteLine(Chaine)
        End If

        If Fiche(25).Length <> 0 Or Fiche(26).Length <> 0 Then
            Chaine = String.Format("3 CONT Témoin-2 : {0} {1} ({2})", Fiche(25), Fiche(26), Fiche(38))
            SW.WriteLine(Chaine)
        End If

        If Fiche(27).Length <> 0 Or Fiche(28).Length <> 0 Then
            Chaine = String.Format("3 CONT Témoin-3 : {0} {1} ({2})", Fiche(27), Fiche(28), Fiche(39))
            SW.WriteLine(Chaine)
        End If

        If Fiche(29).Length <> 0 Or Fiche(30).Length <> 0 Then
            Chaine = String.Format("3 CONT Témoin-4 : {0} {1} ({2})", Fiche(29), Fiche(30), Fiche(40))
            SW.WriteLine(Chaine)
        End If

        SW.WriteLine("3 CONT --------------- DIVERS ---------------------")

        ' Note, act number, photo path and photo name are each emitted only when present.
        If Not Fiche(41).Length = 0 Then
            Chaine = String.Format("3 CONT Note : {0}", Fiche(41))
            SW.WriteLine(Chaine)
        End If

        If Not Fiche(20).Length = 0 Then
            Chaine = String.Format("3 CONT N° acte : {0}", Fiche(20))
            SW.WriteLine(Chaine)
        End If

        If Not Fiche(43).Length = 0 Then
            Chaine = String.Format("3 CONT Chemin photo : {0}", Fiche(43))
            SW.WriteLine(Chaine)
        End If

        If Not Fiche(21).Length = 0 Then
            Chaine = String.Format("3 CONT Nom photo : {0}", Fiche(21))
            SW.WriteLine(Chaine)
        End If

    End Sub

    Private Sub Exporter_Gedcom_Mariage(SW As StreamWriter, departement As String, region As String)
        Dim M, A, J As Integer
        Dim Jour, Mois, Annee As String
        Dim IndMarie, IndMarie1 As Integer
        Dim IndFamille As Integer

        ' The family number is captured first because both spouses' FAMS lines refer to it before
        ' the FAM record itself is written.
        IndFamille = NbFamille
        IndMarie = NbIndividu
        Chaine = String.Format("0 @I{0}@ INDI", NbIndividu) & vbNewLine
        SW.Write(Chaine)
        NbIndividu += 1
        Chaine = String.Format("1 NAME {0}/{1}/", Fiche(4), Fiche(5)) & vbNewLine
        SW.Write(Chaine)
        ' The first person, from Fiche(4) and Fiche(5), is always written as male. The second,
        ' from Fiche(12) and Fiche(13), is always written as female.
        Chaine = String.Format("1 SEX M") & vbNewLine
        SW.Write(Chaine)
        Chaine = String.Format("1 FAMS @F{0}@", IndFamille) & vbNewLine
        SW.Write(Chaine)

        IndMarie1 = NbIndividu
        Chaine = String.Format("0 @I{0}@ INDI", NbIndividu) & vbNewLine
        SW.Write(Chaine)
        NbIndividu += 1
        Chaine = String.Format("1 NAME {0}/{1}/", Fiche(12), Fiche(13)) & vbNewLine
        SW.Write(Chaine)
        Chaine = String.Format("1 SEX F") & vbNewLine
        SW.Write(Chaine)
        Chaine = String.Format("1 FAMS @F{0}@", IndFamille) & vbNewLine
        SW.Write(Chaine)

        ' NbFamille has not changed since IndFamille was taken, so this record matches the FAMS
        ' references above.
        Chaine = String.Format("0 @F{0}@ FAM", NbFamille) & vbNewLine
        SW.Write(Chaine)
        NbFamille += 1
        Chaine = String.Format("1 HUSB @I{0}@", IndMarie) & vbNewLine
        SW.Write(Chaine)
        Chaine = String.Format("1 WIFE @I{0}@", IndMarie1) & vbNewLine
        SW.Write(Chaine)
        ' MARR is used for every marriage-type code, including banns, divorce and notarial acts.
        ' Only the NOTE text below tells them apart.
        Chaine = String.Format("1 MARR") & vbNewLine
        SW.Write(Chaine)

        Jour = Fiche(1)
        Mois = Fiche(2)
        Annee = Fiche(3)

        ' Follows the same date normalisation as the birth and death export, including overwriting
        ' Fiche(44) when the month is not numeric.
        If Not IsNumeric(Mois) Then
            CalculerDateGregorienne(Jour, Mois, Annee, J, M, A)
            Fiche(44) = Jour & "-" & Mois & "-" & Annee
            If M > 0 Then Jour = Format(J, "00") : Mois = MoisGreg(M - 1) : Annee = A.ToString
        Else
            J = Convert.ToInt16(Jour, 10)
            Jour = J.ToString
            If Jour.Length < 2 Then Jour = "0" & Jour
            M = Convert.ToInt16(Mois, 10)
            Select Case M
                Case 1 : Mois = "JAN"
                Case 2 : Mois = "FEB"
                Case 3 : Mois = "MAR"
                Case 4 : Mois = "APR"
                Case 5 : Mois = "MAY"
                Case 6 : Mois = "JUN"
                Case 7 : Mois = "JUL"
                Case 8 : Mois = "AUG"
                Case 9 : Mois = "SEP"
                Case 10 : Mois = "OCT"
                Case 11 : Mois = "NOV"
                Case 12 : Mois = "DEC"
            End Select
            A = Convert.ToInt16(Annee, 10)
        End If

        Chaine = String.Format("2 DATE {0} {1} {2}", Jour, Mois, Annee) & vbNewLine
        SW.Write(Chaine)

        Chaine = String.Format("2 PLAC {0},{1},{2},{3},FRANCE,{4}", FicheEntete(2), FicheEntete(1), departement, region, Fiche(22)) & vbNewLine
        SW.Write(Chaine)

        ' Each note names both parties, with the husband first and the wife second.
        Select Case Fiche(0)
            Case "M" : Chaine = String.Format("2 NOTE Mariage de {0} {1} et {2} {3}", Fiche(4), Fiche(5), Fiche(12), Fiche(13))
            Case "C" : Chaine = String.Format("2 NOTE Congé de {0} {1} et {2} {3}", Fiche(4), Fiche(5), Fiche(12), Fiche(13))
            Case "V" : Chaine = String.Format("2 NOTE Divorce de {0} {1} et {2} {3}", Fiche(4), Fiche(5), Fiche(12), Fiche(13))
            Case "H" : Chaine = String.Format("2 NOTE Ré-habilitation de {0} {1} et {2} {3}", Fiche(4), Fiche(5), Fiche(12), Fiche(13))
            Case "F" : Chaine = String.Format("2 NOTE Fiançailles de {0} {1} et {2} {3}", Fiche(4), Fiche(5), Fiche(12), Fiche(13))
            Case "P" : Chaine = String.Format("2 NOTE Publication des bans de {0} {1} et {2} {3}", Fiche(4), Fiche(5), Fiche(12), Fiche(13))
            Case "O" : Chaine = String.Format("2 NOTE Acte notarié de {0} {1} et {2} {3}", Fiche(4), Fiche(5), Fiche(12), Fiche(13))
        End Select
        SW.WriteLine(Chaine)

        If Fiche(44).Length <> 0 Then
            Chaine = String.Format("3 CONT Information sur la date : {0} ", Fiche(44))
            SW.WriteLine(Chaine)
        End If

        If Fiche(42).Length <> 0 Then
            Chaine = String.Format("3 CONT Date réelle : {0} ", Fiche(42))
            SW.WriteLine(Chaine)
        End If

        ' The husband's block uses the name fields 6 to 11, with notes in 31, 33, 34 and 46.
        SW.WriteLine("3 CONT ---------------- EPOUX ----------------------")

        If Fiche(31).Length <> 0 Then
            Chaine = String.Format("3 CONT Note sur l'époux : {0}", Fiche(31))
            SW.WriteLine(Chaine)
        End If

        If Fiche(6).Length <> 0 Or Fiche(7).Length <> 0 Then
            Chaine = String.Format("3 CONT Père : {0} {1} ({2})", Fiche(6), Fiche(7), Fiche(33))
            SW.WriteLine(Chaine)
        End If

        If Fiche(8).Length <> 0 Or Fiche(9).Length <> 0 Then
            Chaine = String.Format("3 CONT Mère : {0} {1} ({2})", Fiche(8), Fiche(9), Fiche(34))
            SW.WriteLine(Chaine)
        End If

        ' Fields 10 and 11 describe a previous wife here, whereas the birth and death export
        ' prints them as a spouse.
        If Fiche(10).Length <> 0 Or Fiche(11).Length <> 0 Then
            Chaine = String.Format("3 CONT Précédente conjointe : {0} {1} ({2})", Fiche(10), Fiche(11), Fiche(46))
            SW.WriteLine(Chaine)
        End If

        ' The wife's block mirrors the husband's, using the name fields 14 to 19 and notes in 32,
        ' 35, 36 and 47.
        SW.WriteLine("3 CONT ---------------- EPOUSE ----------------------")

        If Fiche(32).Length <> 0 Then
            Chaine = String.Format("3 CONT Note sur l'épouse : {0}", Fiche(32))
            SW.WriteLine(Chaine)
        End If

        If Fiche(14).Length <> 0 Or Fiche(15).Length <> 0 Then
            Chaine = String.Format("3 CONT Père : {0} {1} ({2})", Fiche(14), Fiche(15), Fiche(35))
            SW.WriteLine(Chaine)
        End If

        If Fiche(16).Length <> 0 Or Fiche(17).Length <> 0 Then
            Chaine = String.Format("3 CONT Mère : {0} {1} ({2})", Fiche(16), Fiche(17), Fiche(36))
            SW.WriteLine(Chaine)
        End If

        If Fiche(18).Length <> 0 Or Fiche(19).Length <> 0 Then
            Chaine = String.Format("3 CONT Précédent conjoint : {0} {1} ({2})", Fiche(18), Fiche(19), Fiche(47))
            SW.WriteLine(Chaine)
        End If

        SW.WriteLine("3 CONT --------------- TEMOINS ---------------------")

        ' The witness and miscellaneous lines below use the same fields and layout as the birth
        ' and death export.
        If Fiche(23).Length <> 0 Or Fiche(24).Length <> 0 Then
            Chaine = String.Format("3 CONT Témoin-1 : {0} {1} ({2})", Fiche(23), Fiche(24), Fiche(37))
            SW.WriteLine(Chaine)
        End If

        If Fiche(25).Length <> 0 Or Fiche(26).Length <> 0 Then
            Chaine = String.Format("3 CONT Témoin-2 : {0} {1} ({2})", Fiche(25), Fiche(26), Fiche(38))
            SW.WriteLine(Chaine)
        End If

        If Fiche(27).Length <> 0 Or Fiche(28).Length <> 0 Then
            Chaine = String.Format("3 CONT Témoin-3 : {0} {1} ({2})", Fiche(27), Fiche(28), Fiche(39))
            SW.WriteLine(Chaine)
        End If

        If Fiche(29).Length <> 0 Or Fiche(30).Length <> 0 Then
            Chaine = String.Format("3 CONT Témoin-4 : {0} {1} ({2})", Fiche(29), Fiche(30), Fiche(40))
            SW.WriteLine(Chaine)
        End If

        SW.WriteLine("3 CONT --------------- DIVERS ---------------------")

        If Not Fiche(41).Length = 0 Then
            Chaine = String.Format("3 CONT Note : {0}", Fiche(41))
            SW.WriteLine(Chaine)
        End If

        If Not Fiche(20).Length = 0 Then
            Chaine = String.Format("3 CONT N° acte : {0}", Fiche(20))
            SW.WriteLine(Chaine)
        End If

        If Not Fiche(43).Length = 0 Then
            Chaine = String.Format("3 CONT Chemin photo : {0}", Fiche(43))
            SW.WriteLine(Chaine)
        End If

        If Not Fiche(21).Length = 0 Then
            Chaine = String.Format("3 CONT Nom photo : {0}", Fiche(21))
            SW.WriteLine(Chaine)
        End If

    End Sub

#End Region

End Module
