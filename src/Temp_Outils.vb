' TEMPORAIRE : à remplacer par le code réel (issue 6), puis supprimer ce fichier
Partial Module modOutils
    Public Sub InformationsSysteme()
        Throw New NotImplementedException()
    End Sub
End Module
Partial Class frmPhoto
    Public Sub OuvrirPhotoDepuisFenetreDeSaisie(ByVal chemin As String)
        Throw New NotImplementedException()
    End Sub
End Class
