' TEMPORAIRE : à remplacer par le code réel (issue 6), puis supprimer ce fichier
Module modCalendrierCode
    Public Sub CalculerDateGregorienne(ByVal jour As String, ByVal mois As String, ByVal annee As String, ByRef jourG As Short, ByRef moisG As Short, ByRef anneeG As Short)
        Throw New NotImplementedException()
    End Sub
End Module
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
