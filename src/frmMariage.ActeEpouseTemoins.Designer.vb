Partial Class frmMariage
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label7M As System.Windows.Forms.Label
    Friend WithEvents txtMRefPhoto As System.Windows.Forms.TextBox
    Friend WithEvents Label6M As System.Windows.Forms.Label
    Friend WithEvents txtMRefActe As System.Windows.Forms.TextBox
    Friend WithEvents Label4M As System.Windows.Forms.Label
    Friend WithEvents txtMEvaluationDate As System.Windows.Forms.TextBox
    Friend WithEvents Label3M As System.Windows.Forms.Label
    Friend WithEvents txtMAnnee As System.Windows.Forms.TextBox
    Friend WithEvents txtMMois As System.Windows.Forms.TextBox
    Friend WithEvents txtMJour As System.Windows.Forms.TextBox
    Friend WithEvents Label2M As System.Windows.Forms.Label
    Friend WithEvents GroupBox2M As System.Windows.Forms.GroupBox
    Friend WithEvents Label12M As System.Windows.Forms.Label
    Friend WithEvents txtMNoteConjointElle As System.Windows.Forms.TextBox
    Friend WithEvents txtMPrenomConjointElle As System.Windows.Forms.TextBox
    Friend WithEvents txtMNomConjointElle As System.Windows.Forms.TextBox
    Friend WithEvents Label13M As System.Windows.Forms.Label
    Friend WithEvents txtMNoteMereElle As System.Windows.Forms.TextBox
    Friend WithEvents txtMPrenomMereElle As System.Windows.Forms.TextBox
    Friend WithEvents txtMNomMereElle As System.Windows.Forms.TextBox
    Friend WithEvents Label14M As System.Windows.Forms.Label
    Friend WithEvents txtMNotePereElle As System.Windows.Forms.TextBox
    Friend WithEvents txtMPrenomPereElle As System.Windows.Forms.TextBox
    Friend WithEvents txtMNomPereElle As System.Windows.Forms.TextBox
    Friend WithEvents Label15M As System.Windows.Forms.Label
    Friend WithEvents txtMNoteElle As System.Windows.Forms.TextBox
    Friend WithEvents txtMPrenomElle As System.Windows.Forms.TextBox
    Friend WithEvents txtMNomElle As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3M As System.Windows.Forms.GroupBox
    Friend WithEvents Label16M As System.Windows.Forms.Label
    Friend WithEvents txtMNoteT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMPrenomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMNomT4 As System.Windows.Forms.TextBox
    Friend WithEvents Label17M As System.Windows.Forms.Label
    Friend WithEvents txtMNoteT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMPrenomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMNomT3 As System.Windows.Forms.TextBox
    Friend WithEvents Label18M As System.Windows.Forms.Label
    Friend WithEvents txtMNoteT2 As System.Windows.Forms.TextBox
End Class
