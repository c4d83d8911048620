' Converts a semicolon-separated DRH export from an older Nimègue field layout to a newer one. The
' user picks an input file and an output path, then each line is split, its fields are rearranged
' into a new record and written out joined by semicolons. A separate helper builds Republican and
' Gregorian date strings from a record's day, month and year fields. The module-wide string
' modDefinition.Chaine is reused as scratch for messages, each read line and each joined output
' line, so its value keeps changing during a run.
Imports System.IO

Partial Module modExportImport

#Region "Import DRH Nimègue"

    Public Sub NimegueAncienNouveau()
        Dim Fr As StreamReader = Nothing
        Dim Fw As StreamWriter = Nothing
        Dim FichierLecture As String = ""
        Dim FichierEcriture As String = ""

        ' LECTURE FICHIER
        FichierLecture = ChoisirRepertoireLecture("titre1")

        ' In VB, comparing a String to Nothing is also true for an empty string, so either a
        ' cancelled dialog or an empty path ends the import here.
        If FichierLecture = Nothing Then
            modDefinition.Chaine = "Lecture fichier 1 annulée !"
            MessageBox.Show(modDefinition.Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        ' The reader is opened before the output path is asked for, so the cancel branch below has
        ' to close it itself.
        Fr = New StreamReader(FichierLecture, System.Text.Encoding.Default, True)

        ' FICHIER A ECRIRE
        FichierEcriture = ChoisirRepertoireEcriture(FichierLecture, "titre2")

        If FichierEcriture = Nothing Then
            modDefinition.Chaine = "Ecriture fichier 2 annulée !"
            MessageBox.Show(modDefinition.Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Fr.Close()
            Exit Sub
        End If

        ' Append is False, so an existing output file is overwritten.
        Fw = New StreamWriter(FichierEcriture, False, System.Text.Encoding.Default)

        ConvertirNimegueAncienNouveau(Fr, Fw)

        Fr.Close()
        Fw.Close()

    End Sub

    ''' <summary>
    ''' Converts each old-format DRH line read from Fr into the new format and writes it to Fw.
    ''' </summary>
    Private Sub ConvertirNimegueAncienNouveau(ByVal Fr As StreamReader, ByVal Fw As StreamWriter)
        Dim Fiche() As String
        Dim Nouvelle() As String

        Do While Not Fr.EndOfStream

            modDefinition.Chaine = Fr.ReadLine

            Fiche = modDefinition.Chaine.Split(";"c)

            ' The output has as many slots as the input has fields, and indices up to 63 are
            ' written, so every input line needs at least 64 fields. Any slots past 63 stay
            ' Nothing and come out as empty fields.
            ReDim Nouvelle(UBound(Fiche))

            If Fiche(13) = "..." Then
                Fiche(13) = ""
            End If

            ' Builds the note for field 62, e.g. fields 13, 12, 18 and 62 holding A, B, C and D
            ' give "Notaire : A B C.§D.". A cleared field 13 leaves two spaces after the colon.
            modDefinition.Chaine = "Notaire : " & Fiche(13) & " " & Fiche(12) & " " & Fiche(18) & ".§" & Fiche(62) & "."

            ' Most fields keep their position. Slots 3 and 11 get fixed labels, and slots 12, 13,
            ' 18, 31, 32, 37 and 50–55 are filled from input fields 50–61.
            Nouvelle(0) = Fiche(0)
            Nouvelle(1) = Fiche(1)
            Nouvelle(2) = Fiche(2)
            Nouvelle(3) = "Contrôle d'acte"
            Nouvelle(4) = Fiche(4)
            Nouvelle(5) = Fiche(5)
            Nouvelle(6) = Fiche(6)
            Nouvelle(7) = Fiche(7)
            Nouvelle(8) = Fiche(8)
            Nouvelle(9) = Fiche(9)
            Nouvelle(10) = Fiche(10)
            Nouvelle(11) = "Contrôles actes notariés"
            Nouvelle(12) = Fiche(50)
            Nouvelle(13) = Fiche(51)
            Nouvelle(14) = Fiche(14)
            Nouvelle(15) = Fiche(15)
            Nouvelle(16) = Fiche(16)
            Nouvelle(17) = Fiche(17)
            Nouvelle(18) = Fiche(52)
            Nouvelle(19) = Fiche(19)
            Nouvelle(20) = Fiche(20)
            Nouvelle(21) = Fiche(21)
            Nouvelle(22) = Fiche(22)
            Nouvelle(23) = Fiche(23)
            Nouvelle(24) = Fiche(24)
            Nouvelle(25) = Fiche(25)
            Nouvelle(26) = Fiche(26)
            Nouvelle(27) = Fiche(27)
            Nouvelle(28) = Fiche(28)
            Nouvelle(29) = Fiche(29)
            Nouvelle(30) = Fiche(30)
            Nouvelle(31) = Fiche(53)
            Nouvelle(32) = Fiche(54)
            Nouvelle(33) = Fiche(33)
            Nouvelle(34) = Fiche(34)
            Nouvelle(35) = Fiche(35)
            Nouvelle(36) = Fiche(36)
            Nouvelle(37) = Fiche(55)
            Nouvelle(38) = Fiche(38)
            Nouvelle(39) = Fiche(39)
            Nouvelle(40) = Fiche(40)
            Nouvelle(41) = Fiche(41)
            Nouvelle(42) = Fiche(42)
            Nouvelle(43) = Fiche(43)
            Nouvelle(44) = Fiche(44)
            Nouvelle(45) = Fiche(45)
            Nouvelle(46) = Fiche(46)
            Nouvelle(47) = Fiche(47)
            Nouvelle(48) = Fiche(48)
            Nouvelle(49) = Fiche(49)
            Nouvelle(50) = Fiche(56)
            Nouvelle(51) = Fiche(57)
            Nouvelle(52) = Fiche(58)
            Nouvelle(53) = Fiche(59)
            Nouvelle(54) = Fiche(60)
            Nouvelle(55) = Fiche(61)
            ' Slots 56–58 are blanked, while 59–61 keep their old values, which therefore appear
            ' twice.
            Nouvelle(56) = ""
            Nouvelle(57) = ""
            Nouvelle(58) = ""
            Nouvelle(59) = Fiche(59)
            Nouvelle(60) = Fiche(60)
            Nouvelle(61) = Fiche(61)
            Nouvelle(62) = modDefinition.Chaine
            Nouvelle(63) = "0"

            modDefinition.Chaine = String.Join(";", Nouvelle)
            Fw.WriteLine(modDefinition.Chaine)

        Loop
    End Sub

#End Region

    ' On crée les dates en calendrier républicain et grégorien pour la nouvelle fiche
    ' Cas identifie, si date Grégorien     cas=4
    Private Sub CalculerDateNimegue(fiche() As String, ByRef dateRepub As String, ByRef dateGreg As String, cas As Integer)

        Dim j As Short, m As Short, a As Short
        Dim vJour As String, vMois As String, vAnnee As String

        ' Both outputs are cleared first, so the cas 4 early exit returns an empty Republican
        ' date.
        dateRepub = ""
        dateGreg = ""

        If cas = 4 Then
            ' The year field is copied as is, with no padding or check.
            dateGreg = fiche(3).ToString
            Exit Sub
        End If

        vJour = fiche(1).ToString
        vMois = fiche(2).ToString
        vAnnee = fiche(3).ToString

        ' This throws if field 3 is not a decimal number that fits a Short.
        Dim an As Short = Convert.ToInt16(fiche(3), 10)

        ' Years 1 to 14 are treated as Republican. For example, day "5", month "3" and year "2"
        ' give "05/3/02" (the month is not padded). The ByRef j, m and a then receive the
        ' Gregorian equivalent.
        If an >= 1 And an <= 14 Then
            If vJour.Length < 2 Then vJour = "0" & vJour
            If vAnnee.Length < 2 Then vAnnee = "0" & vAnnee

            dateRepub = vJour & "/" & vMois & "/" & vAnnee

            ' On est en calendrier républicain. Il faut aussi transposer en calendrier grégorien (facultatif pour la fin du XVIIIe et XIXe)
            modCalendrierCode.CalculerDateGregorienne(fiche(1), fiche(2), fiche(3), j, m, a)
            vJour = j.ToString
            vMois = m.ToString
            vAnnee = a.ToString
        End If

        If vJour.Length < 2 Then vJour = "0" & vJour
        If vMois.Length < 2 Then vMois = "0" & vMois
        ' Only one zero is added: "795" becomes "0795", but "95" becomes "095".
        If vAnnee.Length < 4 Then vAnnee = "0" & vAnnee

        dateGreg = vJour & "/" & vMois & "/" & vAnnee

    End Sub

End Module
