'Modification le 11/03/2009
Module modDefinition

    ''' <summary>
    ''' Module fields are shared by the whole program and keep their value between calls, so every
    ''' form reads and writes the same copy.
    ''' </summary>
    Public bFicheValidee As Boolean
    ''' <summary>
    ''' Declared without bounds, so this array is Nothing until it is sized or assigned; NbFiche,
    ''' not the array length, should be used as the count of loaded records.
    ''' </summary>
    Public ToutesLesFiches() As String
    Public UneFiche As String
    Public Chaine As String
    Public NomFichierUtilise As String
    Public NbFiche As Integer
    Public NoFicheEnCours As Integer
    Public ChoixFraterie As Integer

    Public iDicoInUse As Integer
    Public NbDepartement As Integer
    ''' <summary>
    ''' NomDepartement and NoDepartement are parallel arrays of text, so a code such as "01" keeps
    ''' its leading zero. NbDepartement holds the number of filled entries.
    ''' </summary>
    Public NomDepartement() As String
    Public NoDepartement() As String
    Public NbCommune As Integer
    Public sNomCommune() As String  'Tableau des noms de commune : necessaire pour les doublons
    Public InseeCommune() As String
    Public NbDepartInsee As Integer
    Public NbCodesPostaux As Integer

    ''' <summary>
    ''' Chr(9) is the tab character, used here as the separator between fields.
    ''' </summary>
    Public CaractereTabulation As String = Chr(9)
    Public CaractereNul As String = Chr(0)
    ''' <summary>
    ''' A carriage return followed by a line feed, so this string has length 2.
    ''' </summary>
    Public CaractereChariot As String = Chr(13) & Chr(10)

    'Utilisé pour la v9
    Public sChampPrenom9 As String = ""
    Public sChampNom9 As String = ""
    Public sChampNote9 As String = ""

    'Utilisé pour la v10
    Public sChampPrenom10 As String = ""
    Public sChampNom10 As String = ""
    Public sChampNote10 As String = ""


    Public bFenetreModale As Boolean = False
    Public bDemandeFermetureFenetre As Boolean = False

    'Variables de passage d'infos entre frmSaisieActe et les Formulaires modaux via le Module
    Public Structure Conversion_t
        ''' <summary>
        ''' Short fields hold values from -32768 to 32767, which is wide enough for a day, a month
        ''' or a four-digit year.
        ''' </summary>
        Public jour As Short
        Public mois As Short
        Public annee As Short
        Public lettre As Char
        ''' <summary>
        ''' The constructor fills all four fields at once. A structure can still be created without
        ''' arguments, and then its numbers are 0 and its letter is Chr(0).
        ''' </summary>
        Public Sub New(ByVal j As Short, ByVal m As Short, ByVal a As Short, ByVal l As Char)
            jour = j
            mois = m
            annee = a
            lettre = l
        End Sub
    End Structure

    Public Structure Commune_t
        ''' <summary>
        ''' The codes are stored as Integer, so any leading zeros are dropped: a code read as "01"
        ''' becomes 1 and must be padded again before it is shown.
        ''' </summary>
        Public nodep As Integer
        Public nocp As Integer
        Public noinsee As Integer
        Public commune As String
    End Structure

    ''' <summary>
    ''' Like the other unbounded arrays, this one stays Nothing until it is sized.
    ''' </summary>
    Public Commune() As Commune_t
    Public numFenetre As Integer = 0 'Contient Numero Modal Form : Date , Lieu, ...

    ''' <summary>
    ''' MAXNOTE is 2 * 256 = 512.
    ''' </summary>
    Public Const MAXCHAMP = 50
    Public Const MAXCAR = 150
    Public Const MAXNOTE = 2 * 256

    ''' <summary>
    ''' In VB the bound is the last index, so (MAXCHAMP - 1) = 49 gives indexes 0 to 49, which is 50
    ''' slots. FIN_49 names that last index.
    ''' </summary>
    Public FicheEntete(MAXCHAMP - 1) As String
    Public Fiche(MAXCHAMP - 1) As String

    ''' <summary>
    ''' The bound 20 gives 21 elements, indexes 0 to 20.
    ''' </summary>
    Public LigneChaine(20) As String    'Utilisé par Split
    Public TypeFicheEnCours As Integer = 0
    Public bFlagRecherche As Boolean = False
    Public bModeRecherche As Boolean = False
    Public bPageRechercheActive As Boolean = False
    ''' <summary>
    ''' The values 51 and 52 fall outside the 0 to 49 range of Fiche and FicheEntete.
    ''' </summary>
    Public PositionFenetreX As Integer = 51  'Constante pour extraire la position de la derniere fenetre
    Public PositionFenetreY As Integer = 52

    Public bImportation As Boolean = False
    Public bPwd As Boolean = False
    Public sDirSaisieacte As String = ""
    Public sDirPhoto As String = ""

    Public bChangementDeFicheDemande As Boolean = False
    ''' <summary>
    ''' Starts at -1, a value no real year takes.
    ''' </summary>
    Public AnneeOld As Integer = -1

    Public BoolFichierOuvert As Boolean = False
    Public BoolCreationFichier As Boolean = False

    'INI
    Public iniNbFic As Integer = 0       'Variables posssbles de iniNbFic = 1, 2, 3 ou 4
    ''' <summary>
    ''' The bound 3 gives four slots, indexes 0 to 3, one for each allowed value 1 to 4 of iniNbFic.
    ''' </summary>
    Public iniFic1234(3) As String  'Chaines pouvant prendre 4 valeurs
    Public iniSaisieNMD As Boolean = False              'Variables permettant de
    Public iniNumerotationAuto As Boolean = False       'changer les raccourcis claviers
    Public iniDuplication As Boolean = False            'en les comparant à celle du dossier INI
    Public iniUtilisationDico As Boolean = False
    Public iniBeepDico As Boolean = False
    Public iniUtilisationDicoSaisieActe As Boolean = False
    Public iniBullesAide As Boolean = True
    'loi : validation des actes
    Public iniValidationSA3 As Boolean = False
    ''' <summary>
    ''' These four settings start empty and keep that value until they are set.
    ''' </summary>
    Public ValidationSA3Nodep As String = ""
    Public ValidationSA3Email As String = ""
    Public ValidationSA3Authentification As String = ""
    Public ValidationSA3Activation As String = ""


    ''' <summary>
    ''' Index constants stay within 0 to 49, the range of Fiche. Some values repeat: CHECKSUM_43 and
    ''' CHEMINPHOTO_43 are both 43, and DATEHEURE_17 equals NOMMEREELLE_17.
    ''' </summary>
    Public Const TYPEACTE_00 = 0
    Public Const CHECKSUM_43 = 43
    Public Const CHEMINPHOTO_43 = 43
    Public Const DATEHEURE_17 = 17

    Public Const FIN_49 = 49
    Public Const NOINSEE_01 = 1
    Public Const NOMCOMMUNE_02 = 2
    Public Const COTEDOCUMENT_03 = 3
    Public Const AUTEURSAISIE_04 = 4
    Public Const NOMFICHIER_05 = 5
    Public Const AUTREAUTEUR_06 = 6
    Public Const AUTEURNUMERISATION_07 = 7
    Public Const RIEN_08 = 8
    Public Const NOMCOMMUNEBIS_09 = 9
    Public Const VERSIONINITIALE_10 = 10
    Public Const MAILAUTEURSAISIE_11 = 11
    Public Const MAILAUTEURNUMERISATION_12 = 12
    Public Const VERSIONMODIFIEE_13 = 13
    Public Const TYPEDOCUMENT_14 = 14

    ''' <summary>
    ''' PENSEBETE_37 has the same value as NOTEST1_37, and NOTEGENE_41 has the same value as
    ''' NOTE_41.
    ''' </summary>
    Public Const PENSEBETE_37 = 37
    Public Const NOTEGENE_41 = 41

    Public Const JDATE_01 = 1
    Public Const MDATE_02 = 2
    Public Const ADATE_03 = 3

    ''' <summary>
    ''' Names that share a number address the same position. For example, PRENOMLUI_04,
    ''' PRENOMVENDEUR_04 and PRENOMNOTAIRE_04 are all 4, so only one of these meanings can hold data
    ''' in a given record.
    ''' </summary>
    Public Const PRENOMLUI_04 = 4
    Public Const PRENOMVENDEUR_04 = 4
    Public Const PRENOMNOTAIRE_04 = 4
    Public Const NOMLUI_05 = 5
    Public Const NOMVENDEUR_05 = 5
    Public Const NOMNOTAIRE_05 = 5
    Public Const PRENOMPERELUI_06 = 6
    Public Const PRENOMPERSONNE1_06 = 6
    Public Const NOMPERELUI_07 = 7
    Public Const NOMPERSONNE1_07 = 7
    Public Const PRENOMMERELUI_08 = 8
    Public Const PRENOMPERSONNE2_08 = 8
    Public Const NOMMERELUI_09 = 9
    Public Const NOMPERSONNE2_09 = 9
    Public Const PCONJPRECEDENTLUI_10 = 10
    Public Const PRENOMPERSONNE3_10 = 10
    Public Const NCONJPRECEDENTLUI_11 = 11
    Public Const NOMPERSONNE3_11 = 11

    ''' <summary>
    ''' Up to four names share each number here: 12 serves as PRENOMELLE, PRENOMBENE1,
    ''' PRENOMACHETEUR and PRENOMPERSONNE4.
    ''' </summary>
    Public Const PRENOMELLE_12 = 12
    Public Const PRENOMBENE1_12 = 12
    Public Const PRENOMACHETEUR_12 = 12
    Public Const PRENOMPERSONNE4_12 = 12
    Public Const NOMELLE_13 = 13
    Public Const NOMBENE1_13 = 13
    Public Const NOMACHETEUR_13 = 13
    Public Const NOMPERSONNE4_13 = 13
    Public Const PRENOMPEREELLE_14 = 14
    Public Const PRENOMBENE2_14 = 14
    Public Const NOMPEREELLE_15 = 15
    Public Const NOMBENE2_15 = 15
    Public Const PRENOMMEREELLE_16 = 16
    Public Const PRENOMBENE3_16 = 16
    Public Const NOMMEREELLE_17 = 17
    Public Const NOMBENE3_17 = 17
    Public Const PCONJPRECEDENTELLE_18 = 18
    Public Const PRENOMBENE4_18 = 18
    Public Const NCONJPRECEDENTELLE_19 = 19
    Public Const NOMBENE4_19 = 19

    Public Const REFACTE_20 = 20
    Public Const REFPHOTO_21 = 21
    Public Const LIEUMARIAGEPROJETE_22 = 22
    Public Const LIEUACTE_22 = 22
    Public Const NOMHAMEAU_22 = 22

    Public Const PRENOMT1_23 = 23
    Public Const NOMAISON_23 = 23
    Public Const NOMT1_24 = 24
    Public Const NOMENAGE_24 = 24
    Public Const PRENOMT2_25 = 25
    Public Const NOPERSONNE_25 = 25
    Public Const NOMT2_26 = 26
    Public Const PRENOMT3_27 = 27
    Public Const NOMT3_28 = 28
    Public Const PRENOMT4_29 = 29
    Public Const NOMT4_30 = 30

    ''' <summary>
    ''' SEXE_31 shares index 31 with the note constants, and SEXEDCD_35 shares 35, so a field at one
    ''' of these positions is read either as a sex or as a note, depending on the constant used.
    ''' </summary>
    Public Const NOTESLUI_31 = 31
    Public Const NOTEVENDEUR_31 = 31
    Public Const SEXE_31 = 31
    Public Const NOTENOTAIRE_31 = 31
    Public Const NOTESELLE_32 = 32
    Public Const NOTESCONJOINT_32 = 32
    Public Const NOTEBENE1_32 = 32
    Public Const NOTEACHETEUR_32 = 32
    Public Const NOTEPERSONNE1_32 = 32
    Public Const NOTESPERELUI_33 = 33
    Public Const NOTEPERSONNE2_33 = 33
    Public Const NOTESMERELUI_34 = 34
    Public Const NOTEPERSONNE3_34 = 34
    Public Const NOTESPEREELLE_35 = 35
    Public Const SEXEDCD_35 = 35
    Public Const NOTEBENE2_35 = 35
    Public Const NOTEPERSONNE4_35 = 35
    Public Const NOTESMEREELLE_36 = 36
    Public Const NOTEBENE3_36 = 36
    Public Const NOTEST1_37 = 37
    Public Const NOTEST2_38 = 38
    Public Const NOTEST3_39 = 39
    Public Const NOTEST4_40 = 40
    Public Const NOTE_41 = 41

    ''' <summary>
    ''' The numbers jump from 42 to 44. Index 43 is taken by CHECKSUM_43 and CHEMINPHOTO_43.
    ''' </summary>
    Public Const DATEREELLE_42 = 42
    Public Const NATUREMINUTE_42 = 42
    Public Const NOTESDATE_44 = 44
    Public Const NOTAIRE_44 = 44
    Public Const NUMEROTATION_45 = 45
    Public Const NOTECONJPRECLUI_46 = 46
    Public Const NOTECONJPRECELLE_47 = 47
    Public Const NOTEBENE4_47 = 47
    Public Const SOUVENIR_48 = 48

    ''' <summary>
    ''' The bound 100 gives 101 elements, indexes 0 to 100, shared in parallel with RegionInsee.
    ''' </summary>
    Public DepartInsee(100) As String 'Contient le n° de département Insee s'il est codé sur 3 chiffres
    Public RegionInsee(100) As String 'Contient le texte suplémentaire devant le numéro INSEE s'il y a 


    Public TypePublication As String = Nothing


    ' Codes de TypeFicheEnCours : négatif pendant la saisie d'une nouvelle fiche, positif pour une fiche existante
    Public Enum TypeActe
        ''' <summary>
        ''' Each negative member is the negation of its positive partner (-3 and 3, -7 and 7), so
        ''' taking the absolute value gives the record kind whether the record is new or existing.
        ''' </summary>
        UneFicheDecesTelle = -3
        FicheDeces = 3
        UneFicheNotaireTelle = -7
        FicheNotaire3 = 7
    End Enum

    ' Types de fichiers Nimègue importés
    Public Enum TypeFiche
        ''' <summary>
        ''' Values start at 1, so 0 is not a valid kind. DECES = 3 equals TypeActe.FicheDeces.
        ''' </summary>
        NAISSANCE = 1
        MARIAGE = 2
        DECES = 3
    End Enum

    ' Numéro du dictionnaire utilisé par la saisie semi-automatique : 0 général, 1 prénoms, 2 patronymes
    Public Enum choixMiseMajuscule
        ''' <summary>
        ''' Members run from 0 to 2 with no gaps.
        ''' </summary>
        pasMajuscule = 0
        Majuscule = 1
        MajusculeMin = 2
    End Enum

End Module
