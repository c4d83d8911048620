Option Strict Off
Option Explicit On
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf


Partial Module modOutils

    '###############################################################################
    '                    MODOUTILS : NOTAIRES
    '###############################################################################

    Function ValiderFicheNotaire2(ByVal demande As Boolean) As Boolean

        '###AIDE_ValiderFicheNotaire2
        'Cette fonction exécute le contrôle de saisie de la fiche courante.
        'Cette fonction renvoie TRUE si la fiche est valide, FALSE si fiche invalide.

        'Déclaration des variables
        Dim i As Integer
        Dim Trouve As Boolean
        Dim sErreur As System.Windows.Forms.ErrorProvider

        'Initialisations
        sErreur = frmNotaire2.ErrorProviderN2
        Trouve = True

        'Vérifier d'abord que nous travaillons bien sur une fiche Notaire2
        If TypeFicheEnCours <> 5 And TypeFicheEnCours <> -5 And TypeFicheEnCours <> -50 Then
            '------------------------------------------------------------------------
            'Code pour une autre fiche
            '------------------------------------------------------------------------
            ValiderFicheNotaire2 = True
            Exit Function
        End If

        'Sauvegarder la position X de la fenêtre.
        PositionFenetreX = frmNotaire2.Location.X
        ' Both coordinates are saved, although the comment above mentions only X.
        PositionFenetreY = frmNotaire2.Location.Y

        'Vérification de la non nullité du prénom et du patronyme (formatage "à la volée" des champs prénom et patronyme pour éviter les doublons)') (All)
        VerificationPrenomPatronymeNonNuls(frmNotaire2.txtN2PrenomVendeur, frmNotaire2.txtN2NomVendeur)
        VerificationPrenomPatronymeNonNuls(frmNotaire2.txtN2PrenomAcheteur, frmNotaire2.txtN2NomAcheteur)
        VerificationPrenomPatronymeNonNuls(frmNotaire2.txtN2PrenomT1, frmNotaire2.txtN2NomT1)
        VerificationPrenomPatronymeNonNuls(frmNotaire2.txtN2PrenomT2, frmNotaire2.txtN2NomT2)
        VerificationPrenomPatronymeNonNuls(frmNotaire2.txtN2PrenomT3, frmNotaire2.txtN2NomT3)
        VerificationPrenomPatronymeNonNuls(frmNotaire2.txtN2PrenomT4, frmNotaire2.txtN2NomT4)

        'Validation de chaque champ de l'interface du grenier et récupération de ces données dans la table fiche.
        For i = 0 To 49
            ' Every slot is reset first, so indexes with no Case below (for example 6 to 11 or 14
            ' to 19) are always stored empty.
            Fiche(i) = ""
            Select Case i

                Case 0 'Type d'actes
                    ' The stored type code is "N2" followed by the list index, so index 0 gives
                    ' "N20" and index 4 gives "N24".
                    Select Case frmNotaire2.txtN2TypeActe.SelectedIndex
                        Case -1
                            MessageBox.Show("Le type d'acte n'a pas été choisi !", "Attention")
                            Trouve = False
                        Case 0
                            Fiche(i) = "N20"
                        Case 1
                            Fiche(i) = "N21"
                        Case 2
                            Fiche(i) = "N22"
                        Case 3
                            Fiche(i) = "N23"
                        Case 4
                            Fiche(i) = "N24"
                    End Select
                    frmNotaire2.txtN2TypeActe.ForeColor = Color.Black

                Case 1 'Jour
                    ' A failure only clears Trouve and never exits the loop. Every field is
                    ' checked, so all faulty boxes are flagged in one pass.
                    If TraiterValiderChampDate(frmNotaire2.txtN2Jour, sErreur, 1) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2Jour.Text

                Case 2 'Mois
                    If TraiterValiderChampDate(frmNotaire2.txtN2Mois, sErreur, 2) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2Mois.Text

                Case 3 'Annee
                    If TraiterValiderChampDate(frmNotaire2.txtN2Annee, sErreur, 3) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2Annee.Text

                Case 4 'Prénom Vendeur
                    If TraiterValiderChampPrenom(frmNotaire2.txtN2PrenomVendeur, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2PrenomVendeur.Text

                Case 5 'Patronyme Vendeur
                    If TraiterValiderChampPatronyme(frmNotaire2.txtN2NomVendeur, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NomVendeur.Text

                Case 12 'Prénom Acheteur
                    If TraiterValiderChampPrenom(frmNotaire2.txtN2PrenomAcheteur, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2PrenomAcheteur.Text

                Case 13 'Patronyme Acheteur
                    If TraiterValiderChampPatronyme(frmNotaire2.txtN2NomAcheteur, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NomAcheteur.Text

                Case 20 'Référence de l'acte
                    If TraiterValiderChampNote(frmNotaire2.txtN2RefActe, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2RefActe.Text

                Case 21 'Référence de la Photo
                    If TraiterValiderChampNote(frmNotaire2.txtN2RefPhoto, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2RefPhoto.Text

                Case 23 'Prénom T1
                    If TraiterValiderChampPrenom(frmNotaire2.txtN2PrenomT1, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2PrenomT1.Text

                Case 24 'Patronyme T1
                    If TraiterValiderChampPatronyme(frmNotaire2.txtN2NomT1, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NomT1.Text

                Case 25 'Prénom T2
                    If TraiterValiderChampPrenom(frmNotaire2.txtN2PrenomT2, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2PrenomT2.Text

                Case 26 'Patronyme T2
                    If TraiterValiderChampPatronyme(frmNotaire2.txtN2NomT2, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NomT2.Text

                Case 27 'Prénom T3
                    If TraiterValiderChampPrenom(frmNotaire2.txtN2PrenomT3, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2PrenomT3.Text

                Case 28 'Patronyme T3
                    If TraiterValiderChampPatronyme(frmNotaire2.txtN2NomT3, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NomT3.Text

                Case 29 'Prénom T4
                    If TraiterValiderChampPrenom(frmNotaire2.txtN2PrenomT4, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2PrenomT4.Text

                Case 30 'Patronyme T4
                    If TraiterValiderChampPatronyme(frmNotaire2.txtN2NomT4, sErreur) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NomT4.Text

                Case 31 'Note Vendeur
                    If TraiterValiderChampNote(frmNotaire2.txtN2NoteVendeur, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NoteVendeur.Text

                Case 32 'Note Acheteur
                    If TraiterValiderChampNote(frmNotaire2.txtN2NoteAcheteur, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NoteAcheteur.Text

                Case 37 'Note T1
                    If TraiterValiderChampNote(frmNotaire2.txtN2NoteT1, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NoteT1.Text

                Case 38 'Note T2
                    If TraiterValiderChampNote(frmNotaire2.txtN2NoteT2, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NoteT2.Text

                Case 39 'Note T3
                    If TraiterValiderChampNote(frmNotaire2.txtN2NoteT3, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NoteT3.Text

                Case 40 'Note T4
                    If TraiterValiderChampNote(frmNotaire2.txtN2NoteT4, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NoteT4.Text

                Case 41 'Note Gen (Zone MultiLine)
                    If TraiterValiderChampNote(frmNotaire2.txtN2NoteGene, sErreur, 512) = False Then Trouve = False
                    ' Line breaks are stored as "$", which keeps the multi-line note in a single
                    ' field value.
                    Fiche(i) = frmNotaire2.txtN2NoteGene.Text.Replace(vbCrLf, "$").Replace(vbLf, "$")

                Case 42 'Nature de la minute
                    If TraiterValiderChampNote(frmNotaire2.txtN2NatureMinute, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2NatureMinute.Text

                Case 43 'Chemin photo dans la DB
                    If TraiterValiderChampNote(frmNotaire2.txtN2CheminPhoto, sErreur, 512) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2CheminPhoto.Text

                Case 44 'Notaire
                    If TraiterValiderChampNote(frmNotaire2.txtN2Notaire, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmNotaire2.txtN2Notaire.Text

                Case 48 'CheckSouvenir
                    ' With Option Strict Off the Boolean is turned into its string form, "True" or
                    ' "False".
                    Fiche(i) = frmNotaire2.chkSouvenir.Checked

                Case 49 'Champ entete
                    Fiche(i) = FicheEntete(1)

                    'Inutile de rajouter d'autres 'case' ou de modifier les lignes 48 et 49 car on arrête le balayage des champs à 50 (valeur de NbChamps)

            End Select
        Next i

        'On ajoute une vérification sur la présence de personnages
        If VerificationPresencePersonnage(frmNotaire2.txtN2PrenomVendeur, frmNotaire2.txtN2NomVendeur, sErreur) = False Then
            Trouve = False
        End If
        If VerificationPresencePersonnage(frmNotaire2.txtN2PrenomAcheteur, frmNotaire2.txtN2NomAcheteur, sErreur) = False Then
            Trouve = False
        End If

        'Traiter la troisième grande partie de la fiche, la Zone PopConteneur
        frmNotaire2.lstN2NumeroFiche.Enabled = Trouve
        frmNotaire2.lblN2NbFiche.Enabled = Trouve
        frmNotaire2.btnN2InsererFiche.Enabled = Trouve
        frmNotaire2.btnN2NouvelleFiche.Enabled = Trouve
        frmNotaire2.btnN2SupprimerFiche.Enabled = Trouve

        'Terminer la validation par une page écran propre.
        frmNotaire2.btnN2ValiderFiche.Enabled = True

        If Trouve = False Then
            bFicheValidee = False
            ValiderFicheNotaire2 = False
        Else
            'Empêcher la validation si nous sommes en mode 'Recherche'

            If bFlagRecherche = True Or bImportation Then
                bDemandeFermetureFenetre = True
                frmNotaire2.Visible = False
                bFenetreModale = False
                ValiderFicheNotaire2 = True
            Else
                ' Negative values (-5 or -50) are set back to 5 before ValiderToutesFiches runs.
                TypeFicheEnCours = 5
                ValiderToutesFiches(demande)
                'Stocker provisoirement la date de l'acte écrit, avant un éventuel changement de fiche
                AnneeOld = CInt(frmNotaire2.txtN2Annee.Text)
                bFicheValidee = True
                Visibilite_Menus_Fichier_Outils(2)
                ValiderFicheNotaire2 = Trouve
            End If
        End If

    End Function

    Function ValiderFicheRecensement(ByVal demande As Boolean) As Boolean

        '###AIDE_ValiderFicheRecensement
        'Cette fonction exécute le contrôle de saisie de la fiche courante.
        'Cette fonction renvoie TRUE si la fiche est valide, FALSE si fiche invalide.

        'Déclaration des variables
        Dim i As Integer
        Dim Trouve As Boolean
        Dim sErreur As System.Windows.Forms.ErrorProvider

        'Initialisations
        sErreur = frmRecensement.ErrorProviderRe
        Trouve = True

        'Vérifier d'abord que nous travaillons bien sur une fiche recensement
        If TypeFicheEnCours <> 8 And TypeFicheEnCours <> -8 And TypeFicheEnCours <> -80 Then
            '------------------------------------------------------------------------
            'Code pour une autre fiche
            '------------------------------------------------------------------------
            ValiderFicheRecensement = True
            Exit Function
        End If

        'Sauvegarder la position X de la fenêtre.
        PositionFenetreX = frmRecensement.Location.X
        PositionFenetreY = frmRecensement.Location.Y

        'Vérification de la non nullité du prénom et du patronyme (formatage "à la volée" des champs prénom et patronyme pour éviter les doublons)') (All)
        VerificationPrenomPatronymeNonNuls(frmRecensement.txtRePrenomLui, frmRecensement.txtReNomLui)

        'Validation de chaque champ de l'interface du recensement et récupération de ces données dans la table fiche.
        For i = 0 To 49
            Fiche(i) = ""
            Select Case i

                'Classeur 'Document'
                Case 0 'Identifiant du type de Fiche
                    ' Census records are marked by the fixed code "Re" in slot 0, where notary
                    ' records hold "N20" to "N24".
                    Fiche(i) = "Re"

                Case 3 'Année
                    ' The census year goes through the note check with a 150-character limit, not
                    ' the date check.
                    If TraiterValiderChampNote(frmRecensement.txtReAnnee, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmRecensement.txtReAnnee.Text

                    'Classeur Lui
                Case 4 'Prénom Lui
                    If TraiterValiderChampPrenom(frmRecensement.txtRePrenomLui, sErreur) = False Then Trouve = False
                    Fiche(i) = frmRecensement.txtRePrenomLui.Text

                Case 5 'Patronyme Lui
                    If TraiterValiderChampPatronyme(frmRecensement.txtReNomLui, sErreur) = False Then Trouve = False
                    Fiche(i) = frmRecensement.txtReNomLui.Text

                Case 21 'Rerefphoto
                    If TraiterValiderChampNote(frmRecensement.txtReRefPhoto, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmRecensement.txtReRefPhoto.Text

                Case 22 'Nom du hameau
                    If TraiterValiderChampNote(frmRecensement.txtReHameau, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmRecensement.txtReHameau.Text

                Case 23 'Numéro maison
                    If TraiterValiderChampPrenom(frmRecensement.txtReNumeroMaison, sErreur) = False Then Trouve = False
                    Fiche(i) = frmRecensement.txtReNumeroMaison.Text

                Case 24 'Ménage
                    If TraiterValiderChampPatronyme(frmRecensement.txtReNumeroMenage, sErreur) = False Then Trouve = False
                    Fiche(i) = frmRecensement.txtReNumeroMenage.Text

                Case 25 'Champs entete
                    ' Slot 25 holds the current record number as text.
                    Fiche(i) = NoFicheEnCours.ToString

                Case 31 'Note générale
                    If TraiterValiderChampNote(frmRecensement.txtReNoteLui, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmRecensement.txtReNoteLui.Text

                Case 43 'CheminPhoto
                    If TraiterValiderChampNote(frmRecensement.txtReCheminPhoto, sErreur, 150) = False Then Trouve = False
                    Fiche(i) = frmRecensement.txtReCheminPhoto.Text

                Case 48 'Souvenir
                    ' With Option Strict Off the Boolean is turned into its string form, "True" or
                    ' "False".
                    Fiche(i) = frmRecensement.chkReSouvenir.Checked

                Case 49 'Champ entete rajouté Recensement
                    Fiche(i) = FicheEntete(1)

                    'Inutile de rajouter d'autres 'case' ou de modifier les lignes 48 et 49 car on arrête le balayage des champs à 50 (valeur de NbChamps)
            End Select
        Next i

        'On ajoute une vérification sur la présence de personnages
        If VerificationPresencePersonnage(frmRecensement.txtRePrenomLui, frmRecensement.txtReNomLui, sErreur) = False Then
            Trouve = False
        End If

        'Traiter la troisième grande partie de la fiche, la Zone PopConteneur
        frmRecensement.lstReNumeroFiche.Enabled = Trouve
        frmRecensement.lblReNbFiche.Enabled = Trouve
        frmRecensement.btnReInsererFiche.Enabled = Trouve
        frmRecensement.btnReNouvelleFiche.Enabled = Trouve
        frmRecensement.btnReSupprimerFiche.Enabled = Trouve

        'Terminer la validation par une page écran propre.
        frmRecensement.btnReValiderFiche.Enabled = True

        If Trouve = False Then
            bFicheValidee = False
            ValiderFicheRecensement = False
        Else
            'Empêcher la validation si nous sommes en mode 'Recherche'
            If bFlagRecherche = True Or bImportation Then
                bDemandeFermetureFenetre = True
                frmRecensement.Visible = False
                bFenetreModale = False
                ValiderFicheRecensement = True
            Else
                ' Negative values (-8 or -80) are set back to 8 before ValiderToutesFiches runs.
                TypeFicheEnCours = 8
                ValiderToutesFiches(demande)
                'Stocker provisoirement la date de l'acte écrit, avant un éventuel changement de fiche
                If IsNumeric(frmRecensement.txtReAnnee.Text) Then
                    AnneeOld = CInt(frmRecensement.txtReAnnee.Text)
                Else
                    AnneeOld = 0
                End If
                bFicheValidee = True
                Visibilite_Menus_Fichier_Outils(2)
                ValiderFicheRecensement = Trouve
            End If
        End If

    End Function

    Function TraiterValiderChampPrenom(ByVal sender As Windows.Forms.TextBox, ByVal erreur As Windows.Forms.ErrorProvider) As Boolean

        '###AIDE_TraiterValiderChampPrenom
        'Cette fonction exécute la validation de contrôle de la saisie d'un champ prénom
        'Paramètres d'entrée : Le nom du champ à traiter, l'erreur éventuelle associée à ce champ.
        'Paramètre de sorite : Une valeur boolenne qui indique que le contrôle a été passé avec succès. (True) ou non (False)

        Chaine = sender.Text
        ' Chaine is shared at module level. Whatever it holds after the call is written back into
        ' the box, so the box shows the formatted text even when the check fails.
        TraiterValiderChampPrenom = TraiterChampsPPN("PRENOM", False)
        sender.Text = Chaine

        If TraiterValiderChampPrenom = False Then
            sender.ForeColor = Color.Red
            Chaine = "Il existe un ou plusieurs caractères interdit dans ce champ 'Prénom' !"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampPrenom = False
            Exit Function
        End If

        ' The limit is exclusive: 149 characters pass and 150 are rejected. The length measured is
        ' that of the text after formatting.
        If Chaine.Length >= 150 Then
            sender.ForeColor = Color.Red
            Chaine = "La longueur maximale de ce champ 'Prénom' a été dépassée !"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampPrenom = False
            Exit Function
        End If

        sender.ForeColor = Color.Black
        ' Passing an empty string clears the error icon that an earlier failed check left on this
        ' box.
        erreur.SetError(sender, "")
        TraiterValiderChampPrenom = True

    End Function

    Function TraiterValiderChampPatronyme(ByVal sender As Windows.Forms.TextBox, ByVal erreur As Windows.Forms.ErrorProvider) As Boolean

        '###AIDE_TraiterValiderChampPatronyme
        'Cette fonction exécute la validation de contrôle de la saisie d'un champ patronyme
        'Paramètres d'entrée : Le nom du champ à traiter, l'erreur éventuelle associée à ce champ.
        'Paramètre de sorite : Une valeur boolenne qui indique que le contrôle a été passé avec succès. (True) ou non (False)

        Chaine = sender.Text
        ' Chaine is shared at module level. The text written back into the box is whatever the
        ' call left in it.
        TraiterValiderChampPatronyme = TraiterChampsPPN("PATRONYME", False)
        sender.Text = Chaine

        If TraiterValiderChampPatronyme = False Then
            sender.ForeColor = Color.Red
            Chaine = "Il existe un ou plusieurs caractères interdit dans ce champ 'Patronyme' !"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampPatronyme = False
            Exit Function
        End If

        If Chaine.Length >= 150 Then
            sender.ForeColor = Color.Red
            Chaine = "La longueur maximale de ce champ 'Patronyme' a été dépassée !"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampPatronyme = False
            Exit Function
        End If

        sender.ForeColor = Color.Black
        erreur.SetError(sender, "")
        TraiterValiderChampPatronyme = True

    End Function

    Function TraiterValiderChampSexe(ByVal sender As Windows.Forms.TextBox, ByVal erreur As Windows.Forms.ErrorProvider) As Boolean

        '###AIDE_TraiterValiderChampSexe
        'Cette fonction exécute la validation de contrôle de la saisie d'un champ sexe
        'Paramètres d'entrée : Le nom du champ à traiter, l'erreur éventuelle associée à ce champ.
        'Paramètre de sorite : Une valeur boolenne qui indique que le contrôle a été passé avec succès. (True) ou non (False)

        Chaine = sender.Text
        ' The sex field is first filtered with the surname rules, then narrowed to a single
        ' allowed value.
        TraiterValiderChampSexe = TraiterChampsPPN("PATRONYME", False)
        sender.Text = Chaine

        'Gestion du sexe des personnes
        If TraiterValiderChampSexe = False Or (Chaine <> "M" And Chaine <> "F" And Chaine <> "?") Then
            sender.ForeColor = Color.Red
            Chaine = "Les seuls caractères autorisés sont : M, F ou ?"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampSexe = False
            Exit Function
        End If

        sender.ForeColor = Color.Black
        erreur.SetError(sender, "")
        TraiterValiderChampSexe = True

    End Function

    ''' <summary>
    ''' nochamp selects the rule: 1 for day, 2 for month, 3 for year. Any other value leaves
    ''' Validation at 0, and the field is accepted.
    ''' </summary>
    Function TraiterValiderChampDate(ByVal sender As Windows.Forms.TextBox, ByVal erreur As Windows.Forms.ErrorProvider, ByVal nochamp As Integer) As Boolean

        '###AIDE_TraiterValiderChampDate
        'Cette fonction exécute les contrôles de la date pour chacun des champs jour, mois ou annee
        'Paramètres d'entrée : Le nom du champ à traiter, l'erreur éventuelle associée à ce champ.
        'Paramètre de sorite : Une valeur boolenne qui indique que le contrôle a été passé avec succès. (True) ou non (False)

        Dim Validation As Integer

        Chaine = sender.Text
        ' The result of TraiterChampsPPN is ignored here. The call is made only for its effect on
        ' Chaine, and validity is decided by the date checks below.
        TraiterChampsPPN("PATRONYME", False)

        Select Case nochamp

            Case 1 'Jour
                ' One-character entries get a leading zero, so "5" becomes "05" and an empty box
                ' becomes "0". The padded text is written back into the box before the check.
                If Chaine.Length < 2 Then Chaine = "0" + Chaine
                sender.Text = Chaine
                Validation = VerifierValiditeChampsDate(Chaine, 1)

            Case 2 'Mois
                If Chaine.Length < 2 Then Chaine = "0" + Chaine
                ' Any entry containing the first letters of a Republican month name is cut down to
                ' that four-letter code, so "GERMINAL" and "germ" typed as "GERM" both end up as
                ' "GERM". These tests run on the padded text and are case-sensitive.
                If Chaine.Contains("GERM") Then Chaine = "GERM"
                If Chaine.Contains("FLOR") Then Chaine = "FLOR"
                If Chaine.Contains("PRAI") Then Chaine = "PRAI"
                If Chaine.Contains("MESS") Then Chaine = "MESS"
                If Chaine.Contains("THER") Then Chaine = "THER"
                If Chaine.Contains("FRUC") Then Chaine = "FRUC"
                If Chaine.Contains("VEND") Then Chaine = "VEND"
                If Chaine.Contains("BRUM") Then Chaine = "BRUM"
                If Chaine.Contains("FRIM") Then Chaine = "FRIM"
                ' Only three letters are needed for this month, but the stored code still has
                ' four.
                If Chaine.Contains("NIV") Then Chaine = "NIVO"
                If Chaine.Contains("PLUV") Then Chaine = "PLUV"
                If Chaine.Contains("VENT") Then Chaine = "VENT"
                If Chaine.Contains("COMP") Then Chaine = "COMP"
                sender.Text = Chaine
                Validation = VerifierValiditeChampsDate(Chaine, 2)

            Case 3 'Annee
                If Chaine.Length < 2 Then Chaine = "0" + Chaine
                sender.Text = Chaine
                Validation = VerifierValiditeChampsDate(Chaine, nochamp)
                ' The whole-date check runs only once the year itself is valid. Within the record
                ' loop the year (index 3) comes after day and month, so by then those boxes
                ' already hold their padded or normalised text.
                If Validation = 0 Then Validation = VerifierDateFinale()
        End Select

        'Appliquer les résultats du test
        If Validation = 0 Then
            sender.ForeColor = Color.Black
            erreur.SetError(sender, "")
            TraiterValiderChampDate = True
        ElseIf Validation = 1 Then
            sender.ForeColor = Color.Red
            Chaine = "Le numéro du jour doit être compris entre 1 et 28, 29, 30 ou 31 selon le mois"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampDate = False
        ElseIf Validation = 2 Then
            sender.ForeColor = Color.Red
            Chaine = "Le numéro du mois doit être compris entre 1 et 12 pour une date grégorienne" + Chr(13) + Chr(10) + "ou contenir au moins les 4 premiers caractères pour une date révolutionnaire"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampDate = False
        ElseIf Validation = 3 Then
            sender.ForeColor = Color.Red
            Chaine = "Le numéro de l'année doit être compris entre 1500 et 2050 pour une date grégorienne" + Chr(13) + Chr(10) + "ou entre 1 et 14 pour une date révolutionnaire"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampDate = False
        ElseIf Validation = -10 Then
            sender.ForeColor = Color.Black
            Chaine = "Il semblerait que la date républicaine ne soit pas convertible !"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampDate = False
        ElseIf Validation = -3 Then
            sender.ForeColor = Color.Black
            Chaine = "Il semblerait que pour le mois entré, le numéro du jour soit incorrect !"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampDate = False
        End If

    End Function

    Function TraiterValiderChampNote(ByVal sender As Windows.Forms.TextBox, ByVal erreur As Windows.Forms.ErrorProvider, ByVal taillemax As Integer) As Boolean

        '###AIDE_TraiterValiderChampNote
        'Cette fonction exécute la validation de contrôle de la saisie d'un champ note
        'Paramètres d'entrée : Le nom du champ à traiter, l'erreur éventuelle associée à ce champ.
        'Paramètre de sorite : Une valeur boolenne qui indique que le contrôle a été passé avec succès. (True) ou non (False)

        Dim retour As Boolean

        retour = False

        ' Chaine is shared at module level. Its value after TraiterChampsPPN is what gets written
        ' back into the box.
        Chaine = sender.Text

        'Traiter à part les champs chemin photo sur le notaire (qui est beaucoup plus long
        'et selon les pays peut contenir un grand nombre de caractères inhabituels
        If sender.Name.Contains("CheminPhoto") Then
            retour = TraiterChampsPPN("NOTE", True)
        ElseIf sender.Name.Contains("RefPhoto") Then
            retour = TraiterChampsPPN("NOTE", True)
        Else
            retour = TraiterChampsPPN("NOTE", False)
        End If

        sender.Text = Chaine

        If retour = False Then
            sender.ForeColor = Color.Red
            Chaine = "Il existe un ou plusieurs caractères interdit dans ce champ !"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampNote = False
            Exit Function
        End If

        ' The limit is exclusive: with taillemax = 150 at most 149 characters pass, and with 512
        ' at most 511.
        If Chaine.Length >= taillemax Then
            sender.ForeColor = Color.Red
            Chaine = "La longueur maximale de ce champ a été dépassée !"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampNote = False
            Exit Function
        End If

        sender.ForeColor = Color.Black
        erreur.SetError(sender, "")
        TraiterValiderChampNote = True

    End Function

End Module
