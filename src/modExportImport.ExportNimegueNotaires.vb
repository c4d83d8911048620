' Converts a SaisieActe data file into a Nimègue export file and holds three helpers that map one
' source record, fichebd, into the shared output record ficheNMDNimegue for notarial acts. The
' public routine checks that no file is open, asks for an input path, and reads the first line as
' a ';'-separated header whose first field must match the chosen act type. It then cleans the
' header into enteteSA, asks for an output path and hands both open streams to a per-type routine
' chosen by cas. In each helper, the summary in slot 62 is built from '.§'-terminated segments,
' trimmed, and stripped of its final '§'.
Imports System.Text
Imports System.IO
Imports SaisieActe3.modGeneral
Imports SaisieActe3.modOutils
Imports SaisieActe3.modDefinition

Partial Module modExportImport

    ' Tableau pour champs de l'entete de la ligne de donnée SA

    ' Tableau pour champs de l'entete de la ligne de donnée Nimegue

    Private Sub Exporter_Nimegue_ControleActe(ByVal fichebd() As String)
        ' Fills the ficheNMDNimegue slots for an act-control record from fichebd. The source pairs
        ' are swapped on the way: fichebd(7) goes to 12 and fichebd(6) goes to 13, and the same
        ' swap applies to 9/8, 11/10 and 13/12. Slot 63 is always set to "0". The code only writes
        ' slots; it never clears them.
        ficheNMDNimegue(12) = fichebd(7)
        ficheNMDNimegue(13) = fichebd(6)

        ' Adresse de l'établissement
        ficheNMDNimegue(18) = fichebd(32)
        ' Trim strips leading and trailing spaces, periods, commas and semicolons, but not ones
        ' inside the text. For example, " 3, rue Haute. " becomes "3, rue Haute".
        ficheNMDNimegue(18) = ficheNMDNimegue(18).Trim(CType(" .,;", Char()))
        ' Each cleaned address is then passed to EffacerDoublesEspaces. The same
        ' trim-then-EffacerDoublesEspaces pair is repeated for every address slot below.
        EffacerDoublesEspaces(ficheNMDNimegue(18))

        ficheNMDNimegue(31) = fichebd(9)
        ficheNMDNimegue(32) = fichebd(8)

        ' Adresse du Notaire
        ficheNMDNimegue(37) = fichebd(33)
        ficheNMDNimegue(37) = ficheNMDNimegue(37).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(37))

        ficheNMDNimegue(50) = fichebd(11)
        ficheNMDNimegue(51) = fichebd(10)

        ' Adresse du déclarant
        ficheNMDNimegue(52) = fichebd(34)
        ficheNMDNimegue(52) = ficheNMDNimegue(52).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(52))

        ficheNMDNimegue(53) = fichebd(13)
        ficheNMDNimegue(54) = fichebd(12)

        ' Adresse du 'Demandeur'
        ficheNMDNimegue(55) = fichebd(35)
        ficheNMDNimegue(55) = ficheNMDNimegue(55).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(55))

        ' The "Notaire : " prefix is written even when all three name parts are empty. In that
        ' case the summary still begins with "Notaire : ".
        ficheNMDNimegue(62) = "Notaire : " ' Tant pis pour les colonnes vides !

        ' A value of "..." in fichebd(4) is treated like an empty value. For example,
        ' fichebd(4)="Martin", fichebd(5)="Paul" and fichebd(31)="Lyon" give "Notaire : Martin
        ' Paul exerçant à Lyon.§".
        If fichebd(4) <> "..." Then ficheNMDNimegue(62) = ficheNMDNimegue(62) & fichebd(4)
        If fichebd(5) <> "" Then ficheNMDNimegue(62) = ficheNMDNimegue(62) & " " & fichebd(5)
        If fichebd(31) <> "" Then ficheNMDNimegue(62) = ficheNMDNimegue(62) & " exerçant à " & fichebd(31)
        ficheNMDNimegue(62) = ficheNMDNimegue(62) & ".§"

        Dim sNatureMinute As String = ""
        If fichebd(42) <> "" Then
            sNatureMinute = "Nature de l'enregistrement : " & fichebd(42) & ".§"
        End If
        Dim sNumMinute As String = ""
        If fichebd(20) <> "" Then
            sNumMinute = "Numéro de l'enregistrement : " & fichebd(20).ToString & ".§"
        End If
        Dim sPhoto As String = ""
        ' The photo reference is built from fichebd(21) and fichebd(43). Only one of the three If
        ' lines can match. With "P12" and "" it gives "Photo : P12.§". With both set, for example
        ' "P12" and "P13", it gives "Photo : P12, P13.§". When both are empty, sPhoto stays "".
        If fichebd(21) <> "" Or fichebd(43) <> "" Then
            If fichebd(21) <> "" And fichebd(43) = "" Then sPhoto = "Photo : " & fichebd(21) & ".§"
            If fichebd(21) = "" And fichebd(43) <> "" Then sPhoto = "Photo : " & fichebd(43) & ".§"
            If fichebd(21) <> "" And fichebd(43) <> "" Then sPhoto = "Photo : " & fichebd(21) & ", " & fichebd(43) & ".§"
        End If
        Dim Mavar As String = sNatureMinute & sNumMinute & sPhoto
        ' Segment order is notary, nature, number, photo, then the free text in fichebd(41). Each
        ' filled segment ends in ".§", so '§' marks the boundary between segments.
        ficheNMDNimegue(62) = ficheNMDNimegue(62) & Mavar & fichebd(41)
        ficheNMDNimegue(62) = ficheNMDNimegue(62).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(62))

        Mavar = ficheNMDNimegue(62)
        ' Trim does not remove '§', so a summary that ends on a segment still ends in ".§" and the
        ' '§' is removed here. For example, "...Photo : P12.§" becomes "...Photo : P12.". The
        ' Length test keeps an empty string from indexing at -1.
        If Mavar.Length > 0 Then If Mavar(Mavar.Length - 1) = "§"c Then Mavar = Mavar.Remove(Mavar.Length - 1, 1)
        ficheNMDNimegue(62) = Mavar

        ' Slot 63 is fixed at "0" for every record this helper produces.
        ficheNMDNimegue(63) = "0" ' Index FC
    End Sub

    ''' <summary>
    ''' Fills the ficheNMDNimegue slots for a miscellaneous notarial record (types N20 to N24). It
    ''' follows the same pattern as the partage helper below but has no slots 23 to 29 and no
    ''' other-beneficiary segment.
    ''' </summary>
    Private Sub Exporter_Nimegue_ActeNotarieDivers(ByVal fichebd() As String)
        ' Any code other than N20 to N24 leaves slot 3 holding whatever value it already had.
        Select Case fichebd(0)
            Case "N20" : ficheNMDNimegue(3) = "Vente"
            Case "N21" : ficheNMDNimegue(3) = "Obligation"
            Case "N22" : ficheNMDNimegue(3) = "Quittance"
            Case "N23" : ficheNMDNimegue(3) = "Affermage"
            Case "N24" : ficheNMDNimegue(3) = "Autre divers"
        End Select

        ' The notary name goes into slot 9 and also into the summary through sNomNotaire. Notary
        ' address parts are swapped on the way: fichebd(5) goes to 12 and fichebd(4) goes to 13.
        ficheNMDNimegue(9) = fichebd(44)    ' Nom Notaire
        ficheNMDNimegue(12) = fichebd(5)    ' Adresse Notaire
        ficheNMDNimegue(13) = fichebd(4)    ' Complément Adresse Notaire

        ficheNMDNimegue(14) = ""            ' Numéro Arrière Microfilm
        ficheNMDNimegue(15) = ""            ' Numéro Microfilm

        ' Slot 15 receives the name returned by ExtraireNomPhotoAD for the photo reference in
        ' fichebd(21), which overrides the empty value set just above.
        ficheNMDNimegue(15) = ExtraireNomPhotoAD(fichebd(21))
        ficheNMDNimegue(15) = ficheNMDNimegue(15).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(15))

        ficheNMDNimegue(16) = ""            ' colonne M
        ficheNMDNimegue(17) = ""            ' colonne M
        ficheNMDNimegue(18) = ""
        ' Unlike the other address slots, slot 18 is copied as is here, with no trim and no
        ' EffacerDoublesEspaces.
        ficheNMDNimegue(18) = fichebd(31)    ' Adresse Etude Notaire
        ficheNMDNimegue(19) = ""            ' Complement Adresse Etude Notaire
        ficheNMDNimegue(31) = fichebd(13)
        ficheNMDNimegue(32) = fichebd(12)
        ficheNMDNimegue(37) = fichebd(32)
        ' The four blocks below follow the same layout of three slots each: fichebd(24)/(23)/(37)
        ' go to 50–52, 26/25/38 go to 53–55, 28/27/39 go to 56–58, and 30/29/40 go to 59–61.
        ' Within each pair the two source fields are swapped, and only the third slot of each
        ' block is cleaned.
        ficheNMDNimegue(50) = fichebd(24)
        ficheNMDNimegue(51) = fichebd(23)
        ficheNMDNimegue(52) = fichebd(37)
        ficheNMDNimegue(52) = ficheNMDNimegue(52).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(52))

        ficheNMDNimegue(53) = fichebd(26)
        ficheNMDNimegue(54) = fichebd(25)
        ficheNMDNimegue(55) = fichebd(38)
        ficheNMDNimegue(55) = ficheNMDNimegue(55).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(55))

        ficheNMDNimegue(56) = fichebd(28)
        ficheNMDNimegue(57) = fichebd(27)
        ficheNMDNimegue(58) = fichebd(39)
        ficheNMDNimegue(58) = ficheNMDNimegue(58).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(58))

        ficheNMDNimegue(59) = fichebd(30)
        ficheNMDNimegue(60) = fichebd(29)
        ficheNMDNimegue(61) = fichebd(40)
        ficheNMDNimegue(61) = ficheNMDNimegue(61).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(61))

        ficheNMDNimegue(62) = ""            ' Resume de la minute
        Dim sNomNotaire As String = ""
        If fichebd(44) <> "" Then sNomNotaire = "Nom du notaire : " & fichebd(44) & ".§"
        Dim sNatureMinute As String = ""
        If fichebd(42) <> "" Then sNatureMinute = "Nature de la minute : " & fichebd(42) & ".§"
        Dim sNumMinute As String = ""
        If fichebd(20) <> "" Then sNumMinute = "Numéro de la minute : " & fichebd(20).ToString & ".§"
        Dim sPhoto As String = ""
        If fichebd(21) <> "" Or fichebd(43) <> "" Then
            If fichebd(21) <> "" And fichebd(43) = "" Then sPhoto = "Photo : " & fichebd(21) & ".§"
            If fichebd(21) = "" And fichebd(43) <> "" Then sPhoto = "Photo : " & fichebd(43) & ".§"
            If fichebd(21) <> "" And fichebd(43) <> "" Then sPhoto = "Photo : " & fichebd(21) & ", " & fichebd(43) & ".§"
        End If
        ' Here the notary name is the first segment of the summary, before nature, number and
        ' photo. The free text fichebd(41) is added last, with no separator.
        Dim Mavar As String = sNomNotaire & sNatureMinute & sNumMinute & sPhoto
        ficheNMDNimegue(62) = Mavar & fichebd(41)
        ficheNMDNimegue(62) = ficheNMDNimegue(62).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(62))

        Mavar = ficheNMDNimegue(62)   ' Detruire le § terminal
        ' This removes the '§' left at the end when fichebd(41) is empty. For example, "Numéro de
        ' la minute : 45.§" becomes "Numéro de la minute : 45.".
        If Mavar.Length > 0 Then If Mavar(Mavar.Length - 1) = "§"c Then Mavar = Mavar.Remove(Mavar.Length - 1, 1)
        ficheNMDNimegue(62) = Mavar

        ' As in the other helpers, slot 63 is set to "0".
        ficheNMDNimegue(63) = "0" ' Index FC
    End Sub

    ''' <summary>
    ''' Fills the ficheNMDNimegue slots for a partage-family record (types N10 to N14). It also
    ''' fills slots 23 to 29 and adds an other-beneficiary segment at the front of the summary.
    ''' </summary>
    Private Sub Exporter_Nimegue_ActeNotariePartage(ByVal fichebd() As String)
        Select Case fichebd(0)
            Case "N10" : ficheNMDNimegue(3) = "Testament"
            Case "N11" : ficheNMDNimegue(3) = "Partage"
            Case "N12" : ficheNMDNimegue(3) = "Inventaire"
            Case "N13" : ficheNMDNimegue(3) = "Donation"
            Case "N14" : ficheNMDNimegue(3) = "Autre partage"
        End Select

        ficheNMDNimegue(9) = fichebd(44)    ' Nom Notaire
        ficheNMDNimegue(12) = fichebd(5)    ' Adresse Notaire
        ficheNMDNimegue(13) = fichebd(4)    ' Complément Adresse Notaire

        ficheNMDNimegue(14) = ""            ' Numéro Arrière Microfilm
        ficheNMDNimegue(15) = ""            ' Numéro Microfilm

        ficheNMDNimegue(15) = ExtraireNomPhotoAD(fichebd(21))
        ficheNMDNimegue(15) = ficheNMDNimegue(15).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(15))

        ficheNMDNimegue(16) = ""            ' colonne M
        ficheNMDNimegue(17) = ""            ' colonne M
        ' Unlike the miscellaneous helper, this one trims the notary office address in slot 18 and
        ' passes it to EffacerDoublesEspaces.
        ficheNMDNimegue(18) = fichebd(31)    ' Adresse Etude Notaire
        ficheNMDNimegue(18) = ficheNMDNimegue(18).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(18))

        ficheNMDNimegue(19) = ""            ' Complement Adresse Etude Notaire
        ' Slots 23–25 and 27–29 take fichebd 13/12/32 and 15/14/35, with the same swap of each
        ' source pair.
        ficheNMDNimegue(23) = fichebd(13)
        ficheNMDNimegue(24) = fichebd(12)
        ficheNMDNimegue(25) = fichebd(32)
        ficheNMDNimegue(25) = ficheNMDNimegue(25).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(25))

        ficheNMDNimegue(27) = fichebd(15)
        ficheNMDNimegue(28) = fichebd(14)
        ficheNMDNimegue(29) = fichebd(35)
        ficheNMDNimegue(29) = ficheNMDNimegue(29).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(29))

        ficheNMDNimegue(50) = fichebd(24)
        ficheNMDNimegue(51) = fichebd(23)
        ficheNMDNimegue(52) = fichebd(37)
        ficheNMDNimegue(52) = ficheNMDNimegue(52).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(52))

        ficheNMDNimegue(53) = fichebd(26)
        ficheNMDNimegue(54) = fichebd(25)
        ficheNMDNimegue(55) = fichebd(38)
        ficheNMDNimegue(55) = ficheNMDNimegue(55).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(55))

        ficheNMDNimegue(56) = fichebd(28)
        ficheNMDNimegue(57) = fichebd(27)
        ficheNMDNimegue(58) = fichebd(39)
        ficheNMDNimegue(58) = ficheNMDNimegue(58).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(58))

        ficheNMDNimegue(59) = fichebd(30)
        ficheNMDNimegue(60) = fichebd(29)
        ficheNMDNimegue(61) = fichebd(40)
        ficheNMDNimegue(61) = ficheNMDNimegue(61).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(61))

        ficheNMDNimegue(62) = ""            ' Resume de la minute
        Dim sAutreBenef As String = ""
        ' The first beneficiary is printed as fichebd(17) then fichebd(16). For example, "Jeanne",
        ' "Roux" and relation "fille" give "Autre(s) bénéficiaire(s) : Jeanne Roux (fille)§". A
        ' period is added only when a second beneficiary, from fichebd(19)/(18) plus fichebd(47),
        ' follows: "..., Pierre Roux (fils).§".
        If fichebd(17) <> "" Or fichebd(16) <> "" Then
            sAutreBenef = "Autre(s) bénéficiaire(s) : " & fichebd(17) & " " & fichebd(16)
            If fichebd(36) <> "" Then sAutreBenef = sAutreBenef & " (" & fichebd(36) & ")"
            If fichebd(19) <> "" Or fichebd(18) <> "" Then
                sAutreBenef = sAutreBenef & ", " & fichebd(19) & " " & fichebd(18)
                If fichebd(47) <> "" Then sAutreBenef = sAutreBenef & " (" & fichebd(47) & ")"
                sAutreBenef = sAutreBenef & "."
            End If
            sAutreBenef = sAutreBenef & "§"
        End If
        Dim sNomNotaire As String = ""
        If fichebd(44) <> "" Then sNomNotaire = "Nom du notaire : " & fichebd(44) & ".§"
        Dim sNatureMinute As String = ""
        If fichebd(42) <> "" Then sNatureMinute = "Nature de la minute : " & fichebd(42) & ".§"
        Dim sNumMinute As String = ""
        If fichebd(20) <> "" Then sNumMinute = "Numéro de la minute : " & fichebd(20).ToString & ".§"
        Dim sPhoto As String = ""
        If fichebd(21) <> "" Or fichebd(43) <> "" Then
            If fichebd(21) <> "" And fichebd(43) = "" Then sPhoto = "Photo : " & fichebd(21) & ".§"
            If fichebd(21) = "" And fichebd(43) <> "" Then sPhoto = "Photo : " & fichebd(43) & ".§"
            If fichebd(21) <> "" And fichebd(43) <> "" Then sPhoto = "Photo : " & fichebd(21) & ", " & fichebd(43) & ".§"
        End If
        Dim Mavar As String = sAutreBenef & sNomNotaire & sNatureMinute & sNumMinute & sPhoto
        ' The trailing ". " is added only to be trimmed away on the next line. If fichebd(41) is
        ' empty, the string ends "§. ", Trim leaves it ending in '§', and the next step removes
        ' that '§'.
        ficheNMDNimegue(62) = Mavar & fichebd(41) & ". "
        ficheNMDNimegue(62) = ficheNMDNimegue(62).Trim(CType(" .,;", Char()))
        EffacerDoublesEspaces(ficheNMDNimegue(62))

        Mavar = ficheNMDNimegue(62)   ' Detruire le § terminal
        ' The Length guard covers an empty summary, where every segment and fichebd(41) were
        ' empty.
        If Mavar.Length > 0 Then If Mavar(Mavar.Length - 1) = "§"c Then Mavar = Mavar.Remove(Mavar.Length - 1, 1)
        ficheNMDNimegue(62) = Mavar

        ficheNMDNimegue(63) = "0" ' Index FC
    End Sub

    ' ===========================================================================================
    ' Objet : Importer un fichier de donnée et l'exporter au format Nimègue 
    ' ===========================================================================================
    Public Sub Exporter_Nimegue_SA(ByVal cas As Integer)
        ' Runs one SA-to-Nimègue conversion for the act type chosen by cas (1 to 8). On every
        ' cancelled or rejected path it shows a message and closes any stream already opened. Any
        ' other value of cas gets an empty title, passes the header check and writes an empty
        ' output file.
        Dim StreamFsaIn As StreamReader = Nothing
        Dim StreamFnimOut As StreamWriter = Nothing
        Dim FichierSAIn As String = Nothing
        Dim FichierNimOut As String = Nothing
        Dim Titre As String = Nothing
        Dim DecimalAFixer As Boolean = False
        Dim NumLigneTraitee As Integer
        Dim nbChamps As Integer = 13

        '--> Test si aucune fiche en cours sinon sortie immédiate
        If boolFichierOuvert = True Then
            ' The conversion is refused while boolFichierOuvert is True, before any dialog is
            ' shown.
            Chaine = "Cette opération de conversion fichier SA vers Nimègue doit se faire alors" + vbCrLf
            Chaine = Chaine + "q'aucun fichier n'est ouvert..."
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK)
            Exit Sub
        End If

        Titre = ""
        ' DefaultExt and Filter are assigned here, just before the file-selection calls.
        DefaultExt = "txt"
        Filter = "Fichiers (*.txt)|*.txt|Tous les fichiers  (*.*)|*.*"
        Dim SnAnnee As Integer
        Dim SnAnneeMax As Integer
        Select Case cas
            Case 1
                Titre = "Conversion du format SaisieActe->Nimègue des Naissances/Baptêmes"
            Case 2
                Titre = "Conversion du format SaisieActe->Nimègue des Mariages"
            Case 3
                Titre = "Conversion du format SaisieActe->Nimègue des Sépultures/Décès"
            Case 4
                Titre = "Conversion du format SaisieActe->Nimègue des Contrats de mariage"
            Case 5
                Titre = "Conversion du format SaisieActe->Nimègue des Partage"
            Case 6
                Titre = "Conversion du format SaisieActe->Nimègue des Controles Acte"
            Case 7
                Titre = "Conversion du format SaisieActe->Nimègue des Recensements"
            Case 8
                Titre = "Conversion du format SaisieActe->Nimègue des Notaires Divers"
        End Select
        ' ChoisirRepertoireLecture returns Nothing when no input file is chosen, and the
        ' conversion stops there.
        FichierSAIn = ChoisirRepertoireLecture(Titre)
        If FichierSAIn = Nothing Then
            Chaine = "La conversion SA->Nimegue est annulée !"
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        '--> Lecture de la première ligne de donnée
        StreamFsaIn = New StreamReader(FichierSAIn, System.Text.Encoding.UTF8)

        ' A file with no lines gives Nothing from ReadLine and is treated as a cancellation.
        Chaine = StreamFsaIn.ReadLine
        If Chaine Is Nothing Then
            StreamFsaIn.Close()
            Chaine = "La conversion SA->Nimegue est annulée !"
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The first line is the header. Its fields are separated by ';'.
        sChamps = Chaine.Split(CType(";", Char))

        '--> Test si format adapté au type d'acte choisi
        Dim bError As Boolean = False
        ' String.Compare here is case-sensitive and needs an exact match. For example, "Mariage"
        ' in field 0 is rejected for cas 2.
        Select Case cas
            Case 1
                If String.Compare(sChamps(0), "NAISSANCE") <> 0 Then bError = True
            Case 2
                If String.Compare(sChamps(0), "MARIAGE") <> 0 Then bError = True
            Case 3
                If String.Compare(sChamps(0), "DECES") <> 0 Then bError = True
            Case 4
                If String.Compare(sChamps(0), "CONTRAT MARIAGE") <> 0 Then bError = True
            Case 5
                If String.Compare(sChamps(0), "PARTAGE") <> 0 Then bError = True
            Case 6
                If String.Compare(sChamps(0), "CONTROLE ACTE") <> 0 Then bError = True
            Case 7
                If String.Compare(sChamps(0), "RECENSEMENT") <> 0 Then bError = True
            Case 8
                If String.Compare(sChamps(0), "DIVERS NOTAIRE") <> 0 Then bError = True
        End Select
        If bError = True Then
            Chaine = "La première ligne du fichier importé n'est pas conforme" + vbCrLf
            Chaine = Chaine + "avec le type d'acte qui a été choisi !" + vbCrLf + vbCrLf
            Chaine = Chaine + "La conversion SA->Nimègue a été annulée."
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            StreamFsaIn.Close()
            Exit Sub
        End If

        'Initalisation
        For i As Integer = 0 To 49
            enteteSA(i) = ""
        Next i

        '-- Transfert des données dans la table de donnée 
        ' Nettoyage des champs (supprime les espaces et points inutiles...)
        For i As Integer = 0 To nbChamps - 1
            ' The header must have at least nbChamps (13) fields, or indexing sChamps throws. Only
            ' fields 0 to 12 are trimmed and passed to EffacerDoublesEspaces.
            sChamps(i) = sChamps(i).Trim(CType(" .,;", Char()))
            EffacerDoublesEspaces(sChamps(i))
        Next i
        ' Header fields are rearranged into enteteSA slots: field 3 goes to 4, field 4 goes to 11,
        ' field 5 goes to 7, and so on. Fields 0 and 12 are not copied, and slot 0 is set to "X".
        ' All 50 slots were emptied just above, so no values carry over from an earlier run.
        enteteSA(0) = "X"                  ' Création de l'enregistrement
        enteteSA(1) = sChamps(1)
        enteteSA(2) = sChamps(2)
        enteteSA(4) = sChamps(3)
        enteteSA(11) = sChamps(4)
        enteteSA(7) = sChamps(5)
        enteteSA(12) = sChamps(6)
        enteteSA(6) = sChamps(7)
        enteteSA(14) = sChamps(8)
        enteteSA(10) = sChamps(9)
        enteteSA(37) = sChamps(10)
        enteteSA(41) = sChamps(11)

        ' The suggested output name replaces every ".txt" in the path. For example, "naiss.txt"
        ' becomes "naiss_Nimegue.txt", which ChoisirRepertoireEcriture may then change or cancel.
        FichierNimOut = FichierSAIn.Replace(".txt", "_Nimegue.txt")
        FichierNimOut = ChoisirRepertoireEcriture(FichierNimOut, "")
        If FichierNimOut = Nothing Then
            Chaine = "La conversion SA->Nimegue est annulée !"
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            StreamFsaIn.Close()
            Exit Sub
        End If
        ' The output is written in the system default encoding, while the input was read as UTF-8.
        ' The False argument overwrites any existing file.
        StreamFnimOut = New StreamWriter(FichierNimOut, False, System.Text.Encoding.Default)

        ' The year bounds start at opposite extremes, 10000 and -10000, and are passed to the
        ' per-type routine.
        SnAnnee = 10000 ' C'est fait pour...
        SnAnneeMax = -10000 ' C'est fait pour...
        ' Each routine reads the remaining lines of StreamFsaIn, writes to StreamFnimOut and
        ' returns a count. A result of -1 suppresses the success message.
        Select Case cas
            Case 1
                NumLigneTraitee = Exporter_Nimegue_SA_Naissance(cas, StreamFsaIn, StreamFnimOut, SnAnnee, SnAnneeMax)
                If NumLigneTraitee <> -1 Then
                    Chaine = NumLigneTraitee.ToString + " fiches de type 'Naissance' ont été converties avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 2
                NumLigneTraitee = Exporter_Nimegue_SA_Mariage(cas, StreamFsaIn, StreamFnimOut, SnAnnee, SnAnneeMax)
                If NumLigneTraitee <> -1 Then
                    Chaine = NumLigneTraitee.ToString + " fiches de type 'Mariage' ont été converties avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 3
                NumLigneTraitee = Exporter_Nimegue_SA_Deces(cas, StreamFsaIn, StreamFnimOut, SnAnnee, SnAnneeMax)
                If NumLigneTraitee <> -1 Then
                    Chaine = NumLigneTraitee.ToString + " fiches de type 'Décès' ont été converties avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 4
                ' Marriage contracts (cas 4) use the same routine as marriages, with cas passed
                ' along.
                NumLigneTraitee = Exporter_Nimegue_SA_Mariage(cas, StreamFsaIn, StreamFnimOut, SnAnnee, SnAnneeMax)
                If NumLigneTraitee <> -1 Then
                    Chaine = NumLigneTraitee.ToString + " fiches de type 'Contrat de Mariage' ont été converties avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 5
                NumLigneTraitee = Exporter_Nimegue_SA_NotariePartage(cas, StreamFsaIn, StreamFnimOut, SnAnnee, SnAnneeMax)
                If NumLigneTraitee <> -1 Then
                    Chaine = NumLigneTraitee.ToString + " fiches de type 'Notaire Partage' ont été converties avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 6
                NumLigneTraitee = Exporter_Nimegue_SA_ControleActe(cas, StreamFsaIn, StreamFnimOut, SnAnnee, SnAnneeMax)
                If NumLigneTraitee <> -1 Then
                    Chaine = NumLigneTraitee.ToString + " fiches de type 'Controle Acte' ont été converties avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 7
                NumLigneTraitee = Exporter_Nimegue_SA_Recensement(cas, StreamFsaIn, StreamFnimOut, SnAnnee, SnAnneeMax)
                If NumLigneTraitee <> -1 Then
                    Chaine = NumLigneTraitee.ToString + " fiches de type 'Recensement' ont été converties avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 8
                NumLigneTraitee = Exporter_Nimegue_SA_DiversNotaire(cas, StreamFsaIn, StreamFnimOut, SnAnnee, SnAnneeMax)
                If NumLigneTraitee <> -1 Then
                    Chaine = NumLigneTraitee.ToString + " fiches de type 'Divers Notaire' ont été converties avec succès."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
        ' Both streams are closed once the selected routine returns, whatever the result.
        StreamFsaIn.Close()
        StreamFnimOut.Close()

    End Sub
End Module
