<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsee
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDepartement As System.Windows.Forms.Label
    Friend WithEvents lblCommune As System.Windows.Forms.Label
    Friend WithEvents lstDepartement As System.Windows.Forms.ListBox
    Friend WithEvents lstCommune As System.Windows.Forms.ListBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblDepartement = New System.Windows.Forms.Label()
        Me.lblCommune = New System.Windows.Forms.Label()
        Me.lstDepartement = New System.Windows.Forms.ListBox()
        Me.lstCommune = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        Me.lblDepartement.Location = New System.Drawing.Point(12, 9)
        Me.lblDepartement.Name = "lblDepartement"
        Me.lblDepartement.Size = New System.Drawing.Size(220, 18)
        Me.lblDepartement.Text = "Départements :"
        Me.Controls.Add(Me.lblDepartement)
        Me.lblCommune.Location = New System.Drawing.Point(244, 9)
        Me.lblCommune.Name = "lblCommune"
        Me.lblCommune.Size = New System.Drawing.Size(380, 18)
        Me.lblCommune.Text = "Communes (code postal, N° Insee, nom) :"
        Me.Controls.Add(Me.lblCommune)
        Me.lstDepartement.Location = New System.Drawing.Point(12, 30)
        Me.lstDepartement.Name = "lstDepartement"
        Me.lstDepartement.Size = New System.Drawing.Size(220, 420)
        Me.lstDepartement.TabIndex = 0
        Me.Controls.Add(Me.lstDepartement)
        Me.lstCommune.Location = New System.Drawing.Point(244, 30)
        Me.lstCommune.Name = "lstCommune"
        Me.lstCommune.Size = New System.Drawing.Size(380, 420)
        Me.lstCommune.TabIndex = 1
        Me.Controls.Add(Me.lstCommune)
        Me.ClientSize = New System.Drawing.Size(636, 462)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmInsee"
        Me.Text = "Liste Insee des communes"
        Me.ResumeLayout(False)
    End Sub
End Class
