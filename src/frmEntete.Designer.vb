<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntete
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnNomFichier As System.Windows.Forms.Button
    Friend WithEvents btnValider As System.Windows.Forms.Button
    Friend WithEvents cmbCommune As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDepartement As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTypeDocument As System.Windows.Forms.ComboBox
    Friend WithEvents txtCommune As System.Windows.Forms.TextBox
    Friend WithEvents txtEAuteurDechiff As System.Windows.Forms.TextBox
    Friend WithEvents txtEAuteurNumerisation As System.Windows.Forms.TextBox
    Friend WithEvents txtEAuteurSaisie As System.Windows.Forms.TextBox
    Friend WithEvents txtECoteDocument As System.Windows.Forms.TextBox
    Friend WithEvents txtEInsee As System.Windows.Forms.TextBox
    Friend WithEvents txtEMailNumerisation As System.Windows.Forms.TextBox
    Friend WithEvents txtEMailSaisie As System.Windows.Forms.TextBox
    Friend WithEvents txtENoteGenerale As System.Windows.Forms.TextBox
    Friend WithEvents txtEPenseBete As System.Windows.Forms.TextBox
    Friend WithEvents lblEntete1 As System.Windows.Forms.Label
    Friend WithEvents lblEntete2 As System.Windows.Forms.Label
    Friend WithEvents lblEntete3 As System.Windows.Forms.Label
    Friend WithEvents lblEntete4 As System.Windows.Forms.Label
    Friend WithEvents lblEntete5 As System.Windows.Forms.Label
    Friend WithEvents lblEntete6 As System.Windows.Forms.Label
    Friend WithEvents lblEntete7 As System.Windows.Forms.Label
    Friend WithEvents lblEntete8 As System.Windows.Forms.Label
    Friend WithEvents lblEntete9 As System.Windows.Forms.Label
    Friend WithEvents lblEntete10 As System.Windows.Forms.Label
    Friend WithEvents lblEntete11 As System.Windows.Forms.Label
    Friend WithEvents lblEntete12 As System.Windows.Forms.Label
    Friend WithEvents lblEntete13 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnAnnuler = New System.Windows.Forms.Button()
        Me.btnNomFichier = New System.Windows.Forms.Button()
        Me.btnValider = New System.Windows.Forms.Button()
        Me.cmbCommune = New System.Windows.Forms.ComboBox()
        Me.cmbDepartement = New System.Windows.Forms.ComboBox()
        Me.cmbTypeDocument = New System.Windows.Forms.ComboBox()
        Me.txtCommune = New System.Windows.Forms.TextBox()
        Me.txtEAuteurDechiff = New System.Windows.Forms.TextBox()
        Me.txtEAuteurNumerisation = New System.Windows.Forms.TextBox()
        Me.txtEAuteurSaisie = New System.Windows.Forms.TextBox()
        Me.txtECoteDocument = New System.Windows.Forms.TextBox()
        Me.txtEInsee = New System.Windows.Forms.TextBox()
        Me.txtEMailNumerisation = New System.Windows.Forms.TextBox()
        Me.txtEMailSaisie = New System.Windows.Forms.TextBox()
        Me.txtENoteGenerale = New System.Windows.Forms.TextBox()
        Me.txtEPenseBete = New System.Windows.Forms.TextBox()
        Me.lblEntete1 = New System.Windows.Forms.Label()
        Me.lblEntete2 = New System.Windows.Forms.Label()
        Me.lblEntete3 = New System.Windows.Forms.Label()
        Me.lblEntete4 = New System.Windows.Forms.Label()
        Me.lblEntete5 = New System.Windows.Forms.Label()
        Me.lblEntete6 = New System.Windows.Forms.Label()
        Me.lblEntete7 = New System.Windows.Forms.Label()
        Me.lblEntete8 = New System.Windows.Forms.Label()
        Me.lblEntete9 = New System.Windows.Forms.Label()
        Me.lblEntete10 = New System.Windows.Forms.Label()
        Me.lblEntete11 = New System.Windows.Forms.Label()
        Me.lblEntete12 = New System.Windows.Forms.Label()
        Me.lblEntete13 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.lblEntete1.Location = New System.Drawing.Point(12, 15)
        Me.lblEntete1.Name = "lblEntete1"
        Me.lblEntete1.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete1.Text = "Département :"
        Me.Controls.Add(Me.lblEntete1)
        Me.cmbDepartement.Location = New System.Drawing.Point(240, 12)
        Me.cmbDepartement.Name = "cmbDepartement"
        Me.cmbDepartement.Size = New System.Drawing.Size(330, 22)
        Me.cmbDepartement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDepartement.MaxDropDownItems = 20
        Me.cmbDepartement.TabIndex = 0
        Me.Controls.Add(Me.cmbDepartement)
        Me.lblEntete2.Location = New System.Drawing.Point(12, 45)
        Me.lblEntete2.Name = "lblEntete2"
        Me.lblEntete2.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete2.Text = "Paroisse / commune :"
        Me.Controls.Add(Me.lblEntete2)
        Me.cmbCommune.Location = New System.Drawing.Point(240, 42)
        Me.cmbCommune.Name = "cmbCommune"
        Me.cmbCommune.Size = New System.Drawing.Size(330, 22)
        Me.cmbCommune.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCommune.MaxDropDownItems = 20
        Me.cmbCommune.TabIndex = 1
        Me.Controls.Add(Me.cmbCommune)
        Me.txtCommune.Location = New System.Drawing.Point(240, 42)
        Me.txtCommune.Name = "txtCommune"
        Me.txtCommune.Size = New System.Drawing.Size(330, 22)
        Me.txtCommune.TabIndex = 2
        Me.Controls.Add(Me.txtCommune)
        Me.lblEntete3.Location = New System.Drawing.Point(12, 75)
        Me.lblEntete3.Name = "lblEntete3"
        Me.lblEntete3.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete3.Text = "N° Insee :"
        Me.Controls.Add(Me.lblEntete3)
        Me.txtEInsee.Location = New System.Drawing.Point(240, 72)
        Me.txtEInsee.Name = "txtEInsee"
        Me.txtEInsee.Size = New System.Drawing.Size(120, 22)
        Me.txtEInsee.TabIndex = 3
        Me.Controls.Add(Me.txtEInsee)
        Me.lblEntete4.Location = New System.Drawing.Point(12, 105)
        Me.lblEntete4.Name = "lblEntete4"
        Me.lblEntete4.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete4.Text = "Type de document :"
        Me.Controls.Add(Me.lblEntete4)
        Me.cmbTypeDocument.Location = New System.Drawing.Point(240, 102)
        Me.cmbTypeDocument.Name = "cmbTypeDocument"
        Me.cmbTypeDocument.Size = New System.Drawing.Size(330, 22)
        Me.cmbTypeDocument.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypeDocument.MaxDropDownItems = 20
        Me.cmbTypeDocument.Items.AddRange(New Object() {"Autre document", "p : registre paroissial", "e : registre d'état civil", "c : contrôle des actes", "n : minutes de notaire", "t : tables", "r : recensement", "a : archives diverses"})
        Me.cmbTypeDocument.TabIndex = 4
        Me.Controls.Add(Me.cmbTypeDocument)
        Me.lblEntete5.Location = New System.Drawing.Point(12, 135)
        Me.lblEntete5.Name = "lblEntete5"
        Me.lblEntete5.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete5.Text = "Cote du document :"
        Me.Controls.Add(Me.lblEntete5)
        Me.txtECoteDocument.Location = New System.Drawing.Point(240, 132)
        Me.txtECoteDocument.Name = "txtECoteDocument"
        Me.txtECoteDocument.Size = New System.Drawing.Size(330, 22)
        Me.txtECoteDocument.TabIndex = 5
        Me.Controls.Add(Me.txtECoteDocument)
        Me.lblEntete6.Location = New System.Drawing.Point(12, 165)
        Me.lblEntete6.Name = "lblEntete6"
        Me.lblEntete6.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete6.Text = "Auteur de la saisie :"
        Me.Controls.Add(Me.lblEntete6)
        Me.txtEAuteurSaisie.Location = New System.Drawing.Point(240, 162)
        Me.txtEAuteurSaisie.Name = "txtEAuteurSaisie"
        Me.txtEAuteurSaisie.Size = New System.Drawing.Size(330, 22)
        Me.txtEAuteurSaisie.TabIndex = 6
        Me.Controls.Add(Me.txtEAuteurSaisie)
        Me.lblEntete7.Location = New System.Drawing.Point(12, 195)
        Me.lblEntete7.Name = "lblEntete7"
        Me.lblEntete7.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete7.Text = "Courriel de l'auteur de la saisie :"
        Me.Controls.Add(Me.lblEntete7)
        Me.txtEMailSaisie.Location = New System.Drawing.Point(240, 192)
        Me.txtEMailSaisie.Name = "txtEMailSaisie"
        Me.txtEMailSaisie.Size = New System.Drawing.Size(330, 22)
        Me.txtEMailSaisie.TabIndex = 7
        Me.Controls.Add(Me.txtEMailSaisie)
        Me.lblEntete8.Location = New System.Drawing.Point(12, 225)
        Me.lblEntete8.Name = "lblEntete8"
        Me.lblEntete8.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete8.Text = "Auteur du déchiffrement :"
        Me.Controls.Add(Me.lblEntete8)
        Me.txtEAuteurDechiff.Location = New System.Drawing.Point(240, 222)
        Me.txtEAuteurDechiff.Name = "txtEAuteurDechiff"
        Me.txtEAuteurDechiff.Size = New System.Drawing.Size(330, 22)
        Me.txtEAuteurDechiff.TabIndex = 8
        Me.Controls.Add(Me.txtEAuteurDechiff)
        Me.lblEntete9.Location = New System.Drawing.Point(12, 255)
        Me.lblEntete9.Name = "lblEntete9"
        Me.lblEntete9.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete9.Text = "Auteur de la numérisation :"
        Me.Controls.Add(Me.lblEntete9)
        Me.txtEAuteurNumerisation.Location = New System.Drawing.Point(240, 252)
        Me.txtEAuteurNumerisation.Name = "txtEAuteurNumerisation"
        Me.txtEAuteurNumerisation.Size = New System.Drawing.Size(330, 22)
        Me.txtEAuteurNumerisation.TabIndex = 9
        Me.Controls.Add(Me.txtEAuteurNumerisation)
        Me.lblEntete10.Location = New System.Drawing.Point(12, 285)
        Me.lblEntete10.Name = "lblEntete10"
        Me.lblEntete10.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete10.Text = "Courriel de la numérisation :"
        Me.Controls.Add(Me.lblEntete10)
        Me.txtEMailNumerisation.Location = New System.Drawing.Point(240, 282)
        Me.txtEMailNumerisation.Name = "txtEMailNumerisation"
        Me.txtEMailNumerisation.Size = New System.Drawing.Size(330, 22)
        Me.txtEMailNumerisation.TabIndex = 10
        Me.Controls.Add(Me.txtEMailNumerisation)
        Me.lblEntete11.Location = New System.Drawing.Point(12, 315)
        Me.lblEntete11.Name = "lblEntete11"
        Me.lblEntete11.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete11.Text = "Nom du fichier (cliquer) :"
        Me.Controls.Add(Me.lblEntete11)
        Me.btnNomFichier.Location = New System.Drawing.Point(240, 312)
        Me.btnNomFichier.Name = "btnNomFichier"
        Me.btnNomFichier.Size = New System.Drawing.Size(330, 24)
        Me.btnNomFichier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNomFichier.TabIndex = 11
        Me.Controls.Add(Me.btnNomFichier)
        Me.lblEntete12.Location = New System.Drawing.Point(12, 347)
        Me.lblEntete12.Name = "lblEntete12"
        Me.lblEntete12.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete12.Text = "Pense-bête (notes techniques) :"
        Me.Controls.Add(Me.lblEntete12)
        Me.txtEPenseBete.Location = New System.Drawing.Point(240, 344)
        Me.txtEPenseBete.Name = "txtEPenseBete"
        Me.txtEPenseBete.Size = New System.Drawing.Size(330, 60)
        Me.txtEPenseBete.Multiline = True
        Me.txtEPenseBete.AcceptsReturn = True
        Me.txtEPenseBete.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEPenseBete.TabIndex = 12
        Me.Controls.Add(Me.txtEPenseBete)
        Me.lblEntete13.Location = New System.Drawing.Point(12, 415)
        Me.lblEntete13.Name = "lblEntete13"
        Me.lblEntete13.Size = New System.Drawing.Size(220, 20)
        Me.lblEntete13.Text = "Note générale du relevé :"
        Me.Controls.Add(Me.lblEntete13)
        Me.txtENoteGenerale.Location = New System.Drawing.Point(240, 412)
        Me.txtENoteGenerale.Name = "txtENoteGenerale"
        Me.txtENoteGenerale.Size = New System.Drawing.Size(330, 60)
        Me.txtENoteGenerale.Multiline = True
        Me.txtENoteGenerale.AcceptsReturn = True
        Me.txtENoteGenerale.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtENoteGenerale.TabIndex = 13
        Me.Controls.Add(Me.txtENoteGenerale)
        Me.btnValider.Location = New System.Drawing.Point(240, 486)
        Me.btnValider.Name = "btnValider"
        Me.btnValider.Size = New System.Drawing.Size(110, 26)
        Me.btnValider.Text = "Valider"
        Me.btnValider.TabIndex = 14
        Me.Controls.Add(Me.btnValider)
        Me.btnAnnuler.Location = New System.Drawing.Point(360, 486)
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.Size = New System.Drawing.Size(110, 26)
        Me.btnAnnuler.Text = "Annuler"
        Me.btnAnnuler.TabIndex = 15
        Me.Controls.Add(Me.btnAnnuler)
        Me.AcceptButton = Me.btnValider
        Me.ClientSize = New System.Drawing.Size(584, 526)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Name = "frmEntete"
        Me.Text = "Entête du fichier de dépouillement"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
