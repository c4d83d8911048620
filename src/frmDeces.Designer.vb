<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeces
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ErrorProviderD As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnDInsererFiche As System.Windows.Forms.Button
    Friend WithEvents btnDNouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnDSupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnDValiderFiche As System.Windows.Forms.Button
    Friend WithEvents chkSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents lblDCommune As System.Windows.Forms.Label
    Friend WithEvents lblDNbFiche As System.Windows.Forms.Label
    Friend WithEvents lblDNomFichier As System.Windows.Forms.Label
    Friend WithEvents lstDNumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtDAnnee As System.Windows.Forms.TextBox
    Friend WithEvents txtDCheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents txtDDateReelle As System.Windows.Forms.TextBox
    Friend WithEvents txtDEvaluationDate As System.Windows.Forms.TextBox
    Friend WithEvents txtDJour As System.Windows.Forms.TextBox
    Friend WithEvents txtDLieu As System.Windows.Forms.TextBox
    Friend WithEvents txtDMois As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomConjointLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomPereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteConjointLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteGene As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNotePereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDPrenomConjointLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDPrenomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDPrenomMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDPrenomPereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDPrenomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDPrenomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDPrenomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDPrenomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDRefActe As System.Windows.Forms.TextBox
    Friend WithEvents txtDRefPhoto As System.Windows.Forms.TextBox
    Friend WithEvents txtDSexe As System.Windows.Forms.TextBox
    Friend WithEvents txtDTypeActe As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProviderD = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDInsererFiche = New System.Windows.Forms.Button()
        Me.btnDNouvelleFiche = New System.Windows.Forms.Button()
        Me.btnDSupprimerFiche = New System.Windows.Forms.Button()
        Me.btnDValiderFiche = New System.Windows.Forms.Button()
        Me.chkSouvenir = New System.Windows.Forms.CheckBox()
        Me.lblDCommune = New System.Windows.Forms.Label()
        Me.lblDNbFiche = New System.Windows.Forms.Label()
        Me.lblDNomFichier = New System.Windows.Forms.Label()
        Me.lstDNumeroFiche = New System.Windows.Forms.NumericUpDown()
        Me.txtDAnnee = New System.Windows.Forms.TextBox()
        Me.txtDCheminPhoto = New System.Windows.Forms.TextBox()
        Me.txtDDateReelle = New System.Windows.Forms.TextBox()
        Me.txtDEvaluationDate = New System.Windows.Forms.TextBox()
        Me.txtDJour = New System.Windows.Forms.TextBox()
        Me.txtDLieu = New System.Windows.Forms.TextBox()
        Me.txtDMois = New System.Windows.Forms.TextBox()
        Me.txtDNomConjointLui = New System.Windows.Forms.TextBox()
        Me.txtDNomLui = New System.Windows.Forms.TextBox()
        Me.txtDNomMereLui = New System.Windows.Forms.TextBox()
        Me.txtDNomPereLui = New System.Windows.Forms.TextBox()
        Me.txtDNomT1 = New System.Windows.Forms.TextBox()
        Me.txtDNomT2 = New System.Windows.Forms.TextBox()
        Me.txtDNomT3 = New System.Windows.Forms.TextBox()
        Me.txtDNomT4 = New System.Windows.Forms.TextBox()
        Me.txtDNoteConjointLui = New System.Windows.Forms.TextBox()
        Me.txtDNoteGene = New System.Windows.Forms.TextBox()
        Me.txtDNoteLui = New System.Windows.Forms.TextBox()
        Me.txtDNoteMereLui = New System.Windows.Forms.TextBox()
        Me.txtDNotePereLui = New System.Windows.Forms.TextBox()
        Me.txtDNoteT1 = New System.Windows.Forms.TextBox()
        Me.txtDNoteT2 = New System.Windows.Forms.TextBox()
        Me.txtDNoteT3 = New System.Windows.Forms.TextBox()
        Me.txtDNoteT4 = New System.Windows.Forms.TextBox()
        Me.txtDPrenomConjointLui = New System.Windows.Forms.TextBox()
        Me.txtDPrenomLui = New System.Windows.Forms.TextBox()
        Me.txtDPrenomMereLui = New System.Windows.Forms.TextBox()
        Me.txtDPrenomPereLui = New System.Windows.Forms.TextBox()
        Me.txtDPrenomT1 = New System.Windows.Forms.TextBox()
        Me.txtDPrenomT2 = New System.Windows.Forms.TextBox()
        Me.txtDPrenomT3 = New System.Windows.Forms.TextBox()
        Me.txtDPrenomT4 = New System.Windows.Forms.TextBox()
        Me.txtDRefActe = New System.Windows.Forms.TextBox()
        Me.txtDRefPhoto = New System.Windows.Forms.TextBox()
        Me.txtDSexe = New System.Windows.Forms.TextBox()
        Me.txtDTypeActe = New System.Windows.Forms.ComboBox()
        Me.btnDInsererFiche.Location = New System.Drawing.Point(12, 12)
        Me.btnDInsererFiche.Name = "btnDInsererFiche"
        Me.btnDInsererFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnDInsererFiche.Text = "btnDInsererFiche"
        Me.Controls.Add(Me.btnDInsererFiche)
        Me.btnDNouvelleFiche.Location = New System.Drawing.Point(12, 40)
        Me.btnDNouvelleFiche.Name = "btnDNouvelleFiche"
        Me.btnDNouvelleFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnDNouvelleFiche.Text = "btnDNouvelleFiche"
        Me.Controls.Add(Me.btnDNouvelleFiche)
        Me.btnDSupprimerFiche.Location = New System.Drawing.Point(12, 68)
        Me.btnDSupprimerFiche.Name = "btnDSupprimerFiche"
        Me.btnDSupprimerFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnDSupprimerFiche.Text = "btnDSupprimerFiche"
        Me.Controls.Add(Me.btnDSupprimerFiche)
        Me.btnDValiderFiche.Location = New System.Drawing.Point(12, 96)
        Me.btnDValiderFiche.Name = "btnDValiderFiche"
        Me.btnDValiderFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnDValiderFiche.Text = "btnDValiderFiche"
        Me.Controls.Add(Me.btnDValiderFiche)
        Me.chkSouvenir.Location = New System.Drawing.Point(12, 124)
        Me.chkSouvenir.Name = "chkSouvenir"
        Me.chkSouvenir.Size = New System.Drawing.Size(180, 22)
        Me.chkSouvenir.Text = "chkSouvenir"
        Me.Controls.Add(Me.chkSouvenir)
        Me.lblDCommune.Location = New System.Drawing.Point(12, 152)
        Me.lblDCommune.Name = "lblDCommune"
        Me.lblDCommune.Size = New System.Drawing.Size(180, 22)
        Me.lblDCommune.Text = "lblDCommune"
        Me.Controls.Add(Me.lblDCommune)
        Me.lblDNbFiche.Location = New System.Drawing.Point(12, 180)
        Me.lblDNbFiche.Name = "lblDNbFiche"
        Me.lblDNbFiche.Size = New System.Drawing.Size(180, 22)
        Me.lblDNbFiche.Text = "lblDNbFiche"
        Me.Controls.Add(Me.lblDNbFiche)
        Me.lblDNomFichier.Location = New System.Drawing.Point(12, 208)
        Me.lblDNomFichier.Name = "lblDNomFichier"
        Me.lblDNomFichier.Size = New System.Drawing.Size(180, 22)
        Me.lblDNomFichier.Text = "lblDNomFichier"
        Me.Controls.Add(Me.lblDNomFichier)
        Me.lstDNumeroFiche.Location = New System.Drawing.Point(12, 236)
        Me.lstDNumeroFiche.Name = "lstDNumeroFiche"
        Me.lstDNumeroFiche.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.lstDNumeroFiche)
        Me.txtDAnnee.Location = New System.Drawing.Point(12, 264)
        Me.txtDAnnee.Name = "txtDAnnee"
        Me.txtDAnnee.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDAnnee)
        Me.txtDCheminPhoto.Location = New System.Drawing.Point(12, 292)
        Me.txtDCheminPhoto.Name = "txtDCheminPhoto"
        Me.txtDCheminPhoto.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDCheminPhoto)
        Me.txtDDateReelle.Location = New System.Drawing.Point(12, 320)
        Me.txtDDateReelle.Name = "txtDDateReelle"
        Me.txtDDateReelle.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDDateReelle)
        Me.txtDEvaluationDate.Location = New System.Drawing.Point(12, 348)
        Me.txtDEvaluationDate.Name = "txtDEvaluationDate"
        Me.txtDEvaluationDate.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDEvaluationDate)
        Me.txtDJour.Location = New System.Drawing.Point(12, 376)
        Me.txtDJour.Name = "txtDJour"
        Me.txtDJour.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDJour)
        Me.txtDLieu.Location = New System.Drawing.Point(12, 404)
        Me.txtDLieu.Name = "txtDLieu"
        Me.txtDLieu.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDLieu)
        Me.txtDMois.Location = New System.Drawing.Point(12, 432)
        Me.txtDMois.Name = "txtDMois"
        Me.txtDMois.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDMois)
        Me.txtDNomConjointLui.Location = New System.Drawing.Point(202, 12)
        Me.txtDNomConjointLui.Name = "txtDNomConjointLui"
        Me.txtDNomConjointLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNomConjointLui)
        Me.txtDNomLui.Location = New System.Drawing.Point(202, 40)
        Me.txtDNomLui.Name = "txtDNomLui"
        Me.txtDNomLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNomLui)
        Me.txtDNomMereLui.Location = New System.Drawing.Point(202, 68)
        Me.txtDNomMereLui.Name = "txtDNomMereLui"
        Me.txtDNomMereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNomMereLui)
        Me.txtDNomPereLui.Location = New System.Drawing.Point(202, 96)
        Me.txtDNomPereLui.Name = "txtDNomPereLui"
        Me.txtDNomPereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNomPereLui)
        Me.txtDNomT1.Location = New System.Drawing.Point(202, 124)
        Me.txtDNomT1.Name = "txtDNomT1"
        Me.txtDNomT1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNomT1)
        Me.txtDNomT2.Location = New System.Drawing.Point(202, 152)
        Me.txtDNomT2.Name = "txtDNomT2"
        Me.txtDNomT2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNomT2)
        Me.txtDNomT3.Location = New System.Drawing.Point(202, 180)
        Me.txtDNomT3.Name = "txtDNomT3"
        Me.txtDNomT3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNomT3)
        Me.txtDNomT4.Location = New System.Drawing.Point(202, 208)
        Me.txtDNomT4.Name = "txtDNomT4"
        Me.txtDNomT4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNomT4)
        Me.txtDNoteConjointLui.Location = New System.Drawing.Point(202, 236)
        Me.txtDNoteConjointLui.Name = "txtDNoteConjointLui"
        Me.txtDNoteConjointLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNoteConjointLui)
        Me.txtDNoteGene.Location = New System.Drawing.Point(202, 264)
        Me.txtDNoteGene.Name = "txtDNoteGene"
        Me.txtDNoteGene.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNoteGene)
        Me.txtDNoteLui.Location = New System.Drawing.Point(202, 292)
        Me.txtDNoteLui.Name = "txtDNoteLui"
        Me.txtDNoteLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNoteLui)
        Me.txtDNoteMereLui.Location = New System.Drawing.Point(202, 320)
        Me.txtDNoteMereLui.Name = "txtDNoteMereLui"
        Me.txtDNoteMereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNoteMereLui)
        Me.txtDNotePereLui.Location = New System.Drawing.Point(202, 348)
        Me.txtDNotePereLui.Name = "txtDNotePereLui"
        Me.txtDNotePereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNotePereLui)
        Me.txtDNoteT1.Location = New System.Drawing.Point(202, 376)
        Me.txtDNoteT1.Name = "txtDNoteT1"
        Me.txtDNoteT1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNoteT1)
        Me.txtDNoteT2.Location = New System.Drawing.Point(202, 404)
        Me.txtDNoteT2.Name = "txtDNoteT2"
        Me.txtDNoteT2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNoteT2)
        Me.txtDNoteT3.Location = New System.Drawing.Point(202, 432)
        Me.txtDNoteT3.Name = "txtDNoteT3"
        Me.txtDNoteT3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNoteT3)
        Me.txtDNoteT4.Location = New System.Drawing.Point(392, 12)
        Me.txtDNoteT4.Name = "txtDNoteT4"
        Me.txtDNoteT4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDNoteT4)
        Me.txtDPrenomConjointLui.Location = New System.Drawing.Point(392, 40)
        Me.txtDPrenomConjointLui.Name = "txtDPrenomConjointLui"
        Me.txtDPrenomConjointLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDPrenomConjointLui)
        Me.txtDPrenomLui.Location = New System.Drawing.Point(392, 68)
        Me.txtDPrenomLui.Name = "txtDPrenomLui"
        Me.txtDPrenomLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDPrenomLui)
        Me.txtDPrenomMereLui.Location = New System.Drawing.Point(392, 96)
        Me.txtDPrenomMereLui.Name = "txtDPrenomMereLui"
        Me.txtDPrenomMereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDPrenomMereLui)
        Me.txtDPrenomPereLui.Location = New System.Drawing.Point(392, 124)
        Me.txtDPrenomPereLui.Name = "txtDPrenomPereLui"
        Me.txtDPrenomPereLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDPrenomPereLui)
        Me.txtDPrenomT1.Location = New System.Drawing.Point(392, 152)
        Me.txtDPrenomT1.Name = "txtDPrenomT1"
        Me.txtDPrenomT1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDPrenomT1)
        Me.txtDPrenomT2.Location = New System.Drawing.Point(392, 180)
        Me.txtDPrenomT2.Name = "txtDPrenomT2"
        Me.txtDPrenomT2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDPrenomT2)
        Me.txtDPrenomT3.Location = New System.Drawing.Point(392, 208)
        Me.txtDPrenomT3.Name = "txtDPrenomT3"
        Me.txtDPrenomT3.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDPrenomT3)
        Me.txtDPrenomT4.Location = New System.Drawing.Point(392, 236)
        Me.txtDPrenomT4.Name = "txtDPrenomT4"
        Me.txtDPrenomT4.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDPrenomT4)
        Me.txtDRefActe.Location = New System.Drawing.Point(392, 264)
        Me.txtDRefActe.Name = "txtDRefActe"
        Me.txtDRefActe.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDRefActe)
        Me.txtDRefPhoto.Location = New System.Drawing.Point(392, 292)
        Me.txtDRefPhoto.Name = "txtDRefPhoto"
        Me.txtDRefPhoto.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDRefPhoto)
        Me.txtDSexe.Location = New System.Drawing.Point(392, 320)
        Me.txtDSexe.Name = "txtDSexe"
        Me.txtDSexe.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDSexe)
        Me.txtDTypeActe.Location = New System.Drawing.Point(392, 348)
        Me.txtDTypeActe.Name = "txtDTypeActe"
        Me.txtDTypeActe.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtDTypeActe)
        Me.ClientSize = New System.Drawing.Size(594, 472)
        Me.Name = "frmDeces"
        Me.Text = "frmDeces"
    End Sub
End Class
