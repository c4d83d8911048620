<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDictionnaire
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents chkBeep As System.Windows.Forms.CheckBox
    Friend WithEvents txtMotChoisi1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMotChoisi2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMotChoisi3 As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.chkBeep = New System.Windows.Forms.CheckBox()
        Me.txtMotChoisi1 = New System.Windows.Forms.TextBox()
        Me.txtMotChoisi2 = New System.Windows.Forms.TextBox()
        Me.txtMotChoisi3 = New System.Windows.Forms.TextBox()
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.ListBox1)
        Me.ListBox2.Location = New System.Drawing.Point(12, 40)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.ListBox2)
        Me.ListBox3.Location = New System.Drawing.Point(12, 68)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.ListBox3)
        Me.chkBeep.Location = New System.Drawing.Point(12, 96)
        Me.chkBeep.Name = "chkBeep"
        Me.chkBeep.Size = New System.Drawing.Size(180, 22)
        Me.chkBeep.Text = "chkBeep"
        Me.Controls.Add(Me.chkBeep)
        Me.txtMotChoisi1.Location = New System.Drawing.Point(12, 124)
        Me.txtMotChoisi1.Name = "txtMotChoisi1"
        Me.txtMotChoisi1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtMotChoisi1)
        Me.txtMotChoisi2.Location = New System.Drawing.Point(12, 152)
        Me.txtMotChoisi2.Name = "txtMotChoisi2"
        Me.txtMotChoisi2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtMotChoisi2)
        Me.txtMotChoisi3.Location = New System.Drawing.Point(12, 180)
        Me.txtMotChoisi3.Name = "txtMotChoisi3"
        Me.txtMotChoisi3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtMotChoisi3)
        Me.ClientSize = New System.Drawing.Size(214, 220)
        Me.Name = "frmDictionnaire"
        Me.Text = "frmDictionnaire"
    End Sub
End Class
