' Converts semicolon-separated input lines read from SR into Nimègue V3 records written to SW, one
' output line per input line, with one exporter per family of acts (census, notarial sharing acts,
' act checks, miscellaneous notarial acts). Each exporter follows the same loop: clear the shared
' array ficheNMDNimegue, split the line into sChamps, choose the act label from column 0, fill the
' fixed header slots, copy persons into fixed slots, build the note in slot 62, then join with ";"
' and turn every "$" into "§". Chaine, sChamps, ficheNMDNimegue, NbChampsNimegue and both counters
' are module-level and reset or overwritten by each call. The caller must seed mini and maxi,
' which each exporter only widens with the year of every record it writes.
Imports System.IO

Partial Module modExportImport

#Region "Exporter Nimegue SA"

    ''' <summary>
    ''' Census exporter. The year comes straight from column 1 without CalculerDateNimegue, so slot
    ''' 7 stays empty. Each input line needs at least 10 columns (0 to 9); a shorter line makes the
    ''' indexing below throw.
    ''' </summary>
    Private Function Exporter_Nimegue_SA_Recensement(ByVal cas As Integer, ByVal SR As StreamReader, ByVal SW As StreamWriter, ByRef mini As Integer, ByRef maxi As Integer) As Integer

        ' Retourne le nombre de lignes du fichier Nimègue
        ' correspondant au tableau SaisieActe

        Dim NomActeAffiche As String = Nothing
        Dim DateAffichee As String = ""
        Dim i = NbFiche
        ' The counters are reset on every call, so the return value covers only this stream.
        compt_bonneligne = 0
        compt_mauvaise = 0

        ' ReDim with an upper bound of 64 gives indices 0 to 64, so String.Join later emits 65
        ' fields separated by 64 semicolons.
        NbChampsNimegue = 64
        ReDim ficheNMDNimegue(NbChampsNimegue)

        While SR.EndOfStream = False

            ' Every slot is blanked for each line so values from the previous record cannot leak
            ' into slots this record leaves unset, such as 14 to 17.
            For k As Integer = 0 To NbChampsNimegue
                ficheNMDNimegue(k) = ""
            Next

            Chaine = SR.ReadLine()
            ' Split keeps empty fields, so "a;;b" gives three entries and column positions stay
            ' stable even when fields are blank.
            sChamps = Chaine.Split(CChar(";"))

            For k As Integer = 0 To UBound(sChamps)
                EffacerDoublesEspaces(sChamps(k))
            Next

            NomActeAffiche = ""
            ' String.Compare is case-sensitive here, so "recensement" does not match and slot 3 is
            ' left empty.
            If String.Compare(sChamps(0), "Recensement") = 0 Then NomActeAffiche = "Recensement"


            compt_bonneligne += 1

            ficheNMDNimegue(0) = "NIMEGUEV3"
            ficheNMDNimegue(1) = enteteSA(1)
            ficheNMDNimegue(2) = enteteSA(2)

            ficheNMDNimegue(3) = NomActeAffiche
            ficheNMDNimegue(4) = "Creuse"
            ficheNMDNimegue(5) = "V"

            ficheNMDNimegue(6) = sChamps(1)
            ' CInt throws on a non-numeric year. With mini = 1900, maxi = 1850 and a year of
            ' "1836", mini becomes 1836 and maxi stays 1850.
            If CInt(sChamps(1)) < mini Then mini = CInt(sChamps(1))
            If CInt(sChamps(1)) > maxi Then maxi = CInt(sChamps(1))

            ficheNMDNimegue(7) = DateAffichee

            ficheNMDNimegue(8) = sChamps(8)
            ficheNMDNimegue(9) = ""


            ficheNMDNimegue(10) = "RE"
            ficheNMDNimegue(11) = "Recensements"

            ' Input columns 6 and 5 are swapped into slots 12 and 13.
            ficheNMDNimegue(12) = sChamps(6)
            ficheNMDNimegue(13) = sChamps(5)

            ficheNMDNimegue(18) = sChamps(7)

            ' The note is built from place, house and household. For place "X", house "7" and
            ' household "12", it reads "Lieu : X, maison n° 007, ménage n° 012. ". If the place is
            ' empty, the note starts with ", ", which the trim further down removes.
            ficheNMDNimegue(62) = ""
            If sChamps(2) <> "" Then
                ficheNMDNimegue(62) &= "Lieu : " & sChamps(2)
            End If
            If sChamps(3) <> "" Then
                ficheNMDNimegue(62) &= ", maison n° " & Format(CInt(sChamps(3)), "000")
            End If
            If sChamps(4) <> "" Then
                ficheNMDNimegue(62) &= ", ménage n° " & Format(CInt(sChamps(4)), "000") & ". "
            End If

            Dim sPhotos As String = ""
            ' With both photo columns set, the text is "Photo : <col 9>, <col 8>.§". A ". "
            ' separator is added only if the note is non-empty and does not already end with ". ",
            ' so there is never a doubled separator after the household part.
            If sChamps(9) <> "" Or sChamps(8) <> "" Then
                If sChamps(8) <> "" And sChamps(9) = "" Then sPhotos = "Photo : " & sChamps(8) & "."
                If sChamps(8) = "" And sChamps(9) <> "" Then sPhotos = "Photo : " & sChamps(9) & "."
                If sChamps(8) <> "" And sChamps(9) <> "" Then sPhotos = "Photo : " & sChamps(9) & ", " & sChamps(8) & "." & "§"
                If ficheNMDNimegue(62) <> "" And Not ficheNMDNimegue(62).EndsWith(". ") Then ficheNMDNimegue(62) &= ". "
                ficheNMDNimegue(62) &= sPhotos
            End If

            ' Trim strips only leading and trailing spaces, dots, commas and semicolons. "Lieu :
            ' X, maison n° 007." loses its final dot, but "§" is not in this set, so a note ending
            ' in ".§" keeps both characters.
            ficheNMDNimegue(62) = ficheNMDNimegue(62).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(62))

            ficheNMDNimegue(63) = "0"

            Chaine = String.Join(";", ficheNMDNimegue)

            ' The replacement runs on the joined line, so a "$" in any field, not just the note,
            ' is written as "§".
            Chaine = Chaine.Replace("$", "§")
            SW.WriteLine(Chaine)

        End While

        ' Both counters are reset at the top, and only compt_bonneligne is raised in this loop,
        ' once per line written.
        Return (compt_bonneligne - compt_mauvaise)

    End Function

    ''' <summary>
    ''' Exporter for testaments, partages, inventories, donations and "Divers Partage". The date
    ''' goes through CalculerDateNimegue, and each input line needs at least 37 columns (0 to 36).
    ''' </summary>
    Private Function Exporter_Nimegue_SA_NotariePartage(ByVal cas As Integer, ByVal SR As StreamReader, ByVal SW As StreamWriter, ByRef mini As Integer, ByRef maxi As Integer) As Integer

        ' Retourne le nombre de lignes du fichier Nimègue
        ' correspondant au tableau SaisieActe
        Dim DateAffichee As String = ""
        Dim DateExterne As String = ""
        Dim NomActeAffiche As String = Nothing
        Dim i = NbFiche
        compt_bonneligne = 0
        compt_mauvaise = 0

        NbChampsNimegue = 64
        ReDim ficheNMDNimegue(NbChampsNimegue)

        While SR.EndOfStream = False

            For k As Integer = 0 To NbChampsNimegue
                ficheNMDNimegue(k) = ""
            Next

            Chaine = SR.ReadLine()
            sChamps = Chaine.Split(CChar(";"))

            For k As Integer = 0 To UBound(sChamps)
                EffacerDoublesEspaces(sChamps(k))
            Next

            NomActeAffiche = ""
            ' These tests are independent, not ElseIf. An unknown column 0 leaves the label empty
            ' but still writes the record.
            If String.Compare(sChamps(0), "Testament") = 0 Then NomActeAffiche = "Testament"
            If String.Compare(sChamps(0), "Partage") = 0 Then NomActeAffiche = "Partage"
            If String.Compare(sChamps(0), "Inventaire") = 0 Then NomActeAffiche = "Inventaire"
            If String.Compare(sChamps(0), "Donation") = 0 Then NomActeAffiche = "Donation"
            If String.Compare(sChamps(0), "Divers Partage") = 0 Then NomActeAffiche = "Divers Partage"

            compt_bonneligne += 1

            ' DateAffichee fills slot 7 and DateExterne fills slot 6.
            CalculerDateNimegue(sChamps, DateAffichee, DateExterne, 0)

            ficheNMDNimegue(0) = "NIMEGUEV3"
            ficheNMDNimegue(1) = enteteSA(1)
            ficheNMDNimegue(2) = enteteSA(2)

            ficheNMDNimegue(3) = NomActeAffiche
            ficheNMDNimegue(4) = "Creuse"
            ficheNMDNimegue(5) = "V"

            ficheNMDNimegue(6) = DateExterne
            ' The year is the third "/"-separated part of DateExterne, so "12/03/1765" gives
            ' "1765". A DateExterne with fewer than two slashes makes TDA(2) throw.
            Dim TDA() As String = DateExterne.Split(CChar("/"))
            If CInt(TDA(2)) < mini Then mini = CInt(TDA(2))
            If CInt(TDA(2)) > maxi Then maxi = CInt(TDA(2))

            ficheNMDNimegue(7) = DateAffichee

            ' Slot 8 gets the photo reference from column 32, and slot 9 gets the notary name from
            ' column 34. The same values are also repeated in the note below.
            ficheNMDNimegue(8) = sChamps(32)
            ficheNMDNimegue(9) = sChamps(34)

            ficheNMDNimegue(10) = "N10"
            ficheNMDNimegue(11) = "Actes notariés de partage"

            ' Each person uses a group of three input columns, with the first two swapped. For
            ' example, columns 7, 8 and 9 become slots 24, 23 and 25. The third value of each
            ' group is trimmed of edge punctuation and re-spaced, while the first two are copied
            ' as they are.
            ficheNMDNimegue(12) = sChamps(5)
            ficheNMDNimegue(13) = sChamps(4)

            ficheNMDNimegue(18) = sChamps(6)
            ficheNMDNimegue(18) = ficheNMDNimegue(18).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(18))

            ficheNMDNimegue(23) = sChamps(8)
            ficheNMDNimegue(24) = sChamps(7)
            ficheNMDNimegue(25) = sChamps(9)
            ficheNMDNimegue(25) = ficheNMDNimegue(25).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(25))

            ficheNMDNimegue(27) = sChamps(11)
            ficheNMDNimegue(28) = sChamps(10)
            ficheNMDNimegue(29) = sChamps(12)
            ficheNMDNimegue(29) = ficheNMDNimegue(29).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(29))

            ficheNMDNimegue(50) = sChamps(20)
            ficheNMDNimegue(51) = sChamps(19)
            ficheNMDNimegue(52) = sChamps(21)
            ficheNMDNimegue(52) = ficheNMDNimegue(52).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(52))

            ficheNMDNimegue(53) = sChamps(23)
            ficheNMDNimegue(54) = sChamps(22)
            ficheNMDNimegue(55) = sChamps(24)
            ficheNMDNimegue(55) = ficheNMDNimegue(55).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(55))

            ficheNMDNimegue(56) = sChamps(26)
            ficheNMDNimegue(57) = sChamps(25)
            ficheNMDNimegue(58) = sChamps(27)
            ficheNMDNimegue(58) = ficheNMDNimegue(58).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(58))

            ficheNMDNimegue(59) = sChamps(29)
            ficheNMDNimegue(60) = sChamps(28)
            ficheNMDNimegue(61) = sChamps(30)
            ficheNMDNimegue(61) = ficheNMDNimegue(61).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(61))

            ficheNMDNimegue(62) = ""

            Dim sBeneficiaires As String = ""
            ' Column 14 comes before column 13, and the bracketed part appears only when column 15
            ' is set. With "Jean", "Martin" and no second beneficiary, the result is "Autre(s)
            ' bénéficiaire(s) : Jean Martin§". The closing "." is added only when a second
            ' beneficiary follows.
            If sChamps(14) <> "" Or sChamps(13) <> "" Then
                sBeneficiaires = "Autre(s) bénéficiaire(s) : " & sChamps(14) & " " & sChamps(13)
                If sChamps(15) <> "" Then
                    sBeneficiaires = sBeneficiaires & " (" & sChamps(15) & ")"
                End If
                If sChamps(17) <> "" Or sChamps(16) <> "" Then
                    sBeneficiaires = sBeneficiaires & ", " & sChamps(17) & " " & sChamps(16)
                    If sChamps(18) <> "" Then
                        sBeneficiaires = sBeneficiaires & " (" & sChamps(18) & ")"
                    End If
                    sBeneficiaires &= "."
                End If
                sBeneficiaires &= "§"
            End If

            Dim sNotaire As String = ""
            If sChamps(34) <> "" Then
                sNotaire = "Nom du notaire : " & sChamps(34) & ".§"
            End If

            Dim sNature As String = ""
            If sChamps(35) <> "" Then
                sNature = "Nature de la minute : " & sChamps(35) & ".§"
            End If

            Dim sNumero As String = ""
            If sChamps(31) <> "" Then
                sNumero = "Numéro de la minute : " & sChamps(31).ToString & ".§"
            End If

            Dim sPhotos As String = ""
            If sChamps(33) <> "" Or sChamps(32) <> "" Then
                ' The three tests are mutually exclusive, so exactly one applies once the outer
                ' test passes. When both photos are set, column 33 is listed before column 32.
                If sChamps(32) <> "" And sChamps(33) = "" Then sPhotos = "Photo : " & sChamps(32) & "." & "§"
                If sChamps(32) = "" And sChamps(33) <> "" Then sPhotos = "Photo : " & sChamps(33) & "." & "§"
                If sChamps(32) <> "" And sChamps(33) <> "" Then sPhotos = "Photo : " & sChamps(33) & ", " & sChamps(32) & "." & "§"
            End If

            Dim sRemarques As String = ""
            If sChamps(36) <> "" Then
                sRemarques = sChamps(36) & "." & "§"
            End If

            ' The parts are joined in a fixed order, each ending in "§". This trim includes "§",
            ' so the last part loses its ".§". On its own, "Nom du notaire : X.§" becomes "Nom du
            ' notaire : X", while the "§" marks between parts remain.
            Dim sTotal As String = sBeneficiaires & sNotaire & sNature & sNumero & sPhotos & sRemarques
            sTotal = sTotal.Trim(CChar(" "), CChar("."), CChar(","), CChar(";"), CChar("§"))
            EffacerDoublesEspaces(sTotal)
            ficheNMDNimegue(62) = sTotal

            ' Slot 63 is always "0" for every record written by these exporters.
            ficheNMDNimegue(63) = "0"

            Chaine = String.Join(";", ficheNMDNimegue)

            Chaine = Chaine.Replace("$", "§")
            SW.WriteLine(Chaine)

        End While

        Return (compt_bonneligne - compt_mauvaise)

    End Function

    ''' <summary>
    ''' Exporter for act-check records. Only "Controle Acte" in column 0 gives a label, and each
    ''' input line needs at least 24 columns (0 to 23).
    ''' </summary>
    Private Function Exporter_Nimegue_SA_ControleActe(ByVal cas As Integer, ByVal SR As StreamReader, ByVal SW As StreamWriter, ByRef mini As Integer, ByRef maxi As Integer) As Integer

        ' Retourne le nombre de lignes du fichier Nimègue
        ' correspondant au tableau SaisieActe
        Dim DateAffichee As String = ""
        Dim DateExterne As String = ""
        Dim NomActeAffiche As String = Nothing
        Dim i = NbFiche
        compt_bonneligne = 0
        compt_mauvaise = 0

        NbChampsNimegue = 64
        ReDim ficheNMDNimegue(NbChampsNimegue)

        While SR.EndOfStream = False

            For k As Integer = 0 To NbChampsNimegue
                ficheNMDNimegue(k) = ""
            Next

            Chaine = SR.ReadLine()
            sChamps = Chaine.Split(CChar(";"))

            For k As Integer = 0 To UBound(sChamps)
                EffacerDoublesEspaces(sChamps(k))
            Next

            NomActeAffiche = ""
            If String.Compare(sChamps(0), "Controle Acte") = 0 Then NomActeAffiche = "Contrôle d'acte"

            compt_bonneligne += 1

            CalculerDateNimegue(sChamps, DateAffichee, DateExterne, 0)

            ficheNMDNimegue(0) = "NIMEGUEV3"
            ficheNMDNimegue(1) = enteteSA(1)
            ficheNMDNimegue(2) = enteteSA(2)

            ficheNMDNimegue(3) = NomActeAffiche
            ficheNMDNimegue(4) = "Creuse"
            ficheNMDNimegue(5) = "V"

            ficheNMDNimegue(6) = DateExterne
            Dim TDA() As String = DateExterne.Split(CChar("/"))
            If CInt(TDA(2)) < mini Then mini = CInt(TDA(2))
            If CInt(TDA(2)) > maxi Then maxi = CInt(TDA(2))

            ficheNMDNimegue(7) = DateAffichee

            ' Slot 9 stays empty here, unlike the other notarial exporters, which put the notary
            ' name there. The notary instead goes into the note.
            ficheNMDNimegue(8) = sChamps(21)
            ficheNMDNimegue(9) = ""

            ficheNMDNimegue(10) = "N30"
            ficheNMDNimegue(11) = "Contrôles actes notariés"

            ficheNMDNimegue(12) = sChamps(8)
            ficheNMDNimegue(13) = sChamps(7)

            ficheNMDNimegue(18) = sChamps(9)
            ficheNMDNimegue(18) = ficheNMDNimegue(18).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(18))

            ' The second person goes into slots 31, 32 and 37, not into a consecutive triple. Only
            ' slot 37 is trimmed.
            ficheNMDNimegue(31) = sChamps(11)
            ficheNMDNimegue(32) = sChamps(10)
            ficheNMDNimegue(37) = sChamps(12)
            ficheNMDNimegue(37) = ficheNMDNimegue(37).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(37))

            ficheNMDNimegue(50) = sChamps(14)
            ficheNMDNimegue(51) = sChamps(13)
            ficheNMDNimegue(52) = sChamps(15)
            ficheNMDNimegue(52) = ficheNMDNimegue(52).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(52))

            ficheNMDNimegue(53) = sChamps(17)
            ficheNMDNimegue(54) = sChamps(16)
            ficheNMDNimegue(55) = sChamps(18)
            ficheNMDNimegue(55) = ficheNMDNimegue(55).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(55))

            ' The note always starts with the notary line. Column 4 is skipped when it holds
            ' exactly "...", and column 6 adds " exerçant à …". If columns 4 to 6 are empty and
            ' nothing follows, the note stays "Notaire : .§", because this function's trim set
            ' does not contain "§".
            ficheNMDNimegue(62) = "Notaire : "
            If sChamps(4) <> "..." Then ficheNMDNimegue(62) &= sChamps(4)
            If sChamps(5) <> "" Then ficheNMDNimegue(62) &= " " & sChamps(5)
            If sChamps(6) <> "" Then ficheNMDNimegue(62) &= " exerçant à " & sChamps(6)
            ficheNMDNimegue(62) &= ".§"

            Dim sNature As String = ""
            If sChamps(19) <> "" Then
                sNature = "Nature de l'enregistrement : " & sChamps(19) & ".§"
            End If
            Dim sNumero As String = ""
            If sChamps(20) <> "" Then
                sNumero = "Numéro de l'enregistrement : " & sChamps(20).ToString & ".§"
            End If
            Dim sPhotos As String = ""
            If sChamps(22) <> "" Or sChamps(21) <> "" Then
                If sChamps(21) <> "" And sChamps(22) = "" Then sPhotos = "Photo : " & sChamps(21) & "." & "§"
                If sChamps(21) = "" And sChamps(22) <> "" Then sPhotos = "Photo : " & sChamps(22) & "." & "§"
                If sChamps(21) <> "" And sChamps(22) <> "" Then sPhotos = "Photo : " & sChamps(22) & ", " & sChamps(21) & "." & "§"
            End If
            Dim sRemarques As String = ""
            ' Unlike the other exporters, the remarks get no ".§" suffix, so a trailing dot typed
            ' in the remarks is removed by the trim below.
            If sChamps(23) <> "" Then
                sRemarques = sChamps(23)
            End If

            Dim sTotal As String = ficheNMDNimegue(62) & sNature & sNumero & sPhotos & sRemarques
            sTotal = sTotal.Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(sTotal)
            ficheNMDNimegue(62) = sTotal

            ficheNMDNimegue(63) = "0"

            Chaine = String.Join(";", ficheNMDNimegue)

            Chaine = Chaine.Replace("$", "§")
            SW.WriteLine(Chaine)

        End While

        Return (compt_bonneligne - compt_mauvaise)

    End Function

    ''' <summary>
    ''' Exporter for sales, obligations, receipts, leases and other notarial acts. Each input line
    ''' needs at least 28 columns (0 to 27).
    ''' </summary>
    Private Function Exporter_Nimegue_SA_DiversNotaire(ByVal cas As Integer, ByVal SR As StreamReader, ByVal SW As StreamWriter, ByRef mini As Integer, ByRef maxi As Integer) As Integer

        ' Retourne le nombre de lignes du fichier Nimègue
        ' correspondant au tableau SaisieActe
        Dim DateAffichee As String = ""
        Dim DateExterne As String = ""
        Dim NomActeAffiche As String = Nothing
        Dim i = NbFiche
        compt_bonneligne = 0
        compt_mauvaise = 0

        NbChampsNimegue = 64
        ReDim ficheNMDNimegue(NbChampsNimegue)

        While SR.EndOfStream = False

            For k As Integer = 0 To NbChampsNimegue
                ficheNMDNimegue(k) = ""
            Next

            Chaine = SR.ReadLine()
            sChamps = Chaine.Split(CChar(";"))

            For k As Integer = 0 To UBound(sChamps)
                EffacerDoublesEspaces(sChamps(k))
            Next

            NomActeAffiche = ""
            If String.Compare(sChamps(0), "Vente") = 0 Then NomActeAffiche = "Vente"
            If String.Compare(sChamps(0), "Obligation") = 0 Then NomActeAffiche = "Obligation"
            If String.Compare(sChamps(0), "Quittance") = 0 Then NomActeAffiche = "Quittance"
            If String.Compare(sChamps(0), "Affermage") = 0 Then NomActeAffiche = "Affermage"
            If String.Compare(sChamps(0), "Autre acte notarié") = 0 Then NomActeAffiche = "Autre acte notarié"

            compt_bonneligne += 1

            CalculerDateNimegue(sChamps, DateAffichee, DateExterne, 0)

            ficheNMDNimegue(0) = "NIMEGUEV3"
            ficheNMDNimegue(1) = enteteSA(1)
            ficheNMDNimegue(2) = enteteSA(2)

            ficheNMDNimegue(3) = NomActeAffiche
            ficheNMDNimegue(4) = "Creuse"
            ficheNMDNimegue(5) = "V"

            ficheNMDNimegue(6) = DateExterne
            Dim TDA() As String = DateExterne.Split(CChar("/"))
            If CInt(TDA(2)) < mini Then mini = CInt(TDA(2))
            If CInt(TDA(2)) > maxi Then maxi = CInt(TDA(2))

            ficheNMDNimegue(7) = DateAffichee

            ' Slot 8 takes the photo reference in column 23, and slot 9 takes the notary name in
            ' column 25.
            ficheNMDNimegue(8) = sChamps(23)
            ficheNMDNimegue(9) = sChamps(25)

            ficheNMDNimegue(10) = "N20"
            ficheNMDNimegue(11) = "Actes notariés divers"

            ficheNMDNimegue(12) = sChamps(5)
            ficheNMDNimegue(13) = sChamps(4)

            ' Slots 18, 31, 32 and 37 are copied without trimming or re-spacing. Only slots 52,
            ' 55, 58 and 61 get that cleanup.
            ficheNMDNimegue(18) = sChamps(6)
            ficheNMDNimegue(31) = sChamps(8)
            ficheNMDNimegue(32) = sChamps(7)
            ficheNMDNimegue(37) = sChamps(9)
            ficheNMDNimegue(50) = sChamps(11)
            ficheNMDNimegue(51) = sChamps(10)
            ficheNMDNimegue(52) = sChamps(12)
            ficheNMDNimegue(52) = ficheNMDNimegue(52).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(52))

            ficheNMDNimegue(53) = sChamps(14)
            ficheNMDNimegue(54) = sChamps(13)
            ficheNMDNimegue(55) = sChamps(15)
            ficheNMDNimegue(55) = ficheNMDNimegue(55).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(55))

            ficheNMDNimegue(56) = sChamps(17)
            ficheNMDNimegue(57) = sChamps(16)
            ficheNMDNimegue(58) = sChamps(18)
            ficheNMDNimegue(58) = ficheNMDNimegue(58).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(58))

            ficheNMDNimegue(59) = sChamps(20)
            ficheNMDNimegue(60) = sChamps(19)
            ficheNMDNimegue(61) = sChamps(21)
            ficheNMDNimegue(61) = ficheNMDNimegue(61).Trim(CChar(" "), CChar("."), CChar(","), CChar(";"))
            EffacerDoublesEspaces(ficheNMDNimegue(61))

            ficheNMDNimegue(62) = ""

            Dim sNotaire As String = ""
            If sChamps(25) <> "" Then
                sNotaire = "Nom du notaire : " & sChamps(25) & ".§"
            End If

            Dim sNature As String = ""
            If sChamps(26) <> "" Then
                sNature = "Nature de la minute : " & sChamps(26) & ".§"
            End If

            Dim sNumero As String = ""
            ' Column 22 holds the minute number. It sits between the person columns and the photo
            ' columns rather than next to the notary and nature columns.
            If sChamps(22) <> "" Then
                sNumero = "Numéro de la minute : " & sChamps(22).ToString & ".§"
            End If

            Dim sPhotos As String = ""
            If sChamps(24) <> "" Or sChamps(23) <> "" Then
                If sChamps(23) <> "" And sChamps(24) = "" Then sPhotos = "Photo : " & sChamps(23) & "." & "§"
                If sChamps(23) = "" And sChamps(24) <> "" Then sPhotos = "Photo : " & sChamps(24) & "." & "§"
                If sChamps(23) <> "" And sChamps(24) <> "" Then sPhotos = "Photo : " & sChamps(24) & ", " & sChamps(23) & "." & "§"
            End If

            Dim sRemarques As String = ""
            If sChamps(27) <> "" Then
                sRemarques = sChamps(27) & "." & "§"
            End If

            ' There is no beneficiary part here, so the note starts with the notary when column 25
            ' is set. The trailing ".§" of the last part is removed, as in the sharing-act
            ' exporter.
            Dim sTotal As String = sNotaire & sNature & sNumero & sPhotos & sRemarques
            sTotal = sTotal.Trim(CChar(" "), CChar("."), CChar(","), CChar(";"), CChar("§"))
            EffacerDoublesEspaces(sTotal)
            ficheNMDNimegue(62) = sTotal

            ficheNMDNimegue(63) = "0"

            Chaine = String.Join(";", ficheNMDNimegue)

            Chaine = Chaine.Replace("$", "§")
            SW.WriteLine(Chaine)

        End While

        Return (compt_bonneligne - compt_mauvaise)

    End Function
#End Region

End Module
