Option Strict Off
Option Explicit On

Partial Module modOutils

    '###############################################################################
    '                    MODOUTILS : CONTRÔLES COMMUNS DES FICHES DE SAISIE
    '###############################################################################

    Public Sub VerificationPrenomPatronymeNonNuls(ByVal prenom As TextBox, ByVal nom As TextBox)

        '###AIDE_VerificationPrenomPatronymeNonNuls
        'Un personnage saisi n'a jamais un seul de ses deux champs vide :
        'si le prénom est vide et le patronyme renseigné (ou l'inverse), le champ vide reçoit "..."
        '(même convention que PrenomNomVide ; "..." est accepté tel quel par TraiterChampsPPN).
        'Si les deux champs sont vides, le personnage est absent et rien n'est changé.

        If prenom.Text.Trim = "" And nom.Text.Trim <> "" Then prenom.Text = "..."
        If prenom.Text.Trim <> "" And nom.Text.Trim = "" Then nom.Text = "..."

    End Sub

    Public Function VerificationPresencePersonnage(ByVal prenom As TextBox, ByVal nom As TextBox, ByVal erreur As ErrorProvider) As Boolean

        '###AIDE_VerificationPresencePersonnage
        'Le personnage principal de l'acte doit être présent : au moins un prénom ou un patronyme
        'autre que "...". Sinon les deux champs sont marqués en erreur et la fonction renvoie False.

        Dim PrenomVide As Boolean = (prenom.Text.Trim = "" Or prenom.Text = "...")
        Dim NomVide As Boolean = (nom.Text.Trim = "" Or nom.Text = "...")

        If PrenomVide And NomVide Then
            Chaine = "Le prénom ou le patronyme de ce personnage doit être renseigné !"
            erreur.SetError(prenom, Chaine)
            erreur.SetError(nom, Chaine)
            Return False
        End If

        Return True

    End Function

    Public Sub ValiderToutesFiches(ByVal demande As Boolean)

        '###AIDE_ValiderToutesFiches
        'Range la fiche validée (tableau Fiche) à sa place NoFicheEnCours dans ToutesLesFiches
        '(la fiche 0 est l'entête : elle n'est jamais remplacée par une fiche d'acte).
        'demande = True lorsque l'utilisateur a demandé la validation (bouton <Valider cette fiche>, F12,
        'suppression d'une fiche) : le fichier de travail est alors enregistré sur le disque.
        'demande = False (changement de fiche, nouvelle fiche, insertion, frère/soeur) : la fiche reste
        'en mémoire, elle sera écrite à la prochaine validation ou à la fermeture du fichier.

        If NoFicheEnCours >= 1 And NoFicheEnCours <= NbFiche Then
            UneFiche = String.Join(vbTab, Fiche)
            ToutesLesFiches(NoFicheEnCours) = UneFiche
        End If

        If demande Then
            EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        End If

    End Sub

    Public Function VerifierValiditeChampsDate(ByVal valeur As String, ByVal nochamp As Integer) As Integer

        '###AIDE_VerifierValiditeChampsDate
        'Contrôle d'un seul champ de la date (le contrôle de la date complète est fait par VerifierDateFinale).
        'nochamp : 1 jour, 2 mois, 3 année.
        'Retour : 0 si valide, sinon le numéro du champ en erreur (1 jour, 2 mois, 3 année) :
        '   jour  : entre 1 et 31
        '   mois  : entre 1 et 12 (grégorien) ou un code de mois républicain (VEND ... FRUC, COMP)
        '   année : entre 1500 et 2050 (grégorien) ou entre 1 et 14 (républicain)

        Dim Valeur_Num As Integer

        valeur = valeur.Trim
        Select Case nochamp
            Case 1 'Jour
                If Not EntierPositif(valeur, Valeur_Num) Then Return 1
                If Valeur_Num < 1 Or Valeur_Num > 31 Then Return 1

            Case 2 'Mois
                If Array.IndexOf(sMoisRepublicains, valeur.ToUpper) >= 0 Then Return 0
                If Not EntierPositif(valeur, Valeur_Num) Then Return 2
                If Valeur_Num < 1 Or Valeur_Num > 12 Then Return 2

            Case 3 'Année
                If Not EntierPositif(valeur, Valeur_Num) Then Return 3
                If (Valeur_Num < 1 Or Valeur_Num > 14) And (Valeur_Num < 1500 Or Valeur_Num > 2050) Then Return 3
        End Select

        Return 0

    End Function

    Public Function VerifierDateFinale() As Integer

        '###AIDE_VerifierDateFinale
        'Contrôle de la date complète (jour, mois, année) de la fiche en cours, selon TypeFicheEnCours.
        'Retour : 0 si la date est correcte (ou si les champs eux-mêmes sont déjà en erreur),
        '        -3 si le numéro du jour ne convient pas au mois (30 avril, 29 février hors année bissextile,
        '           31 d'un mois républicain, 6e jour complémentaire hors année sextile),
        '       -10 si la date républicaine n'est pas convertible en date grégorienne.

        Dim txtJour As TextBox = Nothing
        Dim txtMois As TextBox = Nothing
        Dim txtAnnee As TextBox = Nothing
        Dim iType As Integer = Math.Abs(TypeFicheEnCours)
        Dim Jour, Mois, Annee As Integer
        Dim JourG, MoisG, AnneeG As Short

        ' -10, -20 ... (importations) sont traités comme -1, -2 ...
        If iType >= 10 Then iType = iType \ 10
        Select Case iType
            Case 1
                txtJour = frmNaissance.txtNJour : txtMois = frmNaissance.txtNMois : txtAnnee = frmNaissance.txtNAnnee
            Case 2, 6
                txtJour = frmMariage.txtMJour : txtMois = frmMariage.txtMMois : txtAnnee = frmMariage.txtMAnnee
            Case 3
                txtJour = frmDeces.txtDJour : txtMois = frmDeces.txtDMois : txtAnnee = frmDeces.txtDAnnee
            Case 4
                txtJour = frmNotaire1.txtN1Jour : txtMois = frmNotaire1.txtN1Mois : txtAnnee = frmNotaire1.txtN1Annee
            Case 5
                txtJour = frmNotaire2.txtN2Jour : txtMois = frmNotaire2.txtN2Mois : txtAnnee = frmNotaire2.txtN2Annee
            Case 7
                txtJour = frmNotaire3.txtN3Jour : txtMois = frmNotaire3.txtN3Mois : txtAnnee = frmNotaire3.txtN3Annee
            Case Else
                ' Pas de date jour/mois/année sur cette fiche (recensement)
                Return 0
        End Select

        ' Un champ déjà invalide porte sa propre erreur
        If VerifierValiditeChampsDate(txtJour.Text, 1) <> 0 Then Return 0
        If VerifierValiditeChampsDate(txtMois.Text, 2) <> 0 Then Return 0
        If VerifierValiditeChampsDate(txtAnnee.Text, 3) <> 0 Then Return 0
        Jour = CInt(txtJour.Text)
        Annee = CInt(txtAnnee.Text)

        If EntierPositif(txtMois.Text.Trim, Mois) Then
            ' Date grégorienne : une année de 1 à 14 est une année républicaine
            If Annee <= 14 Then Return -10
            If Jour > Date.DaysInMonth(Annee, Mois) Then Return -3
            Return 0
        End If

        ' Date républicaine : 12 mois de 30 jours, puis 5 jours complémentaires (6 les années sextiles III, VII et XI)
        If Annee > 14 Then Return -10
        If Jour > 30 Then Return -3
        If txtMois.Text.Trim.ToUpper = "COMP" Then
            If Jour > 6 Then Return -3
            If Jour = 6 And Not AnneeRepublicaineSextile(Annee) Then Return -3
        End If
        Try
            CalculerDateGregorienne(txtJour.Text, txtMois.Text.Trim.ToUpper, txtAnnee.Text, JourG, MoisG, AnneeG)
        Catch ex As Exception
            Return -10
        End Try
        If JourG < 1 Or MoisG < 1 Or MoisG > 12 Or AnneeG < 1792 Then Return -10

        Return 0

    End Function

    ' Vrai si la chaîne n'est faite que de chiffres (au moins un), valeur renvoyée dans nombre
    Private Function EntierPositif(ByVal valeur As String, ByRef nombre As Integer) As Boolean
        If valeur.Length = 0 Or valeur.Length > 4 Then Return False
        For Each c As Char In valeur
            If c < "0"c Or c > "9"c Then Return False
        Next
        nombre = CInt(valeur)
        Return True
    End Function

    Public Sub AffichePopup(ByVal delai As Integer, ByVal titre As String, ByVal x As Integer, ByVal y As Integer)

        '###AIDE_AffichePopup
        'Affiche le texte de Chaine dans une petite fenêtre sans bouton, placée en (x, y) à l'écran,
        'qui se ferme seule au bout de delai millisecondes. La fenêtre de saisie garde la main.

        Dim FenetreActive As Form = Form.ActiveForm
        Dim Fenetre As New Form
        Dim Texte As New Label
        Dim Minuterie As New Timer

        Fenetre.Text = titre
        Fenetre.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Fenetre.StartPosition = FormStartPosition.Manual
        Fenetre.Location = New Point(x, y)
        Fenetre.ShowInTaskbar = False
        Fenetre.TopMost = True
        Fenetre.AutoSize = True
        Fenetre.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Texte.AutoSize = True
        Texte.Padding = New Padding(10)
        Texte.Text = Chaine
        Fenetre.Controls.Add(Texte)

        Minuterie.Interval = delai
        AddHandler Minuterie.Tick, Sub(s As Object, e As EventArgs)
                                       Minuterie.Stop()
                                       Minuterie.Dispose()
                                       Fenetre.Close()
                                   End Sub
        Fenetre.Show()
        Minuterie.Start()
        If FenetreActive IsNot Nothing Then FenetreActive.Activate()

    End Sub

    Public Sub AfficheFicheRecensement(ByVal nofiche As Integer)
        Dim i As Integer

        frmRecensement.SetDesktopLocation(PositionFenetreX, PositionFenetreY)

        ' -8 : nouvelle fiche. nofiche est remplacé par NoFicheEnCours et Fiche est relue pour afficher la fiche ajoutée.
        If TypeFicheEnCours = -8 Then
            AjouterNouvelleFiche()
            nofiche = NoFicheEnCours
            Fiche = ToutesLesFiches(nofiche).Split(ChrW(9))
            bChangementDeFicheDemande = True
            frmRecensement.lstReNumeroFiche.Value = nofiche
            bChangementDeFicheDemande = False
            frmRecensement.lstReNumeroFiche.Enabled = False
            frmRecensement.lblReNbFiche.Text = CStr(NbFiche)
            frmRecensement.lblReNbFiche.Enabled = False
        End If

        ' 8 : consultation/modification d'une fiche existante
        If TypeFicheEnCours = 8 Then
            If bFlagRecherche = False Then
                ModifierMinMaxFiche()
            End If
            frmRecensement.lstReNumeroFiche.Enabled = True
            frmRecensement.lblReNbFiche.Enabled = True
            frmRecensement.btnReInsererFiche.Enabled = True
            frmRecensement.btnReNouvelleFiche.Enabled = True
            frmRecensement.btnReSupprimerFiche.Enabled = True
            frmRecensement.btnReValiderFiche.Enabled = True
        End If

        EffacerTextBox(7)

        For i = 0 To 49
            Select Case i
                Case 3 ' Année du recensement
                    frmRecensement.txtReAnnee.Text = Fiche(i)
                Case 4 ' Prénom
                    frmRecensement.txtRePrenomLui.Text = Fiche(i)
                Case 5 ' Patronyme
                    frmRecensement.txtReNomLui.Text = Fiche(i)
                Case 21 ' Référence Photo
                    frmRecensement.txtReRefPhoto.Text = Fiche(i)
                Case 22 ' Hameau
                    frmRecensement.txtReHameau.Text = Fiche(i)
                Case 23 ' Numéro de maison
                    frmRecensement.txtReNumeroMaison.Text = Fiche(i)
                Case 24 ' Numéro de ménage
                    frmRecensement.txtReNumeroMenage.Text = Fiche(i)
                Case 31 ' Note
                    frmRecensement.txtReNoteLui.Text = Fiche(i)
                Case 43 ' Chemin Photo
                    frmRecensement.txtReCheminPhoto.Text = Fiche(i)
                Case 48 ' Souvenir des champs
                    Select Case Fiche(i)
                        Case "True"
                            frmRecensement.chkReSouvenir.Checked = True
                        Case Else
                            frmRecensement.chkReSouvenir.Checked = False
                    End Select
            End Select
        Next i

        If TypeFicheEnCours = -8 Then ' Nouvelle fiche
            ' La fiche 1 n'a pas de fiche précédente à recopier.
            If nofiche > 1 Then
                frmRecensement.txtReAnnee.Text = FichePrecedente(3)
                frmRecensement.txtReAnnee.ForeColor = System.Drawing.Color.Red
                If iniNumerotationAuto = True Then
                    ' Les personnes d'un même feuillet partagent hameau, maison, ménage et photo.
                    frmRecensement.txtReHameau.Text = FichePrecedente(22)
                    frmRecensement.txtReHameau.ForeColor = System.Drawing.Color.Red
                    frmRecensement.txtReNumeroMaison.Text = FichePrecedente(23)
                    frmRecensement.txtReNumeroMaison.ForeColor = System.Drawing.Color.Red
                    frmRecensement.txtReNumeroMenage.Text = FichePrecedente(24)
                    frmRecensement.txtReNumeroMenage.ForeColor = System.Drawing.Color.Red
                    frmRecensement.txtReRefPhoto.Text = FichePrecedente(21)
                    frmRecensement.txtReRefPhoto.ForeColor = System.Drawing.Color.Red
                    frmRecensement.txtReCheminPhoto.Text = FichePrecedente(43)
                    frmRecensement.txtReCheminPhoto.ForeColor = System.Drawing.Color.Red
                End If
            End If
            Visibilite_Menus_Fichier_Outils(3)
            bFicheValidee = False
        End If

        bChangementDeFicheDemande = True
        frmRecensement.lstReNumeroFiche.Value = nofiche
        bChangementDeFicheDemande = False
        frmRecensement.lblReNbFiche.Text = "/ " & CStr(NbFiche)
        frmRecensement.lblReCommune.Text = FicheEntete(1) + " - " + FicheEntete(2)
        frmRecensement.lblReNomFichier.Text = "Fichier de travail : " + FicheEntete(5)
        frmRecensement.txtReRefPhoto.Focus()
    End Sub

End Module
