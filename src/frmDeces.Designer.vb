<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeces
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ErrorProviderD As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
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
    Friend WithEvents ContextAfficherPhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDCommune As System.Windows.Forms.Label
    Friend WithEvents lblDNomFichier As System.Windows.Forms.Label
    Friend WithEvents LabelD01 As System.Windows.Forms.Label
    Friend WithEvents lstDNumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDNbFiche As System.Windows.Forms.Label
    Friend WithEvents LabelD02 As System.Windows.Forms.Label
    Friend WithEvents txtDTypeActe As System.Windows.Forms.ComboBox
    Friend WithEvents LabelD03 As System.Windows.Forms.Label
    Friend WithEvents txtDJour As System.Windows.Forms.TextBox
    Friend WithEvents txtDMois As System.Windows.Forms.TextBox
    Friend WithEvents txtDAnnee As System.Windows.Forms.TextBox
    Friend WithEvents LabelD04 As System.Windows.Forms.Label
    Friend WithEvents txtDEvaluationDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelD05 As System.Windows.Forms.Label
    Friend WithEvents txtDDateReelle As System.Windows.Forms.TextBox
    Friend WithEvents LabelD06 As System.Windows.Forms.Label
    Friend WithEvents txtDRefActe As System.Windows.Forms.TextBox
    Friend WithEvents LabelD07 As System.Windows.Forms.Label
    Friend WithEvents txtDCheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents LabelD08 As System.Windows.Forms.Label
    Friend WithEvents txtDRefPhoto As System.Windows.Forms.TextBox
    Friend WithEvents LabelD09 As System.Windows.Forms.Label
    Friend WithEvents txtDLieu As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1D As System.Windows.Forms.GroupBox
    Friend WithEvents LabelD1P As System.Windows.Forms.Label
    Friend WithEvents LabelD1N As System.Windows.Forms.Label
    Friend WithEvents LabelD1O As System.Windows.Forms.Label
    Friend WithEvents LabelDSexe As System.Windows.Forms.Label
    Friend WithEvents LabelDLui As System.Windows.Forms.Label
    Friend WithEvents txtDPrenomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDSexe As System.Windows.Forms.TextBox
    Friend WithEvents LabelDPereLui As System.Windows.Forms.Label
    Friend WithEvents txtDPrenomPereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomPereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNotePereLui As System.Windows.Forms.TextBox
    Friend WithEvents LabelDMereLui As System.Windows.Forms.Label
    Friend WithEvents txtDPrenomMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteMereLui As System.Windows.Forms.TextBox
    Friend WithEvents LabelDConjointLui As System.Windows.Forms.Label
    Friend WithEvents txtDPrenomConjointLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomConjointLui As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteConjointLui As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2D As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDTP As System.Windows.Forms.Label
    Friend WithEvents LabelDTN As System.Windows.Forms.Label
    Friend WithEvents LabelDTO As System.Windows.Forms.Label
    Friend WithEvents LabelDT1 As System.Windows.Forms.Label
    Friend WithEvents txtDPrenomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteT1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelDT2 As System.Windows.Forms.Label
    Friend WithEvents txtDPrenomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteT2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelDT3 As System.Windows.Forms.Label
    Friend WithEvents txtDPrenomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteT3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelDT4 As System.Windows.Forms.Label
    Friend WithEvents txtDPrenomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDNoteT4 As System.Windows.Forms.TextBox
    Friend WithEvents LabelD10 As System.Windows.Forms.Label
    Friend WithEvents txtDNoteGene As System.Windows.Forms.TextBox
    Friend WithEvents chkSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents btnDNouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnDValiderFiche As System.Windows.Forms.Button
    Friend WithEvents btnDSupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnDInsererFiche As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProviderD = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.MenuContextClickDroit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextAnnuler = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextCouper = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextCopier = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextColler = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSupprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextSélectionnerTout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextAjoutDico = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextAfficherPhoto = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblDCommune = New System.Windows.Forms.Label()
        Me.lblDNomFichier = New System.Windows.Forms.Label()
        Me.LabelD01 = New System.Windows.Forms.Label()
        Me.lstDNumeroFiche = New System.Windows.Forms.NumericUpDown()
        Me.lblDNbFiche = New System.Windows.Forms.Label()
        Me.LabelD02 = New System.Windows.Forms.Label()
        Me.txtDTypeActe = New System.Windows.Forms.ComboBox()
        Me.LabelD03 = New System.Windows.Forms.Label()
        Me.txtDJour = New System.Windows.Forms.TextBox()
        Me.txtDMois = New System.Windows.Forms.TextBox()
        Me.txtDAnnee = New System.Windows.Forms.TextBox()
        Me.LabelD04 = New System.Windows.Forms.Label()
        Me.txtDEvaluationDate = New System.Windows.Forms.TextBox()
        Me.LabelD05 = New System.Windows.Forms.Label()
        Me.txtDDateReelle = New System.Windows.Forms.TextBox()
        Me.LabelD06 = New System.Windows.Forms.Label()
        Me.txtDRefActe = New System.Windows.Forms.TextBox()
        Me.LabelD07 = New System.Windows.Forms.Label()
        Me.txtDCheminPhoto = New System.Windows.Forms.TextBox()
        Me.LabelD08 = New System.Windows.Forms.Label()
        Me.txtDRefPhoto = New System.Windows.Forms.TextBox()
        Me.LabelD09 = New System.Windows.Forms.Label()
        Me.txtDLieu = New System.Windows.Forms.TextBox()
        Me.GroupBox1D = New System.Windows.Forms.GroupBox()
        Me.LabelD1P = New System.Windows.Forms.Label()
        Me.LabelD1N = New System.Windows.Forms.Label()
        Me.LabelD1O = New System.Windows.Forms.Label()
        Me.LabelDSexe = New System.Windows.Forms.Label()
        Me.LabelDLui = New System.Windows.Forms.Label()
        Me.txtDPrenomLui = New System.Windows.Forms.TextBox()
        Me.txtDNomLui = New System.Windows.Forms.TextBox()
        Me.txtDNoteLui = New System.Windows.Forms.TextBox()
        Me.txtDSexe = New System.Windows.Forms.TextBox()
        Me.LabelDPereLui = New System.Windows.Forms.Label()
        Me.txtDPrenomPereLui = New System.Windows.Forms.TextBox()
        Me.txtDNomPereLui = New System.Windows.Forms.TextBox()
        Me.txtDNotePereLui = New System.Windows.Forms.TextBox()
        Me.LabelDMereLui = New System.Windows.Forms.Label()
        Me.txtDPrenomMereLui = New System.Windows.Forms.TextBox()
        Me.txtDNomMereLui = New System.Windows.Forms.TextBox()
        Me.txtDNoteMereLui = New System.Windows.Forms.TextBox()
        Me.LabelDConjointLui = New System.Windows.Forms.Label()
        Me.txtDPrenomConjointLui = New System.Windows.Forms.TextBox()
        Me.txtDNomConjointLui = New System.Windows.Forms.TextBox()
        Me.txtDNoteConjointLui = New System.Windows.Forms.TextBox()
        Me.GroupBox2D = New System.Windows.Forms.GroupBox()
        Me.LabelDTP = New System.Windows.Forms.Label()
        Me.LabelDTN = New System.Windows.Forms.Label()
        Me.LabelDTO = New System.Windows.Forms.Label()
        Me.LabelDT1 = New System.Windows.Forms.Label()
        Me.txtDPrenomT1 = New System.Windows.Forms.TextBox()
        Me.txtDNomT1 = New System.Windows.Forms.TextBox()
        Me.txtDNoteT1 = New System.Windows.Forms.TextBox()
        Me.LabelDT2 = New System.Windows.Forms.Label()
        Me.txtDPrenomT2 = New System.Windows.Forms.TextBox()
        Me.txtDNomT2 = New System.Windows.Forms.TextBox()
        Me.txtDNoteT2 = New System.Windows.Forms.TextBox()
        Me.LabelDT3 = New System.Windows.Forms.Label()
        Me.txtDPrenomT3 = New System.Windows.Forms.TextBox()
        Me.txtDNomT3 = New System.Windows.Forms.TextBox()
        Me.txtDNoteT3 = New System.Windows.Forms.TextBox()
        Me.LabelDT4 = New System.Windows.Forms.Label()
        Me.txtDPrenomT4 = New System.Windows.Forms.TextBox()
        Me.txtDNomT4 = New System.Windows.Forms.TextBox()
        Me.txtDNoteT4 = New System.Windows.Forms.TextBox()
        Me.LabelD10 = New System.Windows.Forms.Label()
        Me.txtDNoteGene = New System.Windows.Forms.TextBox()
        Me.chkSouvenir = New System.Windows.Forms.CheckBox()
        Me.btnDNouvelleFiche = New System.Windows.Forms.Button()
        Me.btnDValiderFiche = New System.Windows.Forms.Button()
        Me.btnDSupprimerFiche = New System.Windows.Forms.Button()
        Me.btnDInsererFiche = New System.Windows.Forms.Button()
        Me.MenuContextClickDroit.SuspendLayout()
        Me.GroupBox1D.SuspendLayout()
        Me.GroupBox2D.SuspendLayout()
        CType(Me.lstDNumeroFiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProviderD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuContextClickDroit
        '
        Me.MenuContextClickDroit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextAnnuler, Me.ToolStripSeparator1, Me.ContextCouper, Me.ContextCopier, Me.ContextColler, Me.ContextSupprimer, Me.ToolStripSeparator2, Me.ContextSélectionnerTout, Me.ToolStripSeparator3, Me.ContextAjoutDico, Me.ContextAfficherPhoto})
        Me.MenuContextClickDroit.Name = "MenuContextClickDroit"
        Me.MenuContextClickDroit.Size = New System.Drawing.Size(196, 198)
        Me.ContextAnnuler.Name = "ContextAnnuler"
        Me.ContextAnnuler.Size = New System.Drawing.Size(195, 22)
        Me.ContextAnnuler.Text = "Annuler"
        Me.ContextCouper.Name = "ContextCouper"
        Me.ContextCouper.Size = New System.Drawing.Size(195, 22)
        Me.ContextCouper.Text = "Couper"
        Me.ContextCopier.Name = "ContextCopier"
        Me.ContextCopier.Size = New System.Drawing.Size(195, 22)
        Me.ContextCopier.Text = "Copier"
        Me.ContextColler.Name = "ContextColler"
        Me.ContextColler.Size = New System.Drawing.Size(195, 22)
        Me.ContextColler.Text = "Coller"
        Me.ContextSupprimer.Name = "ContextSupprimer"
        Me.ContextSupprimer.Size = New System.Drawing.Size(195, 22)
        Me.ContextSupprimer.Text = "Supprimer"
        Me.ContextSélectionnerTout.Name = "ContextSélectionnerTout"
        Me.ContextSélectionnerTout.Size = New System.Drawing.Size(195, 22)
        Me.ContextSélectionnerTout.Text = "Sélectionner tout"
        Me.ContextAjoutDico.Name = "ContextAjoutDico"
        Me.ContextAjoutDico.Size = New System.Drawing.Size(195, 22)
        Me.ContextAjoutDico.Text = "Ajouter au dictionnaire"
        Me.ContextAfficherPhoto.Name = "ContextAfficherPhoto"
        Me.ContextAfficherPhoto.Size = New System.Drawing.Size(195, 22)
        Me.ContextAfficherPhoto.Text = "Afficher la photo"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(192, 6)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(192, 6)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(192, 6)
        '
        'ErrorProviderD
        '
        Me.ErrorProviderD.ContainerControl = Me
        '
        'lblDCommune
        '
        Me.lblDCommune.AutoSize = True
        Me.lblDCommune.Location = New System.Drawing.Point(1, 8)
        Me.lblDCommune.Name = "lblDCommune"
        Me.lblDCommune.TabIndex = 0
        Me.lblDCommune.Text = "Insee - Commune : "
        '
        'lblDNomFichier
        '
        Me.lblDNomFichier.AutoSize = True
        Me.lblDNomFichier.Location = New System.Drawing.Point(1, 30)
        Me.lblDNomFichier.Name = "lblDNomFichier"
        Me.lblDNomFichier.TabIndex = 1
        Me.lblDNomFichier.Text = "Fichier de travail : "
        Me.ToolTip1.SetToolTip(Me.lblDNomFichier, "Nom de votre fichier de travail")
        '
        'LabelD01
        '
        Me.LabelD01.AutoSize = True
        Me.LabelD01.Location = New System.Drawing.Point(1, 53)
        Me.LabelD01.Name = "LabelD01"
        Me.LabelD01.TabIndex = 2
        Me.LabelD01.Text = "Aller à la fiche "
        '
        'lstDNumeroFiche
        '
        Me.lstDNumeroFiche.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.lstDNumeroFiche, "Saisie Champ <Aller à la fiche>")
        Me.HelpProvider1.SetHelpNavigator(Me.lstDNumeroFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.lstDNumeroFiche, True)
        Me.lstDNumeroFiche.InterceptArrowKeys = False
        Me.lstDNumeroFiche.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.lstDNumeroFiche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lstDNumeroFiche.Location = New System.Drawing.Point(83, 51)
        Me.lstDNumeroFiche.Name = "lstDNumeroFiche"
        Me.lstDNumeroFiche.Size = New System.Drawing.Size(58, 20)
        Me.lstDNumeroFiche.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.lstDNumeroFiche, "Numéro de la fiche affichée : changer ce numéro pour aller à une autre fiche." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Page préc./Page suiv. : fiche suivante/précédente (Maj : 10 fiches, Ctrl : 100 fiches)")
        '
        'lblDNbFiche
        '
        Me.lblDNbFiche.AutoSize = True
        Me.lblDNbFiche.Location = New System.Drawing.Point(145, 53)
        Me.lblDNbFiche.Name = "lblDNbFiche"
        Me.lblDNbFiche.TabIndex = 4
        Me.lblDNbFiche.Text = "/ 0"
        '
        'LabelD02
        '
        Me.LabelD02.AutoSize = True
        Me.LabelD02.Location = New System.Drawing.Point(42, 89)
        Me.LabelD02.Name = "LabelD02"
        Me.LabelD02.TabIndex = 5
        Me.LabelD02.Text = "Type d'acte"
        '
        'txtDTypeActe
        '
        Me.txtDTypeActe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.txtDTypeActe, "Saisie Champ <Type d'acte>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDTypeActe, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDTypeActe, True)
        Me.txtDTypeActe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtDTypeActe.FormattingEnabled = True
        Me.txtDTypeActe.Items.AddRange(New Object() {"Sépulture", "Décès", "Mort pour la France", "Transcription de décès", "Acte divers-décès"})
        Me.txtDTypeActe.Location = New System.Drawing.Point(3, 105)
        Me.txtDTypeActe.Name = "txtDTypeActe"
        Me.txtDTypeActe.Size = New System.Drawing.Size(141, 21)
        Me.txtDTypeActe.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtDTypeActe, "Choisir le type d'acte.")
        '
        'LabelD03
        '
        Me.LabelD03.AutoSize = True
        Me.LabelD03.Location = New System.Drawing.Point(154, 76)
        Me.LabelD03.Name = "LabelD03"
        Me.LabelD03.TabIndex = 7
        Me.LabelD03.Text = "Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(jj mm aaaa)"
        '
        'txtDJour
        '
        Me.txtDJour.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDJour.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDJour, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDJour, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDJour, True)
        Me.txtDJour.Location = New System.Drawing.Point(154, 105)
        Me.txtDJour.Name = "txtDJour"
        Me.txtDJour.Size = New System.Drawing.Size(20, 20)
        Me.txtDJour.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtDJour, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtDMois
        '
        Me.txtDMois.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDMois.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDMois, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDMois, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDMois, True)
        Me.txtDMois.Location = New System.Drawing.Point(178, 105)
        Me.txtDMois.Name = "txtDMois"
        Me.txtDMois.Size = New System.Drawing.Size(40, 20)
        Me.txtDMois.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtDMois, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtDAnnee
        '
        Me.txtDAnnee.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDAnnee.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDAnnee, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDAnnee, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDAnnee, True)
        Me.txtDAnnee.Location = New System.Drawing.Point(222, 105)
        Me.txtDAnnee.Name = "txtDAnnee"
        Me.txtDAnnee.Size = New System.Drawing.Size(40, 20)
        Me.txtDAnnee.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtDAnnee, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'LabelD04
        '
        Me.LabelD04.AutoSize = True
        Me.LabelD04.Location = New System.Drawing.Point(269, 89)
        Me.LabelD04.Name = "LabelD04"
        Me.LabelD04.TabIndex = 11
        Me.LabelD04.Text = "Évaluation de la date (calculée, située entre ...)"
        '
        'txtDEvaluationDate
        '
        Me.txtDEvaluationDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDEvaluationDate.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDEvaluationDate, "Saisie Champ <Evaluation de la date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDEvaluationDate, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDEvaluationDate, True)
        Me.txtDEvaluationDate.Location = New System.Drawing.Point(270, 105)
        Me.txtDEvaluationDate.Name = "txtDEvaluationDate"
        Me.txtDEvaluationDate.Size = New System.Drawing.Size(226, 20)
        Me.txtDEvaluationDate.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtDEvaluationDate, "Donner une explication si la date a été évaluée.")
        '
        'LabelD05
        '
        Me.LabelD05.AutoSize = True
        Me.LabelD05.Location = New System.Drawing.Point(528, 89)
        Me.LabelD05.Name = "LabelD05"
        Me.LabelD05.TabIndex = 13
        Me.LabelD05.Text = "Date réelle (si différente de la date de l'acte)"
        '
        'txtDDateReelle
        '
        Me.txtDDateReelle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDDateReelle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDDateReelle, "Saisie Champ <Date réelle>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDDateReelle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDDateReelle, True)
        Me.txtDDateReelle.Location = New System.Drawing.Point(528, 105)
        Me.txtDDateReelle.Name = "txtDDateReelle"
        Me.txtDDateReelle.Size = New System.Drawing.Size(228, 20)
        Me.txtDDateReelle.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txtDDateReelle, "Date réelle de l'événement, si elle diffère de la date de l'acte." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: né le 12 du mois, hier, ...")
        '
        'LabelD06
        '
        Me.LabelD06.AutoSize = True
        Me.LabelD06.Location = New System.Drawing.Point(40, 130)
        Me.LabelD06.Name = "LabelD06"
        Me.LabelD06.TabIndex = 15
        Me.LabelD06.Text = "N° acte"
        '
        'txtDRefActe
        '
        Me.txtDRefActe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDRefActe.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDRefActe, "Saisie Champ <N° de l'acte>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDRefActe, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDRefActe, True)
        Me.txtDRefActe.Location = New System.Drawing.Point(40, 143)
        Me.txtDRefActe.Name = "txtDRefActe"
        Me.txtDRefActe.Size = New System.Drawing.Size(90, 20)
        Me.txtDRefActe.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtDRefActe, "Entrer le numéro de l'acte inscrit en principe sur le registre.")
        '
        'LabelD07
        '
        Me.LabelD07.AutoSize = True
        Me.LabelD07.Location = New System.Drawing.Point(150, 130)
        Me.LabelD07.Name = "LabelD07"
        Me.LabelD07.TabIndex = 17
        Me.LabelD07.Text = "Chemin où trouver la photo"
        '
        'txtDCheminPhoto
        '
        Me.txtDCheminPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDCheminPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDCheminPhoto, "Saisie Champ <Chemin de la photo>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDCheminPhoto, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDCheminPhoto, True)
        Me.txtDCheminPhoto.Location = New System.Drawing.Point(148, 143)
        Me.txtDCheminPhoto.Name = "txtDCheminPhoto"
        Me.txtDCheminPhoto.Size = New System.Drawing.Size(147, 20)
        Me.txtDCheminPhoto.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.txtDCheminPhoto, "Entrer le chemin où trouver la photo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : AD-23, 4E3256 (la cote seule) ou une adresse http://")
        '
        'LabelD08
        '
        Me.LabelD08.AutoSize = True
        Me.LabelD08.Location = New System.Drawing.Point(337, 130)
        Me.LabelD08.Name = "LabelD08"
        Me.LabelD08.TabIndex = 19
        Me.LabelD08.Text = "Nom de la photo"
        '
        'txtDRefPhoto
        '
        Me.txtDRefPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDRefPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDRefPhoto, "Saisie Champ <Nom de la photo>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDRefPhoto, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDRefPhoto, True)
        Me.txtDRefPhoto.Location = New System.Drawing.Point(305, 143)
        Me.txtDRefPhoto.Name = "txtDRefPhoto"
        Me.txtDRefPhoto.Size = New System.Drawing.Size(230, 20)
        Me.txtDRefPhoto.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.txtDRefPhoto, "Indiquer le nom de la photo ou le numéro de la vue." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : IMA00001, vue 123/456")
        '
        'LabelD09
        '
        Me.LabelD09.AutoSize = True
        Me.LabelD09.Location = New System.Drawing.Point(560, 130)
        Me.LabelD09.Name = "LabelD09"
        Me.LabelD09.TabIndex = 21
        Me.LabelD09.Text = "Lieu du décès"
        '
        'txtDLieu
        '
        Me.txtDLieu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDLieu.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDLieu, "Saisie Champ <Lieu>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDLieu, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDLieu, True)
        Me.txtDLieu.Location = New System.Drawing.Point(545, 143)
        Me.txtDLieu.Name = "txtDLieu"
        Me.txtDLieu.Size = New System.Drawing.Size(211, 20)
        Me.txtDLieu.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtDLieu, "Entrer le lieu (commune, paroisse, hameau) de l'acte.")
        '
        'GroupBox1D
        '
        Me.GroupBox1D.Location = New System.Drawing.Point(3, 164)
        Me.GroupBox1D.Name = "GroupBox1D"
        Me.GroupBox1D.Size = New System.Drawing.Size(760, 120)
        Me.GroupBox1D.TabIndex = 23
        Me.GroupBox1D.Text = "DÉFUNT"
        Me.GroupBox1D.Controls.Add(Me.LabelD1P)
        Me.GroupBox1D.Controls.Add(Me.LabelD1N)
        Me.GroupBox1D.Controls.Add(Me.LabelD1O)
        Me.GroupBox1D.Controls.Add(Me.LabelDSexe)
        Me.GroupBox1D.Controls.Add(Me.LabelDLui)
        Me.GroupBox1D.Controls.Add(Me.txtDPrenomLui)
        Me.GroupBox1D.Controls.Add(Me.txtDNomLui)
        Me.GroupBox1D.Controls.Add(Me.txtDNoteLui)
        Me.GroupBox1D.Controls.Add(Me.txtDSexe)
        Me.GroupBox1D.Controls.Add(Me.LabelDPereLui)
        Me.GroupBox1D.Controls.Add(Me.txtDPrenomPereLui)
        Me.GroupBox1D.Controls.Add(Me.txtDNomPereLui)
        Me.GroupBox1D.Controls.Add(Me.txtDNotePereLui)
        Me.GroupBox1D.Controls.Add(Me.LabelDMereLui)
        Me.GroupBox1D.Controls.Add(Me.txtDPrenomMereLui)
        Me.GroupBox1D.Controls.Add(Me.txtDNomMereLui)
        Me.GroupBox1D.Controls.Add(Me.txtDNoteMereLui)
        Me.GroupBox1D.Controls.Add(Me.LabelDConjointLui)
        Me.GroupBox1D.Controls.Add(Me.txtDPrenomConjointLui)
        Me.GroupBox1D.Controls.Add(Me.txtDNomConjointLui)
        Me.GroupBox1D.Controls.Add(Me.txtDNoteConjointLui)
        '
        'LabelD1P
        '
        Me.LabelD1P.AutoSize = True
        Me.LabelD1P.Location = New System.Drawing.Point(158, 8)
        Me.LabelD1P.Name = "LabelD1P"
        Me.LabelD1P.TabIndex = 24
        Me.LabelD1P.Text = "Prénoms"
        '
        'LabelD1N
        '
        Me.LabelD1N.AutoSize = True
        Me.LabelD1N.Location = New System.Drawing.Point(310, 8)
        Me.LabelD1N.Name = "LabelD1N"
        Me.LabelD1N.TabIndex = 25
        Me.LabelD1N.Text = "Patronyme"
        '
        'LabelD1O
        '
        Me.LabelD1O.AutoSize = True
        Me.LabelD1O.Location = New System.Drawing.Point(489, 8)
        Me.LabelD1O.Name = "LabelD1O"
        Me.LabelD1O.TabIndex = 26
        Me.LabelD1O.Text = "Note (profession, âge, lieu de résidence,...)"
        '
        'LabelDSexe
        '
        Me.LabelDSexe.AutoSize = True
        Me.LabelDSexe.Location = New System.Drawing.Point(716, 8)
        Me.LabelDSexe.Name = "LabelDSexe"
        Me.LabelDSexe.TabIndex = 27
        Me.LabelDSexe.Text = "Sexe"
        '
        'LabelDLui
        '
        Me.LabelDLui.AutoSize = True
        Me.LabelDLui.Location = New System.Drawing.Point(10, 25)
        Me.LabelDLui.Name = "LabelDLui"
        Me.LabelDLui.TabIndex = 28
        Me.LabelDLui.Text = "Défunt"
        '
        'txtDPrenomLui
        '
        Me.txtDPrenomLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDPrenomLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDPrenomLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDPrenomLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDPrenomLui, True)
        Me.txtDPrenomLui.Location = New System.Drawing.Point(94, 21)
        Me.txtDPrenomLui.Name = "txtDPrenomLui"
        Me.txtDPrenomLui.Size = New System.Drawing.Size(182, 20)
        Me.txtDPrenomLui.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtDPrenomLui, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtDNomLui
        '
        Me.txtDNomLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNomLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNomLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNomLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNomLui, True)
        Me.txtDNomLui.Location = New System.Drawing.Point(282, 21)
        Me.txtDNomLui.Name = "txtDNomLui"
        Me.txtDNomLui.Size = New System.Drawing.Size(130, 20)
        Me.txtDNomLui.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.txtDNomLui, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtDNoteLui
        '
        Me.txtDNoteLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNoteLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNoteLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNoteLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNoteLui, True)
        Me.txtDNoteLui.Location = New System.Drawing.Point(418, 21)
        Me.txtDNoteLui.Name = "txtDNoteLui"
        Me.txtDNoteLui.Size = New System.Drawing.Size(290, 20)
        Me.txtDNoteLui.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.txtDNoteLui, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'txtDSexe
        '
        Me.txtDSexe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDSexe.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDSexe, "Saisie Champ <Sexe>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDSexe, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDSexe, True)
        Me.txtDSexe.Location = New System.Drawing.Point(716, 21)
        Me.txtDSexe.Name = "txtDSexe"
        Me.txtDSexe.Size = New System.Drawing.Size(30, 20)
        Me.txtDSexe.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.txtDSexe, "Sexe du défunt : M, F ou ?")
        '
        'LabelDPereLui
        '
        Me.LabelDPereLui.AutoSize = True
        Me.LabelDPereLui.Location = New System.Drawing.Point(10, 49)
        Me.LabelDPereLui.Name = "LabelDPereLui"
        Me.LabelDPereLui.TabIndex = 33
        Me.LabelDPereLui.Text = "Père"
        '
        'txtDPrenomPereLui
        '
        Me.txtDPrenomPereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDPrenomPereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDPrenomPereLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDPrenomPereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDPrenomPereLui, True)
        Me.txtDPrenomPereLui.Location = New System.Drawing.Point(94, 45)
        Me.txtDPrenomPereLui.Name = "txtDPrenomPereLui"
        Me.txtDPrenomPereLui.Size = New System.Drawing.Size(182, 20)
        Me.txtDPrenomPereLui.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.txtDPrenomPereLui, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtDNomPereLui
        '
        Me.txtDNomPereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNomPereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNomPereLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNomPereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNomPereLui, True)
        Me.txtDNomPereLui.Location = New System.Drawing.Point(282, 45)
        Me.txtDNomPereLui.Name = "txtDNomPereLui"
        Me.txtDNomPereLui.Size = New System.Drawing.Size(130, 20)
        Me.txtDNomPereLui.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.txtDNomPereLui, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtDNotePereLui
        '
        Me.txtDNotePereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNotePereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNotePereLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNotePereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNotePereLui, True)
        Me.txtDNotePereLui.Location = New System.Drawing.Point(418, 45)
        Me.txtDNotePereLui.Name = "txtDNotePereLui"
        Me.txtDNotePereLui.Size = New System.Drawing.Size(335, 20)
        Me.txtDNotePereLui.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.txtDNotePereLui, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'LabelDMereLui
        '
        Me.LabelDMereLui.AutoSize = True
        Me.LabelDMereLui.Location = New System.Drawing.Point(10, 73)
        Me.LabelDMereLui.Name = "LabelDMereLui"
        Me.LabelDMereLui.TabIndex = 37
        Me.LabelDMereLui.Text = "Mère"
        '
        'txtDPrenomMereLui
        '
        Me.txtDPrenomMereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDPrenomMereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDPrenomMereLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDPrenomMereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDPrenomMereLui, True)
        Me.txtDPrenomMereLui.Location = New System.Drawing.Point(94, 69)
        Me.txtDPrenomMereLui.Name = "txtDPrenomMereLui"
        Me.txtDPrenomMereLui.Size = New System.Drawing.Size(182, 20)
        Me.txtDPrenomMereLui.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.txtDPrenomMereLui, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtDNomMereLui
        '
        Me.txtDNomMereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNomMereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNomMereLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNomMereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNomMereLui, True)
        Me.txtDNomMereLui.Location = New System.Drawing.Point(282, 69)
        Me.txtDNomMereLui.Name = "txtDNomMereLui"
        Me.txtDNomMereLui.Size = New System.Drawing.Size(130, 20)
        Me.txtDNomMereLui.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.txtDNomMereLui, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtDNoteMereLui
        '
        Me.txtDNoteMereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNoteMereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNoteMereLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNoteMereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNoteMereLui, True)
        Me.txtDNoteMereLui.Location = New System.Drawing.Point(418, 69)
        Me.txtDNoteMereLui.Name = "txtDNoteMereLui"
        Me.txtDNoteMereLui.Size = New System.Drawing.Size(335, 20)
        Me.txtDNoteMereLui.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.txtDNoteMereLui, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'LabelDConjointLui
        '
        Me.LabelDConjointLui.AutoSize = True
        Me.LabelDConjointLui.Location = New System.Drawing.Point(10, 97)
        Me.LabelDConjointLui.Name = "LabelDConjointLui"
        Me.LabelDConjointLui.TabIndex = 41
        Me.LabelDConjointLui.Text = "Conjoint"
        '
        'txtDPrenomConjointLui
        '
        Me.txtDPrenomConjointLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDPrenomConjointLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDPrenomConjointLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDPrenomConjointLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDPrenomConjointLui, True)
        Me.txtDPrenomConjointLui.Location = New System.Drawing.Point(94, 93)
        Me.txtDPrenomConjointLui.Name = "txtDPrenomConjointLui"
        Me.txtDPrenomConjointLui.Size = New System.Drawing.Size(182, 20)
        Me.txtDPrenomConjointLui.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.txtDPrenomConjointLui, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtDNomConjointLui
        '
        Me.txtDNomConjointLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNomConjointLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNomConjointLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNomConjointLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNomConjointLui, True)
        Me.txtDNomConjointLui.Location = New System.Drawing.Point(282, 93)
        Me.txtDNomConjointLui.Name = "txtDNomConjointLui"
        Me.txtDNomConjointLui.Size = New System.Drawing.Size(130, 20)
        Me.txtDNomConjointLui.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.txtDNomConjointLui, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtDNoteConjointLui
        '
        Me.txtDNoteConjointLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNoteConjointLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNoteConjointLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNoteConjointLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNoteConjointLui, True)
        Me.txtDNoteConjointLui.Location = New System.Drawing.Point(418, 93)
        Me.txtDNoteConjointLui.Name = "txtDNoteConjointLui"
        Me.txtDNoteConjointLui.Size = New System.Drawing.Size(335, 20)
        Me.txtDNoteConjointLui.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.txtDNoteConjointLui, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'GroupBox2D
        '
        Me.GroupBox2D.Location = New System.Drawing.Point(3, 288)
        Me.GroupBox2D.Name = "GroupBox2D"
        Me.GroupBox2D.Size = New System.Drawing.Size(760, 120)
        Me.GroupBox2D.TabIndex = 45
        Me.GroupBox2D.Text = "TÉMOINS"
        Me.GroupBox2D.Controls.Add(Me.LabelDTP)
        Me.GroupBox2D.Controls.Add(Me.LabelDTN)
        Me.GroupBox2D.Controls.Add(Me.LabelDTO)
        Me.GroupBox2D.Controls.Add(Me.LabelDT1)
        Me.GroupBox2D.Controls.Add(Me.txtDPrenomT1)
        Me.GroupBox2D.Controls.Add(Me.txtDNomT1)
        Me.GroupBox2D.Controls.Add(Me.txtDNoteT1)
        Me.GroupBox2D.Controls.Add(Me.LabelDT2)
        Me.GroupBox2D.Controls.Add(Me.txtDPrenomT2)
        Me.GroupBox2D.Controls.Add(Me.txtDNomT2)
        Me.GroupBox2D.Controls.Add(Me.txtDNoteT2)
        Me.GroupBox2D.Controls.Add(Me.LabelDT3)
        Me.GroupBox2D.Controls.Add(Me.txtDPrenomT3)
        Me.GroupBox2D.Controls.Add(Me.txtDNomT3)
        Me.GroupBox2D.Controls.Add(Me.txtDNoteT3)
        Me.GroupBox2D.Controls.Add(Me.LabelDT4)
        Me.GroupBox2D.Controls.Add(Me.txtDPrenomT4)
        Me.GroupBox2D.Controls.Add(Me.txtDNomT4)
        Me.GroupBox2D.Controls.Add(Me.txtDNoteT4)
        '
        'LabelDTP
        '
        Me.LabelDTP.AutoSize = True
        Me.LabelDTP.Location = New System.Drawing.Point(158, 8)
        Me.LabelDTP.Name = "LabelDTP"
        Me.LabelDTP.TabIndex = 46
        Me.LabelDTP.Text = "Prénoms"
        '
        'LabelDTN
        '
        Me.LabelDTN.AutoSize = True
        Me.LabelDTN.Location = New System.Drawing.Point(310, 8)
        Me.LabelDTN.Name = "LabelDTN"
        Me.LabelDTN.TabIndex = 47
        Me.LabelDTN.Text = "Patronyme"
        '
        'LabelDTO
        '
        Me.LabelDTO.AutoSize = True
        Me.LabelDTO.Location = New System.Drawing.Point(489, 8)
        Me.LabelDTO.Name = "LabelDTO"
        Me.LabelDTO.TabIndex = 48
        Me.LabelDTO.Text = "Note (profession, âge, lieu de résidence,...)"
        '
        'LabelDT1
        '
        Me.LabelDT1.AutoSize = True
        Me.LabelDT1.Location = New System.Drawing.Point(10, 25)
        Me.LabelDT1.Name = "LabelDT1"
        Me.LabelDT1.TabIndex = 49
        Me.LabelDT1.Text = "Témoin 1"
        '
        'txtDPrenomT1
        '
        Me.txtDPrenomT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDPrenomT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDPrenomT1, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDPrenomT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDPrenomT1, True)
        Me.txtDPrenomT1.Location = New System.Drawing.Point(94, 21)
        Me.txtDPrenomT1.Name = "txtDPrenomT1"
        Me.txtDPrenomT1.Size = New System.Drawing.Size(182, 20)
        Me.txtDPrenomT1.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.txtDPrenomT1, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtDNomT1
        '
        Me.txtDNomT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNomT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNomT1, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNomT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNomT1, True)
        Me.txtDNomT1.Location = New System.Drawing.Point(282, 21)
        Me.txtDNomT1.Name = "txtDNomT1"
        Me.txtDNomT1.Size = New System.Drawing.Size(130, 20)
        Me.txtDNomT1.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.txtDNomT1, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtDNoteT1
        '
        Me.txtDNoteT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNoteT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNoteT1, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNoteT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNoteT1, True)
        Me.txtDNoteT1.Location = New System.Drawing.Point(418, 21)
        Me.txtDNoteT1.Name = "txtDNoteT1"
        Me.txtDNoteT1.Size = New System.Drawing.Size(335, 20)
        Me.txtDNoteT1.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.txtDNoteT1, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'LabelDT2
        '
        Me.LabelDT2.AutoSize = True
        Me.LabelDT2.Location = New System.Drawing.Point(10, 49)
        Me.LabelDT2.Name = "LabelDT2"
        Me.LabelDT2.TabIndex = 53
        Me.LabelDT2.Text = "Témoin 2"
        '
        'txtDPrenomT2
        '
        Me.txtDPrenomT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDPrenomT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDPrenomT2, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDPrenomT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDPrenomT2, True)
        Me.txtDPrenomT2.Location = New System.Drawing.Point(94, 45)
        Me.txtDPrenomT2.Name = "txtDPrenomT2"
        Me.txtDPrenomT2.Size = New System.Drawing.Size(182, 20)
        Me.txtDPrenomT2.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.txtDPrenomT2, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtDNomT2
        '
        Me.txtDNomT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNomT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNomT2, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNomT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNomT2, True)
        Me.txtDNomT2.Location = New System.Drawing.Point(282, 45)
        Me.txtDNomT2.Name = "txtDNomT2"
        Me.txtDNomT2.Size = New System.Drawing.Size(130, 20)
        Me.txtDNomT2.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.txtDNomT2, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtDNoteT2
        '
        Me.txtDNoteT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNoteT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNoteT2, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNoteT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNoteT2, True)
        Me.txtDNoteT2.Location = New System.Drawing.Point(418, 45)
        Me.txtDNoteT2.Name = "txtDNoteT2"
        Me.txtDNoteT2.Size = New System.Drawing.Size(335, 20)
        Me.txtDNoteT2.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.txtDNoteT2, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'LabelDT3
        '
        Me.LabelDT3.AutoSize = True
        Me.LabelDT3.Location = New System.Drawing.Point(10, 73)
        Me.LabelDT3.Name = "LabelDT3"
        Me.LabelDT3.TabIndex = 57
        Me.LabelDT3.Text = "Témoin 3"
        '
        'txtDPrenomT3
        '
        Me.txtDPrenomT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDPrenomT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDPrenomT3, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDPrenomT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDPrenomT3, True)
        Me.txtDPrenomT3.Location = New System.Drawing.Point(94, 69)
        Me.txtDPrenomT3.Name = "txtDPrenomT3"
        Me.txtDPrenomT3.Size = New System.Drawing.Size(182, 20)
        Me.txtDPrenomT3.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.txtDPrenomT3, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtDNomT3
        '
        Me.txtDNomT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNomT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNomT3, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNomT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNomT3, True)
        Me.txtDNomT3.Location = New System.Drawing.Point(282, 69)
        Me.txtDNomT3.Name = "txtDNomT3"
        Me.txtDNomT3.Size = New System.Drawing.Size(130, 20)
        Me.txtDNomT3.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.txtDNomT3, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtDNoteT3
        '
        Me.txtDNoteT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNoteT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNoteT3, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNoteT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNoteT3, True)
        Me.txtDNoteT3.Location = New System.Drawing.Point(418, 69)
        Me.txtDNoteT3.Name = "txtDNoteT3"
        Me.txtDNoteT3.Size = New System.Drawing.Size(335, 20)
        Me.txtDNoteT3.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.txtDNoteT3, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'LabelDT4
        '
        Me.LabelDT4.AutoSize = True
        Me.LabelDT4.Location = New System.Drawing.Point(10, 97)
        Me.LabelDT4.Name = "LabelDT4"
        Me.LabelDT4.TabIndex = 61
        Me.LabelDT4.Text = "Témoin 4"
        '
        'txtDPrenomT4
        '
        Me.txtDPrenomT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDPrenomT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDPrenomT4, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDPrenomT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDPrenomT4, True)
        Me.txtDPrenomT4.Location = New System.Drawing.Point(94, 93)
        Me.txtDPrenomT4.Name = "txtDPrenomT4"
        Me.txtDPrenomT4.Size = New System.Drawing.Size(182, 20)
        Me.txtDPrenomT4.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.txtDPrenomT4, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtDNomT4
        '
        Me.txtDNomT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNomT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNomT4, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNomT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNomT4, True)
        Me.txtDNomT4.Location = New System.Drawing.Point(282, 93)
        Me.txtDNomT4.Name = "txtDNomT4"
        Me.txtDNomT4.Size = New System.Drawing.Size(130, 20)
        Me.txtDNomT4.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.txtDNomT4, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtDNoteT4
        '
        Me.txtDNoteT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNoteT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNoteT4, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNoteT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNoteT4, True)
        Me.txtDNoteT4.Location = New System.Drawing.Point(418, 93)
        Me.txtDNoteT4.Name = "txtDNoteT4"
        Me.txtDNoteT4.Size = New System.Drawing.Size(335, 20)
        Me.txtDNoteT4.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.txtDNoteT4, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'LabelD10
        '
        Me.LabelD10.AutoSize = True
        Me.LabelD10.Location = New System.Drawing.Point(293, 414)
        Me.LabelD10.Name = "LabelD10"
        Me.LabelD10.TabIndex = 65
        Me.LabelD10.Text = "Note générale de l'acte"
        '
        'txtDNoteGene
        '
        Me.txtDNoteGene.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDNoteGene.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtDNoteGene, "Saisie Champ <Note générale>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDNoteGene, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtDNoteGene, True)
        Me.txtDNoteGene.Multiline = True
        Me.txtDNoteGene.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDNoteGene.Location = New System.Drawing.Point(14, 429)
        Me.txtDNoteGene.Name = "txtDNoteGene"
        Me.txtDNoteGene.Size = New System.Drawing.Size(742, 48)
        Me.txtDNoteGene.TabIndex = 66
        Me.ToolTip1.SetToolTip(Me.txtDNoteGene, "Note générale sur l'acte (plusieurs lignes possibles).")
        '
        'chkSouvenir
        '
        Me.chkSouvenir.AutoSize = True
        Me.chkSouvenir.UseVisualStyleBackColor = True
        Me.chkSouvenir.Location = New System.Drawing.Point(14, 490)
        Me.chkSouvenir.Name = "chkSouvenir"
        Me.chkSouvenir.Size = New System.Drawing.Size(150, 17)
        Me.chkSouvenir.TabIndex = 67
        Me.chkSouvenir.Text = "Se souvenir de cette fiche"
        Me.ToolTip1.SetToolTip(Me.chkSouvenir, "Cocher pour retrouver facilement cette fiche.")
        '
        'btnDNouvelleFiche
        '
        Me.btnDNouvelleFiche.BackColor = System.Drawing.Color.Silver
        Me.btnDNouvelleFiche.UseVisualStyleBackColor = False
        Me.btnDNouvelleFiche.Location = New System.Drawing.Point(177, 484)
        Me.btnDNouvelleFiche.Name = "btnDNouvelleFiche"
        Me.btnDNouvelleFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnDNouvelleFiche.TabIndex = 68
        Me.btnDNouvelleFiche.Text = "Nouvelle fiche"
        Me.ToolTip1.SetToolTip(Me.btnDNouvelleFiche, "Création d'une nouvelle fiche à la fin du fichier." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : F11")
        '
        'btnDValiderFiche
        '
        Me.btnDValiderFiche.BackColor = System.Drawing.Color.Silver
        Me.btnDValiderFiche.UseVisualStyleBackColor = False
        Me.btnDValiderFiche.Location = New System.Drawing.Point(292, 484)
        Me.btnDValiderFiche.Name = "btnDValiderFiche"
        Me.btnDValiderFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnDValiderFiche.TabIndex = 69
        Me.btnDValiderFiche.Text = "Valider cette fiche"
        Me.ToolTip1.SetToolTip(Me.btnDValiderFiche, "Valide et sauvegarde cette fiche dans le fichier." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : F12")
        '
        'btnDSupprimerFiche
        '
        Me.btnDSupprimerFiche.BackColor = System.Drawing.Color.Silver
        Me.btnDSupprimerFiche.UseVisualStyleBackColor = False
        Me.btnDSupprimerFiche.Location = New System.Drawing.Point(407, 484)
        Me.btnDSupprimerFiche.Name = "btnDSupprimerFiche"
        Me.btnDSupprimerFiche.Size = New System.Drawing.Size(116, 26)
        Me.btnDSupprimerFiche.TabIndex = 70
        Me.btnDSupprimerFiche.Text = "Supprimer cette fiche"
        Me.ToolTip1.SetToolTip(Me.btnDSupprimerFiche, "Supprime définitivement cette fiche, une confirmation vous sera demandée." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : Echap")
        '
        'btnDInsererFiche
        '
        Me.btnDInsererFiche.BackColor = System.Drawing.Color.Silver
        Me.btnDInsererFiche.UseVisualStyleBackColor = False
        Me.btnDInsererFiche.Location = New System.Drawing.Point(536, 484)
        Me.btnDInsererFiche.Name = "btnDInsererFiche"
        Me.btnDInsererFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnDInsererFiche.TabIndex = 71
        Me.btnDInsererFiche.Text = "Insérer une fiche"
        Me.ToolTip1.SetToolTip(Me.btnDInsererFiche, "Insertion à cette position d'une nouvelle fiche.")
        '
        'frmDeces
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(774, 516)
        Me.Controls.Add(Me.lblDCommune)
        Me.Controls.Add(Me.lblDNomFichier)
        Me.Controls.Add(Me.LabelD01)
        Me.Controls.Add(Me.lstDNumeroFiche)
        Me.Controls.Add(Me.lblDNbFiche)
        Me.Controls.Add(Me.LabelD02)
        Me.Controls.Add(Me.txtDTypeActe)
        Me.Controls.Add(Me.LabelD03)
        Me.Controls.Add(Me.txtDJour)
        Me.Controls.Add(Me.txtDMois)
        Me.Controls.Add(Me.txtDAnnee)
        Me.Controls.Add(Me.LabelD04)
        Me.Controls.Add(Me.txtDEvaluationDate)
        Me.Controls.Add(Me.LabelD05)
        Me.Controls.Add(Me.txtDDateReelle)
        Me.Controls.Add(Me.LabelD06)
        Me.Controls.Add(Me.txtDRefActe)
        Me.Controls.Add(Me.LabelD07)
        Me.Controls.Add(Me.txtDCheminPhoto)
        Me.Controls.Add(Me.LabelD08)
        Me.Controls.Add(Me.txtDRefPhoto)
        Me.Controls.Add(Me.LabelD09)
        Me.Controls.Add(Me.txtDLieu)
        Me.Controls.Add(Me.GroupBox1D)
        Me.Controls.Add(Me.GroupBox2D)
        Me.Controls.Add(Me.LabelD10)
        Me.Controls.Add(Me.txtDNoteGene)
        Me.Controls.Add(Me.chkSouvenir)
        Me.Controls.Add(Me.btnDNouvelleFiche)
        Me.Controls.Add(Me.btnDValiderFiche)
        Me.Controls.Add(Me.btnDSupprimerFiche)
        Me.Controls.Add(Me.btnDInsererFiche)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "Fiche Décès")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmDeces"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Décès"
        Me.ToolTip1.SetToolTip(Me, "Formulaire utilisé pour les actes paroissiaux et de l'état-civil du genre :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sépulture, décès, mort pour la France, transcription, etc...")
        Me.MenuContextClickDroit.ResumeLayout(False)
        Me.GroupBox1D.ResumeLayout(False)
        Me.GroupBox1D.PerformLayout()
        Me.GroupBox2D.ResumeLayout(False)
        Me.GroupBox2D.PerformLayout()
        CType(Me.lstDNumeroFiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProviderD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
