Option Strict Off
Option Explicit On
Public Class frmRechercheActe

    ' Fiches où l'on cherche (le fichier en cours ou un autre fichier) et numéros des fiches trouvées
    Private tFichesRecherche() As String
    Private iNbFichesRecherche As Integer
    Private lstNumerosTrouves As New List(Of Integer)

    ''' <summary>
    ''' Cherche les fiches dont un couple prénom / patronyme commence par le prénom et le
    ''' patronyme demandés. Dans un autre fichier, celui-ci est lu en mode recherche
    ''' (bModeRecherche) : ni l'entête ni les fenêtres de saisie ne sont touchées.
    ''' </summary>
    Private Sub btnRechercher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRechercher.Click
        Dim sNomFichier As String = ""
        Dim sEntete() As String = Nothing
        Dim iRep As Integer

        If txtRNom.Text.Trim = "" Then
            lblNbTrouves.Text = "Indiquez le patronyme cherché."
            Exit Sub
        End If

        If optAutreFichier.Checked Then
            ReDim tFichesRecherche(0)
            iNbFichesRecherche = -1
            bModeRecherche = True
            iRep = ChoixFichierDepouillement(sNomFichier, tFichesRecherche, iNbFichesRecherche, sEntete)
            bModeRecherche = False
            If iRep < 0 Then Exit Sub
        Else
            tFichesRecherche = ToutesLesFiches
            iNbFichesRecherche = NbFiche
        End If

        RechercherFiches(txtRNom.Text.Trim.ToUpper, txtRPrenom.Text.Trim.ToUpper)
        ' Seules les fiches du fichier en cours peuvent être affichées dans les fenêtres de saisie
        btnAfficher.Enabled = optFichierEnCours.Checked
    End Sub

    Private Sub RechercherFiches(ByVal sNom As String, ByVal sPrenom As String)
        Dim sFiche() As String
        Dim i, k As Integer

        lstResultats.Items.Clear()
        lstNumerosTrouves.Clear()

        ' La fiche 0 est l'entête ; les fiches "X" sont supprimées
        For i = 1 To iNbFichesRecherche
            sFiche = tFichesRecherche(i).Split(vbTab)
            If sFiche(0) <> "X" And sFiche.Length > 30 Then
                ' Couples prénom / nom : 4-5 à 18-19 (personnes), puis 23-24 à 29-30 (témoins)
                For k = 4 To 29 Step 2
                    If k = 20 Then k = 23
                    If sFiche(k + 1).ToUpper.StartsWith(sNom) And sFiche(k).ToUpper.StartsWith(sPrenom) Then
                        lstNumerosTrouves.Add(i)
                        lstResultats.Items.Add("Fiche " & i & " - " & sFiche(0) & " - " & sFiche(1) & " " & sFiche(2) & " " & sFiche(3) & " - " & sFiche(k) & " " & sFiche(k + 1))
                        Exit For
                    End If
                Next k
            End If
        Next i

        lblNbTrouves.Text = lstNumerosTrouves.Count & " fiche(s) trouvée(s)"
        If lstResultats.Items.Count > 0 Then lstResultats.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Affiche la fiche choisie dans sa fenêtre de saisie. Avec bFlagRecherche, valider cette
    ''' fiche ne fait que fermer la fenêtre : rien n'est enregistré.
    ''' </summary>
    Private Sub btnAfficher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAfficher.Click, lstResultats.DoubleClick
        If lstResultats.SelectedIndex < 0 Or Not optFichierEnCours.Checked Then Exit Sub
        bFlagRecherche = True
        NoFicheEnCours = lstNumerosTrouves(lstResultats.SelectedIndex)
        ChoixAffichageFiche(NoFicheEnCours)
    End Sub

    ' De retour dans la recherche (ou en la quittant), la saisie redevient normale
    Private Sub frmRechercheActe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.FormClosed
        bFlagRecherche = False
    End Sub

    Private Sub btnFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFermer.Click
        Me.Close()
    End Sub

End Class
