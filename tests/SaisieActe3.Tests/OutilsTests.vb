Imports System.Reflection
Imports System.Windows.Forms

Public Class OutilsTests

    ' Appelle un gestionnaire d'événement privé d'une fenêtre, comme le ferait un clic
    Private Sub Declencher(ByVal forme As Object, ByVal gestionnaire As String, ByVal sender As Object)
        forme.GetType().GetMethod(gestionnaire, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(forme, New Object() {sender, EventArgs.Empty})
    End Sub

    ' Dossier de données vide propre au test
    Private Function DossierTemporaire() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "sa3_outils_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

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

    <Fact>
    Public Sub FenetreCalendrierAfficheLaDateGregorienne()
        Dim f As frmCalendrier = Global.SaisieActe3.My.MyProject.Forms.frmCalendrier
        f.txtJour.Text = "6"
        f.cboMois.SelectedIndex = 12    ' COMP
        f.txtAnnee.Text = "7"
        Declencher(f, "btnConvertir_Click", f.btnConvertir)
        Assert.Equal("dimanche 22 septembre 1799", f.lblResultat.Text)
        f.cboMois.SelectedIndex = -1
        Declencher(f, "btnConvertir_Click", f.btnConvertir)
        Assert.Equal("Cette date républicaine n'est pas convertible !", f.lblResultat.Text)
    End Sub

    <Fact>
    Public Sub DictionnaireAjouteUnMotQueLaSaisieCompletepuisLeRetire()
        Global.SaisieActe3.modDefinition.sDirSaisieacte = DossierTemporaire()
        Global.SaisieActe3.modDefinition.iniUtilisationDico = True
        Global.SaisieActe3.modDefinition.iniUtilisationDicoSaisieActe = True
        Global.SaisieActe3.modDefinition.iniBeepDico = False
        Dim f As frmDictionnaire = Global.SaisieActe3.My.MyProject.Forms.frmDictionnaire
        Global.SaisieActe3.modOutils.ChargerDicos("P")
        Assert.Equal(6, f.ListBox2.Items.Count)    ' liste de départ des prénoms

        f.txtMotChoisi2.Text = "zéphirin"
        Declencher(f, "btnAjouter_Click", f.btnAjouter2)
        Assert.Contains("zéphirin", f.ListBox2.Items.Cast(Of String)())
        Assert.Contains("zéphirin", File.ReadAllLines(Path.Combine(Global.SaisieActe3.modDefinition.sDirSaisieacte, "SA_dicoprenom.dic"), System.Text.Encoding.Default))

        ' la saisie semi-automatique complète "zép" en "zéphirin" dans une zone de prénom
        Dim zone As New TextBox With {.Name = "txtNPrenom"}
        For Each c As Char In "zép"
            Dim touche As New KeyPressEventArgs(c)
            If Not Global.SaisieActe3.modOutils.TraitementMotsDicos(zone, touche) Then zone.SelectedText = c
        Next
        Assert.Equal("zéphirin", zone.Text)

        f.ListBox2.SelectedItem = "zéphirin"
        Assert.Equal("zéphirin", f.txtMotChoisi2.Text)
        Declencher(f, "btnOter_Click", f.btnOter2)
        Assert.DoesNotContain("zéphirin", f.ListBox2.Items.Cast(Of String)())
        Assert.Equal(6, File.ReadAllLines(Path.Combine(Global.SaisieActe3.modDefinition.sDirSaisieacte, "SA_dicoprenom.dic")).Length)
    End Sub

End Class
