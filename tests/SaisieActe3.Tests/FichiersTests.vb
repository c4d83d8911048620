Imports System.Windows.Forms

' Tests du menu Fichier : fichiers de dépouillement (.sz3 et ancien .sa3), entête, fichiers récents,
' réglages SA_SaisieActe.xml, liste Insee
Public Class FichiersTests
    Implements IDisposable

    Private ReadOnly sDossier As String

    Public Sub New()
        ' The GUID in "N" format is 32 hex digits without hyphens, so the folder name is unique
        ' across tests and runs and still a plain name. xUnit builds a new instance of the class
        ' for each test, so each test gets its own folder, and Dispose removes it afterwards.
        sDossier = Path.Combine(Path.GetTempPath(), "fichiers_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDossier)
    End Sub

    ''' <summary>
    ''' xUnit calls this after each test, whether the test passed or failed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Les fichiers écrits sont en lecture seule
        For Each f As String In Directory.GetFiles(sDossier)
            ' EnregistrerFichier leaves saved files read-only (see
            ' EnregistrerFichierRemplaceUnFichierSz3EnLectureSeule), and a recursive delete can
            ' fail on such files. Only the files directly in the folder are reset before the
            ' delete.
            File.SetAttributes(f, FileAttributes.Normal)
        Next
        Directory.Delete(sDossier, True)
    End Sub

    ' Une fiche de 50 champs, les champs donnés en (numéro, valeur)
    Private Shared Function Fiche50(ByVal ParamArray champs() As Object) As String
        ' Builds one record line of 50 fields joined by tabs, so 49 tabs in all. Example:
        ' Fiche50(0, "B", 4, "Pierre") gives "B", three empty fields, "Pierre", then 45 empty
        ' fields. If a field number is repeated, the last value wins. An odd argument count, or a
        ' number outside 0 to 49, throws.
        Dim t(49) As String
        For i As Integer = 0 To 49
            ' Every field starts empty, so the fields that are not named still keep their place
            ' between the tabs.
            t(i) = ""
        Next
        For i As Integer = 0 To champs.Length - 1 Step 2
            ' The arguments arrive as Object through the ParamArray, hence the conversions. The
            ' step of 2 pairs each field number with the value that follows it.
            t(CInt(champs(i))) = CStr(champs(i + 1))
        Next
        Return String.Join(vbTab, t)
    End Function

    ''' <summary>
    ''' Header record used by the tests. Field 0 is "X", field 1 is repeated in field 49, and field
    ''' 37 holds two lines joined by "$". The forms turn that "$" back into a line break.
    ''' </summary>
    Private Shared Function EnteteLimoges() As String
        Return Fiche50(0, "X", 1, "87085", 2, "Limoges", 3, "5 E 12", 4, "Jean Dupont", 14, "p", 37, "ligne 1$ligne 2", 41, "note", 49, "87085")
    End Function

    ''' <summary>
    ''' Birth record with "B" in field 0. Only the day and the first name change between calls, so
    ''' the records can be told apart by field 4.
    ''' </summary>
    Private Shared Function Naissance(ByVal jour As String, ByVal prenom As String) As String
        Return Fiche50(0, "B", 1, jour, 2, "03", 3, "1750", 4, prenom, 5, "MARTIN", 21, "M")
    End Function

    ' ---------------------------------------------------------------------------------------------
    ' .sz3 : écriture puis lecture, champs 45 (numéro de fiche) et 49 (champ 1 de l'entête)
    ' ---------------------------------------------------------------------------------------------
    <Fact>
    Public Sub EnregistrerPuisChargerUnFichierSz3GardeLEnteteEtLesFiches()
        Dim nom As String = Path.Combine(sDossier, "registre.sz3")
        Dim fiches() As String = {EnteteLimoges(), Naissance("01", "Pierre"), Naissance("02", "Anne")}
        ' The last argument is the number of records after the header, which is also the index of
        ' the last line: 2 for three lines.
        modOutils.EnregistrerFichier(nom, fiches, 2)

        ' Marque du format compressé devant les données GZip
        Dim octets() As Byte = File.ReadAllBytes(nom)
        Assert.Equal(90, CInt(octets(0)))
        Assert.Equal(13, CInt(octets(1)))

        ' ChargerFichier fills these three outputs by reference. Starting nb at -1 makes a missed
        ' assignment visible.
        Dim lues() As String = Nothing
        Dim nb As Integer = -1
        Dim entete() As String = Nothing
        ' The return value equals the record count stored in nb, header excluded.
        Assert.Equal(2, modOutils.ChargerFichier(nom, lues, nb, entete))
        Assert.Equal(2, nb)
        Assert.Equal("Limoges", entete(2))
        Assert.Equal("5 E 12", entete(3))
        Assert.Equal("p", entete(14))
        Assert.Equal("ligne 1$ligne 2", entete(37))
        ' On loading, field 5 of the header is rewritten with the bare file name, without the
        ' folder of the path that was passed in.
        Assert.Equal("registre.sz3", entete(5))
        ' This test fixes only the "V " prefix of field 13.
        Assert.StartsWith("V ", entete(13))
        ' Index 0 is the header. Every line, header included, comes back with exactly 50 fields,
        ' with its own position in field 45 and the header's field 1 in field 49.
        For i As Integer = 0 To 2
            Dim champs() As String = lues(i).Split(CChar(vbTab))
            Assert.Equal(50, champs.Length)
            Assert.Equal(i.ToString, champs(45))
            Assert.Equal("87085", champs(49))
        Next
        Assert.Equal("Anne", lues(2).Split(CChar(vbTab))(4))
    End Sub

    ' Le champ 49 de chaque fiche reprend le champ 1 de l'entête, pas le champ 49 qu'elle portait
    <Fact>
    Public Sub LeChamp49ReprendLeNumeroInseeDeLEnteteEtLeChamp45LaPosition()
        Dim nom As String = Path.Combine(sDossier, "insee.sz3")
        ' The header carries "ancien" in field 49, and the birth carries 7 in field 45 and "autre"
        ' in field 49. So the values checked below can only come from the rewrite done on saving
        ' or loading.
        Dim fiches() As String = {Fiche50(0, "X", 1, "19031", 49, "ancien"), Fiche50(0, "B", 45, "7", 49, "autre")}
        modOutils.EnregistrerFichier(nom, fiches, 1)
        Dim lues() As String = Nothing
        Dim nb As Integer
        Dim entete() As String = Nothing
        modOutils.ChargerFichier(nom, lues, nb, entete)
        ' The header's own field 49 is also replaced by its field 1.
        Assert.Equal("19031", entete(49))
        Assert.Equal("19031", lues(1).Split(CChar(vbTab))(49))
        ' Field 45 now holds the line's position, 1, not the 7 it was saved with.
        Assert.Equal("1", lues(1).Split(CChar(vbTab))(45))
    End Sub

    ' Un fichier enregistré est mis en lecture seule ; l'enregistrement suivant le remplace quand même
    <Fact>
    Public Sub EnregistrerFichierRemplaceUnFichierSz3EnLectureSeule()
        Dim nom As String = Path.Combine(sDossier, "deux fois.sz3")
        modOutils.EnregistrerFichier(nom, New String() {EnteteLimoges(), Naissance("01", "Pierre")}, 1)
        ' The read-only attribute is tested as a flag because other attributes may be set
        ' alongside it.
        Assert.True((File.GetAttributes(nom) And FileAttributes.ReadOnly) = FileAttributes.ReadOnly)
        ' Second save over the read-only file, with one more record. The count and the name read
        ' below show that the new content replaced the old.
        modOutils.EnregistrerFichier(nom, New String() {EnteteLimoges(), Naissance("01", "Pierre"), Naissance("05", "Marie")}, 2)
        Dim lues() As String = Nothing
        Dim nb As Integer
        Dim entete() As String = Nothing
        modOutils.ChargerFichier(nom, lues, nb, entete)
        Assert.Equal(2, nb)
        Assert.Equal("Marie", lues(2).Split(CChar(vbTab))(4))
    End Sub

    ' ---------------------------------------------------------------------------------------------
    ' Ancien format .sa3 : somme de contrôle (champ 43), lecture puis conversion en .sz3
    ' ---------------------------------------------------------------------------------------------
    <Fact>
    Public Sub UnAncienFichierSa3EstLuPuisConvertiEnSz3()
        Dim sa3 As String = Path.Combine(sDossier, "ancien.sa3")
        ' Writes the older .sa3 layout, which stores a control sum in field 43 of each line.
        modCompression.EnregistrerAncienFichierSA(sa3, New String() {EnteteLimoges(), Naissance("01", "Pierre"), Naissance("02", "Jean")}, 2)

        Dim lues() As String = Nothing
        Dim nb As Integer = 0
        ' LireAncienFichierSA returns 0 here for a good read. Unlike ChargerFichier, its nb counts
        ' the header too.
        Assert.Equal(0, modCompression.LireAncienFichierSA(sa3, lues, nb))
        ' nb compte les fiches lues (entête comprise)
        Assert.Equal(3, nb)
        ' EndsWith is used because field 5 may carry the folder as well as the name.
        Assert.EndsWith("ancien.sa3", lues(0).Split(CChar(vbTab))(5))

        ' Conversion comme dans ChoixFichierDepouillement : même nom, extension .sz3
        Dim sz3 As String = sa3.Replace(".sa3", ".sz3")
        ' nb counts lines including the header, whereas EnregistrerFichier wants the index of the
        ' last line, hence nb - 1.
        modOutils.EnregistrerFichier(sz3, lues, nb - 1)
        Dim relues() As String = Nothing
        Dim nb2 As Integer
        Dim entete() As String = Nothing
        ' Reading the converted file follows the .sz3 counting rule: 2 records after the header.
        ' Field 5 now names the new file.
        Assert.Equal(2, modOutils.ChargerFichier(sz3, relues, nb2, entete))
        Assert.Equal(2, nb2)
        Assert.Equal("Limoges", entete(2))
        Assert.Equal("ancien.sz3", entete(5))
        Assert.Equal("Jean", relues(2).Split(CChar(vbTab))(4))
        ' The conversion writes a new file and leaves the .sa3 in place.
        Assert.True(File.Exists(sa3))
    End Sub

    ' La somme du champ 43 additionne les codes des caractères de tous les champs sauf le 43 et,
    ' pour l'entête, le 5 (nom du fichier) : un fichier renommé se relit sans erreur
    <Fact>
    Public Sub LaSommeDeControleSa3IgnoreLeNomDuFichier()
        Dim sa3 As String = Path.Combine(sDossier, "somme.sa3")
        modCompression.EnregistrerAncienFichierSA(sa3, New String() {EnteteLimoges(), Naissance("01", "Pierre")}, 1)
        ' The raw text of the file is read so that the sum can be recomputed independently of
        ' LireAncienFichierSA.
        Dim lignes() As String = File.ReadAllLines(sa3, System.Text.Encoding.Default)
        For n As Integer = 0 To 1
            Dim champs() As String = lignes(n).Split(CChar(vbTab))
            Dim somme As Long = 0
            For j As Integer = 0 To 49
                If j = 43 OrElse (j = 5 And n = 0) Then Continue For
                For Each c As Char In champs(j)
                    somme += Asc(c)
                Next
            Next
            ' The stored sum is the decimal text of that total.
            Assert.Equal(somme.ToString, champs(43))
            ' champ 45 : position ; champ 49 : repris du champ 49 de l'entête
            Assert.Equal(n.ToString, champs(45))
            Assert.Equal("87085", champs(49))
        Next

        Dim renomme As String = Path.Combine(sDossier, "autre nom.sa3")
        ' The copy under another name leaves every line unchanged, so the header sum still
        ' matches. Field 5, read back below, nevertheless names the new file.
        File.Copy(sa3, renomme)
        Dim lues() As String = Nothing
        Dim nb As Integer = 0
        ' If the name had entered the sum, this read of the renamed copy would not return 0.
        Assert.Equal(0, modCompression.LireAncienFichierSA(renomme, lues, nb))
        Assert.EndsWith("autre nom.sa3", lues(0).Split(CChar(vbTab))(5))
        Assert.Equal("Pierre", lues(1).Split(CChar(vbTab))(4))
    End Sub

    ' ---------------------------------------------------------------------------------------------
    ' Menus Fichier de la fenêtre principale
    ' ---------------------------------------------------------------------------------------------
    Private Function Demarrer() As frmSaisieActe
        ' The default instance of the main form comes through My.Forms. It is created on first
        ' access and shared by every test that asks for it.
        Dim f As frmSaisieActe = Global.SaisieActe3.My.MyProject.Forms.frmSaisieActe
        ' Initialization runs first, and the shared module fields are set only after it. Each test
        ' then starts with no file open and the settings file in its own folder, whatever an
        ' earlier test left behind.
        modOutils.InitialisationLancementProgramme()
        ' Réglages (SA_SaisieActe.xml) dans le dossier du test
        modDefinition.sDirSaisieacte = sDossier
        modDefinition.BoolFichierOuvert = False
        modDefinition.NomFichierUtilise = ""
        ' One empty slot plus NbFiche at -1 is the no-file state that the tests check again after
        ' Fermer and Annuler.
        ReDim modDefinition.ToutesLesFiches(0)
        modDefinition.NbFiche = -1
        modDefinition.TypeFicheEnCours = 0
        modDefinition.AnneeOld = -1
        Return f
    End Function

    ''' <summary>
    ''' Writes the header and one birth under the given name in the test folder, with a record count
    ''' of 1, and returns the full path.
    ''' </summary>
    Private Function EcrireRegistre(ByVal nom As String) As String
        Dim chemin As String = Path.Combine(sDossier, nom)
        modOutils.EnregistrerFichier(chemin, New String() {EnteteLimoges(), Naissance("01", "Pierre")}, 1)
        Return chemin
    End Function

    <Fact>
    Public Sub NouveauEcritLEnteteDuFichierPuisProposeLeChoixDuTypeDActe()
        Dim f As frmSaisieActe = Demarrer()
        ' Nouveau opens frmEntete, which the test reads back through its default instance.
        f.MenuFichierNouveau.PerformClick()
        Dim ent As frmEntete = Global.SaisieActe3.My.MyProject.Forms.frmEntete
        Assert.True(ent.Visible)
        Assert.True(ent.txtCommune.Visible)
        ' 75 Paris : ses communes, puis la commune choisie donne le N° Insee et le nom
        ent.cmbDepartement.SelectedIndex = 4
        ' Choosing a department fills cmbCommune and disables the Insee box. The commune choice
        ' then fills that box and the commune name.
        Assert.True(ent.cmbCommune.Visible)
        Assert.False(ent.txtEInsee.Enabled)
        ent.cmbCommune.SelectedIndex = 0
        Assert.Equal("75056", ent.txtEInsee.Text)
        Assert.Equal("Paris", ent.txtCommune.Text)
        ' Document type index 2 is saved as "e" in field 14, as asserted below.
        ent.cmbTypeDocument.SelectedIndex = 2
        ent.txtECoteDocument.Text = "5 Mi 12"
        ent.txtEAuteurSaisie.Text = "Marie Curie"
        ent.txtEMailSaisie.Text = "marie@exemple.fr"
        ' One line break is given as vbNewLine and one as a bare vbLf. Both are saved as "$", in
        ' fields 37 and 41.
        ent.txtEPenseBete.Text = "ligne 1" & vbNewLine & "ligne 2"
        ent.txtENoteGenerale.Text = "note 1" & vbLf & "note 2"
        ' btnNomFichier ouvre une boîte de dialogue : on pose ce qu'elle donne
        modDefinition.NomFichierUtilise = Path.Combine(sDossier, "paris.sz3")
        ent.btnNomFichier.Text = "paris.sz3"
        ' Validation writes the file at once: the load below finds a header and no records.
        ent.btnValider.PerformClick()

        Assert.False(ent.Visible)
        ' Once the header is validated, the choice of record type becomes available.
        Assert.True(f.grpbChoixBMS.Enabled)
        Dim lues() As String = Nothing
        Dim nb As Integer
        Dim entete() As String = Nothing
        modOutils.ChargerFichier(modDefinition.NomFichierUtilise, lues, nb, entete)
        Assert.Equal(0, nb)
        Assert.Equal("X", entete(0))
        Assert.Equal("75056", entete(1))
        Assert.Equal("Paris", entete(2))
        Assert.Equal("5 Mi 12", entete(3))
        Assert.Equal("Marie Curie", entete(4))
        ' Field 5 holds the bare name, without the test folder.
        Assert.Equal("paris.sz3", entete(5))
        Assert.Equal("marie@exemple.fr", entete(11))
        Assert.Equal("e", entete(14))
        Assert.Equal("ligne 1$ligne 2", entete(37))
        Assert.Equal("note 1$note 2", entete(41))
    End Sub

    ' Annuler l'entête d'une création : pas de fichier, retour à l'état sans fichier
    <Fact>
    Public Sub AnnulerLEnteteDUneCreationNeLaissePasDeFichier()
        Dim f As frmSaisieActe = Demarrer()
        f.MenuFichierNouveau.PerformClick()
        Dim ent As frmEntete = Global.SaisieActe3.My.MyProject.Forms.frmEntete
        ' A path is set as if a file name had been chosen, to show that cancelling creates nothing
        ' under it.
        modDefinition.NomFichierUtilise = Path.Combine(sDossier, "abandon.sz3")
        ent.btnAnnuler.PerformClick()
        Assert.False(ent.Visible)
        ' Cancelling clears the path and sets NbFiche back to -1, the state Demarrer prepared.
        Assert.Equal("", modDefinition.NomFichierUtilise)
        Assert.Equal(-1, modDefinition.NbFiche)
        Assert.True(f.MenuFichierNouveau.Enabled)
        Assert.False(File.Exists(Path.Combine(sDossier, "abandon.sz3")))
    End Sub

    ' Fichier récent 3, Identifiant (entête modifiée puis enregistrée), Fermer (liste des récents),
    ' Quitter (réglages SA_SaisieActe.xml) relus au démarrage suivant
    <Fact>
    Public Sub RecentIdentifiantFermerQuitterGardentEnteteEtReglages()
        Dim f As frmSaisieActe = Demarrer()
        Dim chemin As String = EcrireRegistre("recent.sz3")
        ' The recent-file item opens the path its caption shows, so setting the caption is enough
        ' to drive it.
        f.MenuFichierRecent3.Text = chemin
        f.MenuFichierRecent3.PerformClick()
        Assert.True(modDefinition.BoolFichierOuvert)
        Assert.Equal(1, modDefinition.NbFiche)
        Dim ent As frmEntete = Global.SaisieActe3.My.MyProject.Forms.frmEntete
        Assert.Equal("Limoges", ent.txtCommune.Text)
        ' The "$" of field 37 comes back as a line break in the header form.
        Assert.Equal("ligne 1" & vbNewLine & "ligne 2", ent.txtEPenseBete.Text)

        f.MenuFichierIdentifiant.PerformClick()
        Assert.True(ent.Visible)
        ' The Identifiant item stays disabled while the header form is open and is enabled again
        ' after validation.
        Assert.False(f.MenuFichierIdentifiant.Enabled)
        ent.txtECoteDocument.Text = "5 E 99"
        ent.btnValider.PerformClick()
        Assert.True(f.MenuFichierIdentifiant.Enabled)

        f.MenuFichierFermer.PerformClick()
        ' Closing puts the file first in the recent list, both in iniFic1234 and in the first menu
        ' item.
        Assert.Equal(chemin, modDefinition.iniFic1234(0))
        Assert.Equal(chemin, f.MenuFichierRecent1.Text)
        Assert.Equal(-1, modDefinition.NbFiche)
        Dim lues() As String = Nothing
        Dim nb As Integer
        Dim entete() As String = Nothing
        ' The changed cote was written to disk on validation, and the record count is unchanged.
        modOutils.ChargerFichier(chemin, lues, nb, entete)
        Assert.Equal("5 E 99", entete(3))
        Assert.Equal("Limoges", entete(2))
        Assert.Equal(1, nb)

        ' Quitter writes SA_SaisieActe.xml into sDirSaisieacte, the test folder set by Demarrer.
        f.MenuFichierQuitter.PerformClick()
        Dim xml As String = Path.Combine(sDossier, "SA_SaisieActe.xml")
        Assert.Contains("<FichierRecent1>" & chemin & "</FichierRecent1>", File.ReadAllText(xml))
        ' The entry is cleared in memory, so finding it again can only come from reading the XML
        ' file.
        modDefinition.iniFic1234(0) = ""
        modOutils.OuvrirFichierConfigurationXML()
        Assert.Equal(chemin, modDefinition.iniFic1234(0))
        ' Reading the settings also updates the menu captions of the main form.
        Assert.Equal(chemin, Global.SaisieActe3.My.MyProject.Forms.frmSaisieActe.MenuFichierRecent1.Text)
    End Sub

    ' Valide par leur bouton par défaut les boîtes modales (messages, choix de fichier) que montre
    ' l'action : le minuteur tourne dans leur boucle modale. Un choix de fichier reçoit le chemin
    ' donné, en place du nom de même extension qu'il propose.
    Friend Shared Sub RepondreAuxBoites(ByVal action As Action, Optional ByVal fichier As String = Nothing)
        ' A Windows Forms timer ticks through the UI thread's message loop. A modal box runs its
        ' own loop, so the ticks still arrive while action is blocked waiting on that box.
        Dim minuteur As New Timer With {.Interval = 200}
        AddHandler minuteur.Tick, Sub()
                                      ' Each tick answers only the first open form that is modal
                                      ' and has an AcceptButton. Exit For ends the tick there, and
                                      ' any further box waits for the next tick, 200 ms later.
                                      For Each boite As Form In Application.OpenForms
                                          If Not boite.Modal OrElse boite.AcceptButton Is Nothing Then Continue For
                                          For Each c As Control In boite.Controls
                                              ' A ComboBox whose text has the same extension as
                                              ' fichier gets the full path instead. When fichier
                                              ' is Nothing, no text changes. A fichier without an
                                              ' extension also matches texts that have none.
                                              If fichier IsNot Nothing AndAlso TypeOf c Is ComboBox AndAlso Path.GetExtension(c.Text) = Path.GetExtension(fichier) Then c.Text = fichier
                                          Next
                                          boite.AcceptButton.PerformClick()
                                          Exit For
                                      Next
                                  End Sub
        minuteur.Start()
        Try
            action()
        Finally
            ' Disposing stops the timer even when action throws, so no tick can click a box
            ' belonging to a later test.
            minuteur.Dispose()
        End Try
    End Sub

    Private Shared Sub Deposer(ByVal f As frmSaisieActe, ByVal chemin As String)
        ' The data holds a single path, as a FileDrop string array.
        Dim donnees As New DataObject(DataFormats.FileDrop, New String() {chemin})
        Dim depot As New DragEventArgs(donnees, 0, 10, 10, DragDropEffects.Copy, DragDropEffects.Copy)
        ' OnDragDrop is protected, so it is called through reflection. It raises the form's
        ' DragDrop event as a real drop would, with no key held and Copy as both the allowed and
        ' the chosen effect.
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {depot})
    End Sub

    ' Un fichier déposé sur la fenêtre s'ouvre comme par Ouvrir, sur sa dernière fiche, que PgDn
    ' quitte aussitôt ; un second dépôt, fichier ouvert, est refusé et laisse les deux fichiers
    <Fact>
    Public Sub GlisserDeposerOuvreLeFichier()
        Dim f As frmSaisieActe = Demarrer()
        Dim chemin As String = Path.Combine(sDossier, "depose.sz3")
        modOutils.EnregistrerFichier(chemin, New String() {EnteteLimoges(), Fiche50(0, "B", 1, "01", 2, "03", 3, "1750", 4, "Pierre", 5, "MARTIN", 31, "M"),
                                                           Fiche50(0, "B", 1, "02", 2, "03", 3, "1750", 4, "Paul", 5, "MARTIN", 31, "M")}, 2)
        modDefinition.bFicheValidee = False
        Deposer(f, chemin)
        Assert.True(modDefinition.BoolFichierOuvert)
        ' The dropped file has two records, and the display opens on the last one, record 2.
        Assert.Equal(2, modDefinition.NbFiche)
        Assert.Equal("Limoges", Global.SaisieActe3.My.MyProject.Forms.frmEntete.txtCommune.Text)
        Assert.True(f.MenuFichierFermer.Enabled)
        Dim fenetre As frmNaissance = Global.SaisieActe3.My.MyProject.Forms.frmNaissance
        Assert.Equal("Paul", fenetre.txtNPrenomLui.Text)
        ' PageDown is sent through the protected OnKeyDown, which raises the form's KeyDown event.
        ' It moves the display to record 1.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fenetre, New Object() {New KeyEventArgs(Keys.PageDown)})
        Assert.Equal(1, modDefinition.NoFicheEnCours)
        Assert.Equal("Pierre", fenetre.txtNPrenomLui.Text)

        Dim autre As String = EcrireRegistre("autre.sz3")
        Dim avant() As Byte = File.ReadAllBytes(autre)
        ' With a file already open, the second drop is refused with a modal box. RepondreAuxBoites
        ' validates that box; without it the box would block the test.
        RepondreAuxBoites(Sub() Deposer(f, autre))
        Assert.Equal(chemin, modDefinition.NomFichierUtilise)
        f.MenuFichierFermer.PerformClick()
        ' The refused file is unchanged byte for byte, and only the first file enters the recent
        ' list on closing.
        Assert.Equal(avant, File.ReadAllBytes(autre))
        Assert.Equal(chemin, f.MenuFichierRecent1.Text)
    End Sub

    ' Outils > Insee : départements de PosteInsee.bin et communes du département choisi
    <Fact>
    Public Sub ListeInseeMontreLesCommunesDuDepartementChoisi()
        Dim f As frmSaisieActe = Demarrer()
        f.MenuOutilsInsee.PerformClick()
        Dim insee As frmInsee = Global.SaisieActe3.My.MyProject.Forms.frmInsee
        Assert.True(insee.Visible)
        ' The counts come from the PosteInsee.bin found at run time: four departments, and the
        ' first department, which is selected, has five communes.
        Assert.Equal(4, insee.lstDepartement.Items.Count)
        Assert.Equal(5, insee.lstCommune.Items.Count)
        Assert.Contains("01053", CStr(insee.lstCommune.Items(2)))
        insee.lstDepartement.SelectedIndex = 2
        Assert.Equal(3, insee.lstCommune.Items.Count)
        ' Each commune line shows the postal code, the Insee number and the name, separated by two
        ' spaces.
        Assert.Equal("20000  2A004  Ajaccio", CStr(insee.lstCommune.Items(0)))
    End Sub

End Class
