<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotaire1
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifier pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotaire1))
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtN1NatureMinute = New System.Windows.Forms.TextBox()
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
        Me.lblN1NbFiche = New System.Windows.Forms.Label()
        Me.lstN1NumeroFiche = New System.Windows.Forms.NumericUpDown()
        Me.Label32M = New System.Windows.Forms.Label()
        Me.lblN1NomFichier = New System.Windows.Forms.Label()
        Me.lblN1Commune = New System.Windows.Forms.Label()
        Me.Label7M = New System.Windows.Forms.Label()
        Me.Label6M = New System.Windows.Forms.Label()
        Me.Label4M = New System.Windows.Forms.Label()
        Me.txtN1Notaire = New System.Windows.Forms.TextBox()
        Me.Label3M = New System.Windows.Forms.Label()
        Me.txtN1Annee = New System.Windows.Forms.TextBox()
        Me.txtN1Mois = New System.Windows.Forms.TextBox()
        Me.txtN1Jour = New System.Windows.Forms.TextBox()
        Me.Label2M = New System.Windows.Forms.Label()
        Me.txtN1RefPhoto = New System.Windows.Forms.TextBox()
        Me.txtN1RefActe = New System.Windows.Forms.TextBox()
        Me.GroupBox1M = New System.Windows.Forms.GroupBox()
        Me.Label28M = New System.Windows.Forms.Label()
        Me.Label23M = New System.Windows.Forms.Label()
        Me.Label27M = New System.Windows.Forms.Label()
        Me.txtN1NoteLui = New System.Windows.Forms.TextBox()
        Me.txtN1PrenomLui = New System.Windows.Forms.TextBox()
        Me.txtN1NomLui = New System.Windows.Forms.TextBox()
        Me.GroupBox2M = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label12M = New System.Windows.Forms.Label()
        Me.Label21M = New System.Windows.Forms.Label()
        Me.Label22M = New System.Windows.Forms.Label()
        Me.txtN1NoteBene4 = New System.Windows.Forms.TextBox()
        Me.Label33M = New System.Windows.Forms.Label()
        Me.txtN1PrenomBene4 = New System.Windows.Forms.TextBox()
        Me.txtN1NomBene4 = New System.Windows.Forms.TextBox()
        Me.Label13M = New System.Windows.Forms.Label()
        Me.txtN1NoteBene3 = New System.Windows.Forms.TextBox()
        Me.txtN1PrenomBene3 = New System.Windows.Forms.TextBox()
        Me.txtN1NomBene3 = New System.Windows.Forms.TextBox()
        Me.Label14M = New System.Windows.Forms.Label()
        Me.txtN1NoteBene2 = New System.Windows.Forms.TextBox()
        Me.txtN1PrenomBene2 = New System.Windows.Forms.TextBox()
        Me.txtN1NomBene2 = New System.Windows.Forms.TextBox()
        Me.Label15M = New System.Windows.Forms.Label()
        Me.txtN1NoteBene1 = New System.Windows.Forms.TextBox()
        Me.txtN1PrenomBene1 = New System.Windows.Forms.TextBox()
        Me.txtN1NomBene1 = New System.Windows.Forms.TextBox()
        Me.btnN1InsererFiche = New System.Windows.Forms.Button()
        Me.btnN1SupprimerFiche = New System.Windows.Forms.Button()
        Me.btnN1NouvelleFiche = New System.Windows.Forms.Button()
        Me.btnN1ValiderFiche = New System.Windows.Forms.Button()
        Me.Label29M = New System.Windows.Forms.Label()
        Me.txtN1NoteGene = New System.Windows.Forms.TextBox()
        Me.GroupBox3M = New System.Windows.Forms.GroupBox()
        Me.Label25M = New System.Windows.Forms.Label()
        Me.Label16M = New System.Windows.Forms.Label()
        Me.Label26M = New System.Windows.Forms.Label()
        Me.txtN1NoteT4 = New System.Windows.Forms.TextBox()
        Me.Label24M = New System.Windows.Forms.Label()
        Me.txtN1PrenomT4 = New System.Windows.Forms.TextBox()
        Me.txtN1NomT4 = New System.Windows.Forms.TextBox()
        Me.Label17M = New System.Windows.Forms.Label()
        Me.txtN1NoteT3 = New System.Windows.Forms.TextBox()
        Me.txtN1PrenomT3 = New System.Windows.Forms.TextBox()
        Me.txtN1NomT3 = New System.Windows.Forms.TextBox()
        Me.Label18M = New System.Windows.Forms.Label()
        Me.txtN1NoteT2 = New System.Windows.Forms.TextBox()
        Me.txtN1PrenomT2 = New System.Windows.Forms.TextBox()
        Me.txtN1NomT2 = New System.Windows.Forms.TextBox()
        Me.Label19M = New System.Windows.Forms.Label()
        Me.txtN1NoteT1 = New System.Windows.Forms.TextBox()
        Me.txtN1PrenomT1 = New System.Windows.Forms.TextBox()
        Me.txtN1NomT1 = New System.Windows.Forms.TextBox()
        Me.ErrorProviderN1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSouvenir = New System.Windows.Forms.CheckBox()
        Me.txtN1CheminPhoto = New System.Windows.Forms.TextBox()
        Me.txtN1TypeActe = New System.Windows.Forms.ComboBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MenuContextClickDroit.SuspendLayout()
        CType(Me.lstN1NumeroFiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1M.SuspendLayout()
        Me.GroupBox2M.SuspendLayout()
        Me.GroupBox3M.SuspendLayout()
        CType(Me.ErrorProviderN1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(588, 89)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 13)
        Me.Label9.TabIndex = 141
        Me.Label9.Text = "Nature de la minute"
        '
        'txtN1NatureMinute
        '
        Me.txtN1NatureMinute.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NatureMinute.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN1NatureMinute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtN1NatureMinute.Location = New System.Drawing.Point(528, 105)
        Me.txtN1NatureMinute.Name = "txtN1NatureMinute"
        Me.txtN1NatureMinute.Size = New System.Drawing.Size(230, 20)
        Me.txtN1NatureMinute.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtN1NatureMinute, "Entrer la nature de l'acte : vente, location, bail,...")
        '
        'MenuContextClickDroit
        '
        Me.MenuContextClickDroit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextAnnuler, Me.ToolStripSeparator1, Me.ContextCouper, Me.ContextCopier, Me.ContextColler, Me.ContextSupprimer, Me.ToolStripSeparator2, Me.ContextSélectionnerTout, Me.ToolStripSeparator3, Me.ContextAjoutDico, Me.ContextAfficherPhoto})
        Me.MenuContextClickDroit.Name = "ContextMenuStrip1"
        Me.MenuContextClickDroit.Size = New System.Drawing.Size(196, 198)
        '
        'ContextAnnuler
        '
        Me.ContextAnnuler.Name = "ContextAnnuler"
        Me.ContextAnnuler.Size = New System.Drawing.Size(195, 22)
        Me.ContextAnnuler.Text = "Annuler"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(192, 6)
        '
        'ContextCouper
        '
        Me.ContextCouper.Name = "ContextCouper"
        Me.ContextCouper.Size = New System.Drawing.Size(195, 22)
        Me.ContextCouper.Text = "Couper"
        '
        'ContextCopier
        '
        Me.ContextCopier.Name = "ContextCopier"
        Me.ContextCopier.Size = New System.Drawing.Size(195, 22)
        Me.ContextCopier.Text = "Copier"
        '
        'ContextColler
        '
        Me.ContextColler.Name = "ContextColler"
        Me.ContextColler.Size = New System.Drawing.Size(195, 22)
        Me.ContextColler.Text = "Coller"
        '
        'ContextSupprimer
        '
        Me.ContextSupprimer.Name = "ContextSupprimer"
        Me.ContextSupprimer.Size = New System.Drawing.Size(195, 22)
        Me.ContextSupprimer.Text = "Supprimer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(192, 6)
        '
        'ContextSélectionnerTout
        '
        Me.ContextSélectionnerTout.Name = "ContextSélectionnerTout"
        Me.ContextSélectionnerTout.Size = New System.Drawing.Size(195, 22)
        Me.ContextSélectionnerTout.Text = "Sélectionner tout"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(192, 6)
        '
        'ContextAjoutDico
        '
        Me.ContextAjoutDico.Name = "ContextAjoutDico"
        Me.ContextAjoutDico.Size = New System.Drawing.Size(195, 22)
        Me.ContextAjoutDico.Text = "Ajouter au dictionnaire"
        '
        'ContextAfficherPhoto
        '
        Me.ContextAfficherPhoto.Name = "ContextAfficherPhoto"
        Me.ContextAfficherPhoto.Size = New System.Drawing.Size(195, 22)
        Me.ContextAfficherPhoto.Text = "Afficher la photo"
        Me.ContextAfficherPhoto.Visible = False
        '
        'lblN1NbFiche
        '
        Me.lblN1NbFiche.AutoSize = True
        Me.lblN1NbFiche.Location = New System.Drawing.Point(145, 53)
        Me.lblN1NbFiche.Name = "lblN1NbFiche"
        Me.lblN1NbFiche.Size = New System.Drawing.Size(21, 13)
        Me.lblN1NbFiche.TabIndex = 139
        Me.lblN1NbFiche.Text = "/ 0"
        '
        'lstN1NumeroFiche
        '
        Me.lstN1NumeroFiche.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.lstN1NumeroFiche, "Saisie Champ <Aller à la fiche>")
        Me.HelpProvider1.SetHelpNavigator(Me.lstN1NumeroFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.lstN1NumeroFiche, "")
        Me.lstN1NumeroFiche.InterceptArrowKeys = False
        Me.lstN1NumeroFiche.Location = New System.Drawing.Point(83, 51)
        Me.lstN1NumeroFiche.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.lstN1NumeroFiche.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.lstN1NumeroFiche.Name = "lstN1NumeroFiche"
        Me.HelpProvider1.SetShowHelp(Me.lstN1NumeroFiche, True)
        Me.lstN1NumeroFiche.Size = New System.Drawing.Size(58, 20)
        Me.lstN1NumeroFiche.TabIndex = 0
        Me.lstN1NumeroFiche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.lstN1NumeroFiche, resources.GetString("lstN1NumeroFiche.ToolTip"))
        Me.lstN1NumeroFiche.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label32M
        '
        Me.Label32M.AutoSize = True
        Me.Label32M.Location = New System.Drawing.Point(1, 53)
        Me.Label32M.Name = "Label32M"
        Me.Label32M.Size = New System.Drawing.Size(76, 13)
        Me.Label32M.TabIndex = 126
        Me.Label32M.Text = "Aller à la fiche "
        '
        'lblN1NomFichier
        '
        Me.lblN1NomFichier.AutoSize = True
        Me.lblN1NomFichier.Location = New System.Drawing.Point(1, 30)
        Me.lblN1NomFichier.Name = "lblN1NomFichier"
        Me.lblN1NomFichier.Size = New System.Drawing.Size(93, 13)
        Me.lblN1NomFichier.TabIndex = 128
        Me.lblN1NomFichier.Text = "Fichier de travail : "
        '
        'lblN1Commune
        '
        Me.lblN1Commune.AutoSize = True
        Me.lblN1Commune.Location = New System.Drawing.Point(1, 8)
        Me.lblN1Commune.Name = "lblN1Commune"
        Me.lblN1Commune.Size = New System.Drawing.Size(98, 13)
        Me.lblN1Commune.TabIndex = 127
        Me.lblN1Commune.Text = "Insee - Commune : "
        '
        'Label7M
        '
        Me.Label7M.AutoSize = True
        Me.Label7M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7M.Location = New System.Drawing.Point(337, 130)
        Me.Label7M.Name = "Label7M"
        Me.Label7M.Size = New System.Drawing.Size(85, 13)
        Me.Label7M.TabIndex = 138
        Me.Label7M.Text = "Nom de la photo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label6M
        '
        Me.Label6M.AutoSize = True
        Me.Label6M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6M.Location = New System.Drawing.Point(86, 130)
        Me.Label6M.Name = "Label6M"
        Me.Label6M.Size = New System.Drawing.Size(53, 13)
        Me.Label6M.TabIndex = 137
        Me.Label6M.Text = "N° minute"
        '
        'Label4M
        '
        Me.Label4M.AutoSize = True
        Me.Label4M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4M.Location = New System.Drawing.Point(343, 90)
        Me.Label4M.Name = "Label4M"
        Me.Label4M.Size = New System.Drawing.Size(79, 13)
        Me.Label4M.TabIndex = 136
        Me.Label4M.Text = "Nom du notaire"
        '
        'txtN1Notaire
        '
        Me.txtN1Notaire.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1Notaire.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN1Notaire.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtN1Notaire.Location = New System.Drawing.Point(270, 105)
        Me.txtN1Notaire.Name = "txtN1Notaire"
        Me.txtN1Notaire.Size = New System.Drawing.Size(226, 20)
        Me.txtN1Notaire.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtN1Notaire, "Entrer le nom du notaire.")
        '
        'Label3M
        '
        Me.Label3M.AutoSize = True
        Me.Label3M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3M.Location = New System.Drawing.Point(159, 76)
        Me.Label3M.Name = "Label3M"
        Me.Label3M.Size = New System.Drawing.Size(102, 26)
        Me.Label3M.TabIndex = 135
        Me.Label3M.Text = "Date " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "jour   mois      année" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label3M.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtN1Annee
        '
        Me.txtN1Annee.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1Annee.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN1Annee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1Annee, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1Annee, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1Annee, "")
        Me.txtN1Annee.Location = New System.Drawing.Point(222, 105)
        Me.txtN1Annee.Name = "txtN1Annee"
        Me.HelpProvider1.SetShowHelp(Me.txtN1Annee, True)
        Me.txtN1Annee.Size = New System.Drawing.Size(40, 20)
        Me.txtN1Annee.TabIndex = 4
        Me.txtN1Annee.Text = "5678"
        Me.txtN1Annee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtN1Annee, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtN1Mois
        '
        Me.txtN1Mois.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1Mois.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN1Mois.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1Mois, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1Mois, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1Mois, "")
        Me.txtN1Mois.Location = New System.Drawing.Point(178, 105)
        Me.txtN1Mois.Name = "txtN1Mois"
        Me.HelpProvider1.SetShowHelp(Me.txtN1Mois, True)
        Me.txtN1Mois.Size = New System.Drawing.Size(40, 20)
        Me.txtN1Mois.TabIndex = 3
        Me.txtN1Mois.Text = "34"
        Me.txtN1Mois.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtN1Mois, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtN1Jour
        '
        Me.txtN1Jour.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1Jour.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN1Jour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1Jour, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1Jour, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1Jour, "")
        Me.txtN1Jour.Location = New System.Drawing.Point(154, 105)
        Me.txtN1Jour.Name = "txtN1Jour"
        Me.HelpProvider1.SetShowHelp(Me.txtN1Jour, True)
        Me.txtN1Jour.Size = New System.Drawing.Size(20, 20)
        Me.txtN1Jour.TabIndex = 2
        Me.txtN1Jour.Text = "12"
        Me.txtN1Jour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtN1Jour, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'Label2M
        '
        Me.Label2M.AutoSize = True
        Me.Label2M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2M.Location = New System.Drawing.Point(42, 91)
        Me.Label2M.Name = "Label2M"
        Me.Label2M.Size = New System.Drawing.Size(63, 13)
        Me.Label2M.TabIndex = 134
        Me.Label2M.Text = "Type d'acte"
        '
        'txtN1RefPhoto
        '
        Me.txtN1RefPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtN1RefPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN1RefPhoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1RefPhoto, "Saisie Champ <Nom de la photo>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1RefPhoto, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1RefPhoto, "")
        Me.txtN1RefPhoto.Location = New System.Drawing.Point(305, 143)
        Me.txtN1RefPhoto.Name = "txtN1RefPhoto"
        Me.HelpProvider1.SetShowHelp(Me.txtN1RefPhoto, True)
        Me.txtN1RefPhoto.Size = New System.Drawing.Size(230, 20)
        Me.txtN1RefPhoto.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtN1RefPhoto, "Indiquer le nom de la photo ou le numéro de la vue." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - le nom de la photo" & _
                " sans l'extension => IMA00001" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - le numéro de la vue des AD => vue xxx/yyyy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtN1RefActe
        '
        Me.txtN1RefActe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtN1RefActe.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN1RefActe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1RefActe, "Saisie Champ <N° de l'acte>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1RefActe, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1RefActe, "")
        Me.txtN1RefActe.Location = New System.Drawing.Point(97, 143)
        Me.txtN1RefActe.Name = "txtN1RefActe"
        Me.HelpProvider1.SetShowHelp(Me.txtN1RefActe, True)
        Me.txtN1RefActe.Size = New System.Drawing.Size(30, 20)
        Me.txtN1RefActe.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtN1RefActe, "Entrer le numéro de l'acte si il en existe un")
        '
        'GroupBox1M
        '
        Me.GroupBox1M.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1M.Controls.Add(Me.Label28M)
        Me.GroupBox1M.Controls.Add(Me.Label23M)
        Me.GroupBox1M.Controls.Add(Me.Label27M)
        Me.GroupBox1M.Controls.Add(Me.txtN1NoteLui)
        Me.GroupBox1M.Controls.Add(Me.txtN1PrenomLui)
        Me.GroupBox1M.Controls.Add(Me.txtN1NomLui)
        Me.GroupBox1M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1M.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1M.Location = New System.Drawing.Point(3, 164)
        Me.GroupBox1M.Name = "GroupBox1M"
        Me.GroupBox1M.Size = New System.Drawing.Size(760, 54)
        Me.GroupBox1M.TabIndex = 10
        Me.GroupBox1M.TabStop = False
        Me.GroupBox1M.Text = "TESTATEUR, DONATEUR, ..."
        '
        'Label28M
        '
        Me.Label28M.AutoSize = True
        Me.Label28M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28M.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28M.Location = New System.Drawing.Point(158, 8)
        Me.Label28M.Name = "Label28M"
        Me.Label28M.Size = New System.Drawing.Size(48, 13)
        Me.Label28M.TabIndex = 28
        Me.Label28M.Text = "Prénoms"
        '
        'Label23M
        '
        Me.Label23M.AutoSize = True
        Me.Label23M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23M.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23M.Location = New System.Drawing.Point(489, 8)
        Me.Label23M.Name = "Label23M"
        Me.Label23M.Size = New System.Drawing.Size(197, 13)
        Me.Label23M.TabIndex = 30
        Me.Label23M.Text = "Note (profession , age, lieu résidence,...)"
        '
        'Label27M
        '
        Me.Label27M.AutoSize = True
        Me.Label27M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27M.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27M.Location = New System.Drawing.Point(310, 8)
        Me.Label27M.Name = "Label27M"
        Me.Label27M.Size = New System.Drawing.Size(57, 13)
        Me.Label27M.TabIndex = 29
        Me.Label27M.Text = "Patronyme"
        '
        'txtN1NoteLui
        '
        Me.txtN1NoteLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NoteLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NoteLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NoteLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NoteLui, "")
        Me.txtN1NoteLui.Location = New System.Drawing.Point(418, 21)
        Me.txtN1NoteLui.Name = "txtN1NoteLui"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NoteLui, True)
        Me.txtN1NoteLui.Size = New System.Drawing.Size(337, 20)
        Me.txtN1NoteLui.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtN1NoteLui, "Entrer des renseignements sur le personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtN1PrenomLui
        '
        Me.txtN1PrenomLui.AutoCompleteCustomSource.AddRange(New String() {"gerard", "alain", "daniel"})
        Me.txtN1PrenomLui.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtN1PrenomLui.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtN1PrenomLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1PrenomLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1PrenomLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1PrenomLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1PrenomLui, "")
        Me.txtN1PrenomLui.Location = New System.Drawing.Point(94, 21)
        Me.txtN1PrenomLui.Name = "txtN1PrenomLui"
        Me.HelpProvider1.SetShowHelp(Me.txtN1PrenomLui, True)
        Me.txtN1PrenomLui.Size = New System.Drawing.Size(182, 20)
        Me.txtN1PrenomLui.TabIndex = 0
        Me.txtN1PrenomLui.Text = "      prénom"
        Me.ToolTip1.SetToolTip(Me.txtN1PrenomLui, resources.GetString("txtN1PrenomLui.ToolTip"))
        '
        'txtN1NomLui
        '
        Me.txtN1NomLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NomLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NomLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NomLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NomLui, "")
        Me.txtN1NomLui.Location = New System.Drawing.Point(282, 21)
        Me.txtN1NomLui.Name = "txtN1NomLui"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NomLui, True)
        Me.txtN1NomLui.Size = New System.Drawing.Size(130, 20)
        Me.txtN1NomLui.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtN1NomLui, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, l" & _
                "a, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'GroupBox2M
        '
        Me.GroupBox2M.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2M.Controls.Add(Me.Label20)
        Me.GroupBox2M.Controls.Add(Me.Label12M)
        Me.GroupBox2M.Controls.Add(Me.Label21M)
        Me.GroupBox2M.Controls.Add(Me.Label22M)
        Me.GroupBox2M.Controls.Add(Me.txtN1NoteBene4)
        Me.GroupBox2M.Controls.Add(Me.Label33M)
        Me.GroupBox2M.Controls.Add(Me.txtN1PrenomBene4)
        Me.GroupBox2M.Controls.Add(Me.txtN1NomBene4)
        Me.GroupBox2M.Controls.Add(Me.Label13M)
        Me.GroupBox2M.Controls.Add(Me.txtN1NoteBene3)
        Me.GroupBox2M.Controls.Add(Me.txtN1PrenomBene3)
        Me.GroupBox2M.Controls.Add(Me.txtN1NomBene3)
        Me.GroupBox2M.Controls.Add(Me.Label14M)
        Me.GroupBox2M.Controls.Add(Me.txtN1NoteBene2)
        Me.GroupBox2M.Controls.Add(Me.txtN1PrenomBene2)
        Me.GroupBox2M.Controls.Add(Me.txtN1NomBene2)
        Me.GroupBox2M.Controls.Add(Me.Label15M)
        Me.GroupBox2M.Controls.Add(Me.txtN1NoteBene1)
        Me.GroupBox2M.Controls.Add(Me.txtN1PrenomBene1)
        Me.GroupBox2M.Controls.Add(Me.txtN1NomBene1)
        Me.GroupBox2M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2M.Location = New System.Drawing.Point(4, 219)
        Me.GroupBox2M.Name = "GroupBox2M"
        Me.GroupBox2M.Size = New System.Drawing.Size(760, 120)
        Me.GroupBox2M.TabIndex = 11
        Me.GroupBox2M.TabStop = False
        Me.GroupBox2M.Text = "BENEFICIAIRES..."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(184, 619)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 13)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "Prénoms"
        '
        'Label12M
        '
        Me.Label12M.AutoSize = True
        Me.Label12M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12M.Location = New System.Drawing.Point(13, 96)
        Me.Label12M.Name = "Label12M"
        Me.Label12M.Size = New System.Drawing.Size(71, 13)
        Me.Label12M.TabIndex = 24
        Me.Label12M.Text = "Bénéficiaire 4"
        '
        'Label21M
        '
        Me.Label21M.AutoSize = True
        Me.Label21M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21M.Location = New System.Drawing.Point(158, 8)
        Me.Label21M.Name = "Label21M"
        Me.Label21M.Size = New System.Drawing.Size(48, 13)
        Me.Label21M.TabIndex = 60
        Me.Label21M.Text = "Prénoms"
        '
        'Label22M
        '
        Me.Label22M.AutoSize = True
        Me.Label22M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22M.Location = New System.Drawing.Point(489, 8)
        Me.Label22M.Name = "Label22M"
        Me.Label22M.Size = New System.Drawing.Size(197, 13)
        Me.Label22M.TabIndex = 63
        Me.Label22M.Text = "Note (profession , age, lieu résidence,...)"
        '
        'txtN1NoteBene4
        '
        Me.txtN1NoteBene4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NoteBene4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NoteBene4, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NoteBene4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NoteBene4, "")
        Me.txtN1NoteBene4.Location = New System.Drawing.Point(418, 93)
        Me.txtN1NoteBene4.Name = "txtN1NoteBene4"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NoteBene4, True)
        Me.txtN1NoteBene4.Size = New System.Drawing.Size(335, 20)
        Me.txtN1NoteBene4.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtN1NoteBene4, "Entrer des renseignements sur le bénéficiaire." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label33M
        '
        Me.Label33M.AutoSize = True
        Me.Label33M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33M.Location = New System.Drawing.Point(310, 8)
        Me.Label33M.Name = "Label33M"
        Me.Label33M.Size = New System.Drawing.Size(57, 13)
        Me.Label33M.TabIndex = 62
        Me.Label33M.Text = "Patronyme"
        '
        'txtN1PrenomBene4
        '
        Me.txtN1PrenomBene4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1PrenomBene4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1PrenomBene4, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1PrenomBene4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1PrenomBene4, "")
        Me.txtN1PrenomBene4.Location = New System.Drawing.Point(94, 93)
        Me.txtN1PrenomBene4.Name = "txtN1PrenomBene4"
        Me.HelpProvider1.SetShowHelp(Me.txtN1PrenomBene4, True)
        Me.txtN1PrenomBene4.Size = New System.Drawing.Size(182, 20)
        Me.txtN1PrenomBene4.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtN1PrenomBene4, resources.GetString("txtN1PrenomBene4.ToolTip"))
        '
        'txtN1NomBene4
        '
        Me.txtN1NomBene4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NomBene4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NomBene4, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NomBene4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NomBene4, "")
        Me.txtN1NomBene4.Location = New System.Drawing.Point(282, 93)
        Me.txtN1NomBene4.Name = "txtN1NomBene4"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NomBene4, True)
        Me.txtN1NomBene4.Size = New System.Drawing.Size(130, 20)
        Me.txtN1NomBene4.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtN1NomBene4, "Entrer le patronyme du bénéficiaire (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l'" & _
                ", le, la, de la.")
        '
        'Label13M
        '
        Me.Label13M.AutoSize = True
        Me.Label13M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13M.Location = New System.Drawing.Point(13, 72)
        Me.Label13M.Name = "Label13M"
        Me.Label13M.Size = New System.Drawing.Size(71, 13)
        Me.Label13M.TabIndex = 20
        Me.Label13M.Text = "Bénéficiaire 3"
        '
        'txtN1NoteBene3
        '
        Me.txtN1NoteBene3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NoteBene3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NoteBene3, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NoteBene3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NoteBene3, "")
        Me.txtN1NoteBene3.Location = New System.Drawing.Point(418, 69)
        Me.txtN1NoteBene3.Name = "txtN1NoteBene3"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NoteBene3, True)
        Me.txtN1NoteBene3.Size = New System.Drawing.Size(335, 20)
        Me.txtN1NoteBene3.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtN1NoteBene3, "Entrer des renseignements sur le bénéficiaire." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtN1PrenomBene3
        '
        Me.txtN1PrenomBene3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1PrenomBene3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1PrenomBene3, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1PrenomBene3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1PrenomBene3, "")
        Me.txtN1PrenomBene3.Location = New System.Drawing.Point(94, 69)
        Me.txtN1PrenomBene3.Name = "txtN1PrenomBene3"
        Me.HelpProvider1.SetShowHelp(Me.txtN1PrenomBene3, True)
        Me.txtN1PrenomBene3.Size = New System.Drawing.Size(182, 20)
        Me.txtN1PrenomBene3.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtN1PrenomBene3, resources.GetString("txtN1PrenomBene3.ToolTip"))
        '
        'txtN1NomBene3
        '
        Me.txtN1NomBene3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NomBene3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NomBene3, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NomBene3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NomBene3, "")
        Me.txtN1NomBene3.Location = New System.Drawing.Point(282, 69)
        Me.txtN1NomBene3.Name = "txtN1NomBene3"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NomBene3, True)
        Me.txtN1NomBene3.Size = New System.Drawing.Size(130, 20)
        Me.txtN1NomBene3.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtN1NomBene3, "Entrer le patronyme du bénéficiaire (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l'" & _
                ", le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label14M
        '
        Me.Label14M.AutoSize = True
        Me.Label14M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14M.Location = New System.Drawing.Point(13, 48)
        Me.Label14M.Name = "Label14M"
        Me.Label14M.Size = New System.Drawing.Size(71, 13)
        Me.Label14M.TabIndex = 16
        Me.Label14M.Text = "Bénéficiaire 2"
        '
        'txtN1NoteBene2
        '
        Me.txtN1NoteBene2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NoteBene2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NoteBene2, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NoteBene2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NoteBene2, "")
        Me.txtN1NoteBene2.Location = New System.Drawing.Point(418, 45)
        Me.txtN1NoteBene2.Name = "txtN1NoteBene2"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NoteBene2, True)
        Me.txtN1NoteBene2.Size = New System.Drawing.Size(335, 20)
        Me.txtN1NoteBene2.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtN1NoteBene2, "Entrer des renseignements sur le bénéficiaire." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtN1PrenomBene2
        '
        Me.txtN1PrenomBene2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1PrenomBene2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1PrenomBene2, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1PrenomBene2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1PrenomBene2, "")
        Me.txtN1PrenomBene2.Location = New System.Drawing.Point(94, 45)
        Me.txtN1PrenomBene2.Name = "txtN1PrenomBene2"
        Me.HelpProvider1.SetShowHelp(Me.txtN1PrenomBene2, True)
        Me.txtN1PrenomBene2.Size = New System.Drawing.Size(182, 20)
        Me.txtN1PrenomBene2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtN1PrenomBene2, resources.GetString("txtN1PrenomBene2.ToolTip"))
        '
        'txtN1NomBene2
        '
        Me.txtN1NomBene2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NomBene2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NomBene2, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NomBene2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NomBene2, "")
        Me.txtN1NomBene2.Location = New System.Drawing.Point(282, 45)
        Me.txtN1NomBene2.Name = "txtN1NomBene2"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NomBene2, True)
        Me.txtN1NomBene2.Size = New System.Drawing.Size(130, 20)
        Me.txtN1NomBene2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtN1NomBene2, "Entrer le patronyme du bénéficiaire (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l'" & _
                ", le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label15M
        '
        Me.Label15M.AutoSize = True
        Me.Label15M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15M.Location = New System.Drawing.Point(13, 25)
        Me.Label15M.Name = "Label15M"
        Me.Label15M.Size = New System.Drawing.Size(71, 13)
        Me.Label15M.TabIndex = 3
        Me.Label15M.Text = "Bénéficiaire 1"
        '
        'txtN1NoteBene1
        '
        Me.txtN1NoteBene1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NoteBene1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NoteBene1, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NoteBene1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NoteBene1, "")
        Me.txtN1NoteBene1.Location = New System.Drawing.Point(418, 21)
        Me.txtN1NoteBene1.Name = "txtN1NoteBene1"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NoteBene1, True)
        Me.txtN1NoteBene1.Size = New System.Drawing.Size(335, 20)
        Me.txtN1NoteBene1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtN1NoteBene1, "Entrer des renseignements sur le bénéficiaire." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtN1PrenomBene1
        '
        Me.txtN1PrenomBene1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1PrenomBene1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1PrenomBene1, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1PrenomBene1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1PrenomBene1, "")
        Me.txtN1PrenomBene1.Location = New System.Drawing.Point(94, 21)
        Me.txtN1PrenomBene1.Name = "txtN1PrenomBene1"
        Me.HelpProvider1.SetShowHelp(Me.txtN1PrenomBene1, True)
        Me.txtN1PrenomBene1.Size = New System.Drawing.Size(182, 20)
        Me.txtN1PrenomBene1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtN1PrenomBene1, resources.GetString("txtN1PrenomBene1.ToolTip"))
        '
        'txtN1NomBene1
        '
        Me.txtN1NomBene1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NomBene1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NomBene1, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NomBene1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NomBene1, "")
        Me.txtN1NomBene1.Location = New System.Drawing.Point(282, 21)
        Me.txtN1NomBene1.Name = "txtN1NomBene1"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NomBene1, True)
        Me.txtN1NomBene1.Size = New System.Drawing.Size(130, 20)
        Me.txtN1NomBene1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtN1NomBene1, "Entrer le patronyme du bénéficiaire (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l'" & _
                ", le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'btnN1InsererFiche
        '
        Me.btnN1InsererFiche.BackColor = System.Drawing.Color.Silver
        Me.HelpProvider1.SetHelpKeyword(Me.btnN1InsererFiche, "Remplir les fiches : Les boutons")
        Me.HelpProvider1.SetHelpNavigator(Me.btnN1InsererFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.btnN1InsererFiche, "")
        Me.btnN1InsererFiche.Location = New System.Drawing.Point(654, 540)
        Me.btnN1InsererFiche.Name = "btnN1InsererFiche"
        Me.HelpProvider1.SetShowHelp(Me.btnN1InsererFiche, True)
        Me.btnN1InsererFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnN1InsererFiche.TabIndex = 18
        Me.btnN1InsererFiche.Text = "Insérer une fiche"
        Me.ToolTip1.SetToolTip(Me.btnN1InsererFiche, "Insertion à cette position d'une nouvelle fiche (B/N, M/CM, S/D ou acte notarié).")
        Me.btnN1InsererFiche.UseVisualStyleBackColor = False
        '
        'btnN1SupprimerFiche
        '
        Me.btnN1SupprimerFiche.BackColor = System.Drawing.Color.Silver
        Me.HelpProvider1.SetHelpKeyword(Me.btnN1SupprimerFiche, "Remplir les fiches : Les boutons")
        Me.HelpProvider1.SetHelpNavigator(Me.btnN1SupprimerFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.btnN1SupprimerFiche, "")
        Me.btnN1SupprimerFiche.Location = New System.Drawing.Point(496, 540)
        Me.btnN1SupprimerFiche.Name = "btnN1SupprimerFiche"
        Me.HelpProvider1.SetShowHelp(Me.btnN1SupprimerFiche, True)
        Me.btnN1SupprimerFiche.Size = New System.Drawing.Size(116, 26)
        Me.btnN1SupprimerFiche.TabIndex = 17
        Me.btnN1SupprimerFiche.Text = "Supprimer cette fiche"
        Me.ToolTip1.SetToolTip(Me.btnN1SupprimerFiche, "Supprime définitivement cette fiche, une confirmation vous sera demandée." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : Escape (E" & _
                "chap.)")
        Me.btnN1SupprimerFiche.UseVisualStyleBackColor = False
        '
        'btnN1NouvelleFiche
        '
        Me.btnN1NouvelleFiche.BackColor = System.Drawing.Color.Silver
        Me.HelpProvider1.SetHelpKeyword(Me.btnN1NouvelleFiche, "Remplir les fiches : Les boutons")
        Me.HelpProvider1.SetHelpNavigator(Me.btnN1NouvelleFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.btnN1NouvelleFiche, "")
        Me.btnN1NouvelleFiche.Location = New System.Drawing.Point(208, 540)
        Me.btnN1NouvelleFiche.Name = "btnN1NouvelleFiche"
        Me.HelpProvider1.SetShowHelp(Me.btnN1NouvelleFiche, True)
        Me.btnN1NouvelleFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnN1NouvelleFiche.TabIndex = 15
        Me.btnN1NouvelleFiche.Text = "Nouvelle fiche"
        Me.ToolTip1.SetToolTip(Me.btnN1NouvelleFiche, "Création d'une nouvelle fiche (B/N, M/CM, S/D ou acte notarié)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : F11")
        Me.btnN1NouvelleFiche.UseVisualStyleBackColor = False
        '
        'btnN1ValiderFiche
        '
        Me.btnN1ValiderFiche.BackColor = System.Drawing.Color.Silver
        Me.HelpProvider1.SetHelpKeyword(Me.btnN1ValiderFiche, "Saisie Fiche Les boutons")
        Me.HelpProvider1.SetHelpNavigator(Me.btnN1ValiderFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.btnN1ValiderFiche, "")
        Me.btnN1ValiderFiche.Location = New System.Drawing.Point(352, 540)
        Me.btnN1ValiderFiche.Name = "btnN1ValiderFiche"
        Me.HelpProvider1.SetShowHelp(Me.btnN1ValiderFiche, True)
        Me.btnN1ValiderFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnN1ValiderFiche.TabIndex = 16
        Me.btnN1ValiderFiche.Text = "Valider cette fiche"
        Me.ToolTip1.SetToolTip(Me.btnN1ValiderFiche, "Valide et sauvegarde cette fiche dans le fichier." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : F12")
        Me.btnN1ValiderFiche.UseVisualStyleBackColor = False
        '
        'Label29M
        '
        Me.Label29M.AutoSize = True
        Me.Label29M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29M.Location = New System.Drawing.Point(295, 464)
        Me.Label29M.Name = "Label29M"
        Me.Label29M.Size = New System.Drawing.Size(117, 13)
        Me.Label29M.TabIndex = 153
        Me.Label29M.Text = "Note générale de l'acte"
        '
        'txtN1NoteGene
        '
        Me.txtN1NoteGene.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NoteGene.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NoteGene, "Saisie Champ <Note générale>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NoteGene, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NoteGene, "")
        Me.txtN1NoteGene.Location = New System.Drawing.Point(16, 479)
        Me.txtN1NoteGene.Multiline = True
        Me.txtN1NoteGene.Name = "txtN1NoteGene"
        Me.txtN1NoteGene.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpProvider1.SetShowHelp(Me.txtN1NoteGene, True)
        Me.txtN1NoteGene.Size = New System.Drawing.Size(742, 48)
        Me.txtN1NoteGene.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtN1NoteGene, "Si besoin est, entrer ici un complément d'information concernant cet acte." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'GroupBox3M
        '
        Me.GroupBox3M.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3M.Controls.Add(Me.Label25M)
        Me.GroupBox3M.Controls.Add(Me.Label16M)
        Me.GroupBox3M.Controls.Add(Me.Label26M)
        Me.GroupBox3M.Controls.Add(Me.txtN1NoteT4)
        Me.GroupBox3M.Controls.Add(Me.Label24M)
        Me.GroupBox3M.Controls.Add(Me.txtN1PrenomT4)
        Me.GroupBox3M.Controls.Add(Me.txtN1NomT4)
        Me.GroupBox3M.Controls.Add(Me.Label17M)
        Me.GroupBox3M.Controls.Add(Me.txtN1NoteT3)
        Me.GroupBox3M.Controls.Add(Me.txtN1PrenomT3)
        Me.GroupBox3M.Controls.Add(Me.txtN1NomT3)
        Me.GroupBox3M.Controls.Add(Me.Label18M)
        Me.GroupBox3M.Controls.Add(Me.txtN1NoteT2)
        Me.GroupBox3M.Controls.Add(Me.txtN1PrenomT2)
        Me.GroupBox3M.Controls.Add(Me.txtN1NomT2)
        Me.GroupBox3M.Controls.Add(Me.Label19M)
        Me.GroupBox3M.Controls.Add(Me.txtN1NoteT1)
        Me.GroupBox3M.Controls.Add(Me.txtN1PrenomT1)
        Me.GroupBox3M.Controls.Add(Me.txtN1NomT1)
        Me.GroupBox3M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3M.Location = New System.Drawing.Point(5, 340)
        Me.GroupBox3M.Name = "GroupBox3M"
        Me.GroupBox3M.Size = New System.Drawing.Size(760, 120)
        Me.GroupBox3M.TabIndex = 12
        Me.GroupBox3M.TabStop = False
        Me.GroupBox3M.Text = "TÉMOINS"
        '
        'Label25M
        '
        Me.Label25M.AutoSize = True
        Me.Label25M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25M.Location = New System.Drawing.Point(158, 8)
        Me.Label25M.Name = "Label25M"
        Me.Label25M.Size = New System.Drawing.Size(48, 13)
        Me.Label25M.TabIndex = 28
        Me.Label25M.Text = "Prénoms"
        '
        'Label16M
        '
        Me.Label16M.AutoSize = True
        Me.Label16M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16M.Location = New System.Drawing.Point(11, 96)
        Me.Label16M.Name = "Label16M"
        Me.Label16M.Size = New System.Drawing.Size(51, 13)
        Me.Label16M.TabIndex = 24
        Me.Label16M.Text = "Témoin 4"
        '
        'Label26M
        '
        Me.Label26M.AutoSize = True
        Me.Label26M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26M.Location = New System.Drawing.Point(489, 8)
        Me.Label26M.Name = "Label26M"
        Me.Label26M.Size = New System.Drawing.Size(197, 13)
        Me.Label26M.TabIndex = 30
        Me.Label26M.Text = "Note (profession , age, lieu résidence,...)"
        '
        'txtN1NoteT4
        '
        Me.txtN1NoteT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NoteT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NoteT4, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NoteT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NoteT4, "")
        Me.txtN1NoteT4.Location = New System.Drawing.Point(418, 93)
        Me.txtN1NoteT4.Name = "txtN1NoteT4"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NoteT4, True)
        Me.txtN1NoteT4.Size = New System.Drawing.Size(335, 20)
        Me.txtN1NoteT4.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtN1NoteT4, "Entrer des renseignements sur le témoin." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label24M
        '
        Me.Label24M.AutoSize = True
        Me.Label24M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24M.Location = New System.Drawing.Point(310, 8)
        Me.Label24M.Name = "Label24M"
        Me.Label24M.Size = New System.Drawing.Size(57, 13)
        Me.Label24M.TabIndex = 29
        Me.Label24M.Text = "Patronyme"
        '
        'txtN1PrenomT4
        '
        Me.txtN1PrenomT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1PrenomT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1PrenomT4, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1PrenomT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1PrenomT4, "")
        Me.txtN1PrenomT4.Location = New System.Drawing.Point(94, 93)
        Me.txtN1PrenomT4.Name = "txtN1PrenomT4"
        Me.HelpProvider1.SetShowHelp(Me.txtN1PrenomT4, True)
        Me.txtN1PrenomT4.Size = New System.Drawing.Size(182, 20)
        Me.txtN1PrenomT4.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtN1PrenomT4, resources.GetString("txtN1PrenomT4.ToolTip"))
        '
        'txtN1NomT4
        '
        Me.txtN1NomT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NomT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NomT4, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NomT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NomT4, "")
        Me.txtN1NomT4.Location = New System.Drawing.Point(282, 93)
        Me.txtN1NomT4.Name = "txtN1NomT4"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NomT4, True)
        Me.txtN1NomT4.Size = New System.Drawing.Size(130, 20)
        Me.txtN1NomT4.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtN1NomT4, "Entrer le patronyme du témoin (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l'" & _
                ", le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label17M
        '
        Me.Label17M.AutoSize = True
        Me.Label17M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17M.Location = New System.Drawing.Point(11, 72)
        Me.Label17M.Name = "Label17M"
        Me.Label17M.Size = New System.Drawing.Size(51, 13)
        Me.Label17M.TabIndex = 20
        Me.Label17M.Text = "Témoin 3"
        '
        'txtN1NoteT3
        '
        Me.txtN1NoteT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NoteT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NoteT3, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NoteT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NoteT3, "")
        Me.txtN1NoteT3.Location = New System.Drawing.Point(418, 69)
        Me.txtN1NoteT3.Name = "txtN1NoteT3"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NoteT3, True)
        Me.txtN1NoteT3.Size = New System.Drawing.Size(335, 20)
        Me.txtN1NoteT3.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtN1NoteT3, "Entrer des renseignements sur le témoin." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtN1PrenomT3
        '
        Me.txtN1PrenomT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1PrenomT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1PrenomT3, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1PrenomT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1PrenomT3, "")
        Me.txtN1PrenomT3.Location = New System.Drawing.Point(94, 69)
        Me.txtN1PrenomT3.Name = "txtN1PrenomT3"
        Me.HelpProvider1.SetShowHelp(Me.txtN1PrenomT3, True)
        Me.txtN1PrenomT3.Size = New System.Drawing.Size(182, 20)
        Me.txtN1PrenomT3.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtN1PrenomT3, resources.GetString("txtN1PrenomT3.ToolTip"))
        '
        'txtN1NomT3
        '
        Me.txtN1NomT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NomT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NomT3, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NomT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NomT3, "")
        Me.txtN1NomT3.Location = New System.Drawing.Point(282, 69)
        Me.txtN1NomT3.Name = "txtN1NomT3"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NomT3, True)
        Me.txtN1NomT3.Size = New System.Drawing.Size(130, 20)
        Me.txtN1NomT3.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtN1NomT3, "Entrer le patronyme du témoin (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l'" & _
                ", le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label18M
        '
        Me.Label18M.AutoSize = True
        Me.Label18M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18M.Location = New System.Drawing.Point(11, 48)
        Me.Label18M.Name = "Label18M"
        Me.Label18M.Size = New System.Drawing.Size(51, 13)
        Me.Label18M.TabIndex = 16
        Me.Label18M.Text = "Témoin 2"
        '
        'txtN1NoteT2
        '
        Me.txtN1NoteT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NoteT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NoteT2, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NoteT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NoteT2, "")
        Me.txtN1NoteT2.Location = New System.Drawing.Point(418, 45)
        Me.txtN1NoteT2.Name = "txtN1NoteT2"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NoteT2, True)
        Me.txtN1NoteT2.Size = New System.Drawing.Size(335, 20)
        Me.txtN1NoteT2.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtN1NoteT2, "Entrer des renseignements sur le témoin." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtN1PrenomT2
        '
        Me.txtN1PrenomT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1PrenomT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1PrenomT2, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1PrenomT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1PrenomT2, "")
        Me.txtN1PrenomT2.Location = New System.Drawing.Point(94, 45)
        Me.txtN1PrenomT2.Name = "txtN1PrenomT2"
        Me.HelpProvider1.SetShowHelp(Me.txtN1PrenomT2, True)
        Me.txtN1PrenomT2.Size = New System.Drawing.Size(182, 20)
        Me.txtN1PrenomT2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtN1PrenomT2, resources.GetString("txtN1PrenomT2.ToolTip"))
        '
        'txtN1NomT2
        '
        Me.txtN1NomT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NomT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NomT2, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NomT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NomT2, "")
        Me.txtN1NomT2.Location = New System.Drawing.Point(282, 45)
        Me.txtN1NomT2.Name = "txtN1NomT2"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NomT2, True)
        Me.txtN1NomT2.Size = New System.Drawing.Size(130, 20)
        Me.txtN1NomT2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtN1NomT2, "Entrer le patronyme du témoin (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l'" & _
                ", le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label19M
        '
        Me.Label19M.AutoSize = True
        Me.Label19M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19M.Location = New System.Drawing.Point(11, 25)
        Me.Label19M.Name = "Label19M"
        Me.Label19M.Size = New System.Drawing.Size(51, 13)
        Me.Label19M.TabIndex = 3
        Me.Label19M.Text = "Témoin 1"
        '
        'txtN1NoteT1
        '
        Me.txtN1NoteT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NoteT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NoteT1, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NoteT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NoteT1, "")
        Me.txtN1NoteT1.Location = New System.Drawing.Point(418, 21)
        Me.txtN1NoteT1.Name = "txtN1NoteT1"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NoteT1, True)
        Me.txtN1NoteT1.Size = New System.Drawing.Size(335, 20)
        Me.txtN1NoteT1.TabIndex = 2
        Me.txtN1NoteT1.Text = "Propriétaire de 22 ans, né à Tartempion"
        Me.ToolTip1.SetToolTip(Me.txtN1NoteT1, "Entrer des renseignements sur le témoin." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtN1PrenomT1
        '
        Me.txtN1PrenomT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1PrenomT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1PrenomT1, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1PrenomT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1PrenomT1, "")
        Me.txtN1PrenomT1.Location = New System.Drawing.Point(94, 21)
        Me.txtN1PrenomT1.Name = "txtN1PrenomT1"
        Me.HelpProvider1.SetShowHelp(Me.txtN1PrenomT1, True)
        Me.txtN1PrenomT1.Size = New System.Drawing.Size(182, 20)
        Me.txtN1PrenomT1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtN1PrenomT1, resources.GetString("txtN1PrenomT1.ToolTip"))
        '
        'txtN1NomT1
        '
        Me.txtN1NomT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1NomT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1NomT1, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1NomT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1NomT1, "")
        Me.txtN1NomT1.Location = New System.Drawing.Point(282, 21)
        Me.txtN1NomT1.Name = "txtN1NomT1"
        Me.HelpProvider1.SetShowHelp(Me.txtN1NomT1, True)
        Me.txtN1NomT1.Size = New System.Drawing.Size(130, 20)
        Me.txtN1NomT1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtN1NomT1, "Entrer le patronyme du témoin (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l'" & _
                ", le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'ErrorProviderN1
        '
        Me.ErrorProviderN1.ContainerControl = Me
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'chkSouvenir
        '
        Me.chkSouvenir.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkSouvenir, "Saisie Champ <Se souvenir de cette fiche>")
        Me.HelpProvider1.SetHelpNavigator(Me.chkSouvenir, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.chkSouvenir, "")
        Me.chkSouvenir.Location = New System.Drawing.Point(16, 546)
        Me.chkSouvenir.Name = "chkSouvenir"
        Me.HelpProvider1.SetShowHelp(Me.chkSouvenir, True)
        Me.chkSouvenir.Size = New System.Drawing.Size(150, 17)
        Me.chkSouvenir.TabIndex = 14
        Me.chkSouvenir.Text = "Se souvenir de cette fiche"
        Me.ToolTip1.SetToolTip(Me.chkSouvenir, "Si cette case est cochée, cette fiche pourra être " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "retrouvée facilement avec la recherche de fiche." & _
                "")
        Me.chkSouvenir.UseVisualStyleBackColor = True
        '
        'txtN1CheminPhoto
        '
        Me.txtN1CheminPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtN1CheminPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN1CheminPhoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1CheminPhoto, "Saisie Champ <Chemin...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1CheminPhoto, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtN1CheminPhoto, "")
        Me.txtN1CheminPhoto.Location = New System.Drawing.Point(148, 143)
        Me.txtN1CheminPhoto.Name = "txtN1CheminPhoto"
        Me.HelpProvider1.SetShowHelp(Me.txtN1CheminPhoto, True)
        Me.txtN1CheminPhoto.Size = New System.Drawing.Size(147, 20)
        Me.txtN1CheminPhoto.TabIndex = 8
        Me.txtN1CheminPhoto.Text = "C:\mon_chemin\"
        Me.ToolTip1.SetToolTip(Me.txtN1CheminPhoto, "Entrer le chemin où trouver la photo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - AD-23, 4E3256" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - " & _
                "6E1234 (la cote seule)")
        '
        'txtN1TypeActe
        '
        Me.txtN1TypeActe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN1TypeActe.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.txtN1TypeActe, "Saisie Champ <Type d'acte>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtN1TypeActe, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.txtN1TypeActe.Items.AddRange(New Object() {"Testament", "Partage", "Inventaire", "Donation", "Autres..."})
        Me.txtN1TypeActe.Location = New System.Drawing.Point(3, 105)
        Me.txtN1TypeActe.Name = "txtN1TypeActe"
        Me.HelpProvider1.SetShowHelp(Me.txtN1TypeActe, True)
        Me.txtN1TypeActe.Size = New System.Drawing.Size(141, 21)
        Me.txtN1TypeActe.TabIndex = 156
        Me.txtN1TypeActe.Text = "Choisir..."
        Me.ToolTip1.SetToolTip(Me.txtN1TypeActe, "Choisir le type d'acte.")
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "Resources\AideSA3.chm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(157, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 13)
        Me.Label2.TabIndex = 155
        Me.Label2.Text = "Chemin où trouver la photo"
        '
        'frmNotaire1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(774, 573)
        Me.Controls.Add(Me.txtN1TypeActe)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtN1CheminPhoto)
        Me.Controls.Add(Me.chkSouvenir)
        Me.Controls.Add(Me.btnN1InsererFiche)
        Me.Controls.Add(Me.btnN1SupprimerFiche)
        Me.Controls.Add(Me.btnN1NouvelleFiche)
        Me.Controls.Add(Me.btnN1ValiderFiche)
        Me.Controls.Add(Me.Label29M)
        Me.Controls.Add(Me.txtN1NoteGene)
        Me.Controls.Add(Me.GroupBox3M)
        Me.Controls.Add(Me.GroupBox2M)
        Me.Controls.Add(Me.GroupBox1M)
        Me.Controls.Add(Me.txtN1RefActe)
        Me.Controls.Add(Me.txtN1RefPhoto)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtN1NatureMinute)
        Me.Controls.Add(Me.lblN1NbFiche)
        Me.Controls.Add(Me.lstN1NumeroFiche)
        Me.Controls.Add(Me.Label32M)
        Me.Controls.Add(Me.lblN1NomFichier)
        Me.Controls.Add(Me.lblN1Commune)
        Me.Controls.Add(Me.Label7M)
        Me.Controls.Add(Me.Label6M)
        Me.Controls.Add(Me.Label4M)
        Me.Controls.Add(Me.txtN1Notaire)
        Me.Controls.Add(Me.Label3M)
        Me.Controls.Add(Me.txtN1Annee)
        Me.Controls.Add(Me.txtN1Mois)
        Me.Controls.Add(Me.txtN1Jour)
        Me.Controls.Add(Me.Label2M)
        Me.HelpProvider1.SetHelpKeyword(Me, "Fiche Acte de partage")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(790, 612)
        Me.Name = "frmNotaire1"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Acte notarié de partage"
        Me.ToolTip1.SetToolTip(Me, "Formulaire utilisé pour les actes notariés du genre :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "testament, partage, inventaire, donation, etc..." & _
                "")
        Me.MenuContextClickDroit.ResumeLayout(False)
        CType(Me.lstN1NumeroFiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1M.ResumeLayout(False)
        Me.GroupBox1M.PerformLayout()
        Me.GroupBox2M.ResumeLayout(False)
        Me.GroupBox2M.PerformLayout()
        Me.GroupBox3M.ResumeLayout(False)
        Me.GroupBox3M.PerformLayout()
        CType(Me.ErrorProviderN1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
