' Exports the tab-separated records held in ToutesLesFiches to semicolon-separated text files, one
' file per category of record. Exporter_SA_Tous counts records by the code in their first field,
' shows a summary, and calls Exporter_SA once for each category that has at least one record.
' Exporter_SA builds a temporary file name containing an UVWXYZ placeholder and writes a header
' line taken from record 0. It then hands the open StreamWriter to a category writer that appends
' one line per matching record from index 1 on, and finally renames the file so the placeholder
' becomes the exported count. These routines all work through the shared ficheSA array and the
' shared Chaine string, so each call overwrites what the previous one left there.
Partial Module modExportImport
    Private MoisGreg() As String = {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"}
    ''' <summary>
    ''' Holds the current record split on tabs. Each Split replaces this array, so its size is that
    ''' of the record, and every loop over indexes 0 to 49 needs at least 50 tab-separated fields or
    ''' it raises IndexOutOfRangeException.
    ''' </summary>
    Private ficheSA(49) As String
    Private enteteSA(49) As String
    Private ficheNMDNimegue(0) As String
    Private NbChampsNimegue As Short
    Private sChamps() As String = Nothing
    Private comptage As Integer, compt_bonneligne As Integer, compt_mauvaise As Integer
    Private NbIndividu As Integer, NbFamille As Integer
    ''' <summary>
    ''' Both must be set before either dialog helper runs, since they are copied into the dialog's
    ''' DefaultExt and Filter; FilterIndex 1 then selects the first description and pattern pair of
    ''' the Filter string.
    ''' </summary>
    Private DefaultExt As String, Filter As String
    ''' <summary>
    ''' Shows an information message, then a save dialog opened on the folder and name taken from
    ''' nomfic. Returns the chosen full path, or Nothing when the dialog is closed any other way
    ''' than with OK.
    ''' </summary>
    Private Function ChoisirRepertoireEcriture(ByVal nomfic As String, ByVal titre As String) As String
        Dim SfD As New SaveFileDialog

        ' Chaine is shared module state, so this message replaces whatever text a caller had left
        ' in it.
        Chaine = "Vous allez maintenant choisir le nom du fichier exportation" & vbNewLine & "ainsi que le dossier de destination de ce nouveau fichier."
        MessageBox.Show(Chaine, titre, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' GetDirectoryName and GetFileName split nomfic, so a bare file name with no folder leaves
        ' the dialog to open in its default folder.
        SfD.InitialDirectory = System.IO.Path.GetDirectoryName(nomfic)
        SfD.FileName = System.IO.Path.GetFileName(nomfic)
        SfD.Title = "Choisissez un dossier et donnez un nouveau nom au fichier d'exportation..."
        SfD.DefaultExt = DefaultExt
        SfD.Filter = Filter
        SfD.FilterIndex = 1
        If SfD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return SfD.FileName
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Same pattern as the save helper, but starts in the folder held in sDirSaisieacte, allows a
    ''' single file and returns Nothing on cancel.
    ''' </summary>
    Private Function ChoisirRepertoireLecture(ByVal titre As String) As String
        Dim SfD As New OpenFileDialog

        Chaine = "Vous allez maintenant choisir le nom du fichier à importer..."
        MessageBox.Show(Chaine, titre, MessageBoxButtons.OK, MessageBoxIcon.Information)
        SfD.InitialDirectory = sDirSaisieacte
        SfD.Title = "Choisissez le fichier à importer"
        SfD.DefaultExt = DefaultExt
        SfD.Filter = Filter
        SfD.Multiselect = False
        SfD.FilterIndex = 1
        If SfD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return SfD.FileName
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Counts records per category in a first pass, so the summary and the choice of which files to
    ''' create are both settled before any file is written.
    ''' </summary>
    Public Sub Exporter_SA_Tous()
        Dim NbNaiss As Integer = 0, NbMar As Integer = 0, NbDec As Integer = 0, NbConM As Integer = 0
        Dim NbRec As Integer = 0, NbCA As Integer = 0, NbAPa As Integer = 0, NbDiNotA As Integer = 0
        Dim NbTot As Integer = 0

        '0)Calcul du nombre de chaque type d'acte
        For i = 0 To NbFiche
            ' Index 0 is counted here too. The category writers start from index 1, and
            ' Exporter_SA uses index 0 only for its header, so a total shown here can be one
            ' higher than the number exported when record 0 carries one of these codes.
            Fiche = ToutesLesFiches(i).Split(ControlChars.Tab)

            ' A code not listed in any Case is not counted, adds to no total and is never
            ' exported. Multi-letter codes such as MPF, Re or N30 must match the whole first
            ' field.
            Select Case Fiche(0)
                Case "b", "B", "N", "R", "Z"
                    NbNaiss += 1
                    NbTot += 1
                Case "m", "M", "C", "V", "H", "F", "P", "Y"
                    NbMar += 1
                    NbTot += 1
                Case "s", "S", "D", "T", "W", "MPF"
                    NbDec += 1
                    NbTot += 1
                Case "O"
                    NbConM += 1
                    NbTot += 1
                Case "Re", "RE"
                    NbRec += 1
                    NbTot += 1
                Case "N30", "CAN"
                    NbCA += 1
                    NbTot += 1
                Case "N10", "N11", "N12", "N13", "N14"
                    NbAPa += 1
                    NbTot += 1
                Case "N20", "N21", "N22", "N23", "N24"
                    NbDiNotA += 1
                    NbTot += 1
            End Select
        Next i
        '-----------------------------------------------------------------------------------------------------

        '1)Affichage de la statistique du nombre d'actes par type d'acte
        Chaine = "Conversion au format SA de : " & vbNewLine

        ' Only categories with a nonzero count get a line. For example, 3 births and 1 death give
        ' two lines followed by " soit 4 actes en tout".
        If NbNaiss <> 0 Then Chaine &= " - " & NbNaiss & " Naissances" & vbNewLine
        If NbMar <> 0 Then Chaine &= " - " & NbMar & " Mariages" & vbNewLine
        If NbDec <> 0 Then Chaine &= " - " & NbDec & " Décès" & vbNewLine
        If NbConM <> 0 Then Chaine &= " - " & NbConM & " Contrats de mariage" & vbNewLine
        If NbRec <> 0 Then Chaine &= " - " & NbRec & " Recensements" & vbNewLine
        If NbCA <> 0 Then Chaine &= " - " & NbCA & " Contrôles d'acte" & vbNewLine
        If NbAPa <> 0 Then Chaine &= " - " & NbAPa & " Actes notariés de partage" & vbNewLine
        If NbDiNotA <> 0 Then Chaine &= " - " & NbDiNotA & " Actes notariés divers" & vbNewLine
        Chaine &= " soit " & NbTot & " actes en tout"
        MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        '-----------------------------------------------------------------------------------------------------

        '2) Exportation de chaque type d'acte
        If NbNaiss <> 0 Then Exporter_SA(1)
        ' As with the call above, each number from 1 to 8 selects the matching branch in
        ' Exporter_SA. Each call writes its own file and shows its own messages, so a run covering
        ' all eight categories ends with eight confirmation messages.
        If NbMar <> 0 Then Exporter_SA(2)
        If NbDec <> 0 Then Exporter_SA(3)
        If NbConM <> 0 Then Exporter_SA(4)
        If NbRec <> 0 Then Exporter_SA(5)
        If NbCA <> 0 Then Exporter_SA(6)
        If NbAPa <> 0 Then Exporter_SA(7)
        If NbDiNotA <> 0 Then Exporter_SA(8)
    End Sub
    ''' <summary>
    ''' cas picks the category: 1 births, 2 marriages, 3 deaths, 4 marriage contracts, 5 censuses, 6
    ''' act checks, 7 partition deeds, 8 other notarial deeds.
    ''' </summary>
    Public Sub Exporter_SA(ByVal cas As Short)
        Dim SW_Destination As IO.StreamWriter = Nothing
        Dim nomfic_Sortie As String = Nothing, nomfic_Sortie_f As String = Nothing
        Dim nbfiche As Integer
        '================================================================
        'Entetes
        '================================================================
        Dim sDateheure As String
        Dim sDateMin As String, sDateMax As String
        'Entetes
        sDateheure = Date.Now.ToLongDateString & " - " & Date.Now.ToLongTimeString
        sDateMin = Nothing
        sDateMax = Nothing
        ' The output file is placed in the folder of the file in use and named after it.
        nomfic_Sortie = NomFichierUtilise
        DatesMinEtMax(sDateMin, sDateMax)
        ' With NomFichierUtilise as C:\d\releve.txt, date strings d1 and d2 and cas 1, this line
        ' gives C:\d\releve#UVWXYZ_d1_d2#.sz3. The Select below turns that into
        ' C:\d\releve#UVWXYZ_d1_d2#SA_Export_Naissance.txt, and after 42 records the final rename
        ' yields C:\d\releve#42_d1_d2#SA_Export_Naissance.txt.
        nomfic_Sortie = IO.Path.ChangeExtension(nomfic_Sortie, Nothing) & "#UVWXYZ_" & sDateMin & "_" & sDateMax & "#.sz3"
        Select Case cas
            Case 1
                nomfic_Sortie = nomfic_Sortie.Replace(".sz3", "SA_Export_Naissance.txt")
            Case 2
                nomfic_Sortie = nomfic_Sortie.Replace(".sz3", "SA_Export_Mariage.txt")
            Case 3
                nomfic_Sortie = nomfic_Sortie.Replace(".sz3", "SA_Export_Deces.txt")
            Case 4
                nomfic_Sortie = nomfic_Sortie.Replace(".sz3", "SA_Export_ContratMariage.txt")
            Case 5
                nomfic_Sortie = nomfic_Sortie.Replace(".sz3", "SA_Export_Recensement.txt")
            Case 6
                nomfic_Sortie = nomfic_Sortie.Replace(".sz3", "SA_Export_ControleActe.txt")
            Case 7
                nomfic_Sortie = nomfic_Sortie.Replace(".sz3", "SA_Export_NotariePartage.txt")
            Case 8
                nomfic_Sortie = nomfic_Sortie.Replace(".sz3", "SA_Export_NotarieDivers.txt")
        End Select
        If nomfic_Sortie = Nothing Then
            Chaine = "L'exportation est annulée !"
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            ' Append is False, so a leftover temporary file with the same name is truncated.
            ' Encoding.UTF8 makes the writer emit a byte order mark at the start of the file.
            SW_Destination = New IO.StreamWriter(nomfic_Sortie, False, System.Text.Encoding.UTF8)
        End If
        '4.2- Création de l'entête
        Select Case cas
            Case 1
                Chaine = "NAISSANCE"
            Case 2
                Chaine = "MARIAGE"
            Case 3
                Chaine = "DECES"
            Case 4
                Chaine = "CONTRAT MARIAGE"
            Case 5
                Chaine = "RECENSEMENT"
            Case 6
                Chaine = "CONTROLE ACTE"
            Case 7
                Chaine = "PARTAGE"
            Case 8
                Chaine = "DIVERS NOTAIRE"
        End Select
        ' The header fields always come from record 0, whatever the category. The same
        ' semicolon-to-comma swap used in the body keeps a value from adding output columns.
        ficheSA = ToutesLesFiches(0).Split(ControlChars.Tab)      '1ère fiche de la liste.
        For i = 0 To 49
            ficheSA(i) = ficheSA(i).Replace(";"c, ","c)
        Next i
        ' The header has 13 fields: the label, then fields 1, 2, 4, 11, 7, 12, 6, 14, 13, 37 and
        ' 41 of record 0, then the export date and time.
        Chaine &= ";" & ficheSA(1) & ";" & ficheSA(2) & ";"
        Chaine &= ficheSA(4) & ";" & ficheSA(11) & ";"
        Chaine &= ficheSA(7) & ";" & ficheSA(12) & ";"
        Chaine &= ficheSA(6) & ";"
        Chaine &= ficheSA(14) & ";"
        Chaine &= ficheSA(13) & ";"
        Chaine &= ficheSA(37) & ";"
        Chaine &= ficheSA(41) & ";"
        Chaine &= sDateheure
        SW_Destination.WriteLine(Chaine)

        '4.3- Corps de la fiche
        Select Case cas
            Case 1
                nbfiche = Exporter_SA_Naissance(SW_Destination)
            ' Marriages and marriage contracts share one writer; cas tells it which set of codes
            ' to keep.
            Case 2, 4
                nbfiche = Exporter_SA_Mariage(SW_Destination, cas)
            Case 3
                nbfiche = Exporter_SA_Deces(SW_Destination)
            Case 5
                nbfiche = Exporter_SA_Recensement(SW_Destination)
            Case 6
                nbfiche = Exporter_SA_ControleActe(SW_Destination)
            Case 7
                nbfiche = Exporter_SA_ActePartage(SW_Destination)
            Case 8
                nbfiche = Exporter_SA_DiversNotaire(SW_Destination)
            ' For a cas outside 1 to 8, nbfiche stays 0 and the file holds only the header line.
            Case Else
                Exit Select
        End Select
        ' Exporter_SA_Naissance, Exporter_SA_Mariage and Exporter_SA_Deces close SW before
        ' returning, and a second Close on a StreamWriter does nothing. The file must be closed by
        ' this point so that MoveFile can rename it.
        SW_Destination.Close()
        '4.4- Libération de la mémoire
        nomfic_Sortie_f = nomfic_Sortie.Replace("UVWXYZ", nbfiche.ToString)
        Try
            ' MoveFile without overwrite raises IOException when the target exists. The handler
            ' then deletes the old file and moves again, so an earlier export with the same count
            ' and date range is replaced. The message after the Try is shown on both paths.
            My.Computer.FileSystem.MoveFile(nomfic_Sortie, nomfic_Sortie_f)    'conversion et rangement au bon endroit
        Catch ex As System.IO.IOException
            Chaine = nomfic_Sortie_f & " : ce fichier existe déjà et il sera écrasé..."
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            My.Computer.FileSystem.DeleteFile(nomfic_Sortie_f)    'suppression du fichier s'il existe déjà
            My.Computer.FileSystem.MoveFile(nomfic_Sortie, nomfic_Sortie_f)    'conversion et rangement au bon endroit
        End Try
        Chaine = "Le fichier exportation dont le nom complet est :" & vbNewLine & nomfic_Sortie_f & vbNewLine
        Chaine &= "a bien été créé." & vbNewLine
        Chaine &= "Il contient " & nbfiche.ToString & " fiches."
        MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Writes one line per birth-type record from index 1 to NbFiche and returns how many it wrote.
    ''' Records of other types are skipped without touching SW.
    ''' </summary>
    Private Function Exporter_SA_Naissance(ByRef SW As IO.StreamWriter) As Integer
        Dim nbFicheExportee As Integer = 0
        For index As Integer = 1 To NbFiche

            ' Re-splitting replaces ficheSA, so the values of the header record or of the previous
            ' record are gone.
            ficheSA = ToutesLesFiches(index).Split(ControlChars.Tab)
            For i = 0 To 49
                ficheSA(i) = ficheSA(i).Replace(";", ",")
            Next i
            ' The code in field 0 becomes a readable label. Each written line then has 33 fields:
            ' the label, the four date fields, seven name groups of three, fields 20, 43 and 21,
            ' fields 22 and 42, witness field 41 and metadata field 48.
            Select Case ficheSA(0)
                Case "b"
                    Chaine = "bapteme"
                Case "B"
                    Chaine = "Bapteme"
                Case "N"
                    Chaine = "Naissance"
                Case "R"
                    Chaine = "Reconnaissance"
                Case "Z"
                    Chaine = "Divers Naissance"
                Case Else
                    Continue For
            End Select
            '1)Type d'acte, Année, mois, jour, Période
            Chaine &= ";" & ficheSA(1) & ";" & ficheSA(2) & ";" & ficheSA(3) & ";" & ficheSA(44)
            '2)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(4) & ";" & ficheSA(5) & ";" & ficheSA(31)
            '3)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(6) & ";" & ficheSA(7) & ";" & ficheSA(33)
            '4)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(8) & ";" & ficheSA(9) & ";" & ficheSA(34)
            '5)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(23) & ";" & ficheSA(24) & ";" & ficheSA(37)
            '6)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(25) & ";" & ficheSA(26) & ";" & ficheSA(38)
            '7)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(27) & ";" & ficheSA(28) & ";" & ficheSA(39)
            '8)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(29) & ";" & ficheSA(30) & ";" & ficheSA(40)
            '9)Date classement Gedcom
            Chaine &= ";" & ficheSA(20) & ";" & ficheSA(43) & ";" & ficheSA(21)
            '10)Terminal
            Chaine &= ";" & ficheSA(22) & ";" & ficheSA(42)
            '11)Témoin
            Chaine &= ";" & ficheSA(41)
            '12)Métadonnées
            Chaine &= ";" & ficheSA(48)
            ' The header written by Exporter_SA is already the first line, so body lines follow it
            ' in the order of ToutesLesFiches.
            SW.WriteLine(Chaine)

            ' The count rises only after a line is written, so it matches exactly the lines this
            ' writer added.
            nbFicheExportee += 1
        Next
        ' Closing here flushes the buffered lines to the file before Exporter_SA renames it. SW
        ' cannot be written to after this.
        SW.Close()
        Return nbFicheExportee
    End Function
    ''' <summary>
    ''' cas 2 keeps the eight marriage-related codes. Any other value, including 4, keeps only code
    ''' O, the marriage contract.
    ''' </summary>
    Private Function Exporter_SA_Mariage(ByRef SW As IO.StreamWriter, ByVal cas As Integer) As Integer
        Dim nbFicheExportee As Integer = 0
        For index As Integer = 1 To NbFiche

            ficheSA = ToutesLesFiches(index).Split(ControlChars.Tab)
            For i = 0 To 49
                ficheSA(i) = ficheSA(i).Replace(";", ",")
            Next i
            ' Each written line has 48 fields: the label, four date fields, twelve groups of
            ' three, fields 20, 43 and 21, field 22, witness fields 41 and 42, and metadata field
            ' 48. A skipped record adds neither a line nor a count.
            If cas = 2 Then 'cas de Mariage
                Select Case ficheSA(0)
                    Case "m"
                        Chaine = "mariage"
                    Case "M"
                        Chaine = "Mariage"
                    Case "C"
                        Chaine = "Conge"
                    Case "V"
                        Chaine = "Divorce"
                    Case "H"
                        Chaine = "Rehabilitation"
                    Case "F"
                        Chaine = "Fiancailles"
                    Case "P"
                        Chaine = "Publication Bans"
                    Case "Y"
                        Chaine = "Divers Mariage"
                    Case Else
                        Continue For
                End Select
            Else 'cas de Contrat de mariage
                ' In the contract case only code O is exported; every other code is skipped.
                Select Case ficheSA(0)
                    Case "O"
                        Chaine = "Contrat Mariage"
                    Case Else
                        Continue For
                End Select
            End If
            '1)Type d'acte, Année, mois, jour, Période
            Chaine &= ";" & ficheSA(1) & ";" & ficheSA(2) & ";" & ficheSA(3) & ";" & ficheSA(44)
            '2)Marie, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(4) & ";" & ficheSA(5) & ";" & ficheSA(31)
            '3)Marie, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(6) & ";" & ficheSA(7) & ";" & ficheSA(33)
            '4)Marie, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(8) & ";" & ficheSA(9) & ";" & ficheSA(34)
            '5)Marie, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(10) & ";" & ficheSA(11) & ";" & ficheSA(46)
            '6)Marie, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(12) & ";" & ficheSA(13) & ";" & ficheSA(32)
            '7)Marie, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(14) & ";" & ficheSA(15) & ";" & ficheSA(35)
            '8)Marie, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(16) & ";" & ficheSA(17) & ";" & ficheSA(36)
            '9)Marie, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(18) & ";" & ficheSA(19) & ";" & ficheSA(47)
            '10)Père, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(23) & ";" & ficheSA(24) & ";" & ficheSA(37)
            '11)Mère, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(25) & ";" & ficheSA(26) & ";" & ficheSA(38)
            '12)Père, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(27) & ";" & ficheSA(28) & ";" & ficheSA(39)
            '13)Mère, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(29) & ";" & ficheSA(30) & ";" & ficheSA(40)
            '14)Date classement Gedcom
            Chaine &= ";" & ficheSA(20) & ";" & ficheSA(43) & ";" & ficheSA(21)
            '15)Terminal, Adresse
            Chaine &= ";" & ficheSA(22)
            '16)Témoin 1
            Chaine &= ";" & ficheSA(41) & ";" & ficheSA(42)
            '17)Métadonnées
            Chaine &= ";" & ficheSA(48)
            SW.WriteLine(Chaine)

            nbFicheExportee += 1
        Next
        SW.Close()
        Return nbFicheExportee
    End Function
    ''' <summary>
    ''' Writes one line per death-type record from index 1 and returns the count. The deceased group
    ''' carries four fields instead of three, adding field 35 before field 31.
    ''' </summary>
    Private Function Exporter_SA_Deces(ByRef SW As IO.StreamWriter) As Integer
        Dim nbFicheExportee As Integer = 0
        For index As Integer = 1 To NbFiche

            ficheSA = ToutesLesFiches(index).Split(ControlChars.Tab)
            For i = 0 To 49
                ficheSA(i) = ficheSA(i).Replace(";", ",")
            Next i
            ' Each line here has 37 fields: the label, four date fields, the four-field deceased
            ' group, seven groups of three, fields 20, 43 and 21, fields 22 and 42, witness field
            ' 41 and metadata field 48.
            Select Case ficheSA(0)
                Case "s"
                    Chaine = "sepulture"
                Case "S"
                    Chaine = "Sepulture"
                Case "D"
                    Chaine = "Deces"
                Case "T"
                    Chaine = "Transcription"
                Case "W"
                    Chaine = "Divers Deces"
                Case "MPF"
                    Chaine = "Mort pour la France"
                Case Else
                    Continue For
            End Select
            '1)Type d'acte, Année, mois, jour, Période
            Chaine &= ";" & ficheSA(1) & ";" & ficheSA(2) & ";" & ficheSA(3) & ";" & ficheSA(44)
            '2)Défunt, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(4) & ";" & ficheSA(5) & ";" & ficheSA(35) & ";" & ficheSA(31)
            '3)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(6) & ";" & ficheSA(7) & ";" & ficheSA(33)
            '4)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(8) & ";" & ficheSA(9) & ";" & ficheSA(34)
            '5)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(10) & ";" & ficheSA(11) & ";" & ficheSA(32)
            '6)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(23) & ";" & ficheSA(24) & ";" & ficheSA(37)
            '7)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(25) & ";" & ficheSA(26) & ";" & ficheSA(38)
            '8)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(27) & ";" & ficheSA(28) & ";" & ficheSA(39)
            '9)Commune, Prénom epx, Nom epx
            Chaine &= ";" & ficheSA(29) & ";" & ficheSA(30) & ";" & ficheSA(40)
            '10)Date classement Gedcom
            Chaine &= ";" & ficheSA(20) & ";" & ficheSA(43) & ";" & ficheSA(21)
            '11)Terminal
            Chaine &= ";" & ficheSA(22) & ";" & ficheSA(42)
            '12)Témoin
            Chaine &= ";" & ficheSA(41)
            '13)Métadonnées
            Chaine &= ";" & ficheSA(48)
            SW.WriteLine(Chaine)

            nbFicheExportee += 1
        Next
        ' As in the other writers, closing here leaves Exporter_SA's own Close with nothing to do.
        SW.Close()
        Return nbFicheExportee
    End Function

End Module
