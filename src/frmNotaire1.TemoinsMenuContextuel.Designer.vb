Partial Class frmNotaire1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label13M As System.Windows.Forms.Label
    Friend WithEvents Label14M As System.Windows.Forms.Label
    Friend WithEvents Label15M As System.Windows.Forms.Label

    Friend WithEvents btnN1InsererFiche As System.Windows.Forms.Button
    Friend WithEvents btnN1SupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnN1NouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnN1ValiderFiche As System.Windows.Forms.Button
    Friend WithEvents Label29M As System.Windows.Forms.Label
    Friend WithEvents txtN1NoteGene As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3M As System.Windows.Forms.GroupBox
    Friend WithEvents Label25M As System.Windows.Forms.Label
    Friend WithEvents Label16M As System.Windows.Forms.Label
    Friend WithEvents Label26M As System.Windows.Forms.Label
    Friend WithEvents txtN1NoteT4 As System.Windows.Forms.TextBox
    Friend WithEvents Label24M As System.Windows.Forms.Label
    Friend WithEvents txtN1PrenomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NomT4 As System.Windows.Forms.TextBox
    Friend WithEvents Label17M As System.Windows.Forms.Label
    Friend WithEvents txtN1NoteT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1PrenomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NomT3 As System.Windows.Forms.TextBox
    Friend WithEvents Label18M As System.Windows.Forms.Label
    Friend WithEvents txtN1NoteT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1PrenomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NomT2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19M As System.Windows.Forms.Label
    Friend WithEvents txtN1NoteT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1PrenomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN1NomT1 As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProviderN1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents MenuContextClickDroit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextAnnuler As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextCouper As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextCopier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextColler As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSupprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextSélectionnerTout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextAjoutDico As System.Windows.Forms.ToolStripMenuItem
End Class
