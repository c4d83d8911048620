' Imports Nimègue V3 death records from a semicolon-separated text file into the in-memory record
' list, and exports every record in that list to a GEDCOM 5.5 file. On import, each accepted line
' is mapped into the tab-joined ficheSA layout and appended to ToutesLesFiches. It is then shown
' in the death form and validated, and a modal correction dialog opens if validation fails. The
' export walks ToutesLesFiches from index 1 to NbFiche and sets the shared Fiche array before each
' writer call. The writers are picked by record type.
Imports System.IO
Imports System.Text
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Module modExportImport


    '+---------------------------------------------+
    '| Gère l'importation de Nimègue de type Décès |
    '+---------------------------------------------+
    Private Function Importer_Nimegue_Deces(SR As StreamReader) As Integer

        ' A valid line has 38 fields. A trailing semicolon yields a 39th empty element, which is
        ' tolerated below.
        Dim NbChamp As Integer = 38
        Dim i As Integer
        Dim NbChampLu As Integer = 0
        Dim ligne As String = Nothing
        Dim LigneOk As Boolean
        Dim ret As Integer
        Dim NbFicheOrigine As Integer = NbFiche

        ' compt_bonneligne counts every line read, accepted or not, and compt_mauvaise counts only
        ' rejected ones. With 10 lines and 2 rejected, the function returns 10 - 2 = 8 imported
        ' records.
        compt_bonneligne = 0
        compt_mauvaise = 0

        While Not (SR.EndOfStream)

            ' Clearing indexes 0 to 49 for each line leaves every slot this format does not fill
            ' empty, so no value leaks from the previous line.
            For i = 0 To 49
                ficheSA(i) = ""
            Next i
            ligne = SR.ReadLine()
            sChamps = ligne.Split(";")
            NbChampLu = UBound(sChamps) + 1

            If NbChampLu = NbChamp + 1 Then
                NbChampLu = NbChamp
            End If

            For i = 0 To NbChampLu - 1
                EffacerDoublesEspaces(sChamps(i))
            Next i

            ' OrElse stops at the field-count test, so sChamps(5) is only read when the line has
            ' exactly 38 fields.
            If ((NbChampLu <> NbChamp) OrElse (String.Compare(sChamps(0), "NIMEGUEV3") <> 0) OrElse (String.Compare(sChamps(5), "D") <> 0)) Then

                ' compt_bonneligne has not been incremented yet for this line, so the + 1 gives
                ' its 1-based position in the file.
                Chaine = "La " & compt_bonneligne + 1 & "ème ligne du fichier importé n'est pas conforme" & vbCrLf
                Chaine &= "avec le type d'acte qui a été choisi !" & vbCrLf
                Chaine &= "Elle ne sera donc pas prise en compte..." & vbCrLf & vbCrLf

                If Not NbChampLu = NbChamp Then
                    Chaine &= "Le nombre de sChamps est incorrect : " & NbChampLu.ToString & " / " & NbChamp.ToString & vbCrLf
                End If
                If String.Compare(sChamps(0), "NIMEGUEV3") <> 0 Then
                    Chaine &= "La signature 'NIMEGUEV3' est absente." & vbCrLf
                End If
                ' The UBound guard keeps the type check from indexing past the end of a line with
                ' fewer than six fields.
                If UBound(sChamps) >= 5 AndAlso String.Compare(sChamps(5), "D") <> 0 Then
                    Chaine &= "Le type d'acte est incompatible avec celui choisi." & vbCrLf
                End If

                Chaine &= vbCrLf & "La ligne concernée est :" & vbCrLf & vbCrLf
                Chaine &= ligne
                MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                compt_bonneligne += 1
                compt_mauvaise += 1

            Else

                ' ReDim Preserve grows the array to NbFiche + 1 slots and keeps earlier records.
                ' New records go at index NbFiche, so the list is used from index 1.
                NbFiche += 1
                NoFicheEnCours = NbFiche
                compt_bonneligne += 1
                ReDim Preserve ToutesLesFiches(NbFiche)

                'On supprime les sChamps vides mais qui contiennent des espaces.
                For i = 0 To NbChamp - 1
                    ' A nonzero length converts to True. Fields made only of spaces are blanked,
                    ' so the later = "" tests treat them as absent.
                    If sChamps(i).Length Then
                        LigneOk = False
                        For k As Integer = 0 To sChamps(i).Length - 1
                            If Not sChamps(i)(k) = " " Then
                                LigneOk = True
                            End If
                        Next k
                        If LigneOk = False Then
                            sChamps(i) = ""
                        End If
                    End If
                Next i

                ficheSA(0) = "D"
                '   Si la date de Priére est associée à la déclaration de décès
                If Not sChamps(6) = "" Then
                    ' The date is expected as day/month/year. A value with fewer than two slashes
                    ' makes Tab(1) or Tab(2) fail.
                    Dim Tab As String() = sChamps(6).Split("/")
                    ficheSA(1) = Tab(0)
                    ficheSA(2) = Tab(1)
                    ficheSA(3) = Tab(2)
                    ' Unknown parts written as question marks are replaced by fixed defaults so
                    ' the date fields are never left as placeholders.
                    If ficheSA(1) = "??" Then ficheSA(1) = "01"
                    If ficheSA(2) = "??" Then ficheSA(2) = "01"
                    If ficheSA(3) = "????" Then ficheSA(3) = "2012"
                End If
                '   Si la date d'enterrement est associée à la déclaration de décès
                If Not sChamps(7) = "" Then
                    Dim Tab As String() = sChamps(7).Split("/")
                    ficheSA(1) = Tab(0)
                    ficheSA(2) = Tab(1)
                    ficheSA(3) = Tab(2)
                    If ficheSA(1) = "??" Then ficheSA(1) = "01"
                    If ficheSA(2) = "????" Then ficheSA(2) = "VEND"
                    If ficheSA(3) = "??" Then ficheSA(3) = "02"
                End If
                ficheSA(5) = sChamps(10)            ' Déc_NomF
                ficheSA(4) = sChamps(11)            ' Déc_Prénoms
                ficheSA(35) = sChamps(14)           ' Sexe
                ficheSA(31) = sChamps(16) & ". "    ' Déc_CdPaySD (Lieu de décès)
                If Not sChamps(12) = "" Then ficheSA(31) &= "Lieu origine : " & sChamps(12) & ". "                 ' Déc_LieuOrL
                If Not sChamps(13) = "" Then ficheSA(31) &= "Date naissance : " & sChamps(13) & ". "               ' Déc_NéLeL
                If Not sChamps(15) = "" Then ficheSA(31) &= "Age : " & sChamps(15) & ". "                          ' Déc_ÂgeEnL
                If Not sChamps(17) = "" Then ficheSA(31) &= "Profession : " & sChamps(17) & ". "                   ' Déc_ProfL
                ' Trimming removes the separators left by empty parts. For an empty place with age
                ' 45, the text ". Age : 45. " becomes "Age : 45".
                ficheSA(31) = ficheSA(31).Trim(" ", ".", ",", ";")
                ficheSA(11) = sChamps(18)           ' Père_NomF
                ficheSA(10) = sChamps(19)           ' Père_Prénoms
                ficheSA(32) = sChamps(20) & ". "    ' Père_CdPayDécès
                If Not sChamps(21) = "" Then ficheSA(32) &= "Profession : " & sChamps(21) & ". "
                ficheSA(32) = ficheSA(32).Trim(" ", ".", ",", ";")
                ficheSA(7) = sChamps(22)            ' Mère_NomF
                ficheSA(6) = sChamps(23)            ' Mère_Prénoms
                ficheSA(33) = sChamps(24) & ". "    ' Mère_CdPayDécès
                If Not sChamps(25) = "" Then ficheSA(33) &= "Profession : " & sChamps(25) & ". "
                ficheSA(33) = ficheSA(33).Trim(" ", ".", ",", ";")
                ficheSA(9) = sChamps(26)            ' Cj_NomF
                ficheSA(8) = sChamps(27)            ' Cj_Prénoms
                ficheSA(34) = sChamps(28) & ". "    ' Cj_CdPayDécès
                If Not sChamps(29) = "" Then ficheSA(34) &= "Profession : " & sChamps(29) & ". "
                ficheSA(34) = ficheSA(34).Trim(" ", ".", ",", ";")
                ficheSA(24) = sChamps(30)           ' VenteTomeA
                ficheSA(23) = sChamps(31)           ' VenteFolioA
                ficheSA(37) = sChamps(32)           ' VenteNumA
                ficheSA(26) = sChamps(33)           ' VenteTomeC
                ficheSA(25) = sChamps(34)           ' VenteFolioC
                ficheSA(38) = sChamps(35)           ' VenteNumC
                ' Fields without a dedicated slot (shelf mark, free field, record number, general
                ' comment) are kept together in one note at index 41.
                ficheSA(41) = "Importation Nimègue, Côte='" & sChamps(8) & "', Libre='" & sChamps(9) & "', N° Enregistrement='" & sChamps(37) & "', Commentaire Général='" & sChamps(36) & "'"
                ficheSA(48) = "False"            ' Index
                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, ficheSA)

                ' Appel de frmDeces pour vérification de la ligne importée
                Fiche = ToutesLesFiches(NoFicheEnCours).Split(vbTab)
                AfficheFicheDeces(NoFicheEnCours)
                ' Correction possible de la ligne importée

                If Not ValiderFicheDeces(True) Then
                    Chaine = "Un champ de la " & compt_bonneligne.ToString & "ème ligne du fichier importé" & vbCrLf
                    Chaine &= "n'est pas conforme avec les spécifications !" & vbCrLf & vbCrLf
                    Chaine &= "Corrigez le et validez la fiche."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' ShowDialog cannot be called on a form that is already visible, so the form
                    ' is hidden first.
                    If frmDeces.Visible Then
                        frmDeces.Visible = False
                    End If
                    bFenetreModale = True
                    frmDeces.ShowDialog()
                End If
                ' Rejoining from Fiche stores the record as it stands after validation and any
                ' correction in the dialog.
                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, Fiche)

            End If

        End While

        ' The result counts accepted lines only. It is 0 for an empty file.
        ret = compt_bonneligne - compt_mauvaise
        Return ret

    End Function

    '+---------------------------------------------------------+
    '| Exporte le contenu de ToutesLesFiches au format Gedcom |
    '+---------------------------------------------------------+
    Sub Exporter_Gedcom()

        ' Both strings use the current culture's long formats, so the header date is not in
        ' GEDCOM's own date format.
        Dim le As String = DateTime.Now.ToLongDateString()
        Dim hms As String = DateTime.Now.ToLongTimeString()
        ' The department of the INSEE code (its first two characters, 2A and 2B counting as 20),
        ' minus 1. For example, 75056 gives 74 and 2A004 gives 19. When the result is 0 or less,
        ' depart and region stay Nothing when passed to the writers.
        Dim NoRegion As Integer = CInt(Val(Left(FicheEntete(1), 2).Replace("2A", "20").Replace("2B", "20"))) - 1
        Dim depart As String = Nothing
        Dim region As String = Nothing
        Dim iFicheNonExportees As Integer = 0
        Dim NomFichier As String = Nothing
        Dim Tab() As String = Nothing
        Dim objStreamWriterTxt As StreamWriter = Nothing
        Dim Titre As String = Nothing

        ' DepartInsee and RegionInsee are indexed by the value computed above, so they are only
        ' read for a positive index.
        If NoRegion > 0 Then
            depart = DepartInsee(NoRegion)
            region = RegionInsee(NoRegion)
        End If

        ' Both counters are reset to 1 at the start of each export, before any writer runs.
        NbIndividu = 1
        NbFamille = 1

        'Génération du fichier Gedcom
        ' nom de la table + indication du format (MDB, SD3,...) + .ged
        NomFichier = NomFichierUtilise.Replace(".sz3", ".ged")
        NomFichier = New FileInfo(NomFichier).Name
        DefaultExt = "ged"
        Filter = "Fichiers (*.ged)|*.ged"
        Titre = "Exportation au format Gedcom des B/N, M et S/D"
        NomFichier = ChoisirRepertoireEcriture(NomFichier, Titre)

        ' In Visual Basic a string compared = Nothing is also true when it is empty, so an empty
        ' choice cancels the export as well.
        If NomFichier = Nothing Then
            Chaine = "L'exportation est annulée !"
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Code page 1252 is the Windows ANSI code page, which matches the "1 CHAR ANSI" header
        ' line (under Mono, Encoding.Default is UTF-8).
        objStreamWriterTxt = New StreamWriter(NomFichier, False, Encoding.GetEncoding(1252))

        'Ecriture de l'entête du fichier Gedcom
        objStreamWriterTxt.Write("0 HEAD" & vbCrLf)
        ' Header lines are written with explicit CRLF endings. Level numbers give the nesting: 0
        ' for the record, 1 for its tags, 2 for subtags.
        objStreamWriterTxt.Write("1 SOUR SaisieActe" & vbCrLf)
        objStreamWriterTxt.Write("2 VERS 3.0.0" & vbCrLf)
        objStreamWriterTxt.Write("2 NAME SaisieActe" & vbCrLf)
        objStreamWriterTxt.Write("2 CORP SaisieActe ©" & vbCrLf)
        objStreamWriterTxt.Write("3 ADDR contact@logiciel.example" & vbCrLf)
        objStreamWriterTxt.Write("1 DATE " & le & vbCrLf)
        objStreamWriterTxt.Write("2 TIME " & hms & vbCrLf)
        objStreamWriterTxt.Write("1 GEDC" & vbCrLf)
        objStreamWriterTxt.Write("2 VERS 5.5" & vbCrLf)
        objStreamWriterTxt.Write("2 FORM LINEAGE-LINKED" & vbCrLf)
        objStreamWriterTxt.Write("1 CHAR ANSI" & vbCrLf)
        objStreamWriterTxt.Write("1 PLAC" & vbCrLf)
        ' This declares the order of the comma-separated parts in every PLAC value the writers
        ' produce.
        objStreamWriterTxt.Write("2 FORM Town , Area code , County , Region , Country, Subdivision" & vbCrLf)

        ' Ecriture du corps du Gedcom
        For i As Integer = 1 To NbFiche

            ' The writers receive no record argument, so the current record reaches them through
            ' the shared Fiche array set here.
            Fiche = ToutesLesFiches(i).Split(vbTab)

            ' Birth, death and similar types share one writer, and marriage-like types use
            ' another. Any other type is counted and skipped.
            Select Case Fiche(0)
                Case "N", "b", "B", "R", "Z", "s", "S", "D", "T", "W", "MPF"
                    Exporter_Gedcom_Naissance_Deces(objStreamWriterTxt, depart, region)
                Case "M", "C", "V", "H", "F", "P", "O"
                    Exporter_Gedcom_Mariage(objStreamWriterTxt, depart, region)
                Case Else
                    iFicheNonExportees += 1
            End Select

        Next

        ' Ecriture du Trailer
        objStreamWriterTxt.WriteLine("0 TRLR")

        ' Closing flushes the buffered text. An exception in the loop above leaves the writer
        ' unclosed.
        objStreamWriterTxt.Close()

        ' The last segment after a backslash is the bare file name. A path with no backslash is
        ' shown whole.
        Tab = NomFichier.Split("\")
        Chaine = "Le fichier Gedcom a été créé. Il porte le nom de : " & Tab(UBound(Tab))

        ' A nonzero count converts to True, so the extra explanation appears only when some
        ' records were skipped.
        If iFicheNonExportees Then
            Chaine &= vbCrLf & vbCrLf & "L'exportation Gedcom ne concerne que les fiches de type B/N, M et S/D."
            Chaine &= vbCrLf & "Pour cette raison " & CStr(iFicheNonExportees) & " fiche(s) n'ont pas pu être exportées."
        End If

        MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

End Module
