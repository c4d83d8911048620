Imports System.IO

Partial Public Class frmSaisieActe
    Inherits System.Windows.Forms.Form

    ' **************************************************************************
    ' * Fonction appelée lorsqu'on tente d'ouvrir un fichier en le faisant     *
    ' * glisser sur une forme                                                  *
    ' **************************************************************************
    Private Sub frmSaisieActe_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragOver
        Dim A As String = ""

        For Each Format As String In e.Data.GetFormats()
            A &= Format & vbCrLf
        Next

        ' Only file drops are accepted. With Copy the DragDrop event can fire; with None the
        ' cursor shows no-drop and DragDrop is not raised.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy ' On détermine l'effet : copier
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then A &= "FileDrop est present" & vbCrLf
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.None ' Effet rien faire si on n'a pas FileDrop
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then A &= "FileDrop non present" & vbCrLf
    End Sub

    ' **************************************************************************
    ' * Fonction appelée lorsqu'on a déposé un fichier sur une forme           *
    ' **************************************************************************
    Private Sub frmSaisieActe_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' FileDrop data is a string array with one full path per dropped file.
        Dim Array() As String = CType(e.Data.GetData(DataFormats.FileDrop), String()) ' On la convertit pour être utilisable en tableau

        Dim NomFichierDepose As String = ""
        ' Only the first dropped path is kept; any further files are ignored.
        For i As Integer = 0 To Array.GetUpperBound(0)
            If i = 0 Then NomFichierDepose = Array(i) ' Donc on aura ici un élément par fichier (1 à N)
        Next

        If NomFichierDepose <> "" Then
            ' A drop while a file is already open is refused with a message rather than replacing
            ' the open file: NomFichierUtilise takes the dropped path only when the drop is accepted.
            If Not BoolFichierOuvert Then
                NomFichierUtilise = NomFichierDepose
                ReDim ToutesLesFiches(0)
                NbFiche = -1
                ChoixFichierDepouillement(NomFichierUtilise, ToutesLesFiches, NbFiche, FicheEntete)
                Return
            End If

            Chaine = "Un fichier de dépouillement est déjà ouvert." & vbCrLf
            Chaine &= "Cette fonction de 'glisser/déposer' ne peut être effectuée."
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ' **************************************************************************
    ' * Fonction de test si déjà une instance de l'appli est ouverte           *
    ' **************************************************************************
    Private Function PrevInstance() As Boolean
        ' GetProcessesByName also returns the current process, so an upper bound above 0 means at
        ' least two processes have this name. Example: one other copy plus this one gives 2
        ' entries, upper bound 1.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ' **************************************************************************
    ' * Fonction appelée lors du lancement de l'application                    *
    ' **************************************************************************
    Private Sub frmSaisieActe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim NomFichierGere As String

        If PrevInstance() Then
            Chaine = "Une instance de SaisieActe est déjà en cours." & vbCrLf & "Veuillez la fermer avant d'en ouvrir une autre."
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Set before Close so that FormClosing skips its confirmation question.
            bPassageParFichierQuitter = True
            Me.Close()
            Exit Sub
        End If

        ' ****************************************************************************************************************************************
        ' ==> Dans le cas ou SaisieActe est lancé via l'association des *.sz3  avec saisieacte30.exe, avec comme paramètre le nom du fichier sz3 *
        ' ****************************************************************************************************************************************
        ' Méthode simple de lecture avec Environment.getcommandlinearguments
        ' in this example, we expect only one (no more, no less)...
        ' -------------------------------------------------------------------

        NomFichierGere = ""
        Dim args As String() = Environment.GetCommandLineArgs()
        ' Index 0 is the program path, so exactly two entries means one file name was passed. No
        ' file or several files are ignored.
        If args.Length = 2 Then
            NomFichierGere = args(1)
        End If

        ' ******************************************************************
        ' * Pour affichage numéro de version en cours dans titre programme *
        ' ******************************************************************
        Me.Text = "SaisieActe3 V 3.1.0.34" ' Pour la forme affichée lorsque l'exe n'est pas déployé avec CLICK ONCE
        Me.Text = "SaisieActe3 V " & My.Application.Info.Version.ToString ' Récupération depuis la version saisie dans les propriétés
        Me.Text = "SaisieActe3" ' Pour tests

        ' *********************************************************************************************************************************
        ' ==> Cas de la lecture d'un fichier SZ3 par clic sur un fichier associé à l'extension et dans le cas d'un programme "DEPLOYE"   *
        ' *********************************************************************************************************************************
        If My.Application.IsNetworkDeployed Then ' My.Application.IsNetworkDeployed = True si le programme est déployé
            Chaine = ""

            Try
                ' Any failure reading the activation data, such as a start without a file, lands
                ' in the Catch, which leaves no file to open.
                Dim NbArgs As Integer = AppDomain.CurrentDomain.SetupInformation.ActivationArguments.ActivationData.Length
                Chaine = AppDomain.CurrentDomain.SetupInformation.ActivationArguments.ActivationData(0)
                ' Only a single activation argument is taken as the file name.
                If NbArgs = 1 Then NomFichierGere = Chaine
            Catch ex As Exception
                NomFichierGere = ""
            End Try
        Else

            Dim args1 As String() = Environment.GetCommandLineArgs()
            If args1.Length = 2 Then NomFichierGere = args1(1)
            Chaine = "ZQ +++++ Application Network non déployée +++++" & vbCrLf & vbCrLf
            Chaine &= "nbre arguments = " & args1.Length.ToString & vbCrLf

            ' You can also loop through the values (remembering that the first value is just the
            ' name of the application. 
            For i = 0 To args1.Length - 1
                Chaine &= String.Format("Args({0}) = {1}", i + 1, args1(i)) & vbCrLf
            Next i

        End If

        ' *******************************
        ' * Initialisation de l'appli   *
        ' *******************************
        InitialisationLancementProgramme()

        ' *********************************************************
        ' * On vérifie si on a donné le nom d'un fichier          *
        ' *********************************************************
        NomFichierUtilise = ""
        ReDim ToutesLesFiches(0)
        ' NbFiche holds the index of the last record. It is -1 with nothing loaded and 0 when only
        ' the header (record 0) exists.
        NbFiche = -1
        If NomFichierGere <> "" Then
            NomFichierUtilise = NomFichierGere
            ChoixFichierDepouillement(NomFichierUtilise, ToutesLesFiches, NbFiche, FicheEntete)
        End If
    End Sub

    ' **************************************************************************
    ' * A priori sert à vérifier l'état des touches du clavier à la volée      *
    ' * lorsqu'elles sont tapées                                               *
    ' **************************************************************************
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Refreshes the lock-key indicators as soon as the key is pressed, between timer ticks.
        If (e.KeyCode = Keys.CapsLock Or e.KeyCode = Keys.NumLock) Then CheckLockKeys()
    End Sub

    ' **************************************************************************
    ' * Fonction appelé par le 'timer1' et permettant d'actualiser en continu  *
    ' * l'état des touches de clavier (et plus si affinité)                    *
    ' **************************************************************************
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        CheckTimer1()
    End Sub

    ' **************************************************************************
    ' * Fonction appelée lorsque le bouton <Valider cette fiche> (type         *
    ' * ‘actes') est cliqué.                                                   *
    ' **************************************************************************
    Private Sub btnValider_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnValider.Click
        ' Que lancer comme saisie lorsqu'on clique sur le bouton 'valider'
        ' TypeFicheEnCours ne sera utilisé que pour les fiches autres que (naissance, mariage, décès et notaire(s))
        Dim dummy As Integer

        ' Each branch sets a negative type code (-1 to -8), hides the type selector and opens the
        ' matching form. Only its Valider button is enabled; insert, new, delete and sibling stay
        ' disabled.
        If btnNaissance.Checked Then
            TypeFicheEnCours = -1
            AfficheFicheNaissance(dummy)
            grpbChoixBMS.Enabled = False
            grpbChoixBMS.Visible = False
            frmNaissance.btnNFrereSoeur.Enabled = False
            frmNaissance.btnNInsererFiche.Enabled = False
            frmNaissance.btnNNouvelleFiche.Enabled = False
            frmNaissance.btnNSupprimerFiche.Enabled = False
            frmNaissance.btnNValiderFiche.Enabled = True
            frmNaissance.Visible = True
            frmNaissance.txtNJour.Focus()
        ElseIf btnMariage.Checked Then
            TypeFicheEnCours = -2
            AfficheFicheMariage(dummy)
            grpbChoixBMS.Enabled = False
            grpbChoixBMS.Visible = False
            frmMariage.btnMFrereSoeur.Enabled = False
            frmMariage.btnMInsererFiche.Enabled = False
            frmMariage.btnMNouvelleFiche.Enabled = False
            frmMariage.btnMSupprimerFiche.Enabled = False
            frmMariage.btnMValiderFiche.Enabled = True
            frmMariage.Visible = True
            frmMariage.txtMJour.Focus()
        ElseIf btnDeces.Checked Then
            TypeFicheEnCours = -3
            AfficheFicheDeces(dummy)
            grpbChoixBMS.Enabled = False
            grpbChoixBMS.Visible = False
            frmDeces.btnDInsererFiche.Enabled = False
            frmDeces.btnDNouvelleFiche.Enabled = False
            frmDeces.btnDSupprimerFiche.Enabled = False
            frmDeces.btnDValiderFiche.Enabled = True
            frmDeces.Visible = True
            frmDeces.txtDJour.Focus()
        ElseIf btnNotaire1.Checked Then
            TypeFicheEnCours = -4
            AfficheFicheNotaire1(dummy)
            grpbChoixBMS.Enabled = False
            grpbChoixBMS.Visible = False
            frmNotaire1.btnN1InsererFiche.Enabled = False
            frmNotaire1.btnN1NouvelleFiche.Enabled = False
            frmNotaire1.btnN1SupprimerFiche.Enabled = False
            frmNotaire1.btnN1ValiderFiche.Enabled = True
            frmNotaire1.Visible = True
            frmNotaire1.txtN1Jour.Focus()
        ElseIf btnNotaire2.Checked Then
            TypeFicheEnCours = -5
            AfficheFicheNotaire2(dummy)
            grpbChoixBMS.Enabled = False
            grpbChoixBMS.Visible = False
            frmNotaire2.btnN2InsererFiche.Enabled = False
            frmNotaire2.btnN2NouvelleFiche.Enabled = False
            frmNotaire2.btnN2SupprimerFiche.Enabled = False
            frmNotaire2.btnN2ValiderFiche.Enabled = True
            frmNotaire2.Visible = True
            frmNotaire2.txtN2Jour.Focus()
        ElseIf btnContratMariage.Checked Then
            ' A marriage contract reuses the marriage form; only TypeFicheEnCours = -6 tells it
            ' apart from a marriage.
            TypeFicheEnCours = -6
            AfficheFicheMariage(dummy)
            grpbChoixBMS.Enabled = False
            grpbChoixBMS.Visible = False
            frmMariage.btnMFrereSoeur.Enabled = False
            frmMariage.btnMInsererFiche.Enabled = False
            frmMariage.btnMNouvelleFiche.Enabled = False
            frmMariage.btnMSupprimerFiche.Enabled = False
            frmMariage.btnMValiderFiche.Enabled = True
            frmMariage.Visible = True
            frmMariage.txtMJour.Focus()
        ElseIf btnNotaire0.Checked Then
            ' btnNotaire0 opens frmNotaire3 with code -7.
            TypeFicheEnCours = -7
            AfficheFicheNotaire3(dummy)
            grpbChoixBMS.Enabled = False
            grpbChoixBMS.Visible = False
            frmNotaire3.btnN3InsererFiche.Enabled = False
            frmNotaire3.btnN3NouvelleFiche.Enabled = False
            frmNotaire3.btnN3SupprimerFiche.Enabled = False
            frmNotaire3.btnN3ValiderFiche.Enabled = True
            frmNotaire3.Visible = True
            frmNotaire3.txtN3Jour.Focus()
        ElseIf btnRecensement.Checked Then
            TypeFicheEnCours = -8
            AfficheFicheRecensement(dummy)
            grpbChoixBMS.Enabled = False
            grpbChoixBMS.Visible = False
            frmRecensement.btnReInsererFiche.Enabled = False
            frmRecensement.btnReNouvelleFiche.Enabled = False
            frmRecensement.btnReSupprimerFiche.Enabled = False
            frmRecensement.btnReValiderFiche.Enabled = True
            frmRecensement.Visible = True
            frmRecensement.txtReRefPhoto.Focus()
            MenuOutilsSaisieNMD.Checked = True ' Faut garder trace de la saisie des feuillets si lesquels ce sont NMD
        End If

        ' ***********************************************************************************************************
        ' ==> Indication d'ordre de non prise en compte de bChangementDeFicheDemande = True                         *
        ' ***********************************************************************************************************
        If bChangementDeFicheDemande Then bChangementDeFicheDemande = False
    End Sub

    ' **************************************************************************
    ' * Fonction appelée lors de la fermeture de l'appli par clic sur la croix *
    ' **************************************************************************
    Private Sub frmSaisieActe_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Quitter and the duplicate-instance path close without asking.
        If bPassageParFichierQuitter Then Return ' Appel de fichier => Quitter

        Dim reponse As Short
        Chaine = "Vous êtes sûr(e) de vouloir quitter l'application comme cela ?" & vbCrLf & vbCrLf
        Chaine &= "En toute rigueur vous devriez dans le menu <Fichier> faire :" & vbCrLf
        Chaine &= " - <Fermer> si un fichier est ouvert, puis " & vbCrLf
        Chaine &= " - <Quitter>"
        ' DialogResult.Yes and No have the same values as vbYes and vbNo (6 and 7), so the
        ' converted Short can be compared with them.
        reponse = CShort(MessageBox.Show(Chaine, "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Information))

        If reponse = vbYes Then e.Cancel = False
        If reponse = vbNo Then e.Cancel = True
    End Sub

    ' **************************************************************************
    ' * Fonction appelée par clic de l'utilisateur sur le menu 'nouveau'       *
    ' **************************************************************************
    Private Sub MenuFichierNouveau_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFichierNouveau.Click
        BoolFichierOuvert = False

        Visibilite_Menus_Fichier_Outils(1) ' on masque préalablement les menus pas utiles à la création

        ' C'est nécessaire parce que l'on a fait "on error resume next" ans la sub 'Visibilite_menus'
        ' qui empêche des erreurs sur ces variables dans la suite du code de 'New' (dans la sub en cours)
        BoolCreationFichier = True
        Visibilite_Menus_Fichier_Outils(3)

        With frmEntete
            .btnNomFichier.Enabled = True
            ' FicheEntete must have at least 50 elements, since indexes 0 to 49 are cleared here.
            For k As Integer = 0 To 49 ' Maxi 50 colonnes
                FicheEntete(k) = "" ' blanchir l'entetes des colonnes
            Next
            ' Two slots are kept and record 0 is the header, so NbFiche = 0 means a file with a
            ' header and no entries.
            ReDim Preserve ToutesLesFiches(1)
            NbFiche = 0
            NoFicheEnCours = 0
            UneFiche = Join(FicheEntete, vbTab)
            ToutesLesFiches(NoFicheEnCours) = UneFiche
            ' Splitting the joined header gives back 50 empty fields, so the text boxes filled
            ' below start blank.
            FicheEntete = ToutesLesFiches(0).Split(vbTab) ' extraire les champs de l'entête   
            ChargerDepartements()
            ' Index 0 requires ChargerDepartements to leave at least one item in the list.
            .cmbDepartement.SelectedIndex = 0
            .cmbDepartement.Visible = True
            .cmbCommune.Visible = False                          ' VB6
            .txtCommune.Text = "Entrer une paroisse/commune"      ' VB6
            .txtCommune.Visible = True                            ' VB6
            .cmbTypeDocument.SelectedIndex = 0
            .txtEInsee.Text = FicheEntete(1)
            .txtEInsee.Enabled = True
            .txtECoteDocument.Text = FicheEntete(3)
            .txtEAuteurSaisie.Text = FicheEntete(4)
            .btnNomFichier.Text = FicheEntete(5)
            .txtEAuteurDechiff.Text = FicheEntete(6)
            .txtEAuteurNumerisation.Text = FicheEntete(7)
            .txtEMailSaisie.Text = FicheEntete(11)
            .txtEMailNumerisation.Text = FicheEntete(12)
            .txtEPenseBete.Text = FicheEntete(37)
            .txtENoteGenerale.Text = FicheEntete(41)
            .Visible = True
        End With
    End Sub

    ' **************************************************************************
    ' * Fonction appelée lors du clic sur le menu 'ouvrir'                     *
    ' **************************************************************************
    Private Sub MenuFichierOuvrir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFichierOuvrir.Click
        ' The same reset as in the other opening paths: no records, no name and NbFiche = -1
        ' before ChoixFichierDepouillement runs.
        ReDim ToutesLesFiches(0)
        NomFichierUtilise = ""
        NbFiche = -1
        ChoixFichierDepouillement(NomFichierUtilise, ToutesLesFiches, NbFiche, FicheEntete)
    End Sub

    ' **************************************************************************
    ' * Fonction appelée lors du clic sur le menu 'quitter'                    *
    ' **************************************************************************
    Private Sub MenuFichierQuitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFichierQuitter.Click
        SauverFichierConfigurationXML()
        bPassageParFichierQuitter = True ' Appel du menu Fichier -> Sub Quitter
        Me.Close()
    End Sub

    Private Sub MenuFichierSauvegarder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFichierSauvegarder.Click
        Dim a As New SaveFileDialog
        ' Static keeps the folder of the last chosen backup file across calls, so later backups
        ' open there. It is set as soon as a file is chosen, even if its extension is then
        ' rejected.
        Static z As String = ""
        Dim x() As String

        Dim UneFiche() As String = New String(49) {}
        Dim Phrase As String
        Dim NomFichierEnCours As String
        Dim FichEnt As FileInfo

        ' Backup is refused while iniValidationSA3 is False, i.e. in the evaluation version.
        If Not iniValidationSA3 Then
            MessageBox.Show("La version d'évaluation de SaisieActe3 ne permet pas cette fonction.", "Version d'évaluation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' Mémorisation du fichier en cours et affichage dans la nouvelle fenêtre
        Dim NomFichier As String = ""
        ' Only the last path segment pre-fills the dialog. With no file name the split yields one
        ' empty element, so the field is blank.
        x = NomFichierUtilise.Split("\"c)
        a.FileName = x(UBound(x))
        If z = "" Then
            a.InitialDirectory = sDirSaisieacte
        Else
            a.InitialDirectory = z
        End If
        a.Title = "Fichier de sauvegarde..."
        a.DefaultExt = "sz3"
        a.Filter = "Fichiers texte (*.sz3)|*.sz3"
        a.FilterIndex = 1
        If a.ShowDialog() = Windows.Forms.DialogResult.OK Then NomFichier = a.FileName

        ' Cancelling the dialog leaves NomFichier empty and ends here without saving.
        If NomFichier.Length = 0 Then Exit Sub

        FichEnt = New FileInfo(NomFichier)

        ' Je vérifie que l'extension est bien 'sz3'
        Dim Extension As String = FichEnt.Extension.ToLower
        z = FichEnt.DirectoryName.ToLower
        NomFichierEnCours = FichEnt.Name
        ' The filter does not stop another extension being typed, so it is checked again here. The
        ' comparison uses the lowercased extension, so ".SZ3" is accepted.
        If Extension <> ".sz3" Then
            Chaine = "L'extension du fichier doit être '.sz3' " & vbCrLf & "Veuillez recommencer."
            MessageBox.Show(Chaine, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Field 5 of the header record (record 0) holds the file name. It is replaced by the
        ' chosen backup name only for the write and then restored. Example: working on C:\A\x.sz3
        ' and saving to D:\y.sz3 writes "y.sz3" into field 5 of the file on disk, while the
        ' session keeps the old value.
        UneFiche = ToutesLesFiches(0).Split(vbTab)
        Phrase = UneFiche(5)
        UneFiche(5) = NomFichierEnCours
        ToutesLesFiches(0) = Join(UneFiche, vbTab)
        EnregistrerFichier(NomFichier, ToutesLesFiches, NbFiche)
        ' Puts the previous header value back so the in-memory header keeps naming the working
        ' file rather than the backup.
        UneFiche(5) = Phrase
        ToutesLesFiches(0) = Join(UneFiche, vbTab)

        Chaine = "Le fichier a bien été sauvegardé"
        MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ' **************************************************************************
    ' * Fonction appelée lors du clic sur le menu 'fermer'                     *
    ' **************************************************************************
    Private Sub MenuFichierFermer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFichierFermer.Click
        ' Je vais enregistrer le fichier avant sa fermeture
        BoolFichierOuvert = False
        Visibilite_Menus_Fichier_Outils(1)
        If frmEntete.Visible Then bFenetreModale = True : frmEntete.Close() ' ferme entete pour les enregistrements en cours (avec sauvegarde position)

        If frmNaissance.Visible Then frmNaissance.Visible = False ' Pour forcer l'enregistrement de la fiche pas validée 
        If frmMariage.Visible Then frmMariage.Visible = False
        If frmDeces.Visible Then frmDeces.Visible = False
        If frmNotaire3.Visible Then frmNotaire3.Visible = False
        If frmNotaire1.Visible Then frmNotaire1.Visible = False
        If frmNotaire2.Visible Then frmNotaire2.Visible = False
        If frmRecensement.Visible Then frmRecensement.Visible = False
        ' C'est à la disparition de la fenêtre que l'on enregistre en cours de fiche (à la disparition on force)
        ' donc on force à disparaître... baaaaaaaarf !

        ' Avant d'enregistrer et fermer, je sauvegarde le nom du fichier s'il n'y a pas les autres
        Dim NoFic As Integer = -1
        ' A name already among the four recent entries leaves the list unchanged, without moving
        ' it to the top.
        For NoFicAFaire = 0 To 3
            If iniFic1234(NoFicAFaire) = NomFichierUtilise Then NoFic = NoFicAFaire '#Patch V1_0_2_19
        Next
        ' A name not yet in the list is pushed on top and the fourth entry drops off. Example:
        ' [a,b,c,d] and closing e gives [e,a,b,c]. iniNbFic counts the filled entries and is
        ' capped at 4.
        If NoFic = -1 And NomFichierUtilise <> "" Then
            iniFic1234(3) = iniFic1234(2)
            iniFic1234(2) = iniFic1234(1)
            iniFic1234(1) = iniFic1234(0)
            iniFic1234(0) = NomFichierUtilise
            iniNbFic += 1
            If iniNbFic > 4 Then iniNbFic = 4
            MenuFichierRecent4.Text = iniFic1234(3)
            MenuFichierRecent3.Text = iniFic1234(2)
            MenuFichierRecent2.Text = iniFic1234(1)
            MenuFichierRecent1.Text = iniFic1234(0)
            MenuFichierRecent4.Visible = True
            MenuFichierRecent3.Visible = True
            MenuFichierRecent2.Visible = True
            MenuFichierRecent1.Visible = True
            ' Empty slots stay hidden, so a list with fewer than four files shows only the filled
            ' entries.
            If MenuFichierRecent4.Text = "" Then MenuFichierRecent4.Visible = False
            If MenuFichierRecent3.Text = "" Then MenuFichierRecent3.Visible = False
            If MenuFichierRecent2.Text = "" Then MenuFichierRecent2.Visible = False
            If MenuFichierRecent1.Text = "" Then MenuFichierRecent1.Visible = False
        End If
        ' This call must stay after the windows above are hidden, so that anything stored while
        ' hiding them is included in the write. The file is written on every close.
        EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        ' Returns to the no-file state used at start-up: no name, one empty slot and NbFiche = -1.
        NomFichierUtilise = ""
        ReDim ToutesLesFiches(0)
        NbFiche = -1
    End Sub

    ' **************************************************************************
    ' * Fonction appelée lors du clic sur le menu 'identifiant'                *
    ' **************************************************************************
    Private Sub MenuFichierIdentifiant_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFichierIdentifiant.Click
        AfficheFicheEntete()
        ' The menu stays disabled while the header window is open. The file-name button is
        ' disabled here, unlike in Nouveau, so the name cannot be changed from this path.
        MenuFichierIdentifiant.Enabled = False
        frmEntete.Visible = True
        frmEntete.btnNomFichier.Enabled = False
    End Sub

    ' **************************************************************************
    ' * Fonction appelée lors du clic sur le menu dernier fichier lu 1         *
    ' **************************************************************************
    Private Sub MenuFichierRecent1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFichierRecent1.Click
        ' The records are reset to the no-file state before the recent path is loaded, so nothing
        ' from a previous file carries over.
        ReDim ToutesLesFiches(0)
        NbFiche = -1
        NomFichierUtilise = MenuFichierRecent1.Text
        ChoixFichierDepouillement(NomFichierUtilise, ToutesLesFiches, NbFiche, FicheEntete)
    End Sub

    ' **************************************************************************
    ' * Fonction appelée lors du clic sur le menu dernier fichier lu 2         *
    ' **************************************************************************
    Private Sub MenuFichierRecent2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuFichierRecent2.Click
        ' Same reset as for the first recent entry, using the second path.
        ReDim ToutesLesFiches(0)
        NbFiche = -1
        NomFichierUtilise = MenuFichierRecent2.Text
        ChoixFichierDepouillement(NomFichierUtilise, ToutesLesFiches, NbFiche, FicheEntete)
    End Sub

End Class
