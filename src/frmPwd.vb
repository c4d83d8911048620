Public Class frmPwd

    ' Fenêtre du mot de passe administrateur (Ctrl+Alt+Pavé numérique 5 dans frmSaisieActe).
    ' Aucun mot de passe n'est enregistré dans le programme : toute saisie est refusée et bPwd
    ' reste à False, le menu d'administration reste donc caché.

    Private Sub frmPwd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        bPwd = False
        txtPwd.Text = ""
        lblMessage.Text = ""
    End Sub

    Private Sub btnValider_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValider.Click
        bPwd = False
        txtPwd.Text = ""
        lblMessage.Text = "Mot de passe refusé."
        txtPwd.Focus()
    End Sub

End Class
