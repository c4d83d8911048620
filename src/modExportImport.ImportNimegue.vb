' Imports semicolon-separated Nimegue text files of birth, marriage or death acts into the shared
' record array ToutesLesFiches. Importer_Nimegue picks the file and then does one of two things.
' With no file open, it prepares a new one through the header dialog. Otherwise it checks that the
' first line matches the open file's commune fields. It then hands an open StreamReader to the
' importer for the act type. Each importer reads every line, rejects lines with the wrong field
' count, signature or act letter, and maps accepted fields into ficheSA slots that are tab-joined
' into the next record slot. Each accepted record is displayed and validated, with a modal
' correction dialog on failure, and afterwards the whole array is saved.
Partial Module modExportImport

    'Procédure d'Import de fichier au format Nimegue
    Sub Importer_Nimegue(cas As Short)
        ' cas chooses both the dialog title and the importer: 1 for births/baptisms, 2 for
        ' marriages, 3 for burials/deaths. Any other value opens the chooser with no title, runs
        ' no importer and leaves resultat at 0, so the save further down still happens.
        Dim sr As IO.StreamReader = Nothing
        Dim NomFichier As String = Nothing
        Dim sTitreFenetre As String = Nothing
        ' The 50 slots are not kept, because the Split at the first-line check replaces the array
        ' with one sized by that line's own field count.
        Dim tchamps(49) As String
        ' Stays 0 unless an importer runs; -1 is the only value that suppresses the final save.
        Dim resultat As Integer

        ' DefaultExt and Filter are module-level settings assigned before ChoisirRepertoireLecture
        ' opens the file chooser.
        DefaultExt = "txt"
        Filter = "Fichiers (*.txt)|*.txt|Tous les fichiers  (*.*)|*.*"

        Select Case cas
            Case 1
                sTitreFenetre = "Importation au format Nimegue des Naissances/Baptêmes"
            Case 2
                sTitreFenetre = "Importation au format Nimegue des Mariages"
            Case 3
                sTitreFenetre = "Importation au format Nimegue des Sépultures/Décès"
        End Select

        NomFichier = ChoisirRepertoireLecture(sTitreFenetre)

        ' In Visual Basic a string compared with = Nothing is also equal when empty, so both a
        ' cancelled chooser and an empty path end the import here, before any file is opened.
        If NomFichier = Nothing Then
            Chaine = "L'importation est annulée !"
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The reader is opened before the Try, so the Finally below can always close it. This
        ' constructor decodes with Encoding.Default unless the file starts with a byte order mark.
        sr = New IO.StreamReader(NomFichier, System.Text.Encoding.Default)
        Try

        ' ****** Gestion de la création d'un nouveau fichier pour l'insertion des nouvelles fiches
        If BoolFichierOuvert = False Then
            ' With no file open, the record store restarts with a single slot 0; the importers
            ' increment NbFiche before writing, so imported records occupy indexes 1 upward.
            NbFiche = 0
            ReDim ToutesLesFiches(NbFiche)

            ' The header form is reset to a blank new-file state: the file name button is enabled,
            ' the commune is typed in a text box instead of chosen in the combo, and the first
            ' entry is selected in both combos.
            frmEntete.btnNomFichier.Enabled = True
            Chaine = "Vous allez créer un nouveau fichier pour cette importation." & vbNewLine
            Chaine = Chaine & "A cette fin, veuillez renseigner l'entête de ce nouveau fichier."
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)

            frmEntete.txtEInsee.Text = ""
            frmEntete.txtCommune.Text = ""
            frmEntete.txtECoteDocument.Text = ""
            frmEntete.txtEAuteurSaisie.Text = ""
            frmEntete.btnNomFichier.Text = ""
            frmEntete.txtEAuteurDechiff.Text = ""
            frmEntete.txtEAuteurNumerisation.Text = ""
            frmEntete.txtEMailSaisie.Text = ""
            frmEntete.txtEMailNumerisation.Text = ""
            frmEntete.txtEPenseBete.Text = ""
            frmEntete.txtENoteGenerale.Text = ""
            frmEntete.txtCommune.Visible = True
            frmEntete.cmbCommune.Visible = False
            frmEntete.txtEInsee.Enabled = True

            frmEntete.cmbDepartement.SelectedIndex = 0
            frmEntete.cmbTypeDocument.SelectedIndex = 0

            ' Le bouton Annuler de la fenêtre entête est désactivé : dans le cas de l'importation de fiches
            ' nous avons besoin d'un fichier existant pour pouvoir importer des fiches, ce qui ne sera pas
            ' le cas ici puisque nous n'avons pas encore saisi de fiches et donc pas encore sauvegardé
            ' le nom du fichier.
            frmEntete.btnAnnuler.Enabled = False
            ' ShowDialog blocks until the header form closes; Annuler is re-enabled straight after
            ' so later uses of the same form still offer it.
            frmEntete.ShowDialog()
            frmEntete.btnAnnuler.Enabled = True

            ' *****=================================================================================================
        Else
            'Sauvegarde des premières données du fichier à importer dans une table temporaire.
            Chaine = sr.ReadLine()
            ' An empty file leaves the Sub here; the Finally still closes the reader, and no save
            ' happens because the code after End Try is skipped.
            If Chaine Is Nothing Then Exit Sub
            ' Only fields 1 and 2 of the first line are compared below, so that line is expected
            ' to hold at least three semicolon-separated fields.
            tchamps = Chaine.Split(";")

            ' *****=================================================================================================
            ' Ici nous avons un fichier existant d'ouvert : si la commune ou son numéro insee
            ' diffèrent de ceux du fichier chargé, on ABANDONNE l'importation.
            ' *****=================================================================================================
            If FicheEntete(1) <> tchamps(1) Or FicheEntete(2) <> tchamps(2) Then
                Chaine = "La commune importée et/ou son numéro insee sont différents de celle" & vbNewLine
                Chaine = Chaine & "en cours d'utilisation !" & vbNewLine & vbNewLine
                Chaine = Chaine & "L'importation a été annulée."
                MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' On this Exit Sub the Finally closes the reader a second time; closing an already
                ' closed StreamReader has no further effect.
                sr.Close()
                Exit Sub
            End If
            ' Reading the first line moved past it, but that line is itself a record to import, so
            ' the file is reopened to let the importer start from the beginning.
            sr.Close()
            ' on se replace en début de fichier car les premières lignes ont été lues.
            sr = New IO.StreamReader(NomFichier, System.Text.Encoding.Default)
        End If

        ' The entry forms are hidden first because the importers may call ShowDialog on them, and
        ' Windows Forms refuses to show an already visible form modally.
        frmNaissance.Visible = False
        frmMariage.Visible = False
        frmDeces.Visible = False

        frmNotaire3.Visible = False
        frmNotaire1.Visible = False
        frmNotaire2.Visible = False
        frmRecensement.Visible = False

        ' bImportation stays True for the whole dispatch and is reset in the Finally even if an
        ' importer throws.
        bImportation = True

        Select Case cas
            Case 1
                TypeFicheEnCours = TypeFiche.NAISSANCE
                resultat = Importer_Nimegue_Naissance(sr)
                ' The births and marriages importers return the count of accepted lines, and that
                ' count is what the message reports.
                If resultat <> -1 Then
                    Chaine = resultat.ToString & " fiches de type 'Naissance'ont été importées avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 2
                TypeFicheEnCours = TypeFiche.MARIAGE
                resultat = Importer_Nimegue_Mariage(sr)
                If resultat <> -1 Then
                    Chaine = resultat.ToString & " fiches de type 'Mariage' ont été importées avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 3
                TypeFicheEnCours = TypeFiche.DECES
                resultat = Importer_Nimegue_Deces(sr)
                If resultat <> -1 Then
                    Chaine = resultat.ToString & " fiches de type 'Décès' ont été importées avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select

        Finally
            bImportation = False
            ' Closing here covers every exit from the Try, including the early Exit Sub statements
            ' above.
            sr.Close()
        End Try

        '   On affiche la fiche suivante 
        ChoixAffichageFiche(NbFiche)

        ' Si nous avons fini d'importer les fiches du fichier, on sauvegarde le tout.
        If resultat <> -1 Then
            ' All records in the store up to NbFiche are written to the file named by
            ' NomFichierUtilise.
            EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        End If

        '   On initialise la gestion des Menus Fichier / Export
        If BoolFichierOuvert = False Then
            ' After a first import into a new file, the module treats that file as open, so a
            ' later import goes through the commune check instead of the header dialog.
            BoolFichierOuvert = True
            Visibilite_Menus_Fichier_Outils(2)
        End If

    End Sub

    'Importation fichier Nimegue Naissance.
    Private Function Importer_Nimegue_Naissance(ByVal SR As IO.StreamReader) As Integer
        ' Reads every remaining line of SR as a births record and returns how many were accepted,
        ' working through module-level sChamps, ficheSA, Fiche, NbFiche and NoFicheEnCours. A
        ' valid line has 30 fields, with NIMEGUEV3 in field 0 and N in field 5.
        Dim nbre_champs_theorique As Integer = 30 'nombre de champs théoriques dans le fichier importé à charger.
        Dim nbre_champs_reel As Integer = 0
        Dim bChampVideOuRempli As Boolean
        Dim lignetexte As String = Nothing
        Const sgpérateur As String = ";"
        Dim NoPremiereFiche As Integer
        Dim DateM() As String

        NoPremiereFiche = NbFiche
        ' compt_bonneligne counts every line read, accepted or not, and doubles as the line number
        ' in messages; compt_mauvaise counts rejected lines only. Example: 10 lines with 2
        ' rejected give 10 - 2 = 8 as the result.
        compt_bonneligne = 0
        compt_mauvaise = 0

        'Importe jusqu'à la fin de fichier les fiches.
        Do Until SR.EndOfStream
            'Efface le contenu du tableau qui contiendra la ligne/fiche en cours.
            For i = 0 To 49
                ' Slots 0 to 49 are cleared for each line so nothing from the previous record
                ' remains in slots this mapping does not set.
                ficheSA(i) = ""
            Next

            'Lecture de la ligne courante et découpage en champs.
            lignetexte = SR.ReadLine()

            ' A line ending with a separator splits into one element per field plus a final empty
            ' element.
            sChamps = lignetexte.Split(sgpérateur)
            nbre_champs_reel = UBound(sChamps) + 1

            ' Ajustement à 30 si nbre_champs_reel = 31 (cas d'un fichier avec un séparateur à la fin).
            If nbre_champs_reel = nbre_champs_theorique + 1 Then
                nbre_champs_reel = nbre_champs_theorique
            End If

            For i = 0 To nbre_champs_reel - 1
                ' Each counted field goes through EffacerDoublesEspaces; the trailing empty
                ' element dropped above does not.
                EffacerDoublesEspaces(sChamps(i))
            Next

            ' OrElse stops at the first failing test, so with a wrong field count sChamps(5) is
            ' not read, even when the line has fewer than six fields.
            If nbre_champs_reel <> nbre_champs_theorique OrElse String.Compare(sChamps(0), "NIMEGUEV3") <> 0 _
                OrElse String.Compare(sChamps(5), "N") <> 0 Then
                Chaine = "La " & (compt_bonneligne + 1).ToString & "ème ligne du fichier importé n'est pas conforme" & vbNewLine
                Chaine = Chaine & "avec le type d'acte qui a été choisi !" & vbNewLine
                Chaine = Chaine & "Elle ne sera donc pas prise en compte..." + vbNewLine + vbNewLine
                If nbre_champs_reel <> nbre_champs_theorique Then
                    Chaine = Chaine + "Le nombre de sChamps est incorrect : " & nbre_champs_reel.ToString & " / " & nbre_champs_theorique.ToString & vbNewLine
                End If
                If String.Compare(sChamps(0), "NIMEGUEV3") <> 0 Then
                    Chaine = Chaine + "La signature 'NIMEGUEV3' est absente." + vbNewLine
                End If
                ' The message parts are built independently of the short-circuit above, so UBound
                ' guards index 5 here. sChamps(0) needs no guard because Split always returns at
                ' least one element.
                If UBound(sChamps) >= 5 AndAlso String.Compare(sChamps(5), "N") <> 0 Then
                    Chaine = Chaine + "Le type d'acte est incompatible avec celui choisi." + vbNewLine
                End If
                Chaine = Chaine + vbNewLine + "La ligne concernée est :" + vbNewLine + vbNewLine
                Chaine = Chaine + lignetexte
                MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A rejected line still advances compt_bonneligne, keeping the line numbers in
                ' later messages aligned with the file.
                compt_bonneligne = compt_bonneligne + 1
                compt_mauvaise = compt_mauvaise + 1
            Else
                'Incrémente le compteur et redimensionne le tableau des fiches
                NbFiche = NbFiche + 1
                NoFicheEnCours = NbFiche
                compt_bonneligne = compt_bonneligne + 1
                ReDim Preserve ToutesLesFiches(NbFiche)

                'Prépare le tableau des champs pour traiter les cases restant vides
                For j = 0 To nbre_champs_theorique - 1
                    ' A field made only of spaces becomes empty, so later tests against "" treat
                    ' it as absent; for example '   ' becomes ''. Fields with any other character
                    ' are left unchanged.
                    If sChamps(j).Length <> 0 Then
                        bChampVideOuRempli = False
                        For i = 0 To sChamps(j).Length - 1
                            If CStr(sChamps(j).Chars(i)) <> " " Then
                                bChampVideOuRempli = True
                            End If
                        Next
                        If bChampVideOuRempli = False Then
                            sChamps(j) = ""
                        End If
                    End If
                Next

                ' *****=================================================================================================
                ' *****++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' *****++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Récupération des champs du fichier importé et alimentation du tableau fiche standard
                ' *****=================================================================================================
                ficheSA(0) = "N"
                ' The date field splits on '/' into three parts stored in slots 1, 2 and 3. Parts
                ' written as '??' or '????' get fixed placeholder values; for example '??/03/1750'
                ' becomes 01, 03, 1750.
                If sChamps(6) <> "" Then
                    DateM = sChamps(6).Split("/")
                    ficheSA(1) = DateM(0)
                    ficheSA(2) = DateM(1)
                    ficheSA(3) = DateM(2)
                    If ficheSA(1) = "??" Then
                        ficheSA(1) = "01"
                    End If
                    If ficheSA(2) = "??" Then
                        ficheSA(2) = "01"
                    End If
                    If ficheSA(3) = "????" Then
                        ficheSA(3) = "2012"
                    End If
                End If
                ' When field 7 is filled it overwrites slots 1 to 3 set from field 6, with its own
                ' placeholders: a '????' middle part becomes VEND and a '??' last part becomes 02.
                If sChamps(7) <> "" Then
                    DateM = sChamps(7).Split("/")
                    ficheSA(1) = DateM(0)
                    ficheSA(2) = DateM(1)
                    ficheSA(3) = DateM(2)
                    If ficheSA(1) = "??" Then
                        ficheSA(1) = "01"
                    End If
                    If ficheSA(2) = "????" Then
                        ficheSA(2) = "VEND"
                    End If
                    If ficheSA(3) = "??" Then
                        ficheSA(3) = "02"
                    End If
                End If
                ' Field 8 lands in slot 21 and is also quoted in the note in slot 41. Some
                ' adjacent source fields go to slots in reversed order, such as 10 into 5 and 11
                ' into 4.
                ficheSA(21) = sChamps(8)
                ficheSA(5) = sChamps(10)
                ficheSA(4) = sChamps(11)
                ficheSA(31) = sChamps(12)
                ficheSA(7) = sChamps(14)
                ficheSA(6) = sChamps(15)
                ' Two source fields merge into one slot: the first, then 'Profession : ' and the
                ' second when present. The result is trimmed of spaces, dots, commas and
                ' semicolons at both ends. Example: 'X' and 'Y' give 'X. Profession : Y'; empty
                ' and 'Y' give 'Profession : Y'; both empty give ''.
                ficheSA(33) = sChamps(16) + ". "
                If sChamps(17) <> "" Then
                    ficheSA(33) = ficheSA(33) + "Profession : " + sChamps(17) + ". "
                End If
                ficheSA(33) = ficheSA(33).Trim(" "c, "."c, ","c, ";"c)
                ficheSA(9) = sChamps(18)
                ficheSA(8) = sChamps(19)
                ' Same merge as slot 33, applied to fields 20 and 21 for slot 34.
                ficheSA(34) = sChamps(20) + ". "
                If sChamps(21) <> "" Then
                    ficheSA(34) = ficheSA(34) + "Profession : " + sChamps(21) + ". "
                End If
                ficheSA(34) = ficheSA(34).Trim(" "c, "."c, ","c, ";"c)
                ficheSA(24) = sChamps(22)
                ficheSA(23) = sChamps(23)
                ficheSA(37) = sChamps(24)
                ficheSA(26) = sChamps(25)
                ficheSA(25) = sChamps(26)
                ficheSA(38) = sChamps(27)	'Témoin
                ' Slot 41 collects source fields 8, 9, 29 and 28 as a labelled note. When field 13
                ' is empty, the trim below removes the trailing ', '.
                ficheSA(41) = "Importation Nimègue, Côte='" + sChamps(8) + "', Libre='" + sChamps(9) + "', N° Enregistrement='" + sChamps(29) + "', Commentaire Général='" + sChamps(28) + "', "
                If sChamps(13) <> "" Then
                    ficheSA(41) = ficheSA(41) + "Commentaire nouveau né='" + sChamps(13) + "'"
                End If
                ficheSA(41) = ficheSA(41).Trim(" "c, "."c, ","c, ";"c)
                ' Slot 48 is set to the text False for every imported record.
                ficheSA(48) = "False"

                ' The record is stored tab-joined, then re-split into the module-level Fiche array
                ' before display and validation.
                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, ficheSA)
                Fiche = ToutesLesFiches(NoFicheEnCours).Split(vbTab)

                AfficheFicheNaissance(NoFicheEnCours)

                ' When validation fails, the user is told which line is wrong, and frmNaissance is
                ' reopened modally so the record can be corrected before moving to the next line.
                If Not ValiderFicheNaissance(True) Then
                    Chaine = "Un champ de la " + compt_bonneligne.ToString() + "ème ligne du fichier importé" & vbNewLine
                    Chaine = Chaine & "n'est pas conforme avec les spécifications !" & vbNewLine & vbNewLine & "Corrigez le et validez la fiche."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Hidden first because ShowDialog cannot be called on a form that is already
                    ' visible.
                    If frmNaissance.Visible Then
                        frmNaissance.Visible = False
                    End If
                    frmNaissance.ShowDialog()
                End If

                ' The slot is rebuilt from Fiche after display, validation and any correction
                ' dialog, so the stored record is whatever Fiche holds at this point rather than
                ' the raw mapping.
                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, Fiche)

            End If
        Loop
        ' Equals the number of accepted lines, since rejected lines are counted in both counters.
        Importer_Nimegue_Naissance = compt_bonneligne - compt_mauvaise
    End Function

    ''' <summary>
    ''' Follows the same line checks, counters and storage steps as the births importer. It expects
    ''' 60-field lines with act letter M and maps fields 8 to 59 into a wider set of slots.
    ''' </summary>
    Private Function Importer_Nimegue_Mariage(ByVal SR As IO.StreamReader) As Integer
        Dim nbre_champs_theorique As Integer = 60 'nombre de champs théoriques dans le fichier importé à charger.
        Dim nbre_champs_reel As Integer = 0
        Dim bChampVideOuRempli As Boolean
        Dim lignetexte As String = Nothing
        Const sgpérateur As String = ";"
        Dim NoPremiereFiche As Integer
        Dim DateM() As String
        NoPremiereFiche = NbFiche
        compt_bonneligne = 0
        compt_mauvaise = 0
        'Importe jusqu'à la fin de fichier les fiches.
        Do Until SR.EndOfStream
            'Efface le contenu du tableau qui contiendra la ligne/fiche en cours.
            For i = 0 To 49
                ficheSA(i) = ""
            Next
            'Lecture de la ligne courante et découpage en champs.
            lignetexte = SR.ReadLine()
            sChamps = lignetexte.Split(sgpérateur)
            nbre_champs_reel = UBound(sChamps) + 1
            ' Ajustement à 60 si nbre_champs_reel = 61 (cas d'un fichier avec un séparateur à la fin).
            If nbre_champs_reel = nbre_champs_theorique + 1 Then
                nbre_champs_reel = nbre_champs_theorique
            End If

            For i = 0 To nbre_champs_reel - 1
                EffacerDoublesEspaces(sChamps(i))
            Next

            ' Identical to the births check except that field 5 must be M.
            If nbre_champs_reel <> nbre_champs_theorique OrElse String.Compare(sChamps(0), "NIMEGUEV3") <> 0 _
                OrElse String.Compare(sChamps(5), "M") <> 0 Then
                Chaine = "La " & (compt_bonneligne + 1).ToString & "ème ligne du fichier importé n'est pas conforme" & vbNewLine
                Chaine = Chaine & "avec le type d'acte qui a été choisi !" & vbNewLine
                Chaine = Chaine & "Elle ne sera donc pas prise en compte..." + vbNewLine + vbNewLine
                If nbre_champs_reel <> nbre_champs_theorique Then
                    Chaine = Chaine + "Le nombre de sChamps est incorrect : " & nbre_champs_reel.ToString & " / " & nbre_champs_theorique.ToString & vbNewLine
                End If
                If String.Compare(sChamps(0), "NIMEGUEV3") <> 0 Then
                    Chaine = Chaine + "La signature 'NIMEGUEV3' est absente." + vbNewLine
                End If
                If UBound(sChamps) >= 5 AndAlso String.Compare(sChamps(5), "M") <> 0 Then
                    Chaine = Chaine + "Le type d'acte est incompatible avec celui choisi." + vbNewLine
                End If
                Chaine = Chaine + vbNewLine + "La ligne concernée est :" + vbNewLine + vbNewLine
                Chaine = Chaine + lignetexte
                MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                compt_bonneligne = compt_bonneligne + 1
                compt_mauvaise = compt_mauvaise + 1
            Else
                'Incrémente le compteur et redimensionne le tableau des fiches
                NbFiche = NbFiche + 1
                NoFicheEnCours = NbFiche
                compt_bonneligne = compt_bonneligne + 1
                ReDim Preserve ToutesLesFiches(NbFiche)
                'Prépare le tableau des champs pour traiter les cases restant vides

                For j = 0 To nbre_champs_theorique - 1

                    If sChamps(j).Length <> 0 Then
                        bChampVideOuRempli = False
                        For i = 0 To sChamps(j).Length - 1

                            If CStr(sChamps(j).Chars(i)) <> " " Then
                                bChampVideOuRempli = True
                            End If
                        Next
                        If bChampVideOuRempli = False Then
                            sChamps(j) = ""
                        End If
                    End If
                Next
                ' *****=================================================================================================
                ' *****++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' *****++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Récupération des champs du fichier importé et alimentation du tableau fiche standard
                ' *****=================================================================================================

                ficheSA(0) = "M"
                ' Date handling matches the births importer, including the overwrite of slots 1 to
                ' 3 when field 7 is filled.
                If sChamps(6) <> "" Then
                    DateM = sChamps(6).Split("/")
                    ficheSA(1) = DateM(0)
                    ficheSA(2) = DateM(1)
                    ficheSA(3) = DateM(2)
                    If ficheSA(1) = "??" Then
                        ficheSA(1) = "01"
                    End If
                    If ficheSA(2) = "??" Then
                        ficheSA(2) = "01"
                    End If
                    If ficheSA(3) = "????" Then
                        ficheSA(3) = "2012"
                    End If
                End If
                If sChamps(7) <> "" Then
                    DateM = sChamps(7).Split("/")
                    ficheSA(1) = DateM(0)
                    ficheSA(2) = DateM(1)
                    ficheSA(3) = DateM(2)
                    If ficheSA(1) = "??" Then
                        ficheSA(1) = "01"
                    End If
                    If ficheSA(2) = "????" Then
                        ficheSA(2) = "VEND"
                    End If
                    If ficheSA(3) = "??" Then
                        ficheSA(3) = "02"
                    End If
                End If
                ficheSA(21) = sChamps(8)
                ficheSA(5) = sChamps(10)
                ficheSA(4) = sChamps(11)
                ' Slot 31 starts from field 15, then appends labelled fields 12, 13, 14 and 16
                ' that are not empty, before the trim. Example: 'X' with only origin 'Y' gives 'X.
                ' Lieu origine : Y'.
                ficheSA(31) = sChamps(15) + ". "
                If sChamps(12) <> "" Then
                    ficheSA(31) = ficheSA(31) + "Lieu origine : " + sChamps(12) + ". "
                End If
                If sChamps(13) <> "" Then
                    ficheSA(31) = ficheSA(31) + "Date naissance : " + sChamps(13) + ". "
                End If
                If sChamps(14) <> "" Then
                    ficheSA(31) = ficheSA(31) + "Age : " + sChamps(14) + ". "
                End If
                If sChamps(16) <> "" Then
                    ficheSA(31) = ficheSA(31) + "Profession : " + sChamps(16) + ". "
                End If
                ficheSA(31) = ficheSA(31).Trim(" "c, "."c, ","c, ";"c)
                ficheSA(11) = sChamps(17)
                ficheSA(10) = sChamps(18)
                ficheSA(46) = sChamps(19)
                ficheSA(7) = sChamps(20)
                ficheSA(6) = sChamps(21)
                ficheSA(33) = sChamps(22) + ". "
                If sChamps(23) <> "" Then
                    ficheSA(33) = ficheSA(33) + "Profession : " + sChamps(23) + ". "
                End If
                ficheSA(33) = ficheSA(33).Trim(" "c, "."c, ","c, ";"c)
                ficheSA(9) = sChamps(24)
                ficheSA(8) = sChamps(25)
                ficheSA(34) = sChamps(26) + ". "
                If sChamps(27) <> "" Then
                    ficheSA(34) = ficheSA(34) + "Profession : " + sChamps(27) + ". "
                End If
                ficheSA(34) = ficheSA(34).Trim(" "c, "."c, ","c, ";"c)
                ficheSA(13) = sChamps(28)
                ficheSA(12) = sChamps(29)
                ' Slot 32 is built the same way from field 33, then labelled fields 30, 31, 32 and
                ' 34.
                ficheSA(32) = sChamps(33) + ". "
                If sChamps(30) <> "" Then
                    ficheSA(32) = ficheSA(32) + "Lieu origine : " + sChamps(30) + ". "
                End If
                If sChamps(31) <> "" Then
                    ficheSA(32) = ficheSA(32) + "Date naissance : " + sChamps(31) + ". "
                End If
                If sChamps(32) <> "" Then
                    ficheSA(32) = ficheSA(32) + "Age : " + sChamps(32) + ". "
                End If
                If sChamps(34) <> "" Then
                    ficheSA(32) = ficheSA(32) + "Profession : " + sChamps(34) + ". "
                End If
                ficheSA(32) = ficheSA(32).Trim(" "c, "."c, ","c, ";"c)
                ficheSA(19) = sChamps(35)
                ficheSA(18) = sChamps(36)
                ficheSA(47) = sChamps(37)
                ficheSA(15) = sChamps(38)
                ficheSA(14) = sChamps(39)
                ' Fields 40/41 and 44/45 are merged into slots 35 and 36 with the same 'Profession
                ' : ' pattern as slot 33.
                ficheSA(35) = sChamps(40) + ". "
                If sChamps(41) <> "" Then
                    ficheSA(35) = ficheSA(35) + "Profession : " + sChamps(41) + ". "
                End If
                ficheSA(35) = ficheSA(35).Trim(" "c, "."c, ","c, ";"c)
                ficheSA(17) = sChamps(42)
                ficheSA(16) = sChamps(43)
                ficheSA(36) = sChamps(44) + ". "
                If sChamps(45) <> "" Then
                    ficheSA(36) = ficheSA(36) + "Profession : " + sChamps(45) + ". "
                End If
                ficheSA(36) = ficheSA(36).Trim(" "c, "."c, ","c, ";"c)
                ficheSA(24) = sChamps(46)
                ficheSA(23) = sChamps(47)
                ficheSA(37) = sChamps(48)
                ficheSA(26) = sChamps(49)
                ficheSA(25) = sChamps(50)
                ficheSA(38) = sChamps(51)	'Témoin
                ficheSA(28) = sChamps(52)	'Sa2
                ficheSA(27) = sChamps(53)
                ficheSA(39) = sChamps(54)	'Témoin
                ficheSA(30) = sChamps(55)	'Sa4
                ficheSA(29) = sChamps(56)
                ficheSA(40) = sChamps(57)	'Témoin
                ' Unlike the births note, this one is built without a trailing ', ' and is not
                ' trimmed.
                ficheSA(41) = "Importation Nimègue, Côte='" + sChamps(8) + "', Libre='" + sChamps(9) + "', N° Enregistrement='" + sChamps(59) + "', Commentaire Général='" + sChamps(58) + "'"
                ficheSA(48) = "False"

                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, ficheSA)
                Fiche = ToutesLesFiches(NoFicheEnCours).Split(vbTab)

                AfficheFicheMariage(NoFicheEnCours)
                If Not ValiderFicheMariage(True) Then
                    Chaine = "Un champ de la " + compt_bonneligne.ToString() + "ème ligne du fichier importé" & vbNewLine
                    Chaine = Chaine & "n'est pas conforme avec les spécifications !" & vbNewLine & vbNewLine & "Corrigez le et validez la fiche."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    If frmMariage.Visible Then
                        frmMariage.Visible = False
                    End If
                    ' The births importer opens its correction dialog without setting this flag.
                    bFenetreModale = True
                    frmMariage.ShowDialog()
                End If

                ' As in the births importer, the stored record is rebuilt from Fiche after any
                ' correction.
                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, Fiche)
            End If
        Loop
        ' Equals the number of accepted lines, since rejected lines are counted in both counters.
        Importer_Nimegue_Mariage = compt_bonneligne - compt_mauvaise

    End Function

End Module
