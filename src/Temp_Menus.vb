' TEMPORAIRE : à remplacer par le code réel (issue 2), puis supprimer ce fichier
Partial Module modOutils
    Public Sub Visibilite_Menus_Fichier_Outils(ByVal etat As Integer)
    End Sub
    Public Sub CheckLockKeys()
    End Sub
    Public Sub CheckTimer1()
    End Sub
End Module
