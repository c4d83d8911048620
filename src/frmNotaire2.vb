Option Strict Off
Option Explicit On

Partial Public Class frmNotaire2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' -1 : pas de taille mémorisée, la taille du concepteur est gardée au chargement.
    ''' </summary>
    Private LargeurNotaire2 As Integer = -1, HauteurNotaire2 As Integer = -1

    ''' <summary>
    ''' Comme pour frmNotaire1, le numéro donné à TraitementF9F10 désigne le personnage et non le
    ''' champ : 1 le vendeur, 2 l'acheteur, 3 à 6 les témoins 1 à 4. Prénoms, patronyme et note d'un
    ''' même personnage partagent ce numéro.
    ''' </summary>
    Private Sub txtN2Vendeur_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN2PrenomVendeur.KeyDown, txtN2NomVendeur.KeyDown, txtN2NoteVendeur.KeyDown
        ' Every key pressed in the vendor's three boxes goes through TraitementF9F10 with number
        ' 1, and its result becomes e.Handled. Only a plain F9 or F10 is swallowed; every other
        ' key, Ctrl+F9 and Ctrl+F10 included, reaches the text box as usual.
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    Private Sub txtN2Acheteur_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN2PrenomAcheteur.KeyDown, txtN2NomAcheteur.KeyDown, txtN2NoteAcheteur.KeyDown
        ' Number 2 selects the buyer row in Personnage, so F9/F10 fill all three buyer boxes
        ' whichever of them has focus.
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

    Private Sub txtN2T1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN2PrenomT1.KeyDown, txtN2NomT1.KeyDown, txtN2NoteT1.KeyDown
        ' The witness handlers differ only by this number: 3, 4, 5 or 6.
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub

    Private Sub txtN2T2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN2PrenomT2.KeyDown, txtN2NomT2.KeyDown, txtN2NoteT2.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub

    Private Sub txtN2T3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN2PrenomT3.KeyDown, txtN2NomT3.KeyDown, txtN2NoteT3.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub

    Private Sub txtN2T4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN2PrenomT4.KeyDown, txtN2NomT4.KeyDown, txtN2NoteT4.KeyDown
        ' Number 6 reaches the fourth witness through Case Else in Personnage, the branch that
        ' also takes any number outside 1 to 5.
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub

    ''' <summary>
    ''' Références et notes des personnages : 150 caractères ; chemin de la photo, note générale,
    ''' notaire et nature de la minute : 512.
    ''' </summary>
    Private Sub txtN2Note150_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN2RefActe.Validated, txtN2RefPhoto.Validated, txtN2NoteVendeur.Validated, txtN2NoteAcheteur.Validated, txtN2NoteT1.Validated, txtN2NoteT2.Validated, txtN2NoteT3.Validated, txtN2NoteT4.Validated
        ' The only difference from the 512 handler is the limit. The provider passed is this
        ' form's ErrorProviderN2.
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN2, 150)
    End Sub

    Private Sub txtN2Note512_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN2CheminPhoto.Validated, txtN2NoteGene.Validated, txtN2Notaire.Validated, txtN2NatureMinute.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN2, 512)
    End Sub

    Private Sub txtN2Annee_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN2Annee.Validated
        ' Même contrôle que frmNotaire1 : un texte non numérique devient 0, et un écart de plus
        ' d'un an avec AnneeOld donne un avertissement sans rien annuler.
        Dim Annee
        ' Annee has no declared type, so under Option Strict Off it is an Object. Chaine is not
        ' local to this handler, so it still holds the year text afterwards.
        Chaine = CType(sender, TextBox).Text
        ' The colour is reset on every validation, whatever the value, through a late-bound call
        ' on sender.
        sender.ForeColor = System.Drawing.Color.Black
        If IsNumeric(Chaine) Then
            ' CInt rounds a fractional entry to the nearest Integer before the comparison; the box
            ' keeps the text as typed.
            Annee = CInt(Chaine)
        Else
            Annee = 0
            ' Only the non-numeric case rewrites the box, which then shows "0".
            txtN2Annee.Text = Annee.ToString
        End If
        ' With AnneeOld = 1750, an entry of 1749 or 1751 passes silently while 1752 shows the
        ' message. After a non-numeric entry, the 0 triggers it unless AnneeOld lies between -1
        ' and 1.
        If AnneeOld > Annee + 1 Or AnneeOld < Annee - 1 Then
            MessageBox.Show("Etes vous bien sur de l'année ?", "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Question)
        End If
    End Sub

    Private Sub txtN2Prenom_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN2PrenomVendeur.Validated, txtN2PrenomAcheteur.Validated, txtN2PrenomT1.Validated, txtN2PrenomT2.Validated, txtN2PrenomT3.Validated, txtN2PrenomT4.Validated
        ' All six personnages share this handler for their first names, with this form's
        ' ErrorProviderN2.
        Call TraiterValiderChampPrenom(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN2)
    End Sub

    Private Sub txtN2Nom_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN2NomVendeur.Validated, txtN2NomAcheteur.Validated, txtN2NomT1.Validated, txtN2NomT2.Validated, txtN2NomT3.Validated, txtN2NomT4.Validated
        ' Same sharing for the six surnames, through TraiterValiderChampPatronyme.
        Call TraiterValiderChampPatronyme(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN2)
    End Sub

    ''' <summary>
    ''' Complétion par les dictionnaires sur les prénoms, patronymes, notes, note générale, nature
    ''' de la minute et notaire ; pas sur la date ni les références.
    ''' </summary>
    Private Sub txtN2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtN2PrenomVendeur.KeyPress, txtN2NomVendeur.KeyPress, txtN2NoteVendeur.KeyPress,
        txtN2PrenomAcheteur.KeyPress, txtN2NomAcheteur.KeyPress, txtN2NoteAcheteur.KeyPress,
        txtN2PrenomT1.KeyPress, txtN2NomT1.KeyPress, txtN2NoteT1.KeyPress,
        txtN2PrenomT2.KeyPress, txtN2NomT2.KeyPress, txtN2NoteT2.KeyPress,
        txtN2PrenomT3.KeyPress, txtN2NomT3.KeyPress, txtN2NoteT3.KeyPress,
        txtN2PrenomT4.KeyPress, txtN2NomT4.KeyPress, txtN2NoteT4.KeyPress,
        txtN2NoteGene.KeyPress, txtN2NatureMinute.KeyPress, txtN2Notaire.KeyPress
        Dim cas As Boolean
        ' When TraitementMotsDicos returns True, e.Handled stops the text box from inserting the
        ' typed character.
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub lstN2NumeroFiche_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstN2NumeroFiche.ValueChanged
        ' The flag is raised while this form switches fiche itself. Any ValueChanged raised during
        ' that switch returns here instead of validating and switching again.
        If bChangementDeFicheDemande Then Exit Sub
        Dim bResult As Boolean
        Dim NumFiche As Integer
        ' The current fiche is validated before the new number is read. If validation fails, no
        ' switch happens, and nothing here moves the spinner back.
        bResult = ValiderFicheNotaire2(False)
        NumFiche = Convert.ToInt32(lstN2NumeroFiche.Value)
        If bResult Then
            bChangementDeFicheDemande = True
            ChangerDeFicheN2(NumFiche)
            bChangementDeFicheDemande = False
        End If
    End Sub

    ''' <summary>
    ''' N'agit que si TypeFicheEnCours vaut 5 ; le numéro 0 ne désigne aucune fiche.
    ''' </summary>
    Private Sub ChangerDeFicheN2(ByVal nofiche As Integer)
        ' A negative type, such as the -5 set for a new NMD fiche, also fails this test, so
        ' navigation does nothing while that fiche is being entered.
        If TypeFicheEnCours <> 5 Then Exit Sub
        ' Zero is also what frmNotaire2_KeyDown passes when NbFiche is 0, because its clamping
        ' ends at NbFiche.
        If CInt(nofiche) = 0 Then Exit Sub
        ' The position is stored before the display changes; frmNotaire2_Load reads these two
        ' values to place the form.
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        ChoixAffichageFiche(CInt(nofiche))
        ' NoFicheEnCours is updated only after ChoixAffichageFiche returns, and it is the number
        ' PageUp and PageDown add to.
        NoFicheEnCours = CInt(nofiche)
    End Sub

    ''' <summary>
    ''' Commun à Nouvelle fiche et Insérer : l'appelant a déjà fixé NoFicheEnCours.
    ''' </summary>
    Private Sub Nouvelle_Inserer_Fiche_N2()
        ' This method sets the flag but does not clear it, so lstN2NumeroFiche_ValueChanged stays
        ' inert until other code clears it.
        bChangementDeFicheDemande = True
        ' Both branches start from type 0; the NMD branch then overrides it with -5.
        TypeFicheEnCours = 0
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        ' Setting Visible to False hides the form without going through FormClosing, so its size
        ' fields and controls stay as they are.
        If iniSaisieNMD = False Then
            ' Retour au choix du type de fiche dans la fenêtre principale.
            Me.Visible = False
            frmSaisieActe.grpbChoixBMS.Enabled = True
            frmSaisieActe.grpbChoixBMS.Visible = True
            ' Only this path calls Visibilite_Menus_Fichier_Outils, with 3; the NMD path leaves
            ' the menus unchanged.
            Call Visibilite_Menus_Fichier_Outils(3)
            frmSaisieActe.WindowState = FormWindowState.Normal
            frmSaisieActe.Focus()
        Else
            ' Saisie NMD : la nouvelle fiche reste sur ce formulaire, seul Valider est actif.
            TypeFicheEnCours = -5
            ' AfficheFicheNotaire2 receives the spinner's current value, not the NoFicheEnCours
            ' fixed by the caller.
            Call AfficheFicheNotaire2(lstN2NumeroFiche.Value)
            frmSaisieActe.grpbChoixBMS.Enabled = False
            frmSaisieActe.grpbChoixBMS.Visible = False
            ' Only the buttons are switched off; F11, F12 and Escape in frmNotaire2_KeyDown do not
            ' check them.
            btnN2InsererFiche.Enabled = False
            btnN2NouvelleFiche.Enabled = False
            btnN2SupprimerFiche.Enabled = False
            btnN2ValiderFiche.Enabled = True
            Me.Visible = True
            Me.txtN2Jour.Focus()
        End If
    End Sub

    Private Sub btnN2NouvelleFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN2NouvelleFiche.Click
        ' Nothing happens if the current fiche fails validation. Otherwise NoFicheEnCours takes
        ' the count NbFiche (40 when there are 40 fiches), unlike the negative number set by
        ' Insérer.
        If ValiderFicheNotaire2(False) = False Then Exit Sub
        NoFicheEnCours = NbFiche
        Nouvelle_Inserer_Fiche_N2()
    End Sub

    Private Sub btnN2InsererFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN2InsererFiche.Click
        ' If validation passes, NoFicheEnCours becomes the negated spinner value, for example -12
        ' with fiche 12 shown. Option Strict Off lets the spinner value convert implicitly.
        If ValiderFicheNotaire2(False) = False Then Exit Sub
        ' Le numéro négatif demande une insertion avant la fiche en cours.
        NoFicheEnCours = -lstN2NumeroFiche.Value
        Nouvelle_Inserer_Fiche_N2()
    End Sub

    Private Sub btnN2SupprimerFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN2SupprimerFiche.Click
        ' The flag silences lstN2NumeroFiche_ValueChanged while SupprimerUneFiche runs. The whole
        ' list is then written to NomFichierUtilise before ValiderToutesFiches(True).
        bChangementDeFicheDemande = True
        SupprimerUneFiche()
        bChangementDeFicheDemande = False
        EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        ValiderToutesFiches(True)
    End Sub

    Private Sub btnN2ValiderFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN2ValiderFiche.Click
        ' The result is ignored. True is passed here and by F12; every other call in this class
        ' passes False before moving away.
        Call ValiderFicheNotaire2(True)
    End Sub

#Region "Déplacement du feuillet"

    Private Sub frmNotaire2_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Apart from their initial -1, the two size fields are handed only to FormeClosing when
        ' the form closes.
        If LargeurNotaire2 <> -1 Then Me.Width = LargeurNotaire2
        If HauteurNotaire2 <> -1 Then Me.Height = HauteurNotaire2
        ' PositionFenetreX/Y are kept current by Move, ChangerDeFicheN2 and
        ' Nouvelle_Inserer_Fiche_N2.
        SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        ToolTip1.Active = iniBullesAide
    End Sub

    Private Sub frmNotaire2_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean
        ' Cancel starts False; whatever FormeClosing leaves in it decides whether the close is
        ' cancelled.
        FormeClosing(Me, Cancel, LargeurNotaire2, HauteurNotaire2)
        e.Cancel = Cancel
    End Sub

    Private Sub frmNotaire2_Move(sender As Object, e As System.EventArgs) Handles Me.Move
        ' Every move updates the position that the next SetDesktopLocation call uses.
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
    End Sub

    Private Sub frmNotaire2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The value -1 never survives: every branch either exits or assigns Nofiche.
        Dim Nofiche As Integer = -1

        ' F11 acts like the Nouvelle fiche button and F12 like Valider. Escape acts like Supprimer
        ' but without the final ValiderToutesFiches(True). Keys other than PageUp and PageDown go
        ' to RaccourcisClavier.
        Select Case e.KeyCode
            Case Keys.F11
                If Not ValiderFicheNotaire2(False) Then Exit Sub
                NoFicheEnCours = NbFiche
                Nouvelle_Inserer_Fiche_N2()
                Exit Sub
            Case Keys.F12 : ValiderFicheNotaire2(True) : Exit Sub
            Case Keys.Escape : bChangementDeFicheDemande = True : SupprimerUneFiche() : bChangementDeFicheDemande = False : EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche) : Exit Sub
            Case Keys.PageUp
                ' Paging is refused while bFicheValidee is False.
                If Not bFicheValidee Then Exit Sub
                Nofiche = NoFicheEnCours + 1
                If e.Shift Then Nofiche = NoFicheEnCours + 10
                ' Control is tested last and wins over Shift: Ctrl+Shift+PageUp from fiche 95
                ' targets 195, not 105.
                If e.Control Then Nofiche = NoFicheEnCours + 100
            Case Keys.PageDown
                If Not bFicheValidee Then Exit Sub
                Nofiche = NoFicheEnCours - 1
                If e.Shift Then Nofiche = NoFicheEnCours - 10
                ' From fiche 5, Shift+PageDown gives -5, which the clamp below raises to 1.
                If e.Control Then Nofiche = NoFicheEnCours - 100
            Case Else : RaccourcisClavier(e) : Exit Sub
        End Select

        ' The clamp keeps the target within 1..NbFiche: from fiche 95 with 120 fiches, Ctrl+PageUp
        ' gives 195, then 120. With NbFiche = 0 the result is 0, which ChangerDeFicheN2 ignores.
        If Nofiche < 1 Then Nofiche = 1
        If Nofiche > NbFiche Then Nofiche = NbFiche

        ' Validation happens after clamping, so PageUp on the last fiche still validates it and
        ' redisplays it.
        If Not ValiderFicheNotaire2(False) Then Exit Sub
        bChangementDeFicheDemande = True
        ChangerDeFicheN2(Nofiche)
        bChangementDeFicheDemande = False
    End Sub

    Private Sub ClickDroit_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MenuContextClickDroit.Opening
        Dim NoPhoto As Integer = 0

        ' Only a text box gets the editing items.
        If TypeOf MenuContextClickDroit.SourceControl Is TextBox Then
            Dim input_box As TextBox = CType(MenuContextClickDroit.SourceControl, TextBox)

            With input_box
                ContextAnnuler.Enabled = True
                ContextCouper.Enabled = .SelectionLength > 0
                ContextCopier.Enabled = .SelectionLength > 0
                ' Coller depends on the clipboard holding text, not on the box.
                ContextColler.Enabled = Clipboard.GetText <> ""
                ContextSupprimer.Enabled = .SelectionLength > 0
                ContextSélectionnerTout.Enabled = Len(.Text) > 0
                ContextAjoutDico.Enabled = .SelectedText <> ""
                ' These are case-sensitive substring tests: txtN2CheminPhoto gives 1,
                ' txtN2RefPhoto gives 2 and every other box gives 0.
                If .Name.Contains("CheminPhoto") Then NoPhoto = 1
                If .Name.Contains("RefPhoto") Then NoPhoto = 2
            End With

            Select Case NoPhoto
                Case 1
                    ContextAfficherPhoto.Visible = True
                    ContextAfficherPhoto.Enabled = txtN2CheminPhoto.Text.Length <> 0 And txtN2CheminPhoto.Text.Contains("http://")
                Case 2
                    ContextAfficherPhoto.Visible = True
                    ContextAfficherPhoto.Enabled = txtN2RefPhoto.Text.Length <> 0
                Case Else
                    ContextAfficherPhoto.Visible = False
                    ContextAfficherPhoto.Enabled = False
            End Select
        Else
            ' For any other source, all items but Annuler are disabled. The photo item is hidden,
            ' and its Enabled state is left as it was.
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
        ' These handlers cast SourceControl to TextBox; Opening disables them for any other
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
        ' The clipboard text is read before Cut overwrites it.
        CType(MenuContextClickDroit.SourceControl, TextBox).Cut()
        If ClipboardCopy <> "" Then
            Clipboard.SetText(ClipboardCopy)
        Else
            ' A clipboard with no text (empty, or holding only non-text data) is cleared, so the
            ' cut text does not remain there.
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
        ' Tested after Prenom, so it overrides. txtN2PrenomVendeur holds only a lowercase "nom"
        ' and keeps 1, txtN2NomVendeur gives 2, and the note and notary boxes give 0.
        If NomChamp.Contains("Nom") Then NoChamp = 2
        AjouterMotsDicosContext(NoChamp, input_box.SelectedText)
    End Sub

    Private Sub ContextAfficherPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAfficherPhoto.Click
        Dim Reference As String = txtN2RefPhoto.Text
        Dim Chemin As String = txtN2CheminPhoto.Text
        If Chemin.Contains("http://") Then AfficherPageInternet(Chemin) Else AfficherLaPhoto(Chemin, Reference)
    End Sub

    ''' <summary>
    ''' Ctrl+F9 / Ctrl+F10 mémorisent le personnage dans la mémoire 1 ou 2 et rendent False ; F9 /
    ''' F10 le recopient depuis la mémoire et rendent True.
    ''' </summary>
    Private Function TraitementF9F10(ByVal icas As Integer, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        Dim Vavaliderfiche As Boolean = False
        ' The popup position is the form's Left/Top plus the locations of the parent container and
        ' the box, read late-bound on sender.
        Dim X As Integer = CInt(Me.Left + sender.parent.location.X + sender.location.X)
        Dim Y As Integer = CInt(Me.Top + sender.parent.location.Y + sender.location.Y)

        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.F9, Keys.F10
                    ' Memories 9 and 10 are shown to the user as 1 and 2 by subtracting 8.
                    Dim memoire As Integer = IIf(e.KeyCode = Keys.F9, 9, 10)
                    ' Lire copies all three boxes of personnage icas, whichever of them raised the
                    ' key.
                    Lire(icas, memoire)
                    Chaine = "Mémorisation des champs <Prénoms>, <Patronyme> et <Note>" & vbCrLf
                    Chaine += "de ce personnage dans la la mémoire n° " & (memoire - 8) & "."
                    AffichePopup(1000, "Mémorisation " & (memoire - 8), X, Y)
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.F9
                    ' A plain F9 restores memory 9 into the three boxes and returns True, so the
                    ' key is marked handled.
                    Ecrire(icas, sender, 9)
                    Vavaliderfiche = True
                Case Keys.F10
                    Ecrire(icas, sender, 10)
                    Vavaliderfiche = True
            End Select
        End If
        ' Any other key returns False, and so does Ctrl with any key.
        Return Vavaliderfiche
    End Function

    ''' <summary>
    ''' Prénoms, patronyme et note du personnage icas (1 vendeur, 2 acheteur, 3 à 6 témoins).
    ''' </summary>
    Private Function Personnage(ByVal icas As Integer) As TextBox()
        ' Case Else takes 6, which the fourth witness's handler passes, and any number outside 1
        ' to 5.
        Select Case icas
            Case 1 : Return {txtN2PrenomVendeur, txtN2NomVendeur, txtN2NoteVendeur}
            Case 2 : Return {txtN2PrenomAcheteur, txtN2NomAcheteur, txtN2NoteAcheteur}
            Case 3 : Return {txtN2PrenomT1, txtN2NomT1, txtN2NoteT1}
            Case 4 : Return {txtN2PrenomT2, txtN2NomT2, txtN2NoteT2}
            Case 5 : Return {txtN2PrenomT3, txtN2NomT3, txtN2NoteT3}
            Case Else : Return {txtN2PrenomT4, txtN2NomT4, txtN2NoteT4}
        End Select
    End Function

    Private Sub Lire(ByVal icas As Integer, ByVal memoire As Integer)
        Dim p() As TextBox = Personnage(icas)
        ' A memoire other than 9 or 10 stores nothing.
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
        ' Any memoire other than 9 restores memory 10.
        If memoire = 9 Then
            p(0).Text = sChampPrenom9 : p(1).Text = sChampNom9 : p(2).Text = sChampNote9
        Else
            p(0).Text = sChampPrenom10 : p(1).Text = sChampNom10 : p(2).Text = sChampNote10
        End If
        ' The caret goes to the end of the box that had focus, whose text was just replaced, with
        ' nothing selected.
        sender.SelectionLength = 0
        sender.SelectionStart = sender.Text.Length
    End Sub
#End Region

End Class
