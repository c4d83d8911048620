Option Strict Off
Option Explicit On

''' <summary>
''' Saisie d'un frère ou d'une soeur : appelée par les boutons Frère / Soeur des naissances et des
''' mariages, une fois la dernière fiche validée. Le choix est rendu dans ChoixFraterie (1 frère et
''' 2 soeur de l'enfant ou de l'époux, 3 frère et 4 soeur de l'épouse, 0 si annulé) ; une nouvelle
''' fiche du même type est ajoutée à la fin avec les parents de la fiche validée déjà remplis.
''' </summary>
Partial Public Class frmFraterie
    Inherits System.Windows.Forms.Form

    ' Vrai quand la fiche d'origine est une naissance (TypeFicheEnCours 1 ou 10 après validation).
    Private bNaissance As Boolean

    Private Sub frmFraterie_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        bNaissance = (TypeFicheEnCours = 1 Or TypeFicheEnCours = 10)
        ' Pour une naissance seuls le frère et la soeur de l'enfant sont proposés.
        rbFFrereLui.Text = IIf(bNaissance, "un frère de l'enfant", "un frère de l'époux")
        rbFSoeurLui.Text = IIf(bNaissance, "une soeur de l'enfant", "une soeur de l'époux")
        rbFFrereElle.Visible = Not bNaissance
        rbFSoeurElle.Visible = Not bNaissance
        rbFFrereLui.Checked = True
    End Sub

    Private Sub btnFAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFAnnuler.Click
        ' Retour à la fiche validée, sans nouvelle fiche.
        ChoixFraterie = 0
        Me.Visible = False
        If bNaissance Then frmNaissance.Visible = True Else frmMariage.Visible = True
    End Sub

    Private Sub btnFValider_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFValider.Click
        ChoixFraterie = 1
        If rbFSoeurLui.Checked Then ChoixFraterie = 2
        If rbFFrereElle.Checked Then ChoixFraterie = 3
        If rbFSoeurElle.Checked Then ChoixFraterie = 4
        Me.Visible = False
        AfficheFicheFraterie()
    End Sub
End Class
