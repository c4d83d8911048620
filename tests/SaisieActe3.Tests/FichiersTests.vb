Imports System.IO.Compression

' Tests du menu Fichier : fichiers de dépouillement (.sz3 et ancien .sa3), entête, fichiers récents,
' réglages SA_SaisieActe.xml, liste Insee
Public Class FichiersTests
    Implements IDisposable

    Private ReadOnly sDossier As String

    Public Sub New()
        sDossier = Path.Combine(Path.GetTempPath(), "fichiers_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDossier)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Les fichiers écrits sont en lecture seule
        For Each f As String In Directory.GetFiles(sDossier)
            File.SetAttributes(f, FileAttributes.Normal)
        Next
        Directory.Delete(sDossier, True)
    End Sub

    ' Une fiche de 50 champs, les champs donnés en (numéro, valeur)
    Private Shared Function Fiche50(ByVal ParamArray champs() As Object) As String
        Dim t(49) As String
        For i As Integer = 0 To 49
            t(i) = ""
        Next
        For i As Integer = 0 To champs.Length - 1 Step 2
            t(CInt(champs(i))) = CStr(champs(i + 1))
        Next
        Return String.Join(vbTab, t)
    End Function

    Private Shared Function EnteteLimoges() As String
        Return Fiche50(0, "X", 1, "87085", 2, "Limoges", 3, "5 E 12", 4, "Jean Dupont", 14, "p", 37, "ligne 1$ligne 2", 41, "note", 49, "87085")
    End Function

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
        modOutils.EnregistrerFichier(nom, fiches, 2)

        ' Marque du format compressé devant les données GZip
        Dim octets() As Byte = File.ReadAllBytes(nom)
        Assert.Equal(90, CInt(octets(0)))
        Assert.Equal(13, CInt(octets(1)))

        Dim lues() As String = Nothing
        Dim nb As Integer = -1
        Dim entete() As String = Nothing
        Assert.Equal(2, modOutils.ChargerFichier(nom, lues, nb, entete))
        Assert.Equal(2, nb)
        Assert.Equal("Limoges", entete(2))
        Assert.Equal("5 E 12", entete(3))
        Assert.Equal("p", entete(14))
        Assert.Equal("ligne 1$ligne 2", entete(37))
        Assert.Equal("registre.sz3", entete(5))
        Assert.StartsWith("V ", entete(13))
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
        Dim fiches() As String = {Fiche50(0, "X", 1, "19031", 49, "ancien"), Fiche50(0, "B", 45, "7", 49, "autre")}
        modOutils.EnregistrerFichier(nom, fiches, 1)
        Dim lues() As String = Nothing
        Dim nb As Integer
        Dim entete() As String = Nothing
        modOutils.ChargerFichier(nom, lues, nb, entete)
        Assert.Equal("19031", entete(49))
        Assert.Equal("19031", lues(1).Split(CChar(vbTab))(49))
        Assert.Equal("1", lues(1).Split(CChar(vbTab))(45))
    End Sub

    ' Un fichier enregistré est mis en lecture seule ; l'enregistrement suivant le remplace quand même
    <Fact>
    Public Sub EnregistrerFichierRemplaceUnFichierSz3EnLectureSeule()
        Dim nom As String = Path.Combine(sDossier, "deux fois.sz3")
        modOutils.EnregistrerFichier(nom, New String() {EnteteLimoges(), Naissance("01", "Pierre")}, 1)
        Assert.True((File.GetAttributes(nom) And FileAttributes.ReadOnly) = FileAttributes.ReadOnly)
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
        modCompression.EnregistrerAncienFichierSA(sa3, New String() {EnteteLimoges(), Naissance("01", "Pierre"), Naissance("02", "Jean")}, 2)

        Dim lues() As String = Nothing
        Dim nb As Integer = 0
        Assert.Equal(0, modCompression.LireAncienFichierSA(sa3, lues, nb))
        ' nb compte les fiches lues (entête comprise)
        Assert.Equal(3, nb)
        Assert.EndsWith("ancien.sa3", lues(0).Split(CChar(vbTab))(5))

        ' Conversion comme dans ChoixFichierDepouillement : même nom, extension .sz3
        Dim sz3 As String = sa3.Replace(".sa3", ".sz3")
        modOutils.EnregistrerFichier(sz3, lues, nb - 1)
        Dim relues() As String = Nothing
        Dim nb2 As Integer
        Dim entete() As String = Nothing
        Assert.Equal(2, modOutils.ChargerFichier(sz3, relues, nb2, entete))
        Assert.Equal(2, nb2)
        Assert.Equal("Limoges", entete(2))
        Assert.Equal("ancien.sz3", entete(5))
        Assert.Equal("Jean", relues(2).Split(CChar(vbTab))(4))
        Assert.True(File.Exists(sa3))
    End Sub

    ' La somme du champ 43 additionne les codes des caractères de tous les champs sauf le 43 et,
    ' pour l'entête, le 5 (nom du fichier) : un fichier renommé se relit sans erreur
    <Fact>
    Public Sub LaSommeDeControleSa3IgnoreLeNomDuFichier()
        Dim sa3 As String = Path.Combine(sDossier, "somme.sa3")
        modCompression.EnregistrerAncienFichierSA(sa3, New String() {EnteteLimoges(), Naissance("01", "Pierre")}, 1)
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
            Assert.Equal(somme.ToString, champs(43))
            ' champ 45 : position ; champ 49 : repris du champ 49 de l'entête
            Assert.Equal(n.ToString, champs(45))
            Assert.Equal("87085", champs(49))
        Next

        Dim renomme As String = Path.Combine(sDossier, "autre nom.sa3")
        File.Copy(sa3, renomme)
        Dim lues() As String = Nothing
        Dim nb As Integer = 0
        Assert.Equal(0, modCompression.LireAncienFichierSA(renomme, lues, nb))
        Assert.EndsWith("autre nom.sa3", lues(0).Split(CChar(vbTab))(5))
        Assert.Equal("Pierre", lues(1).Split(CChar(vbTab))(4))
    End Sub

End Class
