<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecensement
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ErrorProviderRe As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnReInsererFiche As System.Windows.Forms.Button
    Friend WithEvents btnReNouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnReSupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnReValiderFiche As System.Windows.Forms.Button
    Friend WithEvents chkReSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents lblReNbFiche As System.Windows.Forms.Label
    Friend WithEvents lblReCommune As System.Windows.Forms.Label
    Friend WithEvents lblReNomFichier As System.Windows.Forms.Label
    Friend WithEvents lstReNumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtReAnnee As System.Windows.Forms.TextBox
    Friend WithEvents txtReCheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents txtReHameau As System.Windows.Forms.TextBox
    Friend WithEvents txtReNomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtReNoteLui As System.Windows.Forms.TextBox
    Friend WithEvents txtReNumeroMaison As System.Windows.Forms.TextBox
    Friend WithEvents txtReNumeroMenage As System.Windows.Forms.TextBox
    Friend WithEvents txtRePrenomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtReRefPhoto As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProviderRe = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnReInsererFiche = New System.Windows.Forms.Button()
        Me.btnReNouvelleFiche = New System.Windows.Forms.Button()
        Me.btnReSupprimerFiche = New System.Windows.Forms.Button()
        Me.btnReValiderFiche = New System.Windows.Forms.Button()
        Me.chkReSouvenir = New System.Windows.Forms.CheckBox()
        Me.lblReNbFiche = New System.Windows.Forms.Label()
        Me.lblReCommune = New System.Windows.Forms.Label()
        Me.lblReNomFichier = New System.Windows.Forms.Label()
        Me.lstReNumeroFiche = New System.Windows.Forms.NumericUpDown()
        Me.txtReAnnee = New System.Windows.Forms.TextBox()
        Me.txtReCheminPhoto = New System.Windows.Forms.TextBox()
        Me.txtReHameau = New System.Windows.Forms.TextBox()
        Me.txtReNomLui = New System.Windows.Forms.TextBox()
        Me.txtReNoteLui = New System.Windows.Forms.TextBox()
        Me.txtReNumeroMaison = New System.Windows.Forms.TextBox()
        Me.txtReNumeroMenage = New System.Windows.Forms.TextBox()
        Me.txtRePrenomLui = New System.Windows.Forms.TextBox()
        Me.txtReRefPhoto = New System.Windows.Forms.TextBox()
        Me.btnReInsererFiche.Location = New System.Drawing.Point(12, 12)
        Me.btnReInsererFiche.Name = "btnReInsererFiche"
        Me.btnReInsererFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnReInsererFiche.Text = "btnReInsererFiche"
        Me.Controls.Add(Me.btnReInsererFiche)
        Me.btnReNouvelleFiche.Location = New System.Drawing.Point(12, 40)
        Me.btnReNouvelleFiche.Name = "btnReNouvelleFiche"
        Me.btnReNouvelleFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnReNouvelleFiche.Text = "btnReNouvelleFiche"
        Me.Controls.Add(Me.btnReNouvelleFiche)
        Me.btnReSupprimerFiche.Location = New System.Drawing.Point(12, 68)
        Me.btnReSupprimerFiche.Name = "btnReSupprimerFiche"
        Me.btnReSupprimerFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnReSupprimerFiche.Text = "btnReSupprimerFiche"
        Me.Controls.Add(Me.btnReSupprimerFiche)
        Me.btnReValiderFiche.Location = New System.Drawing.Point(12, 96)
        Me.btnReValiderFiche.Name = "btnReValiderFiche"
        Me.btnReValiderFiche.Size = New System.Drawing.Size(180, 22)
        Me.btnReValiderFiche.Text = "btnReValiderFiche"
        Me.Controls.Add(Me.btnReValiderFiche)
        Me.chkReSouvenir.Location = New System.Drawing.Point(12, 124)
        Me.chkReSouvenir.Name = "chkReSouvenir"
        Me.chkReSouvenir.Size = New System.Drawing.Size(180, 22)
        Me.chkReSouvenir.Text = "chkReSouvenir"
        Me.Controls.Add(Me.chkReSouvenir)
        Me.lblReNbFiche.Location = New System.Drawing.Point(12, 152)
        Me.lblReNbFiche.Name = "lblReNbFiche"
        Me.lblReNbFiche.Size = New System.Drawing.Size(180, 22)
        Me.lblReNbFiche.Text = "lblReNbFiche"
        Me.Controls.Add(Me.lblReNbFiche)
        Me.lstReNumeroFiche.Location = New System.Drawing.Point(12, 180)
        Me.lstReNumeroFiche.Name = "lstReNumeroFiche"
        Me.lstReNumeroFiche.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.lstReNumeroFiche)
        Me.txtReAnnee.Location = New System.Drawing.Point(12, 208)
        Me.txtReAnnee.Name = "txtReAnnee"
        Me.txtReAnnee.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtReAnnee)
        Me.txtReCheminPhoto.Location = New System.Drawing.Point(12, 236)
        Me.txtReCheminPhoto.Name = "txtReCheminPhoto"
        Me.txtReCheminPhoto.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtReCheminPhoto)
        Me.txtReHameau.Location = New System.Drawing.Point(12, 264)
        Me.txtReHameau.Name = "txtReHameau"
        Me.txtReHameau.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtReHameau)
        Me.txtReNomLui.Location = New System.Drawing.Point(12, 292)
        Me.txtReNomLui.Name = "txtReNomLui"
        Me.txtReNomLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtReNomLui)
        Me.txtReNoteLui.Location = New System.Drawing.Point(12, 320)
        Me.txtReNoteLui.Name = "txtReNoteLui"
        Me.txtReNoteLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtReNoteLui)
        Me.txtReNumeroMaison.Location = New System.Drawing.Point(12, 348)
        Me.txtReNumeroMaison.Name = "txtReNumeroMaison"
        Me.txtReNumeroMaison.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtReNumeroMaison)
        Me.txtReNumeroMenage.Location = New System.Drawing.Point(12, 376)
        Me.txtReNumeroMenage.Name = "txtReNumeroMenage"
        Me.txtReNumeroMenage.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtReNumeroMenage)
        Me.txtRePrenomLui.Location = New System.Drawing.Point(12, 404)
        Me.txtRePrenomLui.Name = "txtRePrenomLui"
        Me.txtRePrenomLui.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtRePrenomLui)
        Me.txtReRefPhoto.Location = New System.Drawing.Point(12, 432)
        Me.txtReRefPhoto.Name = "txtReRefPhoto"
        Me.txtReRefPhoto.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtReRefPhoto)
        Me.ClientSize = New System.Drawing.Size(214, 472)
        Me.Name = "frmRecensement"
        Me.Text = "frmRecensement"
    End Sub
End Class
