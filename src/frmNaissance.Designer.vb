<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNaissance
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ErrorProviderN As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnNFrereSoeur As System.Windows.Forms.Button
    Friend WithEvents btnNInsererFiche As System.Windows.Forms.Button
    Friend WithEvents btnNNouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnNSupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnNValiderFiche As System.Windows.Forms.Button
    Friend WithEvents chkSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents lblNCommune As System.Windows.Forms.Label
    Friend WithEvents lblNNbFiche As System.Windows.Forms.Label
    Friend WithEvents lblNNomFichier As System.Windows.Forms.Label
    Friend WithEvents lstNNumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtNAnnee As System.Windows.Forms.TextBox
    Friend WithEvents txtNCheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents txtNDateReelle As System.Windows.Forms.TextBox
    Friend WithEvents txtNEvaluationDate As System.Windows.Forms.TextBox
    Friend WithEvents txtNJour As System.Windows.Forms.TextBox
    Friend WithEvents txtNLieu As System.Windows.Forms.TextBox
    Friend WithEvents txtNMois As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomPereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNoteGene As System.Windows.Forms.TextBox
    Friend WithEvents txtNNoteMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNNotePereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNNoteT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNoteT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNoteT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNoteT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtNPrenomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNPrenomMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNPrenomPereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNPrenomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNPrenomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNPrenomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNPrenomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtNRefActe As System.Windows.Forms.TextBox
    Friend WithEvents txtNRefPhoto As System.Windows.Forms.TextBox
    Friend WithEvents txtNSexe As System.Windows.Forms.TextBox
    Friend WithEvents txtNTypeActe As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProviderN = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnNFrereSoeur = New System.Windows.Forms.Button()
        Me.btnNInsererFiche = New System.Windows.Forms.Button()
        Me.btnNNouvelleFiche = New System.Windows.Forms.Button()
        Me.btnNSupprimerFiche = New System.Windows.Forms.Button()
        Me.btnNValiderFiche = New System.Windows.Forms.Button()
        Me.chkSouvenir = New System.Windows.Forms.CheckBox()
        Me.lblNCommune = New System.Windows.Forms.Label()
        Me.lblNNbFiche = New System.Windows.Forms.Label()
        Me.lblNNomFichier = New System.Windows.Forms.Label()
        Me.lstNNumeroFiche = New System.Windows.Forms.NumericUpDown()
        Me.txtNAnnee = New System.Windows.Forms.TextBox()
        Me.txtNCheminPhoto = New System.Windows.Forms.TextBox()
        Me.txtNDateReelle = New System.Windows.Forms.TextBox()
        Me.txtNEvaluationDate = New System.Windows.Forms.TextBox()
        Me.txtNJour = New System.Windows.Forms.TextBox()
        Me.txtNLieu = New System.Windows.Forms.TextBox()
        Me.txtNMois = New System.Windows.Forms.TextBox()
        Me.txtNNomLui = New System.Windows.Forms.TextBox()
        Me.txtNNomMereLui = New System.Windows.Forms.TextBox()
        Me.txtNNomPereLui = New System.Windows.Forms.TextBox()
        Me.txtNNomT1 = New System.Windows.Forms.TextBox()
        Me.txtNNomT2 = New System.Windows.Forms.TextBox()
        Me.txtNNomT3 = New System.Windows.Forms.TextBox()
        Me.txtNNomT4 = New System.Windows.Forms.TextBox()
        Me.txtNNoteGene = New System.Windows.Forms.TextBox()
        Me.txtNNoteMereLui = New System.Windows.Forms.TextBox()
        Me.txtNNotePereLui = New System.Windows.Forms.TextBox()
        Me.txtNNoteT1 = New System.Windows.Forms.TextBox()
        Me.txtNNoteT2 = New System.Windows.Forms.TextBox()
        Me.txtNNoteT3 = New System.Windows.Forms.TextBox()
        Me.txtNNoteT4 = New System.Windows.Forms.TextBox()
        Me.txtNPrenomLui = New System.Windows.Forms.TextBox()
        Me.txtNPrenomMereLui = New System.Windows.Forms.TextBox()
        Me.txtNPrenomPereLui = New System.Windows.Forms.TextBox()
        Me.txtNPrenomT1 = New System.Windows.Forms.TextBox()
        Me.txtNPrenomT2 = New System.Windows.Forms.TextBox()
        Me.txtNPrenomT3 = New System.Windows.Forms.TextBox()
        Me.txtNPrenomT4 = New System.Windows.Forms.TextBox()
        Me.txtNRefActe = New System.Windows.Forms.TextBox()
        Me.txtNRefPhoto = New System.Windows.Forms.TextBox()
        Me.txtNSexe = New System.Windows.Forms.TextBox()
        Me.txtNTypeActe = New System.Windows.Forms.ComboBox()
        Me.btnNFrereSoeur.Location = New System.Drawing.Point(12, 12)
        Me.btnNFrereSoeur.Name = "btnNFrereSoeur"
        Me.btnNFrereSoeur.Size = New System.Drawing.Size(180, 22)
        Me.btnNFrereSoeur.Text = "btnNFrereSoeur"
        Me.Controls.Add(Me.btnNFrereSoeur)
        Me.btnNInsererFiche.Location = New System.Drawing.Point(12, 40)
        Me.btnNInsererFiche.Name = "btnNInsererFiche"
        Me.btnNInsererFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnNInsererFiche.Text = "btnNInsererFiche"
        Me.Controls.Add(Me.btnNInsererFiche)
        Me.btnNNouvelleFiche.Location = New System.Drawing.Point(12, 68)
        Me.btnNNouvelleFiche.Name = "btnNNouvelleFiche"
        Me.btnNNouvelleFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnNNouvelleFiche.Text = "btnNNouvelleFiche"
        Me.Controls.Add(Me.btnNNouvelleFiche)
        Me.btnNSupprimerFiche.Location = New System.Drawing.Point(12, 96)
        Me.btnNSupprimerFiche.Name = "btnNSupprimerFiche"
        Me.btnNSupprimerFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnNSupprimerFiche.Text = "btnNSupprimerFiche"
        Me.Controls.Add(Me.btnNSupprimerFiche)
        Me.btnNValiderFiche.Location = New System.Drawing.Point(12, 124)
        Me.btnNValiderFiche.Name = "btnNValiderFiche"
        Me.btnNValiderFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnNValiderFiche.Text = "btnNValiderFiche"
        Me.Controls.Add(Me.btnNValiderFiche)
        Me.chkSouvenir.Location = New System.Drawing.Point(12, 152)
        Me.chkSouvenir.Name = "chkSouvenir"
        Me.chkSouvenir.Size = New System.Drawing.Size(180, 22)
        Me.chkSouvenir.Text = "chkSouvenir"
        Me.Controls.Add(Me.chkSouvenir)
        Me.lblNCommune.Location = New System.Drawing.Point(12, 180)
        Me.lblNCommune.Name = "lblNCommune"
        Me.lblNCommune.Size = New System.Drawing.Size(180, 22)
        Me.lblNCommune.Text = "lblNCommune"
        Me.Controls.Add(Me.lblNCommune)
        Me.lblNNbFiche.Location = New System.Drawing.Point(12, 208)
        Me.lblNNbFiche.Name = "lblNNbFiche"
        Me.lblNNbFiche.Size = New System.Drawing.Size(180, 22)
        Me.lblNNbFiche.Text = "lblNNbFiche"
        Me.Controls.Add(Me.lblNNbFiche)
        Me.lblNNomFichier.Location = New System.Drawing.Point(12, 236)
        Me.lblNNomFichier.Name = "lblNNomFichier"
        Me.lblNNomFichier.Size = New System.Drawing.Size(180, 22)
        Me.lblNNomFichier.Text = "lblNNomFichier"
        Me.Controls.Add(Me.lblNNomFichier)
        Me.lstNNumeroFiche.Location = New System.Drawing.Point(12, 264)
        Me.lstNNumeroFiche.Name = "lstNNumeroFiche"
        Me.lstNNumeroFiche.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.lstNNumeroFiche)
        Me.txtNAnnee.Location = New System.Drawing.Point(12, 292)
        Me.txtNAnnee.Name = "txtNAnnee"
        Me.txtNAnnee.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNAnnee)
        Me.txtNCheminPhoto.Location = New System.Drawing.Point(12, 320)
        Me.txtNCheminPhoto.Name = "txtNCheminPhoto"
        Me.txtNCheminPhoto.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNCheminPhoto)
        Me.txtNDateReelle.Location = New System.Drawing.Point(12, 348)
        Me.txtNDateReelle.Name = "txtNDateReelle"
        Me.txtNDateReelle.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNDateReelle)
        Me.txtNEvaluationDate.Location = New System.Drawing.Point(12, 376)
        Me.txtNEvaluationDate.Name = "txtNEvaluationDate"
        Me.txtNEvaluationDate.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNEvaluationDate)
        Me.txtNJour.Location = New System.Drawing.Point(12, 404)
        Me.txtNJour.Name = "txtNJour"
        Me.txtNJour.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNJour)
        Me.txtNLieu.Location = New System.Drawing.Point(12, 432)
        Me.txtNLieu.Name = "txtNLieu"
        Me.txtNLieu.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNLieu)
        Me.txtNMois.Location = New System.Drawing.Point(202, 12)
        Me.txtNMois.Name = "txtNMois"
        Me.txtNMois.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNMois)
        Me.txtNNomLui.Location = New System.Drawing.Point(202, 40)
        Me.txtNNomLui.Name = "txtNNomLui"
        Me.txtNNomLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNomLui)
        Me.txtNNomMereLui.Location = New System.Drawing.Point(202, 68)
        Me.txtNNomMereLui.Name = "txtNNomMereLui"
        Me.txtNNomMereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNomMereLui)
        Me.txtNNomPereLui.Location = New System.Drawing.Point(202, 96)
        Me.txtNNomPereLui.Name = "txtNNomPereLui"
        Me.txtNNomPereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNomPereLui)
        Me.txtNNomT1.Location = New System.Drawing.Point(202, 124)
        Me.txtNNomT1.Name = "txtNNomT1"
        Me.txtNNomT1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNomT1)
        Me.txtNNomT2.Location = New System.Drawing.Point(202, 152)
        Me.txtNNomT2.Name = "txtNNomT2"
        Me.txtNNomT2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNomT2)
        Me.txtNNomT3.Location = New System.Drawing.Point(202, 180)
        Me.txtNNomT3.Name = "txtNNomT3"
        Me.txtNNomT3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNomT3)
        Me.txtNNomT4.Location = New System.Drawing.Point(202, 208)
        Me.txtNNomT4.Name = "txtNNomT4"
        Me.txtNNomT4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNomT4)
        Me.txtNNoteGene.Location = New System.Drawing.Point(202, 236)
        Me.txtNNoteGene.Name = "txtNNoteGene"
        Me.txtNNoteGene.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNoteGene)
        Me.txtNNoteMereLui.Location = New System.Drawing.Point(202, 264)
        Me.txtNNoteMereLui.Name = "txtNNoteMereLui"
        Me.txtNNoteMereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNoteMereLui)
        Me.txtNNotePereLui.Location = New System.Drawing.Point(202, 292)
        Me.txtNNotePereLui.Name = "txtNNotePereLui"
        Me.txtNNotePereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNotePereLui)
        Me.txtNNoteT1.Location = New System.Drawing.Point(202, 320)
        Me.txtNNoteT1.Name = "txtNNoteT1"
        Me.txtNNoteT1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNoteT1)
        Me.txtNNoteT2.Location = New System.Drawing.Point(202, 348)
        Me.txtNNoteT2.Name = "txtNNoteT2"
        Me.txtNNoteT2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNoteT2)
        Me.txtNNoteT3.Location = New System.Drawing.Point(202, 376)
        Me.txtNNoteT3.Name = "txtNNoteT3"
        Me.txtNNoteT3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNoteT3)
        Me.txtNNoteT4.Location = New System.Drawing.Point(202, 404)
        Me.txtNNoteT4.Name = "txtNNoteT4"
        Me.txtNNoteT4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNNoteT4)
        Me.txtNPrenomLui.Location = New System.Drawing.Point(202, 432)
        Me.txtNPrenomLui.Name = "txtNPrenomLui"
        Me.txtNPrenomLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNPrenomLui)
        Me.txtNPrenomMereLui.Location = New System.Drawing.Point(392, 12)
        Me.txtNPrenomMereLui.Name = "txtNPrenomMereLui"
        Me.txtNPrenomMereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNPrenomMereLui)
        Me.txtNPrenomPereLui.Location = New System.Drawing.Point(392, 40)
        Me.txtNPrenomPereLui.Name = "txtNPrenomPereLui"
        Me.txtNPrenomPereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNPrenomPereLui)
        Me.txtNPrenomT1.Location = New System.Drawing.Point(392, 68)
        Me.txtNPrenomT1.Name = "txtNPrenomT1"
        Me.txtNPrenomT1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNPrenomT1)
        Me.txtNPrenomT2.Location = New System.Drawing.Point(392, 96)
        Me.txtNPrenomT2.Name = "txtNPrenomT2"
        Me.txtNPrenomT2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNPrenomT2)
        Me.txtNPrenomT3.Location = New System.Drawing.Point(392, 124)
        Me.txtNPrenomT3.Name = "txtNPrenomT3"
        Me.txtNPrenomT3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNPrenomT3)
        Me.txtNPrenomT4.Location = New System.Drawing.Point(392, 152)
        Me.txtNPrenomT4.Name = "txtNPrenomT4"
        Me.txtNPrenomT4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNPrenomT4)
        Me.txtNRefActe.Location = New System.Drawing.Point(392, 180)
        Me.txtNRefActe.Name = "txtNRefActe"
        Me.txtNRefActe.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNRefActe)
        Me.txtNRefPhoto.Location = New System.Drawing.Point(392, 208)
        Me.txtNRefPhoto.Name = "txtNRefPhoto"
        Me.txtNRefPhoto.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNRefPhoto)
        Me.txtNSexe.Location = New System.Drawing.Point(392, 236)
        Me.txtNSexe.Name = "txtNSexe"
        Me.txtNSexe.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNSexe)
        Me.txtNTypeActe.Location = New System.Drawing.Point(392, 264)
        Me.txtNTypeActe.Name = "txtNTypeActe"
        Me.txtNTypeActe.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNTypeActe)
        Me.ClientSize = New System.Drawing.Size(594, 472)
        Me.Name = "frmNaissance"
        Me.Text = "frmNaissance"
    End Sub
End Class
