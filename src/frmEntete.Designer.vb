<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntete
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnNomFichier As System.Windows.Forms.Button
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnAnnuler = New System.Windows.Forms.Button()
        Me.btnNomFichier = New System.Windows.Forms.Button()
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
        Me.btnAnnuler.Location = New System.Drawing.Point(12, 12)
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.Size = New System.Drawing.Size(180, 22)
        Me.btnAnnuler.Text = "btnAnnuler"
        Me.Controls.Add(Me.btnAnnuler)
        Me.btnNomFichier.Location = New System.Drawing.Point(12, 40)
        Me.btnNomFichier.Name = "btnNomFichier"
        Me.btnNomFichier.Size = New System.Drawing.Size(180, 22)
        Me.btnNomFichier.Text = "btnNomFichier"
        Me.Controls.Add(Me.btnNomFichier)
        Me.cmbCommune.Location = New System.Drawing.Point(12, 68)
        Me.cmbCommune.Name = "cmbCommune"
        Me.cmbCommune.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.cmbCommune)
        Me.cmbDepartement.Location = New System.Drawing.Point(12, 96)
        Me.cmbDepartement.Name = "cmbDepartement"
        Me.cmbDepartement.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.cmbDepartement)
        Me.cmbTypeDocument.Location = New System.Drawing.Point(12, 124)
        Me.cmbTypeDocument.Name = "cmbTypeDocument"
        Me.cmbTypeDocument.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.cmbTypeDocument)
        Me.txtCommune.Location = New System.Drawing.Point(12, 152)
        Me.txtCommune.Name = "txtCommune"
        Me.txtCommune.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtCommune)
        Me.txtEAuteurDechiff.Location = New System.Drawing.Point(12, 180)
        Me.txtEAuteurDechiff.Name = "txtEAuteurDechiff"
        Me.txtEAuteurDechiff.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtEAuteurDechiff)
        Me.txtEAuteurNumerisation.Location = New System.Drawing.Point(12, 208)
        Me.txtEAuteurNumerisation.Name = "txtEAuteurNumerisation"
        Me.txtEAuteurNumerisation.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtEAuteurNumerisation)
        Me.txtEAuteurSaisie.Location = New System.Drawing.Point(12, 236)
        Me.txtEAuteurSaisie.Name = "txtEAuteurSaisie"
        Me.txtEAuteurSaisie.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtEAuteurSaisie)
        Me.txtECoteDocument.Location = New System.Drawing.Point(12, 264)
        Me.txtECoteDocument.Name = "txtECoteDocument"
        Me.txtECoteDocument.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtECoteDocument)
        Me.txtEInsee.Location = New System.Drawing.Point(12, 292)
        Me.txtEInsee.Name = "txtEInsee"
        Me.txtEInsee.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtEInsee)
        Me.txtEMailNumerisation.Location = New System.Drawing.Point(12, 320)
        Me.txtEMailNumerisation.Name = "txtEMailNumerisation"
        Me.txtEMailNumerisation.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtEMailNumerisation)
        Me.txtEMailSaisie.Location = New System.Drawing.Point(12, 348)
        Me.txtEMailSaisie.Name = "txtEMailSaisie"
        Me.txtEMailSaisie.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtEMailSaisie)
        Me.txtENoteGenerale.Location = New System.Drawing.Point(12, 376)
        Me.txtENoteGenerale.Name = "txtENoteGenerale"
        Me.txtENoteGenerale.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtENoteGenerale)
        Me.txtEPenseBete.Location = New System.Drawing.Point(12, 404)
        Me.txtEPenseBete.Name = "txtEPenseBete"
        Me.txtEPenseBete.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtEPenseBete)
        Me.ClientSize = New System.Drawing.Size(214, 444)
        Me.Name = "frmEntete"
        Me.Text = "frmEntete"
    End Sub
End Class
