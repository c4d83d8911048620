<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotaire2
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ErrorProviderN2 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnN2InsererFiche As System.Windows.Forms.Button
    Friend WithEvents btnN2NouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnN2SupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnN2ValiderFiche As System.Windows.Forms.Button
    Friend WithEvents chkSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents lblN2Commune As System.Windows.Forms.Label
    Friend WithEvents lblN2NbFiche As System.Windows.Forms.Label
    Friend WithEvents lblN2NomFichier As System.Windows.Forms.Label
    Friend WithEvents lstN2NumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtN2Annee As System.Windows.Forms.TextBox
    Friend WithEvents txtN2CheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents txtN2Jour As System.Windows.Forms.TextBox
    Friend WithEvents txtN2Mois As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NatureMinute As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomAcheteur As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomVendeur As System.Windows.Forms.TextBox
    Friend WithEvents txtN2Notaire As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteAcheteur As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteGene As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteVendeur As System.Windows.Forms.TextBox
    Friend WithEvents txtN2PrenomAcheteur As System.Windows.Forms.TextBox
    Friend WithEvents txtN2PrenomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2PrenomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2PrenomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2PrenomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2PrenomVendeur As System.Windows.Forms.TextBox
    Friend WithEvents txtN2RefActe As System.Windows.Forms.TextBox
    Friend WithEvents txtN2RefPhoto As System.Windows.Forms.TextBox
    Friend WithEvents txtN2TypeActe As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProviderN2 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnN2InsererFiche = New System.Windows.Forms.Button()
        Me.btnN2NouvelleFiche = New System.Windows.Forms.Button()
        Me.btnN2SupprimerFiche = New System.Windows.Forms.Button()
        Me.btnN2ValiderFiche = New System.Windows.Forms.Button()
        Me.chkSouvenir = New System.Windows.Forms.CheckBox()
        Me.lblN2Commune = New System.Windows.Forms.Label()
        Me.lblN2NbFiche = New System.Windows.Forms.Label()
        Me.lblN2NomFichier = New System.Windows.Forms.Label()
        Me.lstN2NumeroFiche = New System.Windows.Forms.NumericUpDown()
        Me.txtN2Annee = New System.Windows.Forms.TextBox()
        Me.txtN2CheminPhoto = New System.Windows.Forms.TextBox()
        Me.txtN2Jour = New System.Windows.Forms.TextBox()
        Me.txtN2Mois = New System.Windows.Forms.TextBox()
        Me.txtN2NatureMinute = New System.Windows.Forms.TextBox()
        Me.txtN2NomAcheteur = New System.Windows.Forms.TextBox()
        Me.txtN2NomT1 = New System.Windows.Forms.TextBox()
        Me.txtN2NomT2 = New System.Windows.Forms.TextBox()
        Me.txtN2NomT3 = New System.Windows.Forms.TextBox()
        Me.txtN2NomT4 = New System.Windows.Forms.TextBox()
        Me.txtN2NomVendeur = New System.Windows.Forms.TextBox()
        Me.txtN2Notaire = New System.Windows.Forms.TextBox()
        Me.txtN2NoteAcheteur = New System.Windows.Forms.TextBox()
        Me.txtN2NoteGene = New System.Windows.Forms.TextBox()
        Me.txtN2NoteT1 = New System.Windows.Forms.TextBox()
        Me.txtN2NoteT2 = New System.Windows.Forms.TextBox()
        Me.txtN2NoteT3 = New System.Windows.Forms.TextBox()
        Me.txtN2NoteT4 = New System.Windows.Forms.TextBox()
        Me.txtN2NoteVendeur = New System.Windows.Forms.TextBox()
        Me.txtN2PrenomAcheteur = New System.Windows.Forms.TextBox()
        Me.txtN2PrenomT1 = New System.Windows.Forms.TextBox()
        Me.txtN2PrenomT2 = New System.Windows.Forms.TextBox()
        Me.txtN2PrenomT3 = New System.Windows.Forms.TextBox()
        Me.txtN2PrenomT4 = New System.Windows.Forms.TextBox()
        Me.txtN2PrenomVendeur = New System.Windows.Forms.TextBox()
        Me.txtN2RefActe = New System.Windows.Forms.TextBox()
        Me.txtN2RefPhoto = New System.Windows.Forms.TextBox()
        Me.txtN2TypeActe = New System.Windows.Forms.ComboBox()
        Me.btnN2InsererFiche.Location = New System.Drawing.Point(12, 12)
        Me.btnN2InsererFiche.Name = "btnN2InsererFiche"
        Me.btnN2InsererFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnN2InsererFiche.Text = "btnN2InsererFiche"
        Me.Controls.Add(Me.btnN2InsererFiche)
        Me.btnN2NouvelleFiche.Location = New System.Drawing.Point(12, 40)
        Me.btnN2NouvelleFiche.Name = "btnN2NouvelleFiche"
        Me.btnN2NouvelleFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnN2NouvelleFiche.Text = "btnN2NouvelleFiche"
        Me.Controls.Add(Me.btnN2NouvelleFiche)
        Me.btnN2SupprimerFiche.Location = New System.Drawing.Point(12, 68)
        Me.btnN2SupprimerFiche.Name = "btnN2SupprimerFiche"
        Me.btnN2SupprimerFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnN2SupprimerFiche.Text = "btnN2SupprimerFiche"
        Me.Controls.Add(Me.btnN2SupprimerFiche)
        Me.btnN2ValiderFiche.Location = New System.Drawing.Point(12, 96)
        Me.btnN2ValiderFiche.Name = "btnN2ValiderFiche"
        Me.btnN2ValiderFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnN2ValiderFiche.Text = "btnN2ValiderFiche"
        Me.Controls.Add(Me.btnN2ValiderFiche)
        Me.chkSouvenir.Location = New System.Drawing.Point(12, 124)
        Me.chkSouvenir.Name = "chkSouvenir"
        Me.chkSouvenir.Size = New System.Drawing.Size(180, 22)
        Me.chkSouvenir.Text = "chkSouvenir"
        Me.Controls.Add(Me.chkSouvenir)
        Me.lblN2Commune.Location = New System.Drawing.Point(12, 152)
        Me.lblN2Commune.Name = "lblN2Commune"
        Me.lblN2Commune.Size = New System.Drawing.Size(180, 22)
        Me.lblN2Commune.Text = "lblN2Commune"
        Me.Controls.Add(Me.lblN2Commune)
        Me.lblN2NbFiche.Location = New System.Drawing.Point(12, 180)
        Me.lblN2NbFiche.Name = "lblN2NbFiche"
        Me.lblN2NbFiche.Size = New System.Drawing.Size(180, 22)
        Me.lblN2NbFiche.Text = "lblN2NbFiche"
        Me.Controls.Add(Me.lblN2NbFiche)
        Me.lblN2NomFichier.Location = New System.Drawing.Point(12, 208)
        Me.lblN2NomFichier.Name = "lblN2NomFichier"
        Me.lblN2NomFichier.Size = New System.Drawing.Size(180, 22)
        Me.lblN2NomFichier.Text = "lblN2NomFichier"
        Me.Controls.Add(Me.lblN2NomFichier)
        Me.lstN2NumeroFiche.Location = New System.Drawing.Point(12, 236)
        Me.lstN2NumeroFiche.Name = "lstN2NumeroFiche"
        Me.lstN2NumeroFiche.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.lstN2NumeroFiche)
        Me.txtN2Annee.Location = New System.Drawing.Point(12, 264)
        Me.txtN2Annee.Name = "txtN2Annee"
        Me.txtN2Annee.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2Annee)
        Me.txtN2CheminPhoto.Location = New System.Drawing.Point(12, 292)
        Me.txtN2CheminPhoto.Name = "txtN2CheminPhoto"
        Me.txtN2CheminPhoto.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2CheminPhoto)
        Me.txtN2Jour.Location = New System.Drawing.Point(12, 320)
        Me.txtN2Jour.Name = "txtN2Jour"
        Me.txtN2Jour.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2Jour)
        Me.txtN2Mois.Location = New System.Drawing.Point(12, 348)
        Me.txtN2Mois.Name = "txtN2Mois"
        Me.txtN2Mois.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2Mois)
        Me.txtN2NatureMinute.Location = New System.Drawing.Point(12, 376)
        Me.txtN2NatureMinute.Name = "txtN2NatureMinute"
        Me.txtN2NatureMinute.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NatureMinute)
        Me.txtN2NomAcheteur.Location = New System.Drawing.Point(12, 404)
        Me.txtN2NomAcheteur.Name = "txtN2NomAcheteur"
        Me.txtN2NomAcheteur.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NomAcheteur)
        Me.txtN2NomT1.Location = New System.Drawing.Point(12, 432)
        Me.txtN2NomT1.Name = "txtN2NomT1"
        Me.txtN2NomT1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NomT1)
        Me.txtN2NomT2.Location = New System.Drawing.Point(202, 12)
        Me.txtN2NomT2.Name = "txtN2NomT2"
        Me.txtN2NomT2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NomT2)
        Me.txtN2NomT3.Location = New System.Drawing.Point(202, 40)
        Me.txtN2NomT3.Name = "txtN2NomT3"
        Me.txtN2NomT3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NomT3)
        Me.txtN2NomT4.Location = New System.Drawing.Point(202, 68)
        Me.txtN2NomT4.Name = "txtN2NomT4"
        Me.txtN2NomT4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NomT4)
        Me.txtN2NomVendeur.Location = New System.Drawing.Point(202, 96)
        Me.txtN2NomVendeur.Name = "txtN2NomVendeur"
        Me.txtN2NomVendeur.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NomVendeur)
        Me.txtN2Notaire.Location = New System.Drawing.Point(202, 124)
        Me.txtN2Notaire.Name = "txtN2Notaire"
        Me.txtN2Notaire.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2Notaire)
        Me.txtN2NoteAcheteur.Location = New System.Drawing.Point(202, 152)
        Me.txtN2NoteAcheteur.Name = "txtN2NoteAcheteur"
        Me.txtN2NoteAcheteur.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NoteAcheteur)
        Me.txtN2NoteGene.Location = New System.Drawing.Point(202, 180)
        Me.txtN2NoteGene.Name = "txtN2NoteGene"
        Me.txtN2NoteGene.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NoteGene)
        Me.txtN2NoteT1.Location = New System.Drawing.Point(202, 208)
        Me.txtN2NoteT1.Name = "txtN2NoteT1"
        Me.txtN2NoteT1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NoteT1)
        Me.txtN2NoteT2.Location = New System.Drawing.Point(202, 236)
        Me.txtN2NoteT2.Name = "txtN2NoteT2"
        Me.txtN2NoteT2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NoteT2)
        Me.txtN2NoteT3.Location = New System.Drawing.Point(202, 264)
        Me.txtN2NoteT3.Name = "txtN2NoteT3"
        Me.txtN2NoteT3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NoteT3)
        Me.txtN2NoteT4.Location = New System.Drawing.Point(202, 292)
        Me.txtN2NoteT4.Name = "txtN2NoteT4"
        Me.txtN2NoteT4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NoteT4)
        Me.txtN2NoteVendeur.Location = New System.Drawing.Point(202, 320)
        Me.txtN2NoteVendeur.Name = "txtN2NoteVendeur"
        Me.txtN2NoteVendeur.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2NoteVendeur)
        Me.txtN2PrenomAcheteur.Location = New System.Drawing.Point(202, 348)
        Me.txtN2PrenomAcheteur.Name = "txtN2PrenomAcheteur"
        Me.txtN2PrenomAcheteur.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2PrenomAcheteur)
        Me.txtN2PrenomT1.Location = New System.Drawing.Point(202, 376)
        Me.txtN2PrenomT1.Name = "txtN2PrenomT1"
        Me.txtN2PrenomT1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2PrenomT1)
        Me.txtN2PrenomT2.Location = New System.Drawing.Point(202, 404)
        Me.txtN2PrenomT2.Name = "txtN2PrenomT2"
        Me.txtN2PrenomT2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2PrenomT2)
        Me.txtN2PrenomT3.Location = New System.Drawing.Point(202, 432)
        Me.txtN2PrenomT3.Name = "txtN2PrenomT3"
        Me.txtN2PrenomT3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2PrenomT3)
        Me.txtN2PrenomT4.Location = New System.Drawing.Point(392, 12)
        Me.txtN2PrenomT4.Name = "txtN2PrenomT4"
        Me.txtN2PrenomT4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2PrenomT4)
        Me.txtN2PrenomVendeur.Location = New System.Drawing.Point(392, 40)
        Me.txtN2PrenomVendeur.Name = "txtN2PrenomVendeur"
        Me.txtN2PrenomVendeur.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2PrenomVendeur)
        Me.txtN2RefActe.Location = New System.Drawing.Point(392, 68)
        Me.txtN2RefActe.Name = "txtN2RefActe"
        Me.txtN2RefActe.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2RefActe)
        Me.txtN2RefPhoto.Location = New System.Drawing.Point(392, 96)
        Me.txtN2RefPhoto.Name = "txtN2RefPhoto"
        Me.txtN2RefPhoto.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2RefPhoto)
        Me.txtN2TypeActe.Location = New System.Drawing.Point(392, 124)
        Me.txtN2TypeActe.Name = "txtN2TypeActe"
        Me.txtN2TypeActe.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtN2TypeActe)
        Me.ClientSize = New System.Drawing.Size(594, 472)
        Me.Name = "frmNotaire2"
        Me.Text = "frmNotaire2"
    End Sub
End Class
