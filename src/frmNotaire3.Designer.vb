<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotaire3
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ErrorProviderN3 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnN3InsererFiche As System.Windows.Forms.Button
    Friend WithEvents btnN3NouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnN3SupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnN3ValiderFiche As System.Windows.Forms.Button
    Friend WithEvents chkSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents lblN3Commune As System.Windows.Forms.Label
    Friend WithEvents lblN3NbFiche As System.Windows.Forms.Label
    Friend WithEvents lblN3NomFichier As System.Windows.Forms.Label
    Friend WithEvents lstN3NumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtN3Annee As System.Windows.Forms.TextBox
    Friend WithEvents txtN3CheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents txtN3Jour As System.Windows.Forms.TextBox
    Friend WithEvents txtN3Mois As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NatureMinute As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NomNotaire As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NomPersonne1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NomPersonne2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NomPersonne3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NomPersonne4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NoteGene As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NoteNotaire As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NotePersonne1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NotePersonne2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NotePersonne3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NotePersonne4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3PrenomNotaire As System.Windows.Forms.TextBox
    Friend WithEvents txtN3PrenomPersonne1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3PrenomPersonne2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3PrenomPersonne3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3PrenomPersonne4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3RefActe As System.Windows.Forms.TextBox
    Friend WithEvents txtN3RefPhoto As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProviderN3 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnN3InsererFiche = New System.Windows.Forms.Button()
        Me.btnN3NouvelleFiche = New System.Windows.Forms.Button()
        Me.btnN3SupprimerFiche = New System.Windows.Forms.Button()
        Me.btnN3ValiderFiche = New System.Windows.Forms.Button()
        Me.chkSouvenir = New System.Windows.Forms.CheckBox()
        Me.lblN3Commune = New System.Windows.Forms.Label()
        Me.lblN3NbFiche = New System.Windows.Forms.Label()
        Me.lblN3NomFichier = New System.Windows.Forms.Label()
        Me.lstN3NumeroFiche = New System.Windows.Forms.NumericUpDown()
        Me.txtN3Annee = New System.Windows.Forms.TextBox()
        Me.txtN3CheminPhoto = New System.Windows.Forms.TextBox()
        Me.txtN3Jour = New System.Windows.Forms.TextBox()
        Me.txtN3Mois = New System.Windows.Forms.TextBox()
        Me.txtN3NatureMinute = New System.Windows.Forms.TextBox()
        Me.txtN3NomNotaire = New System.Windows.Forms.TextBox()
        Me.txtN3NomPersonne1 = New System.Windows.Forms.TextBox()
        Me.txtN3NomPersonne2 = New System.Windows.Forms.TextBox()
        Me.txtN3NomPersonne3 = New System.Windows.Forms.TextBox()
        Me.txtN3NomPersonne4 = New System.Windows.Forms.TextBox()
        Me.txtN3NoteGene = New System.Windows.Forms.TextBox()
        Me.txtN3NoteNotaire = New System.Windows.Forms.TextBox()
        Me.txtN3NotePersonne1 = New System.Windows.Forms.TextBox()
        Me.txtN3NotePersonne2 = New System.Windows.Forms.TextBox()
        Me.txtN3NotePersonne3 = New System.Windows.Forms.TextBox()
        Me.txtN3NotePersonne4 = New System.Windows.Forms.TextBox()
        Me.txtN3PrenomNotaire = New System.Windows.Forms.TextBox()
        Me.txtN3PrenomPersonne1 = New System.Windows.Forms.TextBox()
        Me.txtN3PrenomPersonne2 = New System.Windows.Forms.TextBox()
        Me.txtN3PrenomPersonne3 = New System.Windows.Forms.TextBox()
        Me.txtN3PrenomPersonne4 = New System.Windows.Forms.TextBox()
        Me.txtN3RefActe = New System.Windows.Forms.TextBox()
        Me.txtN3RefPhoto = New System.Windows.Forms.TextBox()
        Me.btnN3InsererFiche.Location = New System.Drawing.Point(12, 12)
        Me.btnN3InsererFiche.Name = "btnN3InsererFiche"
        Me.btnN3InsererFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnN3InsererFiche.Text = "btnN3InsererFiche"
        Me.Controls.Add(Me.btnN3InsererFiche)
        Me.btnN3NouvelleFiche.Location = New System.Drawing.Point(12, 40)
        Me.btnN3NouvelleFiche.Name = "btnN3NouvelleFiche"
        Me.btnN3NouvelleFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnN3NouvelleFiche.Text = "btnN3NouvelleFiche"
        Me.Controls.Add(Me.btnN3NouvelleFiche)
        Me.btnN3SupprimerFiche.Location = New System.Drawing.Point(12, 68)
        Me.btnN3SupprimerFiche.Name = "btnN3SupprimerFiche"
        Me.btnN3SupprimerFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnN3SupprimerFiche.Text = "btnN3SupprimerFiche"
        Me.Controls.Add(Me.btnN3SupprimerFiche)
        Me.btnN3ValiderFiche.Location = New System.Drawing.Point(12, 96)
        Me.btnN3ValiderFiche.Name = "btnN3ValiderFiche"
        Me.btnN3ValiderFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnN3ValiderFiche.Text = "btnN3ValiderFiche"
        Me.Controls.Add(Me.btnN3ValiderFiche)
        Me.chkSouvenir.Location = New System.Drawing.Point(12, 124)
        Me.chkSouvenir.Name = "chkSouvenir"
        Me.chkSouvenir.Size = New System.Drawing.Size(180, 22)
        Me.chkSouvenir.Text = "chkSouvenir"
        Me.Controls.Add(Me.chkSouvenir)
        Me.lblN3Commune.Location = New System.Drawing.Point(12, 152)
        Me.lblN3Commune.Name = "lblN3Commune"
        Me.lblN3Commune.Size = New System.Drawing.Size(180, 22)
        Me.lblN3Commune.Text = "lblN3Commune"
        Me.Controls.Add(Me.lblN3Commune)
        Me.lblN3NbFiche.Location = New System.Drawing.Point(12, 180)
        Me.lblN3NbFiche.Name = "lblN3NbFiche"
        Me.lblN3NbFiche.Size = New System.Drawing.Size(180, 22)
        Me.lblN3NbFiche.Text = "lblN3NbFiche"
        Me.Controls.Add(Me.lblN3NbFiche)
        Me.lblN3NomFichier.Location = New System.Drawing.Point(12, 208)
        Me.lblN3NomFichier.Name = "lblN3NomFichier"
        Me.lblN3NomFichier.Size = New System.Drawing.Size(180, 22)
        Me.lblN3NomFichier.Text = "lblN3NomFichier"
        Me.Controls.Add(Me.lblN3NomFichier)
        Me.lstN3NumeroFiche.Location = New System.Drawing.Point(12, 236)
        Me.lstN3NumeroFiche.Name = "lstN3NumeroFiche"
        Me.lstN3NumeroFiche.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.lstN3NumeroFiche)
        Me.txtN3Annee.Location = New System.Drawing.Point(12, 264)
        Me.txtN3Annee.Name = "txtN3Annee"
        Me.txtN3Annee.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3Annee)
        Me.txtN3CheminPhoto.Location = New System.Drawing.Point(12, 292)
        Me.txtN3CheminPhoto.Name = "txtN3CheminPhoto"
        Me.txtN3CheminPhoto.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3CheminPhoto)
        Me.txtN3Jour.Location = New System.Drawing.Point(12, 320)
        Me.txtN3Jour.Name = "txtN3Jour"
        Me.txtN3Jour.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3Jour)
        Me.txtN3Mois.Location = New System.Drawing.Point(12, 348)
        Me.txtN3Mois.Name = "txtN3Mois"
        Me.txtN3Mois.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3Mois)
        Me.txtN3NatureMinute.Location = New System.Drawing.Point(12, 376)
        Me.txtN3NatureMinute.Name = "txtN3NatureMinute"
        Me.txtN3NatureMinute.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NatureMinute)
        Me.txtN3NomNotaire.Location = New System.Drawing.Point(12, 404)
        Me.txtN3NomNotaire.Name = "txtN3NomNotaire"
        Me.txtN3NomNotaire.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NomNotaire)
        Me.txtN3NomPersonne1.Location = New System.Drawing.Point(12, 432)
        Me.txtN3NomPersonne1.Name = "txtN3NomPersonne1"
        Me.txtN3NomPersonne1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NomPersonne1)
        Me.txtN3NomPersonne2.Location = New System.Drawing.Point(202, 12)
        Me.txtN3NomPersonne2.Name = "txtN3NomPersonne2"
        Me.txtN3NomPersonne2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NomPersonne2)
        Me.txtN3NomPersonne3.Location = New System.Drawing.Point(202, 40)
        Me.txtN3NomPersonne3.Name = "txtN3NomPersonne3"
        Me.txtN3NomPersonne3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NomPersonne3)
        Me.txtN3NomPersonne4.Location = New System.Drawing.Point(202, 68)
        Me.txtN3NomPersonne4.Name = "txtN3NomPersonne4"
        Me.txtN3NomPersonne4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NomPersonne4)
        Me.txtN3NoteGene.Location = New System.Drawing.Point(202, 96)
        Me.txtN3NoteGene.Name = "txtN3NoteGene"
        Me.txtN3NoteGene.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NoteGene)
        Me.txtN3NoteNotaire.Location = New System.Drawing.Point(202, 124)
        Me.txtN3NoteNotaire.Name = "txtN3NoteNotaire"
        Me.txtN3NoteNotaire.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NoteNotaire)
        Me.txtN3NotePersonne1.Location = New System.Drawing.Point(202, 152)
        Me.txtN3NotePersonne1.Name = "txtN3NotePersonne1"
        Me.txtN3NotePersonne1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NotePersonne1)
        Me.txtN3NotePersonne2.Location = New System.Drawing.Point(202, 180)
        Me.txtN3NotePersonne2.Name = "txtN3NotePersonne2"
        Me.txtN3NotePersonne2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NotePersonne2)
        Me.txtN3NotePersonne3.Location = New System.Drawing.Point(202, 208)
        Me.txtN3NotePersonne3.Name = "txtN3NotePersonne3"
        Me.txtN3NotePersonne3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NotePersonne3)
        Me.txtN3NotePersonne4.Location = New System.Drawing.Point(202, 236)
        Me.txtN3NotePersonne4.Name = "txtN3NotePersonne4"
        Me.txtN3NotePersonne4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3NotePersonne4)
        Me.txtN3PrenomNotaire.Location = New System.Drawing.Point(202, 264)
        Me.txtN3PrenomNotaire.Name = "txtN3PrenomNotaire"
        Me.txtN3PrenomNotaire.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3PrenomNotaire)
        Me.txtN3PrenomPersonne1.Location = New System.Drawing.Point(202, 292)
        Me.txtN3PrenomPersonne1.Name = "txtN3PrenomPersonne1"
        Me.txtN3PrenomPersonne1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3PrenomPersonne1)
        Me.txtN3PrenomPersonne2.Location = New System.Drawing.Point(202, 320)
        Me.txtN3PrenomPersonne2.Name = "txtN3PrenomPersonne2"
        Me.txtN3PrenomPersonne2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3PrenomPersonne2)
        Me.txtN3PrenomPersonne3.Location = New System.Drawing.Point(202, 348)
        Me.txtN3PrenomPersonne3.Name = "txtN3PrenomPersonne3"
        Me.txtN3PrenomPersonne3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3PrenomPersonne3)
        Me.txtN3PrenomPersonne4.Location = New System.Drawing.Point(202, 376)
        Me.txtN3PrenomPersonne4.Name = "txtN3PrenomPersonne4"
        Me.txtN3PrenomPersonne4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3PrenomPersonne4)
        Me.txtN3RefActe.Location = New System.Drawing.Point(202, 404)
        Me.txtN3RefActe.Name = "txtN3RefActe"
        Me.txtN3RefActe.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3RefActe)
        Me.txtN3RefPhoto.Location = New System.Drawing.Point(202, 432)
        Me.txtN3RefPhoto.Name = "txtN3RefPhoto"
        Me.txtN3RefPhoto.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN3RefPhoto)
        Me.ClientSize = New System.Drawing.Size(404, 472)
        Me.Name = "frmNotaire3"
        Me.Text = "frmNotaire3"
    End Sub
End Class
