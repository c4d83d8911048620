<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNaissance
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ErrorProviderN As System.Windows.Forms.ErrorProvider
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
    Friend WithEvents lblNCommune As System.Windows.Forms.Label
    Friend WithEvents lblNNomFichier As System.Windows.Forms.Label
    Friend WithEvents LabelN01 As System.Windows.Forms.Label
    Friend WithEvents lstNNumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNNbFiche As System.Windows.Forms.Label
    Friend WithEvents LabelN02 As System.Windows.Forms.Label
    Friend WithEvents txtNTypeActe As System.Windows.Forms.ComboBox
    Friend WithEvents LabelN03 As System.Windows.Forms.Label
    Friend WithEvents txtNJour As System.Windows.Forms.TextBox
    Friend WithEvents txtNMois As System.Windows.Forms.TextBox
    Friend WithEvents txtNAnnee As System.Windows.Forms.TextBox
    Friend WithEvents LabelN04 As System.Windows.Forms.Label
    Friend WithEvents txtNEvaluationDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelN05 As System.Windows.Forms.Label
    Friend WithEvents txtNDateReelle As System.Windows.Forms.TextBox
    Friend WithEvents LabelN06 As System.Windows.Forms.Label
    Friend WithEvents txtNRefActe As System.Windows.Forms.TextBox
    Friend WithEvents LabelN07 As System.Windows.Forms.Label
    Friend WithEvents txtNCheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents LabelN08 As System.Windows.Forms.Label
    Friend WithEvents txtNRefPhoto As System.Windows.Forms.TextBox
    Friend WithEvents LabelN09 As System.Windows.Forms.Label
    Friend WithEvents txtNLieu As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1N As System.Windows.Forms.GroupBox
    Friend WithEvents LabelN1P As System.Windows.Forms.Label
    Friend WithEvents LabelN1N As System.Windows.Forms.Label
    Friend WithEvents LabelN1O As System.Windows.Forms.Label
    Friend WithEvents LabelNLui As System.Windows.Forms.Label
    Friend WithEvents txtNPrenomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomLui As System.Windows.Forms.TextBox
    Friend WithEvents LabelNSexe As System.Windows.Forms.Label
    Friend WithEvents txtNSexe As System.Windows.Forms.TextBox
    Friend WithEvents LabelNPereLui As System.Windows.Forms.Label
    Friend WithEvents txtNPrenomPereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomPereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNNotePereLui As System.Windows.Forms.TextBox
    Friend WithEvents LabelNMereLui As System.Windows.Forms.Label
    Friend WithEvents txtNPrenomMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomMereLui As System.Windows.Forms.TextBox
    Friend WithEvents txtNNoteMereLui As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2N As System.Windows.Forms.GroupBox
    Friend WithEvents LabelNTP As System.Windows.Forms.Label
    Friend WithEvents LabelNTN As System.Windows.Forms.Label
    Friend WithEvents LabelNTO As System.Windows.Forms.Label
    Friend WithEvents LabelNT1 As System.Windows.Forms.Label
    Friend WithEvents txtNPrenomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNoteT1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNT2 As System.Windows.Forms.Label
    Friend WithEvents txtNPrenomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNoteT2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNT3 As System.Windows.Forms.Label
    Friend WithEvents txtNPrenomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNoteT3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNT4 As System.Windows.Forms.Label
    Friend WithEvents txtNPrenomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtNNoteT4 As System.Windows.Forms.TextBox
    Friend WithEvents LabelN10 As System.Windows.Forms.Label
    Friend WithEvents txtNNoteGene As System.Windows.Forms.TextBox
    Friend WithEvents chkSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents btnNNouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnNValiderFiche As System.Windows.Forms.Button
    Friend WithEvents btnNSupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnNInsererFiche As System.Windows.Forms.Button
    Friend WithEvents btnNFrereSoeur As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProviderN = New System.Windows.Forms.ErrorProvider(Me.components)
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
        Me.lblNCommune = New System.Windows.Forms.Label()
        Me.lblNNomFichier = New System.Windows.Forms.Label()
        Me.LabelN01 = New System.Windows.Forms.Label()
        Me.lstNNumeroFiche = New System.Windows.Forms.NumericUpDown()
        Me.lblNNbFiche = New System.Windows.Forms.Label()
        Me.LabelN02 = New System.Windows.Forms.Label()
        Me.txtNTypeActe = New System.Windows.Forms.ComboBox()
        Me.LabelN03 = New System.Windows.Forms.Label()
        Me.txtNJour = New System.Windows.Forms.TextBox()
        Me.txtNMois = New System.Windows.Forms.TextBox()
        Me.txtNAnnee = New System.Windows.Forms.TextBox()
        Me.LabelN04 = New System.Windows.Forms.Label()
        Me.txtNEvaluationDate = New System.Windows.Forms.TextBox()
        Me.LabelN05 = New System.Windows.Forms.Label()
        Me.txtNDateReelle = New System.Windows.Forms.TextBox()
        Me.LabelN06 = New System.Windows.Forms.Label()
        Me.txtNRefActe = New System.Windows.Forms.TextBox()
        Me.LabelN07 = New System.Windows.Forms.Label()
        Me.txtNCheminPhoto = New System.Windows.Forms.TextBox()
        Me.LabelN08 = New System.Windows.Forms.Label()
        Me.txtNRefPhoto = New System.Windows.Forms.TextBox()
        Me.LabelN09 = New System.Windows.Forms.Label()
        Me.txtNLieu = New System.Windows.Forms.TextBox()
        Me.GroupBox1N = New System.Windows.Forms.GroupBox()
        Me.LabelN1P = New System.Windows.Forms.Label()
        Me.LabelN1N = New System.Windows.Forms.Label()
        Me.LabelN1O = New System.Windows.Forms.Label()
        Me.LabelNLui = New System.Windows.Forms.Label()
        Me.txtNPrenomLui = New System.Windows.Forms.TextBox()
        Me.txtNNomLui = New System.Windows.Forms.TextBox()
        Me.LabelNSexe = New System.Windows.Forms.Label()
        Me.txtNSexe = New System.Windows.Forms.TextBox()
        Me.LabelNPereLui = New System.Windows.Forms.Label()
        Me.txtNPrenomPereLui = New System.Windows.Forms.TextBox()
        Me.txtNNomPereLui = New System.Windows.Forms.TextBox()
        Me.txtNNotePereLui = New System.Windows.Forms.TextBox()
        Me.LabelNMereLui = New System.Windows.Forms.Label()
        Me.txtNPrenomMereLui = New System.Windows.Forms.TextBox()
        Me.txtNNomMereLui = New System.Windows.Forms.TextBox()
        Me.txtNNoteMereLui = New System.Windows.Forms.TextBox()
        Me.GroupBox2N = New System.Windows.Forms.GroupBox()
        Me.LabelNTP = New System.Windows.Forms.Label()
        Me.LabelNTN = New System.Windows.Forms.Label()
        Me.LabelNTO = New System.Windows.Forms.Label()
        Me.LabelNT1 = New System.Windows.Forms.Label()
        Me.txtNPrenomT1 = New System.Windows.Forms.TextBox()
        Me.txtNNomT1 = New System.Windows.Forms.TextBox()
        Me.txtNNoteT1 = New System.Windows.Forms.TextBox()
        Me.LabelNT2 = New System.Windows.Forms.Label()
        Me.txtNPrenomT2 = New System.Windows.Forms.TextBox()
        Me.txtNNomT2 = New System.Windows.Forms.TextBox()
        Me.txtNNoteT2 = New System.Windows.Forms.TextBox()
        Me.LabelNT3 = New System.Windows.Forms.Label()
        Me.txtNPrenomT3 = New System.Windows.Forms.TextBox()
        Me.txtNNomT3 = New System.Windows.Forms.TextBox()
        Me.txtNNoteT3 = New System.Windows.Forms.TextBox()
        Me.LabelNT4 = New System.Windows.Forms.Label()
        Me.txtNPrenomT4 = New System.Windows.Forms.TextBox()
        Me.txtNNomT4 = New System.Windows.Forms.TextBox()
        Me.txtNNoteT4 = New System.Windows.Forms.TextBox()
        Me.LabelN10 = New System.Windows.Forms.Label()
        Me.txtNNoteGene = New System.Windows.Forms.TextBox()
        Me.chkSouvenir = New System.Windows.Forms.CheckBox()
        Me.btnNNouvelleFiche = New System.Windows.Forms.Button()
        Me.btnNValiderFiche = New System.Windows.Forms.Button()
        Me.btnNSupprimerFiche = New System.Windows.Forms.Button()
        Me.btnNInsererFiche = New System.Windows.Forms.Button()
        Me.btnNFrereSoeur = New System.Windows.Forms.Button()
        Me.MenuContextClickDroit.SuspendLayout()
        Me.GroupBox1N.SuspendLayout()
        Me.GroupBox2N.SuspendLayout()
        CType(Me.lstNNumeroFiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProviderN, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'ErrorProviderN
        '
        Me.ErrorProviderN.ContainerControl = Me
        '
        'lblNCommune
        '
        Me.lblNCommune.AutoSize = True
        Me.lblNCommune.Location = New System.Drawing.Point(1, 8)
        Me.lblNCommune.Name = "lblNCommune"
        Me.lblNCommune.TabIndex = 0
        Me.lblNCommune.Text = "Insee - Commune : "
        '
        'lblNNomFichier
        '
        Me.lblNNomFichier.AutoSize = True
        Me.lblNNomFichier.Location = New System.Drawing.Point(1, 30)
        Me.lblNNomFichier.Name = "lblNNomFichier"
        Me.lblNNomFichier.TabIndex = 1
        Me.lblNNomFichier.Text = "Fichier de travail : "
        Me.ToolTip1.SetToolTip(Me.lblNNomFichier, "Nom de votre fichier de travail")
        '
        'LabelN01
        '
        Me.LabelN01.AutoSize = True
        Me.LabelN01.Location = New System.Drawing.Point(1, 53)
        Me.LabelN01.Name = "LabelN01"
        Me.LabelN01.TabIndex = 2
        Me.LabelN01.Text = "Aller à la fiche "
        '
        'lstNNumeroFiche
        '
        Me.lstNNumeroFiche.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.lstNNumeroFiche, "Saisie Champ <Aller à la fiche>")
        Me.HelpProvider1.SetHelpNavigator(Me.lstNNumeroFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.lstNNumeroFiche, True)
        Me.lstNNumeroFiche.InterceptArrowKeys = False
        Me.lstNNumeroFiche.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.lstNNumeroFiche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lstNNumeroFiche.Location = New System.Drawing.Point(83, 51)
        Me.lstNNumeroFiche.Name = "lstNNumeroFiche"
        Me.lstNNumeroFiche.Size = New System.Drawing.Size(58, 20)
        Me.lstNNumeroFiche.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.lstNNumeroFiche, "Numéro de la fiche affichée : changer ce numéro pour aller à une autre fiche." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Page préc./Page suiv. : fiche suivante/précédente (Maj : 10 fiches, Ctrl : 100 fiches)")
        '
        'lblNNbFiche
        '
        Me.lblNNbFiche.AutoSize = True
        Me.lblNNbFiche.Location = New System.Drawing.Point(145, 53)
        Me.lblNNbFiche.Name = "lblNNbFiche"
        Me.lblNNbFiche.TabIndex = 4
        Me.lblNNbFiche.Text = "/ 0"
        '
        'LabelN02
        '
        Me.LabelN02.AutoSize = True
        Me.LabelN02.Location = New System.Drawing.Point(42, 89)
        Me.LabelN02.Name = "LabelN02"
        Me.LabelN02.TabIndex = 5
        Me.LabelN02.Text = "Type d'acte"
        '
        'txtNTypeActe
        '
        Me.txtNTypeActe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.txtNTypeActe, "Saisie Champ <Type d'acte>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNTypeActe, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNTypeActe, True)
        Me.txtNTypeActe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtNTypeActe.FormattingEnabled = True
        Me.txtNTypeActe.Items.AddRange(New Object() {"Baptême", "Naissance", "Reconnaissance", "Acte divers-naissance"})
        Me.txtNTypeActe.Location = New System.Drawing.Point(3, 105)
        Me.txtNTypeActe.Name = "txtNTypeActe"
        Me.txtNTypeActe.Size = New System.Drawing.Size(141, 21)
        Me.txtNTypeActe.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtNTypeActe, "Choisir le type d'acte.")
        '
        'LabelN03
        '
        Me.LabelN03.AutoSize = True
        Me.LabelN03.Location = New System.Drawing.Point(154, 76)
        Me.LabelN03.Name = "LabelN03"
        Me.LabelN03.TabIndex = 7
        Me.LabelN03.Text = "Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(jj mm aaaa)"
        '
        'txtNJour
        '
        Me.txtNJour.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNJour.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNJour, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNJour, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNJour, True)
        Me.txtNJour.Location = New System.Drawing.Point(154, 105)
        Me.txtNJour.Name = "txtNJour"
        Me.txtNJour.Size = New System.Drawing.Size(20, 20)
        Me.txtNJour.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtNJour, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtNMois
        '
        Me.txtNMois.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNMois.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNMois, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNMois, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNMois, True)
        Me.txtNMois.Location = New System.Drawing.Point(178, 105)
        Me.txtNMois.Name = "txtNMois"
        Me.txtNMois.Size = New System.Drawing.Size(40, 20)
        Me.txtNMois.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtNMois, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtNAnnee
        '
        Me.txtNAnnee.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNAnnee.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNAnnee, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNAnnee, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNAnnee, True)
        Me.txtNAnnee.Location = New System.Drawing.Point(222, 105)
        Me.txtNAnnee.Name = "txtNAnnee"
        Me.txtNAnnee.Size = New System.Drawing.Size(40, 20)
        Me.txtNAnnee.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtNAnnee, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'LabelN04
        '
        Me.LabelN04.AutoSize = True
        Me.LabelN04.Location = New System.Drawing.Point(269, 89)
        Me.LabelN04.Name = "LabelN04"
        Me.LabelN04.TabIndex = 11
        Me.LabelN04.Text = "Évaluation de la date (calculée, située entre ...)"
        '
        'txtNEvaluationDate
        '
        Me.txtNEvaluationDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNEvaluationDate.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNEvaluationDate, "Saisie Champ <Evaluation de la date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNEvaluationDate, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNEvaluationDate, True)
        Me.txtNEvaluationDate.Location = New System.Drawing.Point(270, 105)
        Me.txtNEvaluationDate.Name = "txtNEvaluationDate"
        Me.txtNEvaluationDate.Size = New System.Drawing.Size(226, 20)
        Me.txtNEvaluationDate.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtNEvaluationDate, "Donner une explication si la date a été évaluée.")
        '
        'LabelN05
        '
        Me.LabelN05.AutoSize = True
        Me.LabelN05.Location = New System.Drawing.Point(528, 89)
        Me.LabelN05.Name = "LabelN05"
        Me.LabelN05.TabIndex = 13
        Me.LabelN05.Text = "Date réelle (si différente de la date de l'acte)"
        '
        'txtNDateReelle
        '
        Me.txtNDateReelle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNDateReelle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNDateReelle, "Saisie Champ <Date réelle>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNDateReelle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNDateReelle, True)
        Me.txtNDateReelle.Location = New System.Drawing.Point(528, 105)
        Me.txtNDateReelle.Name = "txtNDateReelle"
        Me.txtNDateReelle.Size = New System.Drawing.Size(228, 20)
        Me.txtNDateReelle.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txtNDateReelle, "Date réelle de l'événement, si elle diffère de la date de l'acte." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: né le 12 du mois, hier, ...")
        '
        'LabelN06
        '
        Me.LabelN06.AutoSize = True
        Me.LabelN06.Location = New System.Drawing.Point(40, 130)
        Me.LabelN06.Name = "LabelN06"
        Me.LabelN06.TabIndex = 15
        Me.LabelN06.Text = "N° acte"
        '
        'txtNRefActe
        '
        Me.txtNRefActe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNRefActe.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNRefActe, "Saisie Champ <N° de l'acte>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNRefActe, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNRefActe, True)
        Me.txtNRefActe.Location = New System.Drawing.Point(40, 143)
        Me.txtNRefActe.Name = "txtNRefActe"
        Me.txtNRefActe.Size = New System.Drawing.Size(90, 20)
        Me.txtNRefActe.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtNRefActe, "Entrer le numéro de l'acte inscrit en principe sur le registre.")
        '
        'LabelN07
        '
        Me.LabelN07.AutoSize = True
        Me.LabelN07.Location = New System.Drawing.Point(150, 130)
        Me.LabelN07.Name = "LabelN07"
        Me.LabelN07.TabIndex = 17
        Me.LabelN07.Text = "Chemin où trouver la photo"
        '
        'txtNCheminPhoto
        '
        Me.txtNCheminPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNCheminPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNCheminPhoto, "Saisie Champ <Chemin de la photo>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNCheminPhoto, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNCheminPhoto, True)
        Me.txtNCheminPhoto.Location = New System.Drawing.Point(148, 143)
        Me.txtNCheminPhoto.Name = "txtNCheminPhoto"
        Me.txtNCheminPhoto.Size = New System.Drawing.Size(147, 20)
        Me.txtNCheminPhoto.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.txtNCheminPhoto, "Entrer le chemin où trouver la photo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : AD-23, 4E3256 (la cote seule) ou une adresse http://")
        '
        'LabelN08
        '
        Me.LabelN08.AutoSize = True
        Me.LabelN08.Location = New System.Drawing.Point(337, 130)
        Me.LabelN08.Name = "LabelN08"
        Me.LabelN08.TabIndex = 19
        Me.LabelN08.Text = "Nom de la photo"
        '
        'txtNRefPhoto
        '
        Me.txtNRefPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNRefPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNRefPhoto, "Saisie Champ <Nom de la photo>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNRefPhoto, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNRefPhoto, True)
        Me.txtNRefPhoto.Location = New System.Drawing.Point(305, 143)
        Me.txtNRefPhoto.Name = "txtNRefPhoto"
        Me.txtNRefPhoto.Size = New System.Drawing.Size(230, 20)
        Me.txtNRefPhoto.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.txtNRefPhoto, "Indiquer le nom de la photo ou le numéro de la vue." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : IMA00001, vue 123/456")
        '
        'LabelN09
        '
        Me.LabelN09.AutoSize = True
        Me.LabelN09.Location = New System.Drawing.Point(560, 130)
        Me.LabelN09.Name = "LabelN09"
        Me.LabelN09.TabIndex = 21
        Me.LabelN09.Text = "Lieu de l'acte"
        '
        'txtNLieu
        '
        Me.txtNLieu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNLieu.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNLieu, "Saisie Champ <Lieu>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNLieu, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNLieu, True)
        Me.txtNLieu.Location = New System.Drawing.Point(545, 143)
        Me.txtNLieu.Name = "txtNLieu"
        Me.txtNLieu.Size = New System.Drawing.Size(211, 20)
        Me.txtNLieu.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtNLieu, "Entrer le lieu (commune, paroisse, hameau) de l'acte.")
        '
        'GroupBox1N
        '
        Me.GroupBox1N.Location = New System.Drawing.Point(3, 164)
        Me.GroupBox1N.Name = "GroupBox1N"
        Me.GroupBox1N.Size = New System.Drawing.Size(760, 96)
        Me.GroupBox1N.TabIndex = 23
        Me.GroupBox1N.Text = "ENFANT"
        Me.GroupBox1N.Controls.Add(Me.LabelN1P)
        Me.GroupBox1N.Controls.Add(Me.LabelN1N)
        Me.GroupBox1N.Controls.Add(Me.LabelN1O)
        Me.GroupBox1N.Controls.Add(Me.LabelNLui)
        Me.GroupBox1N.Controls.Add(Me.txtNPrenomLui)
        Me.GroupBox1N.Controls.Add(Me.txtNNomLui)
        Me.GroupBox1N.Controls.Add(Me.LabelNSexe)
        Me.GroupBox1N.Controls.Add(Me.txtNSexe)
        Me.GroupBox1N.Controls.Add(Me.LabelNPereLui)
        Me.GroupBox1N.Controls.Add(Me.txtNPrenomPereLui)
        Me.GroupBox1N.Controls.Add(Me.txtNNomPereLui)
        Me.GroupBox1N.Controls.Add(Me.txtNNotePereLui)
        Me.GroupBox1N.Controls.Add(Me.LabelNMereLui)
        Me.GroupBox1N.Controls.Add(Me.txtNPrenomMereLui)
        Me.GroupBox1N.Controls.Add(Me.txtNNomMereLui)
        Me.GroupBox1N.Controls.Add(Me.txtNNoteMereLui)
        '
        'LabelN1P
        '
        Me.LabelN1P.AutoSize = True
        Me.LabelN1P.Location = New System.Drawing.Point(158, 8)
        Me.LabelN1P.Name = "LabelN1P"
        Me.LabelN1P.TabIndex = 24
        Me.LabelN1P.Text = "Prénoms"
        '
        'LabelN1N
        '
        Me.LabelN1N.AutoSize = True
        Me.LabelN1N.Location = New System.Drawing.Point(310, 8)
        Me.LabelN1N.Name = "LabelN1N"
        Me.LabelN1N.TabIndex = 25
        Me.LabelN1N.Text = "Patronyme"
        '
        'LabelN1O
        '
        Me.LabelN1O.AutoSize = True
        Me.LabelN1O.Location = New System.Drawing.Point(489, 8)
        Me.LabelN1O.Name = "LabelN1O"
        Me.LabelN1O.TabIndex = 26
        Me.LabelN1O.Text = "Note (profession, âge, lieu de résidence,...)"
        '
        'LabelNLui
        '
        Me.LabelNLui.AutoSize = True
        Me.LabelNLui.Location = New System.Drawing.Point(10, 25)
        Me.LabelNLui.Name = "LabelNLui"
        Me.LabelNLui.TabIndex = 27
        Me.LabelNLui.Text = "Enfant"
        '
        'txtNPrenomLui
        '
        Me.txtNPrenomLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNPrenomLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNPrenomLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNPrenomLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNPrenomLui, True)
        Me.txtNPrenomLui.Location = New System.Drawing.Point(94, 21)
        Me.txtNPrenomLui.Name = "txtNPrenomLui"
        Me.txtNPrenomLui.Size = New System.Drawing.Size(182, 20)
        Me.txtNPrenomLui.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.txtNPrenomLui, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtNNomLui
        '
        Me.txtNNomLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNomLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNomLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNomLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNomLui, True)
        Me.txtNNomLui.Location = New System.Drawing.Point(282, 21)
        Me.txtNNomLui.Name = "txtNNomLui"
        Me.txtNNomLui.Size = New System.Drawing.Size(130, 20)
        Me.txtNNomLui.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtNNomLui, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'LabelNSexe
        '
        Me.LabelNSexe.AutoSize = True
        Me.LabelNSexe.Location = New System.Drawing.Point(420, 25)
        Me.LabelNSexe.Name = "LabelNSexe"
        Me.LabelNSexe.TabIndex = 30
        Me.LabelNSexe.Text = "Sexe (M, F ou ?)"
        '
        'txtNSexe
        '
        Me.txtNSexe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNSexe.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNSexe, "Saisie Champ <Sexe>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNSexe, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNSexe, True)
        Me.txtNSexe.Location = New System.Drawing.Point(515, 21)
        Me.txtNSexe.Name = "txtNSexe"
        Me.txtNSexe.Size = New System.Drawing.Size(30, 20)
        Me.txtNSexe.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.txtNSexe, "Sexe de l'enfant : M, F ou ?")
        '
        'LabelNPereLui
        '
        Me.LabelNPereLui.AutoSize = True
        Me.LabelNPereLui.Location = New System.Drawing.Point(10, 49)
        Me.LabelNPereLui.Name = "LabelNPereLui"
        Me.LabelNPereLui.TabIndex = 32
        Me.LabelNPereLui.Text = "Père"
        '
        'txtNPrenomPereLui
        '
        Me.txtNPrenomPereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNPrenomPereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNPrenomPereLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNPrenomPereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNPrenomPereLui, True)
        Me.txtNPrenomPereLui.Location = New System.Drawing.Point(94, 45)
        Me.txtNPrenomPereLui.Name = "txtNPrenomPereLui"
        Me.txtNPrenomPereLui.Size = New System.Drawing.Size(182, 20)
        Me.txtNPrenomPereLui.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.txtNPrenomPereLui, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtNNomPereLui
        '
        Me.txtNNomPereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNomPereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNomPereLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNomPereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNomPereLui, True)
        Me.txtNNomPereLui.Location = New System.Drawing.Point(282, 45)
        Me.txtNNomPereLui.Name = "txtNNomPereLui"
        Me.txtNNomPereLui.Size = New System.Drawing.Size(130, 20)
        Me.txtNNomPereLui.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.txtNNomPereLui, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtNNotePereLui
        '
        Me.txtNNotePereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNotePereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNotePereLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNotePereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNotePereLui, True)
        Me.txtNNotePereLui.Location = New System.Drawing.Point(418, 45)
        Me.txtNNotePereLui.Name = "txtNNotePereLui"
        Me.txtNNotePereLui.Size = New System.Drawing.Size(335, 20)
        Me.txtNNotePereLui.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.txtNNotePereLui, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'LabelNMereLui
        '
        Me.LabelNMereLui.AutoSize = True
        Me.LabelNMereLui.Location = New System.Drawing.Point(10, 73)
        Me.LabelNMereLui.Name = "LabelNMereLui"
        Me.LabelNMereLui.TabIndex = 36
        Me.LabelNMereLui.Text = "Mère"
        '
        'txtNPrenomMereLui
        '
        Me.txtNPrenomMereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNPrenomMereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNPrenomMereLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNPrenomMereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNPrenomMereLui, True)
        Me.txtNPrenomMereLui.Location = New System.Drawing.Point(94, 69)
        Me.txtNPrenomMereLui.Name = "txtNPrenomMereLui"
        Me.txtNPrenomMereLui.Size = New System.Drawing.Size(182, 20)
        Me.txtNPrenomMereLui.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.txtNPrenomMereLui, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtNNomMereLui
        '
        Me.txtNNomMereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNomMereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNomMereLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNomMereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNomMereLui, True)
        Me.txtNNomMereLui.Location = New System.Drawing.Point(282, 69)
        Me.txtNNomMereLui.Name = "txtNNomMereLui"
        Me.txtNNomMereLui.Size = New System.Drawing.Size(130, 20)
        Me.txtNNomMereLui.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.txtNNomMereLui, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtNNoteMereLui
        '
        Me.txtNNoteMereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNoteMereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNoteMereLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNoteMereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNoteMereLui, True)
        Me.txtNNoteMereLui.Location = New System.Drawing.Point(418, 69)
        Me.txtNNoteMereLui.Name = "txtNNoteMereLui"
        Me.txtNNoteMereLui.Size = New System.Drawing.Size(335, 20)
        Me.txtNNoteMereLui.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.txtNNoteMereLui, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'GroupBox2N
        '
        Me.GroupBox2N.Location = New System.Drawing.Point(3, 264)
        Me.GroupBox2N.Name = "GroupBox2N"
        Me.GroupBox2N.Size = New System.Drawing.Size(760, 120)
        Me.GroupBox2N.TabIndex = 40
        Me.GroupBox2N.Text = "TÉMOINS"
        Me.GroupBox2N.Controls.Add(Me.LabelNTP)
        Me.GroupBox2N.Controls.Add(Me.LabelNTN)
        Me.GroupBox2N.Controls.Add(Me.LabelNTO)
        Me.GroupBox2N.Controls.Add(Me.LabelNT1)
        Me.GroupBox2N.Controls.Add(Me.txtNPrenomT1)
        Me.GroupBox2N.Controls.Add(Me.txtNNomT1)
        Me.GroupBox2N.Controls.Add(Me.txtNNoteT1)
        Me.GroupBox2N.Controls.Add(Me.LabelNT2)
        Me.GroupBox2N.Controls.Add(Me.txtNPrenomT2)
        Me.GroupBox2N.Controls.Add(Me.txtNNomT2)
        Me.GroupBox2N.Controls.Add(Me.txtNNoteT2)
        Me.GroupBox2N.Controls.Add(Me.LabelNT3)
        Me.GroupBox2N.Controls.Add(Me.txtNPrenomT3)
        Me.GroupBox2N.Controls.Add(Me.txtNNomT3)
        Me.GroupBox2N.Controls.Add(Me.txtNNoteT3)
        Me.GroupBox2N.Controls.Add(Me.LabelNT4)
        Me.GroupBox2N.Controls.Add(Me.txtNPrenomT4)
        Me.GroupBox2N.Controls.Add(Me.txtNNomT4)
        Me.GroupBox2N.Controls.Add(Me.txtNNoteT4)
        '
        'LabelNTP
        '
        Me.LabelNTP.AutoSize = True
        Me.LabelNTP.Location = New System.Drawing.Point(158, 8)
        Me.LabelNTP.Name = "LabelNTP"
        Me.LabelNTP.TabIndex = 41
        Me.LabelNTP.Text = "Prénoms"
        '
        'LabelNTN
        '
        Me.LabelNTN.AutoSize = True
        Me.LabelNTN.Location = New System.Drawing.Point(310, 8)
        Me.LabelNTN.Name = "LabelNTN"
        Me.LabelNTN.TabIndex = 42
        Me.LabelNTN.Text = "Patronyme"
        '
        'LabelNTO
        '
        Me.LabelNTO.AutoSize = True
        Me.LabelNTO.Location = New System.Drawing.Point(489, 8)
        Me.LabelNTO.Name = "LabelNTO"
        Me.LabelNTO.TabIndex = 43
        Me.LabelNTO.Text = "Note (profession, âge, lieu de résidence,...)"
        '
        'LabelNT1
        '
        Me.LabelNT1.AutoSize = True
        Me.LabelNT1.Location = New System.Drawing.Point(10, 25)
        Me.LabelNT1.Name = "LabelNT1"
        Me.LabelNT1.TabIndex = 44
        Me.LabelNT1.Text = "Témoin 1"
        '
        'txtNPrenomT1
        '
        Me.txtNPrenomT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNPrenomT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNPrenomT1, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNPrenomT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNPrenomT1, True)
        Me.txtNPrenomT1.Location = New System.Drawing.Point(94, 21)
        Me.txtNPrenomT1.Name = "txtNPrenomT1"
        Me.txtNPrenomT1.Size = New System.Drawing.Size(182, 20)
        Me.txtNPrenomT1.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.txtNPrenomT1, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtNNomT1
        '
        Me.txtNNomT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNomT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNomT1, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNomT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNomT1, True)
        Me.txtNNomT1.Location = New System.Drawing.Point(282, 21)
        Me.txtNNomT1.Name = "txtNNomT1"
        Me.txtNNomT1.Size = New System.Drawing.Size(130, 20)
        Me.txtNNomT1.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.txtNNomT1, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtNNoteT1
        '
        Me.txtNNoteT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNoteT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNoteT1, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNoteT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNoteT1, True)
        Me.txtNNoteT1.Location = New System.Drawing.Point(418, 21)
        Me.txtNNoteT1.Name = "txtNNoteT1"
        Me.txtNNoteT1.Size = New System.Drawing.Size(335, 20)
        Me.txtNNoteT1.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.txtNNoteT1, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'LabelNT2
        '
        Me.LabelNT2.AutoSize = True
        Me.LabelNT2.Location = New System.Drawing.Point(10, 49)
        Me.LabelNT2.Name = "LabelNT2"
        Me.LabelNT2.TabIndex = 48
        Me.LabelNT2.Text = "Témoin 2"
        '
        'txtNPrenomT2
        '
        Me.txtNPrenomT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNPrenomT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNPrenomT2, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNPrenomT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNPrenomT2, True)
        Me.txtNPrenomT2.Location = New System.Drawing.Point(94, 45)
        Me.txtNPrenomT2.Name = "txtNPrenomT2"
        Me.txtNPrenomT2.Size = New System.Drawing.Size(182, 20)
        Me.txtNPrenomT2.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.txtNPrenomT2, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtNNomT2
        '
        Me.txtNNomT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNomT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNomT2, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNomT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNomT2, True)
        Me.txtNNomT2.Location = New System.Drawing.Point(282, 45)
        Me.txtNNomT2.Name = "txtNNomT2"
        Me.txtNNomT2.Size = New System.Drawing.Size(130, 20)
        Me.txtNNomT2.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.txtNNomT2, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtNNoteT2
        '
        Me.txtNNoteT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNoteT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNoteT2, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNoteT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNoteT2, True)
        Me.txtNNoteT2.Location = New System.Drawing.Point(418, 45)
        Me.txtNNoteT2.Name = "txtNNoteT2"
        Me.txtNNoteT2.Size = New System.Drawing.Size(335, 20)
        Me.txtNNoteT2.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.txtNNoteT2, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'LabelNT3
        '
        Me.LabelNT3.AutoSize = True
        Me.LabelNT3.Location = New System.Drawing.Point(10, 73)
        Me.LabelNT3.Name = "LabelNT3"
        Me.LabelNT3.TabIndex = 52
        Me.LabelNT3.Text = "Témoin 3"
        '
        'txtNPrenomT3
        '
        Me.txtNPrenomT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNPrenomT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNPrenomT3, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNPrenomT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNPrenomT3, True)
        Me.txtNPrenomT3.Location = New System.Drawing.Point(94, 69)
        Me.txtNPrenomT3.Name = "txtNPrenomT3"
        Me.txtNPrenomT3.Size = New System.Drawing.Size(182, 20)
        Me.txtNPrenomT3.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.txtNPrenomT3, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtNNomT3
        '
        Me.txtNNomT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNomT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNomT3, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNomT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNomT3, True)
        Me.txtNNomT3.Location = New System.Drawing.Point(282, 69)
        Me.txtNNomT3.Name = "txtNNomT3"
        Me.txtNNomT3.Size = New System.Drawing.Size(130, 20)
        Me.txtNNomT3.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.txtNNomT3, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtNNoteT3
        '
        Me.txtNNoteT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNoteT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNoteT3, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNoteT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNoteT3, True)
        Me.txtNNoteT3.Location = New System.Drawing.Point(418, 69)
        Me.txtNNoteT3.Name = "txtNNoteT3"
        Me.txtNNoteT3.Size = New System.Drawing.Size(335, 20)
        Me.txtNNoteT3.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.txtNNoteT3, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'LabelNT4
        '
        Me.LabelNT4.AutoSize = True
        Me.LabelNT4.Location = New System.Drawing.Point(10, 97)
        Me.LabelNT4.Name = "LabelNT4"
        Me.LabelNT4.TabIndex = 56
        Me.LabelNT4.Text = "Témoin 4"
        '
        'txtNPrenomT4
        '
        Me.txtNPrenomT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNPrenomT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNPrenomT4, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNPrenomT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNPrenomT4, True)
        Me.txtNPrenomT4.Location = New System.Drawing.Point(94, 93)
        Me.txtNPrenomT4.Name = "txtNPrenomT4"
        Me.txtNPrenomT4.Size = New System.Drawing.Size(182, 20)
        Me.txtNPrenomT4.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.txtNPrenomT4, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtNNomT4
        '
        Me.txtNNomT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNomT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNomT4, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNomT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNomT4, True)
        Me.txtNNomT4.Location = New System.Drawing.Point(282, 93)
        Me.txtNNomT4.Name = "txtNNomT4"
        Me.txtNNomT4.Size = New System.Drawing.Size(130, 20)
        Me.txtNNomT4.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.txtNNomT4, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtNNoteT4
        '
        Me.txtNNoteT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNoteT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNoteT4, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNoteT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNoteT4, True)
        Me.txtNNoteT4.Location = New System.Drawing.Point(418, 93)
        Me.txtNNoteT4.Name = "txtNNoteT4"
        Me.txtNNoteT4.Size = New System.Drawing.Size(335, 20)
        Me.txtNNoteT4.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.txtNNoteT4, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'LabelN10
        '
        Me.LabelN10.AutoSize = True
        Me.LabelN10.Location = New System.Drawing.Point(293, 390)
        Me.LabelN10.Name = "LabelN10"
        Me.LabelN10.TabIndex = 60
        Me.LabelN10.Text = "Note générale de l'acte"
        '
        'txtNNoteGene
        '
        Me.txtNNoteGene.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNNoteGene.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtNNoteGene, "Saisie Champ <Note générale>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNNoteGene, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtNNoteGene, True)
        Me.txtNNoteGene.Multiline = True
        Me.txtNNoteGene.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNNoteGene.Location = New System.Drawing.Point(14, 405)
        Me.txtNNoteGene.Name = "txtNNoteGene"
        Me.txtNNoteGene.Size = New System.Drawing.Size(742, 48)
        Me.txtNNoteGene.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.txtNNoteGene, "Note générale sur l'acte (plusieurs lignes possibles).")
        '
        'chkSouvenir
        '
        Me.chkSouvenir.AutoSize = True
        Me.chkSouvenir.UseVisualStyleBackColor = True
        Me.chkSouvenir.Location = New System.Drawing.Point(14, 466)
        Me.chkSouvenir.Name = "chkSouvenir"
        Me.chkSouvenir.Size = New System.Drawing.Size(150, 17)
        Me.chkSouvenir.TabIndex = 62
        Me.chkSouvenir.Text = "Se souvenir de cette fiche"
        Me.ToolTip1.SetToolTip(Me.chkSouvenir, "Cocher pour retrouver facilement cette fiche.")
        '
        'btnNNouvelleFiche
        '
        Me.btnNNouvelleFiche.BackColor = System.Drawing.Color.Silver
        Me.btnNNouvelleFiche.UseVisualStyleBackColor = False
        Me.btnNNouvelleFiche.Location = New System.Drawing.Point(177, 460)
        Me.btnNNouvelleFiche.Name = "btnNNouvelleFiche"
        Me.btnNNouvelleFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnNNouvelleFiche.TabIndex = 63
        Me.btnNNouvelleFiche.Text = "Nouvelle fiche"
        Me.ToolTip1.SetToolTip(Me.btnNNouvelleFiche, "Création d'une nouvelle fiche à la fin du fichier." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : F11")
        '
        'btnNValiderFiche
        '
        Me.btnNValiderFiche.BackColor = System.Drawing.Color.Silver
        Me.btnNValiderFiche.UseVisualStyleBackColor = False
        Me.btnNValiderFiche.Location = New System.Drawing.Point(292, 460)
        Me.btnNValiderFiche.Name = "btnNValiderFiche"
        Me.btnNValiderFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnNValiderFiche.TabIndex = 64
        Me.btnNValiderFiche.Text = "Valider cette fiche"
        Me.ToolTip1.SetToolTip(Me.btnNValiderFiche, "Valide et sauvegarde cette fiche dans le fichier." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : F12")
        '
        'btnNSupprimerFiche
        '
        Me.btnNSupprimerFiche.BackColor = System.Drawing.Color.Silver
        Me.btnNSupprimerFiche.UseVisualStyleBackColor = False
        Me.btnNSupprimerFiche.Location = New System.Drawing.Point(407, 460)
        Me.btnNSupprimerFiche.Name = "btnNSupprimerFiche"
        Me.btnNSupprimerFiche.Size = New System.Drawing.Size(116, 26)
        Me.btnNSupprimerFiche.TabIndex = 65
        Me.btnNSupprimerFiche.Text = "Supprimer cette fiche"
        Me.ToolTip1.SetToolTip(Me.btnNSupprimerFiche, "Supprime définitivement cette fiche, une confirmation vous sera demandée." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : Echap")
        '
        'btnNInsererFiche
        '
        Me.btnNInsererFiche.BackColor = System.Drawing.Color.Silver
        Me.btnNInsererFiche.UseVisualStyleBackColor = False
        Me.btnNInsererFiche.Location = New System.Drawing.Point(536, 460)
        Me.btnNInsererFiche.Name = "btnNInsererFiche"
        Me.btnNInsererFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnNInsererFiche.TabIndex = 66
        Me.btnNInsererFiche.Text = "Insérer une fiche"
        Me.ToolTip1.SetToolTip(Me.btnNInsererFiche, "Insertion à cette position d'une nouvelle fiche.")
        '
        'btnNFrereSoeur
        '
        Me.btnNFrereSoeur.BackColor = System.Drawing.Color.Silver
        Me.btnNFrereSoeur.UseVisualStyleBackColor = False
        Me.btnNFrereSoeur.Location = New System.Drawing.Point(651, 460)
        Me.btnNFrereSoeur.Name = "btnNFrereSoeur"
        Me.btnNFrereSoeur.Size = New System.Drawing.Size(105, 26)
        Me.btnNFrereSoeur.TabIndex = 67
        Me.btnNFrereSoeur.Text = "Frère / Soeur"
        Me.ToolTip1.SetToolTip(Me.btnNFrereSoeur, "Nouvelle fiche d'un frère ou d'une soeur :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "les parents de cette fiche sont repris.")
        '
        'frmNaissance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(774, 492)
        Me.Controls.Add(Me.lblNCommune)
        Me.Controls.Add(Me.lblNNomFichier)
        Me.Controls.Add(Me.LabelN01)
        Me.Controls.Add(Me.lstNNumeroFiche)
        Me.Controls.Add(Me.lblNNbFiche)
        Me.Controls.Add(Me.LabelN02)
        Me.Controls.Add(Me.txtNTypeActe)
        Me.Controls.Add(Me.LabelN03)
        Me.Controls.Add(Me.txtNJour)
        Me.Controls.Add(Me.txtNMois)
        Me.Controls.Add(Me.txtNAnnee)
        Me.Controls.Add(Me.LabelN04)
        Me.Controls.Add(Me.txtNEvaluationDate)
        Me.Controls.Add(Me.LabelN05)
        Me.Controls.Add(Me.txtNDateReelle)
        Me.Controls.Add(Me.LabelN06)
        Me.Controls.Add(Me.txtNRefActe)
        Me.Controls.Add(Me.LabelN07)
        Me.Controls.Add(Me.txtNCheminPhoto)
        Me.Controls.Add(Me.LabelN08)
        Me.Controls.Add(Me.txtNRefPhoto)
        Me.Controls.Add(Me.LabelN09)
        Me.Controls.Add(Me.txtNLieu)
        Me.Controls.Add(Me.GroupBox1N)
        Me.Controls.Add(Me.GroupBox2N)
        Me.Controls.Add(Me.LabelN10)
        Me.Controls.Add(Me.txtNNoteGene)
        Me.Controls.Add(Me.chkSouvenir)
        Me.Controls.Add(Me.btnNNouvelleFiche)
        Me.Controls.Add(Me.btnNValiderFiche)
        Me.Controls.Add(Me.btnNSupprimerFiche)
        Me.Controls.Add(Me.btnNInsererFiche)
        Me.Controls.Add(Me.btnNFrereSoeur)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "Fiche Naissance")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmNaissance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Naissance"
        Me.ToolTip1.SetToolTip(Me, "Formulaire utilisé pour les actes paroissiaux et de l'état-civil du genre :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "baptême, naissance, reconnaissance, etc...")
        Me.MenuContextClickDroit.ResumeLayout(False)
        Me.GroupBox1N.ResumeLayout(False)
        Me.GroupBox1N.PerformLayout()
        Me.GroupBox2N.ResumeLayout(False)
        Me.GroupBox2N.PerformLayout()
        CType(Me.lstNNumeroFiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProviderN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
