<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsee
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lstDepartement As System.Windows.Forms.ListBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lstDepartement = New System.Windows.Forms.ListBox()
        Me.lstDepartement.Location = New System.Drawing.Point(12, 12)
        Me.lstDepartement.Name = "lstDepartement"
        Me.lstDepartement.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.lstDepartement)
        Me.ClientSize = New System.Drawing.Size(214, 52)
        Me.Name = "frmInsee"
        Me.Text = "frmInsee"
    End Sub
End Class
