<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecensement
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ErrorProviderRe As System.Windows.Forms.ErrorProvider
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
    Friend WithEvents lblReCommune As System.Windows.Forms.Label
    Friend WithEvents lblReNomFichier As System.Windows.Forms.Label
    Friend WithEvents LabelRe01 As System.Windows.Forms.Label
    Friend WithEvents lstReNumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblReNbFiche As System.Windows.Forms.Label
    Friend WithEvents LabelRe02 As System.Windows.Forms.Label
    Friend WithEvents txtReAnnee As System.Windows.Forms.TextBox
    Friend WithEvents LabelRe03 As System.Windows.Forms.Label
    Friend WithEvents txtReHameau As System.Windows.Forms.TextBox
    Friend WithEvents LabelRe04 As System.Windows.Forms.Label
    Friend WithEvents txtReNumeroMaison As System.Windows.Forms.TextBox
    Friend WithEvents LabelRe05 As System.Windows.Forms.Label
    Friend WithEvents txtReNumeroMenage As System.Windows.Forms.TextBox
    Friend WithEvents LabelRe07 As System.Windows.Forms.Label
    Friend WithEvents txtReCheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents LabelRe08 As System.Windows.Forms.Label
    Friend WithEvents txtReRefPhoto As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1Re As System.Windows.Forms.GroupBox
    Friend WithEvents LabelRe1P As System.Windows.Forms.Label
    Friend WithEvents LabelRe1N As System.Windows.Forms.Label
    Friend WithEvents LabelRe1O As System.Windows.Forms.Label
    Friend WithEvents LabelReLui As System.Windows.Forms.Label
    Friend WithEvents txtRePrenomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtReNomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtReNoteLui As System.Windows.Forms.TextBox
    Friend WithEvents chkReSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents btnReNouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnReValiderFiche As System.Windows.Forms.Button
    Friend WithEvents btnReSupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnReInsererFiche As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProviderRe = New System.Windows.Forms.ErrorProvider(Me.components)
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
        Me.lblReCommune = New System.Windows.Forms.Label()
        Me.lblReNomFichier = New System.Windows.Forms.Label()
        Me.LabelRe01 = New System.Windows.Forms.Label()
        Me.lstReNumeroFiche = New System.Windows.Forms.NumericUpDown()
        Me.lblReNbFiche = New System.Windows.Forms.Label()
        Me.LabelRe02 = New System.Windows.Forms.Label()
        Me.txtReAnnee = New System.Windows.Forms.TextBox()
        Me.LabelRe03 = New System.Windows.Forms.Label()
        Me.txtReHameau = New System.Windows.Forms.TextBox()
        Me.LabelRe04 = New System.Windows.Forms.Label()
        Me.txtReNumeroMaison = New System.Windows.Forms.TextBox()
        Me.LabelRe05 = New System.Windows.Forms.Label()
        Me.txtReNumeroMenage = New System.Windows.Forms.TextBox()
        Me.LabelRe07 = New System.Windows.Forms.Label()
        Me.txtReCheminPhoto = New System.Windows.Forms.TextBox()
        Me.LabelRe08 = New System.Windows.Forms.Label()
        Me.txtReRefPhoto = New System.Windows.Forms.TextBox()
        Me.GroupBox1Re = New System.Windows.Forms.GroupBox()
        Me.LabelRe1P = New System.Windows.Forms.Label()
        Me.LabelRe1N = New System.Windows.Forms.Label()
        Me.LabelRe1O = New System.Windows.Forms.Label()
        Me.LabelReLui = New System.Windows.Forms.Label()
        Me.txtRePrenomLui = New System.Windows.Forms.TextBox()
        Me.txtReNomLui = New System.Windows.Forms.TextBox()
        Me.txtReNoteLui = New System.Windows.Forms.TextBox()
        Me.chkReSouvenir = New System.Windows.Forms.CheckBox()
        Me.btnReNouvelleFiche = New System.Windows.Forms.Button()
        Me.btnReValiderFiche = New System.Windows.Forms.Button()
        Me.btnReSupprimerFiche = New System.Windows.Forms.Button()
        Me.btnReInsererFiche = New System.Windows.Forms.Button()
        Me.MenuContextClickDroit.SuspendLayout()
        Me.GroupBox1Re.SuspendLayout()
        CType(Me.lstReNumeroFiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProviderRe, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'ErrorProviderRe
        '
        Me.ErrorProviderRe.ContainerControl = Me
        '
        'lblReCommune
        '
        Me.lblReCommune.AutoSize = True
        Me.lblReCommune.Location = New System.Drawing.Point(1, 8)
        Me.lblReCommune.Name = "lblReCommune"
        Me.lblReCommune.TabIndex = 0
        Me.lblReCommune.Text = "Insee - Commune : "
        '
        'lblReNomFichier
        '
        Me.lblReNomFichier.AutoSize = True
        Me.lblReNomFichier.Location = New System.Drawing.Point(1, 30)
        Me.lblReNomFichier.Name = "lblReNomFichier"
        Me.lblReNomFichier.TabIndex = 1
        Me.lblReNomFichier.Text = "Fichier de travail : "
        Me.ToolTip1.SetToolTip(Me.lblReNomFichier, "Nom de votre fichier de travail")
        '
        'LabelRe01
        '
        Me.LabelRe01.AutoSize = True
        Me.LabelRe01.Location = New System.Drawing.Point(1, 53)
        Me.LabelRe01.Name = "LabelRe01"
        Me.LabelRe01.TabIndex = 2
        Me.LabelRe01.Text = "Aller à la fiche "
        '
        'lstReNumeroFiche
        '
        Me.lstReNumeroFiche.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.lstReNumeroFiche, "Saisie Champ <Aller à la fiche>")
        Me.HelpProvider1.SetHelpNavigator(Me.lstReNumeroFiche, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.lstReNumeroFiche, True)
        Me.lstReNumeroFiche.InterceptArrowKeys = False
        Me.lstReNumeroFiche.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.lstReNumeroFiche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lstReNumeroFiche.Location = New System.Drawing.Point(83, 51)
        Me.lstReNumeroFiche.Name = "lstReNumeroFiche"
        Me.lstReNumeroFiche.Size = New System.Drawing.Size(58, 20)
        Me.lstReNumeroFiche.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.lstReNumeroFiche, "Numéro de la fiche affichée : changer ce numéro pour aller à une autre fiche." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Page préc./Page suiv. : fiche suivante/précédente (Maj : 10 fiches, Ctrl : 100 fiches)")
        '
        'lblReNbFiche
        '
        Me.lblReNbFiche.AutoSize = True
        Me.lblReNbFiche.Location = New System.Drawing.Point(145, 53)
        Me.lblReNbFiche.Name = "lblReNbFiche"
        Me.lblReNbFiche.TabIndex = 4
        Me.lblReNbFiche.Text = "/ 0"
        '
        'LabelRe02
        '
        Me.LabelRe02.AutoSize = True
        Me.LabelRe02.Location = New System.Drawing.Point(3, 89)
        Me.LabelRe02.Name = "LabelRe02"
        Me.LabelRe02.TabIndex = 5
        Me.LabelRe02.Text = "Année"
        '
        'txtReAnnee
        '
        Me.txtReAnnee.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtReAnnee.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtReAnnee, "Saisie Champ <Date>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtReAnnee, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtReAnnee, True)
        Me.txtReAnnee.Location = New System.Drawing.Point(3, 105)
        Me.txtReAnnee.Name = "txtReAnnee"
        Me.txtReAnnee.Size = New System.Drawing.Size(50, 20)
        Me.txtReAnnee.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtReAnnee, "Année du recensement.")
        '
        'LabelRe03
        '
        Me.LabelRe03.AutoSize = True
        Me.LabelRe03.Location = New System.Drawing.Point(60, 89)
        Me.LabelRe03.Name = "LabelRe03"
        Me.LabelRe03.TabIndex = 7
        Me.LabelRe03.Text = "Hameau, quartier, rue"
        '
        'txtReHameau
        '
        Me.txtReHameau.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtReHameau.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtReHameau, "Saisie Champ <Hameau>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtReHameau, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtReHameau, True)
        Me.txtReHameau.Location = New System.Drawing.Point(60, 105)
        Me.txtReHameau.Name = "txtReHameau"
        Me.txtReHameau.Size = New System.Drawing.Size(240, 20)
        Me.txtReHameau.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtReHameau, "Nom du hameau, du quartier ou de la rue.")
        '
        'LabelRe04
        '
        Me.LabelRe04.AutoSize = True
        Me.LabelRe04.Location = New System.Drawing.Point(306, 89)
        Me.LabelRe04.Name = "LabelRe04"
        Me.LabelRe04.TabIndex = 9
        Me.LabelRe04.Text = "N° maison"
        '
        'txtReNumeroMaison
        '
        Me.txtReNumeroMaison.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtReNumeroMaison.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtReNumeroMaison, "Saisie Champ <N° maison>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtReNumeroMaison, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtReNumeroMaison, True)
        Me.txtReNumeroMaison.Location = New System.Drawing.Point(306, 105)
        Me.txtReNumeroMaison.Name = "txtReNumeroMaison"
        Me.txtReNumeroMaison.Size = New System.Drawing.Size(70, 20)
        Me.txtReNumeroMaison.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtReNumeroMaison, "Numéro de la maison.")
        '
        'LabelRe05
        '
        Me.LabelRe05.AutoSize = True
        Me.LabelRe05.Location = New System.Drawing.Point(382, 89)
        Me.LabelRe05.Name = "LabelRe05"
        Me.LabelRe05.TabIndex = 11
        Me.LabelRe05.Text = "N° ménage"
        '
        'txtReNumeroMenage
        '
        Me.txtReNumeroMenage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtReNumeroMenage.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtReNumeroMenage, "Saisie Champ <N° ménage>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtReNumeroMenage, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtReNumeroMenage, True)
        Me.txtReNumeroMenage.Location = New System.Drawing.Point(382, 105)
        Me.txtReNumeroMenage.Name = "txtReNumeroMenage"
        Me.txtReNumeroMenage.Size = New System.Drawing.Size(70, 20)
        Me.txtReNumeroMenage.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtReNumeroMenage, "Numéro du ménage.")
        '
        'LabelRe07
        '
        Me.LabelRe07.AutoSize = True
        Me.LabelRe07.Location = New System.Drawing.Point(3, 130)
        Me.LabelRe07.Name = "LabelRe07"
        Me.LabelRe07.TabIndex = 13
        Me.LabelRe07.Text = "Chemin où trouver la photo"
        '
        'txtReCheminPhoto
        '
        Me.txtReCheminPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReCheminPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtReCheminPhoto, "Saisie Champ <Chemin de la photo>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtReCheminPhoto, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtReCheminPhoto, True)
        Me.txtReCheminPhoto.Location = New System.Drawing.Point(3, 143)
        Me.txtReCheminPhoto.Name = "txtReCheminPhoto"
        Me.txtReCheminPhoto.Size = New System.Drawing.Size(220, 20)
        Me.txtReCheminPhoto.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txtReCheminPhoto, "Entrer le chemin où trouver la photo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : AD-23, 6M123 (la cote seule) ou une adresse http://")
        '
        'LabelRe08
        '
        Me.LabelRe08.AutoSize = True
        Me.LabelRe08.Location = New System.Drawing.Point(230, 130)
        Me.LabelRe08.Name = "LabelRe08"
        Me.LabelRe08.TabIndex = 15
        Me.LabelRe08.Text = "Nom de la photo"
        '
        'txtReRefPhoto
        '
        Me.txtReRefPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReRefPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtReRefPhoto, "Saisie Champ <Nom de la photo>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtReRefPhoto, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtReRefPhoto, True)
        Me.txtReRefPhoto.Location = New System.Drawing.Point(230, 143)
        Me.txtReRefPhoto.Name = "txtReRefPhoto"
        Me.txtReRefPhoto.Size = New System.Drawing.Size(222, 20)
        Me.txtReRefPhoto.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtReRefPhoto, "Indiquer le nom de la photo ou le numéro de la vue.")
        '
        'GroupBox1Re
        '
        Me.GroupBox1Re.Location = New System.Drawing.Point(3, 170)
        Me.GroupBox1Re.Name = "GroupBox1Re"
        Me.GroupBox1Re.Size = New System.Drawing.Size(760, 50)
        Me.GroupBox1Re.TabIndex = 17
        Me.GroupBox1Re.Text = "PERSONNE RECENSÉE"
        Me.GroupBox1Re.Controls.Add(Me.LabelRe1P)
        Me.GroupBox1Re.Controls.Add(Me.LabelRe1N)
        Me.GroupBox1Re.Controls.Add(Me.LabelRe1O)
        Me.GroupBox1Re.Controls.Add(Me.LabelReLui)
        Me.GroupBox1Re.Controls.Add(Me.txtRePrenomLui)
        Me.GroupBox1Re.Controls.Add(Me.txtReNomLui)
        Me.GroupBox1Re.Controls.Add(Me.txtReNoteLui)
        '
        'LabelRe1P
        '
        Me.LabelRe1P.AutoSize = True
        Me.LabelRe1P.Location = New System.Drawing.Point(158, 8)
        Me.LabelRe1P.Name = "LabelRe1P"
        Me.LabelRe1P.TabIndex = 18
        Me.LabelRe1P.Text = "Prénoms"
        '
        'LabelRe1N
        '
        Me.LabelRe1N.AutoSize = True
        Me.LabelRe1N.Location = New System.Drawing.Point(310, 8)
        Me.LabelRe1N.Name = "LabelRe1N"
        Me.LabelRe1N.TabIndex = 19
        Me.LabelRe1N.Text = "Patronyme"
        '
        'LabelRe1O
        '
        Me.LabelRe1O.AutoSize = True
        Me.LabelRe1O.Location = New System.Drawing.Point(489, 8)
        Me.LabelRe1O.Name = "LabelRe1O"
        Me.LabelRe1O.TabIndex = 20
        Me.LabelRe1O.Text = "Note (profession, âge, lieu de résidence,...)"
        '
        'LabelReLui
        '
        Me.LabelReLui.AutoSize = True
        Me.LabelReLui.Location = New System.Drawing.Point(10, 25)
        Me.LabelReLui.Name = "LabelReLui"
        Me.LabelReLui.TabIndex = 21
        Me.LabelReLui.Text = "Personne"
        '
        'txtRePrenomLui
        '
        Me.txtRePrenomLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRePrenomLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtRePrenomLui, "Saisie Champ <Prénoms>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtRePrenomLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtRePrenomLui, True)
        Me.txtRePrenomLui.Location = New System.Drawing.Point(94, 21)
        Me.txtRePrenomLui.Name = "txtRePrenomLui"
        Me.txtRePrenomLui.Size = New System.Drawing.Size(182, 20)
        Me.txtRePrenomLui.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtRePrenomLui, "Entrer le(s) prénom(s) (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si inconnu, laisser vide : '...' sera mis si le patronyme est renseigné.")
        '
        'txtReNomLui
        '
        Me.txtReNomLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtReNomLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtReNomLui, "Saisie Champ <Patronyme>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtReNomLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtReNomLui, True)
        Me.txtReNomLui.Location = New System.Drawing.Point(282, 21)
        Me.txtReNomLui.Name = "txtReNomLui"
        Me.txtReNomLui.Size = New System.Drawing.Size(130, 20)
        Me.txtReNomLui.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtReNomLui, "Entrer le patronyme (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées : de, de la, des, du, d', l', le, les, la")
        '
        'txtReNoteLui
        '
        Me.txtReNoteLui.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtReNoteLui.ContextMenuStrip = Me.MenuContextClickDroit
        Me.HelpProvider1.SetHelpKeyword(Me.txtReNoteLui, "Saisie Champ <Note...>")
        Me.HelpProvider1.SetHelpNavigator(Me.txtReNoteLui, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me.txtReNoteLui, True)
        Me.txtReNoteLui.Location = New System.Drawing.Point(418, 21)
        Me.txtReNoteLui.Name = "txtReNoteLui"
        Me.txtReNoteLui.Size = New System.Drawing.Size(335, 20)
        Me.txtReNoteLui.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtReNoteLui, "Entrer des renseignements sur ce personnage." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 25 ans, maçon demeurant à ...")
        '
        'chkReSouvenir
        '
        Me.chkReSouvenir.AutoSize = True
        Me.chkReSouvenir.UseVisualStyleBackColor = True
        Me.chkReSouvenir.Location = New System.Drawing.Point(14, 236)
        Me.chkReSouvenir.Name = "chkReSouvenir"
        Me.chkReSouvenir.Size = New System.Drawing.Size(150, 17)
        Me.chkReSouvenir.TabIndex = 25
        Me.chkReSouvenir.Text = "Se souvenir de cette fiche"
        Me.ToolTip1.SetToolTip(Me.chkReSouvenir, "Cocher pour retrouver facilement cette fiche.")
        '
        'btnReNouvelleFiche
        '
        Me.btnReNouvelleFiche.BackColor = System.Drawing.Color.Silver
        Me.btnReNouvelleFiche.UseVisualStyleBackColor = False
        Me.btnReNouvelleFiche.Location = New System.Drawing.Point(177, 230)
        Me.btnReNouvelleFiche.Name = "btnReNouvelleFiche"
        Me.btnReNouvelleFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnReNouvelleFiche.TabIndex = 26
        Me.btnReNouvelleFiche.Text = "Nouvelle fiche"
        Me.ToolTip1.SetToolTip(Me.btnReNouvelleFiche, "Création d'une nouvelle fiche à la fin du fichier." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : F11")
        '
        'btnReValiderFiche
        '
        Me.btnReValiderFiche.BackColor = System.Drawing.Color.Silver
        Me.btnReValiderFiche.UseVisualStyleBackColor = False
        Me.btnReValiderFiche.Location = New System.Drawing.Point(292, 230)
        Me.btnReValiderFiche.Name = "btnReValiderFiche"
        Me.btnReValiderFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnReValiderFiche.TabIndex = 27
        Me.btnReValiderFiche.Text = "Valider cette fiche"
        Me.ToolTip1.SetToolTip(Me.btnReValiderFiche, "Valide et sauvegarde cette fiche dans le fichier." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : F12")
        '
        'btnReSupprimerFiche
        '
        Me.btnReSupprimerFiche.BackColor = System.Drawing.Color.Silver
        Me.btnReSupprimerFiche.UseVisualStyleBackColor = False
        Me.btnReSupprimerFiche.Location = New System.Drawing.Point(407, 230)
        Me.btnReSupprimerFiche.Name = "btnReSupprimerFiche"
        Me.btnReSupprimerFiche.Size = New System.Drawing.Size(116, 26)
        Me.btnReSupprimerFiche.TabIndex = 28
        Me.btnReSupprimerFiche.Text = "Supprimer cette fiche"
        Me.ToolTip1.SetToolTip(Me.btnReSupprimerFiche, "Supprime définitivement cette fiche, une confirmation vous sera demandée." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touche de raccourci : Echap")
        '
        'btnReInsererFiche
        '
        Me.btnReInsererFiche.BackColor = System.Drawing.Color.Silver
        Me.btnReInsererFiche.UseVisualStyleBackColor = False
        Me.btnReInsererFiche.Location = New System.Drawing.Point(536, 230)
        Me.btnReInsererFiche.Name = "btnReInsererFiche"
        Me.btnReInsererFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnReInsererFiche.TabIndex = 29
        Me.btnReInsererFiche.Text = "Insérer une fiche"
        Me.ToolTip1.SetToolTip(Me.btnReInsererFiche, "Insertion à cette position d'une nouvelle fiche.")
        '
        'frmRecensement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(774, 262)
        Me.Controls.Add(Me.lblReCommune)
        Me.Controls.Add(Me.lblReNomFichier)
        Me.Controls.Add(Me.LabelRe01)
        Me.Controls.Add(Me.lstReNumeroFiche)
        Me.Controls.Add(Me.lblReNbFiche)
        Me.Controls.Add(Me.LabelRe02)
        Me.Controls.Add(Me.txtReAnnee)
        Me.Controls.Add(Me.LabelRe03)
        Me.Controls.Add(Me.txtReHameau)
        Me.Controls.Add(Me.LabelRe04)
        Me.Controls.Add(Me.txtReNumeroMaison)
        Me.Controls.Add(Me.LabelRe05)
        Me.Controls.Add(Me.txtReNumeroMenage)
        Me.Controls.Add(Me.LabelRe07)
        Me.Controls.Add(Me.txtReCheminPhoto)
        Me.Controls.Add(Me.LabelRe08)
        Me.Controls.Add(Me.txtReRefPhoto)
        Me.Controls.Add(Me.GroupBox1Re)
        Me.Controls.Add(Me.chkReSouvenir)
        Me.Controls.Add(Me.btnReNouvelleFiche)
        Me.Controls.Add(Me.btnReValiderFiche)
        Me.Controls.Add(Me.btnReSupprimerFiche)
        Me.Controls.Add(Me.btnReInsererFiche)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "Fiche Recensement")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmRecensement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Recensement"
        Me.ToolTip1.SetToolTip(Me, "Formulaire utilisé pour les listes nominatives de recensement :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "une fiche par personne recensée.")
        Me.MenuContextClickDroit.ResumeLayout(False)
        Me.GroupBox1Re.ResumeLayout(False)
        Me.GroupBox1Re.PerformLayout()
        CType(Me.lstReNumeroFiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProviderRe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
