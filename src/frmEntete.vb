Imports System.IO

Public Class frmEntete

    ' Codes du type de document source (champ 14 de l'entête), dans l'ordre de cmbTypeDocument :
    ' 0 autre, 1 p, 2 e, 3 c, 4 n, 5 t, 6 r, 7 a (voir AfficheFicheEntete)
    Private ReadOnly CodesTypeDocument() As String = {"", "p", "e", "c", "n", "t", "r", "a"}
    Private bValidationEnCours As Boolean = False

    ' **************************************************************************
    ' * Choix du département : chargement de ses communes                      *
    ' **************************************************************************
    Private Sub cmbDepartement_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDepartement.SelectedIndexChanged
        Dim nodep As Integer = cmbDepartement.SelectedIndex
        If nodep < 0 Then Exit Sub
        If nodep = 0 Then
            ' Pas de département : le N° Insee et le nom de la paroisse/commune sont saisis
            cmbCommune.Visible = False
            txtCommune.Visible = True
            txtEInsee.Enabled = True
            Exit Sub
        End If
        txtCommune.Visible = False
        cmbCommune.Visible = True
        txtEInsee.Enabled = False
        txtEInsee.Text = ""
        ChargerCommunes(NoDepartement(nodep))
    End Sub

    ' **************************************************************************
    ' * Choix de la commune : le N° Insee et le nom suivent                    *
    ' **************************************************************************
    Private Sub cmbCommune_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCommune.SelectedIndexChanged
        Dim nocommune As Integer = cmbCommune.SelectedIndex
        If nocommune < 0 Then Exit Sub
        txtEInsee.Text = InseeCommune(nocommune)
        txtCommune.Text = sNomCommune(nocommune)
    End Sub

    ' **************************************************************************
    ' * Choix du nom du nouveau fichier de dépouillement (.sz3)                *
    ' **************************************************************************
    Private Sub btnNomFichier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNomFichier.Click
        Dim a As New SaveFileDialog
        Dim FichEnt As FileInfo

        a.InitialDirectory = sDirSaisieacte
        a.Title = "Nom du nouveau fichier de dépouillement..."
        a.DefaultExt = "sz3"
        a.Filter = "Fichiers de dépouillement (*.sz3)|*.sz3"
        a.FilterIndex = 1
        ' Annuler : rien ne change
        If a.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        FichEnt = New FileInfo(a.FileName)
        ' EnregistrerFichier n'écrit que les fichiers '.sz3'
        If FichEnt.Extension <> ".sz3" Then
            Chaine = "L'extension du fichier doit être '.sz3' " & vbCrLf & "Veuillez recommencer."
            MessageBox.Show(Chaine, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        NomFichierUtilise = a.FileName
        btnNomFichier.Text = FichEnt.Name
    End Sub

    ' **************************************************************************
    ' * Validation de l'entête : champs de la fiche 0                          *
    ' **************************************************************************
    Private Sub btnValider_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValider.Click
        Dim sEntete As String
        Dim bCreation As Boolean

        If txtEInsee.Text.Length < 2 Then
            Chaine = "Le N° Insee de la paroisse/commune n'est pas renseigné !" & vbCrLf
            Chaine &= "Choisissez un département puis une commune, ou saisissez-le."
            MessageBox.Show(Chaine, "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If txtCommune.Text = "" Or txtCommune.Text = "Entrer une paroisse/commune" Then
            MessageBox.Show("Le nom de la paroisse/commune n'est pas renseigné !", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If NomFichierUtilise = "" Or btnNomFichier.Text = "" Then
            MessageBox.Show("Le nom du fichier n'a pas été choisi !", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Fiche 0 : l'entête en cours (vide pour une création)
        sEntete = ToutesLesFiches(0)
        If sEntete Is Nothing Then sEntete = New String(CChar(vbTab), MAXCHAMP - 1)
        FicheEntete = sEntete.Split(CChar(vbTab))
        If UBound(FicheEntete) < FIN_49 Then ReDim Preserve FicheEntete(FIN_49)

        FicheEntete(TYPEACTE_00) = "X"
        FicheEntete(NOINSEE_01) = txtEInsee.Text
        FicheEntete(NOMCOMMUNE_02) = txtCommune.Text
        FicheEntete(COTEDOCUMENT_03) = txtECoteDocument.Text
        FicheEntete(AUTEURSAISIE_04) = txtEAuteurSaisie.Text
        FicheEntete(NOMFICHIER_05) = btnNomFichier.Text
        FicheEntete(AUTREAUTEUR_06) = txtEAuteurDechiff.Text
        FicheEntete(AUTEURNUMERISATION_07) = txtEAuteurNumerisation.Text
        FicheEntete(MAILAUTEURSAISIE_11) = txtEMailSaisie.Text
        FicheEntete(MAILAUTEURNUMERISATION_12) = txtEMailNumerisation.Text
        FicheEntete(TYPEDOCUMENT_14) = CodesTypeDocument(Math.Max(cmbTypeDocument.SelectedIndex, 0))
        ' Les retours à la ligne des notes sont stockés en '$' (vbLf seul : saisie sous Mono)
        FicheEntete(PENSEBETE_37) = txtEPenseBete.Text.Replace(vbNewLine, "$").Replace(vbLf, "$")
        FicheEntete(NOTEGENE_41) = txtENoteGenerale.Text.Replace(vbNewLine, "$").Replace(vbLf, "$")
        ToutesLesFiches(0) = Join(FicheEntete, vbTab)

        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y

        ' Importation : la fenêtre a été ouverte par ShowDialog, l'importation continue
        If Me.Modal Then
            bValidationEnCours = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
            bValidationEnCours = False
            Exit Sub
        End If

        EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        bCreation = btnNomFichier.Enabled
        FermerEntete()
        If Not bCreation Then
            ' Identifiant : le menu désactivé à l'ouverture de l'entête redevient actif
            My.Forms.frmSaisieActe.MenuFichierIdentifiant.Enabled = True
        Else
            ' Création d'un fichier : choix du type de la première fiche
            My.Forms.frmSaisieActe.grpbChoixBMS.Enabled = True
            My.Forms.frmSaisieActe.grpbChoixBMS.Visible = True
        End If
    End Sub

    ' **************************************************************************
    ' * Annuler : fermeture sans fichier (création) ou sans changement         *
    ' **************************************************************************
    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Dim bCreation As Boolean = btnNomFichier.Enabled
        FermerEntete()
        AbandonEntete(bCreation)
    End Sub

    Private Sub AbandonEntete(ByVal bCreation As Boolean)
        ' Identifiant : le fichier ouvert reste tel quel
        If Not bCreation Then
            My.Forms.frmSaisieActe.MenuFichierIdentifiant.Enabled = True
            Exit Sub
        End If

        ' Création abandonnée : retour à l'état sans fichier
        BoolCreationFichier = False
        NomFichierUtilise = ""
        ReDim ToutesLesFiches(0)
        NbFiche = -1
        Visibilite_Menus_Fichier_Outils(1)
    End Sub

    ' Masquée et non fermée : la même fenêtre garde les départements chargés au démarrage
    Private Sub FermerEntete()
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        Me.Visible = False
    End Sub

    ' Réaffichée par Nouveau ou Identifiant : elle passe devant les fenêtres de saisie.
    ' Rouverte par ShowDialog (importation) après avoir été affichée, Mono la laisse inactive : on la réactive
    Private Sub frmEntete_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Me.BringToFront()
        If Me.Visible And Me.Modal Then Me.Enabled = False : Me.Enabled = True
    End Sub

    ' **************************************************************************
    ' * Fermeture par la croix : comme Annuler ; par le programme : position   *
    ' **************************************************************************
    Private Sub frmEntete_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        If bFenetreModale Then
            ' Fermeture demandée par Fichier > Fermer
            bFenetreModale = False
            Exit Sub
        End If
        If bValidationEnCours Or e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        ' La fenêtre reste chargée ; sans Annuler (importation), l'entête doit être validée
        e.Cancel = True
        If btnAnnuler.Enabled Then btnAnnuler_Click(btnAnnuler, EventArgs.Empty)
    End Sub

End Class
