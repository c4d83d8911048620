Partial Class frmSaisieActe
    Inherits System.Windows.Forms.Form

    'NOTE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaisieActe))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuFichier = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichierNouveau = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichierOuvrir = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichiersRecents = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichierRecent1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichierRecent2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichierRecent3 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichierRecent4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuFichierSauvegarder = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichierFermer = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuFichierImportExport = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichierSaisieacte = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAExport = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAExportNaissance = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAExportMariage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAExportDeces = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAExportContratMariage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAExportRecensement = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAExportControleActe = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAExportActeDivers = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAExportActePartage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAImport = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAImportNaissance = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAImportMariage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAImportDeces = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAImportContratMariage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAImportRecensement = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAImportControleActe = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAImportActeDivers = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicSAImportActePartage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichierGedcom = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicGedcomExport = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichierNimegue = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicNimegueImport = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicNimegueImportNaissance = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicNimegueImportMariage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFicNimegueImportDeces = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFichierIdentifiant = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuFichierQuitter = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.OutilsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsCalendrier = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsInsee = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsRecherche = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsPhoto = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsCalculatrice = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuOutilsTriChrono = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsStat = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsEtat = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsB = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsC = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsCN = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsCM = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsCD = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsCNo = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsCCA = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsCRe = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsA = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsAN = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsAM = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsAMF = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsAMH = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsAD = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsANo = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsACA = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuOutilsFormatCourt = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuOutilsDicos = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsDicoMAJ = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsDicoSaisieacte = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsSaisieNMD = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsDuplication = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOutilsNumerotation = New System.Windows.Forms.ToolStripMenuItem
        Me.AproposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAproposAide = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAproposBullesAide = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuAproposConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAProposDeSaisieActe = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuAProposWWW = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_ExportNimegue = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_ExportNimegue_Tous = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuZALVITRA_ExportNimegue_Naissance = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_ExportNimegue_Mariage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_ExportNimegue_Deces = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_ExportNimegue_ContratMariage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_ExportNimegue_Recensement = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_ExportNimegue_ControleActe = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_ExportNimegue_ActeNotarieDivers = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_ExportNimegue_ActeNotariePartage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_SA3Nimegue = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_SA3Nimegue_Naissance = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_SA3Nimegue_Mariage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_SA3Nimegue_Deces = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_SA3Nimegue_ContratMariage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_SA3Nimegue_Recensement = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_SA3Nimegue_ControleActe = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_SA3Nimegue_ActeNotarieDivers = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_SA3Nimegue_ActeNotariePartage = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_PDF = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_RechercheDeDoublons = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_Doublons_N = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_Doublons_M = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_Doublons_D = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuZALVITRA_Doublons_V = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuG3Correction = New System.Windows.Forms.ToolStripMenuItem
        Me.MigrantsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel
        Me.btnValider = New System.Windows.Forms.Button
        Me.btnDeces = New System.Windows.Forms.RadioButton
        Me.btnMariage = New System.Windows.Forms.RadioButton
        Me.grpbChoixBMS = New System.Windows.Forms.GroupBox
        Me.btnRecensement = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnNotaire0 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnContratMariage = New System.Windows.Forms.RadioButton
        Me.btnNotaire2 = New System.Windows.Forms.RadioButton
        Me.btnNotaire1 = New System.Windows.Forms.RadioButton
        Me.btnNaissance = New System.Windows.Forms.RadioButton
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.lblToolStripDate = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.lblToolStripNUM = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.lblToolStripCAP = New System.Windows.Forms.ToolStripLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuFicSAExportTous = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.grpbChoixBMS.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFichier, Me.OutilsToolStripMenuItem, Me.AproposToolStripMenuItem, Me.MenuZALVITRA})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'MenuFichier
        '
        Me.MenuFichier.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFichierNouveau, Me.MenuFichierOuvrir, Me.MenuFichiersRecents, Me.ToolStripSeparator7, Me.MenuFichierSauvegarder, Me.MenuFichierFermer, Me.ToolStripSeparator1, Me.MenuFichierImportExport, Me.MenuFichierIdentifiant, Me.ToolStripSeparator3, Me.MenuFichierQuitter, Me.ToolStripSeparator2})
        Me.MenuFichier.Name = "MenuFichier"
        resources.ApplyResources(Me.MenuFichier, "MenuFichier")
        '
        'MenuFichierNouveau
        '
        Me.MenuFichierNouveau.Name = "MenuFichierNouveau"
        resources.ApplyResources(Me.MenuFichierNouveau, "MenuFichierNouveau")
        '
        'MenuFichierOuvrir
        '
        Me.MenuFichierOuvrir.Name = "MenuFichierOuvrir"
        resources.ApplyResources(Me.MenuFichierOuvrir, "MenuFichierOuvrir")
        '
        'MenuFichiersRecents
        '
        Me.MenuFichiersRecents.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFichierRecent1, Me.MenuFichierRecent2, Me.MenuFichierRecent3, Me.MenuFichierRecent4})
        Me.MenuFichiersRecents.Name = "MenuFichiersRecents"
        resources.ApplyResources(Me.MenuFichiersRecents, "MenuFichiersRecents")
        '
        'MenuFichierRecent1
        '
        Me.MenuFichierRecent1.Name = "MenuFichierRecent1"
        resources.ApplyResources(Me.MenuFichierRecent1, "MenuFichierRecent1")
        '
        'MenuFichierRecent2
        '
        Me.MenuFichierRecent2.Name = "MenuFichierRecent2"
        resources.ApplyResources(Me.MenuFichierRecent2, "MenuFichierRecent2")
        '
        'MenuFichierRecent3
        '
        Me.MenuFichierRecent3.Name = "MenuFichierRecent3"
        resources.ApplyResources(Me.MenuFichierRecent3, "MenuFichierRecent3")
        '
        'MenuFichierRecent4
        '
        Me.MenuFichierRecent4.Name = "MenuFichierRecent4"
        resources.ApplyResources(Me.MenuFichierRecent4, "MenuFichierRecent4")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'MenuFichierSauvegarder
        '
        Me.MenuFichierSauvegarder.Name = "MenuFichierSauvegarder"
        resources.ApplyResources(Me.MenuFichierSauvegarder, "MenuFichierSauvegarder")
        '
        'MenuFichierFermer
        '
        Me.MenuFichierFermer.Name = "MenuFichierFermer"
        resources.ApplyResources(Me.MenuFichierFermer, "MenuFichierFermer")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'MenuFichierImportExport
        '
        Me.MenuFichierImportExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFichierSaisieacte, Me.MenuFichierGedcom, Me.MenuFichierNimegue})
        Me.MenuFichierImportExport.Name = "MenuFichierImportExport"
        resources.ApplyResources(Me.MenuFichierImportExport, "MenuFichierImportExport")
        '
        'MenuFichierSaisieacte
        '
        Me.MenuFichierSaisieacte.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFicSAExport, Me.MenuFicSAImport})
        Me.MenuFichierSaisieacte.Name = "MenuFichierSaisieacte"
        resources.ApplyResources(Me.MenuFichierSaisieacte, "MenuFichierSaisieacte")
        '
        'MenuFicSAExport
        '
        Me.MenuFicSAExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFicSAExportTous, Me.ToolStripSeparator14, Me.MenuFicSAExportNaissance, Me.MenuFicSAExportMariage, Me.MenuFicSAExportDeces, Me.MenuFicSAExportContratMariage, Me.MenuFicSAExportRecensement, Me.MenuFicSAExportControleActe, Me.MenuFicSAExportActeDivers, Me.MenuFicSAExportActePartage})
        Me.MenuFicSAExport.Name = "MenuFicSAExport"
        resources.ApplyResources(Me.MenuFicSAExport, "MenuFicSAExport")
        '
        'MenuFicSAExportNaissance
        '
        Me.MenuFicSAExportNaissance.Name = "MenuFicSAExportNaissance"
        resources.ApplyResources(Me.MenuFicSAExportNaissance, "MenuFicSAExportNaissance")
        '
        'MenuFicSAExportMariage
        '
        Me.MenuFicSAExportMariage.Name = "MenuFicSAExportMariage"
        resources.ApplyResources(Me.MenuFicSAExportMariage, "MenuFicSAExportMariage")
        '
        'MenuFicSAExportDeces
        '
        Me.MenuFicSAExportDeces.Name = "MenuFicSAExportDeces"
        resources.ApplyResources(Me.MenuFicSAExportDeces, "MenuFicSAExportDeces")
        '
        'MenuFicSAExportContratMariage
        '
        Me.MenuFicSAExportContratMariage.Name = "MenuFicSAExportContratMariage"
        resources.ApplyResources(Me.MenuFicSAExportContratMariage, "MenuFicSAExportContratMariage")
        '
        'MenuFicSAExportRecensement
        '
        Me.MenuFicSAExportRecensement.Name = "MenuFicSAExportRecensement"
        resources.ApplyResources(Me.MenuFicSAExportRecensement, "MenuFicSAExportRecensement")
        '
        'MenuFicSAExportControleActe
        '
        Me.MenuFicSAExportControleActe.Name = "MenuFicSAExportControleActe"
        resources.ApplyResources(Me.MenuFicSAExportControleActe, "MenuFicSAExportControleActe")
        '
        'MenuFicSAExportActeDivers
        '
        Me.MenuFicSAExportActeDivers.Name = "MenuFicSAExportActeDivers"
        resources.ApplyResources(Me.MenuFicSAExportActeDivers, "MenuFicSAExportActeDivers")
        '
        'MenuFicSAExportActePartage
        '
        Me.MenuFicSAExportActePartage.Name = "MenuFicSAExportActePartage"
        resources.ApplyResources(Me.MenuFicSAExportActePartage, "MenuFicSAExportActePartage")
        '
        'MenuFicSAImport
        '
        Me.MenuFicSAImport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFicSAImportNaissance, Me.MenuFicSAImportMariage, Me.MenuFicSAImportDeces, Me.MenuFicSAImportContratMariage, Me.MenuFicSAImportRecensement, Me.MenuFicSAImportControleActe, Me.MenuFicSAImportActeDivers, Me.MenuFicSAImportActePartage})
        Me.MenuFicSAImport.Name = "MenuFicSAImport"
        resources.ApplyResources(Me.MenuFicSAImport, "MenuFicSAImport")
        '
        'MenuFicSAImportNaissance
        '
        Me.MenuFicSAImportNaissance.Name = "MenuFicSAImportNaissance"
        resources.ApplyResources(Me.MenuFicSAImportNaissance, "MenuFicSAImportNaissance")
        '
        'MenuFicSAImportMariage
        '
        Me.MenuFicSAImportMariage.Name = "MenuFicSAImportMariage"
        resources.ApplyResources(Me.MenuFicSAImportMariage, "MenuFicSAImportMariage")
        '
        'MenuFicSAImportDeces
        '
        Me.MenuFicSAImportDeces.Name = "MenuFicSAImportDeces"
        resources.ApplyResources(Me.MenuFicSAImportDeces, "MenuFicSAImportDeces")
        '
        'MenuFicSAImportContratMariage
        '
        Me.MenuFicSAImportContratMariage.Name = "MenuFicSAImportContratMariage"
        resources.ApplyResources(Me.MenuFicSAImportContratMariage, "MenuFicSAImportContratMariage")
        '
        'MenuFicSAImportRecensement
        '
        Me.MenuFicSAImportRecensement.Name = "MenuFicSAImportRecensement"
        resources.ApplyResources(Me.MenuFicSAImportRecensement, "MenuFicSAImportRecensement")
        '
        'MenuFicSAImportControleActe
        '
        Me.MenuFicSAImportControleActe.Name = "MenuFicSAImportControleActe"
        resources.ApplyResources(Me.MenuFicSAImportControleActe, "MenuFicSAImportControleActe")
        '
        'MenuFicSAImportActeDivers
        '
        Me.MenuFicSAImportActeDivers.Name = "MenuFicSAImportActeDivers"
        resources.ApplyResources(Me.MenuFicSAImportActeDivers, "MenuFicSAImportActeDivers")
        '
        'MenuFicSAImportActePartage
        '
        Me.MenuFicSAImportActePartage.Name = "MenuFicSAImportActePartage"
        resources.ApplyResources(Me.MenuFicSAImportActePartage, "MenuFicSAImportActePartage")
        '
        'MenuFichierGedcom
        '
        Me.MenuFichierGedcom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFicGedcomExport})
        Me.MenuFichierGedcom.Name = "MenuFichierGedcom"
        resources.ApplyResources(Me.MenuFichierGedcom, "MenuFichierGedcom")
        '
        'MenuFicGedcomExport
        '
        Me.MenuFicGedcomExport.Name = "MenuFicGedcomExport"
        resources.ApplyResources(Me.MenuFicGedcomExport, "MenuFicGedcomExport")
        '
        'MenuFichierNimegue
        '
        Me.MenuFichierNimegue.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFicNimegueImport})
        Me.MenuFichierNimegue.Name = "MenuFichierNimegue"
        resources.ApplyResources(Me.MenuFichierNimegue, "MenuFichierNimegue")
        '
        'MenuFicNimegueImport
        '
        Me.MenuFicNimegueImport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFicNimegueImportNaissance, Me.MenuFicNimegueImportMariage, Me.MenuFicNimegueImportDeces})
        Me.MenuFicNimegueImport.Name = "MenuFicNimegueImport"
        resources.ApplyResources(Me.MenuFicNimegueImport, "MenuFicNimegueImport")
        '
        'MenuFicNimegueImportNaissance
        '
        Me.MenuFicNimegueImportNaissance.Name = "MenuFicNimegueImportNaissance"
        resources.ApplyResources(Me.MenuFicNimegueImportNaissance, "MenuFicNimegueImportNaissance")
        '
        'MenuFicNimegueImportMariage
        '
        Me.MenuFicNimegueImportMariage.Name = "MenuFicNimegueImportMariage"
        resources.ApplyResources(Me.MenuFicNimegueImportMariage, "MenuFicNimegueImportMariage")
        '
        'MenuFicNimegueImportDeces
        '
        Me.MenuFicNimegueImportDeces.Name = "MenuFicNimegueImportDeces"
        resources.ApplyResources(Me.MenuFicNimegueImportDeces, "MenuFicNimegueImportDeces")
        '
        'MenuFichierIdentifiant
        '
        Me.MenuFichierIdentifiant.Name = "MenuFichierIdentifiant"
        resources.ApplyResources(Me.MenuFichierIdentifiant, "MenuFichierIdentifiant")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'MenuFichierQuitter
        '
        Me.MenuFichierQuitter.Name = "MenuFichierQuitter"
        resources.ApplyResources(Me.MenuFichierQuitter, "MenuFichierQuitter")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'OutilsToolStripMenuItem
        '
        Me.OutilsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOutilsCalendrier, Me.MenuOutilsInsee, Me.MenuOutilsRecherche, Me.MenuOutilsPhoto, Me.MenuOutilsCalculatrice, Me.ToolStripSeparator10, Me.MenuOutilsTriChrono, Me.MenuOutilsStat, Me.MenuOutilsEtat, Me.ToolStripSeparator9, Me.MenuOutilsDicos, Me.MenuOutilsSaisieNMD, Me.MenuOutilsDuplication, Me.MenuOutilsNumerotation})
        Me.OutilsToolStripMenuItem.Name = "OutilsToolStripMenuItem"
        resources.ApplyResources(Me.OutilsToolStripMenuItem, "OutilsToolStripMenuItem")
        '
        'MenuOutilsCalendrier
        '
        Me.MenuOutilsCalendrier.Name = "MenuOutilsCalendrier"
        resources.ApplyResources(Me.MenuOutilsCalendrier, "MenuOutilsCalendrier")
        '
        'MenuOutilsInsee
        '
        Me.MenuOutilsInsee.Name = "MenuOutilsInsee"
        resources.ApplyResources(Me.MenuOutilsInsee, "MenuOutilsInsee")
        '
        'MenuOutilsRecherche
        '
        Me.MenuOutilsRecherche.Name = "MenuOutilsRecherche"
        resources.ApplyResources(Me.MenuOutilsRecherche, "MenuOutilsRecherche")
        '
        'MenuOutilsPhoto
        '
        Me.MenuOutilsPhoto.Name = "MenuOutilsPhoto"
        resources.ApplyResources(Me.MenuOutilsPhoto, "MenuOutilsPhoto")
        '
        'MenuOutilsCalculatrice
        '
        Me.MenuOutilsCalculatrice.Name = "MenuOutilsCalculatrice"
        resources.ApplyResources(Me.MenuOutilsCalculatrice, "MenuOutilsCalculatrice")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'MenuOutilsTriChrono
        '
        Me.MenuOutilsTriChrono.Name = "MenuOutilsTriChrono"
        resources.ApplyResources(Me.MenuOutilsTriChrono, "MenuOutilsTriChrono")
        '
        'MenuOutilsStat
        '
        Me.MenuOutilsStat.Name = "MenuOutilsStat"
        resources.ApplyResources(Me.MenuOutilsStat, "MenuOutilsStat")
        '
        'MenuOutilsEtat
        '
        Me.MenuOutilsEtat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOutilsB, Me.MenuOutilsC, Me.MenuOutilsA, Me.ToolStripSeparator6, Me.MenuOutilsFormatCourt})
        Me.MenuOutilsEtat.Name = "MenuOutilsEtat"
        resources.ApplyResources(Me.MenuOutilsEtat, "MenuOutilsEtat")
        '
        'MenuOutilsB
        '
        Me.MenuOutilsB.Name = "MenuOutilsB"
        resources.ApplyResources(Me.MenuOutilsB, "MenuOutilsB")
        '
        'MenuOutilsC
        '
        Me.MenuOutilsC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOutilsCN, Me.MenuOutilsCM, Me.MenuOutilsCD, Me.MenuOutilsCNo, Me.MenuOutilsCCA, Me.MenuOutilsCRe})
        Me.MenuOutilsC.Name = "MenuOutilsC"
        resources.ApplyResources(Me.MenuOutilsC, "MenuOutilsC")
        '
        'MenuOutilsCN
        '
        Me.MenuOutilsCN.Name = "MenuOutilsCN"
        resources.ApplyResources(Me.MenuOutilsCN, "MenuOutilsCN")
        '
        'MenuOutilsCM
        '
        Me.MenuOutilsCM.Name = "MenuOutilsCM"
        resources.ApplyResources(Me.MenuOutilsCM, "MenuOutilsCM")
        '
        'MenuOutilsCD
        '
        Me.MenuOutilsCD.Name = "MenuOutilsCD"
        resources.ApplyResources(Me.MenuOutilsCD, "MenuOutilsCD")
        '
        'MenuOutilsCNo
        '
        Me.MenuOutilsCNo.Name = "MenuOutilsCNo"
        resources.ApplyResources(Me.MenuOutilsCNo, "MenuOutilsCNo")
        '
        'MenuOutilsCCA
        '
        Me.MenuOutilsCCA.Name = "MenuOutilsCCA"
        resources.ApplyResources(Me.MenuOutilsCCA, "MenuOutilsCCA")
        '
        'MenuOutilsCRe
        '
        Me.MenuOutilsCRe.Name = "MenuOutilsCRe"
        resources.ApplyResources(Me.MenuOutilsCRe, "MenuOutilsCRe")
        '
        'MenuOutilsA
        '
        Me.MenuOutilsA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOutilsAN, Me.MenuOutilsAM, Me.MenuOutilsAD, Me.MenuOutilsANo, Me.MenuOutilsACA})
        Me.MenuOutilsA.Name = "MenuOutilsA"
        resources.ApplyResources(Me.MenuOutilsA, "MenuOutilsA")
        '
        'MenuOutilsAN
        '
        Me.MenuOutilsAN.Name = "MenuOutilsAN"
        resources.ApplyResources(Me.MenuOutilsAN, "MenuOutilsAN")
        '
        'MenuOutilsAM
        '
        Me.MenuOutilsAM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOutilsAMF, Me.MenuOutilsAMH})
        Me.MenuOutilsAM.Name = "MenuOutilsAM"
        resources.ApplyResources(Me.MenuOutilsAM, "MenuOutilsAM")
        '
        'MenuOutilsAMF
        '
        Me.MenuOutilsAMF.Name = "MenuOutilsAMF"
        resources.ApplyResources(Me.MenuOutilsAMF, "MenuOutilsAMF")
        '
        'MenuOutilsAMH
        '
        Me.MenuOutilsAMH.Name = "MenuOutilsAMH"
        resources.ApplyResources(Me.MenuOutilsAMH, "MenuOutilsAMH")
        '
        'MenuOutilsAD
        '
        Me.MenuOutilsAD.Name = "MenuOutilsAD"
        resources.ApplyResources(Me.MenuOutilsAD, "MenuOutilsAD")
        '
        'MenuOutilsANo
        '
        Me.MenuOutilsANo.Name = "MenuOutilsANo"
        resources.ApplyResources(Me.MenuOutilsANo, "MenuOutilsANo")
        '
        'MenuOutilsACA
        '
        Me.MenuOutilsACA.Name = "MenuOutilsACA"
        resources.ApplyResources(Me.MenuOutilsACA, "MenuOutilsACA")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'MenuOutilsFormatCourt
        '
        Me.MenuOutilsFormatCourt.CheckOnClick = True
        Me.MenuOutilsFormatCourt.Name = "MenuOutilsFormatCourt"
        resources.ApplyResources(Me.MenuOutilsFormatCourt, "MenuOutilsFormatCourt")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'MenuOutilsDicos
        '
        Me.MenuOutilsDicos.CheckOnClick = True
        Me.MenuOutilsDicos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOutilsDicoMAJ, Me.MenuOutilsDicoSaisieacte})
        Me.MenuOutilsDicos.Name = "MenuOutilsDicos"
        resources.ApplyResources(Me.MenuOutilsDicos, "MenuOutilsDicos")
        '
        'MenuOutilsDicoMAJ
        '
        Me.MenuOutilsDicoMAJ.Name = "MenuOutilsDicoMAJ"
        resources.ApplyResources(Me.MenuOutilsDicoMAJ, "MenuOutilsDicoMAJ")
        '
        'MenuOutilsDicoSaisieacte
        '
        Me.MenuOutilsDicoSaisieacte.CheckOnClick = True
        Me.MenuOutilsDicoSaisieacte.Name = "MenuOutilsDicoSaisieacte"
        resources.ApplyResources(Me.MenuOutilsDicoSaisieacte, "MenuOutilsDicoSaisieacte")
        '
        'MenuOutilsSaisieNMD
        '
        Me.MenuOutilsSaisieNMD.CheckOnClick = True
        Me.MenuOutilsSaisieNMD.Name = "MenuOutilsSaisieNMD"
        resources.ApplyResources(Me.MenuOutilsSaisieNMD, "MenuOutilsSaisieNMD")
        '
        'MenuOutilsDuplication
        '
        Me.MenuOutilsDuplication.CheckOnClick = True
        Me.MenuOutilsDuplication.Name = "MenuOutilsDuplication"
        resources.ApplyResources(Me.MenuOutilsDuplication, "MenuOutilsDuplication")
        '
        'MenuOutilsNumerotation
        '
        Me.MenuOutilsNumerotation.CheckOnClick = True
        Me.MenuOutilsNumerotation.Name = "MenuOutilsNumerotation"
        resources.ApplyResources(Me.MenuOutilsNumerotation, "MenuOutilsNumerotation")
        '
        'AproposToolStripMenuItem
        '
        Me.AproposToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAproposAide, Me.MenuAproposBullesAide, Me.ToolStripSeparator8, Me.MenuAproposConfig, Me.MenuAProposDeSaisieActe, Me.ToolStripSeparator11, Me.MenuAProposWWW})
        Me.AproposToolStripMenuItem.Name = "AproposToolStripMenuItem"
        resources.ApplyResources(Me.AproposToolStripMenuItem, "AproposToolStripMenuItem")
        '
        'MenuAproposAide
        '
        Me.MenuAproposAide.Name = "MenuAproposAide"
        resources.ApplyResources(Me.MenuAproposAide, "MenuAproposAide")
        '
        'MenuAproposBullesAide
        '
        Me.MenuAproposBullesAide.Checked = True
        Me.MenuAproposBullesAide.CheckOnClick = True
        Me.MenuAproposBullesAide.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuAproposBullesAide.Name = "MenuAproposBullesAide"
        resources.ApplyResources(Me.MenuAproposBullesAide, "MenuAproposBullesAide")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'MenuAproposConfig
        '
        Me.MenuAproposConfig.Name = "MenuAproposConfig"
        resources.ApplyResources(Me.MenuAproposConfig, "MenuAproposConfig")
        '
        'MenuAProposDeSaisieActe
        '
        Me.MenuAProposDeSaisieActe.Name = "MenuAProposDeSaisieActe"
        resources.ApplyResources(Me.MenuAProposDeSaisieActe, "MenuAProposDeSaisieActe")
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'MenuAProposWWW
        '
        resources.ApplyResources(Me.MenuAProposWWW, "MenuAProposWWW")
        Me.MenuAProposWWW.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.MenuAProposWWW.Name = "MenuAProposWWW"
        '
        'MenuZALVITRA
        '
        Me.MenuZALVITRA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuZALVITRA_ExportNimegue, Me.MenuZALVITRA_SA3Nimegue, Me.ToolStripSeparator12, Me.ToolStripMenuItem1, Me.MenuZALVITRA_PDF, Me.MenuZALVITRA_RechercheDeDoublons, Me.MenuG3Correction, Me.MigrantsToolStripMenuItem})
        Me.MenuZALVITRA.Name = "MenuZALVITRA"
        resources.ApplyResources(Me.MenuZALVITRA, "MenuZALVITRA")
        '
        'MenuZALVITRA_ExportNimegue
        '
        Me.MenuZALVITRA_ExportNimegue.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuZALVITRA_ExportNimegue_Tous, Me.ToolStripSeparator13, Me.MenuZALVITRA_ExportNimegue_Naissance, Me.MenuZALVITRA_ExportNimegue_Mariage, Me.MenuZALVITRA_ExportNimegue_Deces, Me.MenuZALVITRA_ExportNimegue_ContratMariage, Me.MenuZALVITRA_ExportNimegue_Recensement, Me.MenuZALVITRA_ExportNimegue_ControleActe, Me.MenuZALVITRA_ExportNimegue_ActeNotarieDivers, Me.MenuZALVITRA_ExportNimegue_ActeNotariePartage})
        Me.MenuZALVITRA_ExportNimegue.Name = "MenuZALVITRA_ExportNimegue"
        resources.ApplyResources(Me.MenuZALVITRA_ExportNimegue, "MenuZALVITRA_ExportNimegue")
        '
        'MenuZALVITRA_ExportNimegue_Tous
        '
        Me.MenuZALVITRA_ExportNimegue_Tous.Name = "MenuZALVITRA_ExportNimegue_Tous"
        resources.ApplyResources(Me.MenuZALVITRA_ExportNimegue_Tous, "MenuZALVITRA_ExportNimegue_Tous")
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'MenuZALVITRA_ExportNimegue_Naissance
        '
        Me.MenuZALVITRA_ExportNimegue_Naissance.Name = "MenuZALVITRA_ExportNimegue_Naissance"
        resources.ApplyResources(Me.MenuZALVITRA_ExportNimegue_Naissance, "MenuZALVITRA_ExportNimegue_Naissance")
        '
        'MenuZALVITRA_ExportNimegue_Mariage
        '
        Me.MenuZALVITRA_ExportNimegue_Mariage.Name = "MenuZALVITRA_ExportNimegue_Mariage"
        resources.ApplyResources(Me.MenuZALVITRA_ExportNimegue_Mariage, "MenuZALVITRA_ExportNimegue_Mariage")
        '
        'MenuZALVITRA_ExportNimegue_Deces
        '
        Me.MenuZALVITRA_ExportNimegue_Deces.Name = "MenuZALVITRA_ExportNimegue_Deces"
        resources.ApplyResources(Me.MenuZALVITRA_ExportNimegue_Deces, "MenuZALVITRA_ExportNimegue_Deces")
        '
        'MenuZALVITRA_ExportNimegue_ContratMariage
        '
        Me.MenuZALVITRA_ExportNimegue_ContratMariage.Name = "MenuZALVITRA_ExportNimegue_ContratMariage"
        resources.ApplyResources(Me.MenuZALVITRA_ExportNimegue_ContratMariage, "MenuZALVITRA_ExportNimegue_ContratMariage")
        '
        'MenuZALVITRA_ExportNimegue_Recensement
        '
        Me.MenuZALVITRA_ExportNimegue_Recensement.Name = "MenuZALVITRA_ExportNimegue_Recensement"
        resources.ApplyResources(Me.MenuZALVITRA_ExportNimegue_Recensement, "MenuZALVITRA_ExportNimegue_Recensement")
        '
        'MenuZALVITRA_ExportNimegue_ControleActe
        '
        Me.MenuZALVITRA_ExportNimegue_ControleActe.Name = "MenuZALVITRA_ExportNimegue_ControleActe"
        resources.ApplyResources(Me.MenuZALVITRA_ExportNimegue_ControleActe, "MenuZALVITRA_ExportNimegue_ControleActe")
        '
        'MenuZALVITRA_ExportNimegue_ActeNotarieDivers
        '
        Me.MenuZALVITRA_ExportNimegue_ActeNotarieDivers.Name = "MenuZALVITRA_ExportNimegue_ActeNotarieDivers"
        resources.ApplyResources(Me.MenuZALVITRA_ExportNimegue_ActeNotarieDivers, "MenuZALVITRA_ExportNimegue_ActeNotarieDivers")
        '
        'MenuZALVITRA_ExportNimegue_ActeNotariePartage
        '
        Me.MenuZALVITRA_ExportNimegue_ActeNotariePartage.Name = "MenuZALVITRA_ExportNimegue_ActeNotariePartage"
        resources.ApplyResources(Me.MenuZALVITRA_ExportNimegue_ActeNotariePartage, "MenuZALVITRA_ExportNimegue_ActeNotariePartage")
        '
        'MenuZALVITRA_SA3Nimegue
        '
        Me.MenuZALVITRA_SA3Nimegue.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuZALVITRA_SA3Nimegue_Naissance, Me.MenuZALVITRA_SA3Nimegue_Mariage, Me.MenuZALVITRA_SA3Nimegue_Deces, Me.MenuZALVITRA_SA3Nimegue_ContratMariage, Me.MenuZALVITRA_SA3Nimegue_Recensement, Me.MenuZALVITRA_SA3Nimegue_ControleActe, Me.MenuZALVITRA_SA3Nimegue_ActeNotarieDivers, Me.MenuZALVITRA_SA3Nimegue_ActeNotariePartage})
        Me.MenuZALVITRA_SA3Nimegue.Name = "MenuZALVITRA_SA3Nimegue"
        resources.ApplyResources(Me.MenuZALVITRA_SA3Nimegue, "MenuZALVITRA_SA3Nimegue")
        '
        'MenuZALVITRA_SA3Nimegue_Naissance
        '
        Me.MenuZALVITRA_SA3Nimegue_Naissance.Name = "MenuZALVITRA_SA3Nimegue_Naissance"
        resources.ApplyResources(Me.MenuZALVITRA_SA3Nimegue_Naissance, "MenuZALVITRA_SA3Nimegue_Naissance")
        '
        'MenuZALVITRA_SA3Nimegue_Mariage
        '
        Me.MenuZALVITRA_SA3Nimegue_Mariage.Name = "MenuZALVITRA_SA3Nimegue_Mariage"
        resources.ApplyResources(Me.MenuZALVITRA_SA3Nimegue_Mariage, "MenuZALVITRA_SA3Nimegue_Mariage")
        '
        'MenuZALVITRA_SA3Nimegue_Deces
        '
        Me.MenuZALVITRA_SA3Nimegue_Deces.Name = "MenuZALVITRA_SA3Nimegue_Deces"
        resources.ApplyResources(Me.MenuZALVITRA_SA3Nimegue_Deces, "MenuZALVITRA_SA3Nimegue_Deces")
        '
        'MenuZALVITRA_SA3Nimegue_ContratMariage
        '
        Me.MenuZALVITRA_SA3Nimegue_ContratMariage.Name = "MenuZALVITRA_SA3Nimegue_ContratMariage"
        resources.ApplyResources(Me.MenuZALVITRA_SA3Nimegue_ContratMariage, "MenuZALVITRA_SA3Nimegue_ContratMariage")
        '
        'MenuZALVITRA_SA3Nimegue_Recensement
        '
        Me.MenuZALVITRA_SA3Nimegue_Recensement.Name = "MenuZALVITRA_SA3Nimegue_Recensement"
        resources.ApplyResources(Me.MenuZALVITRA_SA3Nimegue_Recensement, "MenuZALVITRA_SA3Nimegue_Recensement")
        '
        'MenuZALVITRA_SA3Nimegue_ControleActe
        '
        Me.MenuZALVITRA_SA3Nimegue_ControleActe.Name = "MenuZALVITRA_SA3Nimegue_ControleActe"
        resources.ApplyResources(Me.MenuZALVITRA_SA3Nimegue_ControleActe, "MenuZALVITRA_SA3Nimegue_ControleActe")
        '
        'MenuZALVITRA_SA3Nimegue_ActeNotarieDivers
        '
        Me.MenuZALVITRA_SA3Nimegue_ActeNotarieDivers.Name = "MenuZALVITRA_SA3Nimegue_ActeNotarieDivers"
        resources.ApplyResources(Me.MenuZALVITRA_SA3Nimegue_ActeNotarieDivers, "MenuZALVITRA_SA3Nimegue_ActeNotarieDivers")
        '
        'MenuZALVITRA_SA3Nimegue_ActeNotariePartage
        '
        Me.MenuZALVITRA_SA3Nimegue_ActeNotariePartage.Name = "MenuZALVITRA_SA3Nimegue_ActeNotariePartage"
        resources.ApplyResources(Me.MenuZALVITRA_SA3Nimegue_ActeNotariePartage, "MenuZALVITRA_SA3Nimegue_ActeNotariePartage")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'ToolStripMenuItem1
        '
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'MenuZALVITRA_PDF
        '
        resources.ApplyResources(Me.MenuZALVITRA_PDF, "MenuZALVITRA_PDF")
        Me.MenuZALVITRA_PDF.Name = "MenuZALVITRA_PDF"
        '
        'MenuZALVITRA_RechercheDeDoublons
        '
        Me.MenuZALVITRA_RechercheDeDoublons.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuZALVITRA_Doublons_N, Me.MenuZALVITRA_Doublons_M, Me.MenuZALVITRA_Doublons_D, Me.MenuZALVITRA_Doublons_V})
        resources.ApplyResources(Me.MenuZALVITRA_RechercheDeDoublons, "MenuZALVITRA_RechercheDeDoublons")
        Me.MenuZALVITRA_RechercheDeDoublons.Name = "MenuZALVITRA_RechercheDeDoublons"
        '
        'MenuZALVITRA_Doublons_N
        '
        Me.MenuZALVITRA_Doublons_N.Name = "MenuZALVITRA_Doublons_N"
        resources.ApplyResources(Me.MenuZALVITRA_Doublons_N, "MenuZALVITRA_Doublons_N")
        '
        'MenuZALVITRA_Doublons_M
        '
        Me.MenuZALVITRA_Doublons_M.Name = "MenuZALVITRA_Doublons_M"
        resources.ApplyResources(Me.MenuZALVITRA_Doublons_M, "MenuZALVITRA_Doublons_M")
        '
        'MenuZALVITRA_Doublons_D
        '
        Me.MenuZALVITRA_Doublons_D.Name = "MenuZALVITRA_Doublons_D"
        resources.ApplyResources(Me.MenuZALVITRA_Doublons_D, "MenuZALVITRA_Doublons_D")
        '
        'MenuZALVITRA_Doublons_V
        '
        Me.MenuZALVITRA_Doublons_V.Name = "MenuZALVITRA_Doublons_V"
        resources.ApplyResources(Me.MenuZALVITRA_Doublons_V, "MenuZALVITRA_Doublons_V")
        '
        'MenuG3Correction
        '
        resources.ApplyResources(Me.MenuG3Correction, "MenuG3Correction")
        Me.MenuG3Correction.Name = "MenuG3Correction"
        '
        'MigrantsToolStripMenuItem
        '
        resources.ApplyResources(Me.MigrantsToolStripMenuItem, "MigrantsToolStripMenuItem")
        Me.MigrantsToolStripMenuItem.Name = "MigrantsToolStripMenuItem"
        '
        'BottomToolStripPanel
        '
        resources.ApplyResources(Me.BottomToolStripPanel, "BottomToolStripPanel")
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        '
        'TopToolStripPanel
        '
        resources.ApplyResources(Me.TopToolStripPanel, "TopToolStripPanel")
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        '
        'RightToolStripPanel
        '
        resources.ApplyResources(Me.RightToolStripPanel, "RightToolStripPanel")
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        '
        'LeftToolStripPanel
        '
        resources.ApplyResources(Me.LeftToolStripPanel, "LeftToolStripPanel")
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        '
        'ContentPanel
        '
        resources.ApplyResources(Me.ContentPanel, "ContentPanel")
        '
        'btnValider
        '
        Me.btnValider.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.btnValider, "btnValider")
        Me.btnValider.Name = "btnValider"
        Me.btnValider.UseVisualStyleBackColor = False
        '
        'btnDeces
        '
        resources.ApplyResources(Me.btnDeces, "btnDeces")
        Me.btnDeces.Name = "btnDeces"
        Me.ToolTip1.SetToolTip(Me.btnDeces, resources.GetString("btnDeces.ToolTip"))
        Me.btnDeces.UseVisualStyleBackColor = True
        '
        'btnMariage
        '
        resources.ApplyResources(Me.btnMariage, "btnMariage")
        Me.btnMariage.Name = "btnMariage"
        Me.ToolTip1.SetToolTip(Me.btnMariage, resources.GetString("btnMariage.ToolTip"))
        Me.btnMariage.UseVisualStyleBackColor = True
        '
        'grpbChoixBMS
        '
        Me.grpbChoixBMS.BackColor = System.Drawing.Color.Transparent
        Me.grpbChoixBMS.Controls.Add(Me.btnRecensement)
        Me.grpbChoixBMS.Controls.Add(Me.Label3)
        Me.grpbChoixBMS.Controls.Add(Me.btnNotaire0)
        Me.grpbChoixBMS.Controls.Add(Me.Label2)
        Me.grpbChoixBMS.Controls.Add(Me.Label1)
        Me.grpbChoixBMS.Controls.Add(Me.btnContratMariage)
        Me.grpbChoixBMS.Controls.Add(Me.btnNotaire2)
        Me.grpbChoixBMS.Controls.Add(Me.btnNotaire1)
        Me.grpbChoixBMS.Controls.Add(Me.btnValider)
        Me.grpbChoixBMS.Controls.Add(Me.btnDeces)
        Me.grpbChoixBMS.Controls.Add(Me.btnMariage)
        Me.grpbChoixBMS.Controls.Add(Me.btnNaissance)
        resources.ApplyResources(Me.grpbChoixBMS, "grpbChoixBMS")
        Me.grpbChoixBMS.Name = "grpbChoixBMS"
        Me.grpbChoixBMS.TabStop = False
        '
        'btnRecensement
        '
        resources.ApplyResources(Me.btnRecensement, "btnRecensement")
        Me.btnRecensement.Name = "btnRecensement"
        Me.HelpProvider1.SetShowHelp(Me.btnRecensement, CType(resources.GetObject("btnRecensement.ShowHelp"), Boolean))
        Me.btnRecensement.TabStop = True
        Me.ToolTip1.SetToolTip(Me.btnRecensement, resources.GetString("btnRecensement.ToolTip"))
        Me.btnRecensement.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Name = "Label3"
        Me.Label3.UseCompatibleTextRendering = True
        '
        'btnNotaire0
        '
        resources.ApplyResources(Me.btnNotaire0, "btnNotaire0")
        Me.btnNotaire0.Name = "btnNotaire0"
        Me.btnNotaire0.TabStop = True
        Me.ToolTip1.SetToolTip(Me.btnNotaire0, resources.GetString("btnNotaire0.ToolTip"))
        Me.btnNotaire0.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Name = "Label2"
        Me.Label2.UseCompatibleTextRendering = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Name = "Label1"
        Me.Label1.UseCompatibleTextRendering = True
        '
        'btnContratMariage
        '
        resources.ApplyResources(Me.btnContratMariage, "btnContratMariage")
        Me.btnContratMariage.Name = "btnContratMariage"
        Me.ToolTip1.SetToolTip(Me.btnContratMariage, resources.GetString("btnContratMariage.ToolTip"))
        Me.btnContratMariage.UseVisualStyleBackColor = True
        '
        'btnNotaire2
        '
        resources.ApplyResources(Me.btnNotaire2, "btnNotaire2")
        Me.btnNotaire2.Name = "btnNotaire2"
        Me.btnNotaire2.TabStop = True
        Me.ToolTip1.SetToolTip(Me.btnNotaire2, resources.GetString("btnNotaire2.ToolTip"))
        Me.btnNotaire2.UseVisualStyleBackColor = True
        '
        'btnNotaire1
        '
        resources.ApplyResources(Me.btnNotaire1, "btnNotaire1")
        Me.btnNotaire1.Name = "btnNotaire1"
        Me.btnNotaire1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.btnNotaire1, resources.GetString("btnNotaire1.ToolTip"))
        Me.btnNotaire1.UseVisualStyleBackColor = True
        '
        'btnNaissance
        '
        resources.ApplyResources(Me.btnNaissance, "btnNaissance")
        Me.btnNaissance.Checked = True
        Me.btnNaissance.Name = "btnNaissance"
        Me.btnNaissance.TabStop = True
        Me.ToolTip1.SetToolTip(Me.btnNaissance, resources.GetString("btnNaissance.ToolTip"))
        Me.btnNaissance.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblToolStripDate, Me.ToolStripSeparator4, Me.lblToolStripNUM, Me.ToolStripSeparator5, Me.lblToolStripCAP})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'lblToolStripDate
        '
        Me.lblToolStripDate.Name = "lblToolStripDate"
        resources.ApplyResources(Me.lblToolStripDate, "lblToolStripDate")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'lblToolStripNUM
        '
        Me.lblToolStripNUM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblToolStripNUM.Name = "lblToolStripNUM"
        resources.ApplyResources(Me.lblToolStripNUM, "lblToolStripNUM")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'lblToolStripCAP
        '
        Me.lblToolStripCAP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblToolStripCAP.Name = "lblToolStripCAP"
        resources.ApplyResources(Me.lblToolStripCAP, "lblToolStripCAP")
        '
        'Timer1
        '
        Me.Timer1.Interval = 60000
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.Tag = ""
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Information"
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'MenuFicSAExportTous
        '
        Me.MenuFicSAExportTous.Name = "MenuFicSAExportTous"
        resources.ApplyResources(Me.MenuFicSAExportTous, "MenuFicSAExportTous")
        '
        'frmSaisieActe
        '
        Me.AllowDrop = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.grpbChoixBMS)
        Me.Controls.Add(Me.MenuStrip1)
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, resources.GetString("$this.HelpString"))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmSaisieActe"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grpbChoixBMS.ResumeLayout(False)
        Me.grpbChoixBMS.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
