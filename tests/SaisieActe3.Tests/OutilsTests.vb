Public Class OutilsTests

    ' Conversion d'une date républicaine ; renvoie "jj/mm/aaaa" (0/0/0 si non convertible)
    Private Function Convertir(ByVal jour As String, ByVal mois As String, ByVal annee As String) As String
        Dim j, m, a As Short
        Global.SaisieActe3.modCalendrierCode.CalculerDateGregorienne(jour, mois, annee, j, m, a)
        Return j & "/" & m & "/" & a
    End Function

    <Fact>
    Public Sub CalendrierConvertitDesDatesConnues()
        Assert.Equal("22/9/1792", Convertir("1", "VEND", "1"))
        Assert.Equal("9/11/1799", Convertir("18", "BRUM", "8"))   ' 18 brumaire an VIII
        Assert.Equal("27/7/1794", Convertir("9", "THER", "2"))    ' 9 thermidor an II
        Assert.Equal("21/3/1804", Convertir("30", "VENT", "12"))  ' code civil
        Assert.Equal("31/12/1805", Convertir("10", "NIVO", "14")) ' dernier jour du calendrier
    End Sub

    <Fact>
    Public Sub CalendrierLimitesDesMois()
        Assert.Equal("21/10/1793", Convertir("30", "VEND", "2"))
        Assert.Equal("22/10/1793", Convertir("1", "BRUM", "2"))
        Assert.Equal("17/9/1801", Convertir("30", "FRUC", "9"))
        Assert.Equal("0/0/0", Convertir("31", "VEND", "2"))
        Assert.Equal("0/0/0", Convertir("0", "GERM", "2"))
    End Sub

    <Fact>
    Public Sub CalendrierJoursComplementairesEtAnneesSextiles()
        ' an II : 5 jours complémentaires, l'an III commence le 22 septembre 1794
        Assert.Equal("21/9/1794", Convertir("5", "COMP", "2"))
        Assert.Equal("0/0/0", Convertir("6", "COMP", "2"))
        Assert.Equal("22/9/1794", Convertir("1", "VEND", "3"))
        ' an III sextile : 6e jour complémentaire, l'an IV commence le 23 septembre 1795
        Assert.Equal("22/9/1795", Convertir("6", "COMP", "3"))
        Assert.Equal("23/9/1795", Convertir("1", "VEND", "4"))
        ' an XI sextile, l'an XII commence le 24 septembre 1803 (1800 n'est pas bissextile)
        Assert.Equal("23/9/1803", Convertir("6", "COMP", "11"))
        Assert.Equal("24/9/1803", Convertir("1", "VEND", "12"))
    End Sub

    <Fact>
    Public Sub CalendrierRefuseUnCodeDeMoisOuUneAnneeInvalide()
        Dim jour As String = "12", mois As String = "XXXX", annee As String = "5"
        Dim j As Short = 7, m As Short = 7, a As Short = 7
        Global.SaisieActe3.modCalendrierCode.CalculerDateGregorienne(jour, mois, annee, j, m, a)
        Assert.Equal("0/0/0", j & "/" & m & "/" & a)
        Assert.Equal("12/XXXX/5", jour & "/" & mois & "/" & annee)
        Assert.Equal("0/0/0", Convertir("1", "VEND", "15"))
        Assert.Equal("0/0/0", Convertir("", "VEND", "2"))
    End Sub

End Class
