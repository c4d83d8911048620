Partial Module modOutils
    ''' <summary>
    ''' Validates the death form, copies its fields into Fiche(0) to Fiche(49) and marks invalid
    ''' ones through ErrorProviderD. Returns False on any failure, and True in search or import mode
    ''' without saving. Otherwise it saves through ValiderToutesFiches and returns True.
    ''' </summary>
    Public Function ValiderFicheDeces(ByVal demande As Boolean) As Boolean

        Dim err As ErrorProvider = frmDeces.ErrorProviderD
        Dim bOK As Boolean = True

        ' Returns True at once, leaving Fiche and the form untouched, when the current record is
        ' not a death record (3, -3 or -30).
        If TypeFicheEnCours <> 3 And TypeFicheEnCours <> -3 And TypeFicheEnCours <> -30 Then Return True

        'on mémorise la dernière position de la fenêtre...
        PositionFenetreX = frmDeces.Location.X
        PositionFenetreY = frmDeces.Location.Y

        ' These run before the loop, so whatever they do to each first name and surname pair
        ' happens before that text is validated and copied.
        VerificationPrenomPatronymeNonNuls(frmDeces.txtDPrenomLui, frmDeces.txtDNomLui)
        VerificationPrenomPatronymeNonNuls(frmDeces.txtDPrenomPereLui, frmDeces.txtDNomPereLui)
        VerificationPrenomPatronymeNonNuls(frmDeces.txtDPrenomMereLui, frmDeces.txtDNomMereLui)
        VerificationPrenomPatronymeNonNuls(frmDeces.txtDPrenomConjointLui, frmDeces.txtDNomConjointLui)
        VerificationPrenomPatronymeNonNuls(frmDeces.txtDPrenomT1, frmDeces.txtDNomT1)
        VerificationPrenomPatronymeNonNuls(frmDeces.txtDPrenomT2, frmDeces.txtDNomT2)
        VerificationPrenomPatronymeNonNuls(frmDeces.txtDPrenomT3, frmDeces.txtDNomT3)
        VerificationPrenomPatronymeNonNuls(frmDeces.txtDPrenomT4, frmDeces.txtDNomT4)

        'on vérifie les data de la composante "TUPLE" frmDeces

        For i As Integer = 0 To 49

            'on initialise le champ
            Fiche(i) = ""

            ' Every slot is emptied first, so slots without a case (12 to 19, 36, 45 to 47) never
            ' keep values from the previous record.
            Select Case i

                Case 0 'type d'acte
                    Select Case frmDeces.txtDTypeActe.SelectedIndex
                        ' With no type chosen a message appears and bOK is cleared. Fiche(0)
                        ' stays empty, so the presence check after the loop is skipped.
                        Case -1
                            MessageBox.Show("Le type d'acte n'a pas été choisi !", "Attention")
                            bOK = False
                        Case 0
                            Fiche(i) = "S"
                        Case 1
                            Fiche(i) = "D"
                        Case 2
                            Fiche(i) = "MPF"
                        Case 3
                            Fiche(i) = "T"
                        Case 4
                            Fiche(i) = "W"
                        Case Else
                    End Select
                    frmDeces.txtDTypeActe.ForeColor = Color.Black


                Case 1  'date Jour
                    ' bOK is only ever cleared, never set back to True, so later fields are still
                    ' checked and marked after an earlier one fails.
                    If TraiterValiderChampDate(frmDeces.txtDJour, err, 1) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDJour.Text

                Case 2  'date Mois
                    If TraiterValiderChampDate(frmDeces.txtDMois, err, 2) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDMois.Text

                Case 3  'date Année
                    If TraiterValiderChampDate(frmDeces.txtDAnnee, err, 3) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDAnnee.Text

                Case 4 'Prenom personne
                    If TraiterValiderChampPrenom(frmDeces.txtDPrenomLui, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDPrenomLui.Text

                Case 5 'Patronyme
                    If TraiterValiderChampPatronyme(frmDeces.txtDNomLui, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNomLui.Text

                Case 6 'PrenomPere
                    If TraiterValiderChampPrenom(frmDeces.txtDPrenomPereLui, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDPrenomPereLui.Text

                Case 7 'NomPere
                    If TraiterValiderChampPatronyme(frmDeces.txtDNomPereLui, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNomPereLui.Text

                Case 8    'PrenomMere
                    If TraiterValiderChampPrenom(frmDeces.txtDPrenomMereLui, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDPrenomMereLui.Text

                Case 9    'NomMere
                    If TraiterValiderChampPatronyme(frmDeces.txtDNomMereLui, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNomMereLui.Text


                Case 10   'Prenom conjoint
                    If TraiterValiderChampPrenom(frmDeces.txtDPrenomConjointLui, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDPrenomConjointLui.Text

                Case 11   'Patronyme conjoint
                    If TraiterValiderChampPatronyme(frmDeces.txtDNomConjointLui, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNomConjointLui.Text

                Case 20 'Ref Acte
                    If TraiterValiderChampNote(frmDeces.txtDRefActe, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDRefActe.Text

                Case 21 'Ref Photo
                    If TraiterValiderChampNote(frmDeces.txtDRefPhoto, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDRefPhoto.Text

                Case 22 'Lieu complet
                    If TraiterValiderChampNote(frmDeces.txtDLieu, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDLieu.Text

                Case 23  'T1
                    If TraiterValiderChampPrenom(frmDeces.txtDPrenomT1, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDPrenomT1.Text

                Case 24  'T1
                    If TraiterValiderChampPatronyme(frmDeces.txtDNomT1, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNomT1.Text

                Case 25  'T2
                    If TraiterValiderChampPrenom(frmDeces.txtDPrenomT2, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDPrenomT2.Text

                Case 26  'T2
                    If TraiterValiderChampPatronyme(frmDeces.txtDNomT2, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNomT2.Text

                Case 27  'T3
                    If TraiterValiderChampPrenom(frmDeces.txtDPrenomT3, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDPrenomT3.Text

                Case 28  'T3
                    If TraiterValiderChampPatronyme(frmDeces.txtDNomT3, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNomT3.Text

                Case 29  'T4
                    If TraiterValiderChampPrenom(frmDeces.txtDPrenomT4, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDPrenomT4.Text

                Case 30  'T4
                    If TraiterValiderChampPatronyme(frmDeces.txtDNomT4, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNomT4.Text

                Case 31 'Note personnelle
                    If TraiterValiderChampNote(frmDeces.txtDNoteLui, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNoteLui.Text

                Case 32 'Note conjoint
                    If TraiterValiderChampNote(frmDeces.txtDNoteConjointLui, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNoteConjointLui.Text

                Case 33 'Note Pere
                    If TraiterValiderChampNote(frmDeces.txtDNotePereLui, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNotePereLui.Text

                Case 34 'Note Mere
                    If TraiterValiderChampNote(frmDeces.txtDNoteMereLui, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNoteMereLui.Text

                Case 35 'Sexe
                    If TraiterValiderChampSexe(frmDeces.txtDSexe, err) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDSexe.Text

                Case 37 'Note T1
                    If TraiterValiderChampNote(frmDeces.txtDNoteT1, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNoteT1.Text

                Case 38 'Note T2
                    If TraiterValiderChampNote(frmDeces.txtDNoteT2, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNoteT2.Text

                Case 39 'Note T3
                    If TraiterValiderChampNote(frmDeces.txtDNoteT3, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNoteT3.Text

                Case 40 'Note T4
                    If TraiterValiderChampNote(frmDeces.txtDNoteT4, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDNoteT4.Text

                Case 41 'Note Général
                    ' The check sees the text with its line breaks, and only the stored copy turns
                    ' them into $. Afterwards a $ typed in the note cannot be told apart from a
                    ' break.
                    If TraiterValiderChampNote(frmDeces.txtDNoteGene, err, 512) = False Then bOK = False
                    'toutes les notes multilignes sont formatées avec un $ entre chaque ligne
                    Fiche(i) = frmDeces.txtDNoteGene.Text.Replace(vbNewLine, "$").Replace(vbLf, "$")

                Case 42 'Date réelle
                    If TraiterValiderChampNote(frmDeces.txtDDateReelle, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDDateReelle.Text

                Case 43 'photo
                    If TraiterValiderChampNote(frmDeces.txtDCheminPhoto, err, 512) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDCheminPhoto.Text

                Case 44 'Evaluation date
                    If TraiterValiderChampNote(frmDeces.txtDEvaluationDate, err, 150) = False Then bOK = False
                    Fiche(i) = frmDeces.txtDEvaluationDate.Text

                Case 48 'Souvenir
                    ' Stored as the text True or False, with no validation.
                    Fiche(i) = (frmDeces.chkSouvenir.Checked).ToString

                Case 49 'type depuis FicheEntete
                    ' Slot 49 comes from FicheEntete(1), not from this form.
                    Fiche(i) = FicheEntete(1)

                Case Else

            End Select

        Next 'i

        'On vérifie si la fiche est suffisament renseignée
        If Fiche(0) = "S" Or Fiche(0) = "D" Or Fiche(0) = "MPF" Then
            ' Only types S, D and MPF require the deceased's first name and surname. T, W and an
            ' empty type pass without them.
            If VerificationPresencePersonnage(frmDeces.txtDPrenomLui, frmDeces.txtDNomLui, err) = False Then bOK = False
        End If

        'on active/désactive les boutons de manipulation de fiche suivant bOK
        frmDeces.lstDNumeroFiche.Enabled = bOK
        frmDeces.lblDNbFiche.Enabled = bOK
        frmDeces.btnDInsererFiche.Enabled = bOK
        frmDeces.btnDNouvelleFiche.Enabled = bOK
        frmDeces.btnDSupprimerFiche.Enabled = bOK
        ' The validate button is enabled whatever bOK is, so validation can be run again after
        ' corrections.
        frmDeces.btnDValiderFiche.Enabled = True

        ' Fiche already holds this form's values at this point, invalid ones included. A failure
        ' only clears bFicheValidee and skips the save.
        If bOK = False Then
            bFicheValidee = False
            Return False
        Else
            ' In search or import mode nothing is saved. The form is hidden and True is returned
            ' before TypeFicheEnCours is set, before ValiderToutesFiches runs and before AnneeOld
            ' changes. Only the normal path below turns -3 or -30 into 3 before saving.
            If bFlagRecherche Or bImportation Then
                'Si c'est un seul écran de recherche
                bDemandeFermetureFenetre = True
                'Masquer la fenetre modale
                frmDeces.Visible = False
                'On remet à jour la couleur de la fenêtre principale...
                bFenetreModale = False
                Return True
            End If

            ' if everything is fine, write the data to final array
            TypeFicheEnCours = 3

            'on valide.........
            ValiderToutesFiches(demande)

            'on met à jour AnneeOld
            AnneeOld = frmDeces.txtDAnnee.Text

            'la fiche vient d'être validée au cas où...
            bFicheValidee = True

            'on remet les menus fichier et outils lorsque l'on valide la dernière saisie
            'ainsi le doublon peur survenir sans que la fiche ne soit vidée
            Visibilite_Menus_Fichier_Outils(2)
            ' bOK is always True on this path.
            Return bOK
        End If
    End Function


    ''' <summary>
    ''' Same flow as ValiderFicheDeces for the notary deed form, using ErrorProviderN3 and record
    ''' type 7.
    ''' </summary>
    Public Function ValiderFicheNotaire3(ByVal demande As Boolean) As Boolean

        Dim err As ErrorProvider = frmNotaire3.ErrorProviderN3
        Dim bOK As Boolean = True

        ' Returns True at once, leaving Fiche and the form untouched, when the current record is
        ' not a notary deed (7, -7 or -70).
        If TypeFicheEnCours <> 7 And TypeFicheEnCours <> -7 And TypeFicheEnCours <> -70 Then Return True

        'on mémorise la dernière position de la fenêtre...
        PositionFenetreX = frmNotaire3.Location.X
        PositionFenetreY = frmNotaire3.Location.Y

        ' Only the notary and person 1 get this pre-check; persons 2 to 4 are still validated in
        ' the loop.
        VerificationPrenomPatronymeNonNuls(frmNotaire3.txtN3PrenomNotaire, frmNotaire3.txtN3NomNotaire)
        VerificationPrenomPatronymeNonNuls(frmNotaire3.txtN3PrenomPersonne1, frmNotaire3.txtN3NomPersonne1)

        'on vérifie les data de la frmNotaire3

        For i As Integer = 0 To 49

            'on initialise le champ
            Fiche(i) = ""

            ' Slots without a case here (14 to 19, 22 to 30, 36 to 40, 44 to 47) stay empty.
            Select Case i

                Case 0 'type d'acte
                    ' The notary deed has no type selector, so slot 0 is always N30.
                    Fiche(i) = "N30"

                Case 1  'date Jour
                    If TraiterValiderChampDate(frmNotaire3.txtN3Jour, err, 1) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3Jour.Text

                Case 2  'date Mois
                    If TraiterValiderChampDate(frmNotaire3.txtN3Mois, err, 2) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3Mois.Text

                Case 3  'date Année
                    If TraiterValiderChampDate(frmNotaire3.txtN3Annee, err, 3) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3Annee.Text

                Case 4 'Prenom notaire
                    If TraiterValiderChampPrenom(frmNotaire3.txtN3PrenomNotaire, err) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3PrenomNotaire.Text

                Case 5 'Patronyme notaire
                    If TraiterValiderChampPatronyme(frmNotaire3.txtN3NomNotaire, err) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3NomNotaire.Text

                Case 6 'Prenom personne 1
                    If TraiterValiderChampPrenom(frmNotaire3.txtN3PrenomPersonne1, err) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3PrenomPersonne1.Text

                Case 7 'Nom personne 1
                    If TraiterValiderChampPatronyme(frmNotaire3.txtN3NomPersonne1, err) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3NomPersonne1.Text

                Case 8    'Prenom personne 2
                    If TraiterValiderChampPrenom(frmNotaire3.txtN3PrenomPersonne2, err) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3PrenomPersonne2.Text

                Case 9    'Nom personne 2
                    If TraiterValiderChampPatronyme(frmNotaire3.txtN3NomPersonne2, err) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3NomPersonne2.Text


                Case 10   'Prenom personne 3
                    If TraiterValiderChampPrenom(frmNotaire3.txtN3PrenomPersonne3, err) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3PrenomPersonne3.Text

                Case 11   'Nom personne 3
                    If TraiterValiderChampPatronyme(frmNotaire3.txtN3NomPersonne3, err) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3NomPersonne3.Text

                Case 12  'Prenom personne 4
                    If TraiterValiderChampPrenom(frmNotaire3.txtN3PrenomPersonne4, err) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3PrenomPersonne4.Text

                Case 13   'nom personne 4
                    If TraiterValiderChampPatronyme(frmNotaire3.txtN3NomPersonne4, err) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3NomPersonne4.Text

                Case 20 'Ref Acte
                    If TraiterValiderChampNote(frmNotaire3.txtN3RefActe, err, 150) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3RefActe.Text

                Case 21 'Ref Photo
                    If TraiterValiderChampNote(frmNotaire3.txtN3RefPhoto, err, 150) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3RefPhoto.Text

                Case 31 'Note notaire
                    If TraiterValiderChampNote(frmNotaire3.txtN3NoteNotaire, err, 150) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3NoteNotaire.Text

                Case 32 'Note personne1
                    If TraiterValiderChampNote(frmNotaire3.txtN3NotePersonne1, err, 150) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3NotePersonne1.Text

                Case 33 'Note Personne2
                    If TraiterValiderChampNote(frmNotaire3.txtN3NotePersonne2, err, 150) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3NotePersonne2.Text

                Case 34 'Note Personne3
                    If TraiterValiderChampNote(frmNotaire3.txtN3NotePersonne3, err, 150) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3NotePersonne3.Text

                ' Slot meanings depend on the record type. Here 35 is a note, while the death form
                ' stores the sex in 35, and 42 holds the nature of the deed instead of the real
                ' date.
                Case 35 'Note Personne4
                    If TraiterValiderChampNote(frmNotaire3.txtN3NotePersonne4, err, 150) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3NotePersonne4.Text

                Case 41 'Note Général
                    ' The check sees the text with its line breaks, and only the stored copy turns
                    ' them into $. Afterwards a $ typed in the note cannot be told apart from a
                    ' break.
                    If TraiterValiderChampNote(frmNotaire3.txtN3NoteGene, err, 512) = False Then bOK = False
                    'toutes les notes multilignes sont formatées avec un $ entre chaque ligne
                    Fiche(i) = frmNotaire3.txtN3NoteGene.Text.Replace(vbNewLine, "$").Replace(vbLf, "$")

                Case 42 'Nature acte
                    If TraiterValiderChampNote(frmNotaire3.txtN3NatureMinute, err, 150) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3NatureMinute.Text

                Case 43 'photo
                    If TraiterValiderChampNote(frmNotaire3.txtN3CheminPhoto, err, 512) = False Then bOK = False
                    Fiche(i) = frmNotaire3.txtN3CheminPhoto.Text

                Case 48 'Souvenir
                    Fiche(i) = (frmNotaire3.chkSouvenir.Checked).ToString

                Case 49 'type depuis FicheEntete
                    Fiche(i) = FicheEntete(1)

                Case Else

            End Select

        Next 'i

        'On vérifie si la fiche est suffisament renseignée
        If VerificationPresencePersonnage(frmNotaire3.txtN3PrenomNotaire, frmNotaire3.txtN3NomNotaire, err) = False Then bOK = False
        ' The notary and person 1 are always required, whatever the deed. The death form makes
        ' this check depend on the type instead.
        If VerificationPresencePersonnage(frmNotaire3.txtN3PrenomPersonne1, frmNotaire3.txtN3NomPersonne1, err) = False Then bOK = False

        'on active/désactive les boutons de manipulation de fiche suivant bOK
        frmNotaire3.lstN3NumeroFiche.Enabled = bOK
        frmNotaire3.lblN3NbFiche.Enabled = bOK
        frmNotaire3.btnN3InsererFiche.Enabled = bOK
        frmNotaire3.btnN3NouvelleFiche.Enabled = bOK
        frmNotaire3.btnN3SupprimerFiche.Enabled = bOK
        ' The validate button is enabled whatever bOK is, so validation can be run again after
        ' corrections.
        frmNotaire3.btnN3ValiderFiche.Enabled = True

        If bOK = False Then
            bFicheValidee = False
            Return False
        Else

            If bFlagRecherche Or bImportation Then
                'Si c'est un seul écran de recherche
                bDemandeFermetureFenetre = True
                'Masquer la fenetre modale
                frmNotaire3.Visible = False
                'On remet à jour la couleur de la fenêtre principale...
                bFenetreModale = False
                Return True
            End If

            ' if everything is fine, write the data to final array
            TypeFicheEnCours = 7

            'on valide.........
            ValiderToutesFiches(demande)

            'on met à jour AnneeOld
            AnneeOld = frmNotaire3.txtN3Annee.Text

            'la fiche vient d'être validée au cas où...
            bFicheValidee = True

            'on remet les menus fichier et outils lorsque l'on valide la dernière saisie
            'ainsi le doublon peur survenir sans que la fiche ne soit vidée
            Visibilite_Menus_Fichier_Outils(2)
            ' bOK is always True on this path.
            Return bOK
        End If
    End Function

End Module
