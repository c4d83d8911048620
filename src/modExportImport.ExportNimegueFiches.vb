Partial Module modExportImport

#Region "Export"

#Region "Naissance"

    ' Cette procédure exporte le contenu d'une fiche NAISSANCE du fichier base de données au format NIMEGUE.
    Private Sub Exporter_Nimegue_Naissance(ByVal fichebd() As String)

        ' Fills the birth-act columns of the shared output array from one record sheet. It writes
        ' only the slots listed here and leaves every other slot as it was before the call. Column
        ' 3 also stays unchanged when the act code is not one of the listed letters.
        Dim s_Temoins As String
        Dim s_Minute As String
        Dim s_DateReelle As String
        Dim s_Photo As String
        Dim s_NumAct As String
        Dim s_Notes As String

        ' Only "b" is accepted in lower case. Any other unlisted code, such as "n", leaves column
        ' 3 with its previous value.
        Select Case fichebd(0) ' Nature de l'acte
            Case "b", "B" : ficheNMDNimegue(3) = "Baptême"
            Case "N" : ficheNMDNimegue(3) = "Naissance"
            Case "R" : ficheNMDNimegue(3) = "Reconnaissance"
            Case "Z" : ficheNMDNimegue(3) = "Divers Naissance"
        End Select
        ficheNMDNimegue(10) = fichebd(5) ' 1er groupe : AN
        ficheNMDNimegue(11) = fichebd(4) ' 2ème groupe : N°
        ficheNMDNimegue(12) = fichebd(31) ' 3ème groupe : Classette
        ficheNMDNimegue(13) = fichebd(22) ' 4ème groupe : Lieu
        ficheNMDNimegue(14) = fichebd(7) ' Nom acte 1 (enfant)
        ficheNMDNimegue(15) = fichebd(6) ' 1er prénom
        ficheNMDNimegue(16) = fichebd(33) ' Autres prénoms
        ' The trim removes spaces, dots, commas and semicolons at both ends before double spaces
        ' are handled. For example, " Jean Marie ;" becomes "Jean Marie".
        ficheNMDNimegue(16) = ficheNMDNimegue(16).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(16))
        ficheNMDNimegue(17) = "" '    Nom jeune fille : toujours vide
        ficheNMDNimegue(18) = fichebd(9) ' Prénom du père
        ficheNMDNimegue(19) = fichebd(8) ' Nom du père
        ficheNMDNimegue(20) = fichebd(34) ' Surnom du père
        ficheNMDNimegue(20) = ficheNMDNimegue(20).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(20))
        ficheNMDNimegue(21) = "" '    Nom jeune fille : toujours vide
        ficheNMDNimegue(22) = fichebd(24) ' Prénom du grndpère père
        ficheNMDNimegue(23) = fichebd(23) ' Nom du grndpère père
        ficheNMDNimegue(24) = fichebd(37) ' Surnom du grndpère père
        ficheNMDNimegue(24) = ficheNMDNimegue(24).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(24))
        ficheNMDNimegue(25) = fichebd(26) ' Prénom du grndpère mère
        ficheNMDNimegue(26) = fichebd(25) ' Nom du grndpère mère
        ficheNMDNimegue(27) = fichebd(38) ' Surnom du grndpère mère
        ficheNMDNimegue(27) = ficheNMDNimegue(27).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(27))
        s_Temoins = ""
        ' The second witness is added independently of the first, so a witness note is written
        ' when either witness is filled in.
        If fichebd(28) <> "" Or fichebd(27) <> "" Then
            s_Temoins = "Autres(s) témoin(s): " & fichebd(28) & " " & fichebd(27)
            If fichebd(39) <> "" Then s_Temoins = s_Temoins & " (" & fichebd(39) & ")"
        End If
        If fichebd(30) <> "" Or fichebd(29) <> "" Then
            s_Temoins = s_Temoins & ", " & fichebd(30) & " " & fichebd(29)
            If fichebd(40) <> "" Then s_Temoins = s_Temoins & " (" & fichebd(40) & ")"
            ' With two witnesses the segment ends in ". §", for example "Autres(s) témoin(s):
            ' Jean Dupont, Pierre Martin. §". With one witness there is no period before the
            ' "§".
            s_Temoins = s_Temoins & ". "
        End If
        If s_Temoins <> "" Then s_Temoins = s_Temoins & "§" ' Pour separer chaque note
        s_Minute = ""
        ' Field 44 is labelled "Evaluation date" here, while field 42 is the real date. Each note
        ' segment ends with "§" so the segments stay separable.
        If fichebd(44) <> "" Then s_Minute = "Evaluation date : " & fichebd(44) & ".§" ' Pour separer chaque note
        s_DateReelle = ""
        If fichebd(42) <> "" Then s_DateReelle = "Date réelle : " & fichebd(42) & ".§" ' Pour separer chaque note
        s_Photo = ""
        ' When both photo fields are set they share one segment, for example "Photo : A12, B3.§".
        If fichebd(21) <> "" Or fichebd(43) <> "" Then
            ' Cas où le champ Photo A.D. contient une valeur et pas le champ Photo N°2
            If fichebd(21) <> "" And fichebd(43) = "" Then s_Photo = "Photo : " & fichebd(21) & ".§"
            ' Cas où le champ Photo N°2 contient une valeur et pas le champ Photo A.D.
            If fichebd(21) = "" And fichebd(43) <> "" Then s_Photo = "Photo : " & fichebd(43) & ".§"
            ' Cas où les 2 champs Photo A.D. et Photo N°2 contiennent une valeur
            If fichebd(21) <> "" And fichebd(43) <> "" Then s_Photo = "Photo : " & fichebd(21) & ", " & fichebd(43) & ".§"
        End If
        s_NumAct = ""
        If fichebd(20) <> "" Then s_NumAct = "N° acte : " & fichebd(20) & ".§" ' Pour separer chaque note
        ' Segments are joined in a fixed order: witnesses, evaluation date, real date, photo, act
        ' number. The free note in field 41 is appended last, with no separator after it.
        s_Notes = s_Temoins & s_Minute & s_DateReelle & s_Photo & s_NumAct
        Dim s_NoteTmp As String = Nothing
        s_NoteTmp = s_Notes & fichebd(41)
        ' This trim set does not contain "§", so a note ending "N° acte : 12.§" is left as it is.
        ' The next step then removes only the "§", which gives "N° acte : 12." with the period
        ' kept.
        s_NoteTmp = s_NoteTmp.Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(s_NoteTmp)
        ' Suppression dernier "§"
        If (s_NoteTmp.Length > 0) AndAlso (s_NoteTmp.Chars(s_NoteTmp.Length - 1) = "§"c) Then s_NoteTmp = s_NoteTmp.Remove(s_NoteTmp.Length - 1, 1)
        ' Births put the notes in column 28 and the closing "0" in column 29. Marriages use 58 and
        ' 59, and deaths use 36 and 37.
        ficheNMDNimegue(28) = s_NoteTmp ' Note 5 : tous champs concaténés
        ficheNMDNimegue(29) = "0" '          toujours = "0"
    End Sub

#End Region

#Region "Mariage"

    ' Cette procédure exporte le contenu d'une fiche MARIAGE du fichier base de données au format NIMEGUE.
    Private Sub Exporter_Nimegue_Mariage(ByVal fichebd() As String)

        ' Marriage layout: the husband is in columns 20 to 26, the wife's first-name and parent
        ' data are in 15 to 19, the two witness pairs are in 52 to 57, and the notes are in 58.
        Dim s_Minute As String
        Dim s_Forme As String
        Dim s_Lieu As String
        Dim s_Photo As String
        Dim s_NumAct As String
        Dim s_Notes As String

        Select Case fichebd(0) ' Nature de l'acte
            Case "m", "M" : ficheNMDNimegue(3) = "Mariage"
            Case "C" : ficheNMDNimegue(3) = "Congé"
            Case "V" : ficheNMDNimegue(3) = "Divorce"
            Case "H" : ficheNMDNimegue(3) = "Réhabilitation"
            Case "F" : ficheNMDNimegue(3) = "Fiançailles"
            Case "P" : ficheNMDNimegue(3) = "Publication Bans"
            Case "O" : ficheNMDNimegue(3) = "Contrat de Mariage"
            Case "Y" : ficheNMDNimegue(3) = "Divers Mariage"
        End Select
        ficheNMDNimegue(10) = fichebd(5) ' 1er groupe : AN
        ficheNMDNimegue(11) = fichebd(4) ' 2ème groupe : N°
        ficheNMDNimegue(12) = ""         ' 3ème groupe : Classette
        ' The classette column is derived from the Photo A.D. field 21. That same field still
        ' appears in the photo note further down.
        ficheNMDNimegue(12) = ExtraireNomPhotoAD(fichebd(21))
        ficheNMDNimegue(12) = ficheNMDNimegue(12).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(12))
        ficheNMDNimegue(13) = "" '    4ème groupe : Lieu
        ficheNMDNimegue(14) = "" ' Nom acte 1 (époux) : toujours vide car l'époux serait le 1er acte lié et l'épouse le 2nd acte lié
        ficheNMDNimegue(15) = fichebd(31) ' 1er prénom
        ficheNMDNimegue(15) = ficheNMDNimegue(15).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(15))
        ficheNMDNimegue(16) = "" '    Nom jeune fille : toujours vide
        ficheNMDNimegue(17) = fichebd(11) ' Prénom du père
        ficheNMDNimegue(18) = fichebd(10) ' Nom du père
        ficheNMDNimegue(19) = fichebd(46) ' Surnom du père
        ficheNMDNimegue(19) = ficheNMDNimegue(19).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(19))
        ficheNMDNimegue(20) = fichebd(7) ' Nom acte 1 (époux)
        ficheNMDNimegue(21) = fichebd(6) ' 1er prénom
        ficheNMDNimegue(22) = fichebd(33) ' Autres prénoms
        ficheNMDNimegue(22) = ficheNMDNimegue(22).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(22))
        ficheNMDNimegue(23) = "" '    Nom jeune fille : toujours vide
        ficheNMDNimegue(24) = fichebd(9) ' Prénom du père
        ficheNMDNimegue(25) = fichebd(8) ' Nom du père
        ficheNMDNimegue(26) = fichebd(34) ' Surnom du père
        ficheNMDNimegue(26) = ficheNMDNimegue(26).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(26))
        ficheNMDNimegue(27) = "" '    Nom jeune fille : toujours vide
        ficheNMDNimegue(28) = fichebd(13) ' Prénom du 2ème témoin
        ficheNMDNimegue(29) = fichebd(12) ' Nom du 2ème témoin
        ficheNMDNimegue(30) = "" '    Surnom du 2ème témoin
        ficheNMDNimegue(31) = "" '    Fonction toujours vide
        ficheNMDNimegue(32) = "" '    Mention du témoin : toujours vide
        ficheNMDNimegue(33) = fichebd(32) ' Mention de "fils de, petit fils de," ou "représenté par, assisté de"
        ficheNMDNimegue(33) = ficheNMDNimegue(33).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(33))
        ficheNMDNimegue(34) = "" '    2ème groupe de prénoms : toujours vide
        ficheNMDNimegue(35) = fichebd(19) ' 2ème groupe de prénoms du 2ème témoin
        ficheNMDNimegue(36) = fichebd(18) ' 2ème groupe de prénoms du grndpère père
        ficheNMDNimegue(37) = fichebd(47) ' Profession du 2ème témoin
        ficheNMDNimegue(37) = ficheNMDNimegue(37).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(37))
        ficheNMDNimegue(38) = fichebd(15) ' 1er prénom du grndpère père
        ficheNMDNimegue(39) = fichebd(14) ' Nom du grndpère père
        ficheNMDNimegue(40) = fichebd(35) ' Surnom du grndpère père
        ficheNMDNimegue(40) = ficheNMDNimegue(40).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(40))
        ficheNMDNimegue(41) = "" '    2ème groupe de prénoms : toujours vide
        ficheNMDNimegue(42) = fichebd(17) ' Prénom du grndpère mère
        ficheNMDNimegue(43) = fichebd(16) ' Nom du grndpère mère
        ficheNMDNimegue(44) = fichebd(36) ' Surnom du grndpère mère
        ficheNMDNimegue(44) = ficheNMDNimegue(44).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(44))
        ficheNMDNimegue(45) = "" '    2ème groupe de prénoms : toujours vide
        ficheNMDNimegue(46) = fichebd(24) ' Prénom du second père de l'épouse
        ficheNMDNimegue(47) = fichebd(23) ' Nom du second père de l'épouse
        ficheNMDNimegue(48) = fichebd(37) ' Surnom du second père de l'épouse
        ficheNMDNimegue(48) = ficheNMDNimegue(48).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(48))
        ficheNMDNimegue(49) = fichebd(26) ' Prénom de la second mère de l'épouse
        ficheNMDNimegue(50) = fichebd(25) ' Nom de la second mère de l'épouse
        ficheNMDNimegue(51) = fichebd(38) ' Surnom de la second mère de l'épouse
        ficheNMDNimegue(51) = ficheNMDNimegue(51).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(51))
        ficheNMDNimegue(52) = fichebd(28) ' Prénom du 1er témoin
        ficheNMDNimegue(53) = fichebd(27) ' Nom du 1er témoin
        ficheNMDNimegue(54) = fichebd(39) ' Surnom du 1er témoin
        ficheNMDNimegue(54) = ficheNMDNimegue(54).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(54))
        ficheNMDNimegue(55) = fichebd(30) ' Prénom du 1er témoin
        ficheNMDNimegue(56) = fichebd(29) ' Nom du 1er témoin
        ficheNMDNimegue(57) = fichebd(40) ' Surnom du 1er témoin
        ficheNMDNimegue(57) = ficheNMDNimegue(57).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(57))
        s_Minute = ""
        ' For contracts ("O"), field 44 is written as the notary and otherwise as the evaluation
        ' date. In both cases it is copied to column 9, but only when it is non-empty; otherwise
        ' column 9 keeps its previous value.
        If fichebd(0) = "O" Then
            If fichebd(44) <> "" Then
                ficheNMDNimegue(9) = fichebd(44)
                s_Minute = "Notaire : " & fichebd(44) & ".§" ' Pour separer chaque note
            End If
        Else
            If fichebd(44) <> "" Then
                ficheNMDNimegue(9) = fichebd(44)
                s_Minute = "Evaluation date : " & fichebd(44) & ".§" ' Pour separer chaque note
            End If
        End If
        s_Forme = ""
        ' Field 42 is exported only for contracts. Other marriage types drop it, unlike births and
        ' deaths, where it is the real date.
        If fichebd(0) = "O" AndAlso fichebd(42) <> "" Then s_Forme = "Nature de la minute : " & fichebd(42) & ".§" ' Pour separer chaque note
        s_Lieu = ""
        ' The test uses the label written to column 3, so only code "C" produces this segment.
        ' Field 22 is otherwise unused for marriages.
        If ficheNMDNimegue(3) = "Congé" AndAlso fichebd(22) <> "" Then s_Lieu = "Lieu mariage projeté : " & fichebd(22) & ".§" ' Pour separer chaque note
        s_Photo = ""
        If fichebd(21) <> "" Or fichebd(43) <> "" Then
            ' Cas où le champ Photo A.D. contient une valeur et pas le champ Photo N°2
            If fichebd(21) <> "" And fichebd(43) = "" Then s_Photo = "Photo : " & fichebd(21) & ".§"
            ' Cas où le champ Photo N°2 contient une valeur et pas le champ Photo A.D.
            If fichebd(21) = "" And fichebd(43) <> "" Then s_Photo = "Photo : " & fichebd(43) & ".§"
            ' Cas où les 2 champs Photo A.D. et Photo N°2 contiennent une valeur
            If fichebd(21) <> "" And fichebd(43) <> "" Then s_Photo = "Photo : " & fichebd(21) & ", " & fichebd(43) & ".§"
        End If
        s_NumAct = ""
        If fichebd(20) <> "" Then s_NumAct = "N° acte : " & fichebd(20) & ".§" ' Pour separer chaque note
        s_Notes = s_Minute & s_Forme & s_Lieu & s_Photo & s_NumAct
        ficheNMDNimegue(58) = s_Notes & fichebd(41)
        ' Unlike births and deaths, "§" is part of this trim set. "N° acte : 12.§" therefore loses
        ' both the "§" and the period and becomes "N° acte : 12". This also strips a leading "§".
        ficheNMDNimegue(58) = ficheNMDNimegue(58).Trim(New Char() {" "c, "."c, ","c, ";"c, "§"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(58))
        ' Suppression dernier "§"
        Dim s_NoteTmp As String = ficheNMDNimegue(58)
        If (s_NoteTmp.Length > 0) AndAlso (s_NoteTmp.Chars(s_NoteTmp.Length - 1) = "§"c) Then s_NoteTmp = s_NoteTmp.Remove(s_NoteTmp.Length - 1, 1)
        ficheNMDNimegue(58) = s_NoteTmp
        ficheNMDNimegue(59) = "0" '          toujours = "0"
    End Sub

#End Region

#Region "Décès"

    ' Cette procédure exporte le contenu d'une fiche DECES du fichier base de données au format NIMEGUE.
    Private Sub Exporter_Nimegue_Deces(ByVal fichebd() As String)

        ' Death layout: the deceased is in columns 14 to 16, followed by the parents, grandparents
        ' and second parents, with the notes in 36.
        Dim s_Temoins As String
        Dim s_Minute As String
        Dim s_DateReelle As String
        Dim s_Photo As String
        Dim s_NumAct As String
        Dim s_Notes As String

        Select Case fichebd(0) ' Nature de l'acte
            Case "s", "S" : ficheNMDNimegue(3) = "Sépulture"
            Case "D" : ficheNMDNimegue(3) = "Décès"
            Case "T" : ficheNMDNimegue(3) = "Transcription"
            Case "W" : ficheNMDNimegue(3) = "Divers Décès"
            Case "MPF" : ficheNMDNimegue(3) = "Mort pour la France"
        End Select
        ficheNMDNimegue(10) = fichebd(5) ' 1er groupe : AN
        ficheNMDNimegue(11) = fichebd(4) ' 2ème groupe : N°
        ficheNMDNimegue(12) = "" '    3ème groupe : Classette
        ficheNMDNimegue(13) = "" '    4ème groupe : Lieu
        ' The field indices for the deceased differ from those used for births (35 for the
        ' surname, 22 for the first name). The indices of the sheet depend on the act type.
        ficheNMDNimegue(14) = fichebd(35) ' Nom acte 1 (déft)
        ficheNMDNimegue(15) = fichebd(22) ' 1er prénom
        ficheNMDNimegue(16) = fichebd(31) ' Autres prénoms
        ficheNMDNimegue(16) = ficheNMDNimegue(16).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(16))
        ficheNMDNimegue(17) = "" '    Nom jeune fille : toujours vide
        ficheNMDNimegue(18) = fichebd(11) ' Prénom du père
        ficheNMDNimegue(19) = fichebd(10) ' Nom du père
        ficheNMDNimegue(20) = fichebd(32) ' Surnom du père
        ficheNMDNimegue(20) = ficheNMDNimegue(20).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(20))
        ficheNMDNimegue(21) = "" '    Nom jeune fille : toujours vide
        ficheNMDNimegue(22) = fichebd(7) ' Prénom du grndpère père
        ficheNMDNimegue(23) = fichebd(6) ' Nom du grndpère père
        ficheNMDNimegue(24) = fichebd(33) ' Surnom du grndpère père
        ficheNMDNimegue(24) = ficheNMDNimegue(24).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(24))
        ficheNMDNimegue(25) = "" '    Nom jeune fille : toujours vide
        ficheNMDNimegue(26) = fichebd(9) ' Prénom du grndpère mère
        ficheNMDNimegue(27) = fichebd(8) ' Nom du grndpère mère
        ficheNMDNimegue(28) = fichebd(34) ' Surnom du grndpère mère
        ficheNMDNimegue(28) = ficheNMDNimegue(28).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(28))
        ficheNMDNimegue(29) = "" '    Nom jeune fille : toujours vide
        ficheNMDNimegue(30) = fichebd(24) ' Prénom du second père
        ficheNMDNimegue(31) = fichebd(23) ' Nom du second père
        ficheNMDNimegue(32) = fichebd(37) ' Surnom du second père
        ficheNMDNimegue(32) = ficheNMDNimegue(32).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(32))
        ficheNMDNimegue(33) = fichebd(26) ' Prénom de la second mère
        ficheNMDNimegue(34) = fichebd(25) ' Nom de la second mère
        ficheNMDNimegue(35) = fichebd(38) ' Surnom de la second mère
        ficheNMDNimegue(35) = ficheNMDNimegue(35).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(35))
        s_Temoins = ""
        If fichebd(28) <> "" Or fichebd(27) <> "" Then
            s_Temoins = "Autres(s) témoin(s): " & fichebd(28) & " " & fichebd(27)
            If fichebd(39) <> "" Then s_Temoins = s_Temoins & " (" & fichebd(39) & ")"
        End If
        ' Here the second witness is added independently of the first. If only the second is
        ' present, the note starts with ", Pierre Martin. §". The trim below removes the leading
        ' ", ", which leaves the name without the "Autres(s) témoin(s):" label.
        If fichebd(30) <> "" Or fichebd(29) <> "" Then
            s_Temoins = s_Temoins & ", " & fichebd(30) & " " & fichebd(29)
            If fichebd(40) <> "" Then s_Temoins = s_Temoins & " (" & fichebd(40) & ")"
            s_Temoins = s_Temoins & ". "
        End If
        ' The separator is added only when at least one witness was written.
        If s_Temoins <> "" Then s_Temoins = s_Temoins & "§" ' Pour separer chaque note
        s_Minute = ""
        If fichebd(44) <> "" Then s_Minute = "Evaluation date : " & fichebd(44) & ".§" ' Pour separer chaque note
        s_DateReelle = ""
        If fichebd(42) <> "" Then s_DateReelle = "Date réelle : " & fichebd(42) & ".§" ' Pour separer chaque note
        s_Photo = ""
        If fichebd(21) <> "" Or fichebd(43) <> "" Then
            ' Cas où le champ Photo A.D. contient une valeur et pas le champ Photo N°2
            If fichebd(21) <> "" And fichebd(43) = "" Then s_Photo = "Photo : " & fichebd(21) & ".§"
            ' Cas où le champ Photo N°2 contient une valeur et pas le champ Photo A.D.
            If fichebd(21) = "" And fichebd(43) <> "" Then s_Photo = "Photo : " & fichebd(43) & ".§"
            ' Cas où les 2 champs Photo A.D. et Photo N°2 contiennent une valeur
            If fichebd(21) <> "" And fichebd(43) <> "" Then s_Photo = "Photo : " & fichebd(21) & ", " & fichebd(43) & ".§"
        End If
        s_NumAct = ""
        If fichebd(20) <> "" Then s_NumAct = "N° acte : " & fichebd(20) & ".§" ' Pour separer chaque note
        s_Notes = s_Temoins & s_Minute & s_DateReelle & s_Photo & s_NumAct
        ficheNMDNimegue(36) = s_Notes & fichebd(41)
        ficheNMDNimegue(36) = ficheNMDNimegue(36).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(36))
        ' Suppression dernier "§"
        Dim s_NoteTmp As String = ficheNMDNimegue(36)
        If (s_NoteTmp.Length > 0) AndAlso (s_NoteTmp.Chars(s_NoteTmp.Length - 1) = "§"c) Then s_NoteTmp = s_NoteTmp.Remove(s_NoteTmp.Length - 1, 1)
        ficheNMDNimegue(36) = s_NoteTmp
        ficheNMDNimegue(37) = "0" '          toujours = "0"
    End Sub

#End Region

#Region "Recensement"

    ' Cette procédure exporte le contenu d'une fiche RECENSEMENT du fichier base de données au format NIMEGUE.
    Private Sub Exporter_Nimegue_Recensement(ByVal fichebd() As String)

        Dim s_Photo As String

        ' The census layout shifts year and number to columns 12 and 13. Column 3 is not set by
        ' this procedure.
        ficheNMDNimegue(12) = fichebd(5) ' 1er groupe : AN
        ficheNMDNimegue(13) = fichebd(4) ' 2ème groupe : N°
        ficheNMDNimegue(18) = fichebd(31) ' 3ème groupe : Profession du chef de maison
        ' Préparation Notes 3.1 et 3.2 : lieu, N° maison et n° ménage
        ficheNMDNimegue(62) = ""
        ' When the place is empty, the note starts with ", maison". The trim at the end removes
        ' that leading ", ".
        If fichebd(22) <> "" Then ficheNMDNimegue(62) = ficheNMDNimegue(62) & "Lieu : " & fichebd(22)
        ' CInt throws on a non-numeric house number. The "000" format pads to three digits, so 7
        ' gives "007", while 1234 stays "1234".
        If fichebd(23) <> "" Then ficheNMDNimegue(62) = ficheNMDNimegue(62) & ", maison n° " & Format(CInt(fichebd(23)), "000")
        If fichebd(24) <> "" Then ficheNMDNimegue(62) = ficheNMDNimegue(62) & ", ménage n° " & Format(CInt(fichebd(24)), "000") & ". "
        ' Préparation Note 3.3 : N° photos A.D.
        s_Photo = ""
        If fichebd(21) <> "" Or fichebd(43) <> "" Then
            ' Cas où le champ Photo A.D. contient une valeur et pas le champ Photo N°2
            If fichebd(21) <> "" And fichebd(43) = "" Then s_Photo = "Photo : " & fichebd(21) & ".§"
            ' Cas où le champ Photo N°2 contient une valeur et pas le champ Photo A.D.
            If fichebd(21) = "" And fichebd(43) <> "" Then s_Photo = "Photo : " & fichebd(43) & ".§"
            ' Cas où les 2 champs Photo A.D. et Photo N°2 contiennent une valeur
            If fichebd(21) <> "" And fichebd(43) <> "" Then s_Photo = "Photo : " & fichebd(21) & ", " & fichebd(43) & ".§"
            ' The photo segment ends in ".§". The final "§" is removed after the trim below.
            If ficheNMDNimegue(62) <> "" And Not ficheNMDNimegue(62).EndsWith(". ") Then ficheNMDNimegue(62) &= ". "
            ficheNMDNimegue(62) = ficheNMDNimegue(62) & s_Photo
        End If
        ficheNMDNimegue(62) = ficheNMDNimegue(62).Trim(New Char() {" "c, "."c, ","c, ";"c})
        modOutils.EffacerDoublesEspaces(ficheNMDNimegue(62))
        ' Suppression dernier "§"
        If (ficheNMDNimegue(62).Length > 0) AndAlso (ficheNMDNimegue(62).Chars(ficheNMDNimegue(62).Length - 1) = "§"c) Then ficheNMDNimegue(62) = ficheNMDNimegue(62).Remove(ficheNMDNimegue(62).Length - 1, 1)
        ficheNMDNimegue(63) = "0" '          toujours = "0"
    End Sub

#End Region

#End Region

End Module
