Option Strict Off
Option Explicit On

Partial Public Class frmNotaire3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' -1 : pas de taille mémorisée, la taille du concepteur est gardée au chargement.
    ''' </summary>
    Private LargeurNotaire3 As Integer = -1, HauteurNotaire3 As Integer = -1

    ''' <summary>
    ''' Comme pour frmNotaire1, le numéro donné à TraitementF9F10 désigne le personnage et non le
    ''' champ : 1 le notaire, 2 à 5 les personnes 1 à 4. Prénoms, patronyme et note d'un même
    ''' personnage partagent ce numéro.
    ''' </summary>
    Private Sub txtN3Notaire_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN3PrenomNotaire.KeyDown, txtN3NomNotaire.KeyDown, txtN3NoteNotaire.KeyDown
        ' Every key in the notary's three boxes goes through TraitementF9F10 with number 1, and
        ' the result becomes e.Handled. Only a plain F9 or F10 is swallowed; all other keys,
        ' Ctrl+F9 and Ctrl+F10 included, reach the box.
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    Private Sub txtN3Personne1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN3PrenomPersonne1.KeyDown, txtN3NomPersonne1.KeyDown, txtN3NotePersonne1.KeyDown
        ' Number 2 selects the first person's row in Personnage, so F9/F10 fill all three of its
        ' boxes whichever one has focus.
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

    Private Sub txtN3Personne2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN3PrenomPersonne2.KeyDown, txtN3NomPersonne2.KeyDown, txtN3NotePersonne2.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub

    Private Sub txtN3Personne3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN3PrenomPersonne3.KeyDown, txtN3NomPersonne3.KeyDown, txtN3NotePersonne3.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub

    Private Sub txtN3Personne4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN3PrenomPersonne4.KeyDown, txtN3NomPersonne4.KeyDown, txtN3NotePersonne4.KeyDown
        ' Number 5 reaches the fourth person through Case Else in Personnage, which also takes any
        ' number outside 1 to 4.
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub

    ''' <summary>
    ''' Références et notes des personnages : 150 caractères ; chemin de la photo, note générale et
    ''' nature de la minute : 512.
    ''' </summary>
    Private Sub txtN3Note150_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN3RefActe.Validated, txtN3RefPhoto.Validated, txtN3NoteNotaire.Validated, txtN3NotePersonne1.Validated, txtN3NotePersonne2.Validated, txtN3NotePersonne3.Validated, txtN3NotePersonne4.Validated
        ' The only difference from the 512 handler is the limit. Errors go to this form's
        ' ErrorProviderN3.
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN3, 150)
    End Sub

    Private Sub txtN3Note512_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN3CheminPhoto.Validated, txtN3NoteGene.Validated, txtN3NatureMinute.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN3, 512)
    End Sub

    Private Sub txtN3Annee_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN3Annee.Validated
        ' Même contrôle que frmNotaire1 : un texte non numérique devient 0, et un écart de plus
        ' d'un an avec AnneeOld donne un avertissement sans rien annuler.
        Dim Annee
        ' Annee is an untyped Object under Option Strict Off. Chaine is not local to this handler,
        ' so it keeps the year text afterwards.
        Chaine = CType(sender, TextBox).Text
        ' The colour goes back to black on every validation, through a late-bound call on sender.
        sender.ForeColor = System.Drawing.Color.Black
        If IsNumeric(Chaine) Then
            ' A fractional entry is rounded by CInt before the comparison, while the box keeps the
            ' typed text.
            Annee = CInt(Chaine)
        Else
            Annee = 0
            ' The box is rewritten only in the non-numeric case, and then shows "0".
            txtN3Annee.Text = Annee.ToString
        End If
        ' With AnneeOld = 1820, entries of 1819 to 1821 pass silently and 1822 warns. A
        ' non-numeric entry, now 0, warns unless AnneeOld is between -1 and 1.
        If AnneeOld > Annee + 1 Or AnneeOld < Annee - 1 Then
            MessageBox.Show("Etes vous bien sur de l'année ?", "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Question)
        End If
    End Sub

    Private Sub txtN3Prenom_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN3PrenomNotaire.Validated, txtN3PrenomPersonne1.Validated, txtN3PrenomPersonne2.Validated, txtN3PrenomPersonne3.Validated, txtN3PrenomPersonne4.Validated
        ' The five personnages share this handler for first names, with ErrorProviderN3.
        Call TraiterValiderChampPrenom(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN3)
    End Sub

    Private Sub txtN3Nom_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN3NomNotaire.Validated, txtN3NomPersonne1.Validated, txtN3NomPersonne2.Validated, txtN3NomPersonne3.Validated, txtN3NomPersonne4.Validated
        ' The same five share this one for surnames.
        Call TraiterValiderChampPatronyme(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN3)
    End Sub

    ''' <summary>
    ''' Complétion par les dictionnaires sur les prénoms, patronymes, notes, note générale et nature
    ''' de la minute ; pas sur la date ni les références.
    ''' </summary>
    Private Sub txtN3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtN3PrenomNotaire.KeyPress, txtN3NomNotaire.KeyPress, txtN3NoteNotaire.KeyPress,
        txtN3PrenomPersonne1.KeyPress, txtN3NomPersonne1.KeyPress, txtN3NotePersonne1.KeyPress,
        txtN3PrenomPersonne2.KeyPress, txtN3NomPersonne2.KeyPress, txtN3NotePersonne2.KeyPress,
        txtN3PrenomPersonne3.KeyPress, txtN3NomPersonne3.KeyPress, txtN3NotePersonne3.KeyPress,
        txtN3PrenomPersonne4.KeyPress, txtN3NomPersonne4.KeyPress, txtN3NotePersonne4.KeyPress,
        txtN3NoteGene.KeyPress, txtN3NatureMinute.KeyPress
        Dim cas As Boolean
        ' A True from TraitementMotsDicos marks the key handled, so the character is not inserted.
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub lstN3NumeroFiche_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstN3NumeroFiche.ValueChanged
        ' The flag is set while this form switches fiche itself, so any ValueChanged raised
        ' meanwhile returns here instead of re-entering validation.
        If bChangementDeFicheDemande Then Exit Sub
        Dim bResult As Boolean
        Dim NumFiche As Integer
        ' Validation comes first. If it fails, the displayed fiche does not change, and nothing
        ' here restores the spinner's previous value.
        bResult = ValiderFicheNotaire3(False)
        NumFiche = Convert.ToInt32(lstN3NumeroFiche.Value)
        If bResult Then
            bChangementDeFicheDemande = True
            ChangerDeFicheN3(NumFiche)
            bChangementDeFicheDemande = False
        End If
    End Sub

    ''' <summary>
    ''' N'agit que si TypeFicheEnCours vaut 7 ; le numéro 0 ne désigne aucune fiche.
    ''' </summary>
    Private Sub ChangerDeFicheN3(ByVal nofiche As Integer)
        ' The type -7, set for a new NMD fiche, fails this test too, so no navigation happens
        ' while that fiche is being entered.
        If TypeFicheEnCours <> 7 Then Exit Sub
        ' frmNotaire3_KeyDown ends up passing 0 when NbFiche is 0, and this test stops it.
        If CInt(nofiche) = 0 Then Exit Sub
        ' The position is saved before the display changes; frmNotaire3_Load places the form from
        ' these values.
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        ChoixAffichageFiche(CInt(nofiche))
        ' NoFicheEnCours changes only after ChoixAffichageFiche returns, and PageUp and PageDown
        ' count from it.
        NoFicheEnCours = CInt(nofiche)
    End Sub

    ''' <summary>
    ''' Commun à Nouvelle fiche et Insérer : l'appelant a déjà fixé NoFicheEnCours.
    ''' </summary>
    Private Sub Nouvelle_Inserer_Fiche_N3()
        ' This method raises the flag but does not lower it, so lstN3NumeroFiche_ValueChanged
        ' stays inert until other code clears it.
        bChangementDeFicheDemande = True
        ' Both branches start from type 0; NMD entry then replaces it with -7.
        TypeFicheEnCours = 0
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        ' Outside NMD entry, the form is only hidden, which does not raise FormClosing.
        If iniSaisieNMD = False Then
            ' Retour au choix du type de fiche dans la fenêtre principale.
            Me.Visible = False
            frmSaisieActe.grpbChoixBMS.Enabled = True
            frmSaisieActe.grpbChoixBMS.Visible = True
            ' Only this branch updates the menus, with argument 3.
            Call Visibilite_Menus_Fichier_Outils(3)
            frmSaisieActe.WindowState = FormWindowState.Normal
            frmSaisieActe.Focus()
        Else
            ' Saisie NMD : la nouvelle fiche reste sur ce formulaire, seul Valider est actif.
            TypeFicheEnCours = -7
            ' AfficheFicheNotaire3 gets the spinner's value, not the NoFicheEnCours fixed by the
            ' caller.
            Call AfficheFicheNotaire3(lstN3NumeroFiche.Value)
            frmSaisieActe.grpbChoixBMS.Enabled = False
            frmSaisieActe.grpbChoixBMS.Visible = False
            ' Disabling the buttons does not affect F11, F12 or Escape in frmNotaire3_KeyDown.
            btnN3InsererFiche.Enabled = False
            btnN3NouvelleFiche.Enabled = False
            btnN3SupprimerFiche.Enabled = False
            btnN3ValiderFiche.Enabled = True
            Me.Visible = True
            Me.txtN3Jour.Focus()
        End If
    End Sub

    Private Sub btnN3NouvelleFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN3NouvelleFiche.Click
        ' If validation succeeds, NoFicheEnCours takes the count NbFiche, for example 25 with 25
        ' fiches, where Insérer uses a negative number.
        If ValiderFicheNotaire3(False) = False Then Exit Sub
        NoFicheEnCours = NbFiche
        Nouvelle_Inserer_Fiche_N3()
    End Sub

    Private Sub btnN3InsererFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN3InsererFiche.Click
        ' After validation, NoFicheEnCours becomes minus the spinner value, for example -8 with
        ' fiche 8 shown. The conversion is implicit under Option Strict Off.
        If ValiderFicheNotaire3(False) = False Then Exit Sub
        ' Le numéro négatif demande une insertion avant la fiche en cours.
        NoFicheEnCours = -lstN3NumeroFiche.Value
        Nouvelle_Inserer_Fiche_N3()
    End Sub

    Private Sub btnN3SupprimerFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN3SupprimerFiche.Click
        ' SupprimerUneFiche runs with ValueChanged silenced. The whole list is then saved to
        ' NomFichierUtilise, and ValiderToutesFiches(True) runs last.
        bChangementDeFicheDemande = True
        SupprimerUneFiche()
        bChangementDeFicheDemande = False
        EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        ValiderToutesFiches(True)
    End Sub

    Private Sub btnN3ValiderFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN3ValiderFiche.Click
        ' The result is ignored. True is passed here and by F12, and False by every call made
        ' before moving away.
        Call ValiderFicheNotaire3(True)
    End Sub

#Region "Déplacement du feuillet"

    Private Sub frmNotaire3_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Beyond their initial -1, the two size fields are given only to FormeClosing when the
        ' form closes.
        If LargeurNotaire3 <> -1 Then Me.Width = LargeurNotaire3
        If HauteurNotaire3 <> -1 Then Me.Height = HauteurNotaire3
        ' PositionFenetreX/Y are refreshed by Move, ChangerDeFicheN3 and
        ' Nouvelle_Inserer_Fiche_N3.
        SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        ToolTip1.Active = iniBullesAide
    End Sub

    Private Sub frmNotaire3_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean
        ' Cancel starts False, and the value FormeClosing leaves in it is copied to e.Cancel.
        FormeClosing(Me, Cancel, LargeurNotaire3, HauteurNotaire3)
        e.Cancel = Cancel
    End Sub

    Private Sub frmNotaire3_Move(sender As Object, e As System.EventArgs) Handles Me.Move
        ' Each move records the position for the next SetDesktopLocation call.
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
    End Sub

    Private Sub frmNotaire3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The value -1 is always replaced or abandoned: each branch assigns Nofiche or exits.
        Dim Nofiche As Integer = -1

        ' F11 mirrors Nouvelle fiche and F12 mirrors Valider. Escape mirrors Supprimer but skips
        ' ValiderToutesFiches(True). Anything but PageUp and PageDown goes to RaccourcisClavier.
        Select Case e.KeyCode
            Case Keys.F11
                If Not ValiderFicheNotaire3(False) Then Exit Sub
                NoFicheEnCours = NbFiche
                Nouvelle_Inserer_Fiche_N3()
                Exit Sub
            Case Keys.F12 : ValiderFicheNotaire3(True) : Exit Sub
            Case Keys.Escape : bChangementDeFicheDemande = True : SupprimerUneFiche() : bChangementDeFicheDemande = False : EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche) : Exit Sub
            Case Keys.PageUp
                ' No paging while bFicheValidee is False.
                If Not bFicheValidee Then Exit Sub
                Nofiche = NoFicheEnCours + 1
                If e.Shift Then Nofiche = NoFicheEnCours + 10
                ' Control is checked after Shift, so Ctrl+Shift+PageUp from fiche 30 targets 130.
                If e.Control Then Nofiche = NoFicheEnCours + 100
            Case Keys.PageDown
                If Not bFicheValidee Then Exit Sub
                Nofiche = NoFicheEnCours - 1
                If e.Shift Then Nofiche = NoFicheEnCours - 10
                ' From fiche 3, Shift+PageDown gives -7, which the clamp turns into 1.
                If e.Control Then Nofiche = NoFicheEnCours - 100
            Case Else : RaccourcisClavier(e) : Exit Sub
        End Select

        ' Target kept within 1..NbFiche: from 30 with 50 fiches, Ctrl+PageUp gives 130, then 50.
        ' An empty list yields 0, which ChangerDeFicheN3 ignores.
        If Nofiche < 1 Then Nofiche = 1
        If Nofiche > NbFiche Then Nofiche = NbFiche

        ' The clamped target is validated even when it equals the current fiche, which is then
        ' redisplayed.
        If Not ValiderFicheNotaire3(False) Then Exit Sub
        bChangementDeFicheDemande = True
        ChangerDeFicheN3(Nofiche)
        bChangementDeFicheDemande = False
    End Sub

    Private Sub ClickDroit_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MenuContextClickDroit.Opening
        Dim NoPhoto As Integer = 0

        ' Editing items are offered only when the menu opens on a text box.
        If TypeOf MenuContextClickDroit.SourceControl Is TextBox Then
            Dim input_box As TextBox = CType(MenuContextClickDroit.SourceControl, TextBox)

            With input_box
                ContextAnnuler.Enabled = True
                ContextCouper.Enabled = .SelectionLength > 0
                ContextCopier.Enabled = .SelectionLength > 0
                ' Coller looks only at whether the clipboard holds text.
                ContextColler.Enabled = Clipboard.GetText <> ""
                ContextSupprimer.Enabled = .SelectionLength > 0
                ContextSélectionnerTout.Enabled = Len(.Text) > 0
                ContextAjoutDico.Enabled = .SelectedText <> ""
                ' Case-sensitive name tests: txtN3CheminPhoto gives 1, txtN3RefPhoto gives 2 and
                ' other boxes give 0.
                If .Name.Contains("CheminPhoto") Then NoPhoto = 1
                If .Name.Contains("RefPhoto") Then NoPhoto = 2
            End With

            Select Case NoPhoto
                Case 1
                    ContextAfficherPhoto.Visible = True
                    ContextAfficherPhoto.Enabled = txtN3CheminPhoto.Text.Length <> 0 And txtN3CheminPhoto.Text.Contains("http://")
                Case 2
                    ContextAfficherPhoto.Visible = True
                    ContextAfficherPhoto.Enabled = txtN3RefPhoto.Text.Length <> 0
                Case Else
                    ContextAfficherPhoto.Visible = False
                    ContextAfficherPhoto.Enabled = False
            End Select
        Else
            ' Another source control leaves only Annuler enabled. The photo item is hidden, and
            ' its Enabled state is not touched.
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
        ' SourceControl is cast to TextBox; Opening has disabled these items for any other
        ' control.
        CType(MenuContextClickDroit.SourceControl, TextBox).Copy()
    End Sub

    Private Sub ContextCouper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextCouper.Click
        CType(MenuContextClickDroit.SourceControl, TextBox).Cut()
    End Sub

    Private Sub ContextColler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextColler.Click
        CType(MenuContextClickDroit.SourceControl, TextBox).Paste()
    End Sub

    Private Sub ContextSupprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSupprimer.Click
        ' Couper puis remettre le presse-papiers : la sélection disparaît sans le modifier.
        Dim ClipboardCopy As String = Clipboard.GetText()
        ' The clipboard text was saved before Cut replaced it.
        CType(MenuContextClickDroit.SourceControl, TextBox).Cut()
        If ClipboardCopy <> "" Then
            Clipboard.SetText(ClipboardCopy)
        Else
            ' If there was no text on the clipboard, it is emptied so the cut selection does not
            ' stay there.
            Clipboard.Clear()
        End If
    End Sub

    Private Sub ContextSélectionnerTout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSélectionnerTout.Click
        CType(MenuContextClickDroit.SourceControl, TextBox).SelectAll()
    End Sub

    Private Sub ContextAjoutDico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAjoutDico.Click
        Dim input_box As TextBox = CType(MenuContextClickDroit.SourceControl, TextBox)
        Dim NomChamp As String = input_box.Name
        Dim NoChamp As Integer = 0
        ' Dictionnaire 1 pour les prénoms, 2 pour les patronymes ("Nom" avec majuscule), 0 sinon.
        If NomChamp.Contains("Prenom") Then NoChamp = 1
        ' Checked after Prenom, so it overrides. txtN3PrenomNotaire holds only a lowercase "nom"
        ' and keeps 1, txtN3NomPersonne2 gives 2, and the note boxes give 0.
        If NomChamp.Contains("Nom") Then NoChamp = 2
        AjouterMotsDicosContext(NoChamp, input_box.SelectedText)
    End Sub

    Private Sub ContextAfficherPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAfficherPhoto.Click
        Dim Reference As String = txtN3RefPhoto.Text
        Dim Chemin As String = txtN3CheminPhoto.Text
        If Chemin.Contains("http://") Then AfficherPageInternet(Chemin) Else AfficherLaPhoto(Chemin, Reference)
    End Sub

    ''' <summary>
    ''' Ctrl+F9 / Ctrl+F10 mémorisent le personnage dans la mémoire 1 ou 2 et rendent False ; F9 /
    ''' F10 le recopient depuis la mémoire et rendent True.
    ''' </summary>
    Private Function TraitementF9F10(ByVal icas As Integer, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        Dim Vavaliderfiche As Boolean = False
        ' The popup is placed from the form's Left/Top plus the container's and the box's
        ' locations, read late-bound on sender.
        Dim X As Integer = CInt(Me.Left + sender.parent.location.X + sender.location.X)
        Dim Y As Integer = CInt(Me.Top + sender.parent.location.Y + sender.location.Y)

        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.F9, Keys.F10
                    ' Memories 9 and 10 appear to the user as 1 and 2 by subtracting 8.
                    Dim memoire As Integer = IIf(e.KeyCode = Keys.F9, 9, 10)
                    ' All three boxes of personnage icas are stored, whichever one raised the key.
                    Lire(icas, memoire)
                    Chaine = "Mémorisation des champs <Prénoms>, <Patronyme> et <Note>" & vbCrLf
                    Chaine += "de ce personnage dans la la mémoire n° " & (memoire - 8) & "."
                    ' AffichePopup receives 1000 and the title; the longer message stays in
                    ' Chaine.
                    AffichePopup(1000, "Mémorisation " & (memoire - 8), X, Y)
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.F9
                    ' A plain F9 restores memory 9 into the three boxes and returns True, marking
                    ' the key handled.
                    Ecrire(icas, sender, 9)
                    Vavaliderfiche = True
                Case Keys.F10
                    Ecrire(icas, sender, 10)
                    Vavaliderfiche = True
            End Select
        End If
        ' False for any other key, and for Ctrl with any key.
        Return Vavaliderfiche
    End Function

    ''' <summary>
    ''' Prénoms, patronyme et note du personnage icas (1 notaire, 2 à 5 personnes 1 à 4).
    ''' </summary>
    Private Function Personnage(ByVal icas As Integer) As TextBox()
        ' Case Else takes 5, as used by the fourth person's handler, and any value outside 1 to 4.
        Select Case icas
            Case 1 : Return {txtN3PrenomNotaire, txtN3NomNotaire, txtN3NoteNotaire}
            Case 2 : Return {txtN3PrenomPersonne1, txtN3NomPersonne1, txtN3NotePersonne1}
            Case 3 : Return {txtN3PrenomPersonne2, txtN3NomPersonne2, txtN3NotePersonne2}
            Case 4 : Return {txtN3PrenomPersonne3, txtN3NomPersonne3, txtN3NotePersonne3}
            Case Else : Return {txtN3PrenomPersonne4, txtN3NomPersonne4, txtN3NotePersonne4}
        End Select
    End Function

    Private Sub Lire(ByVal icas As Integer, ByVal memoire As Integer)
        Dim p() As TextBox = Personnage(icas)
        ' A memoire other than 9 or 10 leaves both memories untouched.
        Select Case memoire
            Case 9
                sChampPrenom9 = p(0).Text
                sChampNom9 = p(1).Text
                sChampNote9 = p(2).Text
            Case 10
                sChampPrenom10 = p(0).Text
                sChampNom10 = p(1).Text
                sChampNote10 = p(2).Text
        End Select
    End Sub

    Private Sub Ecrire(ByVal icas As Integer, ByVal sender As Object, ByVal memoire As Integer)
        Dim p() As TextBox = Personnage(icas)
        ' Every memoire except 9 restores memory 10.
        If memoire = 9 Then
            p(0).Text = sChampPrenom9 : p(1).Text = sChampNom9 : p(2).Text = sChampNote9
        Else
            p(0).Text = sChampPrenom10 : p(1).Text = sChampNom10 : p(2).Text = sChampNote10
        End If
        ' The caret goes to the end of the focused box's new text, with no selection.
        sender.SelectionLength = 0
        sender.SelectionStart = sender.Text.Length
    End Sub
#End Region

End Class
