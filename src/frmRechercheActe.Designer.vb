<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRechercheActe
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblNom As System.Windows.Forms.Label
    Friend WithEvents txtRNom As System.Windows.Forms.TextBox
    Friend WithEvents lblPrenom As System.Windows.Forms.Label
    Friend WithEvents txtRPrenom As System.Windows.Forms.TextBox
    Friend WithEvents optFichierEnCours As System.Windows.Forms.RadioButton
    Friend WithEvents optAutreFichier As System.Windows.Forms.RadioButton
    Friend WithEvents btnRechercher As System.Windows.Forms.Button
    Friend WithEvents lstResultats As System.Windows.Forms.ListBox
    Friend WithEvents lblNbTrouves As System.Windows.Forms.Label
    Friend WithEvents btnAfficher As System.Windows.Forms.Button
    Friend WithEvents btnFermer As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblNom = New System.Windows.Forms.Label()
        Me.txtRNom = New System.Windows.Forms.TextBox()
        Me.lblPrenom = New System.Windows.Forms.Label()
        Me.txtRPrenom = New System.Windows.Forms.TextBox()
        Me.optFichierEnCours = New System.Windows.Forms.RadioButton()
        Me.optAutreFichier = New System.Windows.Forms.RadioButton()
        Me.btnRechercher = New System.Windows.Forms.Button()
        Me.lstResultats = New System.Windows.Forms.ListBox()
        Me.lblNbTrouves = New System.Windows.Forms.Label()
        Me.btnAfficher = New System.Windows.Forms.Button()
        Me.btnFermer = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblNom
        '
        Me.lblNom.Location = New System.Drawing.Point(12, 14)
        Me.lblNom.Name = "lblNom"
        Me.lblNom.Size = New System.Drawing.Size(80, 20)
        Me.lblNom.Text = "Patronyme"
        '
        'txtRNom
        '
        Me.txtRNom.Location = New System.Drawing.Point(96, 12)
        Me.txtRNom.Name = "txtRNom"
        Me.txtRNom.Size = New System.Drawing.Size(200, 20)
        Me.txtRNom.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtRNom, "Début du patronyme cherché (majuscules ou minuscules)")
        '
        'lblPrenom
        '
        Me.lblPrenom.Location = New System.Drawing.Point(12, 40)
        Me.lblPrenom.Name = "lblPrenom"
        Me.lblPrenom.Size = New System.Drawing.Size(80, 20)
        Me.lblPrenom.Text = "Prénom"
        '
        'txtRPrenom
        '
        Me.txtRPrenom.Location = New System.Drawing.Point(96, 38)
        Me.txtRPrenom.Name = "txtRPrenom"
        Me.txtRPrenom.Size = New System.Drawing.Size(200, 20)
        Me.txtRPrenom.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtRPrenom, "Début du prénom (facultatif)")
        '
        'optFichierEnCours
        '
        Me.optFichierEnCours.Checked = True
        Me.optFichierEnCours.Location = New System.Drawing.Point(312, 12)
        Me.optFichierEnCours.Name = "optFichierEnCours"
        Me.optFichierEnCours.Size = New System.Drawing.Size(200, 22)
        Me.optFichierEnCours.TabIndex = 2
        Me.optFichierEnCours.Text = "Dans le fichier en cours"
        '
        'optAutreFichier
        '
        Me.optAutreFichier.Location = New System.Drawing.Point(312, 36)
        Me.optAutreFichier.Name = "optAutreFichier"
        Me.optAutreFichier.Size = New System.Drawing.Size(200, 22)
        Me.optAutreFichier.TabIndex = 3
        Me.optAutreFichier.Text = "Dans un autre fichier..."
        Me.ToolTip1.SetToolTip(Me.optAutreFichier, "Le fichier sera choisi au lancement de la recherche")
        '
        'btnRechercher
        '
        Me.btnRechercher.Location = New System.Drawing.Point(520, 10)
        Me.btnRechercher.Name = "btnRechercher"
        Me.btnRechercher.Size = New System.Drawing.Size(110, 26)
        Me.btnRechercher.TabIndex = 4
        Me.btnRechercher.Text = "Rechercher"
        '
        'lstResultats
        '
        Me.lstResultats.Location = New System.Drawing.Point(12, 68)
        Me.lstResultats.Name = "lstResultats"
        Me.lstResultats.Size = New System.Drawing.Size(618, 264)
        Me.lstResultats.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.lstResultats, "Double-cliquer pour afficher la fiche")
        '
        'lblNbTrouves
        '
        Me.lblNbTrouves.Location = New System.Drawing.Point(12, 344)
        Me.lblNbTrouves.Name = "lblNbTrouves"
        Me.lblNbTrouves.Size = New System.Drawing.Size(380, 20)
        '
        'btnAfficher
        '
        Me.btnAfficher.Location = New System.Drawing.Point(404, 340)
        Me.btnAfficher.Name = "btnAfficher"
        Me.btnAfficher.Size = New System.Drawing.Size(110, 26)
        Me.btnAfficher.TabIndex = 6
        Me.btnAfficher.Text = "Afficher la fiche"
        '
        'btnFermer
        '
        Me.btnFermer.Location = New System.Drawing.Point(520, 340)
        Me.btnFermer.Name = "btnFermer"
        Me.btnFermer.Size = New System.Drawing.Size(110, 26)
        Me.btnFermer.TabIndex = 7
        Me.btnFermer.Text = "Fermer"
        '
        'frmRechercheActe
        '
        Me.AcceptButton = Me.btnRechercher
        Me.ClientSize = New System.Drawing.Size(642, 376)
        Me.Controls.Add(Me.lblNom)
        Me.Controls.Add(Me.txtRNom)
        Me.Controls.Add(Me.lblPrenom)
        Me.Controls.Add(Me.txtRPrenom)
        Me.Controls.Add(Me.optFichierEnCours)
        Me.Controls.Add(Me.optAutreFichier)
        Me.Controls.Add(Me.btnRechercher)
        Me.Controls.Add(Me.lstResultats)
        Me.Controls.Add(Me.lblNbTrouves)
        Me.Controls.Add(Me.btnAfficher)
        Me.Controls.Add(Me.btnFermer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmRechercheActe"
        Me.Text = "Recherche d'actes"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
