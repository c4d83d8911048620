' Maintains three word dictionaries (0, 1 and 2) and drives keypress completion from them. sDico
' holds the words and iDico holds, for each word, the length of its shortest distinguishing
' prefix. iNbDicoGene, iNbDicoPrenom and iNbDicoNom hold the highest used index of each
' dictionary, with -1 meaning it has no words. TraitementMotsDicos matches typed letters against
' the prefixes that CaracteresMiniDicos computes and writes the full word back into the text box.
' The add and remove routines edit a dictionary in place, then call SauvegarderDicos and
' ChargerDicos, and SupprimerUneFiche removes the current record from ToutesLesFiches and updates
' every entry form.
Partial Module modOutils

    'Dictionnaires
    'Processus de saisie semi-automatique par dictionnaire
    ''' <param name="indice1">Valeur = 0 pour dicogene, 1 pour dicoprenom, 2 pour diconom</param>
    ''' <param name="indice2">nbdicogene ou dicoprenom ou diconom</param>
    Public Sub RangementAlphabetique(ByVal indice1 As Integer, ByVal indice2 As Integer)

        Dim i As Integer
        Dim test As Integer
        Dim temp As Integer

TriDico:
        ' test drops to 0 on any swap and the GoTo repeats the whole pass until a pass makes no
        ' swap; for example C,A,B becomes A,C,B, then A,B,C, and a third pass confirms the order.
        test = 1
        ' indice2 is the highest index, not a count, so the pass compares every neighbouring pair
        ' from 0 to indice2.
        For i = 1 To indice2
            ' Each swap moves the word and its iDico entry together, so the two arrays stay
            ' aligned by index.
            If String.Compare(sDico(indice1)(i - 1), sDico(indice1)(i)) = 1 Then
                test = 0
                ' Chaine is a module-wide string used here as the swap buffer, so whatever it held
                ' before is overwritten.
                Chaine = sDico(indice1)(i - 1)
                sDico(indice1)(i - 1) = sDico(indice1)(i)
                sDico(indice1)(i) = Chaine
                temp = iDico(indice1)(i - 1)
                iDico(indice1)(i - 1) = iDico(indice1)(i)
                iDico(indice1)(i) = temp
            End If
        Next i
        If test = 0 Then GoTo TriDico

    End Sub

    ''' <param name="indice1">Valeur = 0 pour dicogene, 1 pour dicoprenom, 2 pour diconom</param>
    ''' <param name="indice2">nbdicogene ou dicoprenom ou diconom</param>
    Public Sub CaracteresMiniDicos(ByVal indice1 As Integer, ByVal indice2 As Integer)

        Dim Mot1, Mot2 As String
        Dim i, k, j As Integer

        ' indice2 is again the highest index, and every word is compared against every other word
        ' of the same dictionary.
        For i = 0 To indice2
            ' j is the candidate prefix length and starts at 3, matching the three-letter minimum
            ' in TraitementMotsDicos; if j exceeds the word, the whole word length is stored
            ' instead.
            j = 3
1:          If j > sDico(indice1)(i).Length Then
                iDico(indice1)(i) = sDico(indice1)(i).Length
            Else
                Mot1 = sDico(indice1)(i).Substring(0, j)
                For k = 0 To indice2
                    If k <> i Then
                        ' Words shorter than j cannot clash at this length and are skipped.
                        If j <= sDico(indice1)(k).Length Then
                            Mot2 = sDico(indice1)(k).Substring(0, j)
                            ' Both substrings have length j, so Contains is true only when they
                            ' are equal; a clash lengthens the prefix and the GoTo rescans all
                            ' other words. Example: Marie and Martin share Mar, so Marie gets 4
                            ' (Mari); a stored Mar beside Marie keeps clashing until j is 4, past
                            ' its length, so it gets 3.
                            If Mot1.Contains(Mot2) Then
                                j += 1
                                GoTo 1
                            End If
                        End If
                    End If
                Next k
                ' Reached only when no other word of length j or more shares the first j letters.
                iDico(indice1)(i) = j
            End If
        Next i
    End Sub

    ''' <summary>
    '''  Traitement des mots de dictionnaire
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">KeyPressEventArgs pour contrôle des entrées</param>
    ''' <returns>Retourne True si le mot a été complété par le dictionnaire</returns>
    Public Function TraitementMotsDicos(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) As Boolean

        ' With dictionary use off, returns False at once without touching the static state below.
        If iniUtilisationDico = False Then
            TraitementMotsDicos = False
            Return TraitementMotsDicos
        End If

        ' These Static locals persist between keypresses: sMot and iPos track the word being
        ' typed, sNomObj its control, and the others record where the word began and the text as
        ' it stood before it.
        Static sMot As String = Nothing
        Static sChaineOriginale As String = Nothing
        Static sNomObj As String = Nothing
        Static iDebutSelection, iChoixNbCaraCorresp1, iChoixNbCaraCorresp2 As Integer
        Static iPos As Integer = 0

        Dim sMotAttendu As String
        Dim iNbreMotDico As Integer
        ' sender is late bound and must expose SelectionStart, SelectionLength, Text and Name like
        ' a TextBox.
        Dim iposCurseur As Integer = sender.SelectionStart
        Dim iReste As Short = Asc(e.KeyChar)
        Dim k As Integer
        Dim bControl As Boolean = Char.IsControl(e.KeyChar)

        Dim iNumObjet As Integer
        Dim sDebut, sFin As String
        Dim carlo As Char
        Dim tabCar() As Char
        Dim i As Integer
        Dim iLongueur As Integer

        'Determine l'objet concerné par le traitement dico
        'par défaut pour G, 0 pour G, 1 pour P, 2 pour N
        iNumObjet = 0
        iNbreMotDico = iNbDicoGene
        ' Prenom is tested before Nom, so a name containing both uses dictionary 1; any other name
        ' falls back to dictionary 0.
        If (sender.Name.Contains("Prenom")) = True Then
            iNumObjet = 1
            iNbreMotDico = iNbDicoPrenom
        ElseIf (sender.Name.Contains("Nom")) = True Then
            iNumObjet = 2
            iNbreMotDico = iNbDicoNom
        End If

        ' -1 means the chosen dictionary has no words, so nothing can be completed.
        If iNbreMotDico = -1 Then
            TraitementMotsDicos = False
            Exit Function
        End If

        ' Moving to another control discards a partly typed word.
        If sNomObj <> sender.Name Then
            iPos = 0
            sMot = ""
            sNomObj = sender.Name
        End If


        ' Backspace (8), Enter (13) and the listed separators end the current word, so the next
        ' character starts a fresh one.
        If iReste = 8 Or iReste = 13 Or e.KeyChar = " " Or e.KeyChar = "," Or e.KeyChar = "." Or e.KeyChar = "(" Or e.KeyChar = "'" Then
            iPos = 0
            sMot = ""
            TraitementMotsDicos = False
        Else

            ' On a word's first letter the text is captured as it was before typing, since
            ' KeyPress fires before the character reaches Text; any selected span that the letter
            ' will overwrite is cut out of that snapshot.
            If iPos = 0 Then
                iChoixNbCaraCorresp1 = sender.SelectionStart
                iChoixNbCaraCorresp2 = sender.SelectionLength
                iDebutSelection = iposCurseur
                sChaineOriginale = sender.Text

                If iChoixNbCaraCorresp2 <> 0 Then ' il y a un substring d'une chaineoriginale sélectionnée
                    sDebut = sChaineOriginale.Substring(0, iChoixNbCaraCorresp1)
                    sFin = sChaineOriginale.Substring(iChoixNbCaraCorresp1 + iChoixNbCaraCorresp2)
                    sChaineOriginale = sDebut & sFin
                End If

            End If
            ' sMot collects the typed characters; matching is tried only from the third one on.
            sMot = sMot & e.KeyChar
            iPos = iPos + 1
            If iPos < 3 Then 'minimum 3 caractères pour affichage dico
                TraitementMotsDicos = False
            Else
                ' Each entry is compared through its prefix of iDico characters, so completion
                ' fires as soon as the typed letters equal that prefix exactly, case included, and
                ' the first match in index order wins.
                For k = 0 To iNbreMotDico
                    'Complète le mot pour avoir une sous-séquence de N caractères
                    sMotAttendu = sDico(iNumObjet)(k).Substring(0, iDico(iNumObjet)(k))
                    'Recherche le mot dans le dictionnaire
                    Dim result As Integer = String.Compare(sMot, sMotAttendu)
                    sDebut = ""
                    sFin = ""
                    If result = 0 Then
                        ' The full word is inserted at iDebutSelection in the snapshot, which
                        ' discards the letters already typed and puts the whole entry in their
                        ' place.
                        If iDebutSelection = 0 Then
                            sDebut = ""
                            sFin = sChaineOriginale
                        ElseIf iDebutSelection = sChaineOriginale.Length Then
                            sDebut = sChaineOriginale
                            sFin = ""
                        ElseIf iDebutSelection <> 0 And iDebutSelection <> sChaineOriginale.Length Then
                            sDebut = sChaineOriginale.Substring(0, iDebutSelection)
                            sFin = sChaineOriginale.Substring(iDebutSelection)
                        End If

                        'sMot remplace par le mot autocomplété
                        'sender.SelectionStart ne prend plus la longueur de sMot mais posteriori

                        tabCar = sDico(iNumObjet)(k).ToCharArray
                        ' Underscores stored in entries are written to the text box as spaces.
                        For i = 0 To sDico(iNumObjet)(k).Length - 1 'Remplace _ par espace
                            carlo = tabCar(i)
                            If carlo = "_" Then tabCar(i) = " "
                        Next

                        sMot = New String(tabCar)
                        Chaine = sDebut & sMot
                        ' iLongueur is the caret position just after the inserted word.
                        iLongueur = Chaine.Length

                        iReste = 0

                        Chaine = Chaine & sFin
                        ' When iniUtilisationDicoSaisieActe is False the untyped remainder is left
                        ' selected. Example: snapshot Le plus a space (3 characters) and entry
                        ' Martin with prefix 4 give Chaine Le Martin, iLongueur 9, iReste 6-4=2,
                        ' so the caret goes to 7 with in selected.
                        If iniUtilisationDicoSaisieActe = False Then
#Region "Homogeneite"
                            iReste = sMot.Length - iDico(iNumObjet)(k)  'à remettre en cache s'il faut suivre le comportement de la saisie
                            iLongueur = iLongueur - iReste
#End Region
                        End If

                        ' Text is assigned before the selection, since assigning Text would reset
                        ' it; iReste 0 leaves the caret after the word with nothing selected.
                        sender.Text = Chaine
                        sender.SelectionLength = iReste
                        sender.SelectionStart = iLongueur

                        ' State is cleared so the next letter starts a new word; True tells the
                        ' caller that a completion was written.
                        iPos = 0
                        sMot = ""
                        If iniBeepDico Then Beep()
                        TraitementMotsDicos = True
                        Exit For
                    End If
                Next k
            End If
        End If

    End Function

    ''' <summary>
    ''' Ajout d'un mot au dictionnaire en cours
    ''' </summary>
    Public Sub AjouterMotsDicos()
        Dim noDico, nbDico As Integer
        ' Letters passed to SauvegarderDicos and ChargerDicos, indexed by dictionary number.
        Dim tMotsDicos() As String = {"G", "P", "N"}
        Dim sMot As String = ""

        noDico = iDicoInUse

        ' The word is read from the entry box of the current dictionary, and that box is emptied
        ' whether or not the word gets added.
        Select Case iDicoInUse
            Case 0
                nbDico = iNbDicoGene
                sMot = frmDictionnaire.txtMotChoisi1.Text
                frmDictionnaire.txtMotChoisi1.Text = ""
            Case 1
                nbDico = iNbDicoPrenom
                sMot = frmDictionnaire.txtMotChoisi2.Text
                frmDictionnaire.txtMotChoisi2.Text = ""
            Case 2
                nbDico = iNbDicoNom
                sMot = frmDictionnaire.txtMotChoisi3.Text
                frmDictionnaire.txtMotChoisi3.Text = ""
        End Select

        If sMot = "" Then
            Chaine = "Vous n'avez pas inscrit de mot à ajouter !"
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' An existing word is ignored without a message; otherwise both arrays grow by one slot,
        ' the word is appended with its iDico value left at 0 here, and the shared count is
        ' updated before saving and reloading.
        If ExisteMotsDicos(sMot) = False Then
            nbDico += 1
            ReDim Preserve sDico(noDico)(nbDico)
            ReDim Preserve iDico(noDico)(nbDico)
            sDico(noDico)(nbDico) = sMot
            Select Case iDicoInUse
                Case 0
                    iNbDicoGene = nbDico
                Case 1
                    iNbDicoPrenom = nbDico
                Case 2
                    iNbDicoNom = nbDico
            End Select
            SauvegarderDicos(tMotsDicos(noDico))
            ChargerDicos(tMotsDicos(noDico))
        End If
    End Sub

    ''' <summary>
    ''' Ajout d'un mot au dictionnaire indiqué
    ''' </summary>
    ''' <param name="nodico">Valeur = 0 pour dicogene, 1 pour dicoprenom, 2 pour diconom</param>
    ''' <param name="mot">Mot à ajouter</param>
    Public Sub AjouterMotsDicosContext(ByVal nodico As Integer, ByVal mot As String)
        Dim nbDico As Integer
        Dim tMotsDicos() As String = {"G", "P", "N"}

        Select Case nodico
            Case 0
                nbDico = iNbDicoGene
            Case 1
                nbDico = iNbDicoPrenom
            Case 2
                nbDico = iNbDicoNom
        End Select

        ' Unlike AjouterMotsDicos, a duplicate is reported to the user, and the lookup targets
        ' nodico rather than iDicoInUse.
        If ExisteMotsDicos(mot, nodico) Then
            Chaine = "Ce terme '" & mot & "' est déjà connu du dictionnaire !"
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Same append, count update, save and reload sequence as AjouterMotsDicos, applied to the
        ' given dictionary.
        nbDico += 1
        ReDim Preserve sDico(nodico)(nbDico)
        ReDim Preserve iDico(nodico)(nbDico)
        sDico(nodico)(nbDico) = mot
        Select Case nodico
            Case 0
                iNbDicoGene = nbDico
            Case 1
                iNbDicoPrenom = nbDico
            Case 2
                iNbDicoNom = nbDico
        End Select
        SauvegarderDicos(tMotsDicos(nodico))
        ChargerDicos(tMotsDicos(nodico))
    End Sub

    ''' <summary>
    ''' Suppresion d'un mot du dictionnaire en cours
    ''' </summary>
    Public Sub OterMotsDicos()
        Dim noDico, nbDico, k As Integer
        Dim tMotsDicos() As String = {"G", "P", "N"}
        Dim sMot As String = ""
        Dim tmpVerif As Boolean

        noDico = iDicoInUse

        Select Case iDicoInUse
            Case 0
                nbDico = iNbDicoGene
                sMot = frmDictionnaire.txtMotChoisi1.Text
                frmDictionnaire.txtMotChoisi1.Text = ""
            Case 1
                nbDico = iNbDicoPrenom
                sMot = frmDictionnaire.txtMotChoisi2.Text
                frmDictionnaire.txtMotChoisi2.Text = ""
            Case 2
                nbDico = iNbDicoNom
                sMot = frmDictionnaire.txtMotChoisi3.Text
                frmDictionnaire.txtMotChoisi3.Text = ""
        End Select

        ' An empty box ends the call, though the box was already cleared above.
        If sMot = "" Then
            Chaine = "Vous n'avez pas choisi ou inscrit de mot à supprimer !"
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Every matching entry is blanked first, so all duplicates of the word are removed.
        For k = 0 To nbDico
            If sMot = sDico(noDico)(k) Then
                sDico(noDico)(k) = ""
            End If
        Next k

        ' PurgerMotsDicos removes a single empty entry per call, so it repeats until none is
        ' found; entries that were already empty are dropped too.
        Do
            tmpVerif = PurgerMotsDicos("")
        Loop While (tmpVerif = True)

        SauvegarderDicos(tMotsDicos(noDico))
        ChargerDicos(tMotsDicos(noDico))
    End Sub

    ''' <summary>
    ''' Retire du dictionnaire en cours la première occurrence du mot
    ''' </summary>
    ''' <param name="mot">Mot à retirer</param>
    ''' <returns>True si un mot a été retiré</returns>
    Public Function PurgerMotsDicos(ByVal mot As String) As Boolean
        Dim noDico, nbDico, k, j As Integer
        Dim bPurge As Boolean = False

        noDico = iDicoInUse

        ' Always works on iDicoInUse, whatever dictionary the caller has in mind.
        Select Case iDicoInUse
            Case 0
                nbDico = iNbDicoGene
            Case 1
                nbDico = iNbDicoPrenom
            Case 2
                nbDico = iNbDicoNom
        End Select

        ' Entries after the first match shift down one place and the array shrinks by one, keeping
        ' the order. Example: a, empty, b with count 2 becomes a, b with count 1.
        For k = 0 To nbDico
            If sDico(noDico)(k) = mot Then
                For j = k To nbDico - 1
                    sDico(noDico)(j) = sDico(noDico)(j + 1)
                Next j
                ' The shared count is updated before the ReDim so it stays equal to the new
                ' highest index.
                nbDico -= 1
                Select Case iDicoInUse
                    Case 0
                        iNbDicoGene = nbDico
                    Case 1
                        iNbDicoPrenom = nbDico
                    Case 2
                        iNbDicoNom = nbDico
                End Select
                ReDim Preserve sDico(noDico)(nbDico)
                bPurge = True
                Exit For
            End If
        Next k

        Return bPurge
    End Function

    ''' <summary>
    ''' Indique si le mot existe dans le dictionnaire en cours
    ''' </summary>
    ''' <param name="mot">Mot recherché</param>
    ''' <param name="noDico">Dictionnaire cherché (0, 1 ou 2) ; par défaut celui en cours</param>
    Public Function ExisteMotsDicos(ByVal mot As String, Optional ByVal noDico As Integer = -1) As Boolean
        Dim nbDico, k As Integer
        Dim bExiste As Boolean = False

        ' -1, the default, selects the current dictionary.
        If noDico = -1 Then noDico = iDicoInUse

        Select Case noDico
            Case 0
                nbDico = iNbDicoGene
            Case 1
                nbDico = iNbDicoPrenom
            Case 2
                nbDico = iNbDicoNom
        End Select

        ' Linear scan over indices 0 to the stored highest index, stopping at the first equal
        ' entry.
        For k = 0 To nbDico
            If sDico(noDico)(k) = mot Then
                bExiste = True
                Exit For
            End If
        Next k

        Return bExiste
    End Function

    ''' <summary>
    ''' Suppression de la fiche en cours
    ''' </summary>
    Public Sub SupprimerUneFiche()
        Dim i As Integer

        ' Any answer other than No goes ahead; with YesNo buttons that means Yes.
        If MessageBox.Show("Etes vous sûr de vouloir supprimer cette fiche ?", "ATTENTION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.No Then
            ' Deleting the last record moves the current index back one; otherwise later records
            ' shift down and the current index now shows the record that followed. Example:
            ' NbFiche 5, current 3: records 4 and 5 move to 3 and 4, and NbFiche becomes 4.
            If NoFicheEnCours = NbFiche Then
                NoFicheEnCours = NoFicheEnCours - 1
            Else
                For i = NoFicheEnCours To NbFiche - 1
                    ToutesLesFiches(i) = ToutesLesFiches(i + 1)
                Next i
            End If
            NbFiche = NbFiche - 1
            ' The array upper bound is kept equal to NbFiche.
            ReDim Preserve ToutesLesFiches(NbFiche)

            ' Every form's record selector gets the new maximum, whichever form is in use.
            frmNaissance.lstNNumeroFiche.Maximum = NbFiche
            frmMariage.lstMNumeroFiche.Maximum = NbFiche
            frmDeces.lstDNumeroFiche.Maximum = NbFiche
            frmNotaire3.lstN3NumeroFiche.Maximum = NbFiche
            frmNotaire1.lstN1NumeroFiche.Maximum = NbFiche
            frmNotaire2.lstN2NumeroFiche.Maximum = NbFiche
            frmRecensement.lstReNumeroFiche.Maximum = NbFiche

            ' Each negative TypeFicheEnCours value selects the form whose count label and record
            ' buttons are refreshed, with -2 and -6 both handled by frmMariage.
            If TypeFicheEnCours < 0 Then
                Visibilite_Menus_Fichier_Outils(2)
                Select Case TypeFicheEnCours
                    Case -1
                        frmNaissance.lblNNbFiche.Text = NbFiche.ToString()
                        frmNaissance.lblNNbFiche.Enabled = True
                        frmNaissance.lstNNumeroFiche.Enabled = True
                        frmNaissance.btnNFrereSoeur.Enabled = True
                        frmNaissance.btnNInsererFiche.Enabled = True
                        frmNaissance.btnNNouvelleFiche.Enabled = True
                        frmNaissance.btnNSupprimerFiche.Enabled = True
                        frmNaissance.btnNValiderFiche.Enabled = True
                    Case -2, -6
                        frmMariage.lblMNbFiche.Text = NbFiche.ToString()
                        frmMariage.lblMNbFiche.Enabled = True
                        frmMariage.lstMNumeroFiche.Enabled = True
                        frmMariage.btnMFrereSoeur.Enabled = True
                        frmMariage.btnMInsererFiche.Enabled = True
                        frmMariage.btnMNouvelleFiche.Enabled = True
                        frmMariage.btnMSupprimerFiche.Enabled = True
                        frmMariage.btnMValiderFiche.Enabled = True
                    Case -3
                        frmDeces.lblDNbFiche.Text = NbFiche.ToString()
                        frmDeces.lblDNbFiche.Enabled = True
                        frmDeces.lstDNumeroFiche.Enabled = True
                        frmDeces.btnDInsererFiche.Enabled = True
                        frmDeces.btnDNouvelleFiche.Enabled = True
                        frmDeces.btnDSupprimerFiche.Enabled = True
                        frmDeces.btnDValiderFiche.Enabled = True
                    Case -4
                        frmNotaire1.lblN1NbFiche.Text = NbFiche.ToString()
                        frmNotaire1.lblN1NbFiche.Enabled = True
                        frmNotaire1.lstN1NumeroFiche.Enabled = True
                        frmNotaire1.btnN1InsererFiche.Enabled = True
                        frmNotaire1.btnN1NouvelleFiche.Enabled = True
                        frmNotaire1.btnN1SupprimerFiche.Enabled = True
                        frmNotaire1.btnN1ValiderFiche.Enabled = True
                    Case -5
                        frmNotaire2.lblN2NbFiche.Text = NbFiche.ToString()
                        frmNotaire2.lblN2NbFiche.Enabled = True
                        frmNotaire2.lstN2NumeroFiche.Enabled = True
                        frmNotaire2.btnN2InsererFiche.Enabled = True
                        frmNotaire2.btnN2NouvelleFiche.Enabled = True
                        frmNotaire2.btnN2SupprimerFiche.Enabled = True
                        frmNotaire2.btnN2ValiderFiche.Enabled = True
                    Case -7
                        frmNotaire3.lblN3NbFiche.Text = NbFiche.ToString()
                        frmNotaire3.lblN3NbFiche.Enabled = True
                        frmNotaire3.lstN3NumeroFiche.Enabled = True
                        frmNotaire3.btnN3InsererFiche.Enabled = True
                        frmNotaire3.btnN3NouvelleFiche.Enabled = True
                        frmNotaire3.btnN3SupprimerFiche.Enabled = True
                        frmNotaire3.btnN3ValiderFiche.Enabled = True
                    Case -8
                        frmRecensement.lblReNbFiche.Text = NbFiche.ToString()
                        frmRecensement.lblReNbFiche.Enabled = True
                        frmRecensement.lstReNumeroFiche.Enabled = True
                        frmRecensement.btnReInsererFiche.Enabled = True
                        frmRecensement.btnReNouvelleFiche.Enabled = True
                        frmRecensement.btnReSupprimerFiche.Enabled = True
                        frmRecensement.btnReValiderFiche.Enabled = True
                End Select
            End If

            ' The record is marked as validated before ChoixAffichageFiche shows the record now at
            ' NoFicheEnCours.
            bFicheValidee = True
            ChoixAffichageFiche(NoFicheEnCours)
        End If
    End Sub
End Module
