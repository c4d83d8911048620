Partial Class frmMariage
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtMPrenomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMNomT2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19M As System.Windows.Forms.Label
    Friend WithEvents txtMNoteT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMPrenomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMNomT1 As System.Windows.Forms.TextBox
    Friend WithEvents Label24M As System.Windows.Forms.Label
    Friend WithEvents Label25M As System.Windows.Forms.Label
    Friend WithEvents Label26M As System.Windows.Forms.Label
    Friend WithEvents txtMNoteGene As System.Windows.Forms.TextBox
    Friend WithEvents Label29M As System.Windows.Forms.Label
    Friend WithEvents btnMValiderFiche As System.Windows.Forms.Button
    Friend WithEvents txtMLieuMariage As System.Windows.Forms.TextBox
    Friend WithEvents lblMLieuMariageM As System.Windows.Forms.Label
    Friend WithEvents lblMCommune As System.Windows.Forms.Label
    Friend WithEvents lblMNomFichier As System.Windows.Forms.Label
    Friend WithEvents Label32M As System.Windows.Forms.Label
    Friend WithEvents lstMNumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnMNouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnMSupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnMInsererFiche As System.Windows.Forms.Button
    Friend WithEvents btnMFrereSoeur As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21M As System.Windows.Forms.Label
    Friend WithEvents Label22M As System.Windows.Forms.Label
    Friend WithEvents Label33M As System.Windows.Forms.Label
    Friend WithEvents lblMNbFiche As System.Windows.Forms.Label
    Friend WithEvents ErrorProviderM As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1M As System.Windows.Forms.GroupBox
    Friend WithEvents Label11M As System.Windows.Forms.Label
    Friend WithEvents Label28M As System.Windows.Forms.Label
    Friend WithEvents txtMNoteConjointLui As System.Windows.Forms.TextBox
    Friend WithEvents Label23M As System.Windows.Forms.Label
    Friend WithEvents txtMPrenomConjointLui As System.Windows.Forms.TextBox
    Friend WithEvents Label27M As System.Windows.Forms.Label
    Friend WithEvents txtMNomConjointLui As System.Windows.Forms.TextBox
    Friend WithEvents Label10M As System.Windows.Forms.Label
    Friend WithEvents txtMNoteMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtMPrenomMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtMNomMereLui As System.Windows.Forms.TextBox
    Friend WithEvents Label9M As System.Windows.Forms.Label
    Friend WithEvents txtMNotePereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtMPrenomPereLui As System.Windows.Forms.TextBox

End Class
