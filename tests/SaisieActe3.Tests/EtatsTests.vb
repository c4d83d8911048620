Imports SaisieActe3.modDefinition
Imports SaisieActe3.modEtatCode

''' <summary>
''' Etats (Outils > Etats), statistiques et tri chronologique. TraitementEtat passe par un
''' MessageBox puis une SaveFileDialog, Statistique et TriChronologique finissent par un
''' MessageBox : les tests passent par le code qu'ils appellent (formatage des fiches, tri des clés)
''' sur un petit fichier écrit et relu par le programme.
''' </summary>
Public Class EtatsTests

    ' Une fiche de 50 champs : type, jour, mois, année, prénom, nom, puis des "n°=valeur".
    Friend Shared Function UneFiche(ByVal type As String, ByVal jour As String, ByVal mois As String, ByVal annee As String, ByVal prenom As String, ByVal nom As String, ByVal ParamArray autres() As String) As String
        Dim champs(49) As String
        For k As Integer = 0 To 49
            champs(k) = ""
        Next
        champs(0) = type : champs(1) = jour : champs(2) = mois : champs(3) = annee
        champs(4) = prenom : champs(5) = nom
        For Each a As String In autres
            champs(CInt(a.Split("="c)(0))) = a.Substring(a.IndexOf("="c) + 1)
        Next
        Return String.Join(vbTab, champs)
    End Function

    ' Écrit l'entête et les fiches avec EnregistrerFichier, puis relit le fichier avec ChargerFichier.
    Friend Shared Sub ChargerPetitFichier(ByVal ParamArray fiches() As String)
        Dim nom As String = Path.Combine(Path.GetTempPath(), "etats_" & Guid.NewGuid().ToString("N") & ".sz3")
        ReDim ToutesLesFiches(fiches.Length)
        ToutesLesFiches(0) = UneFiche("X", "12345", "Saint-Test", "1E5", "Marie Dupont", "")
        fiches.CopyTo(ToutesLesFiches, 1)
        NbFiche = fiches.Length
        ' Le fichier existe déjà, comme lors d'un réenregistrement (sous Mono, tant que
        ' EcrireFichierCompresseDonnees ne relit pas l'état d'un fichier qu'il vient de créer).
        File.WriteAllText(nom, "")
        Global.SaisieActe3.modOutils.EnregistrerFichier(nom, ToutesLesFiches, NbFiche)
        ReDim ToutesLesFiches(0)
        NbFiche = 0
        Assert.Equal(2, Global.SaisieActe3.modOutils.ChargerFichier(nom, ToutesLesFiches, NbFiche, FicheEntete))
        Assert.Equal(fiches.Length, NbFiche)
        File.SetAttributes(nom, FileAttributes.Normal)
        File.Delete(nom)
    End Sub

    Private Shared Function Champs(ByVal i As Integer) As String()
        Return ToutesLesFiches(i).Split(CChar(vbTab))
    End Function

    Private Shared Function Lignes(ByVal nb As Integer) As String()
        Dim t(nb - 1) As String
        Array.Copy(LigneChaine, t, nb)
        Return t
    End Function

    <Fact>
    Public Sub ChaqueFamilleDEtatFormateSesFichesDuPetitFichier()
        ChargerPetitFichier(
            UneFiche("B", "05", "03", "1750", "Jean", "MARTIN", "6=Pierre", "7=MARTIN", "8=Anne", "9=BERNARD", "31=M", "23=Paul", "24=DURAND", "25=Jeanne", "26=PETIT"),
            UneFiche("M", "12", "06", "1748", "Louis", "ALBERT", "12=Claire", "13=ZOE"),
            UneFiche("S", "01", "02", "1760", "Jacques", "MARTIN", "31=60 ans"),
            UneFiche("N", "18", "BRUM", "8", "Rose", "BLANC", "31=F"),
            UneFiche("N10", "10", "10", "1770", "Pierre", "NOTAIRE", "12=Jean", "13=HERITIER"),
            UneFiche("Re", "", "", "1836", "Paul", "CENS", "22=Bourg", "23=1", "24=3"))

        ' Naissance, format court : une ligne sans \par, les parents entre parenthèses
        Assert.Equal(1, EtatNaissance(Champs(1), True, True))
        Assert.Equal("Le \cf1\b\f1 05-03-1750\cf0\b0\f0  Baptême de \cf1\b\f1MARTIN Jean\cf0\b0\f0  (de Pierre et BERNARD Anne)", LigneChaine(0))
        ' Format long : nom, filiation, père, mère, parrain, marraine
        Assert.Equal({"Le \cf1\b\f1 05-03-1750\cf0\b0\f0  Baptême de \cf1\b\f1MARTIN Jean\cf0\b0\f0 \par",
                      "   fils de \par", "   MARTIN Pierre et de\par", "   BERNARD Anne\par",
                      "   Parrain : DURAND Paul\par", "   Marraine : PETIT Jeanne\par"}, Lignes(EtatNaissance(Champs(1), True, False)))
        ' Mariage, format court : l'époux puis l'épouse sur deux lignes
        Assert.Equal({"Le \cf1\b\f1 12-06-1748\cf0\b0\f0  Mariage de \cf1\b\f1ALBERT Louis\cf0\b0\f0 \par",
                      "              avec  \cf1\b\f1ZOE Claire\cf0\b0\f0 "}, Lignes(EtatMariage(Champs(2), True, True)))
        ' Décès, format long : l'âge suit le nom
        Assert.Equal({"Le \cf1\b\f1 01-02-1760\cf0\b0\f0  Sépulture de \cf1\b\f1MARTIN Jacques\cf0\b0\f0  (60 ans)\par"}, Lignes(EtatDeces(Champs(3), True, False)))
        ' Date républicaine : le mois reste en lettres, l'année sur deux chiffres
        EtatNaissance(Champs(4), False, True)
        Assert.StartsWith("Le  18-BRUM-08  Naissance de BLANC Rose ", LigneChaine(0))
        ' Notaire : le prénom avant le nom, puis le bénéficiaire
        Assert.Equal({"Le \cf1\b\f1 10-10-1770\cf0\b0\f0   Testament de \cf1\b\f1Pierre NOTAIRE\cf0\b0\f0 \par",
                      "   Beneficiaire 1 : Jean HERITIER\par"}, Lignes(EtatNotaire1(Champs(5), True)))
        ' Recensement : lieu, maison et ménage, puis la personne
        Assert.Equal({" Recensement à : Bourg, maison n° 1, ménage n° 3 de\par",
                      " \cf1\b\f1CENS Paul\cf0\b0\f0 \par"}, Lignes(EtatRecensement(Champs(6), True)))
    End Sub

    <Fact>
    Public Sub LeFormatCourtOmetLesParentsVidesEtNommeLeConjointPrecedent()
        Dim f() As String = UneFiche("D", "02", "01", "1795", "Claude", "ANDRE").Split(CChar(vbTab))
        Assert.Equal(1, EtatDeces(f, False, True))
        Assert.Equal("Le  02-01-1795  Décès de ANDRE Claude ", LigneChaine(0))
        ' Les champs vides reçoivent "..." dans le tableau de l'appelant
        Assert.Equal("...", f(6))
        f = UneFiche("S", "01", "02", "1760", "Jacques", "MARTIN", "10=Marie", "11=DURAND").Split(CChar(vbTab))
        EtatDeces(f, False, True)
        Assert.Equal("Le  01-02-1760  Sépulture de MARTIN Jacques  ( veuf(ve) de DURAND Marie)", LigneChaine(0))
    End Sub

    <Fact>
    Public Sub LeTriCroissantRangeLesClesEtGardeLOrdreDesEgales()
        ' Clés "aaaammjj" comme celles des états chronologiques et du tri chronologique ; le
        ' 18 brumaire an VIII passe par CalculerDateGregorienne. La case de trop (clé Nothing, rang 0 :
        ' l'entête) reste en tête, la clé "00000000" d'un recensement vient ensuite.
        Dim j, m, a As Short
        Global.SaisieActe3.modCalendrierCode.CalculerDateGregorienne("18", "BRUM", "8", j, m, a)
        Dim cles() As String = {a.ToString("0000") & m.ToString("00") & j.ToString("00"), "17500305", "00000000", "17500305", Nothing}
        Dim rangs() As Integer = {1, 2, 3, 4, 0}
        TriCroissant(cles, rangs)
        Assert.Equal({Nothing, "00000000", "17500305", "17500305", "17991109"}, cles)
        Assert.Equal({0, 3, 2, 4, 1}, rangs)
    End Sub

End Class
