<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalendrier
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblJour As System.Windows.Forms.Label
    Friend WithEvents lblMois As System.Windows.Forms.Label
    Friend WithEvents lblAnnee As System.Windows.Forms.Label
    Friend WithEvents txtJour As System.Windows.Forms.TextBox
    Friend WithEvents cboMois As System.Windows.Forms.ComboBox
    Friend WithEvents txtAnnee As System.Windows.Forms.TextBox
    Friend WithEvents btnConvertir As System.Windows.Forms.Button
    Friend WithEvents btnFermer As System.Windows.Forms.Button
    Friend WithEvents lblResultat As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblJour = New System.Windows.Forms.Label()
        Me.lblMois = New System.Windows.Forms.Label()
        Me.lblAnnee = New System.Windows.Forms.Label()
        Me.txtJour = New System.Windows.Forms.TextBox()
        Me.cboMois = New System.Windows.Forms.ComboBox()
        Me.txtAnnee = New System.Windows.Forms.TextBox()
        Me.btnConvertir = New System.Windows.Forms.Button()
        Me.btnFermer = New System.Windows.Forms.Button()
        Me.lblResultat = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblJour
        '
        Me.lblJour.Location = New System.Drawing.Point(12, 12)
        Me.lblJour.Name = "lblJour"
        Me.lblJour.Size = New System.Drawing.Size(60, 20)
        Me.lblJour.Text = "Jour"
        '
        'lblMois
        '
        Me.lblMois.Location = New System.Drawing.Point(80, 12)
        Me.lblMois.Name = "lblMois"
        Me.lblMois.Size = New System.Drawing.Size(160, 20)
        Me.lblMois.Text = "Mois"
        '
        'lblAnnee
        '
        Me.lblAnnee.Location = New System.Drawing.Point(248, 12)
        Me.lblAnnee.Name = "lblAnnee"
        Me.lblAnnee.Size = New System.Drawing.Size(60, 20)
        Me.lblAnnee.Text = "An"
        '
        'txtJour
        '
        Me.txtJour.Location = New System.Drawing.Point(12, 34)
        Me.txtJour.MaxLength = 2
        Me.txtJour.Name = "txtJour"
        Me.txtJour.Size = New System.Drawing.Size(60, 20)
        Me.txtJour.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtJour, "Jour du mois républicain (1 à 30, 1 à 5 ou 6 pour les jours complémentaires)")
        '
        'cboMois
        '
        Me.cboMois.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMois.Items.AddRange(New Object() {"VEND - vendémiaire", "BRUM - brumaire", "FRIM - frimaire", "NIVO - nivôse", "PLUV - pluviôse", "VENT - ventôse", "GERM - germinal", "FLOR - floréal", "PRAI - prairial", "MESS - messidor", "THER - thermidor", "FRUC - fructidor", "COMP - jours complémentaires"})
        Me.cboMois.Location = New System.Drawing.Point(80, 34)
        Me.cboMois.Name = "cboMois"
        Me.cboMois.Size = New System.Drawing.Size(160, 21)
        Me.cboMois.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboMois, "Mois du calendrier républicain")
        '
        'txtAnnee
        '
        Me.txtAnnee.Location = New System.Drawing.Point(248, 34)
        Me.txtAnnee.MaxLength = 2
        Me.txtAnnee.Name = "txtAnnee"
        Me.txtAnnee.Size = New System.Drawing.Size(60, 20)
        Me.txtAnnee.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtAnnee, "Année républicaine (1 à 14)")
        '
        'btnConvertir
        '
        Me.btnConvertir.Location = New System.Drawing.Point(12, 66)
        Me.btnConvertir.Name = "btnConvertir"
        Me.btnConvertir.Size = New System.Drawing.Size(140, 26)
        Me.btnConvertir.TabIndex = 3
        Me.btnConvertir.Text = "Convertir"
        Me.ToolTip1.SetToolTip(Me.btnConvertir, "Calculer la date grégorienne")
        '
        'btnFermer
        '
        Me.btnFermer.Location = New System.Drawing.Point(168, 66)
        Me.btnFermer.Name = "btnFermer"
        Me.btnFermer.Size = New System.Drawing.Size(140, 26)
        Me.btnFermer.TabIndex = 4
        Me.btnFermer.Text = "Fermer"
        '
        'lblResultat
        '
        Me.lblResultat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblResultat.Location = New System.Drawing.Point(12, 104)
        Me.lblResultat.Name = "lblResultat"
        Me.lblResultat.Size = New System.Drawing.Size(296, 24)
        Me.lblResultat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmCalendrier
        '
        Me.AcceptButton = Me.btnConvertir
        Me.ClientSize = New System.Drawing.Size(320, 140)
        Me.Controls.Add(Me.lblJour)
        Me.Controls.Add(Me.lblMois)
        Me.Controls.Add(Me.lblAnnee)
        Me.Controls.Add(Me.txtJour)
        Me.Controls.Add(Me.cboMois)
        Me.Controls.Add(Me.txtAnnee)
        Me.Controls.Add(Me.btnConvertir)
        Me.Controls.Add(Me.btnFermer)
        Me.Controls.Add(Me.lblResultat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmCalendrier"
        Me.Text = "Calendrier républicain"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
