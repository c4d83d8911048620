<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMariage
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMariage))
        Me.Label7M = New System.Windows.Forms.Label
        Me.txtMRefPhoto = New System.Windows.Forms.TextBox
        Me.MenuContextClickDroit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextAnnuler = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextCouper = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextCopier = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextColler = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSupprimer = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextSélectionnerTout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextAjoutDico = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextAfficherPhoto = New System.Windows.Forms.ToolStripMenuItem
        Me.Label6M = New System.Windows.Forms.Label
        Me.txtMRefActe = New System.Windows.Forms.TextBox
        Me.Label4M = New System.Windows.Forms.Label
        Me.txtMEvaluationDate = New System.Windows.Forms.TextBox
        Me.Label3M = New System.Windows.Forms.Label
        Me.txtMAnnee = New System.Windows.Forms.TextBox
        Me.txtMMois = New System.Windows.Forms.TextBox
        Me.txtMJour = New System.Windows.Forms.TextBox
        Me.Label2M = New System.Windows.Forms.Label
        Me.GroupBox2M = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label12M = New System.Windows.Forms.Label
        Me.Label21M = New System.Windows.Forms.Label
        Me.Label22M = New System.Windows.Forms.Label
        Me.txtMNoteConjointElle = New System.Windows.Forms.TextBox
        Me.Label33M = New System.Windows.Forms.Label
        Me.txtMPrenomConjointElle = New System.Windows.Forms.TextBox
        Me.txtMNomConjointElle = New System.Windows.Forms.TextBox
        Me.Label13M = New System.Windows.Forms.Label
        Me.txtMNoteMereElle = New System.Windows.Forms.TextBox
        Me.txtMPrenomMereElle = New System.Windows.Forms.TextBox
        Me.txtMNomMereElle = New System.Windows.Forms.TextBox
        Me.Label14M = New System.Windows.Forms.Label
        Me.txtMNotePereElle = New System.Windows.Forms.TextBox
        Me.txtMPrenomPereElle = New System.Windows.Forms.TextBox
        Me.txtMNomPereElle = New System.Windows.Forms.TextBox
        Me.Label15M = New System.Windows.Forms.Label
        Me.txtMNoteElle = New System.Windows.Forms.TextBox
        Me.txtMPrenomElle = New System.Windows.Forms.TextBox
        Me.txtMNomElle = New System.Windows.Forms.TextBox
        Me.Label24M = New System.Windows.Forms.Label
        Me.Label25M = New System.Windows.Forms.Label
        Me.GroupBox3M = New System.Windows.Forms.GroupBox
        Me.lblMLieuMariageM = New System.Windows.Forms.Label
        Me.txtMLieuMariage = New System.Windows.Forms.TextBox
        Me.Label16M = New System.Windows.Forms.Label
        Me.Label26M = New System.Windows.Forms.Label
        Me.txtMNoteT4 = New System.Windows.Forms.TextBox
        Me.txtMPrenomT4 = New System.Windows.Forms.TextBox
        Me.txtMNomT4 = New System.Windows.Forms.TextBox
        Me.Label17M = New System.Windows.Forms.Label
        Me.txtMNoteT3 = New System.Windows.Forms.TextBox
        Me.txtMPrenomT3 = New System.Windows.Forms.TextBox
        Me.txtMNomT3 = New System.Windows.Forms.TextBox
        Me.Label18M = New System.Windows.Forms.Label
        Me.txtMNoteT2 = New System.Windows.Forms.TextBox
        Me.txtMPrenomT2 = New System.Windows.Forms.TextBox
        Me.txtMNomT2 = New System.Windows.Forms.TextBox
        Me.Label19M = New System.Windows.Forms.Label
        Me.txtMNoteT1 = New System.Windows.Forms.TextBox
        Me.txtMPrenomT1 = New System.Windows.Forms.TextBox
        Me.txtMNomT1 = New System.Windows.Forms.TextBox
        Me.txtMNoteGene = New System.Windows.Forms.TextBox
        Me.Label29M = New System.Windows.Forms.Label
        Me.btnMValiderFiche = New System.Windows.Forms.Button
        Me.lblMCommune = New System.Windows.Forms.Label
        Me.lblMNomFichier = New System.Windows.Forms.Label
        Me.Label32M = New System.Windows.Forms.Label
        Me.lstMNumeroFiche = New System.Windows.Forms.NumericUpDown
        Me.btnMNouvelleFiche = New System.Windows.Forms.Button
        Me.btnMSupprimerFiche = New System.Windows.Forms.Button
        Me.btnMInsererFiche = New System.Windows.Forms.Button
        Me.btnMFrereSoeur = New System.Windows.Forms.Button
        Me.lblMNbFiche = New System.Windows.Forms.Label
        Me.ErrorProviderM = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtMNomLui = New System.Windows.Forms.TextBox
        Me.txtMPrenomLui = New System.Windows.Forms.TextBox
        Me.txtMNoteLui = New System.Windows.Forms.TextBox
        Me.txtMNomPereLui = New System.Windows.Forms.TextBox
        Me.txtMPrenomPereLui = New System.Windows.Forms.TextBox
        Me.txtMNotePereLui = New System.Windows.Forms.TextBox
        Me.txtMNomMereLui = New System.Windows.Forms.TextBox
        Me.txtMPrenomMereLui = New System.Windows.Forms.TextBox
        Me.txtMNoteMereLui = New System.Windows.Forms.TextBox
        Me.txtMNomConjointLui = New System.Windows.Forms.TextBox
        Me.txtMPrenomConjointLui = New System.Windows.Forms.TextBox
        Me.txtMNoteConjointLui = New System.Windows.Forms.TextBox
        Me.txtMNatureMinute = New System.Windows.Forms.TextBox
        Me.chkSouvenir = New System.Windows.Forms.CheckBox
        Me.txtMCheminPhoto = New System.Windows.Forms.TextBox
        Me.txtMTypeActe = New System.Windows.Forms.ComboBox
        Me.Label8M = New System.Windows.Forms.Label
        Me.Label9M = New System.Windows.Forms.Label
        Me.Label10M = New System.Windows.Forms.Label
        Me.Label27M = New System.Windows.Forms.Label
        Me.Label23M = New System.Windows.Forms.Label
        Me.Label28M = New System.Windows.Forms.Label
        Me.Label11M = New System.Windows.Forms.Label
        Me.GroupBox1M = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Label2 = New System.Windows.Forms.Label
        Me.MenuContextClickDroit.SuspendLayout()
        Me.GroupBox2M.SuspendLayout()
        Me.GroupBox3M.SuspendLayout()
        CType(Me.lstMNumeroFiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProviderM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1M.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7M
        '
        Me.Label7M.AutoSize = True
        Me.Label7M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7M.Location = New System.Drawing.Point(337, 130)
        Me.Label7M.Name = "Label7M"
        Me.Label7M.Size = New System.Drawing.Size(85, 13)
        Me.Label7M.TabIndex = 39
        Me.Label7M.Text = "Nom de la photo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.Label7M, "Entrer le nom de la photo ou" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "le numéro de la page du registre numérisé" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dans le c" & _
                "as d'archives en ligne." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtMRefPhoto
        '
        Me.txtMRefPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMRefPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtMRefPhoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtMRefPhoto, "Saisie Champ <Nom de la photo>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMRefPhoto, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMRefPhoto, "")
        Me.txtMRefPhoto.Location = New System.Drawing.Point(305, 143)
        Me.txtMRefPhoto.Name = "txtMRefPhoto"
        Me.HelpProvider1.SetShowHelp(Me.txtMRefPhoto, True)
        Me.txtMRefPhoto.Size = New System.Drawing.Size(230, 20)
        Me.txtMRefPhoto.TabIndex = 9
        Me.txtMRefPhoto.Text = "vue 123/456, FRAD023__6E_18002_0005"
        Me.ToolTip1.SetToolTip(Me.txtMRefPhoto, "Indiquer le nom de la photo ou le numéro de la vue." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - le nom de la photo sans l'extension => IMA00001" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - le " & _
                "numéro de la vue des AD => vue xxx/yyyy")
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
        'Label6M
        '
        Me.Label6M.AutoSize = True
        Me.Label6M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6M.Location = New System.Drawing.Point(90, 130)
        Me.Label6M.Name = "Label6M"
        Me.Label6M.Size = New System.Drawing.Size(43, 13)
        Me.Label6M.TabIndex = 37
        Me.Label6M.Text = "N° acte"
        '
        'txtMRefActe
        '
        Me.txtMRefActe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMRefActe.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtMRefActe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtMRefActe, "Saisie Champ <N° de l'acte>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMRefActe, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMRefActe, "")
        Me.txtMRefActe.Location = New System.Drawing.Point(97, 143)
        Me.txtMRefActe.Name = "txtMRefActe"
        Me.HelpProvider1.SetShowHelp(Me.txtMRefActe, True)
        Me.txtMRefActe.Size = New System.Drawing.Size(30, 20)
        Me.txtMRefActe.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtMRefActe, "Entrer le numéro de l'acte inscrit en principe sur le registre (pour les N, M et D" & _
                ")")
        '
        'Label4M
        '
        Me.Label4M.AutoSize = True
        Me.Label4M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4M.Location = New System.Drawing.Point(269, 90)
        Me.Label4M.Name = "Label4M"
        Me.Label4M.Size = New System.Drawing.Size(229, 13)
        Me.Label4M.TabIndex = 33
        Me.Label4M.Text = "Évaluation de la date (calculée, située entre ...)"
        '
        'txtMEvaluationDate
        '
        Me.txtMEvaluationDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMEvaluationDate.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtMEvaluationDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtMEvaluationDate, "Saisie Champ <Evaluation de la date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMEvaluationDate, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMEvaluationDate, "")
        Me.txtMEvaluationDate.Location = New System.Drawing.Point(270, 105)
        Me.txtMEvaluationDate.Name = "txtMEvaluationDate"
        Me.HelpProvider1.SetShowHelp(Me.txtMEvaluationDate, True)
        Me.txtMEvaluationDate.Size = New System.Drawing.Size(226, 20)
        Me.txtMEvaluationDate.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtMEvaluationDate, "Pour les mariages, donner une explication si la date a été évaluée." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: acte non daté situé entre l" & _
                "e ... et le ..., etc..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pour les contrats de mariage indiquer le nom du notaire")
        '
        'Label3M
        '
        Me.Label3M.AutoSize = True
        Me.Label3M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3M.Location = New System.Drawing.Point(159, 76)
        Me.Label3M.Name = "Label3M"
        Me.Label3M.Size = New System.Drawing.Size(102, 26)
        Me.Label3M.TabIndex = 31
        Me.Label3M.Text = "Date " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "jour   mois   " & _
            "   année" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label3M.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtMAnnee
        '
        Me.txtMAnnee.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMAnnee.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtMAnnee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtMAnnee, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMAnnee, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMAnnee, "")
        Me.txtMAnnee.Location = New System.Drawing.Point(222, 105)
        Me.txtMAnnee.Name = "txtMAnnee"
        Me.HelpProvider1.SetShowHelp(Me.txtMAnnee, True)
        Me.txtMAnnee.Size = New System.Drawing.Size(40, 20)
        Me.txtMAnnee.TabIndex = 4
        Me.txtMAnnee.Text = "5678"
        Me.txtMAnnee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMAnnee, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtMMois
        '
        Me.txtMMois.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMMois.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtMMois.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtMMois, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMMois, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMMois, "")
        Me.txtMMois.Location = New System.Drawing.Point(178, 105)
        Me.txtMMois.Name = "txtMMois"
        Me.HelpProvider1.SetShowHelp(Me.txtMMois, True)
        Me.txtMMois.Size = New System.Drawing.Size(40, 20)
        Me.txtMMois.TabIndex = 3
        Me.txtMMois.Text = "34"
        Me.txtMMois.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMMois, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtMJour
        '
        Me.txtMJour.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMJour.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtMJour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtMJour, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMJour, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMJour, "")
        Me.txtMJour.Location = New System.Drawing.Point(154, 105)
        Me.txtMJour.Name = "txtMJour"
        Me.HelpProvider1.SetShowHelp(Me.txtMJour, True)
        Me.txtMJour.Size = New System.Drawing.Size(20, 20)
        Me.txtMJour.TabIndex = 2
        Me.txtMJour.Text = "12"
        Me.txtMJour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMJour, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'Label2M
        '
        Me.Label2M.AutoSize = True
        Me.Label2M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2M.Location = New System.Drawing.Point(42, 91)
        Me.Label2M.Name = "Label2M"
        Me.Label2M.Size = New System.Drawing.Size(63, 13)
        Me.Label2M.TabIndex = 26
        Me.Label2M.Text = "Type d'acte"
        '
        'GroupBox2M
        '
        Me.GroupBox2M.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2M.Controls.Add(Me.Label20)
        Me.GroupBox2M.Controls.Add(Me.Label12M)
        Me.GroupBox2M.Controls.Add(Me.Label21M)
        Me.GroupBox2M.Controls.Add(Me.Label22M)
        Me.GroupBox2M.Controls.Add(Me.txtMNoteConjointElle)
        Me.GroupBox2M.Controls.Add(Me.Label33M)
        Me.GroupBox2M.Controls.Add(Me.txtMPrenomConjointElle)
        Me.GroupBox2M.Controls.Add(Me.txtMNomConjointElle)
        Me.GroupBox2M.Controls.Add(Me.Label13M)
        Me.GroupBox2M.Controls.Add(Me.txtMNoteMereElle)
        Me.GroupBox2M.Controls.Add(Me.txtMPrenomMereElle)
        Me.GroupBox2M.Controls.Add(Me.txtMNomMereElle)
        Me.GroupBox2M.Controls.Add(Me.Label14M)
        Me.GroupBox2M.Controls.Add(Me.txtMNotePereElle)
        Me.GroupBox2M.Controls.Add(Me.txtMPrenomPereElle)
        Me.GroupBox2M.Controls.Add(Me.txtMNomPereElle)
        Me.GroupBox2M.Controls.Add(Me.Label15M)
        Me.GroupBox2M.Controls.Add(Me.txtMNoteElle)
        Me.GroupBox2M.Controls.Add(Me.txtMPrenomElle)
        Me.GroupBox2M.Controls.Add(Me.txtMNomElle)
        Me.GroupBox2M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2M.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2M.Location = New System.Drawing.Point(3, 288)
        Me.GroupBox2M.Name = "GroupBox2M"
        Me.GroupBox2M.Size = New System.Drawing.Size(760, 120)
        Me.GroupBox2M.TabIndex = 11
        Me.GroupBox2M.TabStop = False
        Me.GroupBox2M.Text = "ÉPOUSE"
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
        Me.Label12M.Location = New System.Drawing.Point(-2, 96)
        Me.Label12M.Name = "Label12M"
        Me.Label12M.Size = New System.Drawing.Size(96, 13)
        Me.Label12M.TabIndex = 24
        Me.Label12M.Text = "Conjoint précédent"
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
        'txtMNoteConjointElle
        '
        Me.txtMNoteConjointElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNoteConjointElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNoteConjointElle, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNoteConjointElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNoteConjointElle, "")
        Me.txtMNoteConjointElle.Location = New System.Drawing.Point(418, 93)
        Me.txtMNoteConjointElle.Name = "txtMNoteConjointElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMNoteConjointElle, True)
        Me.txtMNoteConjointElle.Size = New System.Drawing.Size(335, 20)
        Me.txtMNoteConjointElle.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtMNoteConjointElle, "Entrer des renseignements sur le conjoint précédent de l'épouse." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: divorce prononcé le ....")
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
        'txtMPrenomConjointElle
        '
        Me.txtMPrenomConjointElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomConjointElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomConjointElle, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomConjointElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomConjointElle, "")
        Me.txtMPrenomConjointElle.Location = New System.Drawing.Point(94, 93)
        Me.txtMPrenomConjointElle.Name = "txtMPrenomConjointElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomConjointElle, True)
        Me.txtMPrenomConjointElle.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomConjointElle.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtMPrenomConjointElle, resources.GetString("txtMPrenomConjointElle.ToolTip"))
        '
        'txtMNomConjointElle
        '
        Me.txtMNomConjointElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomConjointElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomConjointElle, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomConjointElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomConjointElle, "")
        Me.txtMNomConjointElle.Location = New System.Drawing.Point(282, 93)
        Me.txtMNomConjointElle.Name = "txtMNomConjointElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomConjointElle, True)
        Me.txtMNomConjointElle.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomConjointElle.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtMNomConjointElle, "Entrer le patronyme du précédent conjoint de l'épouse (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label13M
        '
        Me.Label13M.AutoSize = True
        Me.Label13M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13M.Location = New System.Drawing.Point(20, 72)
        Me.Label13M.Name = "Label13M"
        Me.Label13M.Size = New System.Drawing.Size(31, 13)
        Me.Label13M.TabIndex = 20
        Me.Label13M.Text = "Mère"
        '
        'txtMNoteMereElle
        '
        Me.txtMNoteMereElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNoteMereElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNoteMereElle, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNoteMereElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNoteMereElle, "")
        Me.txtMNoteMereElle.Location = New System.Drawing.Point(418, 69)
        Me.txtMNoteMereElle.Name = "txtMNoteMereElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMNoteMereElle, True)
        Me.txtMNoteMereElle.Size = New System.Drawing.Size(335, 20)
        Me.txtMNoteMereElle.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtMNoteMereElle, "Entrer des renseignements sur la mère de l'épouse" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: décédée le ../../.... à ... , " & _
                "cultivatrice de son vivant")
        '
        'txtMPrenomMereElle
        '
        Me.txtMPrenomMereElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomMereElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomMereElle, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomMereElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomMereElle, "")
        Me.txtMPrenomMereElle.Location = New System.Drawing.Point(94, 69)
        Me.txtMPrenomMereElle.Name = "txtMPrenomMereElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomMereElle, True)
        Me.txtMPrenomMereElle.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomMereElle.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtMPrenomMereElle, resources.GetString("txtMPrenomMereElle.ToolTip"))
        '
        'txtMNomMereElle
        '
        Me.txtMNomMereElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomMereElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomMereElle, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomMereElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomMereElle, "")
        Me.txtMNomMereElle.Location = New System.Drawing.Point(282, 69)
        Me.txtMNomMereElle.Name = "txtMNomMereElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomMereElle, True)
        Me.txtMNomMereElle.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomMereElle.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtMNomMereElle, "Entrer le patronyme de la mère de l'épouse (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label14M
        '
        Me.Label14M.AutoSize = True
        Me.Label14M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14M.Location = New System.Drawing.Point(20, 48)
        Me.Label14M.Name = "Label14M"
        Me.Label14M.Size = New System.Drawing.Size(29, 13)
        Me.Label14M.TabIndex = 16
        Me.Label14M.Text = "Père"
        '
        'txtMNotePereElle
        '
        Me.txtMNotePereElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNotePereElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNotePereElle, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNotePereElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNotePereElle, "")
        Me.txtMNotePereElle.Location = New System.Drawing.Point(418, 45)
        Me.txtMNotePereElle.Name = "txtMNotePereElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMNotePereElle, True)
        Me.txtMNotePereElle.Size = New System.Drawing.Size(335, 20)
        Me.txtMNotePereElle.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtMNotePereElle, "Entrer des renseignements sur le père de l'épouse" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 55 ans , maçon demeurant ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtMPrenomPereElle
        '
        Me.txtMPrenomPereElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomPereElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomPereElle, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomPereElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomPereElle, "")
        Me.txtMPrenomPereElle.Location = New System.Drawing.Point(94, 45)
        Me.txtMPrenomPereElle.Name = "txtMPrenomPereElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomPereElle, True)
        Me.txtMPrenomPereElle.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomPereElle.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtMPrenomPereElle, resources.GetString("txtMPrenomPereElle.ToolTip"))
        '
        'txtMNomPereElle
        '
        Me.txtMNomPereElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomPereElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomPereElle, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomPereElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomPereElle, "")
        Me.txtMNomPereElle.Location = New System.Drawing.Point(282, 45)
        Me.txtMNomPereElle.Name = "txtMNomPereElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomPereElle, True)
        Me.txtMNomPereElle.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomPereElle.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtMNomPereElle, "Entrer le patronyme du père de l'épouse (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label15M
        '
        Me.Label15M.AutoSize = True
        Me.Label15M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15M.Location = New System.Drawing.Point(13, 25)
        Me.Label15M.Name = "Label15M"
        Me.Label15M.Size = New System.Drawing.Size(43, 13)
        Me.Label15M.TabIndex = 3
        Me.Label15M.Text = "Épouse"
        '
        'txtMNoteElle
        '
        Me.txtMNoteElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNoteElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNoteElle, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNoteElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNoteElle, "")
        Me.txtMNoteElle.Location = New System.Drawing.Point(418, 21)
        Me.txtMNoteElle.Name = "txtMNoteElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMNoteElle, True)
        Me.txtMNoteElle.Size = New System.Drawing.Size(335, 20)
        Me.txtMNoteElle.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtMNoteElle, "Entrer des renseignements sur l'épouse." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: née le11/04/1780 à ..., couturière demeurant actuellement..., etc..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtMPrenomElle
        '
        Me.txtMPrenomElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomElle, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomElle, "")
        Me.txtMPrenomElle.Location = New System.Drawing.Point(94, 21)
        Me.txtMPrenomElle.Name = "txtMPrenomElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomElle, True)
        Me.txtMPrenomElle.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomElle.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtMPrenomElle, resources.GetString("txtMPrenomElle.ToolTip"))
        '
        'txtMNomElle
        '
        Me.txtMNomElle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomElle.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomElle, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomElle, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomElle, "")
        Me.txtMNomElle.Location = New System.Drawing.Point(282, 21)
        Me.txtMNomElle.Name = "txtMNomElle"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomElle, True)
        Me.txtMNomElle.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomElle.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtMNomElle, "Entrer le patronyme de l'épouse (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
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
        'GroupBox3M
        '
        Me.GroupBox3M.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3M.Controls.Add(Me.lblMLieuMariageM)
        Me.GroupBox3M.Controls.Add(Me.Label25M)
        Me.GroupBox3M.Controls.Add(Me.txtMLieuMariage)
        Me.GroupBox3M.Controls.Add(Me.Label16M)
        Me.GroupBox3M.Controls.Add(Me.Label26M)
        Me.GroupBox3M.Controls.Add(Me.txtMNoteT4)
        Me.GroupBox3M.Controls.Add(Me.Label24M)
        Me.GroupBox3M.Controls.Add(Me.txtMPrenomT4)
        Me.GroupBox3M.Controls.Add(Me.txtMNomT4)
        Me.GroupBox3M.Controls.Add(Me.Label17M)
        Me.GroupBox3M.Controls.Add(Me.txtMNoteT3)
        Me.GroupBox3M.Controls.Add(Me.txtMPrenomT3)
        Me.GroupBox3M.Controls.Add(Me.txtMNomT3)
        Me.GroupBox3M.Controls.Add(Me.Label18M)
        Me.GroupBox3M.Controls.Add(Me.txtMNoteT2)
        Me.GroupBox3M.Controls.Add(Me.txtMPrenomT2)
        Me.GroupBox3M.Controls.Add(Me.txtMNomT2)
        Me.GroupBox3M.Controls.Add(Me.Label19M)
        Me.GroupBox3M.Controls.Add(Me.txtMNoteT1)
        Me.GroupBox3M.Controls.Add(Me.txtMPrenomT1)
        Me.GroupBox3M.Controls.Add(Me.txtMNomT1)
        Me.GroupBox3M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3M.Location = New System.Drawing.Point(3, 411)
        Me.GroupBox3M.Name = "GroupBox3M"
        Me.GroupBox3M.Size = New System.Drawing.Size(760, 120)
        Me.GroupBox3M.TabIndex = 12
        Me.GroupBox3M.TabStop = False
        Me.GroupBox3M.Text = "TÉMOINS"
        '
        'lblMLieuMariageM
        '
        Me.lblMLieuMariageM.AutoSize = True
        Me.lblMLieuMariageM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMLieuMariageM.Location = New System.Drawing.Point(275, 41)
        Me.lblMLieuMariageM.Name = "lblMLieuMariageM"
        Me.lblMLieuMariageM.Size = New System.Drawing.Size(210, 13)
        Me.lblMLieuMariageM.TabIndex = 48
        Me.lblMLieuMariageM.Text = "Commune/paroisse où aura lieu le mariage."
        '
        'txtMLieuMariage
        '
        Me.txtMLieuMariage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMLieuMariage.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMLieuMariage, "Saisie Champ <Lieu de l'évènement>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMLieuMariage, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.txtMLieuMariage.Location = New System.Drawing.Point(209, 59)
        Me.txtMLieuMariage.Name = "txtMLieuMariage"
        Me.HelpProvider1.SetShowHelp(Me.txtMLieuMariage, True)
        Me.txtMLieuMariage.Size = New System.Drawing.Size(343, 20)
        Me.txtMLieuMariage.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtMLieuMariage, "Entrer le nom de la commune où aura lieu le mariage.")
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
        'txtMNoteT4
        '
        Me.txtMNoteT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNoteT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNoteT4, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNoteT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNoteT4, "")
        Me.txtMNoteT4.Location = New System.Drawing.Point(418, 93)
        Me.txtMNoteT4.Name = "txtMNoteT4"
        Me.HelpProvider1.SetShowHelp(Me.txtMNoteT4, True)
        Me.txtMNoteT4.Size = New System.Drawing.Size(335, 20)
        Me.txtMNoteT4.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtMNoteT4, "Entrer des renseignements sur ce témoin." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans , maçon demeurant actuellement..., frère de ...")
        '
        'txtMPrenomT4
        '
        Me.txtMPrenomT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomT4, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomT4, "")
        Me.txtMPrenomT4.Location = New System.Drawing.Point(94, 93)
        Me.txtMPrenomT4.Name = "txtMPrenomT4"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomT4, True)
        Me.txtMPrenomT4.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomT4.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtMPrenomT4, resources.GetString("txtMPrenomT4.ToolTip"))
        '
        'txtMNomT4
        '
        Me.txtMNomT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomT4, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomT4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomT4, "")
        Me.txtMNomT4.Location = New System.Drawing.Point(282, 93)
        Me.txtMNomT4.Name = "txtMNomT4"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomT4, True)
        Me.txtMNomT4.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomT4.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtMNomT4, "Entrer le patronyme de ce témoin (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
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
        'txtMNoteT3
        '
        Me.txtMNoteT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNoteT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNoteT3, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNoteT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNoteT3, "")
        Me.txtMNoteT3.Location = New System.Drawing.Point(418, 69)
        Me.txtMNoteT3.Name = "txtMNoteT3"
        Me.HelpProvider1.SetShowHelp(Me.txtMNoteT3, True)
        Me.txtMNoteT3.Size = New System.Drawing.Size(335, 20)
        Me.txtMNoteT3.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtMNoteT3, "Entrer des renseignements sur ce témoin." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans , maçon demeurant actuellement..., frère de ...")
        '
        'txtMPrenomT3
        '
        Me.txtMPrenomT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomT3, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomT3, "")
        Me.txtMPrenomT3.Location = New System.Drawing.Point(94, 69)
        Me.txtMPrenomT3.Name = "txtMPrenomT3"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomT3, True)
        Me.txtMPrenomT3.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomT3.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtMPrenomT3, resources.GetString("txtMPrenomT3.ToolTip"))
        '
        'txtMNomT3
        '
        Me.txtMNomT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomT3, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomT3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomT3, "")
        Me.txtMNomT3.Location = New System.Drawing.Point(282, 69)
        Me.txtMNomT3.Name = "txtMNomT3"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomT3, True)
        Me.txtMNomT3.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomT3.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtMNomT3, "Entrer le patronyme de ce témoin (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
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
        'txtMNoteT2
        '
        Me.txtMNoteT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNoteT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNoteT2, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNoteT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNoteT2, "")
        Me.txtMNoteT2.Location = New System.Drawing.Point(418, 45)
        Me.txtMNoteT2.Name = "txtMNoteT2"
        Me.HelpProvider1.SetShowHelp(Me.txtMNoteT2, True)
        Me.txtMNoteT2.Size = New System.Drawing.Size(335, 20)
        Me.txtMNoteT2.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtMNoteT2, "Entrer des renseignements sur ce témoin." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans , maçon demeurant actuellement..., frère de ...")
        '
        'txtMPrenomT2
        '
        Me.txtMPrenomT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomT2, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomT2, "")
        Me.txtMPrenomT2.Location = New System.Drawing.Point(94, 45)
        Me.txtMPrenomT2.Name = "txtMPrenomT2"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomT2, True)
        Me.txtMPrenomT2.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomT2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtMPrenomT2, resources.GetString("txtMPrenomT2.ToolTip"))
        '
        'txtMNomT2
        '
        Me.txtMNomT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomT2, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomT2, "")
        Me.txtMNomT2.Location = New System.Drawing.Point(282, 45)
        Me.txtMNomT2.Name = "txtMNomT2"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomT2, True)
        Me.txtMNomT2.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomT2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtMNomT2, "Entrer le patronyme de ce témoin (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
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
        'txtMNoteT1
        '
        Me.txtMNoteT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNoteT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNoteT1, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNoteT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNoteT1, "")
        Me.txtMNoteT1.Location = New System.Drawing.Point(418, 21)
        Me.txtMNoteT1.Name = "txtMNoteT1"
        Me.HelpProvider1.SetShowHelp(Me.txtMNoteT1, True)
        Me.txtMNoteT1.Size = New System.Drawing.Size(335, 20)
        Me.txtMNoteT1.TabIndex = 2
        Me.txtMNoteT1.Text = "Propriétaire de 22 ans, né à Tartempion"
        Me.ToolTip1.SetToolTip(Me.txtMNoteT1, "Entrer des renseignements sur ce témoin." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans , maçon demeurant actuellement..., frère de ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtMPrenomT1
        '
        Me.txtMPrenomT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomT1, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomT1, "")
        Me.txtMPrenomT1.Location = New System.Drawing.Point(94, 21)
        Me.txtMPrenomT1.Name = "txtMPrenomT1"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomT1, True)
        Me.txtMPrenomT1.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomT1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtMPrenomT1, resources.GetString("txtMPrenomT1.ToolTip"))
        '
        'txtMNomT1
        '
        Me.txtMNomT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomT1, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomT1, "")
        Me.txtMNomT1.Location = New System.Drawing.Point(282, 21)
        Me.txtMNomT1.Name = "txtMNomT1"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomT1, True)
        Me.txtMNomT1.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomT1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtMNomT1, "Entrer le patronyme de ce témoin (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtMNoteGene
        '
        Me.txtMNoteGene.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNoteGene.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNoteGene, "Saisie Champ <Note générale>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNoteGene, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNoteGene, "")
        Me.txtMNoteGene.Location = New System.Drawing.Point(14, 550)
        Me.txtMNoteGene.Multiline = True
        Me.txtMNoteGene.Name = "txtMNoteGene"
        Me.txtMNoteGene.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpProvider1.SetShowHelp(Me.txtMNoteGene, True)
        Me.txtMNoteGene.Size = New System.Drawing.Size(742, 48)
        Me.txtMNoteGene.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtMNoteGene, resources.GetString("txtMNoteGene.ToolTip"))
        '
        'Label29M
        '
        Me.Label29M.AutoSize = True
        Me.Label29M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29M.Location = New System.Drawing.Point(293, 535)
        Me.Label29M.Name = "Label29M"
        Me.Label29M.Size = New System.Drawing.Size(117, 13)
        Me.Label29M.TabIndex = 45
        Me.Label29M.Text = "Note générale de l'acte"
        '
        'btnMValiderFiche
        '
        Me.btnMValiderFiche.BackColor = System.Drawing.Color.Silver
        Me.HelpProvider1.SetHelpKeyword(Me.btnMValiderFiche, "Remplir les fiches : Les boutons")
        Me.HelpProvider1.SetHelpNavigator(Me.btnMValiderFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.btnMValiderFiche, "")
        Me.btnMValiderFiche.Location = New System.Drawing.Point(292, 611)
        Me.btnMValiderFiche.Name = "btnMValiderFiche"
        Me.HelpProvider1.SetShowHelp(Me.btnMValiderFiche, True)
        Me.btnMValiderFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnMValiderFiche.TabIndex = 16
        Me.btnMValiderFiche.Text = "Valider cette fiche"
        Me.ToolTip1.SetToolTip(Me.btnMValiderFiche, "Valide et sauvegarde cette fiche dans le fichier." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : F12")
        Me.btnMValiderFiche.UseVisualStyleBackColor = False
        '
        'lblMCommune
        '
        Me.lblMCommune.AutoSize = True
        Me.lblMCommune.Location = New System.Drawing.Point(1, 8)
        Me.lblMCommune.Name = "lblMCommune"
        Me.lblMCommune.Size = New System.Drawing.Size(98, 13)
        Me.lblMCommune.TabIndex = 0
        Me.lblMCommune.Text = "Insee - Commune : "
        '
        'lblMNomFichier
        '
        Me.lblMNomFichier.AutoSize = True
        Me.lblMNomFichier.Location = New System.Drawing.Point(1, 30)
        Me.lblMNomFichier.Name = "lblMNomFichier"
        Me.lblMNomFichier.Size = New System.Drawing.Size(93, 13)
        Me.lblMNomFichier.TabIndex = 0
        Me.lblMNomFichier.Text = "Fichier de travail : "
        Me.ToolTip1.SetToolTip(Me.lblMNomFichier, "Nom de votre fichier de travail")
        '
        'Label32M
        '
        Me.Label32M.AutoSize = True
        Me.Label32M.Location = New System.Drawing.Point(1, 53)
        Me.Label32M.Name = "Label32M"
        Me.Label32M.Size = New System.Drawing.Size(76, 13)
        Me.Label32M.TabIndex = 0
        Me.Label32M.Text = "Aller à la fiche "
        '
        'lstMNumeroFiche
        '
        Me.lstMNumeroFiche.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.lstMNumeroFiche, "Saisie Champ <Aller à la fiche>")
        Me.HelpProvider1.SetHelpNavigator(Me.lstMNumeroFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.lstMNumeroFiche, "")
        Me.lstMNumeroFiche.InterceptArrowKeys = False
        Me.lstMNumeroFiche.Location = New System.Drawing.Point(83, 51)
        Me.lstMNumeroFiche.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.lstMNumeroFiche.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.lstMNumeroFiche.Name = "lstMNumeroFiche"
        Me.HelpProvider1.SetShowHelp(Me.lstMNumeroFiche, True)
        Me.lstMNumeroFiche.Size = New System.Drawing.Size(58, 20)
        Me.lstMNumeroFiche.TabIndex = 0
        Me.lstMNumeroFiche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.lstMNumeroFiche, resources.GetString("lstMNumeroFiche.ToolTip"))
        Me.lstMNumeroFiche.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnMNouvelleFiche
        '
        Me.btnMNouvelleFiche.BackColor = System.Drawing.Color.Silver
        Me.HelpProvider1.SetHelpKeyword(Me.btnMNouvelleFiche, "Remplir les fiches : Les boutons")
        Me.HelpProvider1.SetHelpNavigator(Me.btnMNouvelleFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.btnMNouvelleFiche, "")
        Me.btnMNouvelleFiche.Location = New System.Drawing.Point(177, 611)
        Me.btnMNouvelleFiche.Name = "btnMNouvelleFiche"
        Me.HelpProvider1.SetShowHelp(Me.btnMNouvelleFiche, True)
        Me.btnMNouvelleFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnMNouvelleFiche.TabIndex = 15
        Me.btnMNouvelleFiche.Text = "Nouvelle fiche"
        Me.ToolTip1.SetToolTip(Me.btnMNouvelleFiche, "Création d'une nouvelle fiche (B/N, M/CM, S/D ou acte notarié)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : F11" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnMNouvelleFiche.UseVisualStyleBackColor = False
        '
        'btnMSupprimerFiche
        '
        Me.btnMSupprimerFiche.BackColor = System.Drawing.Color.Silver
        Me.HelpProvider1.SetHelpKeyword(Me.btnMSupprimerFiche, "Remplir les fiches : Les boutons")
        Me.HelpProvider1.SetHelpNavigator(Me.btnMSupprimerFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.btnMSupprimerFiche, "")
        Me.btnMSupprimerFiche.Location = New System.Drawing.Point(407, 611)
        Me.btnMSupprimerFiche.Name = "btnMSupprimerFiche"
        Me.HelpProvider1.SetShowHelp(Me.btnMSupprimerFiche, True)
        Me.btnMSupprimerFiche.Size = New System.Drawing.Size(116, 26)
        Me.btnMSupprimerFiche.TabIndex = 17
        Me.btnMSupprimerFiche.Text = "Supprimer cette fiche"
        Me.ToolTip1.SetToolTip(Me.btnMSupprimerFiche, "Supprime définitivement cette fiche, une confirmation vous sera demandée." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de racc" & _
                "ourci : Escape (Echap.)")
        Me.btnMSupprimerFiche.UseVisualStyleBackColor = False
        '
        'btnMInsererFiche
        '
        Me.btnMInsererFiche.BackColor = System.Drawing.Color.Silver
        Me.HelpProvider1.SetHelpKeyword(Me.btnMInsererFiche, "Remplir les fiches : Les boutons")
        Me.HelpProvider1.SetHelpNavigator(Me.btnMInsererFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.btnMInsererFiche, "")
        Me.btnMInsererFiche.Location = New System.Drawing.Point(536, 611)
        Me.btnMInsererFiche.Name = "btnMInsererFiche"
        Me.HelpProvider1.SetShowHelp(Me.btnMInsererFiche, True)
        Me.btnMInsererFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnMInsererFiche.TabIndex = 18
        Me.btnMInsererFiche.Text = "Insérer une fiche"
        Me.ToolTip1.SetToolTip(Me.btnMInsererFiche, "Insertion à cette position d'une nouvelle fiche (B/N, M/CM, S/D ou acte notarié)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnMInsererFiche.UseVisualStyleBackColor = False
        '
        'btnMFrereSoeur
        '
        Me.btnMFrereSoeur.BackColor = System.Drawing.Color.Silver
        Me.HelpProvider1.SetHelpKeyword(Me.btnMFrereSoeur, "Remplir les fiches : Les boutons")
        Me.HelpProvider1.SetHelpNavigator(Me.btnMFrereSoeur, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.btnMFrereSoeur, "")
        Me.btnMFrereSoeur.Location = New System.Drawing.Point(651, 611)
        Me.btnMFrereSoeur.Name = "btnMFrereSoeur"
        Me.HelpProvider1.SetShowHelp(Me.btnMFrereSoeur, True)
        Me.btnMFrereSoeur.Size = New System.Drawing.Size(105, 26)
        Me.btnMFrereSoeur.TabIndex = 19
        Me.btnMFrereSoeur.Text = "Frère / Soeur"
        Me.ToolTip1.SetToolTip(Me.btnMFrereSoeur, resources.GetString("btnMFrereSoeur.ToolTip"))
        Me.btnMFrereSoeur.UseVisualStyleBackColor = False
        '
        'lblMNbFiche
        '
        Me.lblMNbFiche.AutoSize = True
        Me.lblMNbFiche.Location = New System.Drawing.Point(145, 53)
        Me.lblMNbFiche.Name = "lblMNbFiche"
        Me.lblMNbFiche.Size = New System.Drawing.Size(21, 13)
        Me.lblMNbFiche.TabIndex = 60
        Me.lblMNbFiche.Text = "/ 0"
        '
        'ErrorProviderM
        '
        Me.ErrorProviderM.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.ErrorProviderM.ContainerControl = Me
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Information"
        '
        'txtMNomLui
        '
        Me.txtMNomLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomLui, "")
        Me.txtMNomLui.Location = New System.Drawing.Point(282, 21)
        Me.txtMNomLui.Name = "txtMNomLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomLui, True)
        Me.txtMNomLui.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomLui.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtMNomLui, "Entrer le patronyme de l'époux (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtMPrenomLui
        '
        Me.txtMPrenomLui.AutoCompleteCustomSource.AddRange(New String() {"gerard", "alain", "daniel"})
        Me.txtMPrenomLui.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtMPrenomLui.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtMPrenomLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomLui, "")
        Me.txtMPrenomLui.Location = New System.Drawing.Point(94, 21)
        Me.txtMPrenomLui.Name = "txtMPrenomLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomLui, True)
        Me.txtMPrenomLui.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomLui.TabIndex = 0
        Me.txtMPrenomLui.Text = "      prénom"
        Me.ToolTip1.SetToolTip(Me.txtMPrenomLui, resources.GetString("txtMPrenomLui.ToolTip"))
        '
        'txtMNoteLui
        '
        Me.txtMNoteLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNoteLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNoteLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNoteLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNoteLui, "")
        Me.txtMNoteLui.Location = New System.Drawing.Point(418, 21)
        Me.txtMNoteLui.Name = "txtMNoteLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMNoteLui, True)
        Me.txtMNoteLui.Size = New System.Drawing.Size(335, 20)
        Me.txtMNoteLui.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtMNoteLui, "Entrer des renseignements sur l'époux." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: né le12/05/1781 à ..., maçon demeurant actuellement..., etc..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtMNomPereLui
        '
        Me.txtMNomPereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomPereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomPereLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomPereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomPereLui, "")
        Me.txtMNomPereLui.Location = New System.Drawing.Point(282, 45)
        Me.txtMNomPereLui.Name = "txtMNomPereLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomPereLui, True)
        Me.txtMNomPereLui.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomPereLui.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtMNomPereLui, "Entrer le patronyme du père de l'époux (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtMPrenomPereLui
        '
        Me.txtMPrenomPereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomPereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomPereLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomPereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomPereLui, "")
        Me.txtMPrenomPereLui.Location = New System.Drawing.Point(94, 45)
        Me.txtMPrenomPereLui.Name = "txtMPrenomPereLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomPereLui, True)
        Me.txtMPrenomPereLui.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomPereLui.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtMPrenomPereLui, resources.GetString("txtMPrenomPereLui.ToolTip"))
        '
        'txtMNotePereLui
        '
        Me.txtMNotePereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNotePereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNotePereLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNotePereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNotePereLui, "")
        Me.txtMNotePereLui.Location = New System.Drawing.Point(418, 45)
        Me.txtMNotePereLui.Name = "txtMNotePereLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMNotePereLui, True)
        Me.txtMNotePereLui.Size = New System.Drawing.Size(335, 20)
        Me.txtMNotePereLui.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtMNotePereLui, "Entrer des renseignements sur le père de l'époux" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 55 ans , maçon demeurant ...")
        '
        'txtMNomMereLui
        '
        Me.txtMNomMereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomMereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomMereLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomMereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomMereLui, "")
        Me.txtMNomMereLui.Location = New System.Drawing.Point(282, 69)
        Me.txtMNomMereLui.Name = "txtMNomMereLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomMereLui, True)
        Me.txtMNomMereLui.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomMereLui.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtMNomMereLui, "Entrer le patronyme de la mère de l'époux (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtMPrenomMereLui
        '
        Me.txtMPrenomMereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomMereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomMereLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomMereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomMereLui, "")
        Me.txtMPrenomMereLui.Location = New System.Drawing.Point(94, 69)
        Me.txtMPrenomMereLui.Name = "txtMPrenomMereLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomMereLui, True)
        Me.txtMPrenomMereLui.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomMereLui.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtMPrenomMereLui, resources.GetString("txtMPrenomMereLui.ToolTip"))
        '
        'txtMNoteMereLui
        '
        Me.txtMNoteMereLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNoteMereLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNoteMereLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNoteMereLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNoteMereLui, "")
        Me.txtMNoteMereLui.Location = New System.Drawing.Point(418, 69)
        Me.txtMNoteMereLui.Name = "txtMNoteMereLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMNoteMereLui, True)
        Me.txtMNoteMereLui.Size = New System.Drawing.Size(335, 20)
        Me.txtMNoteMereLui.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtMNoteMereLui, "Entrer des renseignements sur la mère de l'époux." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: décédée le ../../.... à ... , cultivatrice de" & _
                " son vivant" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtMNomConjointLui
        '
        Me.txtMNomConjointLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNomConjointLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNomConjointLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNomConjointLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNomConjointLui, "")
        Me.txtMNomConjointLui.Location = New System.Drawing.Point(282, 93)
        Me.txtMNomConjointLui.Name = "txtMNomConjointLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMNomConjointLui, True)
        Me.txtMNomConjointLui.Size = New System.Drawing.Size(130, 20)
        Me.txtMNomConjointLui.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtMNomConjointLui, "Entrer le patronyme de la précédente conjointe de l'époux (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'" & _
                ", de, du, l', le, la, de la." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtMPrenomConjointLui
        '
        Me.txtMPrenomConjointLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMPrenomConjointLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMPrenomConjointLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMPrenomConjointLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMPrenomConjointLui, "")
        Me.txtMPrenomConjointLui.Location = New System.Drawing.Point(94, 93)
        Me.txtMPrenomConjointLui.Name = "txtMPrenomConjointLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMPrenomConjointLui, True)
        Me.txtMPrenomConjointLui.Size = New System.Drawing.Size(182, 20)
        Me.txtMPrenomConjointLui.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtMPrenomConjointLui, resources.GetString("txtMPrenomConjointLui.ToolTip"))
        '
        'txtMNoteConjointLui
        '
        Me.txtMNoteConjointLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNoteConjointLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtMNoteConjointLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMNoteConjointLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMNoteConjointLui, "")
        Me.txtMNoteConjointLui.Location = New System.Drawing.Point(418, 93)
        Me.txtMNoteConjointLui.Name = "txtMNoteConjointLui"
        Me.HelpProvider1.SetShowHelp(Me.txtMNoteConjointLui, True)
        Me.txtMNoteConjointLui.Size = New System.Drawing.Size(335, 20)
        Me.txtMNoteConjointLui.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtMNoteConjointLui, "Entrer des renseignements sur la conjointe précédente de l'époux." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: décédée le ../../.... à ..." & _
                " , cultivatrice de son vivant")
        '
        'txtMNatureMinute
        '
        Me.txtMNatureMinute.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMNatureMinute.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtMNatureMinute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtMNatureMinute.Location = New System.Drawing.Point(528, 105)
        Me.txtMNatureMinute.Name = "txtMNatureMinute"
        Me.txtMNatureMinute.Size = New System.Drawing.Size(228, 20)
        Me.txtMNatureMinute.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtMNatureMinute, "Entrer la nature de l'acte.")
        '
        'chkSouvenir
        '
        Me.chkSouvenir.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkSouvenir, "Saisie Champ <Se souvenir de cette fiche>")
        Me.HelpProvider1.SetHelpNavigator(Me.chkSouvenir, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.chkSouvenir, "")
        Me.chkSouvenir.Location = New System.Drawing.Point(14, 617)
        Me.chkSouvenir.Name = "chkSouvenir"
        Me.HelpProvider1.SetShowHelp(Me.chkSouvenir, True)
        Me.chkSouvenir.Size = New System.Drawing.Size(150, 17)
        Me.chkSouvenir.TabIndex = 14
        Me.chkSouvenir.Text = "Se souvenir de cette fiche"
        Me.ToolTip1.SetToolTip(Me.chkSouvenir, "Si cette case est cochée, cette fiche pourra être " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "retrouvée facilement avec la recherche de fiche.")
        Me.chkSouvenir.UseVisualStyleBackColor = True
        '
        'txtMCheminPhoto
        '
        Me.txtMCheminPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMCheminPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtMCheminPhoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HelpProvider1.SetHelpKeyword(Me.txtMCheminPhoto, "Saisie Champ <Chemin...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMCheminPhoto, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me.txtMCheminPhoto, "")
        Me.txtMCheminPhoto.Location = New System.Drawing.Point(148, 143)
        Me.txtMCheminPhoto.Name = "txtMCheminPhoto"
        Me.HelpProvider1.SetShowHelp(Me.txtMCheminPhoto, True)
        Me.txtMCheminPhoto.Size = New System.Drawing.Size(147, 20)
        Me.txtMCheminPhoto.TabIndex = 8
        Me.txtMCheminPhoto.Text = "C:\mon_chemin\"
        Me.ToolTip1.SetToolTip(Me.txtMCheminPhoto, "Entrer le chemin où trouver la photo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - AD-23, 4E3256" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - 6E1234 (" & _
                "la cote seule)")
        '
        'txtMTypeActe
        '
        Me.txtMTypeActe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMTypeActe.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.txtMTypeActe, "Saisie Champ <Type d'acte>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtMTypeActe, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.txtMTypeActe.Items.AddRange(New Object() {"Mariage", "Congé de mariage", "Divorce", "Réhabilitation", "Fiançailles", "Publication des bans", "Acte divers-mariage"})
        Me.txtMTypeActe.Location = New System.Drawing.Point(3, 105)
        Me.txtMTypeActe.Name = "txtMTypeActe"
        Me.HelpProvider1.SetShowHelp(Me.txtMTypeActe, True)
        Me.txtMTypeActe.Size = New System.Drawing.Size(141, 21)
        Me.txtMTypeActe.TabIndex = 138
        Me.txtMTypeActe.Text = "Choisir..."
        Me.ToolTip1.SetToolTip(Me.txtMTypeActe, "Choisir le type d'acte.")
        '
        'Label8M
        '
        Me.Label8M.AutoSize = True
        Me.Label8M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8M.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8M.Location = New System.Drawing.Point(16, 25)
        Me.Label8M.Name = "Label8M"
        Me.Label8M.Size = New System.Drawing.Size(37, 13)
        Me.Label8M.TabIndex = 3
        Me.Label8M.Text = "Époux"
        '
        'Label9M
        '
        Me.Label9M.AutoSize = True
        Me.Label9M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9M.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9M.Location = New System.Drawing.Point(20, 48)
        Me.Label9M.Name = "Label9M"
        Me.Label9M.Size = New System.Drawing.Size(29, 13)
        Me.Label9M.TabIndex = 16
        Me.Label9M.Text = "Père"
        '
        'Label10M
        '
        Me.Label10M.AutoSize = True
        Me.Label10M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10M.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10M.Location = New System.Drawing.Point(20, 72)
        Me.Label10M.Name = "Label10M"
        Me.Label10M.Size = New System.Drawing.Size(31, 13)
        Me.Label10M.TabIndex = 20
        Me.Label10M.Text = "Mère"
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
        'Label11M
        '
        Me.Label11M.AutoSize = True
        Me.Label11M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11M.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11M.Location = New System.Drawing.Point(-2, 96)
        Me.Label11M.Name = "Label11M"
        Me.Label11M.Size = New System.Drawing.Size(96, 13)
        Me.Label11M.TabIndex = 24
        Me.Label11M.Text = "Conjoint précédent"
        '
        'GroupBox1M
        '
        Me.GroupBox1M.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1M.Controls.Add(Me.Label11M)
        Me.GroupBox1M.Controls.Add(Me.Label28M)
        Me.GroupBox1M.Controls.Add(Me.txtMNoteConjointLui)
        Me.GroupBox1M.Controls.Add(Me.Label23M)
        Me.GroupBox1M.Controls.Add(Me.txtMPrenomConjointLui)
        Me.GroupBox1M.Controls.Add(Me.Label27M)
        Me.GroupBox1M.Controls.Add(Me.txtMNomConjointLui)
        Me.GroupBox1M.Controls.Add(Me.Label10M)
        Me.GroupBox1M.Controls.Add(Me.txtMNoteMereLui)
        Me.GroupBox1M.Controls.Add(Me.txtMPrenomMereLui)
        Me.GroupBox1M.Controls.Add(Me.txtMNomMereLui)
        Me.GroupBox1M.Controls.Add(Me.Label9M)
        Me.GroupBox1M.Controls.Add(Me.txtMNotePereLui)
        Me.GroupBox1M.Controls.Add(Me.txtMPrenomPereLui)
        Me.GroupBox1M.Controls.Add(Me.txtMNomPereLui)
        Me.GroupBox1M.Controls.Add(Me.Label8M)
        Me.GroupBox1M.Controls.Add(Me.txtMNoteLui)
        Me.GroupBox1M.Controls.Add(Me.txtMPrenomLui)
        Me.GroupBox1M.Controls.Add(Me.txtMNomLui)
        Me.GroupBox1M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1M.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1M.Location = New System.Drawing.Point(3, 164)
        Me.GroupBox1M.Name = "GroupBox1M"
        Me.GroupBox1M.Size = New System.Drawing.Size(760, 120)
        Me.GroupBox1M.TabIndex = 10
        Me.GroupBox1M.TabStop = False
        Me.GroupBox1M.Text = "ÉPOUX"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(588, 89)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 13)
        Me.Label9.TabIndex = 124
        Me.Label9.Text = "Nature de la minute"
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
        Me.Label2.TabIndex = 137
        Me.Label2.Text = "Chemin où trouver la photo"
        '
        'frmMariage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(774, 642)
        Me.Controls.Add(Me.txtMTypeActe)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMCheminPhoto)
        Me.Controls.Add(Me.chkSouvenir)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtMNatureMinute)
        Me.Controls.Add(Me.lblMNbFiche)
        Me.Controls.Add(Me.btnMFrereSoeur)
        Me.Controls.Add(Me.btnMInsererFiche)
        Me.Controls.Add(Me.btnMSupprimerFiche)
        Me.Controls.Add(Me.btnMNouvelleFiche)
        Me.Controls.Add(Me.lstMNumeroFiche)
        Me.Controls.Add(Me.Label32M)
        Me.Controls.Add(Me.lblMNomFichier)
        Me.Controls.Add(Me.lblMCommune)
        Me.Controls.Add(Me.btnMValiderFiche)
        Me.Controls.Add(Me.Label29M)
        Me.Controls.Add(Me.txtMNoteGene)
        Me.Controls.Add(Me.GroupBox2M)
        Me.Controls.Add(Me.GroupBox1M)
        Me.Controls.Add(Me.Label7M)
        Me.Controls.Add(Me.txtMRefPhoto)
        Me.Controls.Add(Me.Label4M)
        Me.Controls.Add(Me.Label6M)
        Me.Controls.Add(Me.txtMRefActe)
        Me.Controls.Add(Me.txtMEvaluationDate)
        Me.Controls.Add(Me.Label3M)
        Me.Controls.Add(Me.txtMAnnee)
        Me.Controls.Add(Me.txtMMois)
        Me.Controls.Add(Me.txtMJour)
        Me.Controls.Add(Me.Label2M)
        Me.Controls.Add(Me.GroupBox3M)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "Fiche Mariage")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(790, 681)
        Me.Name = "frmMariage"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Mariage"
        Me.ToolTip1.SetToolTip(Me, "Formulaire utilisé pour les actes paroissiaux et de l'état-civil du genre :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mariage, congé de maria" & _
                "ge, divorce, réhabilitation, fiançailles," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "publication des bans, etc...")
        Me.MenuContextClickDroit.ResumeLayout(False)
        Me.GroupBox2M.ResumeLayout(False)
        Me.GroupBox2M.PerformLayout()
        Me.GroupBox3M.ResumeLayout(False)
        Me.GroupBox3M.PerformLayout()
        CType(Me.lstMNumeroFiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProviderM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1M.ResumeLayout(False)
        Me.GroupBox1M.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
