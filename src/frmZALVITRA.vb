' Reads a pipe-delimited acts file and groups its consecutive lines by INSEE code and commune name
' into per-commune summaries in lstCommune. It then uses those summaries either to write an HTML
' table of communes or to print acts by commune and act type. The other methods read the list and
' NbCommuneZALVITRA that Demarrage fills, so it has to run first. ChoisirType checks the user's
' choices and routes to RTF or PDF output. ImprimerRTF rereads the whole input file once per
' commune and period, filtering lines by field count, act type and commune. ChaineZALVITRA and
' ChampsBD are scratch fields that several methods overwrite.
Imports System.IO
Imports System.Text
Partial Public Class frmZALVITRA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index into lstCommune of the commune printed when ImprimerRTF runs with cas = 1; it serves
    ''' both as the loop bounds and as the list entry the StartsWith test checks.
    ''' </summary>
    Private NoCommuneChoisie As Integer
    Private NomFichierEntree As String
    Private NomFichierSortie As String
    ''' <summary>
    ''' Reader used by Demarrage; ImprimerRTF declares a local SR that hides this field inside that
    ''' method.
    ''' </summary>
    Private SR As StreamReader
    ''' <summary>
    ''' Fields of the most recently split line or list entry; each method that splits overwrites it,
    ''' so it only holds meaningful data right after its own Split.
    ''' </summary>
    Private ChampsBD() As String
    Private nbChampsBD As Integer
    ''' <summary>
    ''' Count of commune summaries at the head of lstCommune; the HTML and RTF methods use
    ''' NbCommuneZALVITRA - 1 as their last index.
    ''' </summary>
    Private NbCommuneZALVITRA As Integer
    Private ChaineZALVITRA As String
    ''' <summary>
    ''' Folder of the HTML include file; the file name is appended after a backslash.
    ''' </summary>
    Private Chemin As String

    Friend WithEvents lstCommune As System.Windows.Forms.ListBox
    Friend WithEvents txtCommuneChoisie As System.Windows.Forms.TextBox
    Friend WithEvents lstTypeActe As System.Windows.Forms.ListBox
    Friend WithEvents lblFichierTraite As System.Windows.Forms.Label
    Friend WithEvents pgrBar As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Adds one summary per run of consecutive lines that share fields 1 and 2, so the input must
    ''' be grouped by commune. A commune whose lines are split up by another gets two entries and is
    ''' counted twice. Each entry reads 'INSEE|Name | n actes | min | max', where min and max are
    ''' the smallest and largest field 7 values.
    ''' </summary>
    Private Sub Demarrage()

        Dim I As Integer
        Dim NbLig As Integer                                                 ' Nombre de lignes dans le fichier Data
        Dim NbActeCommune As Integer                                         ' Nombre d'actes par commune
        Dim CléCommune As String, CléCommunePrec As String = Nothing         ' INSEE | Commune
        Dim DateEcritureMin As String, DateEcritureMax As String

        '***************************************************************************
        ' Dépouillement du fichier Acte
        ' Création de la liste de NomCommune [INSEE] , Nb actes, Date min , Date max,
        '***************************************************************************

        lstCommune.Items.Clear()

        ' Le fichier G23I01Acte a été créé au démarrage
        If NomFichierEntree <> Nothing Then
            ' The file must hold at least one line with eight or more fields, because the first
            ' line is split and field 7 is read before the loop.
            SR = New System.IO.StreamReader(NomFichierEntree, System.Text.Encoding.UTF8)
            ' On lit le contenu du fichier d'entrée

            ChaineZALVITRA = SR.ReadLine()

            ' The first line already opens the first group, so the counters start at one rather
            ' than zero.
            NbActeCommune = 1                                                ' Première ligne du fichier
            NbLig = 1
            NbCommuneZALVITRA = 1

            ChampsBD = ChaineZALVITRA.Split("|")
            nbChampsBD = UBound(ChampsBD) + 1

            CléCommunePrec = ChampsBD(1) & "|" & ChampsBD(2)
            DateEcritureMin = ChampsBD(7)
            DateEcritureMax = ChampsBD(7)

            While SR.Peek <> -1

                ChaineZALVITRA = SR.ReadLine()
                NbLig += 1

                ChampsBD = ChaineZALVITRA.Split("|")
                nbChampsBD = UBound(ChampsBD) + 1

                CléCommune = ChampsBD(1) & "|" & ChampsBD(2)

                ' A key change closes the previous group: its summary is added before the counters
                ' reset to the new line. Example: keys A, A, B give entry 'A | 2 actes | ...'; B
                ' then starts with a count of 1, and NbCommuneZALVITRA becomes 2.
                If CléCommunePrec <> CléCommune Then

                    ChaineZALVITRA = CléCommunePrec & " | " & NbActeCommune.ToString & " actes | " & DateEcritureMin & " | " & DateEcritureMax
                    lstCommune.Items.Add(ChaineZALVITRA)

                    CléCommunePrec = CléCommune
                    DateEcritureMin = ChampsBD(7)
                    DateEcritureMax = ChampsBD(7)
                    NbActeCommune = 1
                    NbCommuneZALVITRA += 1
                Else
                    NbActeCommune += 1

                    ' Dates are compared as strings, so min and max follow character order, which
                    ' matches chronological order only for fixed-width, year-first values.
                    If ChampsBD(7) < DateEcritureMin Then
                        DateEcritureMin = ChampsBD(7)
                    End If

                    If ChampsBD(7) > DateEcritureMax Then
                        DateEcritureMax = ChampsBD(7)
                    End If

                End If

            End While

            ' Dernier acte
            ChaineZALVITRA = CléCommunePrec & " | " & NbActeCommune.ToString & " actes | " & DateEcritureMin & " | " & DateEcritureMax
            ' The loop emits a group only when the next one starts, so the final group is added
            ' here.
            lstCommune.Items.Add(ChaineZALVITRA)

            ' These two total lines come after the municipalities. Index 0 to NbCommuneZALVITRA - 1
            ' therefore holds only municipalities, which is what every caller loops over.
            ChaineZALVITRA = "Nb. lignes = " & NbLig.ToString
            lstCommune.Items.Add(ChaineZALVITRA)

            ChaineZALVITRA = "Nb. communes = " & NbCommuneZALVITRA.ToString
            lstCommune.Items.Add(ChaineZALVITRA)

            SR.Close()
        End If

    End Sub

    ' LISTE HTML des COMMUNES 
    ' Effectuer cette génération RARE. Jusqu'au 21 Mars 2014
    ' La liste des communes étant statique, il suffit maintenant de la gérer dans le  
    ' fichier PHP INDEX.INC.PHP , à la main. 


    Private Sub CreationListeCommunesHTML_OLD()
        ' Reads the first NbCommuneZALVITRA entries of lstCommune, so Demarrage must have filled it.
        ' Four cells per row: I Mod 4 = 0 opens a row and 3 closes it.
        Dim SW As StreamWriter = Nothing
        Dim NomFichierHTML As String
        Dim I, NbCol As Integer           ' Nb colonnes max (cad communes par ligne)
        Dim J, Temp As Integer
        Dim CodeInsee, Commune As String

        NomFichierHTML = Chemin & "\ListeCommunesDepouillees.inc.php"
        ' Append is False, so an existing file is overwritten.
        SW = New System.IO.StreamWriter(NomFichierHTML, False, System.Text.Encoding.UTF8)
        J = NbCommuneZALVITRA - 1
        NbCol = 4

        For I = 0 To J

            Temp = I Mod NbCol

            If Temp = 0 Then
                ChaineZALVITRA = "<tr>"
                SW.WriteLine(ChaineZALVITRA)
            End If

            ChaineZALVITRA = lstCommune.Items(I).ToString
            ' Splitting the list entry on '|' gives the INSEE code in field 0 and the name in
            ' field 1, with the trailing space that came before ' | n actes'. For example, '123|Le
            ' Bourg | 5 actes | ...' yields CodeInsee '123-Le_Bourg_' and Commune 'Le_Bourg_'.
            ChampsBD = ChaineZALVITRA.Split("|")
            nbChampsBD = UBound(ChampsBD) + 1

            CodeInsee = ChampsBD(0) & "-" & ChampsBD(1)
            CodeInsee = CodeInsee.Replace(" ", "_")             ' l'insee et le nom commune sans espace
            CodeInsee = CodeInsee.Replace("'", "_")             ' l'insee et le nom commune sans "'"

            Commune = ChampsBD(1)
            Commune = Commune.Replace(" ", "_")                 ' le nom commune sans espace

            ChaineZALVITRA = "<td BGCOLOR='#EAFFD5' align='center'><a href='PDF/"
            ChaineZALVITRA = ChaineZALVITRA & CodeInsee & "/index.htm'>" & Commune & "</a></td>"
            SW.WriteLine(ChaineZALVITRA)

            If Temp = (NbCol - 1) Then
                ChaineZALVITRA = "</tr>"
                SW.WriteLine(ChaineZALVITRA)
            End If

        Next

        ' With 6 communes, rows open at I = 0 and 4 but close only at I = 3, and 6 Mod 4 = 2
        ' triggers this extra '</tr>'. With 8 communes the loop closes the last row at I = 7, and
        ' 8 Mod 4 = 0 skips this step.
        If (J + 1) Mod NbCol <> 0 Then
            ChaineZALVITRA = "</tr>"                  ' au cas où la dernière ligne est incomplète
            SW.WriteLine(ChaineZALVITRA)
        End If

        SW.Close()

        ChaineZALVITRA = "Le fichier '" & NomFichierHTML & "' a été créé"
        MessageBox.Show(ChaineZALVITRA)

    End Sub

    ''' <summary>
    ''' Builds the same four-per-row table as CreationListeCommunesHTML_OLD, except that each cell
    ''' links to PresentationCommune.php with the INSEE code and name as query parameters.
    ''' </summary>
    Private Sub CreationListeCommunesHTML_NESERTPLUS()
        Dim SW As StreamWriter = Nothing
        Dim NomFichierHTML As String
        Dim I, NbCol As Integer           ' Nb colonnes max (cad communes par ligne)
        Dim J As Integer

        NomFichierHTML = Chemin & "\ListeCommunesDepouillees.inc.php"
        SW = New System.IO.StreamWriter(NomFichierHTML, False, System.Text.Encoding.UTF8)
        NbCol = 4

        For I = 0 To NbCommuneZALVITRA - 1

            J = I Mod NbCol

            If J = 0 Then
                ChaineZALVITRA = "<tr>"
                SW.WriteLine(ChaineZALVITRA)
            End If

            ChaineZALVITRA = lstCommune.Items(I).ToString
            ChampsBD = ChaineZALVITRA.Split("|")
            nbChampsBD = UBound(ChampsBD) + 1

            ' Field 1 keeps the trailing space from the list entry, which becomes a trailing
            ' underscore in both names.
            Dim insee = ChampsBD(0)
            Dim commune = ChampsBD(1).Replace(" ", "_")      ' commune avec "_" au lieu d'espace
            ' The query value has both spaces and apostrophes replaced, while the link text keeps
            ' its apostrophes; an apostrophe left in the value would end the single-quoted href
            ' early.
            Dim commune2 = commune.Replace("'", "_")         ' commune avec "_" au lieu d'espace et d'apostrophe

            ChaineZALVITRA = "<td BGCOLOR='#EAFFD5' align='center'><a href='PresentationCommune.php?insee=" &
                insee & "&commune=" & commune2 & "'>" & commune & "</a></td>"
            SW.WriteLine(ChaineZALVITRA)

            If J = (NbCol - 1) Then
                ChaineZALVITRA = "</tr>"
                SW.WriteLine(ChaineZALVITRA)
            End If

        Next

        ChaineZALVITRA = "</tr>"                  ' au cas où la dernière ligne est incomplète
        SW.WriteLine(ChaineZALVITRA)

        SW.Close()

        ChaineZALVITRA = "Le fichier '" & NomFichierHTML & "' a été créé"
        MessageBox.Show(ChaineZALVITRA)

    End Sub

    ''' <summary>
    ''' Checks the form before printing: cas = 1 needs a commune in txtCommuneChoisie, and both
    ''' cases need a selected act type. The selected item's text becomes the type string that
    ''' ImprimerRTF matches against.
    ''' </summary>
    Private Sub ChoisirType(ByVal cas As Integer)

        Dim type As String = Nothing
        Dim TypeIndex As Integer = lstTypeActe.SelectedIndex

        If cas = 1 Then   'Imprimer une commune

            ChaineZALVITRA = txtCommuneChoisie.Text
            If ChaineZALVITRA = "" Then
                MessageBox.Show("La commune n'a pas été choisie !")
                Exit Sub
            End If

        End If

        If TypeIndex = -1 Then
            MessageBox.Show("Le type d'acte n'a pas été choisi !")
            Exit Sub
        End If

        type = lstTypeActe.Items(TypeIndex).ToString

        ' Only the exact value 'RTF' selects RTF output; any other TypePublication value goes to
        ' ImprimerPDF.
        Select Case TypePublication

            Case "RTF"
                ' Imprimer le(s) fichier(s) au format RTF 
                ImprimerRTF(cas, type)
                Exit Sub

            Case Else
                ImprimerPDF(cas, type)

        End Select

    End Sub

    Private Sub ImprimerRTF(ByVal cas As Integer, ByVal type As String)   ' 1: une commune  0: toutes les communes
        Dim SR As StreamReader = Nothing
        Dim SW As StreamWriter = Nothing
        Dim I, J, K, NbFiche, COMMUNEI, COMMUNEJ, A1, A2 As Integer
        Dim Année As String = Nothing

        If cas = 1 Then       'Imprimer une commune
            COMMUNEI = NoCommuneChoisie
            COMMUNEJ = NoCommuneChoisie
        Else
            ' This range covers every commune entry and stops before the two total lines that
            ' follow them.
            COMMUNEI = 0                ' les communes
            COMMUNEJ = NbCommuneZALVITRA - 1
        End If

        ' Choisir la population : '1 = avant la révolution, 2 = Sous la révolution, 3 = Après la révolution           
        If type = "N" Or type = "M" Or type = "D" Then
            A1 = 1
            A2 = 2
        Else
            A1 = 3
            A2 = 3
        End If

        pgrBar.Minimum = COMMUNEI
        pgrBar.Maximum = COMMUNEJ

        For I = COMMUNEI To COMMUNEJ
            For J = A1 To A2

                ' The file is reopened for each commune and period pair because matching lines can
                ' be anywhere in it; n communes with two periods means 2n full reads.
                SR = New System.IO.StreamReader(NomFichierEntree, System.Text.Encoding.UTF8)          ' Ouvrir le fichier GLOBAA
                ' The code below writes through SW and may delete NomFichierSortie, so both must
                ' refer to this commune and period's output once this call returns.
                CréerFichierSortieRTF(SW, type, I, J)

                NbFiche = 0
                pgrBar.Value = I
                pgrBar.Refresh()

                'traitement

                While SR.Peek <> -1

                    ChaineZALVITRA = SR.ReadLine()

                    ChampsBD = ChaineZALVITRA.Split("|")
                    nbChampsBD = UBound(ChampsBD) + 1

                    Select Case type

                        Case "N"                                        ' Naissance
                            ' Each type accepts exactly two field counts, and field 5 must hold
                            ' the act letter; lines of any other shape are skipped before the
                            ' commune test.
                            If (nbChampsBD <> 39) And (nbChampsBD <> 40) Then      ' 1763 / 39 , 2918 / 40
                                Continue While
                            End If

                            If ChampsBD(5) <> "N" Then
                                Continue While
                            End If

                        Case "M"                                        ' Mariage
                            If (nbChampsBD <> 69) And (nbChampsBD <> 70) Then
                                Continue While
                            End If

                            If ChampsBD(5) <> "M" Then
                                Continue While
                            End If

                            ' 'M' drops and 'M-CM' keeps lines whose field 3 contains 'contrat' in
                            ' any letter case, so each marriage line goes to exactly one of the
                            ' two.
                            If ChampsBD(3).ToLower.Contains("contrat") Then
                                Continue While
                            End If

                        Case "M-CM"                                         ' Mariage
                            If (nbChampsBD <> 69) And (nbChampsBD <> 70) Then   ' 1739 / 69 / textemiser , 2216 / 70 / textemiser 
                                Continue While
                            End If

                            If ChampsBD(5) <> "M" Then
                                Continue While
                            End If

                            If Not (ChampsBD(3).ToLower.Contains("contrat")) Then   ' 2008 / 69 / CONTRAT DE MARIAGE , 825 / 70 / Contrat de mariage , 16 / 74 / contrat-mariage ,
                                Continue While
                            End If

                        Case "D"                                    ' Décès

                            If (nbChampsBD <> 47) And (nbChampsBD <> 48) Then   ' 1695 / 47 , 3511 / 48
                                Continue While
                            End If

                            If ChampsBD(5) <> "D" Then
                                Continue While
                            End If

                        ' The 'V' types also require field 10 to equal the subtype code named in
                        ' the type string.
                        Case "V-RE-Recensement"
                            If (nbChampsBD <> 73) And (nbChampsBD <> 74) Then
                                Continue While
                            End If

                            If ChampsBD(5) <> "V" Then
                                Continue While
                            End If

                            If ChampsBD(10) <> "RE" Then     ' Recensement
                                Continue While
                            End If

                        Case "V-N10-NotairePartage"
                            If (nbChampsBD <> 73) And (nbChampsBD <> 74) Then
                                Continue While
                            End If

                            If ChampsBD(5) <> "V" Then
                                Continue While
                            End If

                            If ChampsBD(10) <> "N10" Then     ' Notaire + partage
                                Continue While
                            End If

                        Case "V-N20-NotaireDivers"
                            If (nbChampsBD <> 73) And (nbChampsBD <> 74) Then
                                Continue While
                            End If

                            If ChampsBD(5) <> "V" Then
                                Continue While
                            End If

                            If ChampsBD(10) <> "N20" Then     ' Notaire
                                Continue While
                            End If

                        Case "V-N30-ControleActe"
                            If (nbChampsBD <> 73) And (nbChampsBD <> 74) Then
                                Continue While
                            End If

                            If ChampsBD(5) <> "V" Then
                                Continue While
                            End If

                            If ChampsBD(10) <> "N30" Then     ' Contrôle des actes
                                Continue While
                            End If

                    End Select

                    ' Remplacer "NULL" par "" (pour les anciennes listes)
                    For K = 0 To nbChampsBD - 1
                        If ChampsBD(K) = "NULL" Then ChampsBD(K) = ""
                    Next

                    ChaineZALVITRA = ChampsBD(1) & "|" & ChampsBD(2)

                    ' Prefix match of "INSEE|Name | " against the list entry built by Demarrage.
                    If lstCommune.Items(I).ToString.StartsWith(ChaineZALVITRA & " | ") Then     ' la commune est bien dans la bonne table (ORA, MAN , MOR, etc)

                        ' The year's field index depends on each type's layout: 31 for births, 61
                        ' for marriages, 39 for deaths.
                        Select Case type
                            Case "N"
                                Année = ChampsBD(31)

                            Case "M", "M-CM"
                                Année = ChampsBD(61)

                            Case "D"
                                Année = ChampsBD(39)
                        End Select

                        ' Naissance, mariage , décès

                        If type = "N" Or type = "M" Or type = "M-CM" Or type = "D" Then

                            ' Years are compared as strings: period 1 keeps values up to
                            ' '1792-12-31' and period 2 keeps values from '1793-00-00'. An empty
                            ' year sorts before both, so it lands in period 1 only.
                            Select Case J

                                Case 1
                                    If Année > "1792-12-31" Then Continue While

                                Case 2
                                    If Année < "1793-00-00" Then Continue While

                            End Select

                        End If

                        Select Case type

                            Case "N"
                                EtatNaissanceRTF(SW, ChampsBD)

                            Case "M", "M-CM"
                                EtatMariageRTF(SW, ChampsBD)

                            Case "D"
                                EtatDecesRTF(SW, ChampsBD)

                            Case "V-RE-Recensement"
                                EtatRecensementRTF(SW, ChampsBD)

                            Case "V-N10-NotairePartage"
                                EtatNotairePartageRTF(SW, ChampsBD)

                            Case "V-N20-NotaireDivers"
                                EtatNotaireDiversRTF(SW, ChampsBD)

                            Case "V-N30-ControleActe"
                                EtatControleActeRTF(SW, ChampsBD)

                        End Select

                        NbFiche += 1

                    End If

                End While

                ' Writes the closing brace that ends the RTF group.
                SW.WriteLine("}")

                SR.Close()
                SW.Close()

                lblFichierTraite.Text = (I + 1).ToString & "  " & Path.GetFileName(NomFichierSortie) & "   - " & NbFiche.ToString & " fiches"
                lblFichierTraite.Refresh()
                Refresh()

                ' The empty file is deleted after it is closed, so only commune and period pairs
                ' with at least one record leave a file behind.
                If NbFiche = 0 Then         ' Aucune fiche pour cette commune, supprimer le fichier sortie
                    My.Computer.FileSystem.DeleteFile(NomFichierSortie)
                End If

            Next
        Next

    End Sub

End Class
