Partial Class frmNotaire1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtN1NatureMinute As System.Windows.Forms.TextBox
    Friend WithEvents lblN1NbFiche As System.Windows.Forms.Label
    Friend WithEvents lstN1NumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32M As System.Windows.Forms.Label
    Friend WithEvents lblN1NomFichier As System.Windows.Forms.Label
    Friend WithEvents lblN1Commune As System.Windows.Forms.Label
    Friend WithEvents Label7M As System.Windows.Forms.Label
    Friend WithEvents Label6M As System.Windows.Forms.Label
    Friend WithEvents Label4M As System.Windows.Forms.Label
    Friend WithEvents txtN1Notaire As System.Windows.Forms.TextBox
    Friend WithEvents Label3M As System.Windows.Forms.Label
    Friend WithEvents txtN1Annee As System.Windows.Forms.TextBox
    Friend WithEvents txtN1Mois As System.Windows.Forms.TextBox
    Friend WithEvents txtN1Jour As System.Windows.Forms.TextBox
    Friend WithEvents Label2M As System.Windows.Forms.Label
    Friend WithEvents txtN1RefPhoto As System.Windows.Forms.TextBox
    Friend WithEvents txtN1RefActe As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1M As System.Windows.Forms.GroupBox
    Friend WithEvents Label28M As System.Windows.Forms.Label
    Friend WithEvents Label23M As System.Windows.Forms.Label
    Friend WithEvents Label27M As System.Windows.Forms.Label
    Friend WithEvents txtN1NoteLui As System.Windows.Forms.TextBox
    Friend WithEvents txtN1PrenomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NomLui As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2M As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21M As System.Windows.Forms.Label
    Friend WithEvents Label22M As System.Windows.Forms.Label
    Friend WithEvents txtN1NoteBene4 As System.Windows.Forms.TextBox
    Friend WithEvents Label33M As System.Windows.Forms.Label
    Friend WithEvents txtN1PrenomBene4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NomBene4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NoteBene3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1PrenomBene3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NomBene3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NoteBene2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1PrenomBene2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NomBene2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NoteBene1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1PrenomBene1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NomBene1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12M As System.Windows.Forms.Label
End Class
