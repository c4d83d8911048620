Partial Public Class frmNaissance
    Inherits System.Windows.Forms.Form

    ' Taille de la fenêtre gardée à la fermeture ; -1 : pas encore de taille gardée, la taille du Designer reste
    Private LargeurNaissance As Integer = -1
    Private HauteurNaissance As Integer = -1

#Region "Touches F9 et F10 (mémoires)"

    ' Le numéro passé à TraitementF9F10 identifie le personnage (pas le champ) :
    ' 1 enfant, 2 père, 3 mère, 4 témoin 1, 5 témoin 2, 6 témoin 3, 7 témoin 4
    Private Sub txtNPrenomLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNPrenomLui.KeyDown
        ' Handled is set only for plain F9 or F10, when TraitementF9F10 returns True, so those
        ' keys go no further; Ctrl+F9 and Ctrl+F10 store a memory and still let the key pass on.
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    Private Sub txtNNomLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNomLui.KeyDown
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    ''' <summary>
    ''' The father's first name, surname and note fields all pass 2, so F9/F10 from any of them
    ''' fills or stores the same three fields of the father.
    ''' </summary>
    Private Sub txtNPrenomPereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNPrenomPereLui.KeyDown
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

    Private Sub txtNNomPereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNomPereLui.KeyDown
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

    Private Sub txtNNotePereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNotePereLui.KeyDown
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

    Private Sub txtNPrenomMereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNPrenomMereLui.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub

    Private Sub txtNNomMereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNomMereLui.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub

    Private Sub txtNNoteMereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNoteMereLui.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub

    ''' <summary>
    ''' Each witness's first name, surname and note fields share one person number (4 to 7), so a
    ''' memory is always applied to one whole witness.
    ''' </summary>
    Private Sub txtNPrenomT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNPrenomT1.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub

    Private Sub txtNNomT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNomT1.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub

    Private Sub txtNNoteT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNoteT1.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub

    Private Sub txtNPrenomT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNPrenomT2.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub

    Private Sub txtNNomT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNomT2.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub

    Private Sub txtNNoteT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNoteT2.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub

    Private Sub txtNPrenomT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNPrenomT3.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub

    Private Sub txtNNomT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNomT3.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub

    Private Sub txtNNoteT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNoteT3.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub

    Private Sub txtNPrenomT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNPrenomT4.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub

    Private Sub txtNNomT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNomT4.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub

    Private Sub txtNNoteT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNNoteT4.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub

#End Region

#Region "Contrôle des champs à la perte du focus"

    Private Sub txtNRefActe_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNRefActe.Validated
        ' Reference and note-type fields are checked against a 150-character limit; only the photo
        ' path and the general note allow 512.
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 150)
    End Sub

    Private Sub txtNRefPhoto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNRefPhoto.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 150)
    End Sub

    Private Sub txtNCheminPhoto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNCheminPhoto.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 512)
    End Sub

    Private Sub txtNJour_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNJour.Validated
        ' The third argument tells TraiterValiderChampDate which part of the date is checked: 1
        ' for the day, 2 for the month. The year has its own handler below.
        TraiterValiderChampDate(sender, Me.ErrorProviderN, 1)
    End Sub

    Private Sub txtNMois_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNMois.Validated
        TraiterValiderChampDate(sender, Me.ErrorProviderN, 2)
    End Sub

    Private Sub txtNAnnee_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNAnnee.Validated
        ' Même contrôle que la fiche mariage : un saut de plus d'un an par rapport à la fiche précédente est signalé
        Chaine = DirectCast(sender, TextBox).Text
        ' The colour is reset to black on each validation, before the year is compared.
        sender.ForeColor = Color.Black
        Dim ValeurInt
        ' A non-numeric year is replaced by 0 in the field itself, so the form never keeps text
        ' that cannot be read as a year.
        If IsNumeric(Chaine) Then
            ValeurInt = CInt(Chaine)
        Else
            ValeurInt = 0
            Me.txtNAnnee.Text = ValeurInt.ToString
        End If
        ' Only a gap of two or more years from AnneeOld raises the warning. With AnneeOld = 1750,
        ' typing 1751 gives 1750 > 1752 false and 1750 < 1750 false, so no message; typing 1752
        ' gives 1750 < 1751, so the message shows. A non-numeric entry, stored as 0, warns unless
        ' AnneeOld is -1, 0 or 1.
        If AnneeOld > ValeurInt + 1 Or AnneeOld < ValeurInt - 1 Then
            'Message sonore + Message
            MessageBox.Show("Etes vous bien sur de l'année ?", "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Question)
        End If
    End Sub

    Private Sub txtNPrenomLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPrenomLui.Validated
        ' Each first-name field of the child, parents and witnesses goes through the same
        ' first-name check and reports errors on ErrorProviderN.
        TraiterValiderChampPrenom(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNPrenomPereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPrenomPereLui.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNPrenomMereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPrenomMereLui.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNPrenomT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPrenomT1.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNPrenomT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPrenomT2.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNPrenomT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPrenomT3.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNPrenomT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPrenomT4.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNNomLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNomLui.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderN)
        ' With iniDuplication on, the child's surname is copied into the father's surname each
        ' time the child's surname is validated, overwriting what the father field held.
        If iniDuplication Then
            'Duplication de ce champ pour le champ suivant (nom du père)
            Me.txtNNomPereLui.Text = Me.txtNNomLui.Text
        End If
    End Sub

    Private Sub txtNNomPereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNomPereLui.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNNomMereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNomMereLui.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNNomT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNomT1.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNNomT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNomT2.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNNomT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNomT3.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNNomT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNomT4.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNNotePereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNotePereLui.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 150)
    End Sub

    Private Sub txtNNoteMereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNoteMereLui.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 150)
    End Sub

    Private Sub txtNNoteT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNoteT1.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 150)
    End Sub

    Private Sub txtNNoteT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNoteT2.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 150)
    End Sub

    Private Sub txtNNoteT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNoteT3.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 150)
    End Sub

    Private Sub txtNNoteT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNoteT4.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 150)
    End Sub

    Private Sub txtNSexe_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNSexe.Validated
        ' The sex field has its own check, separate from the name and note rules.
        TraiterValiderChampSexe(sender, Me.ErrorProviderN)
    End Sub

    Private Sub txtNEvaluationDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNEvaluationDate.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 150)
    End Sub

    Private Sub txtNLieu_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNLieu.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 150)
    End Sub

    Private Sub txtNDateReelle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNDateReelle.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 150)
    End Sub

    Private Sub txtNNoteGene_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNNoteGene.Validated
        ' The general note shares the 512-character limit with the photo path.
        TraiterValiderChampNote(sender, Me.ErrorProviderN, 512)
    End Sub

#End Region

#Region "Mots des dictionnaires"

    ' Traite les mots dictionnaires
    Private Sub txtNPrenomLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPrenomLui.KeyPress
        ' Every name, note, place and date-text field sends its keystrokes through
        ' TraitementMotsDicos; whatever it returns becomes Handled, so a True result stops the
        ' typed character.
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNPrenomPereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPrenomPereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNPrenomMereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPrenomMereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNPrenomT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPrenomT1.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNPrenomT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPrenomT2.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNPrenomT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPrenomT3.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNPrenomT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPrenomT4.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNomLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNomLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNomPereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNomPereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNomMereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNomMereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNomT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNomT1.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNomT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNomT2.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNomT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNomT3.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNomT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNomT4.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNotePereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNotePereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNoteMereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNoteMereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNoteT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNoteT1.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNoteT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNoteT2.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNoteT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNoteT3.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNoteT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNoteT4.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNEvaluationDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNEvaluationDate.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNLieu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNLieu.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNDateReelle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNDateReelle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNoteGene_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNNoteGene.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

#End Region

#Region "Navigation et boutons"

    ' Activation du numéro de fiche lorsque l'on navigue sur la pastille flèche
    Private Sub lstNNumeroFiche_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNNumeroFiche.ValueChanged
        ' The flag is set while ChangerDeFicheN runs, so any ValueChanged raised while a record is
        ' being shown is ignored instead of starting a second change.
        If bChangementDeFicheDemande Then Exit Sub
        ' La fiche en cours doit être valide avant d'être quittée
        Dim bValid As Boolean = ValiderFicheNaissance(False)
        ' The spinner value is read after validation; it is used only if the current record is
        ' valid.
        Dim iNoFiche As Integer = lstNNumeroFiche.Value
        If bValid Then
            ' The flag brackets the change so the record display can move the spinner without
            ' re-entering this handler.
            bChangementDeFicheDemande = True
            ChangerDeFicheN(iNoFiche)
            bChangementDeFicheDemande = False
        End If
    End Sub

    Private Sub ChangerDeFicheN(ByVal nofiche As Integer)
        ' Seul le type 1 change de fiche ; le numéro 0 est ignoré
        If TypeFicheEnCours = 1 Then
            ' Number 0 means no record, so nothing is shown for it.
            If nofiche <> 0 Then
                ' The window position is saved before the record is shown, so the form that
                ' displays it opens at the same spot (see frmNaissance_Load).
                PositionFenetreX = Me.Location.X
                PositionFenetreY = Me.Location.Y
                ChoixAffichageFiche(nofiche)
                ' NoFicheEnCours is updated only after ChoixAffichageFiche has run for the new
                ' number.
                NoFicheEnCours = nofiche
            End If
        End If
    End Sub

    Private Sub Nouvelle_Inserer_Fiche_N()
        ' Disparition de la fenêtre de saisie (commun aux boutons) sans impacter bRetourMenu
        ' Affichage de la fenêtre de saisie (sans changer le no de fiche) sans bouger bRetourMenu
        Dim TypeFicheEnCoursSauve As Integer = TypeFicheEnCours
        ' The flag stays set while the input window is hidden and shown again, so spinner changes
        ' made meanwhile do not trigger a record change.
        bChangementDeFicheDemande = True 'Inhiber le déclenchement de la fiche après
        ' TypeFicheEnCours is cleared to 0 before either branch; the second branch then sets it to
        ' -1.
        TypeFicheEnCours = 0
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        ' Without iniSaisieNMD the user goes back to the main window to pick the next record type;
        ' with it, a new birth record starts at once in this same form.
        If Not iniSaisieNMD Then
            ' Retour à la fenêtre principale pour choisir le type de la fiche suivante
            Me.Visible = False
            ' The record-type choice group on frmSaisieActe is enabled and shown only in this
            ' branch, and hidden again in the other.
            My.Forms.frmSaisieActe.grpbChoixBMS.Enabled = True
            My.Forms.frmSaisieActe.grpbChoixBMS.Visible = True
            ' Visibilite_Menus_Fichier_Outils is called with 3 when returning to the main window.
            Visibilite_Menus_Fichier_Outils(3)
            My.Forms.frmSaisieActe.WindowState = FormWindowState.Normal
            My.Forms.frmSaisieActe.Focus()
        Else
            ' Nouvelle valeur pour TypeFicheEnCours comme valeur inverse
            TypeFicheEnCours = -1
            ' The form is redisplayed for the spinner's current number while TypeFicheEnCours is
            ' -1.
            AfficheFicheNaissance(lstNNumeroFiche.Value)
            My.Forms.frmSaisieActe.grpbChoixBMS.Enabled = False
            My.Forms.frmSaisieActe.grpbChoixBMS.Visible = False
            ' Seul le bouton Valider reste actif tant que la nouvelle fiche n'est pas validée
            btnNFrereSoeur.Enabled = False
            ' Insert, new, delete and sibling stay disabled until the new record is validated, so
            ' none can start before it is saved.
            btnNInsererFiche.Enabled = False
            btnNNouvelleFiche.Enabled = False
            btnNSupprimerFiche.Enabled = False
            btnNValiderFiche.Enabled = True
            Me.Visible = True
            ' Focus goes to the day field, the first thing typed on a new record.
            txtNJour.Focus()
            ' The flag is cleared only once the form is visible again with the new record ready.
            bChangementDeFicheDemande = False
        End If
    End Sub

    Private Sub btnNNouvelleFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNNouvelleFiche.Click
        ' Ajout après en fin de document
        Dim bValid As Boolean = ValiderFicheNaissance(False)
        ' A new record is started only if the current one validates; otherwise nothing changes.
        If Not bValid Then Exit Sub
        ' NoFicheEnCours is set to the record count, i.e. the position after which the new record
        ' is added at the end.
        NoFicheEnCours = NbFiche
        Nouvelle_Inserer_Fiche_N()
    End Sub

    Private Sub btnNInsererFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNInsererFiche.Click
        Dim bValid As Boolean = ValiderFicheNaissance(False)
        ' An insertion is marked by a negative number: with the spinner at 12, NoFicheEnCours
        ' becomes -12, and Nouvelle_Inserer_Fiche_N then opens the empty record.
        If Not bValid Then Exit Sub
        ' Le numéro négatif indique une insertion à cette position
        NoFicheEnCours = -lstNNumeroFiche.Value
        Nouvelle_Inserer_Fiche_N()
    End Sub

    Private Sub btnNFrereSoeur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNFrereSoeur.Click
        ' Appel le formulaire frmfraterie afin de gérer les cas de parents présents dans les fiches précédentes.
        Dim bValid As Boolean = ValiderFicheNaissance(False)
        If Not bValid Then Exit Sub
        ' The flag covers only the switch to frmFraterie, so hiding this form does not set off a
        ' record change.
        bChangementDeFicheDemande = True
        ' This form is hidden and frmFraterie shown; this handler does not bring this form back.
        Me.Visible = False
        My.Forms.frmFraterie.Visible = True
        bChangementDeFicheDemande = False
    End Sub

    Private Sub btnNSupprimerFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNSupprimerFiche.Click
        ' The flag keeps spinner changes made during deletion from triggering a record change.
        bChangementDeFicheDemande = True
        SupprimerUneFiche()
        bChangementDeFicheDemande = False
        ' The whole record set is written to NomFichierUtilise right after deletion, with the
        ' updated NbFiche.
        EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        ' On remet la fenêtre en "en cours de saisie"
        ValiderToutesFiches(True)
    End Sub

    Private Sub btnNValiderFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNValiderFiche.Click
        ' Validation is called with True here; the other callers in this class pass False before
        ' they leave or replace the record.
        ValiderFicheNaissance(True)
    End Sub

#End Region

#Region "Fenêtre et clavier"

    Private Sub frmNaissance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A stored size of -1 means none was kept yet, so the Designer size stays.
        If LargeurNaissance <> -1 Then Me.Width = LargeurNaissance
        If HauteurNaissance <> -1 Then Me.Height = HauteurNaissance
        ' The form opens at the shared position kept up to date by Move and by the record changes.
        Me.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        ' Tooltips follow the iniBullesAide setting each time the form loads.
        ToolTip1.Active = iniBullesAide
    End Sub

    Private Sub frmNaissance_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim bCancel As Boolean
        ' FormeClosing gets the form and both size fields along with bCancel, and its answer
        ' decides whether the close is cancelled.
        FormeClosing(Me, bCancel, LargeurNaissance, HauteurNaissance)
        e.Cancel = bCancel
    End Sub

    Private Sub frmNaissance_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Each move stores the new position in the shared fields, so the next form shown opens in
        ' the same place.
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
    End Sub

    ' Pour le raccourci clavier
    Private Sub frmNaissance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' iSens gets its real value only in the PageUp and PageDown cases; every other case leaves
        ' the method before it is used.
        Dim iSens As Integer = -1
        ' Touches F11 à F12
        Select Case e.KeyCode
            ' F11 does the same as the New button: validate, then add a record at the end.
            Case Keys.F11
                Dim bValidF11 As Boolean = ValiderFicheNaissance(False)
                If Not bValidF11 Then Exit Sub
                NoFicheEnCours = NbFiche
                Nouvelle_Inserer_Fiche_N()
                Exit Sub
            ' F12 does the same as the Validate button.
            Case Keys.F12
                ValiderFicheNaissance(True)
                Exit Sub
            ' Escape deletes the current record and saves the file, like the Delete button, but
            ' without the ValiderToutesFiches call that follows there.
            Case Keys.Escape
                bChangementDeFicheDemande = True
                SupprimerUneFiche()
                bChangementDeFicheDemande = False
                EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
                Exit Sub
            ' Touches Page UP et Page Down : 1 fiche, 10 avec Maj, 100 avec Ctrl
            Case Keys.PageUp
                ' Paging works only after the current record has been validated.
                If Not bFicheValidee Then Exit Sub
                iSens = NoFicheEnCours + 1
                ' Ctrl is checked last, so Ctrl+Shift moves by 100, not 10.
                If e.Shift Then iSens = NoFicheEnCours + 10
                If e.Control Then iSens = NoFicheEnCours + 100
            Case Keys.PageDown
                If Not bFicheValidee Then Exit Sub
                iSens = NoFicheEnCours - 1
                If e.Shift Then iSens = NoFicheEnCours - 10
                If e.Control Then iSens = NoFicheEnCours - 100
            Case Else
                ' Any other key goes to RaccourcisClavier, which handles the shortcuts shared with
                ' other forms.
                RaccourcisClavier(e)
                Exit Sub
        End Select
        ' The target is clamped to 1..NbFiche. From record 5, Ctrl+PageDown gives -95, clamped to
        ' 1; from 95 of 100, Ctrl+PageUp gives 195, clamped to 100. With NbFiche = 0 the result is
        ' 0, which ChangerDeFicheN ignores.
        If iSens < 1 Then iSens = 1
        If iSens > NbFiche Then iSens = NbFiche
        ' The current record must still validate before the move, as for the spinner.
        Dim bValid As Boolean = ValiderFicheNaissance(False)
        If bValid Then
            bChangementDeFicheDemande = True
            ChangerDeFicheN(iSens)
            bChangementDeFicheDemande = False
        End If
    End Sub

    ' Cas F9 (mémoire 1) et F10 (mémoire 2) ; Ctrl+F9 / Ctrl+F10 : mémorisation du personnage
    Private Function TraitementF9F10(ByVal icas As Integer, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        ' Only plain F9 and F10 return True; Ctrl variants and all other keys return False.
        Dim bAfficher As Boolean = False
        ' Position de la fenêtre WF par rapport au Control sender utilisé
        Dim PositionWFX As Integer = Me.Left + sender.parent.location.X + sender.location.X
        Dim PositionWFY As Integer = Me.Top + sender.parent.location.Y + sender.location.Y
        ' Without Ctrl, F9 or F10 fills this person's fields from a memory (Ecrire); with Ctrl, it
        ' copies this person's fields into that memory (Lire).
        If Not e.Control Then
            Select Case e.KeyCode
                Case Keys.F9
                    ' Memory 9 is the one reached by F9, memory 10 the one reached by F10.
                    Ecrire(icas, sender, 9)
                    bAfficher = True
                Case Keys.F10
                    Ecrire(icas, sender, 10)
                    bAfficher = True
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.F9
                    Lire(icas, 9)
                    ' The popup text is put in the shared Chaine before AffichePopup is called;
                    ' AffichePopup receives only the delay, title and position.
                    Chaine = "Mémorisation des champs <Prénoms>, <Patronyme> et <Note>" & vbCrLf
                    Chaine &= "de ce personnage dans la mémoire n° 1."
                    AffichePopup(1000, "Mémorisation 1", PositionWFX, PositionWFY)
                Case Keys.F10
                    Lire(icas, 10)
                    Chaine = "Mémorisation des champs <Prénoms>, <Patronyme> et <Note>" & vbCrLf
                    Chaine &= "de ce personnage dans la mémoire n° 2."
                    AffichePopup(1000, "Mémorisation 2", PositionWFX, PositionWFY)
            End Select
        End If
        ' Returning True lets the KeyDown handler mark plain F9/F10 as handled.
        Return bAfficher
    End Function

#End Region

#Region "Copier - Convertir en majuscules ou minuscules"

    ' Copie les champs d'un personnage (icas) dans la mémoire 9 ou 10
    Private Sub Lire(ByVal icas As Integer, ByVal memoire As Integer)
        ' Each value starts empty, so an unknown person number stores three empty strings, and the
        ' child, who has no note field, always stores an empty note.
        Dim cPrenom As String = "", cNom As String = "", cNote As String = ""
        Select Case icas
            Case 1
                cPrenom = txtNPrenomLui.Text
                cNom = txtNNomLui.Text
            Case 2
                cPrenom = txtNPrenomPereLui.Text
                cNom = txtNNomPereLui.Text
                cNote = txtNNotePereLui.Text
            Case 3
                cPrenom = txtNPrenomMereLui.Text
                cNom = txtNNomMereLui.Text
                cNote = txtNNoteMereLui.Text
            Case 4
                cPrenom = txtNPrenomT1.Text
                cNom = txtNNomT1.Text
                cNote = txtNNoteT1.Text
            Case 5
                cPrenom = txtNPrenomT2.Text
                cNom = txtNNomT2.Text
                cNote = txtNNoteT2.Text
            Case 6
                cPrenom = txtNPrenomT3.Text
                cNom = txtNNomT3.Text
                cNote = txtNNoteT3.Text
            Case 7
                cPrenom = txtNPrenomT4.Text
                cNom = txtNNomT4.Text
                cNote = txtNNoteT4.Text
        End Select
        ' Any memory number other than 9 or 10 leaves both memories unchanged.
        Select Case memoire
            Case 9
                sChampPrenom9 = cPrenom
                sChampNom9 = cNom
                sChampNote9 = cNote
            Case 10
                sChampPrenom10 = cPrenom
                sChampNom10 = cNom
                sChampNote10 = cNote
        End Select
    End Sub

    ' Remplit les champs d'un personnage (icas) avec la mémoire 9 ou 10
    Private Sub Ecrire(ByVal icas As Integer, ByVal sender As Object, ByVal memoire As Integer)
        ' Starting empty means a memory number other than 9 or 10 blanks the person's fields
        ' instead of leaving them as they were.
        Dim cPrenom As String = "", cNom As String = "", cNote As String = ""
        Select Case memoire
            Case 9
                cPrenom = sChampPrenom9
                cNom = sChampNom9
                cNote = sChampNote9
            Case 10
                cPrenom = sChampPrenom10
                cNom = sChampNom10
                cNote = sChampNote10
        End Select
        Select Case icas
            ' The child has no note field, so a memory's note is not used when filling the child.
            Case 1
                txtNPrenomLui.Text = cPrenom
                txtNNomLui.Text = cNom
            Case 2
                txtNPrenomPereLui.Text = cPrenom
                txtNNomPereLui.Text = cNom
                txtNNotePereLui.Text = cNote
            Case 3
                txtNPrenomMereLui.Text = cPrenom
                txtNNomMereLui.Text = cNom
                txtNNoteMereLui.Text = cNote
            Case 4
                txtNPrenomT1.Text = cPrenom
                txtNNomT1.Text = cNom
                txtNNoteT1.Text = cNote
            Case 5
                txtNPrenomT2.Text = cPrenom
                txtNNomT2.Text = cNom
                txtNNoteT2.Text = cNote
            Case 6
                txtNPrenomT3.Text = cPrenom
                txtNNomT3.Text = cNom
                txtNNoteT3.Text = cNote
            Case 7
                txtNPrenomT4.Text = cPrenom
                txtNNomT4.Text = cNom
                txtNNoteT4.Text = cNote
        End Select
        ' The selection length is cleared, then the caret position is set from the length of
        ' sender's string form, so the filled-in text is not left selected.
        sender.SelectionLength = 0
        sender.SelectionStart = sender.ToString.Length
    End Sub

#End Region

#Region "Menu Contextuel"

    Private Sub ClickDroit_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MenuContextClickDroit.Opening
        Dim sNum As Integer = 0
        Dim testep As System.Windows.Forms.TextBox

        ' Edit items are enabled only when the menu opens on a TextBox; for any other control only
        ' Undo stays available.
        If TypeOf (MenuContextClickDroit.SourceControl) Is System.Windows.Forms.TextBox Then
            testep = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
            With testep
                ContextAnnuler.Enabled = True
                ' Cut, Copy and Delete need a selection; Select All needs some text.
                ContextCouper.Enabled = IIf(.SelectionLength > 0, True, False)
                ContextCopier.Enabled = IIf(.SelectionLength > 0, True, False)
                ' Paste is enabled only when the clipboard holds text, read each time the menu
                ' opens.
                ContextColler.Enabled = IIf(Clipboard.GetText() <> "", True, False)
                ContextSupprimer.Enabled = IIf(.SelectionLength > 0, True, False)
                ContextSélectionnerTout.Enabled = IIf(Len(.Text) > 0, True, False)
                ContextAjoutDico.Enabled = (testep.SelectedText <> "")

                ' sNum is 1 for the photo path field and 2 for the photo reference field; any
                ' other field keeps 0 and hides the photo item.
                If testep.Name.Contains("CheminPhoto") = True Then sNum = 1
                If testep.Name.Contains("RefPhoto") = True Then sNum = 2
                Select Case sNum
                    Case 1 'photo
                        ContextAfficherPhoto.Visible = True
                        ContextAfficherPhoto.Enabled = (txtNCheminPhoto.Text.Length <> 0 And txtNCheminPhoto.Text.Contains("http://"))
                    Case 2 'Reference
                        ContextAfficherPhoto.Visible = True
                        ' From the reference field, any non-empty reference activates the photo
                        ' item.
                        ContextAfficherPhoto.Enabled = (txtNRefPhoto.Text.Length <> 0)
                    Case Else
                        ContextAfficherPhoto.Visible = False
                        ContextAfficherPhoto.Enabled = False
                End Select
            End With
        Else
            ' When the source is not a TextBox, everything but Undo is disabled and the photo item
            ' is hidden.
            ContextAnnuler.Enabled = True
            ContextCouper.Enabled = False
            ContextCopier.Enabled = False
            ContextColler.Enabled = False
            ContextSupprimer.Enabled = False
            ContextSélectionnerTout.Enabled = False
            ContextAjoutDico.Enabled = False
            ContextAfficherPhoto.Visible = False
        End If
    End Sub

    Private Sub ContextCopier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextCopier.Click
        ' These actions work on the TextBox the menu opened on, which Opening has already checked
        ' to be a TextBox.
        DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox).Copy()
    End Sub

    Private Sub ContextCouper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextCouper.Click
        DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox).Cut()
    End Sub

    Private Sub ContextColler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextColler.Click
        DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox).Paste()
    End Sub

    Private Sub ContextSupprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSupprimer.Click
        Dim testep As System.Windows.Forms.TextBox = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
        ' Supprimer = Couper puis remettre l'ancien contenu du presse-papiers
        Dim cc As String = Clipboard.GetText()
        ' Cut puts the selection on the clipboard, so the earlier clipboard text saved just before
        ' is written back afterwards.
        testep.Cut()
        ' If the clipboard held no text, it is cleared so the removed text does not stay there.
        If cc <> "" Then
            Clipboard.SetText(cc)
        Else
            Clipboard.Clear()
        End If
    End Sub

    Private Sub ContextSélectionnerTout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSélectionnerTout.Click
        DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox).SelectAll()
    End Sub

    ' Ajoute le mot sélectionné au dictionnaire, la casse étant choisie d'après le nom du champ
    Private Sub ContextAjoutDico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAjoutDico.Click
        Dim testep As System.Windows.Forms.TextBox = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
        Dim Nom As String = testep.Name
        Dim ChampNum As Integer
        ' Only the selected text is added, which is why Opening enables this item just when
        ' something is selected.
        Dim mot As String = testep.SelectedText
        ' The tests run in order and each match overwrites ChampNum, so a later test wins. A field
        ' matching none of these names keeps the Integer default 0.
        If Nom.Contains("Jour") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Mois") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Annee") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Ref") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Date") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Lieu") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Note") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Hameau") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Numero") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Sexe") Then ChampNum = choixMiseMajuscule.pasMajuscule
        ' Contains is case-sensitive, so "Prenom" fields such as txtNPrenomLui are not caught by
        ' the "Nom" test below: "Prenom" holds "nom" in lower case.
        If Nom.Contains("Prenom") Then ChampNum = choixMiseMajuscule.Majuscule
        ' Checked last, so any field whose name holds "Nom" (txtNNomLui, txtNNomT2) gets
        ' MajusculeMin even if it also matched an earlier test.
        If Nom.Contains("Nom") Then ChampNum = choixMiseMajuscule.MajusculeMin
        ' The case setting decides how AjouterMotsDicosContext stores the word: no capitals for
        ' dates, places, notes and references; Majuscule for first names; MajusculeMin for
        ' surnames.
        Call AjouterMotsDicosContext(ChampNum, mot)
    End Sub

    Private Sub ContextAfficherPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAfficherPhoto.Click
        Dim refPhoto As String = Me.txtNRefPhoto.Text
        Dim cheminPhoto As String = Me.txtNCheminPhoto.Text
        If cheminPhoto.Contains("http://") Then
            AfficherPageInternet(cheminPhoto)
        Else
            AfficherLaPhoto(cheminPhoto, refPhoto)
        End If
    End Sub

#End Region

End Class
