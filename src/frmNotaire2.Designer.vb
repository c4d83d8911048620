<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotaire2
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
        Me.ErrorProviderN2 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblN2Commune = New System.Windows.Forms.Label()
        Me.lblN2NomFichier = New System.Windows.Forms.Label()
        Me.Label1N2 = New System.Windows.Forms.Label()
        Me.lstN2NumeroFiche = New System.Windows.Forms.NumericUpDown()
        Me.lblN2NbFiche = New System.Windows.Forms.Label()
        Me.Label2N2 = New System.Windows.Forms.Label()
        Me.txtN2TypeActe = New System.Windows.Forms.ComboBox()
        Me.Label3N2 = New System.Windows.Forms.Label()
        Me.txtN2Jour = New System.Windows.Forms.TextBox()
        Me.txtN2Mois = New System.Windows.Forms.TextBox()
        Me.txtN2Annee = New System.Windows.Forms.TextBox()
        Me.Label4N2 = New System.Windows.Forms.Label()
        Me.txtN2Notaire = New System.Windows.Forms.TextBox()
        Me.Label5N2 = New System.Windows.Forms.Label()
        Me.txtN2NatureMinute = New System.Windows.Forms.TextBox()
        Me.Label6N2 = New System.Windows.Forms.Label()
        Me.txtN2RefActe = New System.Windows.Forms.TextBox()
        Me.Label7N2 = New System.Windows.Forms.Label()
        Me.txtN2CheminPhoto = New System.Windows.Forms.TextBox()
        Me.Label8N2 = New System.Windows.Forms.Label()
        Me.txtN2RefPhoto = New System.Windows.Forms.TextBox()
        Me.GroupBox1N2 = New System.Windows.Forms.GroupBox()
        Me.Label9N2 = New System.Windows.Forms.Label()
        Me.Label10N2 = New System.Windows.Forms.Label()
        Me.Label11N2 = New System.Windows.Forms.Label()
        Me.txtN2PrenomVendeur = New System.Windows.Forms.TextBox()
        Me.txtN2NomVendeur = New System.Windows.Forms.TextBox()
        Me.txtN2NoteVendeur = New System.Windows.Forms.TextBox()
        Me.GroupBox2N2 = New System.Windows.Forms.GroupBox()
        Me.Label12N2 = New System.Windows.Forms.Label()
        Me.Label13N2 = New System.Windows.Forms.Label()
        Me.Label14N2 = New System.Windows.Forms.Label()
        Me.txtN2PrenomAcheteur = New System.Windows.Forms.TextBox()
        Me.txtN2NomAcheteur = New System.Windows.Forms.TextBox()
        Me.txtN2NoteAcheteur = New System.Windows.Forms.TextBox()
        Me.GroupBox3N2 = New System.Windows.Forms.GroupBox()
        Me.Label15N2 = New System.Windows.Forms.Label()
        Me.Label16N2 = New System.Windows.Forms.Label()
        Me.Label17N2 = New System.Windows.Forms.Label()
        Me.Label18N2 = New System.Windows.Forms.Label()
        Me.txtN2PrenomT1 = New System.Windows.Forms.TextBox()
        Me.txtN2NomT1 = New System.Windows.Forms.TextBox()
        Me.txtN2NoteT1 = New System.Windows.Forms.TextBox()
        Me.Label19N2 = New System.Windows.Forms.Label()
        Me.txtN2PrenomT2 = New System.Windows.Forms.TextBox()
        Me.txtN2NomT2 = New System.Windows.Forms.TextBox()
        Me.txtN2NoteT2 = New System.Windows.Forms.TextBox()
        Me.Label20N2 = New System.Windows.Forms.Label()
        Me.txtN2PrenomT3 = New System.Windows.Forms.TextBox()
        Me.txtN2NomT3 = New System.Windows.Forms.TextBox()
        Me.txtN2NoteT3 = New System.Windows.Forms.TextBox()
        Me.Label21N2 = New System.Windows.Forms.Label()
        Me.txtN2PrenomT4 = New System.Windows.Forms.TextBox()
        Me.txtN2NomT4 = New System.Windows.Forms.TextBox()
        Me.txtN2NoteT4 = New System.Windows.Forms.TextBox()
        Me.Label22N2 = New System.Windows.Forms.Label()
        Me.txtN2NoteGene = New System.Windows.Forms.TextBox()
        Me.chkSouvenir = New System.Windows.Forms.CheckBox()
        Me.btnN2NouvelleFiche = New System.Windows.Forms.Button()
        Me.btnN2ValiderFiche = New System.Windows.Forms.Button()
        Me.btnN2SupprimerFiche = New System.Windows.Forms.Button()
        Me.btnN2InsererFiche = New System.Windows.Forms.Button()
        Me.MenuContextClickDroit.SuspendLayout()
        CType(Me.lstN2NumeroFiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProviderN2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1N2.SuspendLayout()
        Me.GroupBox2N2.SuspendLayout()
        Me.GroupBox3N2.SuspendLayout()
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
        'ErrorProviderN2
        '
        Me.ErrorProviderN2.ContainerControl = Me
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'lblN2Commune
        '
        Me.lblN2Commune.AutoSize = True
        Me.lblN2Commune.Location = New System.Drawing.Point(1, 8)
        Me.lblN2Commune.Text = "Insee - Commune : "
        Me.lblN2Commune.Name = "lblN2Commune"
        '
        'lblN2NomFichier
        '
        Me.lblN2NomFichier.AutoSize = True
        Me.lblN2NomFichier.Location = New System.Drawing.Point(1, 30)
        Me.lblN2NomFichier.Text = "Fichier de travail : "
        Me.lblN2NomFichier.Name = "lblN2NomFichier"
        '
        'Label1N2
        '
        Me.Label1N2.AutoSize = True
        Me.Label1N2.Location = New System.Drawing.Point(1, 53)
        Me.Label1N2.Text = "Aller à la fiche "
        Me.Label1N2.Name = "Label1N2"
        '
        'lstN2NumeroFiche
        '
        Me.lstN2NumeroFiche.InterceptArrowKeys = False
        Me.lstN2NumeroFiche.Location = New System.Drawing.Point(83, 51)
        Me.lstN2NumeroFiche.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.lstN2NumeroFiche.Size = New System.Drawing.Size(58, 20)
        Me.lstN2NumeroFiche.TabIndex = 0
        Me.lstN2NumeroFiche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lstN2NumeroFiche.Name = "lstN2NumeroFiche"
        Me.ToolTip1.SetToolTip(Me.lstN2NumeroFiche, "Choisir le numéro de la fiche à afficher." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PageUp / PageDown : fiche +1 / -1," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "avec Maj : +10 / -10, avec Ctrl : +100 / -100.")
        '
        'lblN2NbFiche
        '
        Me.lblN2NbFiche.AutoSize = True
        Me.lblN2NbFiche.Location = New System.Drawing.Point(145, 53)
        Me.lblN2NbFiche.Text = "/ 0"
        Me.lblN2NbFiche.Name = "lblN2NbFiche"
        '
        'Label2N2
        '
        Me.Label2N2.AutoSize = True
        Me.Label2N2.Location = New System.Drawing.Point(42, 89)
        Me.Label2N2.Text = "Type d'acte"
        Me.Label2N2.Name = "Label2N2"
        '
        'txtN2TypeActe
        '
        Me.txtN2TypeActe.FormattingEnabled = True
        Me.txtN2TypeActe.Items.AddRange(New Object() {"Vente", "Obligation", "Quittance", "Affermage", "Autres..."})
        Me.txtN2TypeActe.Location = New System.Drawing.Point(3, 105)
        Me.txtN2TypeActe.Size = New System.Drawing.Size(141, 21)
        Me.txtN2TypeActe.TabIndex = 1
        Me.txtN2TypeActe.Text = "Choisir..."
        Me.txtN2TypeActe.Name = "txtN2TypeActe"
        Me.ToolTip1.SetToolTip(Me.txtN2TypeActe, "Choisir le type d'acte.")
        '
        'Label3N2
        '
        Me.Label3N2.AutoSize = True
        Me.Label3N2.Location = New System.Drawing.Point(159, 76)
        Me.Label3N2.Text = "Date " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "jour   mois      année"
        Me.Label3N2.Name = "Label3N2"
        '
        'txtN2Jour
        '
        Me.txtN2Jour.Location = New System.Drawing.Point(154, 105)
        Me.txtN2Jour.Size = New System.Drawing.Size(20, 20)
        Me.txtN2Jour.TabIndex = 2
        Me.txtN2Jour.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2Jour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtN2Jour.Name = "txtN2Jour"
        Me.ToolTip1.SetToolTip(Me.txtN2Jour, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtN2Mois
        '
        Me.txtN2Mois.Location = New System.Drawing.Point(178, 105)
        Me.txtN2Mois.Size = New System.Drawing.Size(40, 20)
        Me.txtN2Mois.TabIndex = 3
        Me.txtN2Mois.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2Mois.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtN2Mois.Name = "txtN2Mois"
        Me.ToolTip1.SetToolTip(Me.txtN2Mois, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'txtN2Annee
        '
        Me.txtN2Annee.Location = New System.Drawing.Point(222, 105)
        Me.txtN2Annee.Size = New System.Drawing.Size(40, 20)
        Me.txtN2Annee.TabIndex = 4
        Me.txtN2Annee.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2Annee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtN2Annee.Name = "txtN2Annee"
        Me.ToolTip1.SetToolTip(Me.txtN2Annee, "Entrer la date au format grégorien (JJ MM AAAA) ou au républicain (JJ MMMM AA)")
        '
        'Label4N2
        '
        Me.Label4N2.AutoSize = True
        Me.Label4N2.Location = New System.Drawing.Point(343, 89)
        Me.Label4N2.Text = "Nom du notaire"
        Me.Label4N2.Name = "Label4N2"
        '
        'txtN2Notaire
        '
        Me.txtN2Notaire.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2Notaire.Location = New System.Drawing.Point(270, 105)
        Me.txtN2Notaire.Size = New System.Drawing.Size(226, 20)
        Me.txtN2Notaire.TabIndex = 5
        Me.txtN2Notaire.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2Notaire.Name = "txtN2Notaire"
        Me.ToolTip1.SetToolTip(Me.txtN2Notaire, "Entrer le nom du notaire.")
        '
        'Label5N2
        '
        Me.Label5N2.AutoSize = True
        Me.Label5N2.Location = New System.Drawing.Point(588, 89)
        Me.Label5N2.Text = "Nature de la minute"
        Me.Label5N2.Name = "Label5N2"
        '
        'txtN2NatureMinute
        '
        Me.txtN2NatureMinute.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NatureMinute.Location = New System.Drawing.Point(528, 105)
        Me.txtN2NatureMinute.Size = New System.Drawing.Size(230, 20)
        Me.txtN2NatureMinute.TabIndex = 6
        Me.txtN2NatureMinute.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NatureMinute.Name = "txtN2NatureMinute"
        Me.ToolTip1.SetToolTip(Me.txtN2NatureMinute, "Entrer la nature de l'acte : vente, location, bail,...")
        '
        'Label6N2
        '
        Me.Label6N2.AutoSize = True
        Me.Label6N2.Location = New System.Drawing.Point(86, 130)
        Me.Label6N2.Text = "N° acte"
        Me.Label6N2.Name = "Label6N2"
        '
        'txtN2RefActe
        '
        Me.txtN2RefActe.Location = New System.Drawing.Point(97, 143)
        Me.txtN2RefActe.Size = New System.Drawing.Size(30, 20)
        Me.txtN2RefActe.TabIndex = 7
        Me.txtN2RefActe.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2RefActe.Name = "txtN2RefActe"
        Me.ToolTip1.SetToolTip(Me.txtN2RefActe, "Entrer le numéro de l'acte si il en existe un")
        '
        'Label7N2
        '
        Me.Label7N2.AutoSize = True
        Me.Label7N2.Location = New System.Drawing.Point(157, 130)
        Me.Label7N2.Text = "Chemin où trouver la photo"
        Me.Label7N2.Name = "Label7N2"
        '
        'txtN2CheminPhoto
        '
        Me.txtN2CheminPhoto.Location = New System.Drawing.Point(148, 143)
        Me.txtN2CheminPhoto.Size = New System.Drawing.Size(147, 20)
        Me.txtN2CheminPhoto.TabIndex = 8
        Me.txtN2CheminPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2CheminPhoto.Name = "txtN2CheminPhoto"
        Me.ToolTip1.SetToolTip(Me.txtN2CheminPhoto, "Entrer le chemin où trouver la photo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - AD-23, 4E3256" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - 6E1234 (la cote seule)")
        '
        'Label8N2
        '
        Me.Label8N2.AutoSize = True
        Me.Label8N2.Location = New System.Drawing.Point(337, 130)
        Me.Label8N2.Text = "Nom de la photo"
        Me.Label8N2.Name = "Label8N2"
        '
        'txtN2RefPhoto
        '
        Me.txtN2RefPhoto.Location = New System.Drawing.Point(305, 143)
        Me.txtN2RefPhoto.Size = New System.Drawing.Size(230, 20)
        Me.txtN2RefPhoto.TabIndex = 9
        Me.txtN2RefPhoto.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2RefPhoto.Name = "txtN2RefPhoto"
        Me.ToolTip1.SetToolTip(Me.txtN2RefPhoto, "Indiquer le nom de la photo ou le numéro de la vue." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemple : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - le nom de la photo sans l'extension => IMA00001" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - le numéro de la vue des AD => vue xxx/yyyy")
        '
        'GroupBox1N2
        '
        Me.GroupBox1N2.Location = New System.Drawing.Point(3, 164)
        Me.GroupBox1N2.Size = New System.Drawing.Size(760, 54)
        Me.GroupBox1N2.TabIndex = 10
        Me.GroupBox1N2.TabStop = False
        Me.GroupBox1N2.Text = "VENDEUR(S)"
        Me.GroupBox1N2.Name = "GroupBox1N2"
        '
        'Label9N2
        '
        Me.Label9N2.AutoSize = True
        Me.Label9N2.Location = New System.Drawing.Point(158, 8)
        Me.Label9N2.Text = "Prénoms"
        Me.Label9N2.Name = "Label9N2"
        Me.GroupBox1N2.Controls.Add(Me.Label9N2)
        '
        'Label10N2
        '
        Me.Label10N2.AutoSize = True
        Me.Label10N2.Location = New System.Drawing.Point(310, 8)
        Me.Label10N2.Text = "Patronyme"
        Me.Label10N2.Name = "Label10N2"
        Me.GroupBox1N2.Controls.Add(Me.Label10N2)
        '
        'Label11N2
        '
        Me.Label11N2.AutoSize = True
        Me.Label11N2.Location = New System.Drawing.Point(489, 8)
        Me.Label11N2.Text = "Note (profession , age, lieu résidence,...)"
        Me.Label11N2.Name = "Label11N2"
        Me.GroupBox1N2.Controls.Add(Me.Label11N2)
        '
        'txtN2PrenomVendeur
        '
        Me.txtN2PrenomVendeur.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2PrenomVendeur.Location = New System.Drawing.Point(94, 21)
        Me.txtN2PrenomVendeur.Size = New System.Drawing.Size(182, 20)
        Me.txtN2PrenomVendeur.TabIndex = 11
        Me.txtN2PrenomVendeur.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2PrenomVendeur.Name = "txtN2PrenomVendeur"
        Me.ToolTip1.SetToolTip(Me.txtN2PrenomVendeur, "Entrer le ou les prénoms du vendeur (majuscule automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9 / F10 : recopier ici la mémoire n° 1 / n° 2," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+F9 / Ctrl+F10 : mémoriser ce personnage (prénoms, patronyme, note).")
        Me.GroupBox1N2.Controls.Add(Me.txtN2PrenomVendeur)
        '
        'txtN2NomVendeur
        '
        Me.txtN2NomVendeur.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NomVendeur.Location = New System.Drawing.Point(282, 21)
        Me.txtN2NomVendeur.Size = New System.Drawing.Size(130, 20)
        Me.txtN2NomVendeur.TabIndex = 12
        Me.txtN2NomVendeur.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NomVendeur.Name = "txtN2NomVendeur"
        Me.ToolTip1.SetToolTip(Me.txtN2NomVendeur, "Entrer le patronyme du vendeur (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, la, de la.")
        Me.GroupBox1N2.Controls.Add(Me.txtN2NomVendeur)
        '
        'txtN2NoteVendeur
        '
        Me.txtN2NoteVendeur.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NoteVendeur.Location = New System.Drawing.Point(418, 21)
        Me.txtN2NoteVendeur.Size = New System.Drawing.Size(335, 20)
        Me.txtN2NoteVendeur.TabIndex = 13
        Me.txtN2NoteVendeur.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NoteVendeur.Name = "txtN2NoteVendeur"
        Me.ToolTip1.SetToolTip(Me.txtN2NoteVendeur, "Entrer des renseignements sur le vendeur." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ...")
        Me.GroupBox1N2.Controls.Add(Me.txtN2NoteVendeur)
        '
        'GroupBox2N2
        '
        Me.GroupBox2N2.Location = New System.Drawing.Point(3, 220)
        Me.GroupBox2N2.Size = New System.Drawing.Size(760, 54)
        Me.GroupBox2N2.TabIndex = 14
        Me.GroupBox2N2.TabStop = False
        Me.GroupBox2N2.Text = "ACHETEUR(S)"
        Me.GroupBox2N2.Name = "GroupBox2N2"
        '
        'Label12N2
        '
        Me.Label12N2.AutoSize = True
        Me.Label12N2.Location = New System.Drawing.Point(158, 8)
        Me.Label12N2.Text = "Prénoms"
        Me.Label12N2.Name = "Label12N2"
        Me.GroupBox2N2.Controls.Add(Me.Label12N2)
        '
        'Label13N2
        '
        Me.Label13N2.AutoSize = True
        Me.Label13N2.Location = New System.Drawing.Point(310, 8)
        Me.Label13N2.Text = "Patronyme"
        Me.Label13N2.Name = "Label13N2"
        Me.GroupBox2N2.Controls.Add(Me.Label13N2)
        '
        'Label14N2
        '
        Me.Label14N2.AutoSize = True
        Me.Label14N2.Location = New System.Drawing.Point(489, 8)
        Me.Label14N2.Text = "Note (profession , age, lieu résidence,...)"
        Me.Label14N2.Name = "Label14N2"
        Me.GroupBox2N2.Controls.Add(Me.Label14N2)
        '
        'txtN2PrenomAcheteur
        '
        Me.txtN2PrenomAcheteur.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2PrenomAcheteur.Location = New System.Drawing.Point(94, 21)
        Me.txtN2PrenomAcheteur.Size = New System.Drawing.Size(182, 20)
        Me.txtN2PrenomAcheteur.TabIndex = 15
        Me.txtN2PrenomAcheteur.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2PrenomAcheteur.Name = "txtN2PrenomAcheteur"
        Me.ToolTip1.SetToolTip(Me.txtN2PrenomAcheteur, "Entrer le ou les prénoms de l'acheteur (majuscule automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9 / F10 : recopier ici la mémoire n° 1 / n° 2," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+F9 / Ctrl+F10 : mémoriser ce personnage (prénoms, patronyme, note).")
        Me.GroupBox2N2.Controls.Add(Me.txtN2PrenomAcheteur)
        '
        'txtN2NomAcheteur
        '
        Me.txtN2NomAcheteur.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NomAcheteur.Location = New System.Drawing.Point(282, 21)
        Me.txtN2NomAcheteur.Size = New System.Drawing.Size(130, 20)
        Me.txtN2NomAcheteur.TabIndex = 16
        Me.txtN2NomAcheteur.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NomAcheteur.Name = "txtN2NomAcheteur"
        Me.ToolTip1.SetToolTip(Me.txtN2NomAcheteur, "Entrer le patronyme de l'acheteur (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, la, de la.")
        Me.GroupBox2N2.Controls.Add(Me.txtN2NomAcheteur)
        '
        'txtN2NoteAcheteur
        '
        Me.txtN2NoteAcheteur.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NoteAcheteur.Location = New System.Drawing.Point(418, 21)
        Me.txtN2NoteAcheteur.Size = New System.Drawing.Size(335, 20)
        Me.txtN2NoteAcheteur.TabIndex = 17
        Me.txtN2NoteAcheteur.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NoteAcheteur.Name = "txtN2NoteAcheteur"
        Me.ToolTip1.SetToolTip(Me.txtN2NoteAcheteur, "Entrer des renseignements sur l'acheteur." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ...")
        Me.GroupBox2N2.Controls.Add(Me.txtN2NoteAcheteur)
        '
        'GroupBox3N2
        '
        Me.GroupBox3N2.Location = New System.Drawing.Point(3, 276)
        Me.GroupBox3N2.Size = New System.Drawing.Size(760, 126)
        Me.GroupBox3N2.TabIndex = 18
        Me.GroupBox3N2.TabStop = False
        Me.GroupBox3N2.Text = "TEMOINS"
        Me.GroupBox3N2.Name = "GroupBox3N2"
        '
        'Label15N2
        '
        Me.Label15N2.AutoSize = True
        Me.Label15N2.Location = New System.Drawing.Point(158, 8)
        Me.Label15N2.Text = "Prénoms"
        Me.Label15N2.Name = "Label15N2"
        Me.GroupBox3N2.Controls.Add(Me.Label15N2)
        '
        'Label16N2
        '
        Me.Label16N2.AutoSize = True
        Me.Label16N2.Location = New System.Drawing.Point(310, 8)
        Me.Label16N2.Text = "Patronyme"
        Me.Label16N2.Name = "Label16N2"
        Me.GroupBox3N2.Controls.Add(Me.Label16N2)
        '
        'Label17N2
        '
        Me.Label17N2.AutoSize = True
        Me.Label17N2.Location = New System.Drawing.Point(489, 8)
        Me.Label17N2.Text = "Note (profession , age, lieu résidence,...)"
        Me.Label17N2.Name = "Label17N2"
        Me.GroupBox3N2.Controls.Add(Me.Label17N2)
        '
        'Label18N2
        '
        Me.Label18N2.AutoSize = True
        Me.Label18N2.Location = New System.Drawing.Point(11, 24)
        Me.Label18N2.Text = "Témoin 1"
        Me.Label18N2.Name = "Label18N2"
        Me.GroupBox3N2.Controls.Add(Me.Label18N2)
        '
        'txtN2PrenomT1
        '
        Me.txtN2PrenomT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2PrenomT1.Location = New System.Drawing.Point(94, 21)
        Me.txtN2PrenomT1.Size = New System.Drawing.Size(182, 20)
        Me.txtN2PrenomT1.TabIndex = 19
        Me.txtN2PrenomT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2PrenomT1.Name = "txtN2PrenomT1"
        Me.ToolTip1.SetToolTip(Me.txtN2PrenomT1, "Entrer le ou les prénoms du témoin 1 (majuscule automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9 / F10 : recopier ici la mémoire n° 1 / n° 2," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+F9 / Ctrl+F10 : mémoriser ce personnage (prénoms, patronyme, note).")
        Me.GroupBox3N2.Controls.Add(Me.txtN2PrenomT1)
        '
        'txtN2NomT1
        '
        Me.txtN2NomT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NomT1.Location = New System.Drawing.Point(282, 21)
        Me.txtN2NomT1.Size = New System.Drawing.Size(130, 20)
        Me.txtN2NomT1.TabIndex = 20
        Me.txtN2NomT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NomT1.Name = "txtN2NomT1"
        Me.ToolTip1.SetToolTip(Me.txtN2NomT1, "Entrer le patronyme du témoin 1 (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, la, de la.")
        Me.GroupBox3N2.Controls.Add(Me.txtN2NomT1)
        '
        'txtN2NoteT1
        '
        Me.txtN2NoteT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NoteT1.Location = New System.Drawing.Point(418, 21)
        Me.txtN2NoteT1.Size = New System.Drawing.Size(335, 20)
        Me.txtN2NoteT1.TabIndex = 21
        Me.txtN2NoteT1.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NoteT1.Name = "txtN2NoteT1"
        Me.ToolTip1.SetToolTip(Me.txtN2NoteT1, "Entrer des renseignements sur le témoin 1." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ...")
        Me.GroupBox3N2.Controls.Add(Me.txtN2NoteT1)
        '
        'Label19N2
        '
        Me.Label19N2.AutoSize = True
        Me.Label19N2.Location = New System.Drawing.Point(11, 48)
        Me.Label19N2.Text = "Témoin 2"
        Me.Label19N2.Name = "Label19N2"
        Me.GroupBox3N2.Controls.Add(Me.Label19N2)
        '
        'txtN2PrenomT2
        '
        Me.txtN2PrenomT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2PrenomT2.Location = New System.Drawing.Point(94, 45)
        Me.txtN2PrenomT2.Size = New System.Drawing.Size(182, 20)
        Me.txtN2PrenomT2.TabIndex = 22
        Me.txtN2PrenomT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2PrenomT2.Name = "txtN2PrenomT2"
        Me.ToolTip1.SetToolTip(Me.txtN2PrenomT2, "Entrer le ou les prénoms du témoin 2 (majuscule automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9 / F10 : recopier ici la mémoire n° 1 / n° 2," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+F9 / Ctrl+F10 : mémoriser ce personnage (prénoms, patronyme, note).")
        Me.GroupBox3N2.Controls.Add(Me.txtN2PrenomT2)
        '
        'txtN2NomT2
        '
        Me.txtN2NomT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NomT2.Location = New System.Drawing.Point(282, 45)
        Me.txtN2NomT2.Size = New System.Drawing.Size(130, 20)
        Me.txtN2NomT2.TabIndex = 23
        Me.txtN2NomT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NomT2.Name = "txtN2NomT2"
        Me.ToolTip1.SetToolTip(Me.txtN2NomT2, "Entrer le patronyme du témoin 2 (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, la, de la.")
        Me.GroupBox3N2.Controls.Add(Me.txtN2NomT2)
        '
        'txtN2NoteT2
        '
        Me.txtN2NoteT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NoteT2.Location = New System.Drawing.Point(418, 45)
        Me.txtN2NoteT2.Size = New System.Drawing.Size(335, 20)
        Me.txtN2NoteT2.TabIndex = 24
        Me.txtN2NoteT2.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NoteT2.Name = "txtN2NoteT2"
        Me.ToolTip1.SetToolTip(Me.txtN2NoteT2, "Entrer des renseignements sur le témoin 2." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ...")
        Me.GroupBox3N2.Controls.Add(Me.txtN2NoteT2)
        '
        'Label20N2
        '
        Me.Label20N2.AutoSize = True
        Me.Label20N2.Location = New System.Drawing.Point(11, 72)
        Me.Label20N2.Text = "Témoin 3"
        Me.Label20N2.Name = "Label20N2"
        Me.GroupBox3N2.Controls.Add(Me.Label20N2)
        '
        'txtN2PrenomT3
        '
        Me.txtN2PrenomT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2PrenomT3.Location = New System.Drawing.Point(94, 69)
        Me.txtN2PrenomT3.Size = New System.Drawing.Size(182, 20)
        Me.txtN2PrenomT3.TabIndex = 25
        Me.txtN2PrenomT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2PrenomT3.Name = "txtN2PrenomT3"
        Me.ToolTip1.SetToolTip(Me.txtN2PrenomT3, "Entrer le ou les prénoms du témoin 3 (majuscule automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9 / F10 : recopier ici la mémoire n° 1 / n° 2," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+F9 / Ctrl+F10 : mémoriser ce personnage (prénoms, patronyme, note).")
        Me.GroupBox3N2.Controls.Add(Me.txtN2PrenomT3)
        '
        'txtN2NomT3
        '
        Me.txtN2NomT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NomT3.Location = New System.Drawing.Point(282, 69)
        Me.txtN2NomT3.Size = New System.Drawing.Size(130, 20)
        Me.txtN2NomT3.TabIndex = 26
        Me.txtN2NomT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NomT3.Name = "txtN2NomT3"
        Me.ToolTip1.SetToolTip(Me.txtN2NomT3, "Entrer le patronyme du témoin 3 (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, la, de la.")
        Me.GroupBox3N2.Controls.Add(Me.txtN2NomT3)
        '
        'txtN2NoteT3
        '
        Me.txtN2NoteT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NoteT3.Location = New System.Drawing.Point(418, 69)
        Me.txtN2NoteT3.Size = New System.Drawing.Size(335, 20)
        Me.txtN2NoteT3.TabIndex = 27
        Me.txtN2NoteT3.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NoteT3.Name = "txtN2NoteT3"
        Me.ToolTip1.SetToolTip(Me.txtN2NoteT3, "Entrer des renseignements sur le témoin 3." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ...")
        Me.GroupBox3N2.Controls.Add(Me.txtN2NoteT3)
        '
        'Label21N2
        '
        Me.Label21N2.AutoSize = True
        Me.Label21N2.Location = New System.Drawing.Point(11, 96)
        Me.Label21N2.Text = "Témoin 4"
        Me.Label21N2.Name = "Label21N2"
        Me.GroupBox3N2.Controls.Add(Me.Label21N2)
        '
        'txtN2PrenomT4
        '
        Me.txtN2PrenomT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2PrenomT4.Location = New System.Drawing.Point(94, 93)
        Me.txtN2PrenomT4.Size = New System.Drawing.Size(182, 20)
        Me.txtN2PrenomT4.TabIndex = 28
        Me.txtN2PrenomT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2PrenomT4.Name = "txtN2PrenomT4"
        Me.ToolTip1.SetToolTip(Me.txtN2PrenomT4, "Entrer le ou les prénoms du témoin 4 (majuscule automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9 / F10 : recopier ici la mémoire n° 1 / n° 2," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+F9 / Ctrl+F10 : mémoriser ce personnage (prénoms, patronyme, note).")
        Me.GroupBox3N2.Controls.Add(Me.txtN2PrenomT4)
        '
        'txtN2NomT4
        '
        Me.txtN2NomT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NomT4.Location = New System.Drawing.Point(282, 93)
        Me.txtN2NomT4.Size = New System.Drawing.Size(130, 20)
        Me.txtN2NomT4.TabIndex = 29
        Me.txtN2NomT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NomT4.Name = "txtN2NomT4"
        Me.ToolTip1.SetToolTip(Me.txtN2NomT4, "Entrer le patronyme du témoin 4 (casse automatique)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Particules traitées :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d', de, du, l', le, la, de la.")
        Me.GroupBox3N2.Controls.Add(Me.txtN2NomT4)
        '
        'txtN2NoteT4
        '
        Me.txtN2NoteT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NoteT4.Location = New System.Drawing.Point(418, 93)
        Me.txtN2NoteT4.Size = New System.Drawing.Size(335, 20)
        Me.txtN2NoteT4.TabIndex = 30
        Me.txtN2NoteT4.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NoteT4.Name = "txtN2NoteT4"
        Me.ToolTip1.SetToolTip(Me.txtN2NoteT4, "Entrer des renseignements sur le témoin 4." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex: 30 ans, forgeron demeurant ..., cousin de ...")
        Me.GroupBox3N2.Controls.Add(Me.txtN2NoteT4)
        '
        'Label22N2
        '
        Me.Label22N2.AutoSize = True
        Me.Label22N2.Location = New System.Drawing.Point(295, 404)
        Me.Label22N2.Text = "Note générale de l'acte"
        Me.Label22N2.Name = "Label22N2"
        '
        'txtN2NoteGene
        '
        Me.txtN2NoteGene.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtN2NoteGene.Location = New System.Drawing.Point(16, 419)
        Me.txtN2NoteGene.Size = New System.Drawing.Size(742, 20)
        Me.txtN2NoteGene.TabIndex = 31
        Me.txtN2NoteGene.ContextMenuStrip = Me.MenuContextClickDroit
        Me.txtN2NoteGene.Multiline = True
        Me.txtN2NoteGene.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtN2NoteGene.Size = New System.Drawing.Size(742, 60)
        Me.txtN2NoteGene.Name = "txtN2NoteGene"
        Me.ToolTip1.SetToolTip(Me.txtN2NoteGene, "Entrer une note générale sur l'acte (plusieurs lignes possibles).")
        '
        'chkSouvenir
        '
        Me.chkSouvenir.AutoSize = True
        Me.chkSouvenir.Location = New System.Drawing.Point(16, 492)
        Me.chkSouvenir.TabIndex = 32
        Me.chkSouvenir.Text = "Se souvenir de cette fiche"
        Me.chkSouvenir.Name = "chkSouvenir"
        Me.ToolTip1.SetToolTip(Me.chkSouvenir, "Si cette case est cochée, cette fiche pourra être " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "retrouvée facilement avec la recherche de fiche.")
        '
        'btnN2NouvelleFiche
        '
        Me.btnN2NouvelleFiche.BackColor = System.Drawing.Color.Silver
        Me.btnN2NouvelleFiche.Location = New System.Drawing.Point(208, 487)
        Me.btnN2NouvelleFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnN2NouvelleFiche.TabIndex = 33
        Me.btnN2NouvelleFiche.Text = "Nouvelle fiche"
        Me.btnN2NouvelleFiche.UseVisualStyleBackColor = False
        Me.btnN2NouvelleFiche.Name = "btnN2NouvelleFiche"
        Me.ToolTip1.SetToolTip(Me.btnN2NouvelleFiche, "Valider cette fiche puis en saisir une nouvelle à la fin (F11).")
        '
        'btnN2ValiderFiche
        '
        Me.btnN2ValiderFiche.BackColor = System.Drawing.Color.Silver
        Me.btnN2ValiderFiche.Location = New System.Drawing.Point(352, 487)
        Me.btnN2ValiderFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnN2ValiderFiche.TabIndex = 34
        Me.btnN2ValiderFiche.Text = "Valider cette fiche"
        Me.btnN2ValiderFiche.UseVisualStyleBackColor = False
        Me.btnN2ValiderFiche.Name = "btnN2ValiderFiche"
        Me.ToolTip1.SetToolTip(Me.btnN2ValiderFiche, "Valider et enregistrer cette fiche (F12).")
        '
        'btnN2SupprimerFiche
        '
        Me.btnN2SupprimerFiche.BackColor = System.Drawing.Color.Silver
        Me.btnN2SupprimerFiche.Location = New System.Drawing.Point(496, 487)
        Me.btnN2SupprimerFiche.Size = New System.Drawing.Size(116, 26)
        Me.btnN2SupprimerFiche.TabIndex = 35
        Me.btnN2SupprimerFiche.Text = "Supprimer cette fiche"
        Me.btnN2SupprimerFiche.UseVisualStyleBackColor = False
        Me.btnN2SupprimerFiche.Name = "btnN2SupprimerFiche"
        Me.ToolTip1.SetToolTip(Me.btnN2SupprimerFiche, "Supprimer cette fiche du fichier (Echap).")
        '
        'btnN2InsererFiche
        '
        Me.btnN2InsererFiche.BackColor = System.Drawing.Color.Silver
        Me.btnN2InsererFiche.Location = New System.Drawing.Point(654, 487)
        Me.btnN2InsererFiche.Size = New System.Drawing.Size(102, 26)
        Me.btnN2InsererFiche.TabIndex = 36
        Me.btnN2InsererFiche.Text = "Insérer une fiche"
        Me.btnN2InsererFiche.UseVisualStyleBackColor = False
        Me.btnN2InsererFiche.Name = "btnN2InsererFiche"
        Me.ToolTip1.SetToolTip(Me.btnN2InsererFiche, "Valider cette fiche puis insérer une nouvelle fiche avant elle.")
        '
        'frmNotaire2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(774, 521)
        Me.Controls.Add(Me.lblN2Commune)
        Me.Controls.Add(Me.lblN2NomFichier)
        Me.Controls.Add(Me.Label1N2)
        Me.Controls.Add(Me.lstN2NumeroFiche)
        Me.Controls.Add(Me.lblN2NbFiche)
        Me.Controls.Add(Me.Label2N2)
        Me.Controls.Add(Me.txtN2TypeActe)
        Me.Controls.Add(Me.Label3N2)
        Me.Controls.Add(Me.txtN2Jour)
        Me.Controls.Add(Me.txtN2Mois)
        Me.Controls.Add(Me.txtN2Annee)
        Me.Controls.Add(Me.Label4N2)
        Me.Controls.Add(Me.txtN2Notaire)
        Me.Controls.Add(Me.Label5N2)
        Me.Controls.Add(Me.txtN2NatureMinute)
        Me.Controls.Add(Me.Label6N2)
        Me.Controls.Add(Me.txtN2RefActe)
        Me.Controls.Add(Me.Label7N2)
        Me.Controls.Add(Me.txtN2CheminPhoto)
        Me.Controls.Add(Me.Label8N2)
        Me.Controls.Add(Me.txtN2RefPhoto)
        Me.Controls.Add(Me.GroupBox1N2)
        Me.Controls.Add(Me.GroupBox2N2)
        Me.Controls.Add(Me.GroupBox3N2)
        Me.Controls.Add(Me.Label22N2)
        Me.Controls.Add(Me.txtN2NoteGene)
        Me.Controls.Add(Me.chkSouvenir)
        Me.Controls.Add(Me.btnN2NouvelleFiche)
        Me.Controls.Add(Me.btnN2ValiderFiche)
        Me.Controls.Add(Me.btnN2SupprimerFiche)
        Me.Controls.Add(Me.btnN2InsererFiche)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(790, 560)
        Me.Name = "frmNotaire2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Acte notarié divers"
        Me.ToolTip1.SetToolTip(Me, "Formulaire utilisé pour les actes notariés du genre :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "vente, obligation, quittance, affermage, etc...")
        Me.MenuContextClickDroit.ResumeLayout(False)
        CType(Me.lstN2NumeroFiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProviderN2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1N2.ResumeLayout(False)
        Me.GroupBox1N2.PerformLayout()
        Me.GroupBox2N2.ResumeLayout(False)
        Me.GroupBox2N2.PerformLayout()
        Me.GroupBox3N2.ResumeLayout(False)
        Me.GroupBox3N2.PerformLayout()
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
    Friend WithEvents ErrorProviderN2 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblN2Commune As System.Windows.Forms.Label
    Friend WithEvents lblN2NomFichier As System.Windows.Forms.Label
    Friend WithEvents Label1N2 As System.Windows.Forms.Label
    Friend WithEvents lstN2NumeroFiche As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblN2NbFiche As System.Windows.Forms.Label
    Friend WithEvents Label2N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2TypeActe As System.Windows.Forms.ComboBox
    Friend WithEvents Label3N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2Jour As System.Windows.Forms.TextBox
    Friend WithEvents txtN2Mois As System.Windows.Forms.TextBox
    Friend WithEvents txtN2Annee As System.Windows.Forms.TextBox
    Friend WithEvents Label4N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2Notaire As System.Windows.Forms.TextBox
    Friend WithEvents Label5N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2NatureMinute As System.Windows.Forms.TextBox
    Friend WithEvents Label6N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2RefActe As System.Windows.Forms.TextBox
    Friend WithEvents Label7N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2CheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents Label8N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2RefPhoto As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1N2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9N2 As System.Windows.Forms.Label
    Friend WithEvents Label10N2 As System.Windows.Forms.Label
    Friend WithEvents Label11N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2PrenomVendeur As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomVendeur As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteVendeur As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2N2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12N2 As System.Windows.Forms.Label
    Friend WithEvents Label13N2 As System.Windows.Forms.Label
    Friend WithEvents Label14N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2PrenomAcheteur As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomAcheteur As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteAcheteur As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3N2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15N2 As System.Windows.Forms.Label
    Friend WithEvents Label16N2 As System.Windows.Forms.Label
    Friend WithEvents Label17N2 As System.Windows.Forms.Label
    Friend WithEvents Label18N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2PrenomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomT1 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteT1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2PrenomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomT2 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteT2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2PrenomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteT3 As System.Windows.Forms.TextBox
    Friend WithEvents Label21N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2PrenomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NomT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtN2NoteT4 As System.Windows.Forms.TextBox
    Friend WithEvents Label22N2 As System.Windows.Forms.Label
    Friend WithEvents txtN2NoteGene As System.Windows.Forms.TextBox
    Friend WithEvents chkSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents btnN2NouvelleFiche As System.Windows.Forms.Button
    Friend WithEvents btnN2ValiderFiche As System.Windows.Forms.Button
    Friend WithEvents btnN2SupprimerFiche As System.Windows.Forms.Button
    Friend WithEvents btnN2InsererFiche As System.Windows.Forms.Button
End Class
