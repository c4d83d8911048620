Imports System.Windows.Forms
Imports SaisieActe3.modDefinition
Imports SaisieActe3.modOutils

''' <summary>
''' Mariages, contrats de mariage, actes notariés (frmNotaire1, 2, 3) et saisie d'un frère ou d'une
''' soeur : chaque fiche est saisie dans sa fenêtre, validée, écrite dans un fichier .sz3, relue et
''' affichée de nouveau par ChoixAffichageFiche.
''' </summary>
Public Class NotairesTests

    ''' <summary>
    ''' Nouveau fichier vide (entête seule), comme après Fichier / Nouveau.
    ''' </summary>
    Private Shared Sub NouveauFichier(ByVal nom As String)
        ' Builds the header a new file would have: "X" in field 0, the same code in fields 1 and
        ' 49, and the bare file name in field 5.
        Dim entete(49) As String
        entete(0) = "X" : entete(1) = "MODELE" : entete(2) = "Saint-Test" : entete(5) = nom & ".sz3" : entete(49) = "MODELE"
        For i As Integer = 0 To 49
            ' Unset array entries are Nothing. They become empty strings so that the joined line
            ' has 50 real fields.
            If entete(i) Is Nothing Then entete(i) = ""
        Next
        ReDim ToutesLesFiches(0)
        ' ToutesLesFiches gets only the header, and FicheEntete gets a field-by-field copy of it.
        ToutesLesFiches(0) = String.Join(vbTab, entete)
        For i As Integer = 0 To 49
            FicheEntete(i) = entete(i)
        Next
        ' NbFiche 0 means header only. The module fields are shared by the tests of the run, so
        ' the flags below are reset before each entry.
        NbFiche = 0 : NoFicheEnCours = 0 : BoolCreationFichier = True
        AnneeOld = -1 : iniSaisieNMD = False : iniNumerotationAuto = False
        bFlagRecherche = False : bImportation = False : bChangementDeFicheDemande = False
        ' The file goes to the temp folder. A file left by an earlier run is deleted first, after
        ' its read-only attribute is cleared, so the tests that expect no file after a refusal
        ' start without one.
        NomFichierUtilise = IO.Path.Combine(IO.Path.GetTempPath(), nom & ".sz3")
        If IO.File.Exists(NomFichierUtilise) Then
            IO.File.SetAttributes(NomFichierUtilise, IO.FileAttributes.Normal)
            IO.File.Delete(NomFichierUtilise)
        End If
    End Sub

    ''' <summary>
    ''' Relit le fichier écrit par la validation et affiche la fiche demandée dans sa fenêtre.
    ''' </summary>
    Private Shared Sub RelireEtAfficher(ByVal nofiche As Integer)
        Dim relues() As String = Nothing
        Dim nb As Integer
        ' The read returns 2 here whatever the number of records (three in the marriage test), so
        ' the return value is not a count. nb carries the count.
        Assert.Equal(2, LireFichierCompresseDonnees(NomFichierUtilise, relues, nb))
        ' The global records are replaced by those read from disk, so the display shows the saved
        ' data and not what the form still held.
        ToutesLesFiches = relues : NbFiche = nb
        ChoixAffichageFiche(nofiche)
    End Sub

    Private Shared Sub Personne(ByVal prenom As TextBox, ByVal nom As TextBox, ByVal p As String, ByVal n As String)
        prenom.Text = p : nom.Text = n
    End Sub

    Private Shared Sub DateActe(ByVal j As TextBox, ByVal m As TextBox, ByVal a As TextBox, ByVal annee As String)
        ' Day and month are always 12 and 03; only the year varies.
        j.Text = "12" : m.Text = "03" : a.Text = annee
    End Sub

    <Fact>
    Public Sub ActeDiversSaisiValideEnregistreEtRelu()
        NouveauFichier("notaires_n2")
        Dim f As frmNotaire2 = Global.SaisieActe3.My.MyProject.Forms.frmNotaire2
        ' A negative type marks a record being entered. A successful validation turns it positive
        ' (-5 becomes 5), while a refusal leaves it negative.
        TypeFicheEnCours = -5
        ' 0 is passed for a new record. Later tests pass a record number to show an existing one.
        AfficheFicheNotaire2(0)
        f.txtN2TypeActe.SelectedIndex = 3
        DateActe(f.txtN2Jour, f.txtN2Mois, f.txtN2Annee, "1752")
        Personne(f.txtN2PrenomVendeur, f.txtN2NomVendeur, "Jean", "MARTIN")
        Personne(f.txtN2PrenomAcheteur, f.txtN2NomAcheteur, "Pierre", "DURAND")
        Personne(f.txtN2PrenomT1, f.txtN2NomT1, "Louis", "PETIT")
        f.txtN2Notaire.Text = "Maître Blanc"
        ' The note spans two lines joined by vbCrLf, to show that the line break survives the
        ' round trip through the file.
        f.txtN2NoteGene.Text = "ferme du Bois" & vbCrLf & "pour 300 livres"

        ' Validation adds the record and writes the file: NbFiche goes from 0 to 1, and the file
        ' can be read back just after.
        Assert.True(ValiderFicheNotaire2(True))
        Assert.Equal(5, TypeFicheEnCours)
        Assert.Equal(1, NbFiche)

        ' The text boxes are emptied before the reload, so the text values checked afterwards can
        ' only come from the file.
        EffacerFormulaire(f)
        RelireEtAfficher(1)
        Assert.Equal(1, NbFiche)
        Assert.Equal(3, f.txtN2TypeActe.SelectedIndex)
        Assert.Equal("MARTIN", f.txtN2NomVendeur.Text)
        Assert.Equal("Pierre", f.txtN2PrenomAcheteur.Text)
        Assert.Equal("PETIT", f.txtN2NomT1.Text)
        Assert.Equal("Maître Blanc", f.txtN2Notaire.Text)
        Assert.Equal("ferme du Bois" & vbCrLf & "pour 300 livres", f.txtN2NoteGene.Text)
        ' The type code is checked on the stored line, in field 0, after the reload.
        Assert.Equal("N23", ToutesLesFiches(1).Split(CChar(vbTab))(0))
    End Sub

    <Fact>
    Public Sub ControleDesActesSaisiValideEnregistreEtRelu()
        NouveauFichier("notaires_n3")
        Dim f As frmNotaire3 = Global.SaisieActe3.My.MyProject.Forms.frmNotaire3
        TypeFicheEnCours = -7
        AfficheFicheNotaire3(0)
        DateActe(f.txtN3Jour, f.txtN3Mois, f.txtN3Annee, "1760")
        Personne(f.txtN3PrenomNotaire, f.txtN3NomNotaire, "Claude", "BLANC")
        Personne(f.txtN3PrenomPersonne1, f.txtN3NomPersonne1, "Anne", "ROUX")
        Personne(f.txtN3PrenomPersonne4, f.txtN3NomPersonne4, "Paul", "NOIR")
        f.txtN3NotePersonne4.Text = "laboureur"
        f.txtN3NatureMinute.Text = "bail"

        ' Validation needs the notary and person 1 (see ActeSansPersonnageObligatoireRefuse).
        ' Person 4 and its note are filled to check that they are saved too.
        Assert.True(ValiderFicheNotaire3(True))
        Assert.Equal(7, TypeFicheEnCours)

        EffacerFormulaire(f)
        RelireEtAfficher(1)
        Assert.Equal("BLANC", f.txtN3NomNotaire.Text)
        Assert.Equal("Anne", f.txtN3PrenomPersonne1.Text)
        Assert.Equal("NOIR", f.txtN3NomPersonne4.Text)
        Assert.Equal("laboureur", f.txtN3NotePersonne4.Text)
        Assert.Equal("bail", f.txtN3NatureMinute.Text)
        Assert.Equal("N30", ToutesLesFiches(1).Split(CChar(vbTab))(0))
    End Sub

    <Fact>
    Public Sub ActeDePartageSaisiValideEnregistreEtRelu()
        NouveauFichier("notaires_n1")
        Dim f As frmNotaire1 = Global.SaisieActe3.My.MyProject.Forms.frmNotaire1
        TypeFicheEnCours = -4
        AfficheFicheNotaire1(0)
        f.txtN1TypeActe.SelectedIndex = 1
        DateActe(f.txtN1Jour, f.txtN1Mois, f.txtN1Annee, "1755")
        Personne(f.txtN1PrenomLui, f.txtN1NomLui, "Jacques", "MOREL")
        Personne(f.txtN1PrenomBene1, f.txtN1NomBene1, "Louis", "MOREL")
        Personne(f.txtN1PrenomBene4, f.txtN1NomBene4, "Marie", "MOREL")
        f.txtN1NoteBene4.Text = "sa fille"
        f.txtN1Notaire.Text = "Maître Gris"

        Assert.True(ValiderFicheNotaire1(True))

        EffacerFormulaire(f)
        RelireEtAfficher(1)
        Assert.Equal(1, f.txtN1TypeActe.SelectedIndex)
        Assert.Equal("Jacques", f.txtN1PrenomLui.Text)
        Assert.Equal("Marie", f.txtN1PrenomBene4.Text)
        Assert.Equal("sa fille", f.txtN1NoteBene4.Text)
        Assert.Equal("Maître Gris", f.txtN1Notaire.Text)
    End Sub

    ''' <summary>
    ''' Deux mariages puis un contrat de mariage dans le même fichier, relus et affichés.
    ''' </summary>
    <Fact>
    Public Sub MariagesEtContratSaisisValidesEnregistresEtRelus()
        NouveauFichier("notaires_mariage")
        Dim f As frmMariage = Global.SaisieActe3.My.MyProject.Forms.frmMariage
        ' -2 enters a marriage and -6 a contract; both use frmMariage.
        SaisirMariage(f, -2, "Jean", "MARTIN", "Marie", "ROUX", "1780")
        Assert.True(ValiderFicheMariage(True))
        Assert.Equal(2, TypeFicheEnCours)
        ' Each new record follows the last one: NoFicheEnCours is moved to NbFiche before the next
        ' entry.
        NoFicheEnCours = NbFiche
        SaisirMariage(f, -2, "Paul", "NOIR", "Anne", "BLANC", "1781")
        Assert.True(ValiderFicheMariage(True))
        NoFicheEnCours = NbFiche
        SaisirMariage(f, -6, "Luc", "GRIS", "Rose", "VERT", "1782")
        ' For a contract, the evaluation-date box holds the notary's name, which is saved in field
        ' 44 (see NotaireDuContratRepriseSeulementPourUnContrat).
        f.txtMEvaluationDate.Text = "Maître Brun"
        Assert.True(ValiderFicheMariage(True))
        Assert.Equal(6, TypeFicheEnCours)

        EffacerFormulaire(f)
        ' Record 2 is the second marriage. The title and the names show that it was read back from
        ' the file.
        RelireEtAfficher(2)
        Assert.Equal(3, NbFiche)
        Assert.Equal("Mariage", f.Text)
        Assert.Equal("NOIR", f.txtMNomLui.Text)
        Assert.Equal("Anne", f.txtMPrenomElle.Text)
        RelireEtAfficher(3)
        Assert.Equal("Contrat de Mariage", f.Text)
        Assert.Equal("Rose", f.txtMPrenomElle.Text)
        Assert.Equal("Maître Brun", f.txtMEvaluationDate.Text)
        ' On a contract, the label of that box reads "Nom du notaire".
        Assert.Equal("Nom du notaire", f.Label4M.Text)
        ' A contract is stored with "O" in field 0.
        Assert.Equal("O", ToutesLesFiches(3).Split(CChar(vbTab))(0))
    End Sub

    ''' <summary>
    ''' The type is set before AfficheFicheMariage because the display follows it. A contract type
    ''' gives the contract title and notary label, and a marriage type gives the date-evaluation
    ''' label, as the tests check.
    ''' </summary>
    Private Shared Sub SaisirMariage(ByVal f As frmMariage, ByVal type As Integer, ByVal pl As String, ByVal nl As String, ByVal pe As String, ByVal ne As String, ByVal annee As String)
        TypeFicheEnCours = type
        AfficheFicheMariage(0)
        RemplirMariage(f, pl, nl, pe, ne, annee)
    End Sub

    ''' <summary>
    ''' Fills a marriage with fixed parents: each father takes his child's surname, and the mothers
    ''' keep their own. The notes on the groom's mother and the bride's father give the sibling test
    ''' something to copy.
    ''' </summary>
    Private Shared Sub RemplirMariage(ByVal f As frmMariage, ByVal pl As String, ByVal nl As String, ByVal pe As String, ByVal ne As String, ByVal annee As String)
        DateActe(f.txtMJour, f.txtMMois, f.txtMAnnee, annee)
        Personne(f.txtMPrenomLui, f.txtMNomLui, pl, nl)
        Personne(f.txtMPrenomElle, f.txtMNomElle, pe, ne)
        Personne(f.txtMPrenomPereLui, f.txtMNomPereLui, "Pierre", nl)
        Personne(f.txtMPrenomMereLui, f.txtMNomMereLui, "Jeanne", "LEBRUN")
        f.txtMNoteMereLui.Text = "décédée"
        Personne(f.txtMPrenomPereElle, f.txtMNomPereElle, "Louis", ne)
        Personne(f.txtMPrenomMereElle, f.txtMNomMereElle, "Claire", "LEROY")
        f.txtMNotePereElle.Text = "tisserand"
    End Sub

    ''' <summary>
    ''' Empties every TextBox at any depth by walking containers recursively. Other controls, such
    ''' as combo boxes, keep their values.
    ''' </summary>
    Private Shared Sub EffacerFormulaire(ByVal f As Control)
        For Each c As Control In f.Controls
            If TypeOf c Is TextBox Then c.Text = "" Else EffacerFormulaire(c)
        Next
    End Sub

    ''' <summary>
    ''' Frère / Soeur sur la dernière fiche de mariage : la soeur de l'épouse prend la place de
    ''' l'épouse dans une nouvelle fiche, avec les parents de l'épouse précédente recopiés.
    ''' </summary>
    <Fact>
    Public Sub SoeurDeLEpouseSaisieAvecLesParentsRecopies()
        NouveauFichier("notaires_fraterie")
        Dim f As frmMariage = Global.SaisieActe3.My.MyProject.Forms.frmMariage
        SaisirMariage(f, -2, "Jean", "MARTIN", "Marie", "ROUX", "1780")
        Assert.True(ValiderFicheMariage(True))
        NoFicheEnCours = NbFiche
        ' The form is made visible because a button's PerformClick raises Click only when the
        ' button can be selected, which requires a visible form.
        f.Visible = True
        Assert.True(f.btnMFrereSoeur.Enabled)

        ' The button hides the marriage form and shows frmFraterie.
        f.btnMFrereSoeur.PerformClick()
        Dim ff As frmFraterie = Global.SaisieActe3.My.MyProject.Forms.frmFraterie
        Assert.True(ff.Visible)
        Assert.False(f.Visible)
        ff.rbFSoeurElle.Checked = True
        ' ChoixFraterie records the choice: 4 for the bride's sister here, and 2 for a child's
        ' sister in the birth test.
        ff.btnFValider.PerformClick()

        Assert.Equal(4, ChoixFraterie)
        Assert.Equal(-2, TypeFicheEnCours)
        ' The new record is counted before it is validated, and the type is negative again because
        ' a new marriage is being entered.
        Assert.Equal(2, NbFiche)
        Assert.True(f.Visible)
        ' The bride's side keeps her surname and both parents with their notes, while the groom's
        ' side is emptied.
        Assert.Equal("ROUX", f.txtMNomElle.Text)
        Assert.Equal("Louis", f.txtMPrenomPereElle.Text)
        Assert.Equal("LEROY", f.txtMNomMereElle.Text)
        Assert.Equal("tisserand", f.txtMNotePereElle.Text)
        Assert.Equal("", f.txtMNomLui.Text)
        Assert.Equal("", f.txtMPrenomPereLui.Text)

        ' Only the sister's first name, the groom and the date are typed in. The copied fields go
        ' through validation as they are.
        f.txtMPrenomElle.Text = "Sophie"
        Personne(f.txtMPrenomLui, f.txtMNomLui, "Yves", "GRIS")
        DateActe(f.txtMJour, f.txtMMois, f.txtMAnnee, "1783")
        Assert.True(ValiderFicheMariage(True))
        RelireEtAfficher(2)
        Assert.Equal("Sophie", f.txtMPrenomElle.Text)
        ' The copied mother's first name is found in the saved record.
        Assert.Equal("Claire", f.txtMPrenomMereElle.Text)
    End Sub

    ''' <summary>
    ''' Frère / Soeur depuis une naissance : seuls l'enfant et ses parents comptent ; la soeur reçoit
    ''' le sexe F, le patronyme et les parents de l'enfant précédent.
    ''' </summary>
    <Fact>
    Public Sub SoeurDUnEnfantSaisieAvecLeSexeEtLesParents()
        NouveauFichier("notaires_fraterie_naissance")
        Dim f As frmNaissance = Global.SaisieActe3.My.MyProject.Forms.frmNaissance
        TypeFicheEnCours = -1
        AfficheFicheNaissance(0)
        f.txtNTypeActe.SelectedIndex = 0
        DateActe(f.txtNJour, f.txtNMois, f.txtNAnnee, "1790")
        Personne(f.txtNPrenomLui, f.txtNNomLui, "Jean", "MARTIN")
        f.txtNSexe.Text = "M"
        Personne(f.txtNPrenomPereLui, f.txtNNomPereLui, "Pierre", "MARTIN")
        Personne(f.txtNPrenomMereLui, f.txtNNomMereLui, "Claire", "LEROY")
        f.txtNNoteMereLui.Text = "fileuse"
        Assert.True(ValiderFicheNaissance(True))
        NoFicheEnCours = NbFiche

        Dim ff As frmFraterie = Global.SaisieActe3.My.MyProject.Forms.frmFraterie
        ff.Visible = True
        ' For a birth, the options for the bride's side are hidden, leaving only the child's
        ' brother or sister.
        Assert.False(ff.rbFFrereElle.Visible)
        ff.rbFSoeurLui.Checked = True
        ff.btnFValider.PerformClick()

        Assert.Equal(2, ChoixFraterie)
        Assert.Equal(-1, TypeFicheEnCours)
        Assert.Equal(2, NbFiche)
        ' The sister gets sex F, the child's surname, an empty first name, and the parents
        ' together with the mother's note.
        Assert.Equal("F", f.txtNSexe.Text)
        Assert.Equal("MARTIN", f.txtNNomLui.Text)
        Assert.Equal("", f.txtNPrenomLui.Text)
        Assert.Equal("Pierre", f.txtNPrenomPereLui.Text)
        Assert.Equal("LEROY", f.txtNNomMereLui.Text)
        Assert.Equal("fileuse", f.txtNNoteMereLui.Text)
    End Sub

    ''' <summary>
    ''' Un acte sans son personnage obligatoire (vendeur et acheteur ; notaire et personne 1) est
    ''' refusé : marque d'erreur sur le personnage manquant, navigation coupée, rien d'écrit.
    ''' </summary>
    <Fact>
    Public Sub ActeSansPersonnageObligatoireRefuse()
        NouveauFichier("notaires_refus")
        Dim f2 As frmNotaire2 = Global.SaisieActe3.My.MyProject.Forms.frmNotaire2
        TypeFicheEnCours = -5
        AfficheFicheNotaire2(0)
        ' The record has a seller but no buyer.
        f2.txtN2TypeActe.SelectedIndex = 0
        DateActe(f2.txtN2Jour, f2.txtN2Mois, f2.txtN2Annee, "1752")
        Personne(f2.txtN2PrenomVendeur, f2.txtN2NomVendeur, "Jean", "MARTIN")
        ' The record is refused. The error marker sits on the buyer's surname only, and the button
        ' for a new record is disabled.
        Assert.False(ValiderFicheNotaire2(True))
        Assert.NotEqual("", f2.ErrorProviderN2.GetError(f2.txtN2NomAcheteur))
        Assert.Equal("", f2.ErrorProviderN2.GetError(f2.txtN2NomVendeur))
        Assert.False(f2.btnN2NouvelleFiche.Enabled)
        Assert.Equal(-5, TypeFicheEnCours)
        ' NouveauFichier removed any earlier file, so its absence shows that the refusal saved
        ' nothing.
        Assert.False(IO.File.Exists(NomFichierUtilise))

        ' The same name is reused, so NouveauFichier resets the state before the second refusal.
        NouveauFichier("notaires_refus")
        Dim f3 As frmNotaire3 = Global.SaisieActe3.My.MyProject.Forms.frmNotaire3
        TypeFicheEnCours = -7
        AfficheFicheNotaire3(0)
        DateActe(f3.txtN3Jour, f3.txtN3Mois, f3.txtN3Annee, "1760")
        Personne(f3.txtN3PrenomNotaire, f3.txtN3NomNotaire, "Claude", "BLANC")
        ' Person 2 is filled while person 1 stays empty. The error is then placed on person 1's
        ' first name, and the notary gets no marker.
        Personne(f3.txtN3PrenomPersonne2, f3.txtN3NomPersonne2, "Anne", "ROUX")
        Assert.False(ValiderFicheNotaire3(True))
        Assert.NotEqual("", f3.ErrorProviderN3.GetError(f3.txtN3PrenomPersonne1))
        Assert.Equal("", f3.ErrorProviderN3.GetError(f3.txtN3NomNotaire))
        Assert.False(f3.btnN3InsererFiche.Enabled)
        Assert.False(IO.File.Exists(NomFichierUtilise))
    End Sub

    ''' <summary>
    ''' Champ 44 : nom du notaire pour un contrat (repris de la fiche précédente en numérotation
    ''' automatique), évaluation de la date pour un mariage (jamais reprise).
    ''' </summary>
    <Fact>
    Public Sub NotaireDuContratRepriseSeulementPourUnContrat()
        NouveauFichier("notaires_champ44")
        Dim f As frmMariage = Global.SaisieActe3.My.MyProject.Forms.frmMariage
        SaisirMariage(f, -6, "Luc", "GRIS", "Rose", "VERT", "1782")
        f.txtMEvaluationDate.Text = "Maître Brun"
        Assert.True(ValiderFicheMariage(True))
        ' Field 44 of the saved contract holds the notary's name.
        Assert.Equal("Maître Brun", ToutesLesFiches(1).Split(CChar(vbTab))(44))

        ' With automatic numbering on, a new contract shows the previous record's notary in red,
        ' along with the contract's default nature.
        iniNumerotationAuto = True
        NoFicheEnCours = NbFiche
        TypeFicheEnCours = -6
        AfficheFicheMariage(0)
        Assert.Equal("Maître Brun", f.txtMEvaluationDate.Text)
        Assert.Equal(Drawing.Color.Red, f.txtMEvaluationDate.ForeColor)
        Assert.Equal("Nom du notaire", f.Label4M.Text)
        Assert.Equal("contrat de mariage", f.txtMNatureMinute.Text)

        RemplirMariage(f, "Max", "BLEU", "Eve", "ROUGE", "1782")
        Assert.True(ValiderFicheMariage(False))
        NoFicheEnCours = NbFiche
        TypeFicheEnCours = -2
        AfficheFicheMariage(0)
        ' A marriage does not take the previous field 44: the box is empty and labelled for the
        ' date evaluation.
        Assert.Equal("", f.txtMEvaluationDate.Text)
        Assert.StartsWith("Évaluation de la date", f.Label4M.Text)
        ' Reset so that later tests start without automatic numbering; NouveauFichier resets it as
        ' well.
        iniNumerotationAuto = False
    End Sub

    ''' <summary>
    ''' Fiches relues modifiées hors du programme (-20, -60) : le type choisi est gardé et seul un
    ''' mariage "M" ou un contrat "O" exige les deux époux ; la fiche validée devient 20 ou 60.
    ''' </summary>
    <Fact>
    Public Sub FichesModifieesHorsProgrammeValidees()
        NouveauFichier("notaires_moins20")
        Dim f As frmMariage = Global.SaisieActe3.My.MyProject.Forms.frmMariage
        SaisirMariage(f, -2, "Jean", "MARTIN", "Marie", "ROUX", "1780")
        ' Type index 2 saves this marriage with "V" in field 0, as checked below.
        f.txtMTypeActe.SelectedIndex = 2
        Assert.True(ValiderFicheMariage(True))
        NoFicheEnCours = NbFiche
        SaisirMariage(f, -6, "Luc", "GRIS", "Rose", "VERT", "1782")
        Assert.True(ValiderFicheMariage(True))
        Dim relues() As String = Nothing
        Dim nb As Integer
        LireFichierCompresseDonnees(NomFichierUtilise, relues, nb)
        ' Read back from disk, so records 1 and 2 are exactly the stored lines.
        ToutesLesFiches = relues : NbFiche = nb

        ' Fiche 1, "V", sans époux : acceptée par le chemin -20.
        NoFicheEnCours = 1
        ' The test loads the shared Fiche array itself, because it calls AfficheFicheMariage
        ' directly with the record number instead of going through ChoixAffichageFiche.
        Fiche = ToutesLesFiches(1).Split(CChar(vbTab))
        ' -20 shows an existing record again, and the type index it was saved with is kept.
        TypeFicheEnCours = -20
        AfficheFicheMariage(1)
        Assert.Equal(2, f.txtMTypeActe.SelectedIndex)
        f.txtMPrenomLui.Text = "" : f.txtMNomLui.Text = ""
        ' Both groom names are empty, yet the "V" record is accepted. Validation turns the type to
        ' 20 and keeps "V".
        Assert.True(ValiderFicheMariage(False))
        Assert.Equal(20, TypeFicheEnCours)
        Assert.Equal("V", ToutesLesFiches(1).Split(CChar(vbTab))(0))

        ' Fiche 2, contrat "O" : le chemin -60 garde le contrat et exige les deux époux.
        NoFicheEnCours = 2
        Fiche = ToutesLesFiches(2).Split(CChar(vbTab))
        TypeFicheEnCours = -60
        AfficheFicheMariage(2)
        Assert.Equal("Contrat de Mariage", f.Text)
        f.txtMPrenomElle.Text = "" : f.txtMNomElle.Text = ""
        ' The contract without the bride is refused, with the marker on her surname and the type
        ' left at -60.
        Assert.False(ValiderFicheMariage(False))
        Assert.NotEqual("", f.ErrorProviderM.GetError(f.txtMNomElle))
        Assert.Equal(-60, TypeFicheEnCours)
        ' Restoring only her first name is enough: her surname stays empty, and the record is
        ' accepted as 60, still a contract.
        f.txtMPrenomElle.Text = "Rose"
        Assert.True(ValiderFicheMariage(False))
        Assert.Equal(60, TypeFicheEnCours)
        Assert.Equal("O", ToutesLesFiches(2).Split(CChar(vbTab))(0))
    End Sub

End Class
