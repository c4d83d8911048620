' TEMPORAIRE : à remplacer par le code réel (issue 4), puis supprimer ce fichier
Partial Module modOutils
    Public Sub VerificationPrenomPatronymeNonNuls(ByVal prenom As TextBox, ByVal nom As TextBox)
        Throw New NotImplementedException()
    End Sub
    Public Function VerificationPresencePersonnage(ByVal prenom As TextBox, ByVal nom As TextBox, ByVal erreur As ErrorProvider) As Boolean
        Throw New NotImplementedException()
    End Function
    Public Sub ValiderToutesFiches(ByVal demande As Boolean)
        Throw New NotImplementedException()
    End Sub
    Public Function VerifierValiditeChampsDate(ByVal valeur As String, ByVal nochamp As Integer) As Integer
        Throw New NotImplementedException()
    End Function
    Public Function VerifierDateFinale() As Integer
        Throw New NotImplementedException()
    End Function
    Public Sub AffichePopup(ByVal delai As Integer, ByVal titre As String, ByVal x As Integer, ByVal y As Integer)
        Throw New NotImplementedException()
    End Sub
    Public Sub AfficheFicheRecensement(ByVal nofiche As Integer)
        Throw New NotImplementedException()
    End Sub
End Module
