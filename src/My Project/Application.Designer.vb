Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SaisieActe3.frmSaisieActe
        End Sub
    End Class
End Namespace
