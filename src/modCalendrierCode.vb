Option Strict Off
Option Explicit On
Module modCalendrierCode

    ' Codes des mois républicains, dans l'ordre de l'année (COMP : jours complémentaires)
    Public ReadOnly sMoisRepublicains() As String = {"VEND", "BRUM", "FRIM", "NIVO", "PLUV", "VENT", "GERM", "FLOR", "PRAI", "MESS", "THER", "FRUC", "COMP"}

    ''' <summary>
    ''' Vrai pour les années sextiles du calendrier républicain (III, VII, XI), qui ont six jours
    ''' complémentaires au lieu de cinq.
    ''' </summary>
    Function AnneeRepublicaineSextile(ByVal annee As Integer) As Boolean
        AnneeRepublicaineSextile = (annee Mod 4 = 3)
    End Function

    Public Sub CalculerDateGregorienne(ByVal jour As String, ByVal mois As String, ByVal annee As String, ByRef jourG As Short, ByRef moisG As Short, ByRef anneeG As Short)

        '###AIDE_CalculerDateGregorienne
        'Cette procédure convertit une date du calendrier républicain en date grégorienne
        'Paramètres d'entrée : le jour (1 à 30), le code du mois (VEND ... FRUC, COMP) et l'année (1 à 14)
        'Paramètres de sortie : le jour, le mois et l'année grégoriens (0, 0, 0 si la date n'est pas convertible)
        'L'an I commence le 22 septembre 1792 ; les années sextiles III, VII et XI ont 6 jours complémentaires.

        Dim iJour, iMois, iAnnee, iJours As Integer
        Dim dDate As Date

        jourG = 0
        moisG = 0
        anneeG = 0

        If Not IsNumeric(jour) Or Not IsNumeric(annee) Then Exit Sub
        iJour = CInt(jour)
        iAnnee = CInt(annee)
        iMois = Array.IndexOf(sMoisRepublicains, mois.Trim.ToUpper) + 1

        If iMois = 0 Or iAnnee < 1 Or iAnnee > 14 Or iJour < 1 Or iJour > 30 Then Exit Sub
        ' Les jours complémentaires : 5, ou 6 en année sextile
        If iMois = 13 And iJour > 5 And Not (iJour = 6 And AnneeRepublicaineSextile(iAnnee)) Then Exit Sub

        ' Nombre de jours écoulés depuis le 1er vendémiaire an I
        iJours = (iAnnee - 1) * 365 + (iAnnee \ 4) + (iMois - 1) * 30 + iJour - 1
        dDate = New Date(1792, 9, 22).AddDays(iJours)

        jourG = CShort(dDate.Day)
        moisG = CShort(dDate.Month)
        anneeG = CShort(dDate.Year)

    End Sub

End Module
