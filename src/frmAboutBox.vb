Option Strict Off
Option Explicit On
Public Class frmAboutBox

    ''' <summary>
    ''' Both labels are filled from the assembly's metadata through My.Application.Info, and
    ''' Version.ToString gives the full major.minor.build.revision form.
    ''' </summary>
    Private Sub frmAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitre.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
