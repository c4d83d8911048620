<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFraterie
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblFExplication = New System.Windows.Forms.Label()
        Me.grpFChoix = New System.Windows.Forms.GroupBox()
        Me.rbFFrereLui = New System.Windows.Forms.RadioButton()
        Me.rbFSoeurLui = New System.Windows.Forms.RadioButton()
        Me.rbFFrereElle = New System.Windows.Forms.RadioButton()
        Me.rbFSoeurElle = New System.Windows.Forms.RadioButton()
        Me.btnFValider = New System.Windows.Forms.Button()
        Me.btnFAnnuler = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpFChoix.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFExplication
        '
        Me.lblFExplication.Location = New System.Drawing.Point(12, 9)
        Me.lblFExplication.Name = "lblFExplication"
        Me.lblFExplication.Size = New System.Drawing.Size(380, 44)
        Me.lblFExplication.Text = "Une nouvelle fiche va être créée à la suite, avec" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "les parents de la fiche validée déjà remplis."
        '
        'grpFChoix
        '
        Me.grpFChoix.Controls.Add(Me.rbFFrereLui)
        Me.grpFChoix.Controls.Add(Me.rbFSoeurLui)
        Me.grpFChoix.Controls.Add(Me.rbFFrereElle)
        Me.grpFChoix.Controls.Add(Me.rbFSoeurElle)
        Me.grpFChoix.Location = New System.Drawing.Point(12, 56)
        Me.grpFChoix.Name = "grpFChoix"
        Me.grpFChoix.Size = New System.Drawing.Size(380, 124)
        Me.grpFChoix.TabIndex = 0
        Me.grpFChoix.TabStop = False
        Me.grpFChoix.Text = "Nouvelle fiche pour"
        '
        'rbFFrereLui
        '
        Me.rbFFrereLui.AutoSize = True
        Me.rbFFrereLui.Checked = True
        Me.rbFFrereLui.Location = New System.Drawing.Point(16, 20)
        Me.rbFFrereLui.Name = "rbFFrereLui"
        Me.rbFFrereLui.TabIndex = 0
        Me.rbFFrereLui.TabStop = True
        Me.rbFFrereLui.Text = "un frère de l'époux"
        '
        'rbFSoeurLui
        '
        Me.rbFSoeurLui.AutoSize = True
        Me.rbFSoeurLui.Location = New System.Drawing.Point(16, 44)
        Me.rbFSoeurLui.Name = "rbFSoeurLui"
        Me.rbFSoeurLui.TabIndex = 1
        Me.rbFSoeurLui.Text = "une soeur de l'époux"
        '
        'rbFFrereElle
        '
        Me.rbFFrereElle.AutoSize = True
        Me.rbFFrereElle.Location = New System.Drawing.Point(16, 68)
        Me.rbFFrereElle.Name = "rbFFrereElle"
        Me.rbFFrereElle.TabIndex = 2
        Me.rbFFrereElle.Text = "un frère de l'épouse"
        '
        'rbFSoeurElle
        '
        Me.rbFSoeurElle.AutoSize = True
        Me.rbFSoeurElle.Location = New System.Drawing.Point(16, 92)
        Me.rbFSoeurElle.Name = "rbFSoeurElle"
        Me.rbFSoeurElle.TabIndex = 3
        Me.rbFSoeurElle.Text = "une soeur de l'épouse"
        '
        'btnFValider
        '
        Me.btnFValider.BackColor = System.Drawing.Color.Silver
        Me.btnFValider.Location = New System.Drawing.Point(70, 196)
        Me.btnFValider.Name = "btnFValider"
        Me.btnFValider.Size = New System.Drawing.Size(102, 26)
        Me.btnFValider.TabIndex = 1
        Me.btnFValider.Text = "Valider"
        Me.btnFValider.UseVisualStyleBackColor = False
        Me.ToolTip1.SetToolTip(Me.btnFValider, "Créer la nouvelle fiche avec les parents recopiés.")
        '
        'btnFAnnuler
        '
        Me.btnFAnnuler.BackColor = System.Drawing.Color.Silver
        Me.btnFAnnuler.Location = New System.Drawing.Point(222, 196)
        Me.btnFAnnuler.Name = "btnFAnnuler"
        Me.btnFAnnuler.Size = New System.Drawing.Size(102, 26)
        Me.btnFAnnuler.TabIndex = 2
        Me.btnFAnnuler.Text = "Annuler"
        Me.btnFAnnuler.UseVisualStyleBackColor = False
        Me.ToolTip1.SetToolTip(Me.btnFAnnuler, "Revenir à la fiche validée sans créer de nouvelle fiche.")
        '
        'frmFraterie
        '
        Me.AcceptButton = Me.btnFValider
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnFAnnuler
        Me.ClientSize = New System.Drawing.Size(404, 250)
        Me.Controls.Add(Me.lblFExplication)
        Me.Controls.Add(Me.grpFChoix)
        Me.Controls.Add(Me.btnFValider)
        Me.Controls.Add(Me.btnFAnnuler)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmFraterie"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frère / Soeur"
        Me.grpFChoix.ResumeLayout(False)
        Me.grpFChoix.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblFExplication As System.Windows.Forms.Label
    Friend WithEvents grpFChoix As System.Windows.Forms.GroupBox
    Friend WithEvents rbFFrereLui As System.Windows.Forms.RadioButton
    Friend WithEvents rbFSoeurLui As System.Windows.Forms.RadioButton
    Friend WithEvents rbFFrereElle As System.Windows.Forms.RadioButton
    Friend WithEvents rbFSoeurElle As System.Windows.Forms.RadioButton
    Friend WithEvents btnFValider As System.Windows.Forms.Button
    Friend WithEvents btnFAnnuler As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
