' Handles the events of the marriage record entry form. Name and note fields are checked on
' Validated through shared helpers, and their keystrokes go to TraitementMotsDicos. Moving between
' records, whether by the number spinner, PageUp/PageDown or the new, insert, sibling, delete and
' validate buttons and their shortcut keys, always runs ValiderFicheMariage(False) first and
' changes the record only when it returns True. The shared flag bChangementDeFicheDemande is set
' around every record change made from code, so the ValueChanged it may raise is ignored instead
' of validating and navigating a second time. Window size and position are kept in fields and
' shared globals so the form reopens where it was left.
Partial Public Class frmMariage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Width and height remembered for the next Load; -1 means none has been recorded, so Load
    ''' keeps the designer size. Both are handed to FormeClosing when the form closes.
    ''' </summary>
    Private LargeurMariage As Integer = -1
    Private HauteurMariage As Integer = -1

    ''' <summary>
    ''' Runs the surname check first, then, when iniDuplication is on, copies the groom's surname
    ''' into his father's surname field. The copy overwrites whatever that field held, each time
    ''' this field is validated, and takes the text as it stands after the check.
    ''' </summary>
    Private Sub txtMNomLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomLui.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
        If iniDuplication Then
            'Duplication de ce champ pour le champ suivant (nom du père)
            Me.txtMNomPereLui.Text = Me.txtMNomLui.Text
        End If
    End Sub

    ''' <summary>
    ''' The other surname fields only get the check; only the groom's and bride's surnames are
    ''' copied onward.
    ''' </summary>
    Private Sub txtMNomPereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomPereLui.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
    End Sub

    Private Sub txtMNomMereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomMereLui.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
    End Sub

    Private Sub txtMNomConjointLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomConjointLui.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
    End Sub

    ''' <summary>
    ''' Same as the groom's surname: check, then optional copy into the bride's father's surname.
    ''' </summary>
    Private Sub txtMNomElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomElle.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
        If iniDuplication Then
            'Duplication de ce champ pour le champ suivant (nom du père)
            Me.txtMNomPereElle.Text = Me.txtMNomElle.Text
        End If
    End Sub

    Private Sub txtMNomPereElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomPereElle.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
    End Sub

    Private Sub txtMNomMereElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomMereElle.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
    End Sub

    Private Sub txtMNomConjointElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomConjointElle.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
    End Sub

    ''' <summary>
    ''' The four numbered surname fields T1 to T4 get the same check with no copying.
    ''' </summary>
    Private Sub txtMNomT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomT1.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
    End Sub

    Private Sub txtMNomT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomT2.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
    End Sub

    Private Sub txtMNomT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomT3.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
    End Sub

    Private Sub txtMNomT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNomT4.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderM)
    End Sub

    ''' <summary>
    ''' Note-style fields go through TraiterValiderChampNote with 150 as the third argument; only
    ''' txtMNoteGene below passes 512.
    ''' </summary>
    Private Sub txtMEvaluationDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMEvaluationDate.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNoteLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNoteLui.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNotePereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNotePereLui.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNoteMereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNoteMereLui.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNoteConjointLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNoteConjointLui.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNoteElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNoteElle.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNotePereElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNotePereElle.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNoteMereElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNoteMereElle.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNoteConjointElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNoteConjointElle.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNoteT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNoteT1.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNoteT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNoteT2.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNoteT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNoteT3.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNoteT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNoteT4.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    ''' <summary>
    ''' The place of marriage is checked as a note field, not as a surname.
    ''' </summary>
    Private Sub txtMLieuMariage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMLieuMariage.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub

    Private Sub txtMNoteGene_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNoteGene.Validated
        ' The general note is the one field given 512 instead of 150.
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 512)
    End Sub

    ''' <summary>
    ''' The minute nature field, shown or hidden by the act type combo, is checked like the other
    ''' notes.
    ''' </summary>
    Private Sub txtMNatureMinute_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMNatureMinute.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderM, 150)
    End Sub


    ' Traite les mots dictionnaires 
    Private Sub txtMPrenomLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomLui.KeyPress
        ' Setting e.Handled to True stops the text box from inserting the typed character, so
        ' TraitementMotsDicos decides whether each key reaches the field. First-name fields have
        ' only this key handler and no Validated check.
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMPrenomPereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomPereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMPrenomMereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomMereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMPrenomConjointLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomConjointLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMPrenomElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMPrenomPereElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomPereElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMPrenomMereElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomMereElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMPrenomConjointElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomConjointElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMPrenomT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomT1.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, binds this handler to txtMPrenomT2.
    ''' </summary>
    Private Sub txtNPrenomT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomT2.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMPrenomT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomT3.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMPrenomT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMPrenomT4.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNomLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNomPereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomPereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNomMereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomMereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNomConjointLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomConjointLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNomElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNomPereElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomPereElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNomMereElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomMereElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNomConjointElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomConjointElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNomT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomT1.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    ''' <summary>
    ''' Bound to txtMNomT2 by its Handles clause, like the T2 first-name handler above.
    ''' </summary>
    Private Sub txtNNomT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomT2.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNomT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomT3.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNomT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNomT4.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    ''' <summary>
    ''' Every field that has a Validated handler above also forwards its keys here, so dictionary
    ''' processing covers note, date, place and minute fields as well as names.
    ''' </summary>
    Private Sub txtMEvaluationDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMEvaluationDate.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNoteLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNoteLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNotePereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNotePereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNoteMereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNoteMereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNoteConjointLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNoteConjointLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNoteElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNoteElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNotePereElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNotePereElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNoteMereElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNoteMereElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNoteConjointElle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNoteConjointElle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNoteT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNoteT1.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtNNoteT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNoteT2.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNoteT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNoteT3.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNoteT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNoteT4.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNoteGene_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNoteGene.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMLieuMariage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMLieuMariage.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtMNatureMinute_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMNatureMinute.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    ' Activation du numéro de fiche lorsque l'on navigue sur la pastille flèche
    Private Sub lstMNumeroFiche_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMNumeroFiche.ValueChanged
        ' A True flag means the value was changed by code (ChangerDeFicheM, the constructor,
        ' deletion), so the event must not validate and navigate again.
        If bChangementDeFicheDemande Then Exit Sub
        ' False is passed on every navigation path; True is passed only by the validate button and
        ' F12.
        Dim bValid As Boolean = ValiderFicheMariage(False)
        Dim iNoFiche As Integer = lstMNumeroFiche.Value
        ' When validation fails ChangerDeFicheM is not called, so the record on screen stays the
        ' one being edited.
        If bValid Then
            ' The flag stays True while the new record is displayed, so a ValueChanged raised
            ' during that display returns at once.
            bChangementDeFicheDemande = True
            ChangerDeFicheM(iNoFiche)
            bChangementDeFicheDemande = False
        End If
    End Sub

    Private Sub ChangerDeFicheM(ByVal nofiche As Integer)
        ' Navigation works only when TypeFicheEnCours is 2 or 6; after Nouvelle_Inserer_Fiche_M
        ' sets it to 0 or a negative value, this method does nothing. Record number 0 is also
        ' ignored, which the PageUp/PageDown clamp relies on when there are no records.
        If TypeFicheEnCours = 2 Or TypeFicheEnCours = 6 Then
            If nofiche <> 0 Then
                ' The position is saved before ChoixAffichageFiche so the form it displays opens
                ' at the same place; NoFicheEnCours is updated only after that display.
                PositionFenetreX = Me.Location.X
                PositionFenetreY = Me.Location.Y
                ChoixAffichageFiche(nofiche)
                NoFicheEnCours = nofiche
            End If
        End If
    End Sub
    ' ComboBox permettant de choisir la nature des actes : mariage avec autorisation, sans autorisation, congé
    Private Sub txtMTypeActe_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMTypeActe.SelectedIndexChanged
        Dim ichoix As Integer = txtMTypeActe.SelectedIndex
        ' The minute nature field and its label are hidden on every change, so they stay hidden
        ' unless ConfigMariageConge shows them again for the chosen index. A SelectedIndex of -1
        ' is passed on unchanged.
        txtMNatureMinute.Visible = False
        Label9.Visible = False
        ConfigMariageConge(ichoix)
    End Sub

    ''' <summary>
    ''' Callers set NoFicheEnCours first: NbFiche to append, or the negated spinner value to insert.
    ''' The method only decides how the empty entry is presented, depending on iniSaisieNMD.
    ''' </summary>
    Private Sub Nouvelle_Inserer_Fiche_M()
        ' Disparition de la fenêtre de saisie (commun aux boutons) sans impacter bRetourMenu
        ' Affichage de la fenêtre de saisie (sans changer le no de fiche) sans bouger bRetourMenu
        Dim TypeFicheEnCoursSauve As Integer = TypeFicheEnCours
        ' TypeFicheEnCours is saved before being zeroed because the second branch needs the old
        ' type to build its negative value.
        bChangementDeFicheDemande = True 'Inhiber le déclenchement de la fiche après
        ' With a type of 0, ChangerDeFicheM does nothing until the type is set again.
        TypeFicheEnCours = 0
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        ' Without iniSaisieNMD this form is hidden and the record-type choice on frmSaisieActe is
        ' shown with menu mode 3. The flag is left True on this branch, so this form's
        ' ValueChanged is ignored until other code clears it.
        If Not iniSaisieNMD Then
            Me.Visible = False
            My.Forms.frmSaisieActe.grpbChoixBMS.Enabled = True
            My.Forms.frmSaisieActe.grpbChoixBMS.Visible = True
            Visibilite_Menus_Fichier_Outils(3)
            My.Forms.frmSaisieActe.WindowState = FormWindowState.Normal
            My.Forms.frmSaisieActe.Focus()
        Else
            ' Nouvelle valeur pour TypeFicheEnCours comme valeur inverse
            TypeFicheEnCours = -TypeFicheEnCoursSauve
            AfficheFicheMariage(lstMNumeroFiche.Value)
            My.Forms.frmSaisieActe.grpbChoixBMS.Enabled = False
            My.Forms.frmSaisieActe.grpbChoixBMS.Visible = False
            ' Every navigation and record button is disabled except validate, so the new entry can
            ' only be left through validation.
            btnMFrereSoeur.Enabled = False
            btnMInsererFiche.Enabled = False
            btnMNouvelleFiche.Enabled = False
            btnMSupprimerFiche.Enabled = False
            btnMValiderFiche.Enabled = True
            Me.Visible = True
            txtMJour.Focus()
            bChangementDeFicheDemande = False
        End If
    End Sub

    ''' <summary>
    ''' Appends at the end. With 12 records, NoFicheEnCours becomes 12 before the entry screen is
    ''' shown.
    ''' </summary>
    Private Sub btnMNouvelleFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMNouvelleFiche.Click
        ' Ajout après en fin de document
        Dim bValid As Boolean = ValiderFicheMariage(False)
        If Not bValid Then Exit Sub
        NoFicheEnCours = NbFiche
        Nouvelle_Inserer_Fiche_M()
    End Sub

    Private Sub btnMInsererFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMInsererFiche.Click
        Dim bValid As Boolean = ValiderFicheMariage(False)
        If Not bValid Then Exit Sub
        ' Inserts at the current position. On record 5, NoFicheEnCours becomes -5; the sign is the
        ' only thing that separates this path from btnMNouvelleFiche.
        NoFicheEnCours = -lstMNumeroFiche.Value
        Nouvelle_Inserer_Fiche_M()
    End Sub

    ''' <summary>
    ''' After a valid record, this form is hidden and frmFraterie shown. The flag is set around the
    ''' hiding so that any spinner change it causes is not treated as navigation.
    ''' </summary>
    Private Sub btnMFrereSoeur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMFrereSoeur.Click
        ' Appel le formulaire frmfraterie afin de gérer les cas de parents présents dans les fiches précédentes.
        Dim bValid As Boolean = ValiderFicheMariage(False)
        If Not bValid Then Exit Sub
        bChangementDeFicheDemande = True
        Me.Visible = False
        My.Forms.frmFraterie.Visible = True
        bChangementDeFicheDemande = False
    End Sub

    ''' <summary>
    ''' Deletion does no prior validation. The flag is raised only around SupprimerUneFiche, then
    ''' the whole record set is written to NomFichierUtilise with the new NbFiche, and
    ''' ValiderToutesFiches(True) is called last.
    ''' </summary>
    Private Sub btnMSupprimerFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMSupprimerFiche.Click
        bChangementDeFicheDemande = True
        SupprimerUneFiche()
        bChangementDeFicheDemande = False
        EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        ' On remet la fenêtre en "en cours de saisie"
        ValiderToutesFiches(True)
    End Sub
    Private Sub btnMValiderFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMValiderFiche.Click
        ' Passes True, the only value not used on navigation paths; the result is discarded
        ' because no record change follows.
        ValiderFicheMariage(True)
    End Sub

    ''' <summary>
    ''' Sous Mono, fixer Minimum = 1 dans InitializeComponent change la valeur du numéro de fiche
    ''' et déclenche ValueChanged, qui rappelle l'instance par défaut en cours de création : le
    ''' changement de fiche est donc inhibé pendant la construction.
    ''' </summary>
    Public Sub New()
        ' The previous flag value is restored rather than forced to False, so a caller that had
        ' already raised it keeps it raised.
        Dim bSauve As Boolean = bChangementDeFicheDemande
        bChangementDeFicheDemande = True
        InitializeComponent()
        bChangementDeFicheDemande = bSauve
    End Sub

    Private Sub frmMariage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The remembered size is applied only when one was recorded (not -1).
        If LargeurMariage <> -1 Then Me.Width = LargeurMariage
        If HauteurMariage <> -1 Then Me.Height = HauteurMariage
        ' The position comes from the shared globals kept current by the Move handler and saved
        ' before each record change.
        Me.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        ' Tooltips follow the iniBullesAide setting each time the form loads.
        ToolTip1.Active = iniBullesAide
    End Sub

    Private Sub frmMariage_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Chaine = "FormClosed de frmMariage" & vbCrLf & e.CloseReason.ToString()
        MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub frmMariage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' bCancel starts False; FormeClosing receives it along with the form and the size fields,
        ' and e.Cancel takes whatever value it holds afterward.
        Dim bCancel As Boolean
        FormeClosing(Me, bCancel, LargeurMariage, HauteurMariage)
        e.Cancel = bCancel
    End Sub

    Private Sub frmMariage_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Keeps the shared position current so reopened or redisplayed forms appear at the same
        ' place.
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
    End Sub

    ' Pour le raccourci clavier
    Private Sub frmMariage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' iSens is a target record number, not a direction. Only PageUp and PageDown reach the
        ' clamp below, and every other key leaves the method inside the Select.
        Dim iSens As Integer = -1
        ' Touches F11 à F12
        Select Case e.KeyCode
            Case Keys.F11
                ' F11 follows the same path as the new record button: validate, set NoFicheEnCours
                ' to NbFiche, then append.
                Dim bValidF11 As Boolean = ValiderFicheMariage(False)
                If Not bValidF11 Then Exit Sub
                NoFicheEnCours = NbFiche
                Nouvelle_Inserer_Fiche_M()
                Exit Sub
            Case Keys.F12
                ValiderFicheMariage(True)
                Exit Sub
            Case Keys.Escape
                ' Escape deletes and saves like the delete button but does not call
                ' ValiderToutesFiches.
                bChangementDeFicheDemande = True
                SupprimerUneFiche()
                bChangementDeFicheDemande = False
                EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
                Exit Sub
            ' Touches Page UP et Page Down
            Case Keys.PageUp
                ' Paging is refused until bFicheValidee is set. The step is 1, 10 with Shift or
                ' 100 with Control, and Control is tested last so it wins when both are held.
                If Not bFicheValidee Then Exit Sub
                iSens = NoFicheEnCours + 1
                If e.Shift Then iSens = NoFicheEnCours + 10
                If e.Control Then iSens = NoFicheEnCours + 100
            Case Keys.PageDown
                If Not bFicheValidee Then Exit Sub
                iSens = NoFicheEnCours - 1
                If e.Shift Then iSens = NoFicheEnCours - 10
                If e.Control Then iSens = NoFicheEnCours - 100
            Case Else
                ' Any other key goes to the shared shortcut handler.
                RaccourcisClavier(e)
                Exit Sub
        End Select
        ' The target is clamped to 1..NbFiche: on record 3 of 50, Shift+PageDown gives -7, clamped
        ' to 1, and Ctrl+PageUp gives 103, clamped to 50. With 0 records, 1 is then cut to 0,
        ' which ChangerDeFicheM ignores.
        If iSens < 1 Then iSens = 1
        If iSens > NbFiche Then iSens = NbFiche
        ' The same validate-then-navigate sequence as the spinner handler, with the flag raised
        ' around the change.
        Dim bValid As Boolean = ValiderFicheMariage(False)
        Dim iNoFiche As Integer = iSens
        If bValid Then
            bChangementDeFicheDemande = True
            ChangerDeFicheM(iNoFiche)
            bChangementDeFicheDemande = False
        End If
    End Sub


    ' Cas F9 (mémoire 1) : (ça marche sur texte quelconque)
    ' txtMPrenomLui, txtMPrenomPereLui, txtMpPrenomMereLui, txtMPrenomConjointLui, txtMPrenomElle, txtMPrenomPereElle
    ' txtMPrenomMereElle, txtMPrenomConjointElle, txtMPrenomT1, txtMPrenomT2, txtMPrenomT3, txtMPrenomT4
    ' txtMNomLui, txtMNomPereLui, txtMNomMereLui, txtMNomConjointLui, txtMNomElle, txtMNomPereElle, txtMNomMereElle
    ' txtMNomConjointElle, txtMNomT1, txtMNomT2, txtMNomT3, txtMNomT4
    Private Function TraitementF9F10(ByVal icas As Integer, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        ' Without Control, F9 or F10 calls Ecrire with icas, the sender and 9 or 10, and the
        ' function returns True. With Control, it calls Lire with icas and 9 or 10, shows a popup
        ' and returns False. Any other key returns False.
        Dim bconsommerkey As Boolean = True
        Dim bAfficher As Boolean = False
        ' Position de la fenêtre WF par rapport au Control sender utilisé
        Dim PositionWFX As Integer = Me.Left + sender.parent.location.X + sender.location.X
        Dim PositionWFY As Integer = Me.Top + sender.parent.location.Y + sender.location.Y
        ' bconsommerkey is always True here, so the second case is the Control-held branch.
        Select Case e.Control
            Case False
                Select Case e.KeyCode
                    Case Keys.F9
                        Ecrire(icas, sender, 9)
                        bAfficher = True
                    Case Keys.F10
                        Ecrire(icas, sender, 10)
                        bAfficher = True
                    Case Else
                        'Rien du tout
                End Select
            Case bconsommerkey
                Select Case e.KeyCode
                    Case Keys.F9
                        Lire(icas, 9)
                        ' The shared Chaine is filled just before AffichePopup, which receives
                        ' only a delay, a title and the computed position.
                        Chaine = "Mémorisation des champs <Prénoms>, <Patronyme> et <Note>" & vbCrLf
                        Chaine &= "de ce personnage dans la la mémoire n° 1."
                        AffichePopup(1000, "Mémorisation 1", PositionWFX, PositionWFY)
                        bAfficher = False
                    Case Keys.F10
                        Lire(icas, 10)
                        Chaine = "Mémorisation des champs <Prénoms>, <Patronyme> et <Note>" & vbCrLf
                        Chaine &= "de ce personnage dans la la mémoire n° 2."
                        AffichePopup(1000, "Mémorisation 2", PositionWFX, PositionWFY)
                        bAfficher = False
                    Case Else
                        'Rien du tout
                End Select
        End Select
        ' Only the Ecrire path returns True; callers receive False after a Control shortcut or any
        ' other key.
        Return bAfficher
    End Function
End Class
