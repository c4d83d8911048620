' Wires the entry fields of a notarial-record form to shared helper routines and handles moving
' between, adding, inserting, deleting and validating records. The Prénom, Nom and Note text boxes
' come in groups named Lui, Bene1–Bene4 and T1–T4. Each box sends KeyDown to TraitementF9F10 with
' its group index, sends KeyPress to TraitementMotsDicos, and on Validated calls a validator that
' reports problems through ErrorProviderN1. The flag bChangementDeFicheDemande is raised around
' code that changes the current record, so the spinner's ValueChanged handler ignores those
' changes. Moving to another record, starting a new one or inserting one first requires
' ValiderFicheNotaire1(False) to succeed on the current record.
Option Strict Off
Option Explicit On

Partial Public Class frmNotaire1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ContextAfficherPhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Photo-path box; its Validated handler allows 512 rather than the 150 used for the reference
    ''' fields.
    ''' </summary>
    Friend WithEvents txtN1CheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents txtN1TypeActe As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Group indices for TraitementF9F10: Lui is 1, Bene1–Bene4 are 2–5 and T1–T4 are 6–9. Copying
    ''' the helper's Boolean into e.Handled stops the text box from processing the key further when
    ''' the helper reports it consumed the key.
    ''' </summary>
    Private Sub txtN1PrenomLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1PrenomLui.KeyDown
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    Private Sub txtN1PrenomBene1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1PrenomBene1.KeyDown
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

    Private Sub txtN1PrenomBene2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1PrenomBene2.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub

    Private Sub txtN1PrenomBene3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1PrenomBene3.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub

    Private Sub txtN1PrenomBene4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1PrenomBene4.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub

    Private Sub txtN1PrenomT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1PrenomT1.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub

    Private Sub txtN1PrenomT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1PrenomT2.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub

    Private Sub txtN1PrenomT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1PrenomT3.KeyDown
        e.Handled = TraitementF9F10(8, sender, e)
    End Sub

    Private Sub txtN1PrenomT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1PrenomT4.KeyDown
        e.Handled = TraitementF9F10(9, sender, e)
    End Sub

    ''' <summary>
    ''' The Nom boxes reuse the same indices as the Prénom boxes of their group, so both fields of
    ''' one group reach TraitementF9F10 with the same number.
    ''' </summary>
    Private Sub txtN1NomLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NomLui.KeyDown
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    Private Sub txtN1NomBene1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NomBene1.KeyDown
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

    Private Sub txtN1NomBene2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NomBene2.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub

    Private Sub txtN1NomBene3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NomBene3.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub

    Private Sub txtN1NomBene4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NomBene4.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub

    Private Sub txtN1NomT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NomT1.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub

    Private Sub txtN1NomT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NomT2.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub

    Private Sub txtN1NomT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NomT3.KeyDown
        e.Handled = TraitementF9F10(8, sender, e)
    End Sub

    Private Sub txtN1NomT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NomT4.KeyDown
        e.Handled = TraitementF9F10(9, sender, e)
    End Sub

    ''' <summary>
    ''' The Note boxes also share their group's index (Lui is 1, T4 is 9), giving TraitementF9F10
    ''' three possible senders per index.
    ''' </summary>
    Private Sub txtN1NoteLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NoteLui.KeyDown
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    Private Sub txtN1NoteBene1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NoteBene1.KeyDown
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

    Private Sub txtN1NoteBene2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NoteBene2.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub

    Private Sub txtN1NoteBene3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NoteBene3.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub

    Private Sub txtN1NoteBene4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NoteBene4.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub

    Private Sub txtN1NoteT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NoteT1.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub

    Private Sub txtN1NoteT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NoteT2.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub

    Private Sub txtN1NoteT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NoteT3.KeyDown
        e.Handled = TraitementF9F10(8, sender, e)
    End Sub

    Private Sub txtN1NoteT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN1NoteT4.KeyDown
        e.Handled = TraitementF9F10(9, sender, e)
    End Sub

    ''' <summary>
    ''' The reference fields are validated as notes with 150 as the third argument, the same value
    ''' used by the per-group note fields. The free-text fields further down pass 512 instead.
    ''' </summary>
    Private Sub txtN1RefActe_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1RefActe.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 150)
    End Sub

    Private Sub txtN1RefPhoto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1RefPhoto.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 150)
    End Sub

    ''' <summary>
    ''' Like NoteGene, Notaire and NatureMinute, the path field passes 512, so it is checked against
    ''' the larger figure of the two used on this form.
    ''' </summary>
    Private Sub txtN1CheminPhoto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1CheminPhoto.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 512)
    End Sub

    ''' <summary>
    ''' Sets a non-numeric year to 0 and writes that back into the box. It then warns when the year
    ''' differs from AnneeOld by more than one. For example, with AnneeOld = 1750, a value of 1751
    ''' or 1749 passes silently, but 1752 shows the message. The warning only informs the user: the
    ''' typed value is kept and focus moves on.
    ''' </summary>
    Private Sub txtN1Annee_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1Annee.Validated
        ' Declared without a type, so under Option Strict Off Annee is an Object holding either
        ' the CInt result or 0.
        Dim Annee
        ' Chaine is not declared here, so this assignment overwrites a variable shared beyond this
        ' handler.
        Chaine = CType(sender, TextBox).Text
        ' sender is typed Object, so this property set is late-bound. It restores the normal text
        ' colour each time the field is validated.
        sender.ForeColor = System.Drawing.Color.Black
        If IsNumeric(Chaine) Then
            ' IsNumeric also accepts decimal text, and CInt rounds it. For example, "1750.5"
            ' becomes 1750 and "1751.5" becomes 1752, because CInt rounds halves to the even
            ' integer.
            Annee = CInt(Chaine)
        Else
            Annee = 0
            ' Writing "0" back shows the user that the entry was rejected. It also means the
            ' comparison below uses 0, so any AnneeOld above 1 triggers the warning.
            txtN1Annee.Text = Annee.ToString
        End If
        ' The range AnneeOld-1 to AnneeOld+1 is accepted without prompting, with both ends
        ' included.
        If AnneeOld > Annee + 1 Or AnneeOld < Annee - 1 Then
            MessageBox.Show("Etes vous bien sur de l'année ?", "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Question)
        End If
    End Sub

    ''' <summary>
    ''' Prénom boxes go to TraiterValiderChampPrenom, Nom boxes to TraiterValiderChampPatronyme and
    ''' Note boxes to TraiterValiderChampNote. All three report through the same ErrorProviderN1, so
    ''' one provider holds the error marks for the whole form.
    ''' </summary>
    Private Sub txtN1PrenomLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1PrenomLui.Validated
        Call TraiterValiderChampPrenom(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1PrenomBene1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1PrenomBene1.Validated
        Call TraiterValiderChampPrenom(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1PrenomBene2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1PrenomBene2.Validated
        Call TraiterValiderChampPrenom(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1PrenomBene3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1PrenomBene3.Validated
        Call TraiterValiderChampPrenom(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1PrenomBene4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1PrenomBene4.Validated
        Call TraiterValiderChampPrenom(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1PrenomT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1PrenomT1.Validated
        Call TraiterValiderChampPrenom(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1PrenomT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1PrenomT2.Validated
        Call TraiterValiderChampPrenom(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1PrenomT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1PrenomT3.Validated
        Call TraiterValiderChampPrenom(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1PrenomT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1PrenomT4.Validated
        Call TraiterValiderChampPrenom(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    ''' <summary>
    ''' Surname fields use the patronyme validator, which takes no length argument, unlike the note
    ''' validator.
    ''' </summary>
    Private Sub txtN1NomLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NomLui.Validated
        Call TraiterValiderChampPatronyme(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1NomBene1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NomBene1.Validated
        Call TraiterValiderChampPatronyme(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1NomBene2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NomBene2.Validated
        Call TraiterValiderChampPatronyme(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1NomBene3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NomBene3.Validated
        Call TraiterValiderChampPatronyme(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1NomBene4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NomBene4.Validated
        Call TraiterValiderChampPatronyme(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1NomT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NomT1.Validated
        Call TraiterValiderChampPatronyme(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1NomT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NomT2.Validated
        Call TraiterValiderChampPatronyme(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1NomT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NomT3.Validated
        Call TraiterValiderChampPatronyme(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    Private Sub txtN1NomT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NomT4.Validated
        Call TraiterValiderChampPatronyme(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1)
    End Sub

    ''' <summary>
    ''' Per-group notes pass 150; only the general note, notary and minute-nature fields pass 512.
    ''' </summary>
    Private Sub txtN1NoteLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NoteLui.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 150)
    End Sub

    Private Sub txtN1NoteBene1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NoteBene1.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 150)
    End Sub

    Private Sub txtN1NoteBene2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NoteBene2.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 150)
    End Sub

    Private Sub txtN1NoteBene3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NoteBene3.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 150)
    End Sub

    Private Sub txtN1NoteBene4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NoteBene4.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 150)
    End Sub

    Private Sub txtN1NoteT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NoteT1.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 150)
    End Sub

    Private Sub txtN1NoteT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NoteT2.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 150)
    End Sub

    Private Sub txtN1NoteT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NoteT3.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 150)
    End Sub

    Private Sub txtN1NoteT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NoteT4.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 150)
    End Sub

    Private Sub txtN1NoteGene_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NoteGene.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 512)
    End Sub

    Private Sub txtN1Notaire_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1Notaire.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 512)
    End Sub

    Private Sub txtN1NatureMinute_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN1NatureMinute.Validated
        Call TraiterValiderChampNote(DirectCast(sender, System.Windows.Forms.TextBox), ErrorProviderN1, 512)
    End Sub

    ''' <summary>
    ''' Each KeyPress handler passes the event to TraitementMotsDicos and suppresses the typed
    ''' character when it returns True. The local cas only carries that result across the
    ''' colon-separated statement.
    ''' </summary>
    Private Sub txtN1PrenomLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1PrenomLui.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1PrenomBene1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1PrenomBene1.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1PrenomBene2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1PrenomBene2.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1PrenomBene3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1PrenomBene3.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1PrenomBene4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1PrenomBene4.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1PrenomT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1PrenomT1.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1PrenomT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1PrenomT2.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1PrenomT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1PrenomT3.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1PrenomT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1PrenomT4.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub
    ''' <summary>
    ''' Surname fields get the same character handling as first names.
    ''' </summary>
    Private Sub txtN1NomLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NomLui.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NomBene1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NomBene1.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NomBene2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NomBene2.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NomBene3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NomBene3.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NomBene4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NomBene4.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NomT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NomT1.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NomT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NomT2.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NomT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NomT3.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NomT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NomT4.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    ''' <summary>
    ''' Note fields are also routed through TraitementMotsDicos, unlike the reference, path and year
    ''' fields, which have no KeyPress handler here.
    ''' </summary>
    Private Sub txtN1NoteLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NoteLui.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NoteBene1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NoteBene1.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NoteBene2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NoteBene2.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NoteBene3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NoteBene3.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NoteBene4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NoteBene4.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NoteT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NoteT1.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NoteT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NoteT2.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NoteT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NoteT3.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NoteT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NoteT4.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    ''' <summary>
    ''' NoteGene, NatureMinute and Notaire are the only fields outside the nine groups that receive
    ''' this character handling.
    ''' </summary>
    Private Sub txtN1NoteGene_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NoteGene.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1NatureMinute_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1NatureMinute.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    Private Sub txtN1Notaire_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtN1Notaire.KeyPress
        Dim cas As Boolean
        cas = TraitementMotsDicos(sender, e) : e.Handled = cas
    End Sub

    ''' <summary>
    ''' Runs when the record-number spinner changes. Changes made while bChangementDeFicheDemande is
    ''' True return at once, which stops record-switching code that moves the spinner from
    ''' re-entering here.
    ''' </summary>
    Private Sub lstN1NumeroFiche_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstN1NumeroFiche.ValueChanged
        If bChangementDeFicheDemande Then Exit Sub
        Dim bResult As Boolean
        Dim NumFiche As Integer
        ' The current record is validated before anything else. If this fails, the spinner keeps
        ' its new number but the displayed record is not changed.
        bResult = ValiderFicheNotaire1(False)
        NumFiche = Convert.ToInt32(lstN1NumeroFiche.Value)
        If bResult Then
            ' The flag is raised around the switch because showing the new record can change the
            ' spinner again, and that nested ValueChanged must return early instead of validating
            ' a second time.
            bChangementDeFicheDemande = True
            ChangerDeFicheN1(NumFiche)
            bChangementDeFicheDemande = False
        End If
    End Sub
    ''' <summary>
    ''' Only acts while TypeFicheEnCours is 4. Nouvelle_Inserer_Fiche_N1 sets it to 0 or -4, so
    ''' navigation does nothing during a new or inserted record. A record number of 0 is also
    ''' ignored.
    ''' </summary>
    Private Sub ChangerDeFicheN1(ByVal nofiche As Integer)
        If TypeFicheEnCours <> 4 Then Exit Sub
        If CInt(nofiche) = 0 Then Exit Sub
        ' The window position is stored before ChoixAffichageFiche runs, following the same order
        ' as Nouvelle_Inserer_Fiche_N1, so the code that displays a record can read where this
        ' form currently sits.
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        ChoixAffichageFiche(CInt(nofiche))
        ' NoFicheEnCours is updated only after ChoixAffichageFiche returns, so during display it
        ' still holds the previous record number.
        NoFicheEnCours = CInt(nofiche)
    End Sub

    ''' <summary>
    ''' Shared by the New and Insert buttons. Callers set NoFicheEnCours first: a positive count for
    ''' New, a negated spinner value for Insert. The flag is left True when this method returns, so
    ''' spinner changes are ignored until it is set back to False.
    ''' </summary>
    Private Sub Nouvelle_Inserer_Fiche_N1()
        bChangementDeFicheDemande = True
        ' TypeFicheEnCours 0 means ChangerDeFicheN1 refuses to navigate until a record type is set
        ' again.
        TypeFicheEnCours = 0
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        ' With iniSaisieNMD False, this form hides and control passes to frmSaisieActe, where the
        ' record-type choice group is shown and enabled. With it True, the blank record opens
        ' directly on this form.
        If iniSaisieNMD = False Then
            Me.Visible = False
            frmSaisieActe.grpbChoixBMS.Enabled = True
            frmSaisieActe.grpbChoixBMS.Visible = True
            ' Menu mode 3 is applied while frmSaisieActe is in front.
            Call Visibilite_Menus_Fichier_Outils(3)
            frmSaisieActe.WindowState = FormWindowState.Normal
            frmSaisieActe.Focus()
        Else
            ' -4 marks a new or inserted record of this form's kind. It is distinct from 4, so
            ' ChangerDeFicheN1 stays inactive while the record is being entered.
            TypeFicheEnCours = -4
            ' The spinner value is passed as the record to display.
            Call AfficheFicheNotaire1(lstN1NumeroFiche.Value)
            frmSaisieActe.grpbChoixBMS.Enabled = False
            frmSaisieActe.grpbChoixBMS.Visible = False
            ' Insert, New and Delete are disabled and Validate is enabled, so the only button
            ' action left on the new record is validating it.
            btnN1InsererFiche.Enabled = False
            btnN1NouvelleFiche.Enabled = False
            btnN1SupprimerFiche.Enabled = False
            btnN1ValiderFiche.Enabled = True
            Me.Visible = True
            ' Focus goes to the day field, so typing starts at the date.
            Me.txtN1Jour.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The current record must validate before a new one is started. Its number is taken from
    ''' NbFiche, the record count.
    ''' </summary>
    Private Sub btnN1NouvelleFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN1NouvelleFiche.Click
        If ValiderFicheNotaire1(False) = False Then Exit Sub
        NoFicheEnCours = NbFiche
        Nouvelle_Inserer_Fiche_N1()
    End Sub

    Private Sub btnN1InsererFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN1InsererFiche.Click
        If ValiderFicheNotaire1(False) = False Then Exit Sub
        ' Insert stores the spinner value negated; with the spinner on 5, NoFicheEnCours becomes
        ' -5. The sign is what distinguishes an insertion from the positive NbFiche set by New.
        NoFicheEnCours = -lstN1NumeroFiche.Value
        Nouvelle_Inserer_Fiche_N1()
    End Sub

    ''' <summary>
    ''' The flag is raised only around SupprimerUneFiche, so spinner changes made during the
    ''' deletion do not trigger validation. The deletion is then written to NomFichierUtilise with
    ''' the updated NbFiche before ValiderToutesFiches(True) runs, and no confirmation is asked
    ''' here.
    ''' </summary>
    Private Sub btnN1SupprimerFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN1SupprimerFiche.Click
        bChangementDeFicheDemande = True
        SupprimerUneFiche()
        bChangementDeFicheDemande = False
        EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        ValiderToutesFiches(True)
    End Sub

    ''' <summary>
    ''' This is the only call in the file that passes True, and its result is ignored. The
    ''' navigation paths pass False and stop when it returns False.
    ''' </summary>
    Private Sub btnN1ValiderFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN1ValiderFiche.Click
        Call ValiderFicheNotaire1(True)
    End Sub

End Class
