Imports System.Windows.Forms
Imports SaisieActe3.modDefinition
Imports SaisieActe3.modOutils

' Saisie des naissances, décès et recensements : chaque fiche validée par la fenêtre est rangée,
' enregistrée dans le fichier .sz3 et affichée de nouveau ; puis les règles de date et de nom.
Public Class SaisieTests

    ''' <summary>
    ''' Path of the current test's .sz3 file; NouveauFichier sets it and RelireFichier reads it
    ''' back.
    ''' </summary>
    Private NomFichier As String

    ' Un fichier neuf : l'entête (fiche 0) seule, comme après <Fichier> <Nouveau>
    Private Sub NouveauFichier()
        ' A separate folder per test means a leftover file cannot make a File.Exists check pass or
        ' fail.
        Dim rep As String = Path.Combine(Path.GetTempPath(), "saisie_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(rep)
        NomFichier = Path.Combine(rep, "essai.sz3")
        Dim entete(49) As String
        For i As Integer = 0 To 49 : entete(i) = "" : Next
        ' Only header fields 1, 2 and 5 are filled; a later test checks that field 2 survives
        ' validation.
        entete(1) = "23001" : entete(2) = "Essaiville" : entete(5) = "essai.sz3"
        NomFichierUtilise = NomFichier
        ReDim ToutesLesFiches(0)
        ToutesLesFiches(0) = String.Join(vbTab, entete)
        ' FicheEntete must hold the same header, split into fields.
        FicheEntete = ToutesLesFiches(0).Split(Chr(9))
        ' These module variables persist between tests, so each is reset to the state of a file
        ' holding only its header.
        NbFiche = 0
        NoFicheEnCours = 0
        BoolCreationFichier = True
        AnneeOld = -1
        bFlagRecherche = False : bImportation = False
        ' Duplication, automatic numbering and NMD entry are switched off so every test starts
        ' from the same options. The census test turns two of them back on.
        iniSaisieNMD = False : iniNumerotationAuto = False : iniDuplication = False
    End Sub

    ' Relit le fichier enregistré ; renvoie ses fiches
    Private Function RelireFichier(ByRef nb As Integer) As String()
        Dim t() As String = Nothing
        ' Success is expected as the return value 2. nb receives the record count, and t the lines
        ' with the header at index 0.
        Assert.Equal(2, modCompression.LireFichierCompresseDonnees(NomFichier, t, nb))
        Return t
    End Function

    <Fact>
    Public Sub NaissanceValideeEnregistreeEtReaffichee()
        NouveauFichier()
        Dim f As frmNaissance = Global.SaisieActe3.My.MyProject.Forms.frmNaissance
        ' A negative TypeFicheEnCours marks a sheet not yet stored: a refusal leaves it at -1, and
        ' a successful validation turns it into 1.
        TypeFicheEnCours = -1
        AfficheFicheNaissance(0)
        f.txtNTypeActe.SelectedIndex = 1
        f.txtNJour.Text = "3" : f.txtNMois.Text = "4" : f.txtNAnnee.Text = "1790"
        f.txtNPrenomLui.Text = "jean marie" : f.txtNNomLui.Text = "dupont" : f.txtNSexe.Text = "M"
        f.txtNPrenomPereLui.Text = "pierre"
        f.txtNNomMereLui.Text = "durand"
        ' The two-line note checks that the line break is stored as $ in field 41 and restored as
        ' CRLF on display.
        f.txtNNoteGene.Text = "ligne 1" & vbCrLf & "ligne 2"

        ' Sans type d'acte choisi, la fiche est refusée et rien n'est rangé
        f.txtNTypeActe.SelectedIndex = -1
        Dim refusee As Boolean
        ' RepondreAuxBoites answers the message boxes raised by the refusal, so the test does not
        ' block.
        FichiersTests.RepondreAuxBoites(Sub() refusee = Not ValiderFicheNaissance(True))
        Assert.True(refusee)
        Assert.Equal(-1, TypeFicheEnCours)
        Assert.False(File.Exists(NomFichier))
        f.txtNTypeActe.SelectedIndex = 1
        ' Validation with True both stores the record and writes the file, which is why the file
        ' appears only now.
        Assert.True(ValiderFicheNaissance(True))

        Assert.Equal(1, TypeFicheEnCours)
        Dim nb As Integer
        Dim lu() As String = RelireFichier(nb)
        Assert.Equal(1, nb)
        Dim fiche() As String = lu(1).Split(Chr(9))
        Assert.Equal("N", fiche(0))
        Assert.Equal("03", fiche(1))
        Assert.Equal("1790", fiche(3))
        ' Names are normalized on storage: first names are title-cased and surnames upper-cased.
        ' Fields 7 and 8, the parents' missing name halves, receive "...".
        Assert.Equal("Jean Marie", fiche(4))
        Assert.Equal("DUPONT", fiche(5))
        Assert.Equal("...", fiche(7))
        Assert.Equal("...", fiche(8))
        Assert.Equal("ligne 1$ligne 2", fiche(41))

        ' Every text box is cleared before display, proving the values come back from the stored
        ' record.
        EffacerFenetre(f)
        ChoixAffichageFiche(1)
        Assert.Equal("Jean Marie", f.txtNPrenomLui.Text)
        Assert.Equal("DURAND", f.txtNNomMereLui.Text)
        Assert.Equal("ligne 1" & vbCrLf & "ligne 2", f.txtNNoteGene.Text)
        ' "/ 1" shows the total of one record.
        Assert.Equal("/ 1", f.lblNNbFiche.Text)
        f.Visible = False
    End Sub

    <Fact>
    Public Sub DecesValideEnregistreEtReaffiche()
        NouveauFichier()
        Dim f As frmDeces = Global.SaisieActe3.My.MyProject.Forms.frmDeces
        TypeFicheEnCours = -3
        AfficheFicheDeces(0)
        f.txtDTypeActe.SelectedIndex = 1
        f.txtDJour.Text = "28" : f.txtDMois.Text = "2" : f.txtDAnnee.Text = "1791"
        ' A surname that begins with a particle is stored as "(de la) FONTAINE": the particle goes
        ' in brackets before the upper-cased name.
        f.txtDPrenomLui.Text = "anne" : f.txtDNomLui.Text = "de la fontaine" : f.txtDSexe.Text = "F"
        f.txtDPrenomConjointLui.Text = "louis" : f.txtDNomConjointLui.Text = "martin"
        f.txtDPrenomT1.Text = "paul"
        f.txtDNoteLui.Text = "veuve, 60 ans"

        Assert.True(ValiderFicheDeces(True))

        Dim nb As Integer
        Dim fiche() As String = RelireFichier(nb)(1).Split(Chr(9))
        Assert.Equal("D", fiche(0))
        Assert.Equal("02", fiche(2))
        Assert.Equal("(de la) FONTAINE", fiche(5))
        Assert.Equal("MARTIN", fiche(11))
        ' The first witness has a first name but no surname, so field 24 is expected to hold
        ' "...".
        Assert.Equal("...", fiche(24))
        Assert.Equal("veuve, 60 ans", fiche(31))
        Assert.Equal("F", fiche(35))

        EffacerFenetre(f)
        ChoixAffichageFiche(1)
        Assert.Equal("(de la) FONTAINE", f.txtDNomLui.Text)
        Assert.Equal("Louis", f.txtDPrenomConjointLui.Text)
        Assert.Equal(1, f.txtDTypeActe.SelectedIndex)
        f.Visible = False
    End Sub

    ' Deux personnes d'un même ménage : la seconde est créée par le bouton <Nouvelle fiche>
    ' (saisie continue) et reprend année, hameau, maison et ménage de la première.
    <Fact>
    Public Sub RecensementDeuxPersonnesParLaFenetre()
        NouveauFichier()
        ' NMD entry and automatic numbering are switched on so the new-sheet button continues the
        ' entry and numbers the persons 1 and 2 in field 25.
        iniSaisieNMD = True : iniNumerotationAuto = True
        Dim f As frmRecensement = Global.SaisieActe3.My.MyProject.Forms.frmRecensement
        TypeFicheEnCours = -8
        AfficheFicheRecensement(0)
        ' Button.PerformClick does nothing on a control that cannot be selected, so the window is
        ' made visible for the click handlers to run.
        f.Visible = True
        f.txtReAnnee.Text = "1836" : f.txtReHameau.Text = "le bourg"
        f.txtReNumeroMaison.Text = "12" : f.txtReNumeroMenage.Text = "3"
        f.txtRePrenomLui.Text = "marie" : f.txtReNomLui.Text = "martin" : f.txtReNoteLui.Text = "fille, 12 ans"
        f.btnReValiderFiche.PerformClick()
        Assert.True(bFicheValidee)

        f.btnReNouvelleFiche.PerformClick()
        Assert.Equal(2, NbFiche)
        Assert.Equal(-8, TypeFicheEnCours)
        Assert.Equal("le bourg", f.txtReHameau.Text)
        Assert.Equal("1836", f.txtReAnnee.Text)
        ' Right after the new sheet is created, its button is expected to be disabled.
        Assert.False(f.btnReNouvelleFiche.Enabled)
        f.txtRePrenomLui.Text = "jacques" : f.txtReNomLui.Text = "martin"
        f.btnReValiderFiche.PerformClick()

        Dim nb As Integer
        Dim lu() As String = RelireFichier(nb)
        Assert.Equal(2, nb)
        Dim f1() As String = lu(1).Split(Chr(9))
        Dim f2() As String = lu(2).Split(Chr(9))
        Assert.Equal("Re", f1(0))
        Assert.Equal("Marie", f1(4))
        Assert.Equal("fille, 12 ans", f1(31))
        ' The automatic numbering gives the first person 1 in field 25 and the second person 2.
        Assert.Equal("1", f1(25))
        Assert.Equal("Jacques", f2(4))
        ' Fields 22 and 23, hamlet and house number, are copied from the first person.
        Assert.Equal("le bourg", f2(22))
        Assert.Equal("12", f2(23))
        Assert.Equal("2", f2(25))

        ChoixAffichageFiche(1)
        Assert.Equal("Marie", f.txtRePrenomLui.Text)
        Assert.Equal("12", f.txtReNumeroMaison.Text)
        Assert.Equal("/ 2", f.lblReNbFiche.Text)
        f.Visible = False
    End Sub

    <Theory>
    <InlineData("01", 1, 0)>
    <InlineData("31", 1, 0)>
    <InlineData("00", 1, 1)>
    <InlineData("32", 1, 1)>
    <InlineData("3a", 1, 1)>
    <InlineData("12", 2, 0)>
    <InlineData("GERM", 2, 0)>
    <InlineData("COMP", 2, 0)>
    <InlineData("13", 2, 2)>
    <InlineData("00", 2, 2)>
    <InlineData("JANV", 2, 2)>
    <InlineData("1500", 3, 0)>
    <InlineData("2050", 3, 0)>
    <InlineData("01", 3, 0)>
    <InlineData("14", 3, 0)>
    <InlineData("15", 3, 3)>
    <InlineData("1499", 3, 3)>
    <InlineData("2051", 3, 3)>
    <InlineData("", 3, 3)>
    Public Sub ChampDeDateSeulLimitesDesMessages(valeur As String, nochamp As Integer, attendu As Integer)
        ' nochamp 1, 2 and 3 select the day, month and year checks; the result is 0 when valid,
        ' otherwise the field number. For example, a month accepts 01 to 12 or a republican code
        ' such as GERM, but not JANV. A year accepts 1500 to 2050, or a republican year from 01 to
        ' 14.
        Assert.Equal(attendu, VerifierValiditeChampsDate(valeur, nochamp))
    End Sub

    ' Date complète lue dans la fenêtre de la fiche en cours (ici naissance) : jour du mois,
    ' années bissextiles, mois républicains de 30 jours, jours complémentaires, calendrier mêlé.
    <Theory>
    <InlineData("30", "04", "1790", 0)>
    <InlineData("31", "04", "1790", -3)>
    <InlineData("29", "02", "1791", -3)>
    <InlineData("29", "02", "1792", 0)>
    <InlineData("29", "02", "1800", -3)>
    <InlineData("12", "GERM", "05", 0)>
    <InlineData("06", "COMP", "03", 0)>
    <InlineData("31", "GERM", "05", -3)>
    <InlineData("06", "COMP", "04", -3)>
    <InlineData("12", "VEND", "1795", -10)>
    <InlineData("12", "05", "05", -10)>
    Public Sub DateCompleteDeLaFiche(jour As String, mois As String, annee As String, attendu As Integer)
        ' -3 marks a day beyond the month's length and -10 a month style that does not match the
        ' year style. For example, 29/02/1800 fails because 1800 is not a leap year, and 06 COMP
        ' 03 passes because an III is sextile.
        Dim f As frmNaissance = Global.SaisieActe3.My.MyProject.Forms.frmNaissance
        ' TypeFicheEnCours 1 makes VerifierDateFinale read the date boxes of the birth window.
        TypeFicheEnCours = 1
        f.txtNJour.Text = jour : f.txtNMois.Text = mois : f.txtNAnnee.Text = annee
        Assert.Equal(attendu, VerifierDateFinale())
    End Sub

    ' Un 31 avril : la fiche est refusée, l'année porte la marque d'erreur du programme,
    ' rien n'est rangé et la navigation reste bloquée.
    <Fact>
    Public Sub JourTropGrandPourLeMoisRefuseLaFiche()
        NouveauFichier()
        Dim f As frmNaissance = Global.SaisieActe3.My.MyProject.Forms.frmNaissance
        TypeFicheEnCours = -1
        AfficheFicheNaissance(0)
        f.txtNJour.Text = "31" : f.txtNMois.Text = "4" : f.txtNAnnee.Text = "1790"
        f.txtNPrenomLui.Text = "jean" : f.txtNNomLui.Text = "dupont"

        Assert.False(ValiderFicheNaissance(True))

        ' The error is attached to the year box, not the day box, even though the day is what is
        ' wrong.
        Assert.Contains("numéro du jour soit incorrect", f.ErrorProviderN.GetError(f.txtNAnnee))
        Assert.Equal("", f.ErrorProviderN.GetError(f.txtNJour))
        Assert.Equal(-1, TypeFicheEnCours)
        Assert.False(bFicheValidee)
        ' The record list stays disabled, so the user cannot move to another sheet.
        Assert.False(f.lstNNumeroFiche.Enabled)
        ' Entry 1 is present after AfficheFicheNaissance(0), but its first-name field stays empty
        ' because nothing was copied into it.
        Assert.Equal("", ToutesLesFiches(1).Split(Chr(9))(4))
        Assert.False(File.Exists(NomFichier))
    End Sub

    ' Personnage principal absent : refusé pour un baptême, accepté pour un acte divers (type Z).
    <Fact>
    Public Sub PersonnagePrincipalVideSelonLeTypeDActe()
        NouveauFichier()
        Dim f As frmNaissance = Global.SaisieActe3.My.MyProject.Forms.frmNaissance
        TypeFicheEnCours = -1
        AfficheFicheNaissance(0)
        f.txtNJour.Text = "1" : f.txtNMois.Text = "1" : f.txtNAnnee.Text = "1700"
        f.txtNPrenomPereLui.Text = "pierre" : f.txtNNomPereLui.Text = "dupont" : f.txtNSexe.Text = "?"

        ' Act type index 0 requires a main person; index 3, the type Z, allows the sheet without
        ' one.
        f.txtNTypeActe.SelectedIndex = 0
        Assert.False(ValiderFicheNaissance(False))
        Assert.NotEqual("", f.ErrorProviderN.GetError(f.txtNNomLui))
        Assert.NotEqual("", f.ErrorProviderN.GetError(f.txtNPrenomLui))
        ' The surname is not filled with "..." because the first name is empty too.
        Assert.Equal("", f.txtNNomLui.Text)

        f.txtNTypeActe.SelectedIndex = 3
        Assert.True(ValiderFicheNaissance(False))
        Assert.Equal("Z", ToutesLesFiches(1).Split(Chr(9))(0))
    End Sub

    ' Prénom ou patronyme seul : l'autre champ reçoit "...", qui ne compte pas comme présence.
    <Fact>
    Public Sub PrenomOuPatronymeSeulEtPresence()
        Dim prenom As New TextBox, nom As New TextBox, err As New ErrorProvider
        ' Blank spaces count as empty, so the first name gets "..." once a surname is present.
        prenom.Text = "  " : nom.Text = "DUPONT"
        VerificationPrenomPatronymeNonNuls(prenom, nom)
        Assert.Equal("...", prenom.Text)
        Assert.True(VerificationPresencePersonnage(prenom, nom, err))

        prenom.Text = "Jean" : nom.Text = ""
        VerificationPrenomPatronymeNonNuls(prenom, nom)
        Assert.Equal("...", nom.Text)

        prenom.Text = "" : nom.Text = ""
        VerificationPrenomPatronymeNonNuls(prenom, nom)
        ' When both boxes are empty, neither is filled, so the presence check then fails.
        Assert.Equal("", prenom.Text & nom.Text)
        Assert.False(VerificationPresencePersonnage(prenom, nom, err))

        prenom.Text = "..." : nom.Text = "..."
        ' "..." on both sides counts as absent, and the error is set on the surname box.
        Assert.False(VerificationPresencePersonnage(prenom, nom, err))
        Assert.NotEqual("", err.GetError(nom))
    End Sub

    ' Quitter une fiche (demande = False) la range en mémoire sans écrire le fichier ;
    ' l'entête (fiche 0) n'est jamais remplacée.
    <Fact>
    Public Sub RangementSansEnregistrementEtEntetePreservee()
        NouveauFichier()
        ' A second record of 50 empty fields (49 tabs) is added. Fiche holds the edited values
        ' that validation copies into it.
        ReDim Preserve ToutesLesFiches(1)
        ToutesLesFiches(1) = New String(Chr(9), 49)
        NbFiche = 1
        For i As Integer = 0 To 49 : Fiche(i) = "" : Next
        Fiche(0) = "B" : Fiche(4) = "Jean"

        NoFicheEnCours = 1
        ' With False, the record is stored in memory only.
        ValiderToutesFiches(False)
        Assert.Equal("B", ToutesLesFiches(1).Split(Chr(9))(0))
        Assert.False(File.Exists(NomFichier))

        ' On the header, even with True, field 0 stays empty and field 2 keeps the town name, yet
        ' the file is written.
        NoFicheEnCours = 0
        ValiderToutesFiches(True)
        Assert.Equal("", ToutesLesFiches(0).Split(Chr(9))(0))
        Assert.Equal("Essaiville", ToutesLesFiches(0).Split(Chr(9))(2))
        Assert.True(File.Exists(NomFichier))
    End Sub

    ''' <summary>
    ''' Recursively clears text boxes, including those inside group boxes. Other containers are not
    ''' entered, so their boxes keep their text.
    ''' </summary>
    Private Sub EffacerFenetre(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If TypeOf c Is TextBox Then c.Text = ""
            If TypeOf c Is GroupBox Then EffacerFenetre(c)
        Next
    End Sub

End Class
