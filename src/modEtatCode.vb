' Writes the records to a user-chosen report file in RTF or plain text, in file order or sorted by
' a date or name key. TraitementEtat splits each tab-separated entry of ToutesLesFiches and builds
' sort keys in Zone beside each record's number in rngrecensement. TriCroissant then sorts both
' arrays in step. A second pass walks the sorted numbers and hands each record, by its type code
' in field 0, to one of six Etat formatters. Each formatter fills LigneChaine from index 0 and
' returns the count, which the caller writes before the next call. All routines reuse the shared
' Chaine string as scratch.
Imports System.IO

Module modEtatCode



    'Traitement de génération d'un état au format RTF
    Sub TraitementEtat(ByVal noetat As Integer, ByVal brtf As Boolean, ByVal bformatcourt As Boolean)
        'noetat  - description du type de l'état
        'brtf            - True - génere un ficher au format RTF
        '                  False - génère un fichier au format texte
        'bformatcourt    - True - format d'état avec pere et mère tronqué
        '                - False - format d'état avec pere et mère complet
        Dim JourSemaine As Short
        ' MoisCalendrier, AnneeGreg and JourSemaine (declared just above) are filled from record
        ' fields when field 3 is 20 or more. JourSemaine takes field 3, MoisCalendrier field 1 and
        ' AnneeGreg field 2. The sort keys combine them as field 3, field 2, field 1, which are
        ' the fields the Etat functions print as year, month and day.
        Dim MoisCalendrier As Short
        Dim AnneeGreg As Short
        ' One counter per output group: CompteurN for records passed to EtatNaissance, CompteurM
        ' for EtatMariage, CompteurD for EtatDeces, CompteurNP for N1x and N2x records, CompteurND
        ' for N30 and CompteurR for census records. Each is raised only when its record is
        ' actually written for the requested report. Their sum becomes the closing 'références'
        ' total when no census record was written.
        Dim CompteurN As Integer
        Dim CompteurM As Integer
        Dim CompteurD As Integer
        Dim CompteurNP As Integer
        Dim CompteurND As Integer
        Dim CompteurR As Integer
        Dim CompteurX As Integer
        Dim Compteur As Integer
        ' Parallel to Zone: entry i - 1 holds the 1-based position i of a record in
        ' ToutesLesFiches. TriCroissant swaps it together with Zone, so after sorting,
        ' rngrecensement(j) names the record whose key ranks j-th.
        Dim rngrecensement() As Integer
        Dim NbLigne As Integer
        Dim i As Integer
        Dim k As Integer
        ' Holds first the file name proposed to the dialog, then the full path the user picked;
        ' the error and success messages also show it.
        Dim nom_bnp_etat_save As String = ""
        'SaveFileDialog : Utilisation pour la sauvegarde des états
        Dim varSaveFileDialog As New Windows.Forms.SaveFileDialog
        'Si l'utilisateur utilise la version d'éval pas de traitement
        If iniValidationSA3 = False Then
            MessageBox.Show("La version d'évaluation de SaisieActe3 ne permet pas cette fonction.", _
                "Version d'évaluation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Sort keys, one per record, at the same index as rngrecensement. Only report codes 21 to
        ' 25 and 31 to 36 build keys; for every other code the entries stay Nothing.
        Dim Zone() As String
        Dim fich_etat As String = ""
        Dim fichier_etat As StreamWriter = Nothing
        Dim finichaine As String
        ' Set to True on the first record whose type code is 'Re' and never cleared, not even
        ' between the two loops. From that record on, the first loop skips date handling. The
        ' second loop skips it for every record as soon as any census record exists anywhere in
        ' the list.
        Dim paramcr As Boolean = False
        Dim fin As String
        Dim filtrefiche As String
        ' Census grouping state for the second loop. entete, filtrefiche and cle3 hold fields 22,
        ' 23 and 24 of the current census record; cle, corps and cle2 hold the same fields of the
        ' previous census record written.
        Dim cle, entete, corps, cle2, cle3 As String
        ' iCountetat counts every census record written and decides which closing totals appear.
        ' iCountRecens counts those written since the last change of field 22 and is reset after
        ' each subtotal.
        Dim iCountetat As Integer
        Dim iCountRecens As Integer

        'Initialise les compteurs
        CompteurN = 0
        CompteurM = 0
        CompteurD = 0
        CompteurNP = 0
        CompteurND = 0
        CompteurR = 0

        iCountetat = 0
        iCountRecens = 0

        filtrefiche = ""
        cle = ""
        entete = ""
        corps = ""
        cle2 = ""
        cle3 = ""
        'Recupère le nombre de fiches à traiter suivant le type de tableau visible.
        Compteur = NbFiche
        If TypeFicheEnCours < 0 Then
            'Gestion si le tableau actif est celui des notaires.
            'Dans ce cas, la dernière fiche contient des données concernant
            'une entete de négociant. Elle doit être ignorée.
            Compteur = NbFiche - 1
        End If

        ' ReDim takes the upper bound, so both arrays get exactly Compteur elements, indexed 0 to
        ' Compteur - 1. With Compteur = 0 they are empty: both loops do nothing, TriCroissant sees
        ' an upper bound of -1 and returns at once, and the report holds only its header and '
        ' Soit 0 références.'
        ReDim rngrecensement(Compteur - 1)
        ReDim Zone(Compteur - 1)

        'Détermine le nom proposé du fichier état.
        'en fonction du type d'état demandé.
        Select Case noetat
            Case 11
                nom_bnp_etat_save = "etat_brut.rtf"
            Case 21
                nom_bnp_etat_save = "etat_chrono_naissance.rtf"
            Case 22
                nom_bnp_etat_save = "etat_chrono_mariage.rtf"
            Case 23
                nom_bnp_etat_save = "etat_chrono_deces.rtf"
            Case 24
                nom_bnp_etat_save = "etat_chrono_notaire.rtf"
            Case 25
                nom_bnp_etat_save = "etat_chrono_controleacte.rtf"
            Case 26
                nom_bnp_etat_save = "recensement.rtf"
            Case 31
                nom_bnp_etat_save = "etat_alpha_naissance.rtf"
            Case 32
                nom_bnp_etat_save = "etat_alpha_mariage_h.rtf"
            Case 33
                nom_bnp_etat_save = "etat_alpha_mariage_f.rtf"
            Case 34
                nom_bnp_etat_save = "etat_alpha_deces.rtf"
            Case 35
                nom_bnp_etat_save = "etat_alpha_notaire.rtf"
            Case 36
                nom_bnp_etat_save = "etat_alpha_controleacte.rtf"
            Case 27
            Case 28
            Case 29
            Case 30
        End Select

        Chaine = "Vous allez maintenant choisir le nom du fichier " + ControlChars.NewLine _
        + "contenant l'état demandé."
        MessageBox.Show(Chaine, "Création d'un état", MessageBoxButtons.OK, MessageBoxIcon.Information)

        'Lancement de la boite de sauvegarde de fichier
        varSaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' This assignment replaces the one just above, so the dialog opens in sDirSaisieacte.
        varSaveFileDialog.InitialDirectory = sDirSaisieacte
        varSaveFileDialog.FileName = nom_bnp_etat_save
        varSaveFileDialog.Title = "Choisissez un dossier et donner un nom au fichier état..."
        varSaveFileDialog.DefaultExt = "rtf"
        ' Only *.rtf is offered and rtf is the default extension, whichever value brtf has.
        varSaveFileDialog.Filter = "Fichiers  (*.rtf)|*.rtf"
        varSaveFileDialog.FilterIndex = 1

        'OK a été cliqué => traitement du fichier
        'Sinon on sort de la sub
        If varSaveFileDialog.ShowDialog() = DialogResult.OK Then
            'Affectation du nom de fichier
            nom_bnp_etat_save = varSaveFileDialog.FileName

            ' Code page 1252 is the Windows ANSI code page, which matches the \ansi declaration
            ' written below, so accented letters go out as single bytes of that code page (under
            ' Mono, Encoding.Default is UTF-8 with a mark that hides the RTF header). The
            ' False argument overwrites an existing file. If opening fails, nothing is written and
            ' the routine leaves without creating the report.
            Try
                ' Double-cliquer sur "StreamWriter" pour afficher l'aide.
                fichier_etat = New StreamWriter(nom_bnp_etat_save, False, System.Text.Encoding.GetEncoding(1252))
            Catch ex As Exception
                ' Une erreur s'est produite à l'ouverture
                ' du fichier.
                Chaine = "SaisieActe ne peut pas accéder au fichier" + ControlChars.NewLine + _
                "'" + nom_bnp_etat_save + "'." + ControlChars.NewLine
                Chaine = Chaine + "Il est probablement en cours d'utilisation par un autre processus. !"
                MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            ' The Finally block closes the writer whether writing ends normally or throws, for
            ' instance when CShort or CInt meets a non-numeric field. The exception still
            ' propagates after the close. The success message below is then not shown, and the
            ' file keeps what had been written up to the failure.
            Try
            ' fin is appended to header and total lines and also written alone as a separator.
            ' '\par' ends an RTF paragraph. In text mode fin is empty and WriteLine supplies the
            ' line break. The group opened here by '{\rtf1' is closed only by the '}' written at
            ' the end, so the two must stay paired.
            If brtf = True Then
                fin = "\par"
                'Insére l'entete du fichier rtf
                Chaine = "{\rtf1\ansi\deff0{\fonttbl{\f0\fnil\fcharset0 Courier New;}{\f1\fmodern\fprq1\fcharset0 Courier New;}}"
                fichier_etat.WriteLine(Chaine)
                ' The leading semicolon makes colour 0 the automatic colour, so \cf1 selects
                ' black, \cf2 blue and \cf3 red. The Etat functions switch to \cf1, bold and font
                ' \f1 around dates and names, then return to \cf0, \b0 and \f0.
                Chaine = "{\colortbl ;\red0\green0\blue0;\red0\green0\blue255;\red255\green0\blue0;}"
                fichier_etat.WriteLine(Chaine)
            Else
                fin = ""
            End If

            'Insertion de l'entete d'etat
            'Ligne 1
            Chaine = "Dépouillement de : " + FicheEntete(1) + " - " + FicheEntete(2)
            If Chaine <> "" Then
                fichier_etat.WriteLine(Chaine + fin)
            End If
            Chaine = ""

            'Ligne 2
            Chaine = ""
            ' Written when either field 4 or field 11 is set; with field 4 empty and field 11 =
            ' 'x' the line reads 'Effectué par  (x)'.
            If FicheEntete(4) <> "" Or FicheEntete(11) <> "" Then
                Chaine = "Effectué par " + FicheEntete(4)
                If FicheEntete(11) <> "" Then
                    Chaine = Chaine + " (" + FicheEntete(11) + ")"
                End If
            End If
            If Chaine <> "" Then
                fichier_etat.WriteLine(Chaine + fin)
            End If
            Chaine = ""

            'Ligne 3
            If FicheEntete(7) <> "" Or FicheEntete(12) <> "" Then
                ' Same pattern with fields 7 and 12. The line is written and Chaine cleared inside
                ' this block, so the test that follows never writes it a second time.
                Chaine = "Photos faites par " + FicheEntete(7)
                If FicheEntete(12) <> "" Then
                    Chaine = Chaine + " (" + FicheEntete(12) + ")"
                End If
                If Chaine <> "" Then
                    fichier_etat.WriteLine(Chaine + fin)
                End If
                Chaine = ""
            End If

            If Chaine <> "" Then
                fichier_etat.WriteLine(Chaine + fin)
            End If
            Chaine = ""

            'Ligne 4
            If FicheEntete(6) <> "" Then
                ' Field 6 alone fills the fourth line. When it is empty, Chaine is still empty
                ' from the reset above, and nothing is written.
                Chaine = "Autre auteur :  " + FicheEntete(6)
            End If
            If Chaine <> "" Then
                fichier_etat.WriteLine(Chaine + fin)
            End If
            Chaine = ""


            'Saut de ligne avant le corps de l'état.
            fichier_etat.WriteLine(fin)

            'Parcours de la collection des fiches
            For i = 1 To Compteur
                'Recupère une fiche et insére les éléments dans tableau Fiche paramètre
                Fiche = ToutesLesFiches(i).Split(vbTab)

                'Recherche si recensement en cours
                If Fiche(0) = "Re" Then

                    paramcr = True

                End If

                ' First pass, in file order: Fiche receives the tab-separated fields of record i
                ' and its key goes into Zone. The rank is stored before any filtering, so records
                ' of every type take part in the sort, including those marked 'X'. Type selection
                ' and the deletion check happen only in the second loop.
                rngrecensement(i - 1) = i
                'Traitement de la date uniformisation des zones.
                If paramcr = False Then
                    ' Field 3 is read first because its value picks the path. Below 20, the three
                    ' Short variables are passed with fields 1 to 3 to CalculerDateGregorienne;
                    ' otherwise fields 1 and 2 are converted directly. CShort throws on text that
                    ' is not a number or lies outside -32768 to 32767, which ends the report
                    ' through the Finally below.
                    JourSemaine = CShort(Fiche(3))
                    'Convertion de l'année.
                    If JourSemaine < 20 Then
                        MoisCalendrier = CShort(AnneeGreg = JourSemaine)
                        CalculerDateGregorienne(Fiche(1), Fiche(2), Fiche(3), MoisCalendrier, AnneeGreg, JourSemaine)
                    Else
                        MoisCalendrier = CShort(Fiche(1))
                        AnneeGreg = CShort(Fiche(2))
                    End If
                End If

                ' Keys are compared as text, so every date part is zero-padded to a fixed width.
                ' With fields 1 = '5', 2 = '3', 3 = '1789' and 5 = 'Paul', codes 21 to 25 give
                ' '17890305Paul'. Without padding, a middle part of '3' would sort after '12'.
                Select Case noetat
                    Case 21, 22, 23, 24, 25
                        Zone(i - 1) = JourSemaine.ToString("0000") + AnneeGreg.ToString("00") + MoisCalendrier.ToString("00") + Fiche(5)
                    ' Codes 31 to 36 put fields 5 and 4 first, then the same date digits. With
                    ' field 4 = 'Martin' the key becomes 'PaulMartin17890305', so records sort by
                    ' those names and then by date. Code 33 uses fields 13 and 12 instead, the
                    ' second person that EtatMariage prints.
                    Case 31, 34, 35
                        Zone(i - 1) = Fiche(5) + Fiche(4) + JourSemaine.ToString("0000") + AnneeGreg.ToString("00") + MoisCalendrier.ToString("00")
                    Case 36
                        Zone(i - 1) = Fiche(5) + Fiche(4) + JourSemaine.ToString("0000") + AnneeGreg.ToString("00") + MoisCalendrier.ToString("00")
                    Case 32
                        Zone(i - 1) = Fiche(5) + Fiche(4) + JourSemaine.ToString("0000") + AnneeGreg.ToString("00") + MoisCalendrier.ToString("00")
                    Case 33
                        Zone(i - 1) = Fiche(13) + Fiche(12) + JourSemaine.ToString("0000") + AnneeGreg.ToString("00") + MoisCalendrier.ToString("00")
                    Case Else
                End Select
            Next

            'rnrgrecensement pas de tri
            If noetat = 11 Or noetat = 40 Then
            Else
                'Tri les zone et garde la correspondance avec le rang des fiche
                TriCroissant(Zone, rngrecensement)
            End If

            'Parcours les tableaux triés dans l'ordre croissant
            For j As Integer = 0 To Compteur - 1

                ' Second pass: walks the sorted ranks, so records come out in key order, and
                ' writes only the types the requested code selects. Records whose type code is 'X'
                ' are skipped just below, after taking part in the sort, so they are neither
                ' written nor counted.
                i = rngrecensement(j)

                'Recupère une fiche et insére les éléments dans tableau Fiche paramètre
                Fiche = ToutesLesFiches(i).Split(vbTab)
                'Si fiche supprimée
                If Fiche(0) <> "X" Then

                    'Traitement de la date uniformisation des zones.
                    If paramcr = False Then
                        JourSemaine = CShort(Fiche(3))
                        'Convertion de l'année.
                        If JourSemaine < 20 Then
                            MoisCalendrier = CShort(AnneeGreg = JourSemaine)
                            CalculerDateGregorienne(Fiche(1), Fiche(2), Fiche(3), MoisCalendrier, AnneeGreg, JourSemaine)
                        Else
                            MoisCalendrier = CShort(Fiche(1))
                            AnneeGreg = CShort(Fiche(2))
                        End If
                    End If
                    'Sélection du type de fiche.
                    Select Case Fiche(0)
                        ' Dispatch on the type code in field 0. Each group is written only when
                        ' noetat is 11 or one of the codes in its test. A code matching no Case,
                        ' or a group met under another noetat, writes nothing and counts nothing.
                        Case "b", "B", "N", "R", "Z"
                            If noetat = 11 Or noetat = 21 Or noetat = 31 Then
                                CompteurN = CompteurN + 1
                                ' EtatNaissance fills LigneChaine from index 0 and returns the
                                ' count, and only that many entries are read here. Entries past
                                ' the count can still hold lines of an earlier, longer record. The
                                ' next Etat call overwrites the buffer, so it must be written out
                                ' first.
                                NbLigne = EtatNaissance(Fiche, True, bformatcourt)
                                For k = 0 To NbLigne - 1
                                    ' si la ligne n'est plus affichée on l'écrit pas
                                    If LigneChaine(k) <> "" Then
                                        fichier_etat.WriteLine(LigneChaine(k))
                                    End If
                                Next k
                                ' RTF ignores line breaks in the file, so this '\par' is what ends
                                ' the record. After a short-format entry, whose last line carries
                                ' no '\par', it closes that paragraph. After long-format lines
                                ' that each end in '\par', it adds an empty paragraph between
                                ' records. In text mode it is an empty line.
                                fichier_etat.WriteLine(fin)
                            End If
                        ' Marriage-type codes go to EtatMariage for codes 11, 22, 32 and 33. Codes
                        ' 32 and 33 differ only in their Zone keys: the first person's names for
                        ' 32, the second person's for 33.
                        Case "m", "M", "C", "V", "H", "F", "P", "O", "Y"
                            If noetat = 11 Or noetat = 22 Or noetat = 32 Or noetat = 33 Then
                                CompteurM = CompteurM + 1
                                NbLigne = EtatMariage(Fiche, True, bformatcourt)
                                For k = 0 To NbLigne - 1
                                    ' si la ligne n'est plus affichée on l'écrit pas
                                    If LigneChaine(k) <> "" Then
                                        fichier_etat.WriteLine(LigneChaine(k))
                                    End If
                                Next k
                                fichier_etat.WriteLine(fin)
                            End If
                        Case "s", "S", "D", "T", "W", "MPF"
                            If noetat = 11 Or noetat = 23 Or noetat = 34 Then
                                CompteurD = CompteurD + 1
                                NbLigne = EtatDeces(Fiche, True, bformatcourt)
                                For k = 0 To NbLigne - 1
                                    ' si la ligne n'est plus affichée on l'écrit pas
                                    If LigneChaine(k) <> "" Then
                                        fichier_etat.WriteLine(LigneChaine(k))
                                    End If
                                Next k
                                fichier_etat.WriteLine(fin)
                            End If
                        ' The notarial codes are whole strings such as 'N10', matched exactly. N1x
                        ' and N2x records share CompteurNP but use different formatters.
                        Case "N10", "N11", "N12", "N13", "N14"
                            If noetat = 11 Or noetat = 24 Or noetat = 35 Then
                                CompteurNP = CompteurNP + 1
                                NbLigne = EtatNotaire1(Fiche, True)
                                For k = 0 To NbLigne - 1
                                    ' si la ligne n'est plus affichée on l'écrit pas
                                    If LigneChaine(k) <> "" Then
                                        fichier_etat.WriteLine(LigneChaine(k))
                                    End If
                                Next k
                                fichier_etat.WriteLine(fin)
                            End If
                        Case "N20", "N21", "N22", "N23", "N24"
                            If noetat = 11 Or noetat = 24 Or noetat = 35 Then
                                CompteurNP = CompteurNP + 1
                                NbLigne = EtatNotaire2(Fiche, True)
                                For k = 0 To NbLigne - 1
                                    ' si la ligne n'est plus affichée on l'écrit pas
                                    If LigneChaine(k) <> "" Then
                                        fichier_etat.WriteLine(LigneChaine(k))
                                    End If
                                Next k
                                fichier_etat.WriteLine(fin)
                            End If

                        ' N30 records go to EtatNotaire3 only for codes 11, 25 and 36, and are
                        ' counted apart in CompteurND.
                        Case "N30"
                            If noetat = 11 Or noetat = 25 Or noetat = 36 Then
                                CompteurND = CompteurND + 1
                                NbLigne = EtatNotaire3(Fiche, True)
                                For k = 0 To NbLigne - 1
                                    ' si la ligne n'est plus affichée on l'écrit pas
                                    If LigneChaine(k) <> "" Then
                                        fichier_etat.WriteLine(LigneChaine(k))
                                    End If
                                Next k
                                fichier_etat.WriteLine(fin)
                            End If
                        ' Census grouping compares each census record only with the previous
                        ' census record written. Records of one place, house or household are
                        ' therefore merged only when they are adjacent in the order being walked,
                        ' which is file order for both codes 11 and 26.
                        Case "Re"
                            If noetat = 11 Or noetat = 26 Then
                                CompteurR = CompteurR + 1
                                NbLigne = EtatRecensement(Fiche, True)
                                ' Before the first census record (iCountetat = 0) there is no
                                ' previous one, so cle, corps and cle2 stay empty. The first census
                                ' record therefore gets its header unless its place, house and
                                ' household fields are all empty.
                                If iCountetat = 0 Then
                                    cle = ""
                                    entete = Fiche(22)
                                    corps = ""
                                    filtrefiche = Fiche(23)
                                    cle2 = ""
                                    cle3 = Fiche(24)
                                End If
                                ' From the second census record on, the current values move into
                                ' cle, corps and cle2 before the new fields 22, 23 and 24 are
                                ' taken. Each comparison below is therefore between consecutive
                                ' census records.
                                If iCountetat > 0 Then
                                    cle = entete
                                    entete = Fiche(22)
                                    corps = filtrefiche
                                    filtrefiche = Fiche(23)
                                    cle2 = cle3
                                    cle3 = Fiche(24)
                                End If
                                ' A change of field 22 closes the previous place. The subtotal
                                ' names the old place held in cle and counts the records written
                                ' before the current one; then the counter restarts.
                                If iCountetat > 0 And cle <> entete Then
                                    Chaine = ""
                                    Chaine = Chaine + fin
                                    fichier_etat.WriteLine(Chaine)
                                    Chaine = " Soit " + iCountRecens.ToString + " personnes à " + cle
                                    Chaine = Chaine + fin
                                    fichier_etat.WriteLine(Chaine)
                                    iCountRecens = 0
                                End If

                                If cle = entete And corps = filtrefiche And cle2 = cle3 Then
                                    For k = 1 To NbLigne - 1
                                        ' si la ligne n'est plus affichée on l'écrit pas
                                        If LigneChaine(k) <> "" Then
                                            fichier_etat.WriteLine(LigneChaine(k))
                                        End If
                                    Next k
                                Else
                                    fichier_etat.WriteLine(fin)
                                    For k = 0 To NbLigne - 1
                                        ' si la ligne n'est plus affichée on l'écrit pas
                                        If LigneChaine(k) <> "" Then
                                            fichier_etat.WriteLine(LigneChaine(k))
                                        End If
                                    Next k
                                End If
                                ' Counted after any subtotal, so the current record opens the
                                ' count of its new place.
                                iCountRecens = iCountRecens + 1
                                iCountetat = iCountetat + 1
                            End If
                    End Select
                End If
            Next

            ' When any census record was written, the closing lines are census totals: the last
            ' place's count, taken from entete, and iCountetat for the whole list. Continuing the
            ' example above, this writes ' Soit 1 personnes à B' and ' Et 3 personnes recensées
            ' sur toute la commune.' The références total is then not written, even for code 11.
            If iCountetat <> 0 Then
                Chaine = ""
                Chaine = Chaine + fin
                fichier_etat.WriteLine(Chaine)
                Chaine = " Soit " + iCountRecens.ToString + " personnes à " + entete
                Chaine = Chaine + fin
                fichier_etat.WriteLine(Chaine)
                Chaine = ""
                Chaine = Chaine + fin
                fichier_etat.WriteLine(Chaine)
                Chaine = " Et " + iCountetat.ToString + " personnes recensées sur toute la commune."
                Chaine = Chaine + fin
                fichier_etat.WriteLine(Chaine)
            Else
                ' Compteur is reused here to hold the sum of the six group counters, which is the
                ' number of records written.
                fichier_etat.WriteLine(fin)
                Compteur = CompteurN + CompteurM + CompteurD + CompteurNP + CompteurND + CompteurR
                Chaine = " Soit " + Compteur.ToString + " références."
                fichier_etat.WriteLine(Chaine + fin)
            End If

            ' Closes the group opened by the header's '{\rtf1'.
            If brtf = True Then
                'Delimiteur fin de fichier rtf
                Chaine = "}"
                fichier_etat.WriteLine(Chaine)
            End If


            Finally
                fichier_etat.Close()
            End Try

            ' Reached only when no exception escaped the block above.
            Chaine = "Le fichier '" + nom_bnp_etat_save + "' a été créé."
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If


    End Sub

    ''' <summary>
    ''' Sorts CritereTri in ascending order with repeated bubble passes and applies every swap to
    ''' Rang as well, so the two arrays stay paired index by index. Any swap sets c to 0 and forces
    ''' another pass; the loop ends after the first pass without a swap. Example: keys C, A, B with
    ''' ranks 1, 2, 3 become A, C, B / 2, 1, 3, then A, B, C / 2, 3, 1. Rang must be at least as
    ''' long as CritereTri.
    ''' </summary>
    Sub TriCroissant(ByRef CritereTri() As String, ByRef Rang() As Integer)

        ' Variables de travail
        Dim i As Integer
        Dim c As Integer
        Dim b As Integer
        ' For an empty array the upper bound is -1, and for a single element it is 0. The For body
        ' then never runs, c stays 1, and the Do loop stops after one pass.
        Do
            ' Positionnement pour un éventuel tri complet
            c = 1
            ' Compteur pour le critere de tri
            For i = 1 To UBound(CritereTri)

                ' Le critere est t-il inferieur à celui du précédent ?
                If String.Compare(CritereTri(i - 1), CritereTri(i)) = 1 Then

                    ' Positionnement pour une nouvelle tentative de tri
                    c = 0

                    ' Inversion dans le tableau réindexé
                    Chaine = CritereTri(i - 1)
                    ' String.Compare uses the current culture, so accented and mixed-case keys
                    ' follow that culture's order, and Nothing ranks before any text. The shared
                    ' Chaine string serves as the swap buffer, so whatever it held before the sort
                    ' is lost.
                    CritereTri(i - 1) = CritereTri(i)
                    CritereTri(i) = Chaine

                    ' Inversion dans le tableau filtré
                    b = Rang(i - 1)
                    ' Rang is swapped at the same two positions, so each rank keeps following its
                    ' key.
                    Rang(i - 1) = Rang(i)
                    Rang(i) = b
                End If
            Next
        Loop While c = 0

    End Sub

    ''' <summary>
    ''' Formats one record of the codes labelled Baptême, Reconnaissance, Naissance or
    ''' Divers_Naissance into LigneChaine and returns how many entries it filled from index 0. The
    ''' short format fills exactly one entry, with no trailing line break. The long format fills one
    ''' to ten entries, each ending in cr_ori, and leaves out any line whose fields are all empty.
    ''' Index 44 is read on every call, so fiche_etat needs at least 45 fields.
    ''' </summary>
    Function EtatNaissance(ByVal fiche_etat() As String, ByVal brtf As Boolean, ByVal bformatcourt As Boolean) As Integer
        'fiche_etat  - Contient les informations à traiter.
        'brtf            - True - génere un ficher au format RTF
        '                  False - génère un fichier au format texte
        'bformatcourt    - True - format d'état avec pere et mère tronqué
        '                - False - format d'état avec pere et mère complet
        Dim cr_ori As String
        Dim fin As String
        Dim debutsoulign As String
        Dim finsoulign As String
        Dim jour As Integer
        Dim annee As Integer
        Dim mois As Integer
        Dim NbLigne As Integer = 0


        ' brtf chooses between RTF codes and empty strings. cr_ori ends each line with '\par', and
        ' debutsoulign and finsoulign switch bold black \f1 text on and off around dates and
        ' names. In text mode all three are empty, so the same text comes out without markup.
        If brtf = True Then
            'Base au format RTF
            cr_ori = "\par"
            debutsoulign = "\cf1\b\f1"
            finsoulign = "\cf0\b0\f0"
        Else
            'Base au format TXT
            cr_ori = ""
            debutsoulign = ""
            finsoulign = ""
        End If
        ' Fields 1 and 3 must always be numeric, since CInt throws otherwise. Below 20, field 2 is
        ' inserted as written and field 3 is padded to two digits. From 20 up, all three are
        ' numeric: fields '5', '3', '1789' give 'Le ' + debutsoulign + ' 05-03-1789' + finsoulign
        ' + ' '. In RTF, the space right after each control word only ends that word and is not
        ' displayed.
        annee = CInt(fiche_etat(3))
        If annee < 20 Then
            jour = CInt(fiche_etat(1))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + fiche_etat(2) + "-" + annee.ToString("00") + finsoulign + " "
        Else
            jour = CInt(fiche_etat(1))
            mois = CInt(fiche_etat(2))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + mois.ToString("00") + "-" + annee.ToString("0000") + finsoulign + " "
        End If
        ' Field 44, when set, follows the date in parentheses.
        If fiche_etat(44) <> "" Then
            Chaine = Chaine + " (" + fiche_etat(44) + ")"
        End If
        ' Only the upper-case codes get a label. The lower-case 'b' that TraitementEtat also sends
        ' here matches no Case, so the line goes straight from the date to the name.
        Select Case fiche_etat(0)
            Case "B"
                Chaine = Chaine + " Baptême de"
            Case "R"
                Chaine = Chaine + " Reconnaissance de"
            Case "N"
                Chaine = Chaine + " Naissance de"
            Case "Z"
                Chaine = Chaine + " Divers_Naissance de"
        End Select
        ' Short format: the name, then the parents in parentheses. A field 6 equal to 'père' is
        ' printed with field 7 after it; any other field 6 is printed alone. A field 8 equal to
        ' 'mère' is printed before field 9; otherwise field 9 comes before field 8. Example: 6 =
        ' 'père', 7 = 'Jean', 8 = 'mère', 9 = 'Anne' adds ' (de père Jean et mère Anne)'. With all
        ' four empty, ' (de  et  )' is still added.
        If bformatcourt = True Then
            'Format d'état court
            Chaine = Chaine + " " + debutsoulign + fiche_etat(5) + " " + fiche_etat(4) + finsoulign + " "
            'Gestion des liens pet attention pas toujours parent d'intérêt souvent Père Epoux
            If fiche_etat(6) = "père" Then
                Chaine = Chaine + " (de " + fiche_etat(6) + " " + fiche_etat(7) + " et "
            Else
                Chaine = Chaine + " (de " + fiche_etat(6) + " et "
            End If
            If fiche_etat(8) = "mère" Then
                Chaine = Chaine + fiche_etat(8) + " " + fiche_etat(9) + ")"
            Else
                Chaine = Chaine + fiche_etat(9) + " " + fiche_etat(8) + ")"
            End If
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
            EtatNaissance = NbLigne
        Else
            'Format d'état long
            Chaine = Chaine + " " + debutsoulign + fiche_etat(5) + " " + fiche_etat(4) + finsoulign + " "
            ' Long format: the heading always contains 'Le ', so the test below is always true and
            ' the heading always takes index 0.
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            ' The location line joins the place (22), the date in field 42 and a wording chosen by
            ' field 31: 'M', 'F' or '?'. Any other value of field 31 adds no wording. The line is
            ' indented by three spaces and is skipped when none of the three adds anything.
            Chaine = ""
            'Gestion de la ligne de localisation
            If fiche_etat(22) <> "" Then
                Chaine = Chaine + "lieu : " + fiche_etat(22) + ", "
            End If
            If fiche_etat(42) <> "" Then
                Chaine = Chaine + "date réelle: " + fiche_etat(42) + ", "
            End If
            Select Case fiche_etat(31)
                Case "M"
                    Chaine = Chaine + "fils de "
                Case "F"
                    Chaine = Chaine + "fille de "
                Case "?"
                    Chaine = Chaine + "enfant de "
            End Select
            If Chaine <> "" Then
                Chaine = "   " + Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            ' Gestion du père
            If fiche_etat(6) <> "" Or fiche_etat(7) <> "" Then
                ' Father line, built when field 6 or 7 is set. 'père' in field 6 is printed before
                ' field 7; any other field 6 is printed after it. Field 33 follows in parentheses.
                ' ' et de' is appended whenever a mother field is set, so with no father but a
                ' mother the line is just ' et de'.
                If fiche_etat(6) = "père" Then
                    Chaine = Chaine + "   " + fiche_etat(6) + " " + fiche_etat(7)
                Else
                    Chaine = Chaine + "   " + fiche_etat(7) + " " + fiche_etat(6)
                End If
                If fiche_etat(33) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(33) + ")"
                End If
            End If
            'Gestion de la mère
            If fiche_etat(8) <> "" Or fiche_etat(9) <> "" Then
                Chaine = Chaine + " et de"
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            ' Mother line, indented like the father's. 'mère' in field 8 comes before field 9;
            ' otherwise field 9 comes first. Field 34 follows in parentheses.
            If fiche_etat(8) <> "" Or fiche_etat(9) <> "" Then
                If fiche_etat(8) = "mère" Then
                    Chaine = Chaine + "   " + fiche_etat(8) + " " + fiche_etat(9)
                Else
                    Chaine = Chaine + "   " + fiche_etat(9) + " " + fiche_etat(8)
                End If
                If fiche_etat(34) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(34) + ")"
                End If
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            ' Gestion du niveau suivant 
            If fiche_etat(23) <> "" And fiche_etat(24) <> "" Then
                ' Here each godparent or witness line needs both of its name fields set. For the
                ' first two lines, 'B' gets Parrain and Marraine, while 'R', 'N' and 'Z' get
                ' numbered witnesses, and 'b' gets no label. Fields 24 then 23 are printed with 37
                ' in parentheses; the next pairs use 26/25 with 38, 28/27 with 39 and 30/29 with
                ' 40.
                Chaine = "   "
                Select Case fiche_etat(0)
                    Case "B"
                        Chaine = Chaine + "Parrain :"
                    Case "R", "N", "Z"
                        Chaine = Chaine + "Témoin n° 1 :"
                End Select
                Chaine = Chaine + " " + fiche_etat(24) + " " + fiche_etat(23)
                If fiche_etat(37) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(37) + ")"
                End If
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(25) <> "" And fiche_etat(26) <> "" Then
                Chaine = "   "
                Select Case fiche_etat(0)
                    Case "B"
                        Chaine = Chaine + "Marraine :"
                    Case "R", "N", "Z"
                        Chaine = Chaine + "Témoin n° 2 :"
                End Select
                Chaine = Chaine + " " + fiche_etat(26) + " " + fiche_etat(25)
                If fiche_etat(38) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(38) + ")"
                End If

            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(27) <> "" And fiche_etat(28) <> "" Then
                Chaine = "   Témoin n° 3 : " + fiche_etat(28) + " " + fiche_etat(27)
                If fiche_etat(39) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(39) + ")"
                End If
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(29) <> "" And fiche_etat(30) <> "" Then
                Chaine = "   Témoin n° 4 : " + fiche_etat(30) + " " + fiche_etat(29)
                If fiche_etat(40) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(40) + ")"
                End If
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(41) <> "" Then
                Chaine = "   Note : " + fiche_etat(41)
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            ' The act reference (20) and the photo reference (21) share one line; either may be
            ' missing.
            If fiche_etat(20) <> "" Then
                Chaine = Chaine + "   Référence de l'acte : " + fiche_etat(20)
            End If
            If fiche_etat(21) <> "" Then
                Chaine = Chaine + "   Référence de la photo : " + fiche_etat(21)
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            EtatNaissance = NbLigne
        End If
    End Function

    ''' <summary>
    ''' Formats one record of the codes labelled Sépulture, Décès, Mort pour la France,
    ''' Transcription or Divers_Décès, with the same date, label and RTF handling as EtatNaissance.
    ''' The short format fills one entry with no trailing line break. The long format fills one to
    ''' eleven entries, each ending in cr_ori. Index 44 is read on every call, so fiche_etat needs
    ''' at least 45 fields.
    ''' </summary>
    Function EtatDeces(ByVal fiche_etat() As String, ByVal brtf As Boolean, ByVal bformatcourt As Boolean) As Integer
        'fiche_etat  - Contient les informations à traiter.
        'brtf            - True - génere un ficher au format RTF
        '                  False - génère un fichier au format texte
        'bformatcourt    - True - format d'état avec pere et mère tronqué
        '                - False - format d'état avec pere et mère complet
        Dim cr_ori As String
        Dim fin As String
        Dim debutsoulign As String
        Dim finsoulign As String
        Dim jour As Integer
        Dim annee As Integer
        Dim mois As Integer
        Dim NbLigne As Integer = 0


        If brtf = True Then
            'Base au format RTF
            cr_ori = "\par"
            debutsoulign = "\cf1\b\f1"
            finsoulign = "\cf0\b0\f0"
        Else
            'Base au format TXT
            cr_ori = ""
            debutsoulign = ""
            finsoulign = ""
        End If
        annee = CInt(fiche_etat(3))
        If annee < 20 Then
            jour = CInt(fiche_etat(1))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + fiche_etat(2) + "-" + annee.ToString("00") + finsoulign + " "
        Else
            jour = CInt(fiche_etat(1))
            mois = CInt(fiche_etat(2))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + mois.ToString("00") + "-" + annee.ToString("0000") + finsoulign + " "
        End If
        If fiche_etat(44) <> "" Then
            Chaine = Chaine + " (" + fiche_etat(44) + ")"
        End If
        Select Case fiche_etat(0)
            Case "S"
                Chaine = Chaine + " Sépulture de"
            Case "D"
                Chaine = Chaine + " Décès de"
            Case "MPF"
                Chaine = Chaine + " Mort pour la France de"
            Case "T"
                Chaine = Chaine + " Transcription de décès de"
            Case "W"
                Chaine = Chaine + " Divers_Décès de"
        End Select
        ' In the short format, empty parent and spouse fields are replaced by '...'. fiche_etat is
        ' passed ByVal, but that copies only the array reference, so these writes also change the
        ' caller's Fiche. TraitementEtat splits a fresh Fiche for each record, so the next record
        ' is unaffected.
        If bformatcourt = True Then
            'Format d'état court
            If fiche_etat(6) = "" Then fiche_etat(6) = "..."
            If fiche_etat(9) = "" Then fiche_etat(9) = "..."
            If fiche_etat(8) = "" Then fiche_etat(8) = "..."
            If fiche_etat(11) = "" Then fiche_etat(11) = "..."
            If fiche_etat(10) = "" Then fiche_etat(10) = "..."

            Chaine = Chaine + " " + debutsoulign + fiche_etat(5) + " " + fiche_etat(4) + finsoulign + " "
            'Gestion des liens Père Mère
            If fiche_etat(6) <> "..." Or fiche_etat(9) <> "..." Or fiche_etat(8) <> "..." Or fiche_etat(11) <> "..." Or fiche_etat(10) <> "..." Then
                Chaine = Chaine + " ("
                If fiche_etat(6) <> "..." Or fiche_etat(9) <> "..." Or fiche_etat(8) <> "..." Then
                    If fiche_etat(6) = "père" Then
                        Chaine = Chaine + "de " + fiche_etat(6) + " " + fiche_etat(7) + " et "
                    Else
                        Chaine = Chaine + "de " + fiche_etat(6) + " et "
                    End If
                    If fiche_etat(8) = "mère" Then

                        Chaine = Chaine + fiche_etat(8) + " " + fiche_etat(9)
                    Else

                        Chaine = Chaine + fiche_etat(9) + " " + fiche_etat(8)

                    End If
                End If
                ' gestion des époux
                If fiche_etat(11) <> "..." Or fiche_etat(10) <> "..." Then

                    Chaine = Chaine + " veuf(ve) de " + fiche_etat(11) + " " + fiche_etat(10)
                End If
                Chaine = Chaine + ")"
            End If

            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
            EtatDeces = NbLigne
        Else
            'format long
            Chaine = Chaine + " " + debutsoulign + fiche_etat(5) + " " + fiche_etat(4) + finsoulign + " "

            ' In the long format, field 31 follows the name in parentheses. The previous-spouse
            ' line then uses fields 11 and 10 with field 32.
            If fiche_etat(31) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(31) + ")"
            End If
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(11) <> "" Or fiche_etat(10) <> "" Then
                Chaine = "   Conjoint(e) précédent(e) : " + fiche_etat(11) + " " + fiche_etat(10)
                If fiche_etat(32) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(32) + ")"
                End If
            End If
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            'Gestion de la ligne de localisation
            If fiche_etat(22) <> "" Then
                Chaine = Chaine + "lieu : " + fiche_etat(22) + ", "
            End If
            If fiche_etat(42) <> "" Then
                Chaine = Chaine + "date réelle: " + fiche_etat(42) + ", "
            End If
            ' The wording from field 35 is added only when some parent field (6 to 9) is set. A
            ' record without parents gets at most the place and the field-42 date on this line.
            If fiche_etat(6) <> "" Or fiche_etat(7) <> "" Or fiche_etat(8) <> "" Or fiche_etat(9) <> "" Then
                Select Case fiche_etat(35)
                    Case "M"
                        Chaine = Chaine + "fils de "
                    Case "F"
                        Chaine = Chaine + "fille de "
                    Case "?"
                        Chaine = Chaine + "enfant de "
                End Select
            End If
            If Chaine <> "" Then
                Chaine = "   " + Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            ' Gestion du père
            If fiche_etat(6) <> "" Or fiche_etat(7) <> "" Then
                If fiche_etat(6) = "père" Then
                    Chaine = Chaine + "   " + fiche_etat(6) + " " + fiche_etat(7)
                Else
                    Chaine = Chaine + "   " + fiche_etat(7) + " " + fiche_etat(6)
                End If
                If fiche_etat(33) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(33) + ")"
                End If
            End If
            'Gestion de la mère
            If fiche_etat(8) <> "" Or fiche_etat(9) <> "" Then
                Chaine = Chaine + " et de"
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(8) <> "" Or fiche_etat(9) <> "" Then
                If fiche_etat(8) = "mère" Then
                    Chaine = Chaine + "   " + fiche_etat(8) + " " + fiche_etat(9)
                Else
                    Chaine = Chaine + "   " + fiche_etat(9) + " " + fiche_etat(8)
                End If
                If fiche_etat(34) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(34) + ")"
                End If
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""

            ' Gestion du niveau suivant 
            If fiche_etat(23) <> "" Or fiche_etat(24) <> "" Then
                ' Unlike EtatNaissance, each witness line needs only one of its two name fields,
                ' so a half-filled pair still prints with one part empty.
                Chaine = "   Témoin n° 1 : " + fiche_etat(24) + " " + fiche_etat(23)
                If fiche_etat(37) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(37) + ")"
                End If
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(25) <> "" Or fiche_etat(26) <> "" Then
                Chaine = "   Témoin n° 2 : " + fiche_etat(26) + " " + fiche_etat(25)
                If fiche_etat(38) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(38) + ")"
                End If

            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(27) <> "" Or fiche_etat(28) <> "" Then
                Chaine = "   Témoin n° 3 : " + fiche_etat(28) + " " + fiche_etat(27)
                If fiche_etat(39) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(39) + ")"
                End If
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(29) <> "" Or fiche_etat(30) <> "" Then
                Chaine = "   Témoin n° 4 : " + fiche_etat(30) + " " + fiche_etat(29)
                If fiche_etat(40) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(40) + ")"
                End If
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(41) <> "" Then
                Chaine = "   Note : " + fiche_etat(41)
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(20) <> "" Then
                Chaine = Chaine + "   Référence de l'acte : " + fiche_etat(20)
            End If
            If fiche_etat(21) <> "" Then
                Chaine = Chaine + "   Référence de la photo : " + fiche_etat(21)
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            EtatDeces = NbLigne
        End If
    End Function

    ''' <summary>
    ''' Formats one record of the marriage-type codes for two people. Fields 4 and 5 and their
    ''' relatives (6 to 11) describe the first person; fields 12 and 13 and their relatives (14 to
    ''' 19) the second. The short format fills exactly two entries; the long format fills three to
    ''' fifteen, each ending in cr_ori. The highest index read is 47, in the long format.
    ''' </summary>
    Function EtatMariage(ByVal fiche_etat() As String, ByVal brtf As Boolean, ByVal bformatcourt As Boolean) As Integer
        'fiche_etat  - Contient les informations à traiter.
        'brtf            - True - génere un ficher au format RTF
        '                  False - génère un fichier au format texte
        'bformatcourt    - True - format d'état avec pere et mère tronqué
        '                - False - format d'état avec pere et mère complet
        Dim cr_ori As String
        Dim fin As String
        Dim debutsoulign As String
        Dim finsoulign As String
        Dim jour As Integer
        Dim annee As Integer
        Dim mois As Integer
        Dim NbLigne As Integer = 0


        If brtf = True Then
            'Base au format RTF
            cr_ori = "\par"
            debutsoulign = "\cf1\b\f1"
            finsoulign = "\cf0\b0\f0"
        Else
            'Base au format TXT
            cr_ori = ""
            debutsoulign = ""
            finsoulign = ""
        End If
        annee = CInt(fiche_etat(3))
        If annee < 20 Then
            jour = CInt(fiche_etat(1))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + fiche_etat(2) + "-" + annee.ToString("00") + finsoulign + " "
        Else
            jour = CInt(fiche_etat(1))
            mois = CInt(fiche_etat(2))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + mois.ToString("00") + "-" + annee.ToString("0000") + finsoulign + " "
        End If
        If fiche_etat(44) <> "" Then
            Chaine = Chaine + " (" + fiche_etat(44) + ")"
        End If
        Select Case fiche_etat(0)
            Case "M"
                Chaine = Chaine + " Mariage de"
            Case "C"
                Chaine = Chaine + " Congé de"
            Case "V"
                Chaine = Chaine + " Divorce de"
            Case "F"
                Chaine = Chaine + " Fiançailles de"
            Case "H"
                Chaine = Chaine + " Réhabilitation du mariage de"
            Case "P"
                Chaine = Chaine + " Publication des bans de"
            Case "O"
                Chaine = Chaine + " Contrat de mariage de"
            Case "Y"
                Chaine = Chaine + " Divers_Mariage de"
        End Select
        ' Short format: one line per person, using the same '...' placeholders and parenthesis
        ' rules as EtatDeces. These writes to fiche_etat reach the caller's array too. The second
        ' line is indented and starts with 'avec'.
        If bformatcourt = True Then
            'Format d'état court
            If fiche_etat(6) = "" Then fiche_etat(6) = "..."
            If fiche_etat(9) = "" Then fiche_etat(9) = "..."
            If fiche_etat(8) = "" Then fiche_etat(8) = "..."
            If fiche_etat(11) = "" Then fiche_etat(11) = "..."
            If fiche_etat(10) = "" Then fiche_etat(10) = "..."
            'Gestion des liens Père Mère
            Chaine = Chaine + " " + debutsoulign + fiche_etat(5) + " " + fiche_etat(4) + finsoulign + " "

            If fiche_etat(6) <> "..." Or fiche_etat(9) <> "..." Or fiche_etat(8) <> "..." Or fiche_etat(11) <> "..." Or fiche_etat(10) <> "..." Then
                Chaine = Chaine + " ("
                If fiche_etat(6) <> "..." Or fiche_etat(9) <> "..." Or fiche_etat(8) <> "..." Then
                    If fiche_etat(6) = "père" Then
                        Chaine = Chaine + "de " + fiche_etat(6) + " " + fiche_etat(7) + " et "
                    Else
                        Chaine = Chaine + "de " + fiche_etat(6) + " et "
                    End If
                    If fiche_etat(8) = "mère" Then

                        Chaine = Chaine + fiche_etat(8) + " " + fiche_etat(9)
                    Else

                        Chaine = Chaine + fiche_etat(9) + " " + fiche_etat(8)

                    End If
                End If
                ' gestion des époux
                If fiche_etat(11) <> "..." Or fiche_etat(10) <> "..." Then

                    Chaine = Chaine + " veuf(ve) de " + fiche_etat(11) + " " + fiche_etat(10)
                End If
                Chaine = Chaine + ")"
            End If
            ' Only the first short line gets cr_ori. The second line is closed by the separator
            ' TraitementEtat writes after the record.
            LigneChaine(NbLigne) = Chaine + cr_ori
            NbLigne = NbLigne + 1
            If fiche_etat(14) = "" Then fiche_etat(14) = "..."
            If fiche_etat(17) = "" Then fiche_etat(17) = "..."
            If fiche_etat(16) = "" Then fiche_etat(16) = "..."
            If fiche_etat(19) = "" Then fiche_etat(19) = "..."
            If fiche_etat(18) = "" Then fiche_etat(18) = "..."
            'Gestion des liens Père Mère
            Chaine = "              " + "avec  " + debutsoulign + fiche_etat(13) + " " + fiche_etat(12) + finsoulign + " "

            If fiche_etat(14) <> "..." Or fiche_etat(17) <> "..." Or fiche_etat(16) <> "..." Or fiche_etat(19) <> "..." Or fiche_etat(18) <> "..." Then
                Chaine = Chaine + " ("
                If fiche_etat(14) <> "..." Or fiche_etat(17) <> "..." Or fiche_etat(16) <> "..." Then
                    If fiche_etat(14) = "père" Then
                        Chaine = Chaine + "de " + fiche_etat(14) + " " + fiche_etat(15) + " et "
                    Else
                        Chaine = Chaine + "de " + fiche_etat(14) + " et "
                    End If
                    If fiche_etat(16) = "mère" Then

                        Chaine = Chaine + fiche_etat(16) + " " + fiche_etat(17)
                    Else

                        Chaine = Chaine + fiche_etat(17) + " " + fiche_etat(16)

                    End If
                End If
                ' gestion des époux
                If fiche_etat(19) <> "..." Or fiche_etat(18) <> "..." Then

                    Chaine = Chaine + " veuf(ve) de " + fiche_etat(19) + " " + fiche_etat(18)
                End If
                Chaine = Chaine + ")"
            End If

            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
            EtatMariage = NbLigne
        Else
            'Format état long
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            ' Long format: the heading holds only the date, field 44 and the label. The first
            ' person follows on an indented line with field 31; that line starts with spaces, so
            ' it is never empty and always takes index 1.
            Chaine = Chaine + "   " + debutsoulign + fiche_etat(5) + " " + fiche_etat(4) + finsoulign + " "
            If fiche_etat(31) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(31) + ")"
            End If
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            ' Gestion des époux
            If fiche_etat(11) <> "" Or fiche_etat(10) <> "" Then
                ' The first person's relatives are printed without the 'père'/'mère' checks used
                ' elsewhere. The previous spouse uses fields 11, 10 and 46; 'Fils de' takes 7 then
                ' 6 with 33; 'et de' takes 9 then 8 with 34.
                Chaine = "      Conjointe précédente : " + fiche_etat(11) + " " + fiche_etat(10)
                If fiche_etat(46) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(46) + ")"
                End If
            End If
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            ' Gestion du père du conjoint
            If fiche_etat(6) <> "" Or fiche_etat(7) <> "" Then

                Chaine = Chaine + "      Fils de " + fiche_etat(7) + " " + fiche_etat(6)
                If fiche_etat(33) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(33) + ")"
                End If
            End If
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            'Gestion de la mère du conjoint
            If fiche_etat(8) <> "" Or fiche_etat(9) <> "" Then

                Chaine = Chaine + "      et de " + fiche_etat(9) + " " + fiche_etat(8)
                If fiche_etat(34) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(34) + ")"
                End If
            End If
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
                Chaine = ""
            End If
            ' The second person's line is always written, with field 32. Chaine is empty at this
            ' point, either from the reset before the mother block or from the reset inside it.
            Chaine = Chaine + "   " + debutsoulign + fiche_etat(13) + " " + fiche_etat(12) + finsoulign + " "
            If fiche_etat(32) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(32) + ")"
            End If
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            ' Gestion des époux
            If fiche_etat(19) <> "" Or fiche_etat(18) <> "" Then
                ' The second person's relatives mirror the first: 19, 18 and 47 for the previous
                ' spouse, 15/14 with 35 after 'Fille de', and 17/16 with 36 after 'et de'.
                Chaine = "      Conjoint précédent : " + fiche_etat(19) + " " + fiche_etat(18)
                If fiche_etat(47) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(47) + ")"
                End If
            End If
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            ' Gestion du père du conjoint
            If fiche_etat(14) <> "" Or fiche_etat(15) <> "" Then

                Chaine = Chaine + "      Fille de " + fiche_etat(15) + " " + fiche_etat(14)
                If fiche_etat(35) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(35) + ")"
                End If
            End If
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            'Gestion de la mère du conjoint
            If fiche_etat(16) <> "" Or fiche_etat(17) <> "" Then

                Chaine = Chaine + "      et de " + fiche_etat(17) + " " + fiche_etat(16)
                If fiche_etat(36) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(36) + ")"
                End If
            End If
            If Chaine <> "" Then
                'ajoute le saut de ligne
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
                Chaine = ""
            End If
            ' Gestion du niveau suivant 
            If fiche_etat(23) <> "" Or fiche_etat(24) <> "" Then
                ' Witness, note and reference lines follow the EtatDeces rules, so one name field
                ' is enough for a witness.
                Chaine = "   Témoin n° 1 : " + fiche_etat(24) + " " + fiche_etat(23)
                If fiche_etat(37) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(37) + ")"
                End If
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(25) <> "" Or fiche_etat(26) <> "" Then
                Chaine = "   Témoin n° 2 : " + fiche_etat(26) + " " + fiche_etat(25)
                If fiche_etat(38) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(38) + ")"
                End If

            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(27) <> "" Or fiche_etat(28) <> "" Then
                Chaine = "   Témoin n° 3 : " + fiche_etat(28) + " " + fiche_etat(27)
                If fiche_etat(39) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(39) + ")"
                End If
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(29) <> "" Or fiche_etat(30) <> "" Then
                Chaine = "   Témoin n° 4 : " + fiche_etat(30) + " " + fiche_etat(29)
                If fiche_etat(40) <> "" Then
                    Chaine = Chaine + " (" + fiche_etat(40) + ")"
                End If
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(41) <> "" Then
                Chaine = "   Note : " + fiche_etat(41)
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            If fiche_etat(20) <> "" Then
                Chaine = Chaine + "   Référence de l'acte : " + fiche_etat(20)
            End If
            If fiche_etat(21) <> "" Then
                Chaine = Chaine + "   Référence de la photo : " + fiche_etat(21)
            End If
            If Chaine <> "" Then
                Chaine = Chaine + cr_ori
                LigneChaine(NbLigne) = Chaine
                NbLigne = NbLigne + 1
            End If
            Chaine = ""
            EtatMariage = NbLigne
        End If
    End Function

    ''' <summary>
    ''' Formats an N30 record: a heading with the date and field 42, the notary from fields 4 and 5,
    ''' up to four people P1 to P4, a note and the references. It fills one to eight entries, each
    ''' ending in cr_ori, and reads no field above 42.
    ''' </summary>
    Function EtatNotaire3(ByVal fiche_etat() As String, ByVal brtf As Boolean) As Integer
        'fiche_etat  - Contient les informations à traiter.
        'brtf            - True - génere un ficher au format RTF
        '                  False - génère un fichier au format texte
        Dim cr_ori As String
        Dim fin As String
        Dim debutsoulign As String
        Dim finsoulign As String
        Dim jour As Integer
        Dim annee As Integer
        Dim mois As Integer
        Dim NbLigne As Integer = 0


        If brtf = True Then
            'Base au format RTF
            cr_ori = "\par"
            debutsoulign = "\cf1\b\f1"
            finsoulign = "\cf0\b0\f0"
        Else
            'Base au format TXT
            cr_ori = ""
            debutsoulign = ""
            finsoulign = ""
        End If
        annee = CInt(fiche_etat(3))
        If annee < 20 Then
            jour = CInt(fiche_etat(1))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + fiche_etat(2) + "-" + annee.ToString("00") + finsoulign + " "
        Else
            jour = CInt(fiche_etat(1))
            mois = CInt(fiche_etat(2))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + mois.ToString("00") + "-" + annee.ToString("0000") + finsoulign + " "
        End If
        ' The heading always carries '  Contrôle d'acte : ' and field 42, even when field 42 is
        ' empty, so it always fills index 0.
        Chaine = Chaine + "  Contrôle d'acte : " + fiche_etat(42)
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        ' Fields 4 then 5 are printed in that order here, as in the other notarial formatters.
        ' Field 31 is appended even when both name fields are empty, which gives a line holding
        ' only the parenthesised field 31.
        If fiche_etat(4) <> "" Or fiche_etat(5) <> "" Then
            Chaine = Chaine + "   Notaire : " + debutsoulign + fiche_etat(4) + " " + fiche_etat(5) + finsoulign + " "
        End If
        If fiche_etat(31) <> "" Then
            Chaine = Chaine + " (" + fiche_etat(31) + ")"
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        ' P1 to P4 use the pairs (6, 7), (8, 9), (10, 11) and (12, 13) in field order, with extra
        ' fields 32 to 35. Each line needs only one of its two names.
        If fiche_etat(6) <> "" Or fiche_etat(7) <> "" Then
            Chaine = "   P1 : " + fiche_etat(6) + " " + fiche_etat(7)
            If fiche_etat(32) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(32) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(8) <> "" Or fiche_etat(9) <> "" Then
            Chaine = "   P2 : " + fiche_etat(8) + " " + fiche_etat(9)
            If fiche_etat(33) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(33) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(10) <> "" Or fiche_etat(11) <> "" Then
            Chaine = "   P3 : " + fiche_etat(10) + " " + fiche_etat(11)
            If fiche_etat(34) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(34) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(12) <> "" Or fiche_etat(13) <> "" Then
            Chaine = "   P4 : " + fiche_etat(12) + " " + fiche_etat(13)
            If fiche_etat(35) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(35) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(41) <> "" Then
            Chaine = "   Note : " + fiche_etat(41)
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(20) <> "" Then
            Chaine = Chaine + "   Référence de l'acte : " + fiche_etat(20)
        End If
        If fiche_etat(21) <> "" Then
            Chaine = Chaine + "   Référence de la photo : " + fiche_etat(21)
        End If
        If Chaine <> "" Then
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        EtatNotaire3 = NbLigne
    End Function

    ''' <summary>
    ''' Formats N10 to N14 records. The heading holds the date, the label and the person in fields 4
    ''' and 5; up to four beneficiaries, four witnesses and a note follow. A last line gives the
    ''' photo reference, the notary (44) and field 42. It fills one to eleven entries, each ending
    ''' in cr_ori; the highest field read is 47.
    ''' </summary>
    Function EtatNotaire1(ByVal fiche_etat() As String, ByVal brtf As Boolean) As Integer
        'fiche_etat  - Contient les informations à traiter.
        'brtf            - True - génere un ficher au format RTF
        '                  False - génère un fichier au format texte
        Dim cr_ori As String
        Dim fin As String
        Dim debutsoulign As String
        Dim finsoulign As String
        Dim jour As Integer
        Dim annee As Integer
        Dim mois As Integer
        Dim NbLigne As Integer = 0


        If brtf = True Then
            'Base au format RTF
            cr_ori = "\par"
            debutsoulign = "\cf1\b\f1"
            finsoulign = "\cf0\b0\f0"
        Else
            'Base au format TXT
            cr_ori = ""
            debutsoulign = ""
            finsoulign = ""
        End If
        annee = CInt(fiche_etat(3))
        If annee < 20 Then
            jour = CInt(fiche_etat(1))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + fiche_etat(2) + "-" + annee.ToString("00") + finsoulign + " "
        Else
            jour = CInt(fiche_etat(1))
            mois = CInt(fiche_etat(2))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + mois.ToString("00") + "-" + annee.ToString("0000") + finsoulign + " "
        End If
        ' Labels are appended with two leading spaces; a code outside N10 to N14 adds none.
        Select Case fiche_etat(0)
            Case "N10"
                Chaine = Chaine + "  Testament de"
            Case "N11"
                Chaine = Chaine + "  Partage de"
            Case "N12"
                Chaine = Chaine + "  Inventaire de"
            Case "N13"
                Chaine = Chaine + "  Donation de"
            Case "N14"
                Chaine = Chaine + "  Acte entre"
        End Select
        Chaine = Chaine + " " + debutsoulign + fiche_etat(4) + " " + fiche_etat(5) + finsoulign + " "

        If fiche_etat(31) <> "" Then
            Chaine = Chaine + " (" + fiche_etat(31) + ")"
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""

        ' Beneficiary pairs are (12, 13), (14, 15), (16, 17) and (18, 19), with extra fields 32,
        ' 35, 36 and 47, printed in field order. One name is enough for a line.
        If fiche_etat(12) <> "" Or fiche_etat(13) <> "" Then
            Chaine = "   Beneficiaire 1 : " + fiche_etat(12) + " " + fiche_etat(13)
            If fiche_etat(32) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(32) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(14) <> "" Or fiche_etat(15) <> "" Then
            Chaine = "   Beneficiaire 2 : " + fiche_etat(14) + " " + fiche_etat(15)

            If fiche_etat(35) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(35) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(16) <> "" Or fiche_etat(17) <> "" Then
            Chaine = "   Beneficiaire 3 : " + fiche_etat(16) + " " + fiche_etat(17)

            If fiche_etat(36) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(36) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(18) <> "" Or fiche_etat(19) <> "" Then
            Chaine = "   Beneficiaire 4 : " + fiche_etat(18) + " " + fiche_etat(19)

            If fiche_etat(47) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(47) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        ' Witness lines need both fields set, and field 23 is printed before 24, the reverse of
        ' EtatNaissance.
        If fiche_etat(23) <> "" And fiche_etat(24) <> "" Then
            Chaine = "   Témoin n° 1 : " + fiche_etat(23) + " " + fiche_etat(24)
            If fiche_etat(37) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(37) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(25) <> "" And fiche_etat(26) <> "" Then
            Chaine = "   Témoin n° 2 : " + fiche_etat(25) + " " + fiche_etat(26)
            If fiche_etat(38) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(38) + ")"
            End If

        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If

        Chaine = ""
        If fiche_etat(27) <> "" And fiche_etat(28) <> "" Then
            Chaine = "   Témoin n° 3 : " + fiche_etat(27) + " " + fiche_etat(28)
            If fiche_etat(39) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(39) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If

        Chaine = ""
        If fiche_etat(29) <> "" And fiche_etat(30) <> "" Then
            Chaine = "   Témoin n° 4 : " + fiche_etat(29) + " " + fiche_etat(30)
            If fiche_etat(40) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(40) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If

        Chaine = ""
        If fiche_etat(41) <> "" Then
            Chaine = "   Note : " + fiche_etat(41)
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        ' The last line combines the photo reference, the notary and field 42 as 'Nature minute';
        ' field 20 is not printed by this formatter.
        If fiche_etat(21) <> "" Then
            Chaine = Chaine + "   Référence de la photo : " + fiche_etat(21)
        End If
        If fiche_etat(44) <> "" Then
            Chaine = Chaine + "   Notaire : " + fiche_etat(44)
        End If
        If fiche_etat(42) <> "" Then
            Chaine = Chaine + "   Nature minute : " + fiche_etat(42)
        End If
        If Chaine <> "" Then
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        EtatNotaire1 = NbLigne
    End Function

    ''' <summary>
    ''' Formats N20 to N24 records between two parties. The label stands on its own line, followed
    ''' by the first party (4, 5) and the second party introduced by 'et' (12, 13). Witnesses, a
    ''' note and the same closing line as EtatNotaire1 follow. It fills three to ten entries, each
    ''' ending in cr_ori.
    ''' </summary>
    Function EtatNotaire2(ByVal fiche_etat() As String, ByVal brtf As Boolean) As Integer
        'fiche_etat  - Contient les informations à traiter.
        'brtf            - True - génere un ficher au format RTF
        '                  False - génère un fichier au format texte
        Dim cr_ori As String
        Dim fin As String
        Dim debutsoulign As String
        Dim finsoulign As String
        Dim jour As Integer
        Dim annee As Integer
        Dim mois As Integer
        Dim NbLigne As Integer = 0

        If brtf = True Then
            'Base au format RTF
            cr_ori = "\par"
            debutsoulign = "\cf1\b\f1"
            finsoulign = "\cf0\b0\f0"
        Else
            'Base au format TXT
            cr_ori = ""
            debutsoulign = ""
            finsoulign = ""
        End If
        annee = CInt(fiche_etat(3))
        If annee < 20 Then
            jour = CInt(fiche_etat(1))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + fiche_etat(2) + "-" + annee.ToString("00") + finsoulign + " "
        Else
            jour = CInt(fiche_etat(1))
            mois = CInt(fiche_etat(2))
            Chaine = "Le " + debutsoulign + " " + jour.ToString("00") + "-" + mois.ToString("00") + "-" + annee.ToString("0000") + finsoulign + " "
        End If
        Select Case fiche_etat(0)
            Case "N20"
                Chaine = Chaine + "  Vente entre"
            Case "N21"
                Chaine = Chaine + "  Obligation entre"
            Case "N22"
                Chaine = Chaine + "  Quittance entre"
            Case "N23"
                Chaine = Chaine + "  Affermage entre"
            Case "N24"
                Chaine = Chaine + "  Acte entre"
        End Select
        ' The heading line ends right after the label, whereas EtatNotaire1 puts the name on the
        ' same line.
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        ' Both party lines are always written, even with empty fields, because the leading spaces
        ' or 'et' keep Chaine non-empty.
        Chaine = Chaine + "   " + debutsoulign + fiche_etat(4) + " " + fiche_etat(5) + finsoulign
        If fiche_etat(31) <> "" Then
            Chaine = Chaine + " (" + fiche_etat(31) + ")"
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        Chaine = Chaine + "   et " + debutsoulign + fiche_etat(12) + " " + fiche_etat(13) + finsoulign
        If fiche_etat(32) <> "" Then
            Chaine = Chaine + " (" + fiche_etat(32) + ")"
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(23) <> "" And fiche_etat(24) <> "" Then
            Chaine = "   Témoin n° 1 : " + fiche_etat(23) + " " + fiche_etat(24)
            If fiche_etat(37) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(37) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(25) <> "" And fiche_etat(26) <> "" Then
            Chaine = "   Témoin n° 2 : " + fiche_etat(25) + " " + fiche_etat(26)
            If fiche_etat(38) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(38) + ")"
            End If

        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If

        Chaine = ""
        If fiche_etat(27) <> "" And fiche_etat(28) <> "" Then
            Chaine = "   Témoin n° 3 : " + fiche_etat(27) + " " + fiche_etat(28)
            If fiche_etat(39) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(39) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If

        Chaine = ""
        If fiche_etat(29) <> "" And fiche_etat(30) <> "" Then
            Chaine = "   Témoin n° 4 : " + fiche_etat(29) + " " + fiche_etat(30)
            If fiche_etat(40) <> "" Then
                Chaine = Chaine + " (" + fiche_etat(40) + ")"
            End If
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If

        Chaine = ""
        If fiche_etat(41) <> "" Then
            Chaine = "   Note : " + fiche_etat(41)
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        If fiche_etat(21) <> "" Then
            Chaine = Chaine + "   Référence de la photo : " + fiche_etat(21)
        End If
        If fiche_etat(44) <> "" Then
            Chaine = Chaine + "   Notaire : " + fiche_etat(44)
        End If
        If fiche_etat(42) <> "" Then
            Chaine = Chaine + "   Nature minute : " + fiche_etat(42)
        End If
        If Chaine <> "" Then
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        EtatNotaire2 = NbLigne
    End Function

    ''' <summary>
    ''' Formats a census record into two or three entries. Index 0 is the heading with place, house
    ''' and household; index 1 is the person; index 2 holds the references when either is set.
    ''' TraitementEtat prints index 0 only when the household changes, so the heading must stay the
    ''' single first entry.
    ''' </summary>
    Function EtatRecensement(ByVal fiche_etat() As String, ByVal brtf As Boolean) As Integer
        'fiche_etat  - Contient les informations à traiter.
        'brtf            - True - génere un ficher au format RTF
        '                  False - génère un fichier au format texte
        Dim cr_ori As String
        Dim debutsoulign As String
        Dim finsoulign As String
        Dim NbLigne As Integer = 0

        If brtf = True Then
            'Base au format RTF
            cr_ori = "\par"
            debutsoulign = "\cf1\b\f1"
            finsoulign = "\cf0\b0\f0"
        Else
            'Base au format TXT
            cr_ori = ""
            debutsoulign = ""
            finsoulign = ""
        End If

        ' Fields 22, 23 and 24 are the same ones TraitementEtat compares to group census records.
        ' This heading is always non-empty and always takes index 0.
        Chaine = " Recensement à : " + fiche_etat(22) + ", maison n° " + fiche_etat(23) + ", ménage n° " + fiche_etat(24) + " de"
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        ' The person line always fills index 1: fields 5 then 4 between the RTF codes, with field
        ' 31 in parentheses.
        Chaine = Chaine + " " + debutsoulign + fiche_etat(5) + " " + fiche_etat(4) + finsoulign + " "
        If fiche_etat(31) <> "" Then
            Chaine = Chaine + " (" + fiche_etat(31) + ")"
        End If
        If Chaine <> "" Then
            'ajoute le saut de ligne
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        ' The act reference (20) and the photo reference (21) share the last line, which is left
        ' out when both are empty.
        If fiche_etat(20) <> "" Then
            Chaine = Chaine + "   Référence de l'acte : " + fiche_etat(20)
        End If
        If fiche_etat(21) <> "" Then
            Chaine = Chaine + "   Référence de la photo : " + fiche_etat(21)
        End If
        If Chaine <> "" Then
            Chaine = Chaine + cr_ori
            LigneChaine(NbLigne) = Chaine
            NbLigne = NbLigne + 1
        End If
        Chaine = ""
        EtatRecensement = NbLigne
    End Function


End Module
