Partial Public Class frmRecensement
    Inherits System.Windows.Forms.Form

    ' Taille de la fenêtre gardée à la fermeture ; -1 : pas encore de taille gardée, la taille du Designer reste
    Private LargeurRecensement As Integer = -1
    ''' <summary>
    ''' Together with LargeurRecensement, this is filled from the form's size when it closes (see
    ''' frmRecensement_FormClosing) and applied again in frmRecensement_Load, so a resized window
    ''' keeps its size the next time it is shown.
    ''' </summary>
    Private HauteurRecensement As Integer = -1

#Region "Touches F9 et F10 (mémoires)"

    ' Le numéro passé à TraitementF9F10 identifie le personnage (pas le champ) :
    ' 1 personne recensée
    Private Sub txtRePrenomLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRePrenomLui.KeyDown
        ' Each field of person 1 (first names, surname, note) passes icas 1, so F9/F10 fill and
        ' Ctrl+F9/Ctrl+F10 save all three fields together, whichever of them has the focus. The
        ' Boolean returned becomes e.Handled, so only plain F9/F10 are marked as handled.
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    Private Sub txtReNomLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReNomLui.KeyDown
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    Private Sub txtReNoteLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReNoteLui.KeyDown
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

#End Region

#Region "Contrôle des champs à la perte du focus"

    Private Sub txtReRefPhoto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReRefPhoto.Validated
        ' The photo reference, photo path, year, hamlet and note fields all go through
        ' TraiterValiderChampNote with the same argument 150. Every field on this form reports its
        ' problems through the single ErrorProviderRe.
        TraiterValiderChampNote(sender, Me.ErrorProviderRe, 150)
    End Sub

    Private Sub txtReCheminPhoto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReCheminPhoto.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderRe, 150)
    End Sub

    Private Sub txtReAnnee_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReAnnee.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderRe, 150)
    End Sub

    Private Sub txtReHameau_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReHameau.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderRe, 150)
    End Sub

    Private Sub txtReNumeroMaison_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReNumeroMaison.Validated
        ' The house number goes through the first-name check and the household number through the
        ' surname check. Changing the validator here changes what is accepted in these
        ' numeric-looking fields.
        TraiterValiderChampPrenom(sender, Me.ErrorProviderRe)
    End Sub

    Private Sub txtReNumeroMenage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReNumeroMenage.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderRe)
    End Sub

    Private Sub txtRePrenomLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRePrenomLui.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderRe)
    End Sub

    Private Sub txtReNomLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReNomLui.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderRe)
    End Sub

    Private Sub txtReNoteLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReNoteLui.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderRe, 150)
    End Sub

#End Region

#Region "Mots des dictionnaires"

    ' Traite les mots dictionnaires
    Private Sub txtRePrenomLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRePrenomLui.KeyPress
        ' When TraitementMotsDicos returns True, e.Handled tells the TextBox not to insert the
        ' typed character. The same handler serves the two name fields, the note field and the
        ' hamlet field.
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtReNomLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReNomLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtReNoteLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReNoteLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtReHameau_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReHameau.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

#End Region

#Region "Navigation et boutons"

    ' Activation du numéro de fiche lorsque l'on navigue sur la pastille flèche
    Private Sub lstReNumeroFiche_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstReNumeroFiche.ValueChanged
        ' bChangementDeFicheDemande is True while a record switch, insertion or deletion is under
        ' way. Returning here stops value changes made by that code from starting a second switch.
        If bChangementDeFicheDemande Then Exit Sub
        ' La fiche en cours doit être valide avant d'être quittée
        Dim bValid As Boolean = ValiderFicheRecensement(False)
        ' The new value is read only after validation. The switch is done only when the current
        ' record validated, and otherwise the spinner is not set back by this method.
        Dim iNoFiche As Integer = lstReNumeroFiche.Value
        If bValid Then
            ' The flag brackets ChangerDeFicheRe, so a change of lstReNumeroFiche.Value made while
            ' the record is being loaded comes back here and exits at the first line.
            bChangementDeFicheDemande = True
            ChangerDeFicheRe(iNoFiche)
            bChangementDeFicheDemande = False
        End If
    End Sub

    Private Sub ChangerDeFicheRe(ByVal nofiche As Integer)
        ' Seul le type 8 change de fiche ; le numéro 0 est ignoré
        If TypeFicheEnCours = 8 Then
            If nofiche <> 0 Then
                ' The position is saved before ChoixAffichageFiche so that the record is shown
                ' where the window stands now. NoFicheEnCours is updated only after the display
                ' call.
                PositionFenetreX = Me.Location.X
                PositionFenetreY = Me.Location.Y
                ChoixAffichageFiche(nofiche)
                NoFicheEnCours = nofiche
            End If
        End If
    End Sub

    Private Sub Nouvelle_Inserer_Fiche_Re()
        ' Disparition de la fenêtre de saisie (commun aux boutons) sans impacter bRetourMenu
        ' Affichage de la fenêtre de saisie (sans changer le no de fiche) sans bouger bRetourMenu
        Dim TypeFicheEnCoursSauve As Integer = TypeFicheEnCours
        ' In the iniSaisieNMD branch the flag is cleared at the end. In the other branch it is
        ' left True, so lstReNumeroFiche_ValueChanged keeps exiting early until other code clears
        ' it.
        bChangementDeFicheDemande = True 'Inhiber le déclenchement de la fiche après
        TypeFicheEnCours = 0
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        If Not iniSaisieNMD Then
            ' Retour à la fenêtre principale pour choisir le type de la fiche suivante
            Me.Visible = False
            ' The main window gets back its BMS type choice and its menus in state 3, so the user
            ' picks the type of the next record there while this form is hidden.
            My.Forms.frmSaisieActe.grpbChoixBMS.Enabled = True
            My.Forms.frmSaisieActe.grpbChoixBMS.Visible = True
            Visibilite_Menus_Fichier_Outils(3)
            My.Forms.frmSaisieActe.WindowState = FormWindowState.Normal
            My.Forms.frmSaisieActe.Focus()
        Else
            ' Nouvelle valeur pour TypeFicheEnCours comme valeur inverse
            TypeFicheEnCours = -8
            ' With TypeFicheEnCours at -8, the record is redisplayed at the spinner's current
            ' number, and only Validate stays enabled until it is confirmed.
            AfficheFicheRecensement(lstReNumeroFiche.Value)
            My.Forms.frmSaisieActe.grpbChoixBMS.Enabled = False
            My.Forms.frmSaisieActe.grpbChoixBMS.Visible = False
            ' Seul le bouton Valider reste actif tant que la nouvelle fiche n'est pas validée
            btnReInsererFiche.Enabled = False
            btnReNouvelleFiche.Enabled = False
            btnReSupprimerFiche.Enabled = False
            btnReValiderFiche.Enabled = True
            Me.Visible = True
            txtReRefPhoto.Focus()
            bChangementDeFicheDemande = False
        End If
    End Sub

    Private Sub btnReNouvelleFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReNouvelleFiche.Click
        ' Ajout après en fin de document
        Dim bValid As Boolean = ValiderFicheRecensement(False)
        If Not bValid Then Exit Sub
        ' NoFicheEnCours is set to NbFiche to append after the last record. For example, with 12
        ' records it becomes 12 before the entry form is prepared.
        NoFicheEnCours = NbFiche
        Nouvelle_Inserer_Fiche_Re()
    End Sub

    Private Sub btnReInsererFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReInsererFiche.Click
        Dim bValid As Boolean = ValiderFicheRecensement(False)
        If Not bValid Then Exit Sub
        ' Le numéro négatif indique une insertion à cette position
        NoFicheEnCours = -lstReNumeroFiche.Value
        Nouvelle_Inserer_Fiche_Re()
    End Sub

    Private Sub btnReSupprimerFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReSupprimerFiche.Click
        ' Deletion runs with the flag set so that any spinner change it causes is ignored. The
        ' file is then saved at once with NomFichierUtilise, ToutesLesFiches and NbFiche.
        bChangementDeFicheDemande = True
        SupprimerUneFiche()
        bChangementDeFicheDemande = False
        EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        ' On remet la fenêtre en "en cours de saisie"
        ValiderToutesFiches(True)
    End Sub

    Private Sub btnReValiderFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReValiderFiche.Click
        ValiderFicheRecensement(True)
    End Sub

#End Region

#Region "Fenêtre et clavier"

    Private Sub frmRecensement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A stored size of -1 means no size has been kept yet, so the Designer size stays. The
        ' location comes from PositionFenetreX/Y, which frmRecensement_Move and the record-change
        ' code keep up to date.
        If LargeurRecensement <> -1 Then Me.Width = LargeurRecensement
        If HauteurRecensement <> -1 Then Me.Height = HauteurRecensement
        Me.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        ' Tooltips are switched on or off from the iniBullesAide setting each time the form loads.
        ToolTip1.Active = iniBullesAide
    End Sub

    Private Sub frmRecensement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim bCancel As Boolean
        ' bCancel is handed to FormeClosing together with the stored size fields, and its value
        ' decides whether the close is cancelled.
        FormeClosing(Me, bCancel, LargeurRecensement, HauteurRecensement)
        e.Cancel = bCancel
    End Sub

    Private Sub frmRecensement_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
    End Sub

    ' Pour le raccourci clavier
    Private Sub frmRecensement_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every branch that does not move between records exits the Select, so iSens is only used
        ' after PageUp or PageDown has set it.
        Dim iSens As Integer = -1
        ' Touches F11 à F12
        Select Case e.KeyCode
            Case Keys.F11
                Dim bValidF11 As Boolean = ValiderFicheRecensement(False)
                If Not bValidF11 Then Exit Sub
                NoFicheEnCours = NbFiche
                Nouvelle_Inserer_Fiche_Re()
                Exit Sub
            ' F11 does the same as btnReNouvelleFiche and F12 the same as btnReValiderFiche.
            ' Escape deletes and saves like btnReSupprimerFiche but does not call
            ' ValiderToutesFiches afterwards.
            Case Keys.F12
                ValiderFicheRecensement(True)
                Exit Sub
            Case Keys.Escape
                bChangementDeFicheDemande = True
                SupprimerUneFiche()
                bChangementDeFicheDemande = False
                EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
                Exit Sub
            ' Touches Page UP et Page Down : 1 fiche, 10 avec Maj, 100 avec Ctrl
            Case Keys.PageUp
                ' Page keys work only once the current record is validated (bFicheValidee). When
                ' both Shift and Ctrl are held, Ctrl wins because its test comes last.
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
                RaccourcisClavier(e)
                Exit Sub
        End Select
        ' For example, on record 5 of 8, Ctrl+PageUp gives 105, which is clamped to 8, and
        ' Shift+PageDown gives -5, which becomes 1. With no records the result is 0, which
        ' ChangerDeFicheRe ignores.
        If iSens < 1 Then iSens = 1
        If iSens > NbFiche Then iSens = NbFiche
        ' The record being left must validate before the move. If it does not, the page key does
        ' nothing.
        Dim bValid As Boolean = ValiderFicheRecensement(False)
        If bValid Then
            bChangementDeFicheDemande = True
            ChangerDeFicheRe(iSens)
            bChangementDeFicheDemande = False
        End If
    End Sub

    ' Cas F9 (mémoire 1) et F10 (mémoire 2) ; Ctrl+F9 / Ctrl+F10 : mémorisation du personnage
    Private Function TraitementF9F10(ByVal icas As Integer, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        Dim bAfficher As Boolean = False
        ' Position de la fenêtre WF par rapport au Control sender utilisé
        Dim PositionWFX As Integer = Me.Left + sender.parent.location.X + sender.location.X
        Dim PositionWFY As Integer = Me.Top + sender.parent.location.Y + sender.location.Y
        If Not e.Control Then
            Select Case e.KeyCode
                Case Keys.F9
                    ' Plain F9 loads memory 9 into the fields and plain F10 loads memory 10. These
                    ' are the only cases that return True.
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
                    ' Chaine is filled just before AffichePopup, which receives no message
                    ' argument of its own. The shown numbers 1 and 2 correspond to the memories 9
                    ' and 10.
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
        Return bAfficher
    End Function

#End Region

#Region "Copier - Convertir en majuscules ou minuscules"

    ' Copie les champs d'un personnage (icas) dans la mémoire 9 ou 10
    Private Sub Lire(ByVal icas As Integer, ByVal memoire As Integer)
        Dim cPrenom As String = "", cNom As String = "", cNote As String = ""
        ' Only icas 1 is known. Any other value stores three empty strings, which would clear the
        ' chosen memory.
        Select Case icas
            Case 1
                cPrenom = txtRePrenomLui.Text
                cNom = txtReNomLui.Text
                cNote = txtReNoteLui.Text
        End Select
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
        Dim cPrenom As String = "", cNom As String = "", cNote As String = ""
        ' A memoire other than 9 or 10 leaves the three strings empty, and the person's fields are
        ' then cleared.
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
            Case 1
                txtRePrenomLui.Text = cPrenom
                txtReNomLui.Text = cNom
                txtReNoteLui.Text = cNote
        End Select
        ' After the fields are filled, the caret is placed through the late-bound sender with no
        ' selection.
        sender.SelectionLength = 0
        sender.SelectionStart = sender.ToString.Length
    End Sub

#End Region

#Region "Menu Contextuel"

    Private Sub ClickDroit_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MenuContextClickDroit.Opening
        Dim sNum As Integer = 0
        Dim testep As System.Windows.Forms.TextBox

        If TypeOf (MenuContextClickDroit.SourceControl) Is System.Windows.Forms.TextBox Then
            testep = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
            With testep
                ContextAnnuler.Enabled = True
                ' Cut, copy and delete need a selection, paste needs text in the clipboard, and
                ' adding to the dictionary needs non-empty selected text.
                ContextCouper.Enabled = IIf(.SelectionLength > 0, True, False)
                ContextCopier.Enabled = IIf(.SelectionLength > 0, True, False)
                ContextColler.Enabled = IIf(Clipboard.GetText() <> "", True, False)
                ContextSupprimer.Enabled = IIf(.SelectionLength > 0, True, False)
                ContextSélectionnerTout.Enabled = IIf(Len(.Text) > 0, True, False)
                ContextAjoutDico.Enabled = (testep.SelectedText <> "")

                ' The choice depends on the control's name: names containing CheminPhoto give case
                ' 1 and names containing RefPhoto give case 2.
                If testep.Name.Contains("CheminPhoto") = True Then sNum = 1
                If testep.Name.Contains("RefPhoto") = True Then sNum = 2
                Select Case sNum
                    Case 1 'photo
                        ContextAfficherPhoto.Visible = True
                        ContextAfficherPhoto.Enabled = (txtReCheminPhoto.Text.Length <> 0 And txtReCheminPhoto.Text.Contains("http://"))
                    Case 2 'Reference
                        ContextAfficherPhoto.Visible = True
                        ContextAfficherPhoto.Enabled = (txtReRefPhoto.Text.Length <> 0)
                    Case Else
                        ContextAfficherPhoto.Visible = False
                        ContextAfficherPhoto.Enabled = False
                End Select
            End With
        Else
            ' When the menu opens on a control that is not a TextBox, every editing item except
            ' Undo is disabled and the photo item is hidden.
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
        testep.Cut()
        ' Clipboard.GetText returns an empty string when the clipboard holds no text. In that case
        ' the clipboard is cleared, so the deleted text does not stay in it.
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
        Dim mot As String = testep.SelectedText
        ' Later tests overwrite earlier ones, so the last name fragment that matches sets the
        ' case. For example, txtReNomLui matches only "Nom" (MajusculeMin), while txtRePrenomLui
        ' matches "Prenom" but not "Nom", because Contains is case-sensitive. A name that matches
        ' nothing keeps ChampNum at 0.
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
        If Nom.Contains("Prenom") Then ChampNum = choixMiseMajuscule.Majuscule
        If Nom.Contains("Nom") Then ChampNum = choixMiseMajuscule.MajusculeMin
        Call AjouterMotsDicosContext(ChampNum, mot)
    End Sub

    Private Sub ContextAfficherPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAfficherPhoto.Click
        Dim refPhoto As String = Me.txtReRefPhoto.Text
        Dim cheminPhoto As String = Me.txtReCheminPhoto.Text
        If cheminPhoto.Contains("http://") Then
            AfficherPageInternet(cheminPhoto)
        Else
            AfficherLaPhoto(cheminPhoto, refPhoto)
        End If
    End Sub

#End Region

End Class
