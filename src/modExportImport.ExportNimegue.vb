Partial Module modExportImport

#Region "Variables"

    'VARIABLES UTILISEES AU CHARGEMENT

    'VARIABLES UTILISEES POUR L'EXPORT NIMEGUE
#End Region

#Region "Actes notariés (3.4.1.1 et 3.4.1.2)"
    '==================================================================================================
    '3.4.1.1 - Format SZ3 spécifique aux "Actes notariés divers"
    '3.4.1.2 - Format SZ3 spécifique aux "Actes notariés de partage"
    '==================================================================================================

    'GERER LES DONNEES POUR LES ACTES DE VENTE OU D'OBLIGATION OU DE QUITTANCE
    'Fonction liée au chargement d'un format SZ3 spécifique aux "Divers chez notaire" = type d'acte = N20|N21|N22|N23|N24
    '3.4.1.1 - GRAND REMANIEMENT EFFECTUE (Le 02/04/2009 / V3.4.1.1)
    Private Function Importer_SA_DiversNotaire(SR As System.IO.StreamReader) As Integer
        Dim i As Integer
        Dim chdDat As String
        Dim typacte As String
        Dim nbfich As Integer
        Dim ctrl, nbChpSA As Integer

        nbfich = NbFiche 'On mémorise le nombre de fiches au départ du fichier
        nbChpSA = 29
        compt_bonneligne = 0
        compt_mauvaise = 0

        'On met la fiche au format SA
        Do While SR.EndOfStream <> True
            ' ficheSA is module-level and reused for every line, and only some slots are filled
            ' below. Clearing all 50 slots keeps values from the previous line out of this record.
            For i = 0 To 49
                ficheSA(i) = ""
            Next i
            'ligne par ligne
            chdDat = SR.ReadLine
            sChamps = chdDat.Split(CChar(";"))
            ' The line is split on every ";" with no quoting, so the count is the raw number of
            ' pieces. An empty line gives one empty field, and a line is kept only with exactly
            ' nbChpSA (29) fields.
            ctrl = UBound(sChamps) + 1

            For i = 0 To ctrl - 1
                EffacerDoublesEspaces(sChamps(i)) 'Correction des doubles espaces
            Next

            typacte = Nothing
            If String.Compare(sChamps(0), "Vente") = 0 Then typacte = "N20" 'Vente
            If String.Compare(sChamps(0), "Obligation") = 0 Then typacte = "N21" 'Obligation
            If String.Compare(sChamps(0), "Quittance") = 0 Then typacte = "N22" 'Quittance
            If String.Compare(sChamps(0), "Affermage") = 0 Then typacte = "N23" 'Affermage
            If String.Compare(sChamps(0), "Autres") = 0 Then typacte = "N24" 'Autres
            'Prise en compte des autres cas
            If sChamps(0).Contains("Autre") Then typacte = "N24"

            'Cas de non prise en compte de la ligne
            If (Not (ctrl = nbChpSA)) Or (String.Compare(typacte, Nothing) = 0) Then
                ' compt_bonneligne counts every line read, kept or rejected, so adding 1 gives the
                ' 1-based line number of the current line.
                Chaine = "La " + (compt_bonneligne + 1).ToString + "ème ligne du fichier importé n'est pas conforme" + vbCrLf
                Chaine = Chaine + "avec le type d'acte qui a été choisi !" + vbCrLf
                Chaine = Chaine + "Elle ne sera donc pas prise en compte..." + vbCrLf + vbCrLf
                If Not (ctrl = nbChpSA) Then Chaine = Chaine + "Le nombre de sChamps est incorrect : " + ctrl.ToString + " / " + nbChpSA.ToString + vbCrLf
                If (String.Compare(typacte, Nothing) = 0) Then Chaine = Chaine + "Le type d'acte est incorrect." + vbCrLf
                Chaine = Chaine + vbCrLf + "La ligne concernée est :" + vbCrLf + vbCrLf
                Chaine = Chaine + chdDat
                MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Counted as a line read as well as a rejection, so line numbers in later messages
                ' stay right.
                compt_bonneligne = compt_bonneligne + 1
                compt_mauvaise = compt_mauvaise + 1
            Else
                'Cas de la prise en compte de la ligne 
                NbFiche = NbFiche + 1
                NoFicheEnCours = NbFiche
                compt_bonneligne = compt_bonneligne + 1
                ' Grows the record table by one slot and keeps earlier records. Valid indexes are
                ' 0 to NbFiche.
                ReDim Preserve ToutesLesFiches(NbFiche)

                ' File columns do not map to record slots in order: slot 4 is copied as is, and
                ' slots not listed here stay empty.
                ficheSA(0) = typacte 'N20|N21|N22|N23|N24
                ficheSA(1) = sChamps(1) 'NUMERISATION
                ficheSA(2) = sChamps(2) 'JJMMAAAA-min
                ficheSA(3) = sChamps(3) 'JJMMAAAA-max
                ficheSA(4) = sChamps(4) 'Unused
                ficheSA(5) = sChamps(5) 'Signatures - presence (OUI/NON)
                ficheSA(31) = sChamps(6) 'Signatures - Vendeurs, créanciers…
                ficheSA(12) = sChamps(7) 'PERSONNES
                ficheSA(13) = sChamps(8) 'Personnes - type (Actants/Absents/Vendeurs/Témoins/Domestiques/Indéterminés/Autres)
                ficheSA(32) = sChamps(9) 'Personnes - unused
                ficheSA(23) = sChamps(10) 'COMMENTAIRES
                ficheSA(24) = sChamps(11) 'PRESENTATION ACTE
                ficheSA(37) = sChamps(12) 'Presentation acte libre
                ficheSA(25) = sChamps(13) 'CONCLUSION DU PRISAGE
                ficheSA(26) = sChamps(14) 'Conclusion du prisage libre
                ficheSA(38) = sChamps(15) 'Mobilier indéterminé
                ficheSA(27) = sChamps(16) 'PROFESSIONS
                ficheSA(28) = sChamps(17) 'Professions
                ficheSA(39) = sChamps(18) 'Professions libres
                ficheSA(29) = sChamps(19) 'LIEUX
                ficheSA(30) = sChamps(20) 'Lieux
                ficheSA(40) = sChamps(21) 'Lieux libres
                ficheSA(20) = sChamps(22) 'INSEE
                ficheSA(43) = sChamps(23) 'ANALYSES : Nom officier public
                ficheSA(21) = sChamps(24) 'REFERENCE
                ficheSA(44) = sChamps(25) 'ANALYSES : Référence biblio
                ficheSA(42) = sChamps(26) 'R° ou V°
                ficheSA(41) = sChamps(27) 'Numéro de page
                ficheSA(48) = sChamps(28) 'Commentaires libres 8(Issu de la colonne BD d'Access)

                'FiN de la création de la fiche en sZ3
                'On écrit la fiche SZ3 qui en résulte dans le tableau des fiches 
                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, ficheSA)

                'On affiche la fiche SZ3 pour la corriger éventuellement
                Fiche = ToutesLesFiches(NoFicheEnCours).Split(vbTab)
                AfficheFicheNotaire2(NoFicheEnCours)

                'Pour contrôler la fiche SZ3 notariés
                If Not ValiderFicheNotaire2(True) Then
                    Chaine = "Un champ de la " + compt_bonneligne.ToString + "ème ligne du fichier importé" + vbCrLf
                    Chaine = Chaine + "n'est pas conforme avec les spécifications !" + vbCrLf + vbCrLf
                    Chaine = Chaine + "Corrigez le et validez la fiche."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ' ShowDialog cannot open a form that is already visible, so the form is hidden
                    ' first to let it reopen as a modal correction window.
                    If frmNotaire2.Visible Then frmNotaire2.Visible = False
                    bFenetreModale = True
                    frmNotaire2.ShowDialog()
                End If

                'On reconstitue la fiche SZ3 avec ses modifications
                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, Fiche)

            End If

        Loop
        ' The reader is closed here, so the caller must not read from it afterwards.
        SR.Close()
        ' Returns the number of accepted lines: every line read minus the rejected ones. With 10
        ' lines read and 3 rejected, the result is 7.
        Importer_SA_DiversNotaire = compt_bonneligne - compt_mauvaise 'Fichier importé avec succès
    End Function

#End Region

#Region "Export Nimègue"

    'EXPORT NIMEGUE / CREUSE
    '***********************

    '=> Fonction แ supprimer dans les prochaines versions <=

    '******************************************************************************************************************
    'Fonction ajoutée le 16/11/2011 pour extraire le nom de la photo quand on importe un fichier d'origine du conseil général de la CREUSE  (Use : limiter le chemin d'accès)
    Private Function ExtraireNomPhotoAD(ByRef refphoto As String) As String
        ' When "FRAD023" is absent, the input is returned and refphoto is left unchanged.
        Dim refphotoVB0 As String = Nothing
        If refphoto.IndexOf("FRAD023") < 0 Then
            ExtraireNomPhotoAD = refphoto
        Else
            Dim Index, Longueur As Integer
            Index = refphoto.IndexOf("FRAD023")
            Longueur = refphoto.LastIndexOf("_") + 4
            ' Takes the text from "FRAD023" through the four characters after the last "_". With
            ' "FRAD023" at 0 and the last "_" at 10, Longueur is 14 and the substring covers
            ' positions 0 to 14.
            refphotoVB0 = refphoto.Substring(Index, Longueur - Index + 1)
            ' refphoto is ByRef: the caller's string loses the extracted name and all its commas,
            ' and the extracted name is returned.
            refphoto = refphoto.Replace(refphotoVB0, "")
            If refphoto.Contains(",") Then refphoto = refphoto.Replace(",", "")
            ExtraireNomPhotoAD = refphotoVB0
        End If
    End Function

    'Fonction lancée à partir de "mnuFExportNimegue_Click (frmMenu)" ; Réunit tous les exports Nimègue
    '==================================================================================================
    Public Sub Exporter_Nimegue_Tous()
        Dim NbActesTotal, i As Integer
        Dim NbNaissances, NbMariages, NbDeces, NbRecensements, NbControleActe, NbNotarieDivers, NbNotariePartage, NbMarChammont, NbMarContrat As Integer
        NbActesTotal = 0 : NbNaissances = 0 : NbMariages = 0 : NbDeces = 0 : NbRecensements = 0 : NbControleActe = 0 : NbNotarieDivers = 0 : NbNotariePartage = 0 : NbMarChammont = 0 : NbMarContrat = 0

        'On cartographie les fiches par type
        For i = 1 To NbFiche
            Fiche = ToutesLesFiches(i).Split(vbTab)
            ' Comparisons are case-sensitive, which is why both "b" and "B" are listed.
            If Fiche(0) = "b" Or Fiche(0) = "B" Or Fiche(0) = "N" Or Fiche(0) = "R" Or Fiche(0) = "Z" Then
                '1 = Naissance
                NbNaissances = NbNaissances + 1 : NbActesTotal = NbActesTotal + 1
            ElseIf Fiche(0) = "m" Or Fiche(0) = "M" Or Fiche(0) = "C" Or Fiche(0) = "V" Or Fiche(0) = "H" Or Fiche(0) = "F" Or Fiche(0) = "P" Or Fiche(0) = "Y" Then
                '2 = Mariage classique
                NbMariages = NbMariages + 1 : NbActesTotal = NbActesTotal + 1
            ElseIf Fiche(0) = "O" Then
                '8 = Contrat de mariage
                NbMarContrat = NbMarContrat + 1 : NbActesTotal = NbActesTotal + 1
            ElseIf Fiche(0) = "s" Or Fiche(0) = "S" Or Fiche(0) = "D" Or Fiche(0) = "T" Or Fiche(0) = "W" Or Fiche(0) = "MPF" Then
                '3 = Décès
                NbDeces = NbDeces + 1 : NbActesTotal = NbActesTotal + 1
            ElseIf Fiche(0) = "Re" Or Fiche(0) = "RE" Then
                '4 = Recensement
                NbRecensements = NbRecensements + 1 : NbActesTotal = NbActesTotal + 1
            ElseIf Fiche(0) = "N30" Or Fiche(0) = "CAN" Then
                '5 = Controle d'acte
                NbControleActe = NbControleActe + 1 : NbActesTotal = NbActesTotal + 1
            ElseIf Fiche(0) = "N20" Or Fiche(0) = "N21" Or Fiche(0) = "N22" Or Fiche(0) = "N23" Or Fiche(0) = "N24" Then
                '6 = Acte notarié Divers
                NbNotarieDivers = NbNotarieDivers + 1 : NbActesTotal = NbActesTotal + 1
            ElseIf Fiche(0) = "N10" Or Fiche(0) = "N11" Or Fiche(0) = "N12" Or Fiche(0) = "N13" Or Fiche(0) = "N14" Then
                '7 = Acte notarié de partage
                NbNotariePartage = NbNotariePartage + 1 : NbActesTotal = NbActesTotal + 1
            End If
        Next i

        'On affiche le nombre des différents types d'actes
        Chaine = "Conversion au format Nimègue de : " + vbCrLf
        '******************************************************************************************************************
        'Modifications du 09/02/2015 : Suite à la demande de rendre plus "visible" les fichiers exportés, ajout pour des raisons d'affichage du caractère "-" pour les listes de types d'actes
        'On affiche le nombre des différents types d'actes / V3.4.2.3
        If NbNaissances <> 0 Then Chaine += " - " & NbNaissances & " Naissances" + vbCrLf
        If NbMariages <> 0 Then Chaine += " - " & NbMariages & " Mariages" + vbCrLf
        If NbDeces <> 0 Then Chaine += " - " & NbDeces & " Décès" + vbCrLf
        If NbRecensements <> 0 Then Chaine += " - " & NbRecensements & " Recensements" + vbCrLf
        If NbControleActe <> 0 Then Chaine += " - " & NbControleActe & " Contrôles d'acte" + vbCrLf
        If NbNotarieDivers <> 0 Then Chaine += " - " & NbNotarieDivers & " Actes notariés divers" + vbCrLf
        If NbNotariePartage <> 0 Then Chaine += " - " & NbNotariePartage & " Actes notariés de partage" + vbCrLf
        If NbMarContrat <> 0 Then Chaine += " - " & NbMarContrat & " Contrats de mariage" + vbCrLf
        Chaine += " soit " & NbActesTotal & " actes en tout"
        MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        'Lancer les exports automatiquement
        If NbNaissances <> 0 Then Exporter_Nimegue(1)
        If NbMariages <> 0 Then Exporter_Nimegue(2)
        If NbDeces <> 0 Then Exporter_Nimegue(3)
        If NbRecensements <> 0 Then Exporter_Nimegue(4)
        If NbControleActe <> 0 Then Exporter_Nimegue(5)
        If NbNotarieDivers <> 0 Then Exporter_Nimegue(6)
        If NbNotariePartage <> 0 Then Exporter_Nimegue(7)
        If NbMarContrat <> 0 Then Exporter_Nimegue(8)
    End Sub

    Public Sub Exporter_Nimegue(ByVal type As Integer)

        Dim img() As String = New String(49) {}
        Dim DateDebut, DateFin As String
        Dim NomCommune, NomFichier, NouveauNom As String

        'Initialisations
        NomFichier = Nothing
        NouveauNom = Nothing
        NomCommune = Nothing

        Dim objFile As System.Windows.Forms.SaveFileDialog = New SaveFileDialog
        Dim objectVersion As String = String.Format("{0}", My.Application.Info.Version.ToString())
        Dim i, j As Integer
        Dim sw1 As System.IO.StreamWriter = Nothing
        Dim DateMin As String = Nothing
        Dim DateMax As String = Nothing

        'Initialisation du fichier à lire
        NomFichier = NomFichierUtilise
        DatesMinEtMax(DateMin, DateMax)
        ' Builds a placeholder name, then the Select below swaps ".sz3" for the export suffix.
        ' "Paroisse.sz3" with dates 1700 and 1750 becomes
        ' "Paroisse#UVWXYZ_1700_1750#Export_Naissance_Nimegue.txt".
        NomFichier = Strings.Replace(NomFichier, ".sz3", "#UVWXYZ_" + DateMin + "_" + DateMax + "#.sz3", 1, -1, CompareMethod.Text)

        'Section propre au contexte
        Select Case type
            Case 1
                NomFichier = NomFichier.Replace(".sz3", "Export_Naissance_Nimegue.txt")
                NbChampsNimegue = 30
            Case 2
                NomFichier = NomFichier.Replace(".sz3", "Export_Mariage_Nimegue.txt")
                NbChampsNimegue = 60
            Case 3
                NomFichier = NomFichier.Replace(".sz3", "Export_Deces_Nimegue.txt")
                NbChampsNimegue = 38
            Case 4
                NomFichier = NomFichier.Replace(".sz3", "Export_Recensement_Nimegue.txt")
                NbChampsNimegue = 64
            Case 5
                NomFichier = NomFichier.Replace(".sz3", "Export_ControleActe_Nimegue.txt")
                NbChampsNimegue = 64
            Case 6
                NomFichier = NomFichier.Replace(".sz3", "Export_NotarieDivers_Nimegue.txt")
                NbChampsNimegue = 64
            Case 7
                NomFichier = NomFichier.Replace(".sz3", "Export_NotariePartage_Nimegue.txt")
                NbChampsNimegue = 64
            Case 8
                NomFichier = NomFichier.Replace(".sz3", "Export_ContratMariage_Nimegue.txt")
                NbChampsNimegue = 60
        End Select
        ' The export line has NbChampsNimegue + 1 fields (indexes 0 to NbChampsNimegue), so a
        ' birth line has 31 fields.
        ReDim ficheNMDNimegue(0 To NbChampsNimegue)
        ' False overwrites any earlier file with this temporary name. Encoding.Default writes in
        ' the system ANSI code page.
        sw1 = New System.IO.StreamWriter(NomFichier, False, System.Text.Encoding.Default)
        comptage = 0

        ' Starts at 1 because record 0 is the guide and is never exported.
        For i = 1 To NbFiche 'NbFiche=variable globale / En partant de la première fiche (#0 = Guide)
            img = ToutesLesFiches(i).Split(vbTab)

            'Suppression des ";" et remplacement des "&gt;" par ">"
            For j = 0 To 49
                ' ";" is the output separator, so it is turned into "," inside fields. Each record
                ' must split into at least 50 pieces.
                img(j) = img(j).Replace(";"c, ","c)
                img(j) = img(j).Replace("&gt;", ">")
                ' "§" is carried as "$" while the record is built. The Replace before writing
                ' turns every "$" in the line back into "§".
                img(j) = img(j).Replace("§", "$")
                img(j) = img(j).Replace("{", "(")
                img(j) = img(j).Replace("}", ")")
            Next j

            'Effacer tous les champs
            For j = 0 To NbChampsNimegue
                ' ficheNMDNimegue is module-level and reused, so every slot is emptied before each
                ' record.
                ficheNMDNimegue(j) = ""
            Next j

            'Sélectionner le type d'acte adapté
            Select Case type
                Case 1
                    If img(0) <> "b" And img(0) <> "B" And img(0) <> "N" And img(0) <> "R" And img(0) <> "Z" Then Continue For
                Case 2
                    If img(0) <> "m" And img(0) <> "M" And img(0) <> "C" And img(0) <> "V" And img(0) <> "H" And img(0) <> "F" And img(0) <> "P" And img(0) <> "Y" Then Continue For
                Case 8
                    If img(0) <> "O" Then Continue For
                Case 3
                    If img(0) <> "s" And img(0) <> "S" And img(0) <> "D" And img(0) <> "T" And img(0) <> "W" And img(0) <> "MPF" Then Continue For
                Case 4
                    If img(0) <> "Re" And img(0) <> "RE" Then Continue For
                Case 5
                    If img(0) <> "N30" And img(0) <> "CAN" Then Continue For
                Case 6
                    If img(0) <> "N20" And img(0) <> "N21" And img(0) <> "N22" And img(0) <> "N23" And img(0) <> "N24" Then Continue For
                Case 7
                    If img(0) <> "N10" And img(0) <> "N11" And img(0) <> "N12" And img(0) <> "N13" And img(0) <> "N14" Then Continue For
            End Select

            'Calcul commun pour les différents type d'actes
            DateDebut = "" : DateFin = "" : NomCommune = ""
            CalculerDateNimegue(img, DateDebut, DateFin, type)

            'Calcul du nom de la commune à partir de son code Insee
            If NbCommune = 0 Then 'On travaille avec un fichier de type EY99
                NomCommune = FicheEntete(2)
            Else 'On travaille avec un fichier de type EY
                For j = 0 To NbCommune
                    If img(49) = InseeCommune(j) Then NomCommune = sNomCommune(j)
                Next j
                ' NomCommune was reset to "", and a VB string comparison treats "" as equal to
                ' Nothing, so this is true when no code matched.
                If NomCommune = Nothing Then
                    NomCommune = FicheEntete(2)
                End If
            End If

            'Code spécifique à chaque type d'acte
            Select Case type
                Case 1 'Naissance
                    ficheNMDNimegue(0) = "NIMEGUEV3"
                    ficheNMDNimegue(1) = img(49)
                    ficheNMDNimegue(2) = NomCommune
                    ficheNMDNimegue(3) = "Naissance"
                    ficheNMDNimegue(4) = "Creuse"
                    ficheNMDNimegue(5) = "N"
                    ' Slot 6 takes the end date and slot 7 the start date. This order holds for
                    ' every type below.
                    ficheNMDNimegue(6) = DateFin
                    ficheNMDNimegue(7) = DateDebut
                    ficheNMDNimegue(8) = img(43)
                    Exporter_Nimegue_Naissance(img)
                    ' comptage counts only records actually written, and it becomes part of the
                    ' final file name.
                    comptage = comptage + 1
                ' Marriage contracts use the classic marriage header, including code "M".
                Case 2, 8 'Mariage classique + contrat de mariage
                    ficheNMDNimegue(0) = "NIMEGUEV3"
                    ficheNMDNimegue(1) = img(49)
                    ficheNMDNimegue(2) = NomCommune
                    ficheNMDNimegue(3) = "Mariage"
                    ficheNMDNimegue(4) = "Creuse"
                    ficheNMDNimegue(5) = "M"
                    ficheNMDNimegue(6) = DateFin
                    ficheNMDNimegue(7) = DateDebut
                    ficheNMDNimegue(8) = img(43)
                    Exporter_Nimegue_Mariage(img)
                    comptage = comptage + 1
                Case 3 'Deces
                    ficheNMDNimegue(0) = "NIMEGUEV3"
                    ficheNMDNimegue(1) = img(49)
                    ficheNMDNimegue(2) = NomCommune
                    ficheNMDNimegue(3) = "Décès"
                    ficheNMDNimegue(4) = "Creuse"
                    ficheNMDNimegue(5) = "D"
                    ficheNMDNimegue(6) = DateFin
                    ficheNMDNimegue(7) = DateDebut
                    ficheNMDNimegue(8) = img(43)
                    Exporter_Nimegue_Deces(img)
                    comptage = comptage + 1
                Case 4 'Recensement
                    ficheNMDNimegue(0) = "NIMEGUEV3"
                    ficheNMDNimegue(1) = img(49)
                    ficheNMDNimegue(2) = NomCommune
                    ficheNMDNimegue(3) = "Recensement"
                    ficheNMDNimegue(4) = "Creuse"
                    ficheNMDNimegue(5) = "V"
                    ficheNMDNimegue(6) = DateFin
                    ficheNMDNimegue(7) = DateDebut
                    ficheNMDNimegue(8) = img(43)
                    ficheNMDNimegue(10) = "RE"
                    ficheNMDNimegue(11) = "Recensements"
                    Exporter_Nimegue_Recensement(img)
                    comptage = comptage + 1
                Case 5 'Controle d'acte
                    ficheNMDNimegue(0) = "NIMEGUEV3"
                    ficheNMDNimegue(1) = img(49)
                    ficheNMDNimegue(2) = NomCommune
                    ficheNMDNimegue(3) = "Contrôle d'acte"
                    ficheNMDNimegue(4) = "Creuse"
                    ficheNMDNimegue(5) = "V"
                    ficheNMDNimegue(6) = DateFin
                    ficheNMDNimegue(7) = DateDebut
                    ficheNMDNimegue(8) = img(43)
                    ficheNMDNimegue(10) = "N30"
                    ficheNMDNimegue(11) = "Contrôles actes notariés"
                    Exporter_Nimegue_ControleActe(img)
                    comptage = comptage + 1
                Case 6 'Acte notarié divers
                    ficheNMDNimegue(0) = "NIMEGUEV3"
                    ficheNMDNimegue(1) = img(49)
                    ficheNMDNimegue(2) = NomCommune
                    ficheNMDNimegue(3) = "Acte notarié divers"
                    ficheNMDNimegue(4) = "Creuse"
                    ficheNMDNimegue(5) = "V"
                    ficheNMDNimegue(6) = DateFin
                    ficheNMDNimegue(7) = DateDebut
                    ficheNMDNimegue(8) = img(43)
                    ficheNMDNimegue(10) = "N20"
                    ficheNMDNimegue(11) = "Actes notariés divers"
                    Exporter_Nimegue_ActeNotarieDivers(img)
                    comptage = comptage + 1
                Case 7 'Acte notarié Partage
                    ficheNMDNimegue(0) = "NIMEGUEV3"
                    ficheNMDNimegue(1) = img(49)
                    ficheNMDNimegue(2) = NomCommune
                    ficheNMDNimegue(3) = "Acte notarié de partage"
                    ficheNMDNimegue(4) = "Creuse"
                    ficheNMDNimegue(5) = "V"
                    ficheNMDNimegue(6) = DateFin
                    ficheNMDNimegue(7) = DateDebut
                    ficheNMDNimegue(8) = img(43)
                    ficheNMDNimegue(10) = "N10"
                    ficheNMDNimegue(11) = "Actes notariés de partage"
                    Exporter_Nimegue_ActeNotariePartage(img)
                    comptage = comptage + 1
            End Select

            'Sauvegarde de la fiche
            Chaine = String.Join(";", ficheNMDNimegue)
            Chaine = Chaine.Replace("$", "§")
            sw1.WriteLine(Chaine)
        Next i

        'Fermeture du fichier texte et renomage
        sw1.Close()
        ' The placeholder is replaced by the number of records written. With 42 records,
        ' "#UVWXYZ_" becomes "#42_".
        NouveauNom = NomFichier.Replace("UVWXYZ", comptage.ToString)
        Try
            ' MoveFile throws an IOException when the target exists. The handler deletes it and
            ' moves again, and the Finally message is shown in every case.
            My.Computer.FileSystem.MoveFile(NomFichier, NouveauNom)
        Catch ex0 As System.IO.IOException
            Chaine = NouveauNom + " : ce fichier existe déjà et il sera écrasé..."
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            My.Computer.FileSystem.DeleteFile(NouveauNom)
            My.Computer.FileSystem.MoveFile(NomFichier, NouveauNom)
        Finally
            Chaine = "Le fichier d'exportation Nimègue '" + NouveauNom + "' a été créé." + vbCrLf
            Chaine += "Il contient : " + comptage.ToString + " fiches."
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

End Module
