<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZALVITRA
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblFichierEntree As System.Windows.Forms.Label
    Friend WithEvents txtFichierEntree As System.Windows.Forms.TextBox
    Friend WithEvents btnChoisirFichier As System.Windows.Forms.Button
    Friend WithEvents lblCommunes As System.Windows.Forms.Label
    Friend WithEvents lblCommuneChoisie As System.Windows.Forms.Label
    Friend WithEvents grpFormat As System.Windows.Forms.GroupBox
    Friend WithEvents rbPDF As System.Windows.Forms.RadioButton
    Friend WithEvents rbRTF As System.Windows.Forms.RadioButton
    Friend WithEvents lblTypeActe As System.Windows.Forms.Label
    Friend WithEvents btnPublierCommune As System.Windows.Forms.Button
    Friend WithEvents btnPublierTout As System.Windows.Forms.Button
    Friend WithEvents btnFermer As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblFichierEntree = New System.Windows.Forms.Label()
        Me.txtFichierEntree = New System.Windows.Forms.TextBox()
        Me.btnChoisirFichier = New System.Windows.Forms.Button()
        Me.lblCommunes = New System.Windows.Forms.Label()
        Me.lstCommune = New System.Windows.Forms.ListBox()
        Me.lblCommuneChoisie = New System.Windows.Forms.Label()
        Me.txtCommuneChoisie = New System.Windows.Forms.TextBox()
        Me.grpFormat = New System.Windows.Forms.GroupBox()
        Me.rbPDF = New System.Windows.Forms.RadioButton()
        Me.rbRTF = New System.Windows.Forms.RadioButton()
        Me.lblTypeActe = New System.Windows.Forms.Label()
        Me.lstTypeActe = New System.Windows.Forms.ListBox()
        Me.btnPublierCommune = New System.Windows.Forms.Button()
        Me.btnPublierTout = New System.Windows.Forms.Button()
        Me.btnFermer = New System.Windows.Forms.Button()
        Me.lblFichierTraite = New System.Windows.Forms.Label()
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.grpFormat.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFichierEntree
        '
        Me.lblFichierEntree.AutoSize = True
        Me.lblFichierEntree.Location = New System.Drawing.Point(12, 12)
        Me.lblFichierEntree.Name = "lblFichierEntree"
        Me.lblFichierEntree.Text = "Fichier des actes (UTF-8, champs séparés par ""|"") :"
        '
        'txtFichierEntree
        '
        Me.txtFichierEntree.Location = New System.Drawing.Point(12, 30)
        Me.txtFichierEntree.Name = "txtFichierEntree"
        Me.txtFichierEntree.ReadOnly = True
        Me.txtFichierEntree.Size = New System.Drawing.Size(560, 20)
        Me.txtFichierEntree.TabStop = False
        '
        'btnChoisirFichier
        '
        Me.btnChoisirFichier.Location = New System.Drawing.Point(580, 28)
        Me.btnChoisirFichier.Name = "btnChoisirFichier"
        Me.btnChoisirFichier.Size = New System.Drawing.Size(172, 24)
        Me.btnChoisirFichier.TabIndex = 0
        Me.btnChoisirFichier.Text = "Choisir le fichier..."
        '
        'lblCommunes
        '
        Me.lblCommunes.AutoSize = True
        Me.lblCommunes.Location = New System.Drawing.Point(12, 62)
        Me.lblCommunes.Name = "lblCommunes"
        Me.lblCommunes.Text = "Communes (Insee | Commune | Nb actes | Date min | Date max) :"
        '
        'lstCommune
        '
        Me.lstCommune.HorizontalScrollbar = True
        Me.lstCommune.Location = New System.Drawing.Point(12, 80)
        Me.lstCommune.Name = "lstCommune"
        Me.lstCommune.Size = New System.Drawing.Size(480, 290)
        Me.lstCommune.TabIndex = 1
        '
        'lblCommuneChoisie
        '
        Me.lblCommuneChoisie.AutoSize = True
        Me.lblCommuneChoisie.Location = New System.Drawing.Point(12, 384)
        Me.lblCommuneChoisie.Name = "lblCommuneChoisie"
        Me.lblCommuneChoisie.Text = "Commune choisie :"
        '
        'txtCommuneChoisie
        '
        Me.txtCommuneChoisie.Location = New System.Drawing.Point(12, 402)
        Me.txtCommuneChoisie.Name = "txtCommuneChoisie"
        Me.txtCommuneChoisie.ReadOnly = True
        Me.txtCommuneChoisie.Size = New System.Drawing.Size(480, 20)
        Me.txtCommuneChoisie.TabStop = False
        '
        'grpFormat
        '
        Me.grpFormat.Controls.Add(Me.rbPDF)
        Me.grpFormat.Controls.Add(Me.rbRTF)
        Me.grpFormat.Location = New System.Drawing.Point(510, 62)
        Me.grpFormat.Name = "grpFormat"
        Me.grpFormat.Size = New System.Drawing.Size(242, 46)
        Me.grpFormat.Text = "Format de publication"
        '
        'rbPDF
        '
        Me.rbPDF.AutoSize = True
        Me.rbPDF.Location = New System.Drawing.Point(12, 19)
        Me.rbPDF.Name = "rbPDF"
        Me.rbPDF.TabIndex = 2
        Me.rbPDF.Text = "PDF"
        '
        'rbRTF
        '
        Me.rbRTF.AutoSize = True
        Me.rbRTF.Location = New System.Drawing.Point(120, 19)
        Me.rbRTF.Name = "rbRTF"
        Me.rbRTF.TabIndex = 3
        Me.rbRTF.Text = "RTF"
        '
        'lblTypeActe
        '
        Me.lblTypeActe.AutoSize = True
        Me.lblTypeActe.Location = New System.Drawing.Point(510, 116)
        Me.lblTypeActe.Name = "lblTypeActe"
        Me.lblTypeActe.Text = "Type d'acte :"
        '
        'lstTypeActe
        '
        Me.lstTypeActe.Location = New System.Drawing.Point(510, 134)
        Me.lstTypeActe.Name = "lstTypeActe"
        Me.lstTypeActe.Size = New System.Drawing.Size(242, 160)
        Me.lstTypeActe.TabIndex = 4
        '
        'btnPublierCommune
        '
        Me.btnPublierCommune.Location = New System.Drawing.Point(510, 306)
        Me.btnPublierCommune.Name = "btnPublierCommune"
        Me.btnPublierCommune.Size = New System.Drawing.Size(242, 26)
        Me.btnPublierCommune.TabIndex = 5
        Me.btnPublierCommune.Text = "Publier la commune choisie"
        '
        'btnPublierTout
        '
        Me.btnPublierTout.Location = New System.Drawing.Point(510, 338)
        Me.btnPublierTout.Name = "btnPublierTout"
        Me.btnPublierTout.Size = New System.Drawing.Size(242, 26)
        Me.btnPublierTout.TabIndex = 6
        Me.btnPublierTout.Text = "Publier toutes les communes"
        '
        'btnFermer
        '
        Me.btnFermer.Location = New System.Drawing.Point(510, 398)
        Me.btnFermer.Name = "btnFermer"
        Me.btnFermer.Size = New System.Drawing.Size(242, 26)
        Me.btnFermer.TabIndex = 7
        Me.btnFermer.Text = "Fermer"
        '
        'lblFichierTraite
        '
        Me.lblFichierTraite.Location = New System.Drawing.Point(12, 436)
        Me.lblFichierTraite.Name = "lblFichierTraite"
        Me.lblFichierTraite.Size = New System.Drawing.Size(740, 20)
        '
        'pgrBar
        '
        Me.pgrBar.Location = New System.Drawing.Point(12, 460)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(740, 20)
        '
        'frmZALVITRA
        '
        Me.ClientSize = New System.Drawing.Size(764, 492)
        Me.Controls.Add(Me.lblFichierEntree)
        Me.Controls.Add(Me.txtFichierEntree)
        Me.Controls.Add(Me.btnChoisirFichier)
        Me.Controls.Add(Me.lblCommunes)
        Me.Controls.Add(Me.lstCommune)
        Me.Controls.Add(Me.lblCommuneChoisie)
        Me.Controls.Add(Me.txtCommuneChoisie)
        Me.Controls.Add(Me.grpFormat)
        Me.Controls.Add(Me.lblTypeActe)
        Me.Controls.Add(Me.lstTypeActe)
        Me.Controls.Add(Me.btnPublierCommune)
        Me.Controls.Add(Me.btnPublierTout)
        Me.Controls.Add(Me.btnFermer)
        Me.Controls.Add(Me.lblFichierTraite)
        Me.Controls.Add(Me.pgrBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmZALVITRA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administration : publication des relevés"
        Me.grpFormat.ResumeLayout(False)
        Me.grpFormat.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
