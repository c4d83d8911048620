Partial Class frmSaisieActe
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuFicSAExportActeDivers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFicSAImportContratMariage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFicSAImportActePartage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFicSAImportControleActe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFicSAImportRecensement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFicSAImportActeDivers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFicNimegueImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFicNimegueImportNaissance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFicNimegueImportMariage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFicNimegueImportDeces As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuOutilsTriChrono As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuZALVITRA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_ExportNimegue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_ExportNimegue_Naissance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_ExportNimegue_Mariage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_ExportNimegue_Deces As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_ExportNimegue_ContratMariage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_ExportNimegue_Recensement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_ExportNimegue_ControleActe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_ExportNimegue_ActeNotarieDivers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_ExportNimegue_ActeNotariePartage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_SA3Nimegue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_SA3Nimegue_Naissance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_SA3Nimegue_Mariage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_SA3Nimegue_Deces As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_SA3Nimegue_ContratMariage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_SA3Nimegue_Recensement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_SA3Nimegue_ControleActe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_SA3Nimegue_ActeNotarieDivers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_SA3Nimegue_ActeNotariePartage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuZALVITRA_RechercheDeDoublons As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_Doublons_N As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_Doublons_M As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_Doublons_D As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_Doublons_V As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuZALVITRA_PDF As System.Windows.Forms.ToolStripMenuItem
End Class
