Imports System.Reflection
Imports System.Windows.Forms
Imports SaisieActe3.modDefinition

' Menu Administration : tout se passe derrière la porte du mot de passe (frmPwd refuse toute
' saisie) ; les tests posent l'état que la porte aurait ouvert ou appellent les gestionnaires.
Public Class AdminTests

    ''' <summary>
    ''' The flags cover public and non-public, instance and shared members, so the same helpers
    ''' reach protected form methods, private form fields and shared module fields alike.
    ''' </summary>
    Private Const Prives As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static

    ' Appel d'un membre privé d'une fenêtre (objet) ou d'un module (type)
    Private Shared Function Appeler(ByVal cible As Object, ByVal nom As String, ParamArray args() As Object) As Object
        ' A Type argument stands for a module, whose members are shared, so Invoke receives
        ' Nothing as the instance; any other argument is searched on its runtime type. GetMethod
        ' returns Nothing for an unknown name, and then Invoke raises a NullReferenceException; it
        ' throws AmbiguousMatchException when the name is overloaded.
        Dim t As Type = If(TypeOf cible Is Type, CType(cible, Type), cible.GetType())
        Return t.GetMethod(nom, Prives).Invoke(If(TypeOf cible Is Type, Nothing, cible), args)
    End Function

    ''' <summary>
    ''' Writes a field by reflection, resolving the target the same way as Appeler: a Type means a
    ''' shared field, anything else an instance field.
    ''' </summary>
    Private Shared Sub Poser(ByVal cible As Object, ByVal nom As String, ByVal valeur As Object)
        Dim t As Type = If(TypeOf cible Is Type, CType(cible, Type), cible.GetType())
        t.GetField(nom, Prives).SetValue(If(TypeOf cible Is Type, Nothing, cible), valeur)
    End Sub

    ''' <summary>
    ''' Reads a field by reflection with the same Type-or-instance rule; the caller converts the
    ''' returned Object itself.
    ''' </summary>
    Private Shared Function Lire(ByVal cible As Object, ByVal nom As String) As Object
        Dim t As Type = If(TypeOf cible Is Type, CType(cible, Type), cible.GetType())
        Return t.GetField(nom, Prives).GetValue(If(TypeOf cible Is Type, Nothing, cible))
    End Function

    ' Clic d'un bouton par son événement Click (la fenêtre n'est pas affichée)
    Private Shared Sub Cliquer(ByVal c As Control)
        ' OnClick is the protected method that raises Click, so the handler runs exactly as for a
        ' user click while the form is never shown.
        Appeler(c, "OnClick", EventArgs.Empty)
    End Sub

    ' Ligne de n champs ; kv = numéro de champ, valeur, ...
    Private Shared Function Ligne(ByVal sep As String, ByVal n As Integer, ParamArray kv() As Object) As String
        ' Builds n empty fields, then fills them from index/value pairs. For example, Ligne("|",
        ' 3, 1, "x") gives "|x|". kv must have an even length and its indices must be below n, or
        ' the array access fails.
        Dim f(n - 1) As String
        For i As Integer = 0 To n - 1 : f(i) = "" : Next
        For i As Integer = 0 To kv.Length - 1 Step 2 : f(CInt(kv(i))) = CStr(kv(i + 1)) : Next
        Return String.Join(sep, f)
    End Function

    Private Shared Function Naissance(ByVal insee As String, ByVal commune As String, ByVal dateActe As String, ByVal nom As String, ByVal prenom As String) As String
        ' A 39-field birth record: INSEE code in 1, commune in 2, act type in 3, the act date in
        ' 6, 7 and 31, surname in 10, first name in 11, sex in 12.
        Return Ligne("|", 39, 1, insee, 2, commune, 3, "Baptême", 5, "N", 6, dateActe, 7, dateActe, 10, nom, 11, prenom, 12, "M", 31, dateActe, 35, "Dépouilleur")
    End Function

    Private Shared Function Dossier(ByVal nom As String) As String
        ' The folder is deleted with its content and recreated, so each test starts from an empty
        ' directory of its own.
        Dim d As String = Path.Combine(Path.GetTempPath(), "AdminTests_" & nom)
        If Directory.Exists(d) Then Directory.Delete(d, True)
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' Contenu des pages (les textes y figurent entre parenthèses)
    Private Shared Function TextePdf(ByVal fichier As String) As String
        ' Page content streams are decoded as ISO-8859-1 (code page 28591), which maps every byte
        ' to one character. The literal strings drawn on the page can then be searched with
        ' Contains. PdfReader pages are numbered from 1.
        Dim lecteur As New iTextSharp.text.pdf.PdfReader(fichier)
        Dim texte As String = ""
        For p As Integer = 1 To lecteur.NumberOfPages
            texte &= System.Text.Encoding.GetEncoding(28591).GetString(lecteur.GetPageContent(p))
        Next
        lecteur.Close()
        Return texte
    End Function

    ' frmZALVITRA chargée comme à l'ouverture par le menu, avec le fichier d'entrée donné
    Private Shared Function OuvrirPublication(ByVal typePub As String, ByVal fichier As String) As frmZALVITRA
        ' TypePublication is the shared value from modDefinition. It is set before the load, as
        ' the menu would set it before opening the form.
        TypePublication = typePub
        Dim f As frmZALVITRA = Global.SaisieActe3.My.MyProject.Forms.frmZALVITRA
        ' Order matters: Load is raised first, then the input file name is written into the form,
        ' then Demarrage runs. After Demarrage, lstCommune is filled from that file, as the later
        ' tests check.
        Appeler(f, "OnLoad", EventArgs.Empty)
        Poser(f, "NomFichierEntree", fichier)
        Appeler(f, "Demarrage")
        Return f
    End Function

#Region "Porte d'administration"

    <Fact>
    Public Sub LeMotDePasseRefuseToutesLesSaisies()
        ' bPwd is set back to True before every attempt, so each Assert.False proves that this
        ' particular click cleared it.
        Dim f As frmPwd = Global.SaisieActe3.My.MyProject.Forms.frmPwd
        For Each essai As String In {"", "admin", "ZALVITRA"}
            bPwd = True
            f.txtPwd.Text = essai
            Cliquer(f.btnValider)
            Assert.False(bPwd)
            Assert.Equal("", f.txtPwd.Text)
            Assert.Equal("Mot de passe refusé.", f.lblMessage.Text)
        Next
    End Sub

    <Fact>
    Public Sub CtrlAltPaveNumerique5QuitteLAdministration()
        Dim f As frmSaisieActe = Global.SaisieActe3.My.MyProject.Forms.frmSaisieActe
        ' KeyPreview lets the form receive OnKeyUp before any focused control, which the
        ' Ctrl+Alt+NumPad5 shortcut depends on.
        Assert.True(f.KeyPreview)
        ' Etat laissé par une entrée réussie : menu visible, titre d'administration
        Poser(f, "bAdministrateur", True)
        f.MenuZALVITRA.Visible = True
        f.Text = "ADMISTRATION"
        ' Sans Ctrl, rien ne change
        Appeler(f, "OnKeyUp", New KeyEventArgs(Keys.NumPad5 Or Keys.Alt))
        Assert.True(f.MenuZALVITRA.Available)
        ' With Control added, the handler hides the menu, restores the title "SaisieActe3" and
        ' clears bAdministrateur.
        Appeler(f, "OnKeyUp", New KeyEventArgs(Keys.NumPad5 Or Keys.Control Or Keys.Alt))
        Assert.False(f.MenuZALVITRA.Available)
        Assert.Equal("SaisieActe3", f.Text)
        Assert.False(CBool(Lire(f, "bAdministrateur")))
    End Sub

#End Region

#Region "Publication ZALVITRA"

    <Fact>
    Public Sub PublicationPdfDUneCommuneSepareAvantEtApresLaRevolution()
        ' Four Ahun records straddle the 1792/1793 boundary, and one Ajain record checks that only
        ' the selected commune is published.
        Dim d As String = Dossier("Pdf")
        Dim fichier As String = Path.Combine(d, "actes.csv")
        File.WriteAllLines(fichier, {
            Naissance("23001", "Ahun", "1780-03-12", "DUPONT", "Jean"),
            Naissance("23001", "Ahun", "1792-12-31", "MARTIN", "Louis"),
            Naissance("23001", "Ahun", "1793-00-00", "PETIT", "Paul"),
            Naissance("23001", "Ahun", "1793-01-15", "BERNARD", "Claude"),
            Naissance("23002", "Ajain", "1770-01-02", "LEROY", "Marc")}, System.Text.Encoding.UTF8)
        Dim f As frmZALVITRA = OuvrirPublication("PDF", fichier)

        ' Selecting a commune entry fills txtCommuneChoisie with "INSEE|name", here "23001|Ahun".
        f.lstCommune.SelectedIndex = 0
        Assert.Equal("23001|Ahun", f.txtCommuneChoisie.Text)
        f.lstTypeActe.SelectedItem = "B/N"
        Cliquer(f.btnPublierCommune)

        ' The expected layout is FichiersPDF\INSEE-commune\INSEE_Nai_AR.pdf and _NR.pdf under the
        ' input file's folder. The paths are built with backslashes, so they assume Windows
        ' separators.
        Dim ar As String = TextePdf(d & "\FichiersPDF\23001-Ahun\23001_Nai_AR.pdf")
        Dim nr As String = TextePdf(d & "\FichiersPDF\23001-Ahun\23001_Nai_NR.pdf")
        ' Jusqu'au 31/12/1792 : avant la Révolution (AR) ; à partir de 1793, même 1793-00-00 : NR
        Assert.Contains("DUPONT Jean", ar)
        Assert.Contains("MARTIN Louis", ar)
        Assert.DoesNotContain("BERNARD", ar)
        Assert.DoesNotContain("PETIT", ar)
        Assert.Contains("BERNARD Claude", nr)
        Assert.Contains("PETIT Paul", nr)
        Assert.DoesNotContain("MARTIN", nr)
        Assert.Contains("Ce document comporte 2 actes.", ar)
        ' Une seule commune publiée
        Assert.False(Directory.Exists(d & "\FichiersPDF\23002-Ajain\"))
        ' The label names the last file written, the NR one, and reports its 2 records.
        Assert.Equal("1  23001_Nai_NR.pdf   - 2 fiches", f.lblFichierTraite.Text)
        ' La même publication refaite dans la session réécrit les deux fichiers
        FichiersTests.RepondreAuxBoites(Sub() Cliquer(f.btnPublierCommune))
        Assert.Contains("DUPONT Jean", TextePdf(d & "\FichiersPDF\23001-Ahun\23001_Nai_AR.pdf"))
        Assert.Contains("BERNARD Claude", TextePdf(d & "\FichiersPDF\23001-Ahun\23001_Nai_NR.pdf"))
        f.Close()
    End Sub

    <Fact>
    Public Sub PublicationRtfDeToutesLesCommunesSansFichierVide()
        Dim d As String = Dossier("Rtf")
        Dim fichier As String = Path.Combine(d, "actes.csv")
        File.WriteAllLines(fichier, {
            Naissance("23001", "Ahun", "1780-03-12", "DUPONT", "Jean"),
            Naissance("23002", "Ajain", "1800-05-06", "FAURE", "Anne")}, System.Text.Encoding.UTF8)
        ' The form is opened in PDF mode. Checking rbRTF must switch the shared TypePublication to
        ' "RTF", so the radio button alone decides the output format.
        Dim f As frmZALVITRA = OuvrirPublication("PDF", fichier)
        f.rbRTF.Checked = True
        Assert.Equal("RTF", TypePublication)
        f.lstTypeActe.SelectedItem = "N"
        ' btnPublierTout covers every commune in the list. With "N", Ahun's 1780 record goes to AR
        ' and Ajain's 1800 record goes to NR.
        Cliquer(f.btnPublierTout)

        Dim rtf As String = File.ReadAllText(d & "\FichiersRTF\23001-Ahun\23001_Nai_AR.rtf")
        ' A UTF-8 byte order mark may precede the RTF header, so it is trimmed before the prefix
        ' check.
        Assert.StartsWith("{\rtf1", rtf.TrimStart(ChrW(&HFEFF)))
        Assert.Contains("\b DUPONT Jean\b0", rtf)
        Assert.EndsWith("}", rtf.TrimEnd())
        Assert.True(File.Exists(d & "\FichiersRTF\23002-Ajain\23002_Nai_NR.rtf"))
        ' Les périodes sans acte ne laissent pas de fichier
        Assert.False(File.Exists(d & "\FichiersRTF\23001-Ahun\23001_Nai_NR.rtf"))
        Assert.False(File.Exists(d & "\FichiersRTF\23002-Ajain\23002_Nai_AR.rtf"))
        f.Close()
    End Sub

    <Fact>
    Public Sub LesCommunesSontRegroupeesParLignesConsecutives()
        Dim d As String = Dossier("Communes")
        Dim fichier As String = Path.Combine(d, "actes.csv")
        File.WriteAllLines(fichier, {
            Naissance("23001", "Ahun", "1785-01-01", "A", "a"),
            Naissance("23001", "Ahun", "1780-01-01", "B", "b"),
            Naissance("23002", "Ajain", "1790-01-01", "C", "c"),
            Naissance("23001", "Ahun", "1801-01-01", "D", "d")}, System.Text.Encoding.UTF8)
        ' Entries group consecutive lines of the same commune and show the earliest and latest
        ' dates, whatever the line order. Ahun's 1785 and 1780 lines give 2 acts from 1780-01-01
        ' to 1785-01-01. Ahun appears again after Ajain, so it gets a third entry, and the commune
        ' total counts entries (3), not distinct codes.
        Dim f As frmZALVITRA = OuvrirPublication("PDF", fichier)

        ' Une commune qui revient après une autre reçoit une seconde entrée ; puis les deux totaux
        Assert.Equal({"23001|Ahun | 2 actes | 1780-01-01 | 1785-01-01",
                      "23002|Ajain | 1 actes | 1790-01-01 | 1790-01-01",
                      "23001|Ahun | 1 actes | 1801-01-01 | 1801-01-01",
                      "Nb. lignes = 4", "Nb. communes = 3"}, f.lstCommune.Items.Cast(Of String)().ToArray())
        ' Une ligne de total n'est pas une commune
        f.lstCommune.SelectedIndex = 3
        ' Index 3 is the "Nb. lignes" total line, so no commune is chosen: the text box is empty
        ' and NoCommuneChoisie is -1.
        Assert.Equal("", f.txtCommuneChoisie.Text)
        Assert.Equal(-1, CInt(Lire(f, "NoCommuneChoisie")))
        f.lstCommune.SelectedIndex = 2
        ' For a real entry, NoCommuneChoisie equals the list index.
        Assert.Equal(2, CInt(Lire(f, "NoCommuneChoisie")))
        f.Close()
    End Sub

#End Region

#Region "Nimègue"

    <Fact>
    Public Sub ExportNimegueDUneFicheDeNaissance()
        Dim m As Type = GetType(Global.SaisieActe3.modExportImport)
        ' A 50-field tab-separated record: type in 0, day, month and year in 1–3, surname and
        ' first name in 4–5, act number in 20, first witness first name and surname in 27–28, note
        ' in 41, INSEE code in 49.
        Dim img() As String = Ligne(vbTab, 50, 0, "B", 1, "12", 2, "3", 3, "1780", 4, "DUPONT", 5, "Jean", 28, "TEMOIN", 27, "Paul", 20, "12", 41, "Note libre", 49, "23001").Split(CChar(vbTab))
        ' The parameters the method assigns come back through this same array after Invoke, which
        ' is why args(1) and args(2) are read afterwards.
        Dim args() As Object = {img, Nothing, Nothing, 1}
        m.GetMethod("CalculerDateNimegue", Prives).Invoke(Nothing, args)
        Assert.Equal("", args(1))
        ' Day 12, month 3 and year 1780 are padded into "12/03/1780", while args(1) comes back
        ' empty.
        Assert.Equal("12/03/1780", args(2))
        ' Recensement (cas 4) : l'année seule
        args = New Object() {img, Nothing, Nothing, 4}
        m.GetMethod("CalculerDateNimegue", Prives).Invoke(Nothing, args)
        Assert.Equal("1780", args(2))

        ' The export writes into the module field ficheNMDNimegue, so a 31-slot array of empty
        ' strings is installed first and then read back.
        Dim fiche(30) As String
        For i As Integer = 0 To 30 : fiche(i) = "" : Next
        Poser(m, "ficheNMDNimegue", fiche)
        Appeler(m, "Exporter_Nimegue_Naissance", New Object() {img})
        fiche = CType(Lire(m, "ficheNMDNimegue"), String())
        Assert.Equal("Baptême", fiche(3))
        Assert.Equal("Jean", fiche(10))
        Assert.Equal("DUPONT", fiche(11))
        ' Field 28 joins the witness ("TEMOIN Paul", surname before first name), the act number
        ' from field 20 and the note from field 41 with "§".
        Assert.Equal("Autres(s) témoin(s): TEMOIN Paul§N° acte : 12.§Note libre", fiche(28))
        Assert.Equal("0", fiche(29))
        ' Le second témoin seul est exporté aussi
        img(27) = "" : img(28) = "" : img(29) = "Pierre" : img(30) = "SECOND"
        Appeler(m, "Exporter_Nimegue_Naissance", New Object() {img})
        Assert.Equal("SECOND Pierre. §N° acte : 12.§Note libre", CType(Lire(m, "ficheNMDNimegue"), String())(28))
    End Sub

    <Fact>
    Public Sub ConversionSaVersNimegueDesNaissances()
        Dim m As Type = GetType(Global.SaisieActe3.modExportImport)
        ' enteteSA supplies the INSEE code and the commune name that are copied into every output
        ' line.
        Dim entete(49) As String
        entete(1) = "23001" : entete(2) = "Ahun"
        Poser(m, "enteteSA", entete)
        Dim d As String = Dossier("SaNimegue")
        Dim sortie As String = Path.Combine(d, "naissances_Nimegue.txt")
        ' Two semicolon-separated source lines, joined by vbLf, are read from memory through a
        ' StreamReader.
        Dim sr As New StreamReader(New MemoryStream(System.Text.Encoding.UTF8.GetBytes(
            Ligne(";", 32, 0, "Bapteme", 1, "12", 2, "3", 3, "1780", 5, "DUPONT", 6, "Jean", 7, "M", 26, "12") & vbLf &
            Ligne(";", 32, 0, "Naissance", 1, "5", 2, "7", 3, "1795", 5, "ROUX", 6, "Marie", 7, "F"))))
        Dim sw As New StreamWriter(sortie, False, System.Text.Encoding.UTF8)
        ' The last two values are a lowest and a highest year passed by reference. They start at
        ' 10000 and -10000, so any real year replaces them; here they end as 1780 and 1795.
        Dim args() As Object = {1, sr, sw, 10000, -10000}
        Dim n As Integer = CInt(m.GetMethod("Exporter_Nimegue_SA_Naissance", Prives).Invoke(Nothing, args))
        sw.Close()

        Assert.Equal(2, n)
        Assert.Equal(1780, args(3))
        Assert.Equal(1795, args(4))
        Dim lignes() As String = File.ReadAllLines(sortie)
        ' The output spells "Bapteme" as "Baptême", formats the date as 12/03/1780 and carries the
        ' act number from source field 26 as "N° acte : 12".
        Assert.Equal("NIMEGUEV3;23001;Ahun;Baptême;Creuse;N;12/03/1780;;;;Jean;DUPONT;M;;;;;;;;;;;;;;;;N° acte : 12;0;", lignes(0))
        Assert.StartsWith("NIMEGUEV3;23001;Ahun;Naissance;Creuse;N;05/07/1795;", lignes(1))
    End Sub

#End Region

#Region "Doublons, migrants"

    ' Passe RechercheLigneIdentique sur chaque ligne du fichier, avec la disposition d'un type
    Private Shared Function Dedoublonner(ByVal d As String, ByVal lignes() As String, ByVal nbChamp As Integer, ByVal finBoucle As Integer, ByVal noID As Integer) As String()
        Dim m As Type = GetType(Global.SaisieActe3.modDoublons)
        Dim fichier As String = Path.Combine(d, "actes.csv")
        File.WriteAllLines(fichier, lignes, System.Text.Encoding.UTF8)
        ' The module's layout fields and both counters are set before each run, because
        ' RechercheLigneIdentique reads them and only adds to the counters.
        Poser(m, "NbChamp", nbChamp) : Poser(m, "FinBoucle", finBoucle) : Poser(m, "noID", noID)
        Poser(m, "NbDoublon", 0) : Poser(m, "NbDistinct", 0)
        ' Three in-memory outputs: res(0) receives duplicate IDs, res(1) duplicate lines prefixed
        ' with their line number, and res(2) distinct lines.
        Dim sorties(2) As MemoryStream
        For i As Integer = 0 To 2 : sorties(i) = New MemoryStream() : Next
        Dim sw() As StreamWriter = {New StreamWriter(sorties(0)), New StreamWriter(sorties(1)), New StreamWriter(sorties(2))}
        For i As Integer = 0 To lignes.Length - 1
            ' Each line is compared against the whole file, with its 1-based line number.
            Appeler(m, "RechercheLigneIdentique", fichier, lignes(i), i + 1, sw(0), sw(1), sw(2), lignes(i))
        Next
        Dim res(2) As String
        For i As Integer = 0 To 2
            ' StreamWriter buffers its output, so Flush is required before reading the
            ' MemoryStream. Carriage returns are removed so that the assertions compare vbLf only.
            sw(i).Flush()
            res(i) = System.Text.Encoding.UTF8.GetString(sorties(i).ToArray()).Replace(vbCr, "")
        Next
        Return res
    End Function

    <Fact>
    Public Sub LesDoublonsDeNaissancesComparentLesChamps1a28()
        Dim d As String = Dossier("Doublons")
        Dim a As String = Ligne("|", 39, 0, "1", 1, "23001", 2, "Ahun", 10, "DUPONT", 11, "Jean", 32, "101")
        ' Mêmes champs 1 à 28 : le champ 0, l'ID (32) et le dépouilleur (35) ne comptent pas
        Dim b As String = Ligne("|", 39, 0, "2", 1, "23001", 2, "Ahun", 10, "DUPONT", 11, "Jean", 32, "102", 35, "X")
        Dim c As String = Ligne("|", 39, 0, "3", 1, "23001", 2, "Ahun", 10, "DUPONT", 11, "Pierre", 32, "103")
        ' The lines are given in the order a, c, b. a and b agree on fields 1 to 28, while c
        ' differs in field 11. a therefore goes to the duplicates, and c and b stay distinct.
        Dim res() As String = Dedoublonner(d, {a, c, b}, 39, 28, 32)

        ' La première copie va aux doublons (avec son ID), la dernière reste distincte sans ID
        Assert.Equal("101" & vbLf, res(0))
        Assert.Equal("1  " & a & vbLf, res(1))
        Dim distincts() As String = res(2).TrimEnd(CChar(vbLf)).Split(CChar(vbLf))
        Assert.Equal(2, distincts.Length)
        ' Distinct lines are written in file order, c and then b, with the ID in field 32 emptied.
        Assert.Equal("", distincts(0).Split("|"c)(32))
        Assert.StartsWith("2|", distincts(1))
        Assert.Equal(1, CInt(Lire(GetType(Global.SaisieActe3.modDoublons), "NbDoublon")))
        Assert.Equal(2, CInt(Lire(GetType(Global.SaisieActe3.modDoublons), "NbDistinct")))

        ' Deux lignes strictement identiques ne sont pas des doublons l'une de l'autre
        res = Dedoublonner(d, {a, a}, 39, 28, 32)
        Assert.Equal("", res(0))
        Assert.Equal(2, CInt(Lire(GetType(Global.SaisieActe3.modDoublons), "NbDistinct")))

        ' Une dernière ligne tronquée, signalée, reste distincte telle quelle sans arrêter le traitement
        FichiersTests.RepondreAuxBoites(Sub() res = Dedoublonner(d, {a, "fin"}, 39, 28, 32))
        Assert.EndsWith("fin" & vbLf, res(2))
    End Sub

    <Fact>
    Public Sub MigrantsEcritLesFichesDuContexteAttendu()
        Dim f As frmSaisieActe = Global.SaisieActe3.My.MyProject.Forms.frmSaisieActe
        Dim d As String = Dossier("Migrants")
        ' sDirSaisieacte is the shared folder where the handler reads migrants_input.txt and
        ' writes migrants_output.txt.
        sDirSaisieacte = d
        ' Each record takes four lines: a "Définition" line, the name line, the text and the
        ' "Contexte" line. The third record has only two lines.
        File.WriteAllLines(d & "\migrants_input.txt", {
            "Définition 1", "Jean MARTIN, né à Ahun", "texte un", "Contexte : Louise BERTRANDOU registre",
            "Définition 2", "Pierre DURAND, né à Guéret", "texte deux", "Contexte : autre registre",
            "Définition 3", "Anne ROUX"}, System.Text.Encoding.Default)
        Appeler(f, "MigrantsToolStripMenuItem_Click", f, EventArgs.Empty)
        Dim sortie() As String = File.ReadAllLines(d & "\migrants_output.txt", System.Text.Encoding.Default)
        ' Le dernier enregistrement incomplet est laissé de côté
        Assert.Equal(1, sortie.Length)
        Dim champs() As String = sortie(0).Split(";"c)
        ' The first field may start with a byte order mark, which is trimmed before comparing.
        Assert.Equal("NIMEGUEV3", champs(0).TrimStart(ChrW(&HFEFF)))
        Assert.Equal("MIG", champs(10))
        Assert.Equal("MARTIN", champs(12))
        Assert.Equal("Jean", champs(13))
        ' The second-to-last field joins the name, text and context lines with "§", and the last
        ' field is "0".
        Assert.Equal("Jean MARTIN, né à Ahun§texte un§Contexte : Louise BERTRANDOU registre", champs(champs.Length - 2))
        Assert.Equal("0", champs(champs.Length - 1))

        ' Fichier vide : fichier de sortie vide
        File.WriteAllText(d & "\migrants_input.txt", "")
        ' An empty input file must produce an output file with no lines.
        Appeler(f, "MigrantsToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal(0, File.ReadAllLines(d & "\migrants_output.txt").Length)
    End Sub

#End Region

End Class
