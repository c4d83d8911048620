<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnregistrement
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAccepte As System.Windows.Forms.Button
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnEnvoiCle As System.Windows.Forms.Button
    Friend WithEvents btnRefuse As System.Windows.Forms.Button
    Friend WithEvents btnValider As System.Windows.Forms.Button
    Friend WithEvents grpActivation As System.Windows.Forms.GroupBox
    Friend WithEvents grpAuthentification As System.Windows.Forms.GroupBox
    Friend WithEvents txtActivation As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthentification As System.Windows.Forms.TextBox
    Friend WithEvents txtContrat As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNodep As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnAccepte = New System.Windows.Forms.Button()
        Me.btnAnnuler = New System.Windows.Forms.Button()
        Me.btnEnvoiCle = New System.Windows.Forms.Button()
        Me.btnRefuse = New System.Windows.Forms.Button()
        Me.btnValider = New System.Windows.Forms.Button()
        Me.grpActivation = New System.Windows.Forms.GroupBox()
        Me.grpAuthentification = New System.Windows.Forms.GroupBox()
        Me.txtActivation = New System.Windows.Forms.TextBox()
        Me.txtAuthentification = New System.Windows.Forms.TextBox()
        Me.txtContrat = New System.Windows.Forms.TextBox()
        Me.txtEmail1 = New System.Windows.Forms.TextBox()
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.txtNodep = New System.Windows.Forms.TextBox()
        Me.btnAccepte.Location = New System.Drawing.Point(12, 12)
        Me.btnAccepte.Name = "btnAccepte"
        Me.btnAccepte.Size = New System.Drawing.Size(180, 22)
        Me.btnAccepte.Text = "btnAccepte"
        Me.Controls.Add(Me.btnAccepte)
        Me.btnAnnuler.Location = New System.Drawing.Point(12, 40)
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.Size = New System.Drawing.Size(180, 22)
        Me.btnAnnuler.Text = "btnAnnuler"
        Me.Controls.Add(Me.btnAnnuler)
        Me.btnEnvoiCle.Location = New System.Drawing.Point(12, 68)
        Me.btnEnvoiCle.Name = "btnEnvoiCle"
        Me.btnEnvoiCle.Size = New System.Drawing.Size(180, 22)
        Me.btnEnvoiCle.Text = "btnEnvoiCle"
        Me.Controls.Add(Me.btnEnvoiCle)
        Me.btnRefuse.Location = New System.Drawing.Point(12, 96)
        Me.btnRefuse.Name = "btnRefuse"
        Me.btnRefuse.Size = New System.Drawing.Size(180, 22)
        Me.btnRefuse.Text = "btnRefuse"
        Me.Controls.Add(Me.btnRefuse)
        Me.btnValider.Location = New System.Drawing.Point(12, 124)
        Me.btnValider.Name = "btnValider"
        Me.btnValider.Size = New System.Drawing.Size(180, 22)
        Me.btnValider.Text = "btnValider"
        Me.Controls.Add(Me.btnValider)
        Me.grpActivation.Location = New System.Drawing.Point(12, 152)
        Me.grpActivation.Name = "grpActivation"
        Me.grpActivation.Size = New System.Drawing.Size(180, 22)
        Me.grpActivation.Text = "grpActivation"
        Me.Controls.Add(Me.grpActivation)
        Me.grpAuthentification.Location = New System.Drawing.Point(12, 180)
        Me.grpAuthentification.Name = "grpAuthentification"
        Me.grpAuthentification.Size = New System.Drawing.Size(180, 22)
        Me.grpAuthentification.Text = "grpAuthentification"
        Me.Controls.Add(Me.grpAuthentification)
        Me.txtActivation.Location = New System.Drawing.Point(12, 208)
        Me.txtActivation.Name = "txtActivation"
        Me.txtActivation.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtActivation)
        Me.txtAuthentification.Location = New System.Drawing.Point(12, 236)
        Me.txtAuthentification.Name = "txtAuthentification"
        Me.txtAuthentification.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtAuthentification)
        Me.txtContrat.Location = New System.Drawing.Point(12, 264)
        Me.txtContrat.Name = "txtContrat"
        Me.txtContrat.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtContrat)
        Me.txtEmail1.Location = New System.Drawing.Point(12, 292)
        Me.txtEmail1.Name = "txtEmail1"
        Me.txtEmail1.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtEmail1)
        Me.txtEmail2.Location = New System.Drawing.Point(12, 320)
        Me.txtEmail2.Name = "txtEmail2"
        Me.txtEmail2.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtEmail2)
        Me.txtNodep.Location = New System.Drawing.Point(12, 348)
        Me.txtNodep.Name = "txtNodep"
        Me.txtNodep.Size = New System.Drawing.Size(180, 22)
        Me.Controls.Add(Me.txtNodep)
        Me.ClientSize = New System.Drawing.Size(214, 388)
        Me.Name = "frmEnregistrement"
        Me.Text = "frmEnregistrement"
    End Sub
End Class
