Imports System.Reflection
Imports System.Windows.Forms
Imports System.Diagnostics

''' <summary>
''' Tests the calendar conversion, dictionary, search, photo, shortcut and configuration helpers by
''' setting shared module variables directly and driving the program's default form instances.
''' </summary>
Public Class OutilsTests

    ' Appelle un gestionnaire d'événement privé d'une fenêtre, comme le ferait un clic
    Private Sub Declencher(ByVal forme As Object, ByVal gestionnaire As String, ByVal sender As Object)
        ' Reflection reaches the private handler by name, so the test runs the same code a click
        ' would, with the control as sender and an empty EventArgs. A misspelled name makes
        ' GetMethod return Nothing, and Invoke then fails with a NullReferenceException.
        forme.GetType().GetMethod(gestionnaire, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(forme, New Object() {sender, EventArgs.Empty})
    End Sub

    ' Dossier de données vide propre au test
    Private Function DossierTemporaire() As String
        ' A GUID in N format gives each call its own folder, so tests that point sDirSaisieacte
        ' here never see each other's dictionary or configuration files.
        Dim d As String = Path.Combine(Path.GetTempPath(), "sa3_outils_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' Conversion d'une date républicaine ; renvoie "jj/mm/aaaa" (0/0/0 si non convertible)
    Private Function Convertir(ByVal jour As String, ByVal mois As String, ByVal annee As String) As String
        Dim j, m, a As Short
        ' The day, month and year come back through the three Short variables passed by reference.
        ' Joining them into one string lets a single assertion check all three, with 0/0/0 as the
        ' sign of an unconvertible date.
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
        ' 30 vendémiaire and 1 brumaire an II give 21 and 22 October 1793, so consecutive 30-day
        ' months leave no gap. Day 31 and day 0 must both fail.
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
        ' A sixth complementary day is refused in an II, because that year has only five.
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
        ' The outputs are preset to 7 so the test can see that an unknown month code overwrites
        ' them with zeros while the input strings stay unchanged.
        Dim jour As String = "12", mois As String = "XXXX", annee As String = "5"
        Dim j As Short = 7, m As Short = 7, a As Short = 7
        Global.SaisieActe3.modCalendrierCode.CalculerDateGregorienne(jour, mois, annee, j, m, a)
        Assert.Equal("0/0/0", j & "/" & m & "/" & a)
        Assert.Equal("12/XXXX/5", jour & "/" & mois & "/" & annee)
        ' An XV lies past the last year accepted, and an empty day cannot be read; both give
        ' 0/0/0.
        Assert.Equal("0/0/0", Convertir("1", "VEND", "15"))
        Assert.Equal("0/0/0", Convertir("", "VEND", "2"))
    End Sub

    <Fact>
    Public Sub FenetreCalendrierAfficheLaDateGregorienne()
        ' My.Forms returns the project's default instance, so the boxes filled here are the ones
        ' the handler reads.
        Dim f As frmCalendrier = Global.SaisieActe3.My.MyProject.Forms.frmCalendrier
        f.txtJour.Text = "6"
        ' With 6 COMP an VII, the label is expected to show the weekday and the Gregorian date:
        ' Sunday 22 September 1799.
        f.cboMois.SelectedIndex = 12    ' COMP
        f.txtAnnee.Text = "7"
        Declencher(f, "btnConvertir_Click", f.btnConvertir)
        Assert.Equal("dimanche 22 septembre 1799", f.lblResultat.Text)
        ' With no month selected, the handler must show the not-convertible message instead of a
        ' date.
        f.cboMois.SelectedIndex = -1
        Declencher(f, "btnConvertir_Click", f.btnConvertir)
        Assert.Equal("Cette date républicaine n'est pas convertible !", f.lblResultat.Text)
    End Sub

    <Fact>
    Public Sub DictionnaireAjouteUnMotQueLaSaisieCompletepuisLeRetire()
        ' A fresh empty folder means no dictionary file exists yet, so the starting count of six
        ' comes only from what ChargerDicos loads.
        Global.SaisieActe3.modDefinition.sDirSaisieacte = DossierTemporaire()
        Global.SaisieActe3.modDefinition.iniUtilisationDico = True
        Global.SaisieActe3.modDefinition.iniUtilisationDicoSaisieActe = True
        Global.SaisieActe3.modDefinition.iniBeepDico = False
        Dim f As frmDictionnaire = Global.SaisieActe3.My.MyProject.Forms.frmDictionnaire
        ' "P" selects the first-name dictionary: the one shown in ListBox2 and saved as
        ' SA_dicoprenom.dic.
        Global.SaisieActe3.modOutils.ChargerDicos("P")
        Assert.Equal(6, f.ListBox2.Items.Count)    ' liste de départ des prénoms

        f.txtMotChoisi2.Text = "zéphirin"
        Declencher(f, "btnAjouter_Click", f.btnAjouter2)
        Assert.Contains("zéphirin", f.ListBox2.Items.Cast(Of String)())
        ' The file is read with the system default code page, so the accented word is expected to
        ' be written in that encoding.
        Assert.Contains("zéphirin", File.ReadAllLines(Global.SaisieActe3.modDefinition.sDirSaisieacte & "\SA_dicoprenom.dic", System.Text.Encoding.Default))

        ' la saisie semi-automatique complète "zép" en "zéphirin" dans une zone de prénom
        Dim zone As New TextBox With {.Name = "txtNPrenom"}
        ' Each character goes to TraitementMotsDicos as a key press. When it returns False, the
        ' key was not handled, so the test types it into the box itself, as a TextBox would.
        For Each c As Char In "zép"
            Dim touche As New KeyPressEventArgs(c)
            If Not Global.SaisieActe3.modOutils.TraitementMotsDicos(zone, touche) Then zone.SelectedText = c
        Next
        Assert.Equal("zéphirin", zone.Text)

        ' Selecting the word in the list must copy it into txtMotChoisi2 before the remove button
        ' is clicked.
        f.ListBox2.SelectedItem = "zéphirin"
        Assert.Equal("zéphirin", f.txtMotChoisi2.Text)
        Declencher(f, "btnOter_Click", f.btnOter2)
        Assert.DoesNotContain("zéphirin", f.ListBox2.Items.Cast(Of String)())
        ' The count falling back to six lines shows that the removal reached the file on disk, not
        ' only the list.
        Assert.Equal(6, File.ReadAllLines(Global.SaisieActe3.modDefinition.sDirSaisieacte & "\SA_dicoprenom.dic").Length)
    End Sub

    ' Fiche de 50 champs : type, jour, mois, année, prénom, nom
    Private Function FicheActe(ByVal type As String, ByVal prenom As String, ByVal nom As String) As String
        ' All 50 fields start empty, so String.Join yields exactly 49 tabs between them.
        Dim champs(49) As String
        For i As Integer = 0 To 49
            champs(i) = ""
        Next
        ' Every record gets the date 05 03 1750, which is why each result line shows "05 03 1750".
        champs(0) = type : champs(1) = "05" : champs(2) = "03" : champs(3) = "1750"
        champs(4) = prenom : champs(5) = nom
        Return String.Join(vbTab, champs)
    End Function

    <Fact>
    Public Sub RechercheTrouveLesFichesParPatronymeEtPrenom()
        ' Entry 0 is the header, so NbFiche is 4 for the five strings; the record typed X is the
        ' deleted one.
        Global.SaisieActe3.modDefinition.ToutesLesFiches = New String() {FicheActe("Entete", "", ""), FicheActe("N", "Jean", "DURAND"), FicheActe("X", "Jean", "DURAND"), FicheActe("S", "Marie", "Durandet"), FicheActe("N", "Pierre", "DUPONT")}
        Global.SaisieActe3.modDefinition.NbFiche = 4
        Dim f As frmRechercheActe = Global.SaisieActe3.My.MyProject.Forms.frmRechercheActe
        f.optFichierEnCours.Checked = True
        ' Lower-case "durand" must match both DURAND and Durandet, so case is ignored and a
        ' partial surname is enough.
        f.txtRNom.Text = "durand"
        f.txtRPrenom.Text = ""
        Declencher(f, "btnRechercher_Click", f.btnRechercher)
        Assert.Equal(2, f.lstResultats.Items.Count)   ' la fiche supprimée (X) est ignorée
        Assert.Equal("Fiche 1 - N - 05 03 1750 - Jean DURAND", f.lstResultats.Items(0))
        Assert.Equal("Fiche 3 - S - 05 03 1750 - Marie Durandet", f.lstResultats.Items(1))
        ' Adding "MAR" as a first name keeps only Marie Durandet, again ignoring case.
        f.txtRPrenom.Text = "MAR"
        Declencher(f, "btnRechercher_Click", f.btnRechercher)
        Assert.Equal("1 fiche(s) trouvée(s)", f.lblNbTrouves.Text)
    End Sub

    <Fact>
    Public Sub PhotoDeLaFenetreDeSaisieEstAffichee()
        Dim dossier As String = DossierTemporaire()
        ' An 8 by 6 bitmap saved as JPEG gives a real image file whose width can be checked after
        ' loading.
        Using image As New System.Drawing.Bitmap(8, 6), flux As FileStream = File.Create(dossier & "\acte12.jpg")
            image.Save(flux, System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        ' The folder and the base name are passed without an extension; the expected window title
        ' adds .jpg.
        Global.SaisieActe3.modOutils.AfficherLaPhoto(dossier, "acte12")
        Dim f As frmPhoto = Global.SaisieActe3.My.MyProject.Forms.frmPhoto
        Assert.True(f.Visible)
        Assert.Equal(8, f.picPhoto.Image.Width)
        Assert.Equal("Photo - acte12.jpg", f.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub CalculatriceLanceCalcExeTrouveSurLePath()
        Dim dossier As String = DossierTemporaire()
        Dim temoin As String = Path.Combine(dossier, "lancee")
        ' The fake calc.exe is a shell script that creates a marker file, so the marker proves F6
        ' launched the program found on PATH. The chmod call and the colon separator rely on a
        ' Unix-like system.
        File.WriteAllText(Path.Combine(dossier, "calc.exe"), "#!/bin/sh" & vbLf & "touch '" & temoin & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(dossier, "calc.exe")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", dossier & ":" & Environment.GetEnvironmentVariable("PATH"))
        Global.SaisieActe3.modOutils.RaccourcisClavier(New KeyEventArgs(Keys.F6))
        ' The process runs asynchronously, so the test polls up to 50 times at 100 ms each, about
        ' five seconds, for the marker.
        For i As Integer = 1 To 50
            If File.Exists(temoin) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(File.Exists(temoin))
    End Sub

    <Fact>
    Public Sub AProposEtConfigDonnentVersionSystemeEtDossiers()
        Dim f As frmAboutBox = Global.SaisieActe3.My.MyProject.Forms.frmAboutBox
        ' Calling Load directly fills the version label without showing the window.
        Declencher(f, "frmAboutBox_Load", f)
        Assert.Equal("Version " & GetType(frmAboutBox).Assembly.GetName().Version.ToString, f.lblVersion.Text)
        Dim dossier As String = DossierTemporaire()
        ' The system information text is expected to report the current data folder, so the folder
        ' is set first.
        Global.SaisieActe3.modDefinition.sDirSaisieacte = dossier
        Dim texte As String = Global.SaisieActe3.modOutils.TexteInformationsSysteme()
        Assert.Contains("Version de .NET : " & Environment.Version.ToString, texte)
        Assert.Contains("Dossier des données : " & dossier, texte)
    End Sub

    <Fact>
    Public Sub OptionsNumerotationEtSaisieNMDSontGardeesDansLaConfiguration()
        Dim f As frmSaisieActe = Global.SaisieActe3.My.MyProject.Forms.frmSaisieActe
        ' Initialization runs before the folder is redirected, so the later save and load use the
        ' temporary folder.
        Global.SaisieActe3.modOutils.InitialisationLancementProgramme()
        Global.SaisieActe3.modDefinition.sDirSaisieacte = DossierTemporaire()
        Global.SaisieActe3.modDefinition.iniNumerotationAuto = False
        Global.SaisieActe3.modDefinition.iniSaisieNMD = True
        ' The check marks are set opposite to the expected result. PerformClick must then toggle
        ' both the check mark and the matching ini flag.
        f.MenuOutilsNumerotation.Checked = False
        f.MenuOutilsSaisieNMD.Checked = True
        f.MenuOutilsNumerotation.PerformClick()
        f.MenuOutilsSaisieNMD.PerformClick()
        Assert.True(Global.SaisieActe3.modDefinition.iniNumerotationAuto)
        Assert.False(Global.SaisieActe3.modDefinition.iniSaisieNMD)
        Assert.True(f.MenuOutilsNumerotation.Checked)

        ' gardées à la sortie, relues au démarrage suivant, même avec un "&" dans un dossier
        Global.SaisieActe3.modDefinition.sDirPhoto = "C:\Photos\Dupont & Fils"
        Global.SaisieActe3.modOutils.SauverFichierConfigurationXML()
        Global.SaisieActe3.modDefinition.sDirPhoto = 
        Global.SaisieActe3.modDefinition.iniNumerotationAuto = False
        Global.SaisieActe3.modDefinition.iniSaisieNMD = True
        ' The flags were flipped back before reloading, so only values read from the file can
        ' restore them. Reloading must also update the menu check mark.
        Global.SaisieActe3.modOutils.OuvrirFichierConfigurationXML()
        Assert.True(Global.SaisieActe3.modDefinition.iniNumerotationAuto)
        Assert.False(Global.SaisieActe3.modDefinition.iniSaisieNMD)
        Assert.False(f.MenuOutilsSaisieNMD.Checked)
        ' The ampersand in the folder path must come through the XML round trip unchanged.
        Assert.Equal("C:\Photos\Dupont & Fils", Global.SaisieActe3.modDefinition.sDirPhoto)
    End Sub

End Class
