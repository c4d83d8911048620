Option Strict Off
Option Explicit On
Partial Module modOutils

    ''' <summary>
    ''' Active ou désactive les menus Fichier et Outils selon l'état du programme :
    ''' 0 lancement, 1 aucun fichier ouvert, 2 fiche validée (fichier ouvert), 3 saisie en cours.
    ''' </summary>
    Public Sub Visibilite_Menus_Fichier_Outils(ByVal etat As Integer)
        Dim bFichier As Boolean = (etat = 2)         ' menus qui demandent un fichier ouvert et une fiche validée
        Dim bSansFichier As Boolean = (etat <= 1)    ' menus qui demandent qu'aucun fichier ne soit ouvert

        With frmSaisieActe
            .MenuFichierNouveau.Enabled = bSansFichier
            .MenuFichierOuvrir.Enabled = bSansFichier
            .MenuFichiersRecents.Enabled = bSansFichier
            .MenuFichierSauvegarder.Enabled = bFichier
            .MenuFichierFermer.Enabled = bFichier
            .MenuFichierIdentifiant.Enabled = bFichier
            .MenuFicSAExport.Enabled = bFichier
            .MenuFicSAImport.Enabled = bSansFichier
            .MenuFicGedcomExport.Enabled = bFichier
            .MenuFicNimegueImport.Enabled = bSansFichier
            .MenuFichierQuitter.Enabled = etat <> 3
            .MenuOutilsRecherche.Enabled = bFichier
            .MenuOutilsTriChrono.Enabled = bFichier
            .MenuOutilsStat.Enabled = bFichier
            .MenuOutilsEtat.Enabled = bFichier
            .MenuZALVITRA_ExportNimegue.Enabled = bFichier
            If etat <= 1 Then
                .grpbChoixBMS.Enabled = False
                .grpbChoixBMS.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Affiche dans la barre d'état l'état des touches Verr. Num. et Verr. Maj.
    ''' </summary>
    Public Sub CheckLockKeys()
        With frmSaisieActe
            .lblToolStripNUM.Enabled = My.Computer.Keyboard.NumLock
            .lblToolStripCAP.Enabled = My.Computer.Keyboard.CapsLock
        End With
    End Sub

    ''' <summary>
    ''' Appelée chaque minute par Timer1 : date et heure dans la barre d'état, et les touches de verrouillage.
    ''' </summary>
    Public Sub CheckTimer1()
        frmSaisieActe.lblToolStripDate.Text = Date.Now.ToString("dddd d MMMM yyyy  HH:mm")
        CheckLockKeys()
    End Sub

End Module
