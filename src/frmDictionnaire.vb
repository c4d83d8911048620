Option Strict Off
Option Explicit On
Public Class frmDictionnaire

    ' Le Tag des boutons et l'ordre des listes donnent le dictionnaire : 0 général, 1 prénoms, 2 patronymes

    ''' <summary>
    ''' Le mot choisi dans une liste passe dans la zone de saisie sous cette liste et devient le
    ''' dictionnaire en cours (iDicoInUse), pour être retiré ou corrigé.
    ''' </summary>
    Private Sub ListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged, ListBox2.SelectedIndexChanged, ListBox3.SelectedIndexChanged
        If sender.SelectedIndex < 0 Then Exit Sub
        Select Case sender.Name
            Case "ListBox1"
                iDicoInUse = 0
                txtMotChoisi1.Text = sender.SelectedItem
            Case "ListBox2"
                iDicoInUse = 1
                txtMotChoisi2.Text = sender.SelectedItem
            Case "ListBox3"
                iDicoInUse = 2
                txtMotChoisi3.Text = sender.SelectedItem
        End Select
    End Sub

    Private Sub btnAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouter1.Click, btnAjouter2.Click, btnAjouter3.Click
        iDicoInUse = CInt(sender.Tag)
        AjouterMotsDicos()
    End Sub

    Private Sub btnOter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOter1.Click, btnOter2.Click, btnOter3.Click
        iDicoInUse = CInt(sender.Tag)
        OterMotsDicos()
    End Sub

    Private Sub frmDictionnaire_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkBeep.Checked = iniBeepDico
    End Sub

    Private Sub chkBeep_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBeep.CheckedChanged
        iniBeepDico = chkBeep.Checked
    End Sub

    Private Sub btnFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFermer.Click
        Me.Close()
    End Sub

End Class
