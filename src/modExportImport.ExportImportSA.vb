' Converts records between the in-memory store and the semicolon-separated SaisieActe text format.
' Records are tab-joined strings in ToutesLesFiches: index 0 holds the file header and indices 1
' to NbFiche hold acts. Each exporter splits every record into the shared ficheSA array, keeps
' only its own type codes, writes one semicolon line per kept record and then closes the writer it
' was given. Importer_SA reads and checks the header line of a chosen file, then either builds a
' new header record or compares it with the open one. It then passes the reader to a per-type
' importer that appends records and returns how many were kept. The module-level Chaine, ficheSA
' and sChamps buffers are overwritten by each of these methods, so their contents must not be
' relied on once another of them has run.
Partial Module modExportImport

#Region "Exportations des fiches Actes Partagés"
    ' ---------------------------------------------------------------------------
    ' Fonction Exporter_SA_ActePartage()
    '               But : Exporter les fiches d'Acte Partagé au format SaisieActe
    '    Retour: nombre de fiches écrites dans le fichier
    ' ---------------------------------------------------------------------------
    Private Function Exporter_SA_ActePartage(ByRef SW As System.IO.StreamWriter) As Integer

        Dim i As Integer
        Dim j As Integer
        Dim NbLignes As Integer = 0

        ' Starts at 1 because index 0 holds the header record, not an act. Each of the NbFiche
        ' records must split into at least 50 tab-separated fields, since positions 0 to 49 are
        ' indexed without a length check.
        For i = 1 To NbFiche
            ficheSA = ToutesLesFiches(i).Split(vbTab)
            For j = 0 To 49
                ' Semicolons inside values become commas, so a value can never add a column to the
                ' semicolon-separated output line.
                ficheSA(j) = ficheSA(j).Replace(";", ",")
            Next j

            ' The code in field 0 chooses the label written as the first column. Records with any
            ' other code reach Continue For before anything is written, so they are neither
            ' written nor counted.
            Select Case ficheSA(0)
                Case "N10"
                    Chaine = "Testament"
                Case "N11"
                    Chaine = "Partage"
                Case "N12"
                    Chaine = "Inventaire"
                Case "N13"
                    Chaine = "Donation"
                Case "N14"
                    Chaine = "Divers Partage"
                Case Else
                    Continue For
            End Select

            ' Fields are taken in a fixed, non-sequential order, mostly in triples. With the label
            ' the line has 38 columns: 1 label, 33 from eleven triples, then 2, 1 and 1.
            Chaine = Chaine + ";" + ficheSA(1) + ";" + ficheSA(2) + ";" + ficheSA(3)
            Chaine = Chaine + ";" + ficheSA(4) + ";" + ficheSA(5) + ";" + ficheSA(31)
            Chaine = Chaine + ";" + ficheSA(12) + ";" + ficheSA(13) + ";" + ficheSA(32)
            Chaine = Chaine + ";" + ficheSA(14) + ";" + ficheSA(15) + ";" + ficheSA(35)
            Chaine = Chaine + ";" + ficheSA(16) + ";" + ficheSA(17) + ";" + ficheSA(36)
            Chaine = Chaine + ";" + ficheSA(18) + ";" + ficheSA(19) + ";" + ficheSA(47)
            Chaine = Chaine + ";" + ficheSA(23) + ";" + ficheSA(24) + ";" + ficheSA(37)
            Chaine = Chaine + ";" + ficheSA(25) + ";" + ficheSA(26) + ";" + ficheSA(38)
            Chaine = Chaine + ";" + ficheSA(27) + ";" + ficheSA(28) + ";" + ficheSA(39)
            Chaine = Chaine + ";" + ficheSA(29) + ";" + ficheSA(30) + ";" + ficheSA(40)
            Chaine = Chaine + ";" + ficheSA(20) + ";" + ficheSA(43) + ";" + ficheSA(21)
            Chaine = Chaine + ";" + ficheSA(44) + ";" + ficheSA(42)
            Chaine = Chaine + ";" + ficheSA(41)
            Chaine = Chaine + ";" + ficheSA(48)
            SW.WriteLine(Chaine)
            ' NbLignes counts only written lines, so skipped records are excluded from the
            ' returned count.
            NbLignes = NbLignes + 1
        Next i
        ' Closes the caller's writer, so nothing more can be written to it after this function
        ' returns.
        SW.Close()

        Return NbLignes

    End Function
#End Region

    ' ---------------------------------------------------------------------------
    ' Fonction Exporter_SA_ControleActe()
    '               But : Exporter les fiches de Contrôle d'acte au format SaisieActe
    '    Retour: nombre de fiches écrites dans le fichier
    ' ---------------------------------------------------------------------------
    Private Function Exporter_SA_ControleActe(ByRef SW As System.IO.StreamWriter) As Integer

        Dim i As Integer
        Dim j As Integer
        Dim NbLignes As Integer = 0

        ' Same loop rules as Exporter_SA_ActePartage: records 1 to NbFiche, at least 50 fields
        ' each, semicolons turned into commas.
        For i = 1 To NbFiche
            ficheSA = ToutesLesFiches(i).Split(vbTab)
            For j = 0 To 49
                ficheSA(j) = ficheSA(j).Replace(";", ",")
            Next j

            ' Only code N30 is exported; any other record passes through the Select with nothing
            ' written. The line has 25 columns: the label, six triples (18), then 1, 3, 1 and 1.
            Select Case ficheSA(0)
                Case "N30"
                    Chaine = "Controle Acte"
                    Chaine = Chaine + ";" + ficheSA(1) + ";" + ficheSA(2) + ";" + ficheSA(3)
                    Chaine = Chaine + ";" + ficheSA(4) + ";" + ficheSA(5) + ";" + ficheSA(31)
                    Chaine = Chaine + ";" + ficheSA(6) + ";" + ficheSA(7) + ";" + ficheSA(32)
                    Chaine = Chaine + ";" + ficheSA(8) + ";" + ficheSA(9) + ";" + ficheSA(33)
                    Chaine = Chaine + ";" + ficheSA(10) + ";" + ficheSA(11) + ";" + ficheSA(34)
                    Chaine = Chaine + ";" + ficheSA(12) + ";" + ficheSA(13) + ";" + ficheSA(35)
                    Chaine = Chaine + ";" + ficheSA(42)
                    Chaine = Chaine + ";" + ficheSA(20) + ";" + ficheSA(43) + ";" + ficheSA(21)
                    Chaine = Chaine + ";" + ficheSA(41)
                    Chaine = Chaine + ";" + ficheSA(48)
                    SW.WriteLine(Chaine)
                    NbLignes = NbLignes + 1
            End Select
        Next i
        ' Closes the caller's writer as the other exporters do.
        SW.Close()

        Return NbLignes

    End Function

    ' ---------------------------------------------------------------------------
    ' Fonction Exporter_SA_Recensement()
    '               But : Exporter les fiches de Recensement au format SaisieActe
    '    Retour: nombre de fiches écrites dans le fichier
    ' ---------------------------------------------------------------------------
    Private Function Exporter_SA_Recensement(ByRef SW As System.IO.StreamWriter) As Integer

        Dim i As Integer
        Dim j As Integer
        Dim NbLignes As Integer = 0

        For i = 1 To NbFiche
            ficheSA = ToutesLesFiches(i).Split(vbTab)
            For j = 0 To 49
                ficheSA(j) = ficheSA(j).Replace(";", ",")
            Next j

            ' Only records coded "Re" are written. The line has 11 columns: the label, field 3,
            ' three triples, a pair and field 48; fields 1 and 2 are not exported.
            Select Case ficheSA(0)
                Case "Re"
                    Chaine = "Recensement"
                    Chaine = Chaine + ";" + ficheSA(3)
                    Chaine = Chaine + ";" + ficheSA(22) + ";" + ficheSA(23) + ";" + ficheSA(24)
                    Chaine = Chaine + ";" + ficheSA(4) + ";" + ficheSA(5) + ";" + ficheSA(31)
                    Chaine = Chaine + ";" + ficheSA(43) + ";" + ficheSA(21)
                    Chaine = Chaine + ";" + ficheSA(48)
                    SW.WriteLine(Chaine)
                    NbLignes = NbLignes + 1
            End Select
        Next i
        SW.Close()

        Return NbLignes

    End Function

    ' ---------------------------------------------------------------------------
    ' Fonction Exporter_SA_DiversNotaire()
    '               But : Exporter les fiches d'actes notariés divers au format SaisieActe
    '    Retour: nombre de fiches écrites dans le fichier
    ' ---------------------------------------------------------------------------
    Private Function Exporter_SA_DiversNotaire(ByRef SW As System.IO.StreamWriter) As Integer

        Dim i As Integer
        Dim j As Integer
        Dim NbLignes As Integer = 0

        For i = 1 To NbFiche
            ficheSA = ToutesLesFiches(i).Split(vbTab)
            For j = 0 To 49
                ficheSA(j) = ficheSA(j).Replace(";", ",")
            Next j

            ' Codes N20 to N24 each map to a label; any other code is skipped by Continue For
            ' before a line is built.
            Select Case ficheSA(0)
                Case "N20"
                    Chaine = "Vente"
                Case "N21"
                    Chaine = "Obligation"
                Case "N22"
                    Chaine = "Quittance"
                Case "N23"
                    Chaine = "Affermage"
                Case "N24"
                    Chaine = "Autre acte notarié"
                Case Else
                    Continue For
            End Select

            ' Builds 29 columns: the label, eight triples, a pair, then fields 41 and 48. This is
            ' the partage layout without the three triples taken from fields 14 to 19.
            Chaine = Chaine + ";" + ficheSA(1) + ";" + ficheSA(2) + ";" + ficheSA(3)
            Chaine = Chaine + ";" + ficheSA(4) + ";" + ficheSA(5) + ";" + ficheSA(31)
            Chaine = Chaine + ";" + ficheSA(12) + ";" + ficheSA(13) + ";" + ficheSA(32)
            Chaine = Chaine + ";" + ficheSA(23) + ";" + ficheSA(24) + ";" + ficheSA(37)
            Chaine = Chaine + ";" + ficheSA(25) + ";" + ficheSA(26) + ";" + ficheSA(38)
            Chaine = Chaine + ";" + ficheSA(27) + ";" + ficheSA(28) + ";" + ficheSA(39)
            Chaine = Chaine + ";" + ficheSA(29) + ";" + ficheSA(30) + ";" + ficheSA(40)
            Chaine = Chaine + ";" + ficheSA(20) + ";" + ficheSA(43) + ";" + ficheSA(21)
            Chaine = Chaine + ";" + ficheSA(44) + ";" + ficheSA(42)
            Chaine = Chaine + ";" + ficheSA(41)
            Chaine = Chaine + ";" + ficheSA(48)
            SW.WriteLine(Chaine)
            NbLignes = NbLignes + 1
        Next i
        SW.Close()

        Return NbLignes

    End Function

    ' ---------------------------------------------------------------------------
    ' Procédure Importer_SA()
    '               But : Importer un fichier de fiches au format SaisieActe
    '               cas : type d'acte à importer
    ' ---------------------------------------------------------------------------
    Public Sub Importer_SA(ByVal cas As Short)

        Dim SR As System.IO.StreamReader = Nothing
        Dim NomFichier As String = Nothing
        Dim Titre As String = Nothing
        Dim bErreur As Boolean = False
        Dim NbFichesImportees As Integer
        Dim NbChampsEntete As Integer
        Dim NbChamps As Integer
        Dim i As Integer

        ' The header must split into at least 13 fields, because fields 0 to 12 are indexed below
        ' without a length check.
        NbChampsEntete = 13
        DefaultExt = "txt"
        Filter = "Fichiers (*.txt)|*.txt|Tous les fichiers  (*.*)|*.*"

        ' Titre is set per cas. Cas 5 and values outside 1 to 9 have no branch and leave Titre as
        ' Nothing.
        Select Case cas
            Case 1
                Titre = "Importation au format SaisieActe des Naissances/Baptêmes"
            Case 2
                Titre = "Importation au format SaisieActe des Mariages"
            Case 3
                Titre = "Importation au format SaisieActe des Sépultures/Décès"
            Case 4
                Titre = "Importation au format SaisieActe des Actes de partage"
            Case 6
                Titre = "Importation au format SaisieActe des Contrats de mariage"
            Case 7
                Titre = "Importation au format SaisieActe des Contrôles d'actes"
            Case 8
                Titre = "Importation au format SaisieActe des Recensements"
            Case 9
                Titre = "Importation au format SaisieActe des Actes divers"
        End Select

        NomFichier = ChoisirRepertoireLecture(Titre)
        ' In VB, comparing a String with = Nothing is true for both Nothing and the empty string,
        ' so either result from the chooser cancels the import.
        If NomFichier = Nothing Then
            Chaine = "L'importation est annulée !"
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Lecture et contrôle de la ligne d'entête
        SR = New System.IO.StreamReader(NomFichier, System.Text.Encoding.UTF8)
        Chaine = SR.ReadLine
        ' An empty file gives Nothing: it is read as an empty header, refused below.
        If Chaine Is Nothing Then Chaine = ""
        sChamps = Chaine.Split(";"c)
        NbChamps = UBound(sChamps) + 1

        ' Only field 0 is checked, exactly and case-sensitively. For example, in cas 2 "Mariage"
        ' is refused while "MARIAGE" passes. A cas with no branch here, such as 5, makes no check
        ' and leaves bErreur False.
        Select Case cas
            Case 1
                If String.Compare(sChamps(0), "NAISSANCE") <> 0 Then bErreur = True
            Case 2
                If String.Compare(sChamps(0), "MARIAGE") <> 0 Then bErreur = True
            Case 3
                If String.Compare(sChamps(0), "DECES") <> 0 Then bErreur = True
            Case 4
                If String.Compare(sChamps(0), "PARTAGE") <> 0 Then bErreur = True
            Case 6
                If String.Compare(sChamps(0), "CONTRAT MARIAGE") <> 0 Then bErreur = True
            Case 7
                If String.Compare(sChamps(0), "CONTROLE ACTE") <> 0 Then bErreur = True
            Case 8
                If String.Compare(sChamps(0), "RECENSEMENT") <> 0 Then bErreur = True
            Case 9
                If String.Compare(sChamps(0), "DIVERS NOTAIRE") <> 0 Then bErreur = True
        End Select

        If bErreur Then
            Chaine = "La première ligne du fichier importé n'est pas conforme" + vbCrLf
            Chaine = Chaine + "avec le type d'acte qui a été choisi !" + vbCrLf + vbCrLf
            Chaine = Chaine + "L'importation a été annulée."
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Each early exit after the reader is opened closes it first.
            SR.Close()
            Exit Sub
        End If

        ' Clears the shared buffer so that positions not filled from the header stay empty instead
        ' of keeping earlier values.
        For i = 0 To 49
            ficheSA(i) = ""
        Next i

        ' Supprimer les caractères pas beaux de l'entête
        For i = 0 To NbChampsEntete - 1
            ' Trims spaces, dots, commas and semicolons from both ends of fields 0 to 12. Of
            ' these, only fields 1 to 11 are copied below.
            sChamps(i) = sChamps(i).Trim(" "c, "."c, ","c, ";"c)
            Call EffacerDoublesEspaces(sChamps(i))
        Next i

        ' Transformation de l'entête SaisieActe en entête SaisieActe3
        ficheSA(0) = "X"
        ' The header record is marked by code "X" in field 0. Header fields move to non-sequential
        ' positions: for example, field 3 goes to position 4 and field 4 to position 11, while
        ' field 12 is not kept.
        ficheSA(1) = sChamps(1)
        ficheSA(2) = sChamps(2)
        ficheSA(4) = sChamps(3)
        ficheSA(11) = sChamps(4)
        ficheSA(7) = sChamps(5)
        ficheSA(12) = sChamps(6)
        ficheSA(6) = sChamps(7)
        ficheSA(14) = sChamps(8)
        ficheSA(13) = sChamps(9)
        ficheSA(37) = sChamps(10)
        ficheSA(41) = sChamps(11)

        ' With no file open, a new store is started. NbFiche becomes 0, so index 0 holds the
        ' header and imported acts begin at index 1, and FicheEntete receives a separately split
        ' copy of that header.
        If Not BoolFichierOuvert Then
            NbFiche = 0
            ReDim ToutesLesFiches(NbFiche)
            ToutesLesFiches(NbFiche) = String.Join(vbTab, ficheSA)
            FicheEntete = ToutesLesFiches(NbFiche).Split(vbTab)
            My.Forms.frmEntete.btnNomFichier.Enabled = True
            Chaine = "Vous allez créer un nouveau fichier pour cette importation." + vbCrLf
            Chaine = Chaine + "A cette fin, veuillez renseigner l'entête de ce nouveau fichier."
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            AfficheFicheEntete()
            ' Cancel is disabled only for this modal showing and re-enabled afterwards, because
            ' My.Forms returns the same form instance for later uses.
            My.Forms.frmEntete.btnAnnuler.Enabled = False
            My.Forms.frmEntete.ShowDialog()
            My.Forms.frmEntete.btnAnnuler.Enabled = True
        ElseIf (FicheEntete(1) <> ficheSA(1)) Or (FicheEntete(2).ToLower <> ficheSA(2).ToLower) Then
            Chaine = "Le nom de la commune importée et/ou son numéro insee sont différents de celle" + vbCrLf
            Chaine = Chaine + "en cours d'utilisation !" + vbCrLf + vbCrLf
            Chaine = Chaine + "L'importation a été annulée."
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            SR.Close()
            Exit Sub
        End If

        My.Forms.frmNaissance.Visible = False
        My.Forms.frmMariage.Visible = False
        My.Forms.frmDeces.Visible = False
        My.Forms.frmNotaire3.Visible = False
        My.Forms.frmNotaire1.Visible = False
        My.Forms.frmNotaire2.Visible = False
        My.Forms.frmRecensement.Visible = False

        ' bImportation is True only while the per-type importer runs and is reset right after it
        ' returns.
        bImportation = True
        ' Cas 6 reuses Importer_SA_Mariage with TypeFicheEnCours 6, and cas 9 sets
        ' TypeFicheEnCours to 5. A return of -1 suppresses the success message. A cas with no
        ' branch leaves NbFichesImportees at its default of 0.
        Select Case cas
            Case 1
                TypeFicheEnCours = 1
                NbFichesImportees = Importer_SA_Naissance(SR)
                If NbFichesImportees <> -1 Then
                    Chaine = NbFichesImportees.ToString + " fiches de type 'Naissance'ont été importées avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 2
                TypeFicheEnCours = 2
                NbFichesImportees = Importer_SA_Mariage(SR)
                If NbFichesImportees <> -1 Then
                    Chaine = NbFichesImportees.ToString + " fiches de type 'Mariage' ont été importées avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 3
                TypeFicheEnCours = 3
                NbFichesImportees = Importer_SA_Deces(SR)
                If NbFichesImportees <> -1 Then
                    Chaine = NbFichesImportees.ToString + " fiches de type 'Décès' ont été importées avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 4
                TypeFicheEnCours = 4
                NbFichesImportees = Importer_SA_ActePartage(SR)
                If NbFichesImportees <> -1 Then
                    Chaine = NbFichesImportees.ToString + " fiches de type 'Acte de partage' ont été importées avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 6
                TypeFicheEnCours = 6
                NbFichesImportees = Importer_SA_Mariage(SR)
                If NbFichesImportees <> -1 Then
                    Chaine = NbFichesImportees.ToString + " fiches de type 'Contrat de mariage' ont été importées avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 7
                TypeFicheEnCours = 7
                NbFichesImportees = Importer_SA_ControleActe(SR)
                If NbFichesImportees <> -1 Then
                    Chaine = NbFichesImportees.ToString + " fiches de type 'Contrat d'acte' ont été importées avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 8
                TypeFicheEnCours = 8
                NbFichesImportees = Importer_SA_Recensement(SR)
                If NbFichesImportees <> -1 Then
                    Chaine = NbFichesImportees.ToString + " fiches de type 'Recensement' ont été importées avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 9
                TypeFicheEnCours = 5
                NbFichesImportees = Importer_SA_DiversNotaire(SR)
                If NbFichesImportees <> -1 Then
                    Chaine = NbFichesImportees.ToString + " fiches de type 'Divers notaire' ont été importées avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
        bImportation = False
        ' Importer_SA_Naissance has already closed this reader; calling Close again on a closed
        ' StreamReader has no effect.
        SR.Close()

        ' Saves the whole array, header included, unless the importer returned -1. NbFiche is now
        ' the index of the last record.
        If NbFichesImportees <> -1 Then
            EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        End If
        ' Receives NbFiche, the index of the last record, whether or not the save above ran.
        ChoixAffichageFiche(NbFiche)
        ' The first import into an empty session marks a file as open, so a later import takes the
        ' header-comparison branch instead of creating a new header.
        If Not BoolFichierOuvert Then
            BoolFichierOuvert = True
            Visibilite_Menus_Fichier_Outils(2)
        End If

    End Sub

    ' ---------------------------------------------------------------------------
    ' Fonction Importer_SA_Naissance()
    '               But : Importer un ensemble de fiches de Naissance au
    '                       format SaisieActe
    '    Retour: nombre de fiches enregistrées dans le fichier ou -1 si erreur
    ' ---------------------------------------------------------------------------
    Private Function Importer_SA_Naissance(ByVal SR As System.IO.StreamReader) As Integer

        Dim i As Integer
        Dim NbChamps As Integer = 0
        Dim sLine As String = Nothing
        Dim TypeFiche As String = Nothing
        Dim NbFicheDepart As Integer
        Dim NbChampsActe As Integer
        Dim NbImportees As Integer

        NbFicheDepart = NbFiche
        ' Each data line must split into exactly 33 fields, matching source positions 0 to 32
        ' mapped below.
        NbChampsActe = 33
        compt_bonneligne = 0
        compt_mauvaise = 0

        Do While Not SR.EndOfStream

            ' Cleared for each line so that positions not filled from this line stay empty rather
            ' than holding the previous line's values.
            For i = 0 To 49
                ficheSA(i) = ""
            Next i

            ' Lecture et découpage de la ligne
            sLine = SR.ReadLine

            ' Unlike the header, data fields are not trimmed. A blank line splits into one field
            ' and is rejected by the count check.
            sChamps = sLine.Split(";"c)
            NbChamps = UBound(sChamps) + 1

            ' Supprimer les sauts de ligne et autres caractères pas beaux
            For i = 0 To NbChamps - 1
                Call EffacerDoublesEspaces(sChamps(i))
            Next i

            TypeFiche = Nothing

            ' The label match is exact and case-sensitive. "Bapteme" gives B and "bapteme" gives b
            ' as distinct codes, while "BAPTEME" or any other label leaves TypeFiche as Nothing.
            If String.Compare(sChamps(0), "Bapteme") = 0 Then TypeFiche = "B"
            If String.Compare(sChamps(0), "bapteme") = 0 Then TypeFiche = "b"
            If String.Compare(sChamps(0), "Naissance") = 0 Then TypeFiche = "N"
            If String.Compare(sChamps(0), "Reconnaissance") = 0 Then TypeFiche = "R"
            If String.Compare(sChamps(0), "Divers Naissance") = 0 Then TypeFiche = "Z"

            ' String.Compare returns 0 when both arguments are Nothing, so this tests whether no
            ' label matched.
            If (NbChamps <> NbChampsActe) Or (String.Compare(TypeFiche, Nothing) = 0) Then
                ' compt_bonneligne has not been incremented yet, hence the +1. For example, if the
                ' first two lines were processed, the third line is reported as "3ème".
                Chaine = "La " + (compt_bonneligne + 1).ToString + "ème ligne du fichier importé n'est pas conforme" + vbCrLf
                Chaine = Chaine + "avec le type d'acte qui a été choisi !" + vbCrLf
                Chaine = Chaine + "Elle ne sera donc pas prise en compte..." + vbCrLf + vbCrLf

                If NbChamps <> NbChampsActe Then _
                    Chaine = Chaine + "Le nombre de sChamps est incorrect : " + NbChamps.ToString + " / " + NbChampsActe.ToString + vbCrLf
                If String.Compare(TypeFiche, Nothing) = 0 Then _
                    Chaine = Chaine + "Le type d'acte est incorrect." + vbCrLf
                Chaine = Chaine + vbCrLf + "La ligne concernée est :" + vbCrLf + vbCrLf
                Chaine = Chaine + sLine
                MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                compt_bonneligne = compt_bonneligne + 1
                compt_mauvaise = compt_mauvaise + 1
            Else
                ' An accepted line is appended at the new NbFiche. ReDim Preserve grows the array
                ' by one and keeps earlier records, with the header still at index 0.
                NbFiche = NbFiche + 1
                NoFicheEnCours = NbFiche
                compt_bonneligne = compt_bonneligne + 1
                ReDim Preserve ToutesLesFiches(NbFiche)

                ' Transformation ligne SaisieActe en ligne SaisieActe3
                ficheSA(0) = TypeFiche
                ' Fields 1 to 3 keep their positions and field 4 goes to 44. The rest move mostly
                ' in triples; for example, fields 5, 6 and 7 go to 4, 5 and 31.
                ficheSA(1) = sChamps(1)
                ficheSA(2) = sChamps(2)
                ficheSA(3) = sChamps(3)
                ficheSA(44) = sChamps(4)

                ficheSA(4) = sChamps(5)
                ficheSA(5) = sChamps(6)
                ficheSA(31) = sChamps(7)

                ficheSA(6) = sChamps(8)
                ficheSA(7) = sChamps(9)
                ficheSA(33) = sChamps(10)

                ficheSA(8) = sChamps(11)
                ficheSA(9) = sChamps(12)
                ficheSA(34) = sChamps(13)

                ficheSA(23) = sChamps(14)
                ficheSA(24) = sChamps(15)
                ficheSA(37) = sChamps(16)

                ficheSA(25) = sChamps(17)
                ficheSA(26) = sChamps(18)
                ficheSA(38) = sChamps(19)

                ficheSA(27) = sChamps(20)
                ficheSA(28) = sChamps(21)
                ficheSA(39) = sChamps(22)

                ficheSA(29) = sChamps(23)
                ficheSA(30) = sChamps(24)
                ficheSA(40) = sChamps(25)

                ficheSA(20) = sChamps(26)
                ficheSA(43) = sChamps(27)
                ficheSA(21) = sChamps(28)

                ficheSA(22) = sChamps(29)
                ficheSA(42) = sChamps(30)

                ficheSA(41) = sChamps(31)
                ficheSA(48) = sChamps(32)

                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, ficheSA)

                ' Fiche receives its own split copy of the stored record before the record is
                ' displayed and validated.
                Fiche = ToutesLesFiches(NoFicheEnCours).Split(vbTab)
                AfficheFicheNaissance(NoFicheEnCours)

                ' Compléter et valider la fiche
                If Not ValiderFicheNaissance(True) Then
                    ' When validation fails, the user is given the line number and must correct
                    ' the record in frmNaissance before the loop continues.
                    Chaine = "Un champ de la " + compt_bonneligne.ToString + "ème ligne du fichier importé" + vbCrLf
                    Chaine = Chaine + "n'est pas conforme avec les spécifications !" + vbCrLf + vbCrLf
                    Chaine = Chaine + "Corrigez le et validez la fiche."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' The form is hidden first because WinForms ShowDialog raises an exception on
                    ' a form that is already visible.
                    If My.Forms.frmNaissance.Visible Then My.Forms.frmNaissance.Visible = False
                    My.Forms.frmNaissance.ShowDialog()
                End If
                ' The record is stored again from Fiche, not ficheSA, so it holds Fiche's content
                ' after validation and any correction dialog. A line that failed validation still
                ' counts as imported.
                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, Fiche)
            End If
        Loop
        ' Closes the reader passed in by Importer_SA, which closes it again after this returns.
        SR.Close()

        ' Returns the number of accepted lines. For example, 10 data lines with 2 rejected give 10
        ' − 2 = 8. No path in this function returns -1.
        NbImportees = compt_bonneligne - compt_mauvaise

        Return NbImportees

    End Function

End Module
