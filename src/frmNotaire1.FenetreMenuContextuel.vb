' Handles this record form's window size and position, keyboard movement between records, a
' right-click menu for its text boxes, and F9/F10 copying of first name, surname and note between
' person slots and two memories. Load applies the saved size and the shared position, Move keeps
' that position current, and FormClosing hands the size fields to FormeClosing. KeyDown validates
' the current record before any move. During a record change it raises bChangementDeFicheDemande
' and lowers it afterwards. The menu's Opening handler decides which items are usable, and each
' item handler then casts SourceControl to TextBox.
Option Explicit On
Option Infer Off



Partial Public Class frmNotaire1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Width and height kept for this form; -1 means no size recorded yet. Load applies each only
    ''' when it is not -1, and both are passed to FormeClosing on closing.
    ''' </summary>
    Private LargeurNotaire1 As Integer = -1, HauteurNotaire1 As Integer = -1

    ''' <summary>
    ''' Has no Handles clause, so the form event alone does not invoke it; when attached, it puts
    ''' the close reason into the shared Chaine and shows it.
    ''' </summary>
    Private Sub frmNotaire1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Chaine = "FormClosed de frmNotaire1" & vbCrLf & e.CloseReason.ToString
        MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#Region "Clavier & Souris"

#End Region

#Region "Déplacement du feuillet"

    ''' <summary>
    ''' Sous Mono, fixer Minimum = 1 dans InitializeComponent change la valeur du numéro de fiche
    ''' et déclenche ValueChanged, qui rappelle l'instance par défaut en cours de création : le
    ''' changement de fiche est donc inhibé pendant la construction.
    ''' </summary>
    Public Sub New()
        ' The caller's value is saved and restored rather than reset to False, so a construction
        ' that happens during a record change does not clear the flag that change relies on.
        Dim bSauve As Boolean = bChangementDeFicheDemande
        bChangementDeFicheDemande = True
        InitializeComponent()
        bChangementDeFicheDemande = bSauve
    End Sub

    Private Sub frmNotaire1_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' Size is only overridden when a value was recorded. Position always comes from the shared
        ' PositionFenetreX/Y, which the Move handler keeps up to date, including for the move this
        ' call causes.
        If LargeurNotaire1 <> -1 Then Me.Width = LargeurNotaire1
        If HauteurNotaire1 <> -1 Then Me.Height = HauteurNotaire1
        SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        ToolTip1.Active = iniBullesAide

    End Sub

    Private Sub frmNotaire1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel starts False and is passed to FormeClosing with the size fields; the value it
        ' holds afterwards decides whether the close is stopped.
        Dim Cancel As Boolean

        FormeClosing(Me, Cancel, LargeurNotaire1, HauteurNotaire1)
        e.Cancel = Cancel

    End Sub

    Private Sub frmNotaire1_Move(sender As Object, e As System.EventArgs) Handles Me.Move
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
    End Sub

    Private Sub frmNotaire1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' -1 is overwritten by both paging branches; every other branch exits before it is used.
        Dim Nofiche As Integer = -1

        Select Case e.KeyCode
            Case Keys.F11
                ' F11 does nothing if the current record fails validation; otherwise the current
                ' index is moved to the last record before the new record is inserted.
                If Not ValiderFicheNotaire1(False) Then Exit Sub
                NoFicheEnCours = NbFiche
                Nouvelle_Inserer_Fiche_N1()
                Exit Sub
            Case Keys.F12 : ValiderFicheNotaire1(True) : Exit Sub
            ' Escape deletes the current record with the change flag raised, then writes the whole
            ' record set back to the open file.
            Case Keys.Escape : bChangementDeFicheDemande = True : SupprimerUneFiche() : bChangementDeFicheDemande = False : EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche) : Exit Sub
            Case Keys.PageUp
                ' Paging is refused until the current record is validated. PageUp advances 1,
                ' Shift 10, Control 100; Control is tested last, so it wins when both are held.
                If Not bFicheValidee Then Exit Sub
                Nofiche = NoFicheEnCours + 1
                If e.Shift Then Nofiche = NoFicheEnCours + 10
                If e.Control Then Nofiche = NoFicheEnCours + 100
            Case Keys.PageDown
                If Not bFicheValidee Then Exit Sub
                Nofiche = NoFicheEnCours - 1
                If e.Shift Then Nofiche = NoFicheEnCours - 10
                If e.Control Then Nofiche = NoFicheEnCours - 100
            ' Any other key is handed to the shared shortcut handler.
            Case Else : RaccourcisClavier(e) : Exit Sub
        End Select

        'Verification pour savoir si Nofiche n'est pas trop grand ou petit
        If Nofiche < 1 Then Nofiche = 1
        ' The lower bound is applied first, so with NbFiche = 0 the result is 0. Example: at
        ' record 95 of 120, Ctrl+PageUp gives 195, clamped to 120; at record 5, Shift+PageDown
        ' gives -5, clamped to 1.
        If Nofiche > NbFiche Then Nofiche = NbFiche

        ' The record being left must pass validation; the flag is raised only around
        ' ChangerDeFicheN1 so that change handlers can tell a record switch from user editing.
        If Not ValiderFicheNotaire1(False) Then Exit Sub
        bChangementDeFicheDemande = True
        ChangerDeFicheN1(Nofiche)
        bChangementDeFicheDemande = False
    End Sub

    Private Sub ClickDroit_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MenuContextClickDroit.Opening
        Dim NoPhoto As Integer = 0


        Chaine = MenuContextClickDroit.SourceControl.Controls.ToString

        ' For anything other than a TextBox, only ContextAnnuler stays enabled, which keeps the
        ' TextBox casts in the item handlers from running on other controls.
        If TypeOf MenuContextClickDroit.SourceControl Is TextBox Then
            Dim input_box As TextBox = CType(MenuContextClickDroit.SourceControl, TextBox)

            With input_box
                ContextAnnuler.Enabled = True
                ' Cut, copy and delete need a selection, paste needs text on the clipboard, and
                ' select-all needs text in the box.
                ContextCouper.Enabled = CBool(IIf(.SelectionLength > 0, True, False))
                ContextCopier.Enabled = CBool(IIf(.SelectionLength > 0, True, False))
                ContextColler.Enabled = CBool(IIf(Clipboard.GetText <> "", True, False))
                ContextSupprimer.Enabled = CBool(IIf(.SelectionLength > 0, True, False))
                ContextSélectionnerTout.Enabled = CBool(IIf(Len(.Text) > 0, True, False))
                If input_box.SelectedText <> "" Then ContextAjoutDico.Enabled = True Else ContextAjoutDico.Enabled = False
                ' Which photo field the menu was opened on is chosen from the control name;
                ' RefPhoto is tested second, so a name containing both gives 2.
                If input_box.Name.Contains("CheminPhoto") Then NoPhoto = 1
                If input_box.Name.Contains("RefPhoto") Then NoPhoto = 2
            End With

            Select Case NoPhoto
                Case 1
                    ContextAfficherPhoto.Visible = True
                    If txtN1CheminPhoto.Text.Length <> 0 And txtN1CheminPhoto.Text.Contains("http://") Then
                        ContextAfficherPhoto.Enabled = True
                    Else
                        ContextAfficherPhoto.Enabled = False
                    End If
                Case 2
                    ContextAfficherPhoto.Visible = True
                    If txtN1RefPhoto.Text.Length <> 0 Then ContextAfficherPhoto.Enabled = True Else ContextAfficherPhoto.Enabled = False
                Case Else
                    ContextAfficherPhoto.Visible = False
                    ContextAfficherPhoto.Enabled = False
            End Select
        Else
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
        ' These handlers cast SourceControl to TextBox and depend on Opening having disabled them
        ' for other controls.
        CType(MenuContextClickDroit.SourceControl, TextBox).Copy()
    End Sub

    Private Sub ContextCouper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextCouper.Click
        CType(MenuContextClickDroit.SourceControl, TextBox).Cut()
    End Sub

    Private Sub ContextColler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextColler.Click
        CType(MenuContextClickDroit.SourceControl, TextBox).Paste()
    End Sub

    Private Sub ContextSupprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSupprimer.Click
        Dim input_box As TextBox = CType(MenuContextClickDroit.SourceControl, TextBox)
        'We could use the KeyPress event to intercept the Delete key, but the
        'problem with that is you can't override the ShortCutKey of the
        'ToolStripMenuItem. Therefore we have to handle it here, like the
        'ContextCouper.Click event above.

        'Save whatever is in the clipboard already
        Dim ClipboardCopy As String = Clipboard.GetText()

        'Now cut selection
        input_box.Cut()

        'Now restore clipboard contents
        If ClipboardCopy <> "" Then
            ' An empty saved text is restored by clearing, because Clipboard.SetText rejects an
            ' empty string. Only the text format is saved, so afterwards the clipboard holds that
            ' text or nothing.
            Clipboard.SetText(ClipboardCopy)
        Else
            Clipboard.Clear()
        End If
    End Sub

    Private Sub ContextSélectionnerTout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSélectionnerTout.Click
        CType(MenuContextClickDroit.SourceControl, TextBox).SelectAll()
    End Sub

    Private Sub ContextAjoutDico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAjoutDico.Click
        Dim input_box As TextBox = CType(MenuContextClickDroit.SourceControl, TextBox)
        Dim NomChamp As String = input_box.Name
        Dim NoChamp As Integer
        Dim Valeur As String = input_box.SelectedText

        ' The tests run in order and a later match overwrites an earlier one; names matching none
        ' keep 0. Contains is case-sensitive, so txtN1PrenomLui matches only "Prenom" and gives 1,
        ' while txtN1NomBene1 gives 2.
        If NomChamp.Contains("Jour") Then NoChamp = 0
        If NomChamp.Contains("Mois") Then NoChamp = 0
        If NomChamp.Contains("Annee") Then NoChamp = 0
        If NomChamp.Contains("Ref") Then NoChamp = 0
        If NomChamp.Contains("Date") Then NoChamp = 0
        If NomChamp.Contains("Lieu") Then NoChamp = 0
        If NomChamp.Contains("Note") Then NoChamp = 0
        If NomChamp.Contains("Nature") Then NoChamp = 0
        If NomChamp.Contains("Notaire") Then NoChamp = 0
        If NomChamp.Contains("Hameau") Then NoChamp = 0
        If NomChamp.Contains("Prenom") Then NoChamp = 1
        If NomChamp.Contains("Nom") Then NoChamp = 2

        AjouterMotsDicosContext(NoChamp, Valeur)
    End Sub

    Private Sub ContextAfficherPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAfficherPhoto.Click
        Dim Reference As String = txtN1RefPhoto.Text
        Dim Chemin As String = txtN1CheminPhoto.Text
        If Chemin.Contains("http://") Then AfficherPageInternet(Chemin) Else AfficherLaPhoto(Chemin, Reference)
    End Sub

    ''' <summary>
    ''' With Control held, F9/F10 copy slot icas into memory 9 or 10 and return False. Plain F9/F10
    ''' fill the slot from that memory and return True so the caller validates the record. Any other
    ''' key returns False.
    ''' </summary>
    Private Function TraitementF9F10(ByVal icas As Integer, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        Dim retour As Boolean = True
        Dim Vavaliderfiche As Boolean = False

        ' Late-bound on sender: form origin plus the parent's and the box's own offsets, used to
        ' place the confirmation popup near the field.
        Dim X As Integer = CInt(Me.Left + sender.parent.location.X + sender.location.X)
        Dim Y As Integer = CInt(Me.Top + sender.parent.location.Y + sender.location.Y)

        'Combinaison des touches de fonctions avec Control
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.F9
                    Lire(icas, 9)
                    Chaine = "Mémorisation des champs <Prénoms>, <Patronyme> et <Note>" & vbCrLf
                    Chaine += "de ce personnage dans la la mémoire n° 1."
                    AffichePopup(1000, "Mémorisation 1", X, Y)
                    Vavaliderfiche = False
                Case Keys.F10
                    Lire(icas, 10)
                    Chaine = "Mémorisation des champs <Prénoms>, <Patronyme> et <Note>" & vbCrLf
                    Chaine += "de ce personnage dans la la mémoire n° 2."
                    AffichePopup(1000, "Mémorisation 2", X, Y)
                    Vavaliderfiche = False
            End Select
        Else
            'touches de fonctions simples
            Select Case e.KeyCode
                Case Keys.F9
                    Ecrire(icas, sender, 9)
                    Vavaliderfiche = True
                Case Keys.F10
                    Ecrire(icas, sender, 10)
                    Vavaliderfiche = True
            End Select
        End If
        Return Vavaliderfiche
    End Function
    ''' <summary>
    ''' Slot numbers: 1 is the main person, 2–5 the four Bene slots, 6–9 T1–T4. An icas outside 1–9
    ''' stores three empty strings, which clears the memory. A memoire other than 9 or 10 stores
    ''' nothing.
    ''' </summary>
    Private Sub Lire(ByVal icas As Integer, ByVal memoire As Integer)
        Dim Prenom As String = ""
        Dim Patronyme As String = ""
        Dim Note As String = ""
        Select Case icas
            Case 1
                Prenom = txtN1PrenomLui.Text
                Patronyme = txtN1NomLui.Text
                Note = txtN1NoteLui.Text
            Case 2
                Prenom = txtN1PrenomBene1.Text
                Patronyme = txtN1NomBene1.Text
                Note = txtN1NoteBene1.Text
            Case 3
                Prenom = txtN1PrenomBene2.Text
                Patronyme = txtN1NomBene2.Text
                Note = txtN1NoteBene2.Text
            Case 4
                Prenom = txtN1PrenomBene3.Text
                Patronyme = txtN1NomBene3.Text
                Note = txtN1NoteBene3.Text
            Case 5
                Prenom = txtN1PrenomBene4.Text
                Patronyme = txtN1NomBene4.Text
                Note = txtN1NoteBene4.Text
            Case 6
                Prenom = txtN1PrenomT1.Text
                Patronyme = txtN1NomT1.Text
                Note = txtN1NoteT1.Text
            Case 7
                Prenom = txtN1PrenomT2.Text
                Patronyme = txtN1NomT2.Text
                Note = txtN1NoteT2.Text
            Case 8
                Prenom = txtN1PrenomT3.Text
                Patronyme = txtN1NomT3.Text
                Note = txtN1NoteT3.Text
            Case 9
                Prenom = txtN1PrenomT4.Text
                Patronyme = txtN1NomT4.Text
                Note = txtN1NoteT4.Text
        End Select

        Select Case memoire
            Case 9
                sChampPrenom9 = Prenom
                sChampNom9 = Patronyme
                sChampNote9 = Note
            Case 10
                sChampPrenom10 = Prenom
                sChampNom10 = Patronyme
                sChampNote10 = Note
        End Select
    End Sub

    ''' <summary>
    ''' Reverse of Lire with the same slot numbering; a memoire other than 9 or 10 writes empty
    ''' strings into the slot, and an icas outside 1–9 changes no field.
    ''' </summary>
    Private Sub Ecrire(ByVal icas As Integer, ByVal sender As Object, ByVal memoire As Integer)
        Dim Prenom As String = ""
        Dim Patronyme As String = ""
        Dim Note As String = ""

        Select Case memoire
            Case 9
                Prenom = sChampPrenom9
                Patronyme = sChampNom9
                Note = sChampNote9
            Case 10
                Prenom = sChampPrenom10
                Patronyme = sChampNom10
                Note = sChampNote10
        End Select

        Select Case icas
            Case 1
                txtN1PrenomLui.Text = Prenom
                txtN1NomLui.Text = Patronyme
                txtN1NoteLui.Text = Note
            Case 2
                txtN1PrenomBene1.Text = Prenom
                txtN1NomBene1.Text = Patronyme
                txtN1NoteBene1.Text = Note
            Case 3
                txtN1PrenomBene2.Text = Prenom
                txtN1NomBene2.Text = Patronyme
                txtN1NoteBene2.Text = Note
            Case 4
                txtN1PrenomBene3.Text = Prenom
                txtN1NomBene3.Text = Patronyme
                txtN1NoteBene3.Text = Note
            Case 5
                txtN1PrenomBene4.Text = Prenom
                txtN1NomBene4.Text = Patronyme
                txtN1NoteBene4.Text = Note
            Case 6
                txtN1PrenomT1.Text = Prenom
                txtN1NomT1.Text = Patronyme
                txtN1NoteT1.Text = Note
            Case 7
                txtN1PrenomT2.Text = Prenom
                txtN1NomT2.Text = Patronyme
                txtN1NoteT2.Text = Note
            Case 8
                txtN1PrenomT3.Text = Prenom
                txtN1NomT3.Text = Patronyme
                txtN1NoteT3.Text = Note
            Case 9
                txtN1PrenomT4.Text = Prenom
                txtN1NomT4.Text = Patronyme
                txtN1NoteT4.Text = Note
        End Select

        ' Afterwards the sender box's selection is cleared and its caret is moved toward the end.
        sender.SelectionLength = 0
        sender.SelectionStart = sender.ToString.Length
    End Sub
#End Region


End Class
