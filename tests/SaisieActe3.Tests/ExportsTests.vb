Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Runtime.ExceptionServices
Imports System.Text

''' <summary>
''' Fichier > Import/Export : exports et imports au format SaisieActe, imports Nimègue, export
''' Gedcom et conversion DRH. Les menus ouvrent d'abord le choix du fichier (boîtes modales) : les
''' tests appellent les procédures que ces menus appellent ensuite, sur un fichier ouvert de la
''' commune 2A004 (BoolFichierOuvert, donc pas de fenêtre d'entête).
''' </summary>
Public Class ExportsTests

    ''' <summary>
    ''' Commune number of every prepared file. It goes into field 1 of the header fiche and field 49
    ''' of each test fiche. Imported fiches and the Gedcom place line are checked against it.
    ''' </summary>
    Private Const INSEE As String = "2A004"

    ''' <summary>
    ''' Reflection reaches only the non-public shared members of modExportImport, so the tests can
    ''' call the procedures the menus use after their dialogs. A TargetInvocationException is
    ''' unwrapped so the test fails on the procedure's own exception.
    ''' </summary>
    Private Shared Function Appeler(ByVal nom As String, ByVal ParamArray args() As Object) As Object
        Dim m As MethodInfo = GetType(modExportImport).GetMethod(nom, BindingFlags.NonPublic Or BindingFlags.Static)
        Try
            Return m.Invoke(Nothing, args)
        Catch ex As TargetInvocationException
            ' ExceptionDispatchInfo rethrows the inner exception with its original stack trace.
            ' The Return after it is never reached.
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function

    Private Shared Sub Affecter(ByVal nom As String, ByVal valeur As Object)
        GetType(modExportImport).GetField(nom, BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, valeur)
    End Sub

    ''' <summary>
    ''' CallerFilePath is filled in at compile time with the path of this source file. Data is
    ''' therefore found beside the test sources whatever the working directory is. For example,
    ''' Donnees("drh_ancien.txt") gives the folder of ExportsTests.vb plus
    ''' data\exports\drh_ancien.txt.
    ''' </summary>
    Private Shared Function Donnees(ByVal nom As String, <CallerFilePath> Optional ByVal source As String = "") As String
        Return Path.Combine(Path.GetDirectoryName(source), "data", "exports", nom)
    End Function

    ''' <summary>Une fiche de 50 champs vides, sauf ceux donnés par paires (n° de champ, valeur).</summary>
    Private Shared Function Fiche50(ByVal ParamArray paires() As Object) As String
        ' Every field starts as "" so the joined string always has 50 fields and 49 tabs, even
        ' when no pair is given.
        Dim f(49) As String
        For i As Integer = 0 To 49
            f(i) = ""
        Next
        ' Arguments are read two at a time as field index then value. A later pair for the same
        ' index overwrites an earlier one. An odd count of arguments fails on paires(i + 1).
        For i As Integer = 0 To paires.Length - 1 Step 2
            f(CInt(paires(i))) = CStr(paires(i + 1))
        Next
        Return String.Join(vbTab, f)
    End Function

    ''' <summary>Fichier ouvert : l'entête (fiche 0) de la commune 2A004, puis les fiches données.</summary>
    Private Shared Sub PreparerFichier(ByVal ParamArray fiches() As String)
        ' Slot 0 holds the header, so the array has one more slot than the given fiches, while
        ' NbFiche counts only the fiches. Called with no argument, it leaves a file with just the
        ' header, ready to receive imports.
        ReDim ToutesLesFiches(fiches.Length)
        ToutesLesFiches(0) = Fiche50(0, "X", 1, INSEE, 2, "Ajaccio")
        For i As Integer = 0 To fiches.Length - 1
            ToutesLesFiches(i + 1) = fiches(i)
        Next
        NbFiche = fiches.Length
        ' The header fiche and the flags are shared module state read by the procedures, so every
        ' call resets them instead of inheriting them from an earlier test.
        FicheEntete = ToutesLesFiches(0).Split(vbTab)
        BoolFichierOuvert = True
        bFlagRecherche = False
    End Sub

    ''' <summary>Importe un fichier par la procédure d'import d'un type, comme Importer_SA ou Importer_Nimegue.</summary>
    Private Shared Function Importer(ByVal procedure As String, ByVal type As Integer, ByVal fichier As String, ByVal encodage As Encoding) As Integer
        ' The fiche type and the import flag must be set before the procedure runs, because the
        ' procedure reads them. The Finally clears the flag even if the import throws. The reader
        ' is closed before that, and the procedure's result is read as a count of imported lines.
        TypeFicheEnCours = type
        bImportation = True
        Try
            Using sr As New StreamReader(fichier, encodage)
                Return CInt(Appeler(procedure, sr))
            End Using
        Finally
            bImportation = False
        End Try
    End Function

    ' ----------------------------------------------------------------------------------------
    ' Export SaisieActe puis import du fichier produit : chaque type redonne ses fiches.
    ' ----------------------------------------------------------------------------------------
    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    <InlineData(4)>
    <InlineData(5)>
    <InlineData(6)>
    <InlineData(7)>
    <InlineData(8)>
    Public Sub ExportSA_PuisImport_RedonneLesMemesFiches(ByVal cas As Integer)
        ' Each case picks the export and import procedures, the type code given to the import, and
        ' the expected number of ";" fields per exported line.
        Dim procExport As String = Nothing, procImport As String = Nothing
        Dim typeImport As Integer, nbChamps As Integer
        Dim a As String, b As String
        ' Les deux fiches de chaque type : date, personne principale, note, "souvenir" et n° Insee.
        Select Case cas
            Case 1
                procExport = "Exporter_SA_Naissance" : procImport = "Importer_SA_Naissance" : typeImport = 1 : nbChamps = 33
                ' Fields 48 and 49 are filled in because the round trip compares the whole
                ' 50-field string. Any field lost or changed by export then import makes the test
                ' fail.
                a = Fiche50(0, "B", 1, "05", 2, "03", 3, "1820", 4, "Jean", 5, "MARTIN", 31, "M", 6, "Pierre", 7, "MARTIN", 8, "Marie", 9, "COLONNA", 22, "Ajaccio", 23, "Paul", 24, "PAOLI", 20, "12", 41, "Note", 48, "False", 49, INSEE)
                b = Fiche50(0, "N", 1, "06", 2, "04", 3, "1821", 4, "Anne", 5, "SANTONI", 31, "F", 48, "False", 49, INSEE)
            Case 2
                procExport = "Exporter_SA_Mariage" : procImport = "Importer_SA_Mariage" : typeImport = 2 : nbChamps = 48
                a = Fiche50(0, "M", 1, "10", 2, "06", 3, "1821", 4, "Jean", 5, "MARTIN", 12, "Rose", 13, "PAOLI", 6, "Pierre", 7, "MARTIN", 23, "Paul", 24, "LUCIANI", 41, "Note", 48, "False", 49, INSEE)
                b = Fiche50(0, "C", 1, "11", 2, "07", 3, "1822", 4, "Louis", 5, "SANTONI", 12, "Julie", 13, "NEGRONI", 48, "False", 49, INSEE)
            Case 3
                ' For deaths the filler fiche is a "B" baptism, since "D" belongs to this type.
                ' The other cases use "D".
                procExport = "Exporter_SA_Deces" : procImport = "Importer_SA_Deces" : typeImport = 3 : nbChamps = 37
                a = Fiche50(0, "D", 1, "01", 2, "02", 3, "1830", 4, "Jean", 5, "MARTIN", 35, "M", 6, "Pierre", 7, "MARTIN", 41, "Note", 48, "False", 49, INSEE)
                b = Fiche50(0, "MPF", 1, "03", 2, "09", 3, "1914", 4, "Paul", 5, "PAOLI", 35, "M", 48, "False", 49, INSEE)
            Case 4
                ' Contracts go through the marriage export and import, with import type 6 and
                ' their own flag passed to the export.
                procExport = "Exporter_SA_Mariage" : procImport = "Importer_SA_Mariage" : typeImport = 6 : nbChamps = 48
                a = Fiche50(0, "O", 1, "10", 2, "06", 3, "1821", 4, "Jean", 5, "MARTIN", 12, "Rose", 13, "PAOLI", 41, "Note", 42, "contrat de mariage", 48, "False", 49, INSEE)
                b = Fiche50(0, "O", 1, "11", 2, "07", 3, "1822", 4, "Louis", 5, "SANTONI", 12, "Julie", 13, "NEGRONI", 42, "contrat de mariage", 48, "False", 49, INSEE)
            Case 5
                procExport = "Exporter_SA_Recensement" : procImport = "Importer_SA_Recensement" : typeImport = 8 : nbChamps = 11
                a = Fiche50(0, "Re", 3, "1836", 22, "Ajaccio", 23, "1", 24, "2", 25, "1", 4, "Jean", 5, "MARTIN", 48, "False", 49, INSEE)
                b = Fiche50(0, "Re", 3, "1836", 22, "Ajaccio", 23, "3", 24, "4", 25, "2", 4, "Rose", 5, "PAOLI", 48, "False", 49, INSEE)
            Case 6
                procExport = "Exporter_SA_ControleActe" : procImport = "Importer_SA_ControleActe" : typeImport = 7 : nbChamps = 25
                a = Fiche50(0, "N30", 1, "10", 2, "06", 3, "1821", 4, "Jean", 5, "MARTIN", 6, "Paul", 7, "PAOLI", 41, "Note", 48, "False", 49, INSEE)
                b = Fiche50(0, "N30", 1, "11", 2, "07", 3, "1822", 4, "Louis", 5, "SANTONI", 6, "Luc", 7, "LUCIANI", 48, "False", 49, INSEE)
            Case 7
                procExport = "Exporter_SA_ActePartage" : procImport = "Importer_SA_ActePartage" : typeImport = 4 : nbChamps = 38
                a = Fiche50(0, "N10", 1, "10", 2, "06", 3, "1821", 4, "Jean", 5, "MARTIN", 12, "Paul", 13, "PAOLI", 41, "Note", 48, "False", 49, INSEE)
                b = Fiche50(0, "N11", 1, "11", 2, "07", 3, "1822", 4, "Louis", 5, "SANTONI", 12, "Luc", 13, "LUCIANI", 48, "False", 49, INSEE)
            Case Else
                procExport = "Exporter_SA_DiversNotaire" : procImport = "Importer_SA_DiversNotaire" : typeImport = 5 : nbChamps = 29
                a = Fiche50(0, "N20", 1, "10", 2, "06", 3, "1821", 4, "Jean", 5, "MARTIN", 12, "Paul", 13, "PAOLI", 41, "Note", 48, "False", 49, INSEE)
                b = Fiche50(0, "N24", 1, "11", 2, "07", 3, "1822", 4, "Louis", 5, "SANTONI", 12, "Luc", 13, "LUCIANI", 48, "False", 49, INSEE)
        End Select
        ' Une fiche d'un autre type n'est pas exportée.
        PreparerFichier(a, Fiche50(0, If(cas = 3, "B", "D"), 1, "01", 2, "01", 3, "1800"), b)
        Dim fichier As String = Path.GetTempFileName()
        Dim sw As New StreamWriter(fichier, False, Encoding.UTF8)
        Dim args As New List(Of Object) From {sw}
        ' Exporter_SA_Mariage takes a second argument: 4 when exporting contracts (case 4), 2 for
        ' marriages.
        If procExport = "Exporter_SA_Mariage" Then args.Add(If(cas = 4, 4, 2))
        ' Three fiches are open but only two match the type, so a count of 2 shows the middle
        ' fiche was skipped.
        Assert.Equal(2, CInt(Appeler(procExport, args.ToArray())))
        ' Every line must have the same width. For example, a birth line splits into 33 fields, so
        ' it holds 32 ";".
        For Each ligne As String In File.ReadAllLines(fichier, Encoding.UTF8)
            Assert.Equal(nbChamps, ligne.Split(";"c).Length)
        Next

        ' The file is emptied back to its header so the imported lines become fiches 1 and 2. They
        ' can then be compared string for string with a and b.
        PreparerFichier()
        Assert.Equal(2, Importer(procImport, typeImport, fichier, Encoding.UTF8))
        Assert.Equal(2, NbFiche)
        Assert.Equal(a, ToutesLesFiches(1))
        Assert.Equal(b, ToutesLesFiches(2))
        File.Delete(fichier)

        ' Par le menu, un fichier de travail en ".SZ3" reste intact à côté de l'export
        If cas = 1 Then
            ' A private folder keeps the glob below from matching other files. The working file's
            ' text "registre" is checked afterwards to prove the export wrote beside it and not
            ' over it.
            Dim dossier As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(dossier)
            NomFichierUtilise = Path.Combine(dossier, "REG.SZ3")
            File.WriteAllText(NomFichierUtilise, "registre")
            FichiersTests.RepondreAuxBoites(Sub() Exporter_SA(1))
            Assert.Equal("registre", File.ReadAllText(NomFichierUtilise))
            ' Exactly one export file with this name pattern must appear next to REG.SZ3.
            Assert.Single(Directory.GetFiles(dossier, "REG#2_*SA_Export_Naissance.txt"))
            Directory.Delete(dossier, True)
        End If
    End Sub

    ''' <summary>
    ''' Une ligne de mariage au libellé inconnu est écartée sans être comptée ; un contrat de mariage
    ''' n'est lu que par l'import des contrats.
    ''' </summary>
    <Fact>
    Public Sub ImportSAMariage_LibelleInconnuOuContrat_LigneEcartee()
        ' 48 fields is the width of a marriage line (case 2 above). The first label is not a
        ' marriage label, and the second is a contract, so the marriage import must return 0 and
        ' add no fiche.
        Dim champs(47) As String
        For i As Integer = 0 To 47
            champs(i) = ""
        Next
        Dim fichier As String = Path.GetTempFileName()
        champs(0) = "Bapteme"
        Dim lignes As New List(Of String) From {String.Join(";", champs)}
        champs(0) = "Contrat Mariage"
        lignes.Add(String.Join(";", champs))
        File.WriteAllLines(fichier, lignes, Encoding.UTF8)
        PreparerFichier()
        Assert.Equal(0, Importer("Importer_SA_Mariage", 2, fichier, Encoding.UTF8))
        Assert.Equal(0, NbFiche)
        File.Delete(fichier)
    End Sub

    ' ----------------------------------------------------------------------------------------
    ' Import Nimègue : naissances (30 champs), mariages (60), décès (38).
    ' ----------------------------------------------------------------------------------------
    <Theory>
    <InlineData(1, "nimegue_naissances.txt", "Importer_Nimegue_Naissance", 3)>
    <InlineData(2, "nimegue_mariages.txt", "Importer_Nimegue_Mariage", 2)>
    <InlineData(3, "nimegue_deces.txt", "Importer_Nimegue_Deces", 2)>
    Public Sub ImportNimegue_ChaqueNature(ByVal cas As Integer, ByVal nom As String, ByVal procedure As String, ByVal nombre As Integer)
        ' cas is used twice: as the fiche type passed to the import, and as the index into
        ' {"N","M","D"} for the expected code in field 0.
        PreparerFichier()
        Assert.Equal(nombre, Importer(procedure, cas, Donnees(nom), Encoding.Default))
        Assert.Equal(nombre, NbFiche)
        ' Fiche 1 comes from the first line of each sample file. Its note in field 41 records the
        ' source line's register number 1.
        Dim f() As String = ToutesLesFiches(1).Split(vbTab)
        Assert.Equal(New String() {"N", "M", "D"}(cas - 1), f(0))
        Assert.Equal("Jean", f(4))
        Assert.Equal("MARTIN", f(5))
        Assert.Equal("Pierre", f(6))
        Assert.Equal("MARTIN", f(7))
        Assert.StartsWith("Importation Nimègue, Côte='", f(41))
        Assert.Contains("N° Enregistrement='1'", f(41))
        Assert.Equal(INSEE, f(49))
        Select Case cas
            Case 1
                ' Births keep the sex in field 31 and the profession in field 33. Marriages and
                ' deaths put age and profession together in field 31, and deaths carry the sex in
                ' field 35.
                Assert.Equal({"05", "03", "1820", "M"}, {f(1), f(2), f(3), f(31)})
                Assert.Equal("Profession : laboureur", f(33))
            Case 2
                Assert.Equal({"10", "06", "1821", "Rose", "PAOLI"}, {f(1), f(2), f(3), f(12), f(13)})
                Assert.Equal("Age : 25. Profession : laboureur", f(31))
            Case 3
                Assert.Equal({"01", "02", "1830", "M", "Rose", "PAOLI"}, {f(1), f(2), f(3), f(35), f(10), f(11)})
                Assert.Equal("Age : 60. Profession : laboureur", f(31))
        End Select
    End Sub

    ''' <summary>
    ''' Les dates Nimègue : la date républicaine (champ 7) remplace la grégorienne, "??" devient
    ''' "01" ; une ligne terminée par ";" (31 champs) est lue comme une ligne de 30 champs.
    ''' </summary>
    <Fact>
    Public Sub ImportNimegueNaissance_DatesRepublicaineEtInconnues()
        PreparerFichier()
        Importer("Importer_Nimegue_Naissance", 1, Donnees("nimegue_naissances.txt"), Encoding.Default)
        ' Fiches 2 and 3 come from the second and third lines of the naissance sample. The
        ' republican month stays in letters and the year is written "02".
        Dim f2() As String = ToutesLesFiches(2).Split(vbTab)
        Dim f3() As String = ToutesLesFiches(3).Split(vbTab)
        Assert.Equal({"Anne", "SANTONI", "F"}, {f2(4), f2(5), f2(31)})
        Assert.Equal({"12", "VEND", "02"}, {f2(1), f2(2), f2(3)})
        Assert.Equal({"01", "01", "1790"}, {f3(1), f3(2), f3(3)})
    End Sub

    ' ----------------------------------------------------------------------------------------
    ' Export Gedcom : un individu par naissance ou décès, deux individus et une famille par mariage.
    ' ----------------------------------------------------------------------------------------
    Private Shared Function Gedcom(ByVal ParamArray fiches() As String) As String()
        ' The counters are reset to 1 before each run so the expected ids are fixed. Each fiche is
        ' placed in the shared Fiche before the call. "M" goes to the marriage export and every
        ' other code to the birth or death export. "20" and "Corse" appear in the PLAC line after
        ' the commune number.
        PreparerFichier(fiches)
        Affecter("NbIndividu", 1)
        Affecter("NbFamille", 1)
        Dim fichier As String = Path.GetTempFileName()
        Using sw As New StreamWriter(fichier, False, Encoding.UTF8)
            For Each f As String In fiches
                Fiche = f.Split(vbTab)
                If Fiche(0) = "M" Then
                    Appeler("Exporter_Gedcom_Mariage", sw, "20", "Corse")
                Else
                    Appeler("Exporter_Gedcom_Naissance_Deces", sw, "20", "Corse")
                End If
            Next
        End Using
        Dim lignes() As String = File.ReadAllLines(fichier, Encoding.UTF8)
        File.Delete(fichier)
        Return lignes
    End Function

    ''' <summary>Le baptême ("b", ancien code en minuscule) est exporté comme le baptême "B".</summary>
    <Fact>
    Public Sub ExportGedcom_Individus()
        ' Day "5" and month "3" come out as "05 MAR 1820", padded and with the month in letters.
        ' The PLAC line joins the header commune, INSEE, the two arguments, FRANCE, and field 22
        ' of the fiche.
        Dim g() As String = Gedcom(Fiche50(0, "b", 1, "5", 2, "3", 3, "1820", 4, "Jean", 5, "MARTIN", 31, "M", 6, "Pierre", 7, "MARTIN", 22, "Vizzavona"),
                                   Fiche50(0, "D", 1, "01", 2, "12", 3, "1830", 4, "Rose", 5, "PAOLI", 35, "F", 31, "60 ans"))
        Assert.Equal({"0 @I1@ INDI", "1 NAME Jean/MARTIN/", "1 SEX M", "1 BIRT", "2 DATE 05 MAR 1820", "2 PLAC Ajaccio,2A004,20,Corse,FRANCE,Vizzavona", "2 NOTE Baptême de Jean MARTIN"}, g.Take(7).ToArray())
        ' The father's line keeps empty parentheses when his other fields are empty.
        Assert.Contains("3 CONT Père : Pierre MARTIN ()", g)
        ' The death gets @I2@ because the counter moved on after the baptism.
        Dim i As Integer = Array.IndexOf(g, "0 @I2@ INDI")
        Assert.Equal({"1 NAME Rose/PAOLI/", "1 SEX F", "1 DEAT", "2 DATE 01 DEC 1830"}, g.Skip(i + 1).Take(4).ToArray())
        Assert.Contains("2 NOTE Décès de Rose PAOLI (60 ans)", g)

        ' Le menu écrit le fichier dans la code page 1252 qu'annonce "1 CHAR ANSI"
        Dim ged As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".ged")
        ' The export file path is handed to FichiersTests.RepondreAuxBoites. The bytes are decoded
        ' as code page 1252, so the "ê" of Baptême only matches if it was written in that code
        ' page.
        NomFichierUtilise = "essai.sz3"
        FichiersTests.RepondreAuxBoites(Sub() Exporter_Gedcom(), ged)
        Dim texte As String = Encoding.GetEncoding(1252).GetString(File.ReadAllBytes(ged))
        File.Delete(ged)
        Assert.StartsWith("0 HEAD", texte)
        Assert.Contains("1 CHAR ANSI", texte)
        Assert.Contains("2 NOTE Baptême de Jean MARTIN", texte)
    End Sub

    <Fact>
    Public Sub ExportGedcom_Familles()
        Dim g() As String = Gedcom(Fiche50(0, "M", 1, "10", 2, "06", 3, "1821", 4, "Jean", 5, "MARTIN", 12, "Rose", 13, "PAOLI"),
                                   Fiche50(0, "M", 1, "10", 2, "FLOR", 3, "05", 4, "Louis", 5, "SANTONI", 12, "Julie", 13, "NEGRONI"))
        Assert.Equal({"0 @I1@ INDI", "1 NAME Jean/MARTIN/", "1 SEX M", "1 FAMS @F1@",
                      "0 @I2@ INDI", "1 NAME Rose/PAOLI/", "1 SEX F", "1 FAMS @F1@",
                      "0 @F1@ FAM", "1 HUSB @I1@", "1 WIFE @I2@", "1 MARR", "2 DATE 10 JUN 1821"}, g.Take(13).ToArray())
        ' 10 FLOR an 05 is converted to 29 APR 1797 for the DATE line. The republican text is kept
        ' in a CONT note.
        Dim i As Integer = Array.IndexOf(g, "0 @F2@ FAM")
        ' Date républicaine : la date grégorienne, la date d'origine en note.
        Assert.Equal({"1 HUSB @I3@", "1 WIFE @I4@", "1 MARR", "2 DATE 29 APR 1797"}, g.Skip(i + 1).Take(4).ToArray())
        Assert.Contains("3 CONT Information sur la date : 10-FLOR-05 ", g)
        Assert.Contains("2 NOTE Mariage de Louis SANTONI et Julie NEGRONI", g)
    End Sub

    ' ----------------------------------------------------------------------------------------
    ' Conversion DRH : ancien format Nimègue (64 champs) vers le nouveau.
    ' ----------------------------------------------------------------------------------------
    <Fact>
    Public Sub ConversionDRH_AncienFormatVersNouveau()
        ' The reader may switch encoding if the old file starts with a byte order mark. Each of
        ' the two input records must give one 64-field line starting with NIMEGUEV3.
        Dim sortie As String = Path.GetTempFileName()
        Using fr As New StreamReader(Donnees("drh_ancien.txt"), Encoding.Default, True), fw As New StreamWriter(sortie, False, Encoding.Default)
            Appeler("ConvertirNimegueAncienNouveau", fr, fw)
        End Using
        Dim lignes() As String = File.ReadAllLines(sortie, Encoding.Default)
        File.Delete(sortie)
        Assert.Equal(2, lignes.Length)
        Dim c() As String = lignes(0).Split(";"c)
        Assert.Equal(64, c.Length)
        Assert.Equal({"NIMEGUEV3", "2A004", "Ajaccio", "Contrôle d'acte", "MARTIN"}, {c(0), c(1), c(2), c(3), c(10)})
        Assert.Equal({"Contrôles actes notariés", "Vente1", "Maison", "Me Paoli"}, {c(11), c(12), c(13), c(18)})
        Assert.Equal({"Acheteur", "Vendeur", "Temoin"}, {c(31), c(32), c(37)})
        ' Fields 50 to 55 carry the values c56 to c61, 56 to 58 are empty, and 59 to 61 repeat c59
        ' to c61.
        Assert.Equal({"c56", "c57", "c58", "c59", "c60", "c61", "", "", "", "c59", "c60", "c61"}, c.Skip(50).Take(12).ToArray())
        ' Field 62 is built as "Notaire : ", the name, first name and place, ".", then "§" and the
        ' old note. Field 63 is "0".
        Assert.Equal({"Notaire : PAOLI Pierre Ajaccio.§Ancienne note.", "0"}, {c(62), c(63)})
        ' "..." à la place du nom du notaire est effacé.
        Assert.Equal("Notaire :  Pierre Ajaccio.§Ancienne note.", lignes(1).Split(";"c)(62))
    End Sub

End Class
