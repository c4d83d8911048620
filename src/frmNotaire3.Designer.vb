<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotaire3
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.ErrorProviderN3 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblN3Commune = New System.Windows.Forms.Label()
        Me.lblN3NomFichier = New System.Windows.Forms.Label()
        Me.Label1N3 = New System.Windows.Forms.Label()
        Me.lstN3NumeroFiche = New System.Windows.Forms.NumericUpDown()
        Me.lblN3NbFiche = New System.Windows.Forms.Label()
        Me.Label2N3 = New System.Windows.Forms.Label()
        Me.txtN3Jour = New System.Windows.Forms.TextBox()
        Me.txtN3Mois = New System.Windows.Forms.TextBox()
        Me.txtN3Annee = New System.Windows.Forms.TextBox()
        Me.Label3N3 = New System.Windows.Forms.Label()
        Me.txtN3NatureMinute = New System.Windows.Forms.TextBox()
        Me.Label4N3 = New System.Windows.Forms.Label()
        Me.txtN3RefActe = New System.Windows.Forms.TextBox()
        Me.Label5N3 = New System.Windows.Forms.Label()
        Me.txtN3CheminPhoto = New System.Windows.Forms.TextBox()
        Me.Label6N3 = New System.Windows.Forms.Label()
        Me.txtN3RefPhoto = New System.Windows.Forms.TextBox()
        Me.GroupBox1N3 = New System.Windows.Forms.GroupBox()
        Me.Label7N3 = New System.Windows.Forms.Label()
        Me.Label8N3 = New System.Windows.Forms.Label()
        Me.Label9N3 = New System.Windows.Forms.Label()
        Me.txtN3PrenomNotaire = New System.Windows.Forms.TextBox()
        Me.txtN3NomNotaire = New System.Windows.Forms.TextBox()
        Me.txtN3NoteNotaire = New System.Windows.Forms.TextBox()
        Me.GroupBox2N3 = New System.Windows.Forms.GroupBox()
        Me.Label10N3 = New System.Windows.Forms.Label()
        Me.Label11N3 = New System.Windows.Forms.Label()
        Me.Label12N3 = New System.Windows.Forms.Label()
        Me.Label13N3 = New System.Windows.Forms.Label()
        Me.txtN3PrenomPersonne1 = New System.Windows.Forms.TextBox()
        Me.txtN3NomPersonne1 = New System.Windows.Forms.TextBox()
        Me.txtN3NotePersonne1 = New System.Windows.Forms.TextBox()
        Me.Label14N3 = New System.Windows.Forms.Label()
        Me.txtN3PrenomPersonne2 = New System.Windows.Forms.TextBox()
        Me.txtN3NomPersonne2 = New System.Windows.Forms.TextBox()
        Me.txtN3NotePersonne2 = New System.Windows.Forms.TextBox()
        Me.Label15N3 = New System.Windows.Forms.Label()
        Me.txtN3PrenomPersonne3 = New System.Windows.Forms.TextBox()
        Me.txtN3NomPersonne3 = New System.Windows.Forms.TextBox()
        Me.txtN3NotePersonne3 = New System.Windows.Forms.TextBox()
        Me.Label16N3 = New System.Windows.Forms.Label()
        Me.txtN3PrenomPersonne4 = New System.Windows.Forms.TextBox()
        Me.txtN3NomPersonne4 = New System.Windows.Forms.TextBox()
        Me.txtN3NotePersonne4 = New System.Windows.Forms.TextBox()
        Me.Label17N3 = New System.Windows.Forms.Label()
        Me.txtN3NoteGene = New System.Windows.Forms.TextBox()
        Me.chkSouvenir = New System.Windows.Forms.CheckBox()
        Me.btnN3NouvelleFiche = New System.Windows.Forms.Button()
        Me.btnN3ValiderFiche = New System.Windows.Forms.Button()
        Me.btnN3SupprimerFiche = New System.Windows.Forms.Button()
        Me.btnN3InsererFiche = New System.Windows.Forms.Button()
        Me.MenuContextClickDroit.SuspendLayout()
        CType(Me.lstN3NumeroFiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProviderN3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1N3.SuspendLayout()
        Me.GroupBox2N3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuContextClickDroit
        '
        Me.MenuContextClickDroit.Name = "MenuContextClickDroit"
        Me.MenuContextClickDroit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextAnnuler, Me.ToolStripSeparator1, Me.ContextCouper, Me.ContextCopier, Me.ContextColler, Me.ContextSupprimer, Me.ToolStripSeparator2, Me.ContextSélectionnerTout, Me.ToolStripSeparator3, Me.ContextAjoutDico, Me.ContextAfficherPhoto})
        '
        'ContextAnnuler
        '
        Me.ContextAnnuler.Text = "Annuler"
        Me.ContextAnnuler.Name = "ContextAnnuler"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ContextCouper
        '
        Me.ContextCouper.Text = "Couper"
        Me.ContextCouper.Name = "ContextCouper"
        '
        'ContextCopier
        '
        Me.ContextCopier.Text = "Copier"
        Me.ContextCopier.Name = "ContextCopier"
        '
        'ContextColler
        '
        Me.ContextColler.Text = "Coller"
        Me.ContextColler.Name = "ContextColler"
        '
        'ContextSupprimer
        '
        Me.ContextSupprimer.Text = "Supprimer"
        Me.ContextSupprimer.Name = "ContextSupprimer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ContextSélectionnerTout
        '
        Me.ContextSélectionnerTout.Text = "Sélectionner tout"
        Me.ContextSélectionnerTout.Name = "ContextSélectionnerTout"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ContextAjoutDico
        '
        Me.ContextAjoutDico.Text = "Ajouter au dictionnaire"
        Me.ContextAjoutDico.Name = "ContextAjoutDico"
        '
        'ContextAfficherPhoto
        '
        Me.ContextAfficherPhoto.Text = "Afficher la photo"
        Me.ContextAfficherPhoto.Visible = False
        Me.ContextAfficherPhoto.Name = "ContextAfficherPhoto"
        '
        'ErrorProviderN3
        '
        Me.ErrorProviderN3.ContainerControl = Me
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'lblN3Commune
        '
        Me.lblN3Commune.AutoSize = True
        Me.lblN3Commune.Location = New System.Drawing.Point(1, 8)
        Me.lblN3Commune.Text = "Insee - Commune : "
        Me.lblN3Commune.Name = "lblN3Commune"
        '
        'lblN3NomFichier
        '
        Me.lblN3NomFichier.AutoSize = True
        Me.lblN3NomFichier.Location = New System.Drawing.Point(1, 30)
        Me.lblN3NomFichier.Text = "Fichier de travail : "
        Me.lblN3NomFichier.Name = "lblN3NomFichier"
        '
        'Label1N3
        '
        Me.Label1N3.AutoSize = True
        Me.Label1N3.Location = New System.Drawing.Point(1, 53)
        Me.Label1N3.Text = "Aller à la fiche "
        Me.Label1N3.Name = "Label1N3"
        '
        'lstN3NumeroFiche
        '
        Me.lstN3NumeroFiche.InterceptArrowKeys = False
        Me.lstN3NumeroFiche.Location = New System.Drawing.Point(83, 51)
        Me.lstN3NumeroFiche.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.lstN3NumeroFiche.Size = New System.Drawing.Size(58, 20)
        Me.lstN3NumeroFiche.TabIndex = 0
        Me.lstN3NumeroFiche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lstN3NumeroFiche.Name = "lstN3NumeroFiche"
        Me.ToolTip1.SetToolTip(Me.lstN3NumeroFiche, "Choisir le numéro de la fiche à afficher." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PageUp / PageDown : fiche +1 / -1," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "avec Maj : +10 / -10, avec Ctrl : +100 / -100.")
        '
        'lblN3NbFiche
        '
        Me.lblN3NbFiche.AutoSize = True
        Me.lblN3NbFiche.Location = New System.Drawing.Point(145, 53)
        Me.lblN3NbFiche.Text = "/ 0"
        Me.lblN3NbFiche.Name = "lblN3NbFiche"
        '
        'Label2N3
        '
        Me.Label2N3.AutoSize = True
        Me.Label2N3.Location = New System.Drawing.Point(159, 76)
        Me.Label2N3.Text = "Date " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "jour   mois      année"
        Me.Label2N3.Name = "Label2N3"
        '
        'txtN3Jour
        '
        Me.txtN3Jour.Location = New System.Drawing.Point(154, 105)
        Me.txtN3Jour.Size = New System.Drawing.Size(20, 20)
        Me.txtN3Jour.TabIndex = 1
        Me.txtN3Jour.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3Jour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtN3Jour.Name = "txtN3Jour"
        Me.ToolTip1.SetToolTip(Me.txtN3Jour, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtN3Mois
        '
        Me.txtN3Mois.Location = New System.Drawing.Point(178, 105)
        Me.txtN3Mois.Size = New System.Drawing.Size(40, 20)
        Me.txtN3Mois.TabIndex = 2
        Me.txtN3Mois.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3Mois.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtN3Mois.Name = "txtN3Mois"
        Me.ToolTip1.SetToolTip(Me.txtN3Mois, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtN3Annee
        '
        Me.txtN3Annee.Location = New System.Drawing.Point(222, 105)
        Me.txtN3Annee.Size = New System.Drawing.Size(40, 20)
        Me.txtN3Annee.TabIndex = 3
        Me.txtN3Annee.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3Annee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtN3Annee.Name = "txtN3Annee"
        Me.ToolTip1.SetToolTip(Me.txtN3Annee, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'Label3N3
        '
        Me.Label3N3.AutoSize = True
        Me.Label3N3.Location = New System.Drawing.Point(588, 89)
        Me.Label3N3.Text = "Nature de l'acte"
        Me.Label3N3.Name = "Label3N3"
        '
        'txtN3NatureMinute
        '
        Me.txtN3NatureMinute.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NatureMinute.Location = New System.Drawing.Point(528, 105)
        Me.txtN3NatureMinute.Size = New System.Drawing.Size(230, 20)
        Me.txtN3NatureMinute.TabIndex = 4
        Me.txtN3NatureMinute.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NatureMinute.Name = "txtN3NatureMinute"
        Me.ToolTip1.SetToolTip(Me.txtN3NatureMinute, "Entrer la nature de l'acte contrôlé : vente, bail, testament,...")
        '
        'Label4N3
        '
        Me.Label4N3.AutoSize = True
        Me.Label4N3.Location = New System.Drawing.Point(86, 130)
        Me.Label4N3.Text = "N° acte"
        Me.Label4N3.Name = "Label4N3"
        '
        'txtN3RefActe
        '
        Me.txtN3RefActe.Location = New System.Drawing.Point(97, 143)
        Me.txtN3RefActe.Size = New System.Drawing.Size(30, 20)
        Me.txtN3RefActe.TabIndex = 5
        Me.txtN3RefActe.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3RefActe.Name = "txtN3RefActe"
        Me.ToolTip1.SetToolTip(Me.txtN3RefActe, "Entrer le numéro de l'acte si il en existe un")
        '
        'Label5N3
        '
        Me.Label5N3.AutoSize = True
        Me.Label5N3.Location = New System.Drawing.Point(157, 130)
        Me.Label5N3.Text = "Chemin où trouver la photo"
        Me.Label5N3.Name = "Label5N3"
        '
        'txtN3CheminPhoto
        '
        Me.txtN3CheminPhoto.Location = New System.Drawing.Point(148, 143)
        Me.txtN3CheminPhoto.Size = New System.Drawing.Size(147, 20)
        Me.txtN3CheminPhoto.TabIndex = 6
        Me.txtN3CheminPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3CheminPhoto.Name = "txtN3CheminPhoto"
        Me.ToolTip1.SetToolTip(Me.txtN3CheminPhoto, "Entrer le chemin où trouver la photo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - AD-23, 4E3256" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - 6E1234 (la cote seule)")
        '
        'Label6N3
        '
        Me.Label6N3.AutoSize = True
        Me.Label6N3.Location = New System.Drawing.Point(337, 130)
        Me.Label6N3.Text = "Nom de la photo"
        Me.Label6N3.Name = "Label6N3"
        '
        'txtN3RefPhoto
        '
        Me.txtN3RefPhoto.Location = New System.Drawing.Point(305, 143)
        Me.txtN3RefPhoto.Size = New System.Drawing.Size(230, 20)
        Me.txtN3RefPhoto.TabIndex = 7
        Me.txtN3RefPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3RefPhoto.Name = "txtN3RefPhoto"
        Me.ToolTip1.SetToolTip(Me.txtN3RefPhoto, "Indiquer le nom de la photo ou le numéro de la vue." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - le nom de la photo sans l'extension => IMA00001" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - le numéro de la vue des AD => vue xxx/yyyy")
        '
        'GroupBox1N3
        '
        Me.GroupBox1N3.Location = New System.Drawing.Point(3, 164)
        Me.GroupBox1N3.Size = New System.Drawing.Size(760, 54)
        Me.GroupBox1N3.TabIndex = 8
        Me.GroupBox1N3.TabStop = False
        Me.GroupBox1N3.Text = "NOTAIRE"
        Me.GroupBox1N3.Name = "GroupBox1N3"
        '
        'Label7N3
        '
        Me.Label7N3.AutoSize = True
        Me.Label7N3.Location = New System.Drawing.Point(158, 8)
        Me.Label7N3.Text = "Prénoms"
        Me.Label7N3.Name = "Label7N3"
        Me.GroupBox1N3.Controls.Add(Me.Label7N3)
        '
        'Label8N3
        '
        Me.Label8N3.AutoSize = True
        Me.Label8N3.Location = New System.Drawing.Point(310, 8)
        Me.Label8N3.Text = "Patronyme"
        Me.Label8N3.Name = "Label8N3"
        Me.GroupBox1N3.Controls.Add(Me.Label8N3)
        '
        'Label9N3
        '
        Me.Label9N3.AutoSize = True
        Me.Label9N3.Location = New System.Drawing.Point(489, 8)
        Me.Label9N3.Text = "Note (profession , age, lieu résidence,...)"
        Me.Label9N3.Name = "Label9N3"
        Me.GroupBox1N3.Controls.Add(Me.Label9N3)
        '
        'txtN3PrenomNotaire
        '
        Me.txtN3PrenomNotaire.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3PrenomNotaire.Location = New System.Drawing.Point(94, 21)
        Me.txtN3PrenomNotaire.Size = New System.Drawing.Size(182, 20)
        Me.txtN3PrenomNotaire.TabIndex = 9
        Me.txtN3PrenomNotaire.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3PrenomNotaire.Name = "txtN3PrenomNotaire"
        Me.ToolTip1.SetToolTip(Me.txtN3PrenomNotaire, "Entrer le ou les prénoms du notaire (majuscule automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9 / F10 : recopier ici la mémoire n° 1 / n° 2," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+F9 / Ctrl+F10 : mémoriser ce personnage (prénoms, patronyme, note).")
        Me.GroupBox1N3.Controls.Add(Me.txtN3PrenomNotaire)
        '
        'txtN3NomNotaire
        '
        Me.txtN3NomNotaire.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NomNotaire.Location = New System.Drawing.Point(282, 21)
        Me.txtN3NomNotaire.Size = New System.Drawing.Size(130, 20)
        Me.txtN3NomNotaire.TabIndex = 10
        Me.txtN3NomNotaire.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NomNotaire.Name = "txtN3NomNotaire"
        Me.ToolTip1.SetToolTip(Me.txtN3NomNotaire, "Entrer le patronyme du notaire (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, la, de la.")
        Me.GroupBox1N3.Controls.Add(Me.txtN3NomNotaire)
        '
        'txtN3NoteNotaire
        '
        Me.txtN3NoteNotaire.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NoteNotaire.Location = New System.Drawing.Point(418, 21)
        Me.txtN3NoteNotaire.Size = New System.Drawing.Size(335, 20)
        Me.txtN3NoteNotaire.TabIndex = 11
        Me.txtN3NoteNotaire.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NoteNotaire.Name = "txtN3NoteNotaire"
        Me.ToolTip1.SetToolTip(Me.txtN3NoteNotaire, "Entrer des renseignements sur le notaire." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ...")
        Me.GroupBox1N3.Controls.Add(Me.txtN3NoteNotaire)
        '
        'GroupBox2N3
        '
        Me.GroupBox2N3.Location = New System.Drawing.Point(3, 220)
        Me.GroupBox2N3.Size = New System.Drawing.Size(760, 126)
        Me.GroupBox2N3.TabIndex = 12
        Me.GroupBox2N3.TabStop = False
        Me.GroupBox2N3.Text = "PERSONNES"
        Me.GroupBox2N3.Name = "GroupBox2N3"
        '
        'Label10N3
        '
        Me.Label10N3.AutoSize = True
        Me.Label10N3.Location = New System.Drawing.Point(158, 8)
        Me.Label10N3.Text = "Prénoms"
        Me.Label10N3.Name = "Label10N3"
        Me.GroupBox2N3.Controls.Add(Me.Label10N3)
        '
        'Label11N3
        '
        Me.Label11N3.AutoSize = True
        Me.Label11N3.Location = New System.Drawing.Point(310, 8)
        Me.Label11N3.Text = "Patronyme"
        Me.Label11N3.Name = "Label11N3"
        Me.GroupBox2N3.Controls.Add(Me.Label11N3)
        '
        'Label12N3
        '
        Me.Label12N3.AutoSize = True
        Me.Label12N3.Location = New System.Drawing.Point(489, 8)
        Me.Label12N3.Text = "Note (profession , age, lieu résidence,...)"
        Me.Label12N3.Name = "Label12N3"
        Me.GroupBox2N3.Controls.Add(Me.Label12N3)
        '
        'Label13N3
        '
        Me.Label13N3.AutoSize = True
        Me.Label13N3.Location = New System.Drawing.Point(11, 24)
        Me.Label13N3.Text = "Personne 1"
        Me.Label13N3.Name = "Label13N3"
        Me.GroupBox2N3.Controls.Add(Me.Label13N3)
        '
        'txtN3PrenomPersonne1
        '
        Me.txtN3PrenomPersonne1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3PrenomPersonne1.Location = New System.Drawing.Point(94, 21)
        Me.txtN3PrenomPersonne1.Size = New System.Drawing.Size(182, 20)
        Me.txtN3PrenomPersonne1.TabIndex = 13
        Me.txtN3PrenomPersonne1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3PrenomPersonne1.Name = "txtN3PrenomPersonne1"
        Me.ToolTip1.SetToolTip(Me.txtN3PrenomPersonne1, "Entrer le ou les prénoms de la personne 1 (majuscule automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9 / F10 : recopier ici la mémoire n° 1 / n° 2," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+F9 / Ctrl+F10 : mémoriser ce personnage (prénoms, patronyme, note).")
        Me.GroupBox2N3.Controls.Add(Me.txtN3PrenomPersonne1)
        '
        'txtN3NomPersonne1
        '
        Me.txtN3NomPersonne1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NomPersonne1.Location = New System.Drawing.Point(282, 21)
        Me.txtN3NomPersonne1.Size = New System.Drawing.Size(130, 20)
        Me.txtN3NomPersonne1.TabIndex = 14
        Me.txtN3NomPersonne1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NomPersonne1.Name = "txtN3NomPersonne1"
        Me.ToolTip1.SetToolTip(Me.txtN3NomPersonne1, "Entrer le patronyme de la personne 1 (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, la, de la.")
        Me.GroupBox2N3.Controls.Add(Me.txtN3NomPersonne1)
        '
        'txtN3NotePersonne1
        '
        Me.txtN3NotePersonne1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NotePersonne1.Location = New System.Drawing.Point(418, 21)
        Me.txtN3NotePersonne1.Size = New System.Drawing.Size(335, 20)
        Me.txtN3NotePersonne1.TabIndex = 15
        Me.txtN3NotePersonne1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NotePersonne1.Name = "txtN3NotePersonne1"
        Me.ToolTip1.SetToolTip(Me.txtN3NotePersonne1, "Entrer des renseignements sur la personne 1." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ...")
        Me.GroupBox2N3.Controls.Add(Me.txtN3NotePersonne1)
        '
        'Label14N3
        '
        Me.Label14N3.AutoSize = True
        Me.Label14N3.Location = New System.Drawing.Point(11, 48)
        Me.Label14N3.Text = "Personne 2"
        Me.Label14N3.Name = "Label14N3"
        Me.GroupBox2N3.Controls.Add(Me.Label14N3)
        '
        'txtN3PrenomPersonne2
        '
        Me.txtN3PrenomPersonne2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3PrenomPersonne2.Location = New System.Drawing.Point(94, 45)
        Me.txtN3PrenomPersonne2.Size = New System.Drawing.Size(182, 20)
        Me.txtN3PrenomPersonne2.TabIndex = 16
        Me.txtN3PrenomPersonne2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3PrenomPersonne2.Name = "txtN3PrenomPersonne2"
        Me.ToolTip1.SetToolTip(Me.txtN3PrenomPersonne2, "Entrer le ou les prénoms de la personne 2 (majuscule automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9 / F10 : recopier ici la mémoire n° 1 / n° 2," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+F9 / Ctrl+F10 : mémoriser ce personnage (prénoms, patronyme, note).")
        Me.GroupBox2N3.Controls.Add(Me.txtN3PrenomPersonne2)
        '
        'txtN3NomPersonne2
        '
        Me.txtN3NomPersonne2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NomPersonne2.Location = New System.Drawing.Point(282, 45)
        Me.txtN3NomPersonne2.Size = New System.Drawing.Size(130, 20)
        Me.txtN3NomPersonne2.TabIndex = 17
        Me.txtN3NomPersonne2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NomPersonne2.Name = "txtN3NomPersonne2"
        Me.ToolTip1.SetToolTip(Me.txtN3NomPersonne2, "Entrer le patronyme de la personne 2 (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, la, de la.")
        Me.GroupBox2N3.Controls.Add(Me.txtN3NomPersonne2)
        '
        'txtN3NotePersonne2
        '
        Me.txtN3NotePersonne2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NotePersonne2.Location = New System.Drawing.Point(418, 45)
        Me.txtN3NotePersonne2.Size = New System.Drawing.Size(335, 20)
        Me.txtN3NotePersonne2.TabIndex = 18
        Me.txtN3NotePersonne2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NotePersonne2.Name = "txtN3NotePersonne2"
        Me.ToolTip1.SetToolTip(Me.txtN3NotePersonne2, "Entrer des renseignements sur la personne 2." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ...")
        Me.GroupBox2N3.Controls.Add(Me.txtN3NotePersonne2)
        '
        'Label15N3
        '
        Me.Label15N3.AutoSize = True
        Me.Label15N3.Location = New System.Drawing.Point(11, 72)
        Me.Label15N3.Text = "Personne 3"
        Me.Label15N3.Name = "Label15N3"
        Me.GroupBox2N3.Controls.Add(Me.Label15N3)
        '
        'txtN3PrenomPersonne3
        '
        Me.txtN3PrenomPersonne3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3PrenomPersonne3.Location = New System.Drawing.Point(94, 69)
        Me.txtN3PrenomPersonne3.Size = New System.Drawing.Size(182, 20)
        Me.txtN3PrenomPersonne3.TabIndex = 19
        Me.txtN3PrenomPersonne3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3PrenomPersonne3.Name = "txtN3PrenomPersonne3"
        Me.ToolTip1.SetToolTip(Me.txtN3PrenomPersonne3, "Entrer le ou les prénoms de la personne 3 (majuscule automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9 / F10 : recopier ici la mémoire n° 1 / n° 2," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+F9 / Ctrl+F10 : mémoriser ce personnage (prénoms, patronyme, note).")
        Me.GroupBox2N3.Controls.Add(Me.txtN3PrenomPersonne3)
        '
        'txtN3NomPersonne3
        '
        Me.txtN3NomPersonne3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NomPersonne3.Location = New System.Drawing.Point(282, 69)
        Me.txtN3NomPersonne3.Size = New System.Drawing.Size(130, 20)
        Me.txtN3NomPersonne3.TabIndex = 20
        Me.txtN3NomPersonne3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NomPersonne3.Name = "txtN3NomPersonne3"
        Me.ToolTip1.SetToolTip(Me.txtN3NomPersonne3, "Entrer le patronyme de la personne 3 (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, la, de la.")
        Me.GroupBox2N3.Controls.Add(Me.txtN3NomPersonne3)
        '
        'txtN3NotePersonne3
        '
        Me.txtN3NotePersonne3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NotePersonne3.Location = New System.Drawing.Point(418, 69)
        Me.txtN3NotePersonne3.Size = New System.Drawing.Size(335, 20)
        Me.txtN3NotePersonne3.TabIndex = 21
        Me.txtN3NotePersonne3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NotePersonne3.Name = "txtN3NotePersonne3"
        Me.ToolTip1.SetToolTip(Me.txtN3NotePersonne3, "Entrer des renseignements sur la personne 3." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ...")
        Me.GroupBox2N3.Controls.Add(Me.txtN3NotePersonne3)
        '
        'Label16N3
        '
        Me.Label16N3.AutoSize = True
        Me.Label16N3.Location = New System.Drawing.Point(11, 96)
        Me.Label16N3.Text = "Personne 4"
        Me.Label16N3.Name = "Label16N3"
        Me.GroupBox2N3.Controls.Add(Me.Label16N3)
        '
        'txtN3PrenomPersonne4
        '
        Me.txtN3PrenomPersonne4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3PrenomPersonne4.Location = New System.Drawing.Point(94, 93)
        Me.txtN3PrenomPersonne4.Size = New System.Drawing.Size(182, 20)
        Me.txtN3PrenomPersonne4.TabIndex = 22
        Me.txtN3PrenomPersonne4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3PrenomPersonne4.Name = "txtN3PrenomPersonne4"
        Me.ToolTip1.SetToolTip(Me.txtN3PrenomPersonne4, "Entrer le ou les prénoms de la personne 4 (majuscule automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9 / F10 : recopier ici la mémoire n° 1 / n° 2," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+F9 / Ctrl+F10 : mémoriser ce personnage (prénoms, patronyme, note).")
        Me.GroupBox2N3.Controls.Add(Me.txtN3PrenomPersonne4)
        '
        'txtN3NomPersonne4
        '
        Me.txtN3NomPersonne4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NomPersonne4.Location = New System.Drawing.Point(282, 93)
        Me.txtN3NomPersonne4.Size = New System.Drawing.Size(130, 20)
        Me.txtN3NomPersonne4.TabIndex = 23
        Me.txtN3NomPersonne4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NomPersonne4.Name = "txtN3NomPersonne4"
        Me.ToolTip1.SetToolTip(Me.txtN3NomPersonne4, "Entrer le patronyme de la personne 4 (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, la, de la.")
        Me.GroupBox2N3.Controls.Add(Me.txtN3NomPersonne4)
        '
        'txtN3NotePersonne4
        '
        Me.txtN3NotePersonne4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NotePersonne4.Location = New System.Drawing.Point(418, 93)
        Me.txtN3NotePersonne4.Size = New System.Drawing.Size(335, 20)
        Me.txtN3NotePersonne4.TabIndex = 24
        Me.txtN3NotePersonne4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NotePersonne4.Name = "txtN3NotePersonne4"
        Me.ToolTip1.SetToolTip(Me.txtN3NotePersonne4, "Entrer des renseignements sur la personne 4." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ...")
        Me.GroupBox2N3.Controls.Add(Me.txtN3NotePersonne4)
        '
        'Label17N3
        '
        Me.Label17N3.AutoSize = True
        Me.Label17N3.Location = New System.Drawing.Point(295, 348)
        Me.Label17N3.Text = "Note générale de l'acte"
        Me.Label17N3.Name = "Label17N3"
        '
        'txtN3NoteGene
        '
        Me.txtN3NoteGene.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN3NoteGene.Location = New System.Drawing.Point(16, 363)
        Me.txtN3NoteGene.Size = New System.Drawing.Size(742, 20)
        Me.txtN3NoteGene.TabIndex = 25
        Me.txtN3NoteGene.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN3NoteGene.Multiline = True
        Me.txtN3NoteGene.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtN3NoteGene.Size = New System.Drawing.Size(742, 60)
        Me.txtN3NoteGene.Name = "txtN3NoteGene"
        Me.ToolTip1.SetToolTip(Me.txtN3NoteGene, "Entrer une note générale sur l'acte (plusieurs lignes possibles).")
        '
        'chkSouvenir
        '
        Me.chkSouvenir.AutoSize = True
        Me.chkSouvenir.Location = New System.Drawing.Point(16, 436)
        Me.chkSouvenir.TabIndex = 26
        Me.chkSouvenir.Text = "Se souvenir de cette fiche"
        Me.chkSouvenir.Name = "chkSouvenir"
        Me.ToolTip1.SetToolTip(Me.chkSouvenir, "Si cette case est cochée, cette fiche pourra être " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "retrouvée facilement avec la recherche de fiche.")
        '
        'btnN3NouvelleFiche
        '
        Me.btnN3NouvelleFiche.BackColor = System.Drawing.Color.Silver
        Me.btnN3NouvelleFiche.Location = New System.Drawing.Point(208, 431)
        Me.btnN3NouvelleFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnN3NouvelleFiche.TabIndex = 27
        Me.btnN3NouvelleFiche.Text = "Nouvelle fiche"
        Me.btnN3NouvelleFiche.UseVisualStyleBackColor = False
        Me.btnN3NouvelleFiche.Name = "btnN3NouvelleFiche"
        Me.ToolTip1.SetToolTip(Me.btnN3NouvelleFiche, "Valider cette fiche puis en saisir une nouvelle à la fin (F11).")
        '
        'btnN3ValiderFiche
        '
        Me.btnN3ValiderFiche.BackColor = System.Drawing.Color.Silver
        Me.btnN3ValiderFiche.Location = New System.Drawing.Point(352, 431)
        Me.btnN3ValiderFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnN3ValiderFiche.TabIndex = 28
        Me.btnN3ValiderFiche.Text = "Valider cette fiche"
        Me.btnN3ValiderFiche.UseVisualStyleBackColor = False
        Me.btnN3ValiderFiche.Name = "btnN3ValiderFiche"
        Me.ToolTip1.SetToolTip(Me.btnN3ValiderFiche, "Valider et enregistrer cette fiche (F12).")
        '
        'btnN3SupprimerFiche
        '
        Me.btnN3SupprimerFiche.BackColor = System.Drawing.Color.Silver
        Me.btnN3SupprimerFiche.Location = New System.Drawing.Point(496, 431)
        Me.btnN3SupprimerFiche.Size = New System.Drawing.Size(116, 26)
        Me.btnN3SupprimerFiche.TabIndex = 29
        Me.btnN3SupprimerFiche.Text = "Supprimer cette fiche"
        Me.btnN3SupprimerFiche.UseVisualStyleBackColor = False
        Me.btnN3SupprimerFiche.Name = "btnN3SupprimerFiche"
        Me.ToolTip1.SetToolTip(Me.btnN3SupprimerFiche, "Supprimer cette fiche du fichier (Echap).")
        '
        'btnN3InsererFiche
        '
        Me.btnN3InsererFiche.BackColor = System.Drawing.Color.Silver
        Me.btnN3InsererFiche.Location = New System.Drawing.Point(654, 431)
        Me.btnN3InsererFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnN3InsererFiche.TabIndex = 30
        Me.btnN3InsererFiche.Text = "Insérer une fiche"
        Me.btnN3InsererFiche.UseVisualStyleBackColor = False
        Me.btnN3InsererFiche.Name = "btnN3InsererFiche"
        Me.ToolTip1.SetToolTip(Me.btnN3InsererFiche, "Valider cette fiche puis insérer une nouvelle fiche avant elle.")
        '
        'frmNotaire3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(774, 465)
        Me.Controls.Add(Me.lblN3Commune)
        Me.Controls.Add(Me.lblN3NomFichier)
        Me.Controls.Add(Me.Label1N3)
        Me.Controls.Add(Me.lstN3NumeroFiche)
        Me.Controls.Add(Me.lblN3NbFiche)
        Me.Controls.Add(Me.Label2N3)
        Me.Controls.Add(Me.txtN3Jour)
        Me.Controls.Add(Me.txtN3Mois)
        Me.Controls.Add(Me.txtN3Annee)
        Me.Controls.Add(Me.Label3N3)
        Me.Controls.Add(Me.txtN3NatureMinute)
        Me.Controls.Add(Me.Label4N3)
        Me.Controls.Add(Me.txtN3RefActe)
        Me.Controls.Add(Me.Label5N3)
        Me.Controls.Add(Me.txtN3CheminPhoto)
        Me.Controls.Add(Me.Label6N3)
        Me.Controls.Add(Me.txtN3RefPhoto)
        Me.Controls.Add(Me.GroupBox1N3)
        Me.Controls.Add(Me.GroupBox2N3)
        Me.Controls.Add(Me.Label17N3)
        Me.Controls.Add(Me.txtN3NoteGene)
        Me.Controls.Add(Me.chkSouvenir)
        Me.Controls.Add(Me.btnN3NouvelleFiche)
        Me.Controls.Add(Me.btnN3ValiderFiche)
        Me.Controls.Add(Me.btnN3SupprimerFiche)
        Me.Controls.Add(Me.btnN3InsererFiche)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(790, 504)
        Me.Name = "frmNotaire3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Contrôle des actes"
        Me.ToolTip1.SetToolTip(Me, "Formulaire utilisé pour le contrôle des actes :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "le notaire et jusqu'à quatre personnes.")
        Me.MenuContextClickDroit.ResumeLayout(False)
        CType(Me.lstN3NumeroFiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProviderN3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1N3.ResumeLayout(False)
        Me.GroupBox1N3.PerformLayout()
        Me.GroupBox2N3.ResumeLayout(False)
        Me.GroupBox2N3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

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
    Friend WithEvents ErrorProviderN3 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblN3Commune As System.Windows.Forms.Label
    Friend WithEvents lblN3NomFichier As System.Windows.Forms.Label
    Friend WithEvents Label1N3 As System.Windows.Forms.Label
    Friend WithEvents lstN3NumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblN3NbFiche As System.Windows.Forms.Label
    Friend WithEvents Label2N3 As System.Windows.Forms.Label
    Friend WithEvents txtN3Jour As System.Windows.Forms.TextBox
    Friend WithEvents txtN3Mois As System.Windows.Forms.TextBox
    Friend WithEvents txtN3Annee As System.Windows.Forms.TextBox
    Friend WithEvents Label3N3 As System.Windows.Forms.Label
    Friend WithEvents txtN3NatureMinute As System.Windows.Forms.TextBox
    Friend WithEvents Label4N3 As System.Windows.Forms.Label
    Friend WithEvents txtN3RefActe As System.Windows.Forms.TextBox
    Friend WithEvents Label5N3 As System.Windows.Forms.Label
    Friend WithEvents txtN3CheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents Label6N3 As System.Windows.Forms.Label
    Friend WithEvents txtN3RefPhoto As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1N3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7N3 As System.Windows.Forms.Label
    Friend WithEvents Label8N3 As System.Windows.Forms.Label
    Friend WithEvents Label9N3 As System.Windows.Forms.Label
    Friend WithEvents txtN3PrenomNotaire As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NomNotaire As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NoteNotaire As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2N3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10N3 As System.Windows.Forms.Label
    Friend WithEvents Label11N3 As System.Windows.Forms.Label
    Friend WithEvents Label12N3 As System.Windows.Forms.Label
    Friend WithEvents Label13N3 As System.Windows.Forms.Label
    Friend WithEvents txtN3PrenomPersonne1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NomPersonne1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NotePersonne1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14N3 As System.Windows.Forms.Label
    Friend WithEvents txtN3PrenomPersonne2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NomPersonne2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NotePersonne2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15N3 As System.Windows.Forms.Label
    Friend WithEvents txtN3PrenomPersonne3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NomPersonne3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NotePersonne3 As System.Windows.Forms.TextBox
    Friend WithEvents Label16N3 As System.Windows.Forms.Label
    Friend WithEvents txtN3PrenomPersonne4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NomPersonne4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN3NotePersonne4 As System.Windows.Forms.TextBox
    Friend WithEvents Label17N3 As System.Windows.Forms.Label
    Friend WithEvents txtN3NoteGene As System.Windows.Forms.TextBox
    Friend WithEvents chkSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents btnN3NouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnN3ValiderFiche As System.Windows.Forms.Button
    Friend WithEvents btnN3SupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnN3InsererFiche As System.Windows.Forms.Button
End Class
