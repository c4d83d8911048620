<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhoto
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlBoutons As System.Windows.Forms.Panel
    Friend WithEvents btnParcourir As System.Windows.Forms.Button
    Friend WithEvents btnFermer As System.Windows.Forms.Button
    Friend WithEvents lblChemin As System.Windows.Forms.Label
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlBoutons = New System.Windows.Forms.Panel()
        Me.btnParcourir = New System.Windows.Forms.Button()
        Me.btnFermer = New System.Windows.Forms.Button()
        Me.lblChemin = New System.Windows.Forms.Label()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.pnlBoutons.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBoutons
        '
        Me.pnlBoutons.Controls.Add(Me.btnParcourir)
        Me.pnlBoutons.Controls.Add(Me.btnFermer)
        Me.pnlBoutons.Controls.Add(Me.lblChemin)
        Me.pnlBoutons.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBoutons.Name = "pnlBoutons"
        Me.pnlBoutons.Size = New System.Drawing.Size(800, 38)
        '
        'btnParcourir
        '
        Me.btnParcourir.Location = New System.Drawing.Point(6, 6)
        Me.btnParcourir.Name = "btnParcourir"
        Me.btnParcourir.Size = New System.Drawing.Size(110, 26)
        Me.btnParcourir.TabIndex = 0
        Me.btnParcourir.Text = "Parcourir..."
        '
        'btnFermer
        '
        Me.btnFermer.Location = New System.Drawing.Point(122, 6)
        Me.btnFermer.Name = "btnFermer"
        Me.btnFermer.Size = New System.Drawing.Size(90, 26)
        Me.btnFermer.TabIndex = 1
        Me.btnFermer.Text = "Fermer"
        '
        'lblChemin
        '
        Me.lblChemin.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblChemin.Location = New System.Drawing.Point(220, 11)
        Me.lblChemin.Name = "lblChemin"
        Me.lblChemin.Size = New System.Drawing.Size(574, 20)
        Me.lblChemin.Text = "Aucune photo"
        '
        'picPhoto
        '
        Me.picPhoto.BackColor = System.Drawing.Color.DimGray
        Me.picPhoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto.TabStop = False
        '
        'frmPhoto
        '
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.picPhoto)
        Me.Controls.Add(Me.pnlBoutons)
        Me.Name = "frmPhoto"
        Me.Text = "Photo"
        Me.pnlBoutons.ResumeLayout(False)
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class
