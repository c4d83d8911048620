<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDictionnaire
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDico1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents txtMotChoisi1 As System.Windows.Forms.TextBox
    Friend WithEvents btnAjouter1 As System.Windows.Forms.Button
    Friend WithEvents btnOter1 As System.Windows.Forms.Button
    Friend WithEvents lblDico2 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents txtMotChoisi2 As System.Windows.Forms.TextBox
    Friend WithEvents btnAjouter2 As System.Windows.Forms.Button
    Friend WithEvents btnOter2 As System.Windows.Forms.Button
    Friend WithEvents lblDico3 As System.Windows.Forms.Label
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents txtMotChoisi3 As System.Windows.Forms.TextBox
    Friend WithEvents btnAjouter3 As System.Windows.Forms.Button
    Friend WithEvents btnOter3 As System.Windows.Forms.Button
    Friend WithEvents chkBeep As System.Windows.Forms.CheckBox
    Friend WithEvents btnFermer As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblDico1 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.txtMotChoisi1 = New System.Windows.Forms.TextBox()
        Me.btnAjouter1 = New System.Windows.Forms.Button()
        Me.btnOter1 = New System.Windows.Forms.Button()
        Me.lblDico2 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.txtMotChoisi2 = New System.Windows.Forms.TextBox()
        Me.btnAjouter2 = New System.Windows.Forms.Button()
        Me.btnOter2 = New System.Windows.Forms.Button()
        Me.lblDico3 = New System.Windows.Forms.Label()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.txtMotChoisi3 = New System.Windows.Forms.TextBox()
        Me.btnAjouter3 = New System.Windows.Forms.Button()
        Me.btnOter3 = New System.Windows.Forms.Button()
        Me.chkBeep = New System.Windows.Forms.CheckBox()
        Me.btnFermer = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDico1
        '
        Me.lblDico1.Location = New System.Drawing.Point(12, 12)
        Me.lblDico1.Name = "lblDico1"
        Me.lblDico1.Size = New System.Drawing.Size(200, 18)
        Me.lblDico1.Text = "Dictionnaire général"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(12, 32)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(200, 264)
        Me.ListBox1.TabIndex = 0
        '
        'txtMotChoisi1
        '
        Me.txtMotChoisi1.Location = New System.Drawing.Point(12, 302)
        Me.txtMotChoisi1.Name = "txtMotChoisi1"
        Me.txtMotChoisi1.Size = New System.Drawing.Size(200, 20)
        Me.txtMotChoisi1.TabIndex = 1
        '
        'btnAjouter1
        '
        Me.btnAjouter1.Location = New System.Drawing.Point(12, 328)
        Me.btnAjouter1.Name = "btnAjouter1"
        Me.btnAjouter1.Size = New System.Drawing.Size(97, 26)
        Me.btnAjouter1.TabIndex = 2
        Me.btnAjouter1.Tag = "0"
        Me.btnAjouter1.Text = "Ajouter"
        '
        'btnOter1
        '
        Me.btnOter1.Location = New System.Drawing.Point(115, 328)
        Me.btnOter1.Name = "btnOter1"
        Me.btnOter1.Size = New System.Drawing.Size(97, 26)
        Me.btnOter1.TabIndex = 3
        Me.btnOter1.Tag = "0"
        Me.btnOter1.Text = "Retirer"
        '
        'lblDico2
        '
        Me.lblDico2.Location = New System.Drawing.Point(222, 12)
        Me.lblDico2.Name = "lblDico2"
        Me.lblDico2.Size = New System.Drawing.Size(200, 18)
        Me.lblDico2.Text = "Prénoms"
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(222, 32)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(200, 264)
        Me.ListBox2.TabIndex = 4
        '
        'txtMotChoisi2
        '
        Me.txtMotChoisi2.Location = New System.Drawing.Point(222, 302)
        Me.txtMotChoisi2.Name = "txtMotChoisi2"
        Me.txtMotChoisi2.Size = New System.Drawing.Size(200, 20)
        Me.txtMotChoisi2.TabIndex = 5
        '
        'btnAjouter2
        '
        Me.btnAjouter2.Location = New System.Drawing.Point(222, 328)
        Me.btnAjouter2.Name = "btnAjouter2"
        Me.btnAjouter2.Size = New System.Drawing.Size(97, 26)
        Me.btnAjouter2.TabIndex = 6
        Me.btnAjouter2.Tag = "1"
        Me.btnAjouter2.Text = "Ajouter"
        '
        'btnOter2
        '
        Me.btnOter2.Location = New System.Drawing.Point(325, 328)
        Me.btnOter2.Name = "btnOter2"
        Me.btnOter2.Size = New System.Drawing.Size(97, 26)
        Me.btnOter2.TabIndex = 7
        Me.btnOter2.Tag = "1"
        Me.btnOter2.Text = "Retirer"
        '
        'lblDico3
        '
        Me.lblDico3.Location = New System.Drawing.Point(432, 12)
        Me.lblDico3.Name = "lblDico3"
        Me.lblDico3.Size = New System.Drawing.Size(200, 18)
        Me.lblDico3.Text = "Patronymes"
        '
        'ListBox3
        '
        Me.ListBox3.Location = New System.Drawing.Point(432, 32)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(200, 264)
        Me.ListBox3.TabIndex = 8
        '
        'txtMotChoisi3
        '
        Me.txtMotChoisi3.Location = New System.Drawing.Point(432, 302)
        Me.txtMotChoisi3.Name = "txtMotChoisi3"
        Me.txtMotChoisi3.Size = New System.Drawing.Size(200, 20)
        Me.txtMotChoisi3.TabIndex = 9
        '
        'btnAjouter3
        '
        Me.btnAjouter3.Location = New System.Drawing.Point(432, 328)
        Me.btnAjouter3.Name = "btnAjouter3"
        Me.btnAjouter3.Size = New System.Drawing.Size(97, 26)
        Me.btnAjouter3.TabIndex = 10
        Me.btnAjouter3.Tag = "2"
        Me.btnAjouter3.Text = "Ajouter"
        '
        'btnOter3
        '
        Me.btnOter3.Location = New System.Drawing.Point(535, 328)
        Me.btnOter3.Name = "btnOter3"
        Me.btnOter3.Size = New System.Drawing.Size(97, 26)
        Me.btnOter3.TabIndex = 11
        Me.btnOter3.Tag = "2"
        Me.btnOter3.Text = "Retirer"
        '
        'chkBeep
        '
        Me.chkBeep.Location = New System.Drawing.Point(12, 366)
        Me.chkBeep.Name = "chkBeep"
        Me.chkBeep.Size = New System.Drawing.Size(400, 22)
        Me.chkBeep.TabIndex = 12
        Me.chkBeep.Text = "Signal sonore quand un mot est complété par le dictionnaire"
        '
        'btnFermer
        '
        Me.btnFermer.Location = New System.Drawing.Point(522, 364)
        Me.btnFermer.Name = "btnFermer"
        Me.btnFermer.Size = New System.Drawing.Size(110, 26)
        Me.btnFermer.TabIndex = 13
        Me.btnFermer.Text = "Fermer"
        '
        'frmDictionnaire
        '
        Me.ClientSize = New System.Drawing.Size(644, 400)
        Me.Controls.Add(Me.lblDico1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.txtMotChoisi1)
        Me.Controls.Add(Me.btnAjouter1)
        Me.Controls.Add(Me.btnOter1)
        Me.Controls.Add(Me.lblDico2)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.txtMotChoisi2)
        Me.Controls.Add(Me.btnAjouter2)
        Me.Controls.Add(Me.btnOter2)
        Me.Controls.Add(Me.lblDico3)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.txtMotChoisi3)
        Me.Controls.Add(Me.btnAjouter3)
        Me.Controls.Add(Me.btnOter3)
        Me.Controls.Add(Me.chkBeep)
        Me.Controls.Add(Me.btnFermer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmDictionnaire"
        Me.Text = "Dictionnaires de saisie automatique"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
