' Finds near-duplicate records in a pipe-separated CSV export and applies one text correction to
' another export, each file chosen by the user through a file dialog. RechercheDoublons reads the
' file line by line and hands each line to RechercheLigneIdentique. That routine rereads the whole
' file to compare the line with every later line, using the field count, compared range and id
' column that RechercheDoublons stores in module fields along with the running counters.
' CorrectionsDiverses works on its own and strips a marriage-place phrase from one field. Each
' public routine reports its counts in a message box.
Imports SaisieActe3.modDefinition

Module modDoublons

#Region " **** RECHERCHE de DOUBLONS **** "
    ''' <summary>
    ''' Set by RechercheDoublons for the record type and read by RechercheLigneIdentique: the
    ''' expected field count, the last field index compared and the index of the id field.
    ''' </summary>
    Dim NbChamp, FinBoucle, noID As Integer
    ''' <summary>
    ''' Counters reset at the start of each RechercheDoublons run and incremented once per line by
    ''' RechercheLigneIdentique.
    ''' </summary>
    Dim NbDoublon, NbDistinct As Integer

    ''' <summary>
    ''' Shows the explanation text first, then the open dialog. Returns the chosen path, or Nothing
    ''' when the dialog is cancelled so that callers can stop early.
    ''' </summary>
    Private Function ChoisirfichierLecture(ByVal titre As String, ByVal texte As String) As String
        ' boite de dialogue du choix du fichier en lecture
        Dim ofd As New OpenFileDialog()
        MessageBox.Show(texte, titre, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ofd.Title = "Choisissez le fichier à importer"
        ofd.DefaultExt = "*.csv"
        ofd.Multiselect = False
        ofd.FilterIndex = 1
        If ofd.ShowDialog() = DialogResult.OK Then
            Return ofd.FileName
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' type_doublon selects the layout: N, M or D. A line goes to the duplicate file when some
    ''' later line matches it, and otherwise to the de-duplicated file, so of a group of matching
    ''' lines only the last one is kept.
    ''' </summary>
    Public Sub RechercheDoublons(ByVal type_doublon As String)
        Dim SR_csv As System.IO.StreamReader = Nothing
        Dim SW_id, SW_doublon, SW_distinct As System.IO.StreamWriter
        SW_id = Nothing
        SW_doublon = Nothing
        SW_distinct = Nothing
        Dim LigneBD, cloneLigneBD As String
        Dim NomFichierCSV1_R, NomFichierCSV1_ID, NomFichierCSV1_doublon, NomFichierCSV1_distinct As String
        Dim compt1 As Integer
        NomFichierCSV1_R = ChoisirfichierLecture("", "Vous allez maintenant choisir le nom du fichier CSV (issu de la BD) à dédoublonner...")
        If NomFichierCSV1_R Is Nothing Then
            Exit Sub
        End If

        ' Output names come from replacing ".csv": actes.csv gives actes_doublon-ID.txt,
        ' actes_doublon.csv and actes_de-doublonne.csv, each one overwritten.
        NomFichierCSV1_ID = NomFichierCSV1_R.Replace(".csv", "_doublon-ID.txt")
        NomFichierCSV1_doublon = NomFichierCSV1_R.Replace(".csv", "_doublon.csv")
        NomFichierCSV1_distinct = NomFichierCSV1_R.Replace(".csv", "_de-doublonne.csv")

        compt1 = 0
        NbDistinct = 0
        NbDoublon = 0

        ' With M, lines must have 69 fields, fields 1 to 58 are compared and field 62 holds the
        ' id. Any other code leaves the three values from the previous run.
        Select Case type_doublon
            Case "N"
                NbChamp = 39
                FinBoucle = 28
                noID = 32
            Case "M"
                NbChamp = 69
                FinBoucle = 58
                noID = 62
            Case "D"
                NbChamp = 47
                FinBoucle = 36
                noID = 40
        End Select

        SR_csv = New System.IO.StreamReader(NomFichierCSV1_R, System.Text.Encoding.UTF8)

        SW_id = New System.IO.StreamWriter(NomFichierCSV1_ID, False, System.Text.Encoding.UTF8)
        SW_doublon = New System.IO.StreamWriter(NomFichierCSV1_doublon, False, System.Text.Encoding.UTF8)
        SW_distinct = New System.IO.StreamWriter(NomFichierCSV1_distinct, False, System.Text.Encoding.UTF8)

        ' The id list starts with the type code, followed by one id per duplicate found.
        SW_id.WriteLine(type_doublon)
        While SR_csv.EndOfStream = False
            LigneBD = SR_csv.ReadLine
            cloneLigneBD = LigneBD
            compt1 += 1
            ' compt1 is the 1-based position of this line, so the inner pass looks only at the
            ' lines after it.
            RechercheLigneIdentique(NomFichierCSV1_R, LigneBD, compt1, SW_id, SW_doublon, SW_distinct, cloneLigneBD)
        End While
        SR_csv.Close()
        SW_id.Close()
        SW_doublon.Close()
        SW_distinct.Close()
        Chaine = "Lignes traitees = " & compt1.ToString & vbCrLf
        Chaine &= "Actes distincts = " & NbDistinct.ToString & vbCrLf
        Chaine &= "Nbre de doublons = " & NbDoublon.ToString & vbCrLf
        MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Rereads the file from the start on each call and skips the first compt1 lines.
    ''' </summary>
    Private Sub RechercheLigneIdentique(ByVal NomFichierCSV1_R As String, ByVal ChaineCSV1 As String, ByVal compt1 As Integer, ByVal SW0 As System.IO.StreamWriter, ByVal SW1 As System.IO.StreamWriter, ByVal SW2 As System.IO.StreamWriter, Chaine1 As String)

        Dim SR_csv As System.IO.StreamReader = Nothing
        Dim Tableau_Chaine, Tableau_Chaine2 As String()
        Tableau_Chaine = Nothing
        Tableau_Chaine2 = Nothing
        Dim lngBound1, lngBound2, ChampIdentique As Integer
        Dim Chaine2 As String
        Dim compt2 As Integer
        compt2 = 0
        Dim indor As Boolean = False

        SR_csv = New System.IO.StreamReader(NomFichierCSV1_R, System.Text.Encoding.UTF8)
        While SR_csv.EndOfStream = False
            Chaine2 = SR_csv.ReadLine
            compt2 += 1
            If compt2 > compt1 Then
                ' A later line that is identical character for character is skipped, so exact
                ' copies are not reported as duplicates of each other.
                If String.Compare(ChaineCSV1, Chaine2) <> 0 Then
                    Tableau_Chaine = ChaineCSV1.Split(CType("|", Char))
                    lngBound1 = UBound(Tableau_Chaine) + 1
                    ' A wrong field count only shows a message and moves on to the next candidate
                    ' line, without comparing the two lines.
                    If lngBound1 <> NbChamp Then
                        Chaine = "compt1=" & compt1.ToString & "  Nbre de champs=" & lngBound1.ToString & " différent de " & NbChamp.ToString & "  !!" & vbCrLf & ChaineCSV1
                        MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Tableau_Chaine2 = Chaine2.Split(CType("|", Char))
                        lngBound2 = UBound(Tableau_Chaine2) + 1
                        If lngBound2 <> NbChamp Then
                            Chaine = "compt2=" & compt2.ToString & "  Nbre de champs=" & lngBound2.ToString & " différent de " & NbChamp.ToString & "  !!" & vbCrLf & Chaine2
                            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            ChampIdentique = 0
                            ' Field 0 is never compared. Fields 1 to FinBoucle must all be equal,
                            ' while fields after FinBoucle, the id among them, may differ.
                            For noChamp As Integer = 1 To FinBoucle
                                If Tableau_Chaine2(noChamp) = Tableau_Chaine(noChamp) Then
                                    ChampIdentique += 1
                                End If
                            Next
                            If ChampIdentique = FinBoucle Then
                                indor = True
                                SW1.WriteLine(compt1.ToString & "  " & Chaine1)
                                ' The duplicate's own id is listed, not the id of the later line
                                ' it matched.
                                SW0.WriteLine(Tableau_Chaine(noID))
                                NbDoublon += 1
                                ' The first match is enough, so the rest of the file is not read.
                                Exit While
                            End If
                        End If
                    End If
                End If
            End If
        End While
        SR_csv.Close()
        If Not indor Then
            ' lngBound1 stays 0 when no later line reached the split, as for the last line of the
            ' file or when every later line was identical, so the line is split here instead.
            If lngBound1 = 0 Then
                Tableau_Chaine = Chaine1.Split(CType("|", Char))
            End If
            ' The id field is blanked in the distinct output only. Duplicates keep their full
            ' line, prefixed by their line number. A short line without an id field is written
            ' as it is.
            If UBound(Tableau_Chaine) >= noID Then Tableau_Chaine(noID) = ""
            Chaine1 = String.Join("|", Tableau_Chaine)
            NbDistinct += 1
            SW2.WriteLine(Chaine1)
        End If
    End Sub

    ''' <summary>
    ''' Each line needs at least 63 fields, since fields 3, 58 and 62 are read.
    ''' </summary>
    Public Sub CorrectionsDiverses()
        Dim Fichier_CSV, FichierOK, FichierID As String
        Fichier_CSV = ChoisirfichierLecture("", "Vous allez maintenant choisir le nom du fichier CSV (issu de la BD) à traiter ...")
        If Fichier_CSV Is Nothing Then
            Exit Sub
        End If
        FichierOK = Fichier_CSV.Replace(".csv", "_corrigé.csv")
        FichierID = Fichier_CSV.Replace(".csv", "_ID.csv")
        Dim SR_csv1 As System.IO.StreamReader = Nothing
        Dim SW1, SW2 As System.IO.StreamWriter
        SW1 = Nothing
        SW2 = Nothing
        SR_csv1 = New System.IO.StreamReader(Fichier_CSV, System.Text.Encoding.UTF8)
        SW1 = New System.IO.StreamWriter(FichierOK, False, System.Text.Encoding.UTF8)
        SW2 = New System.IO.StreamWriter(FichierID, False, System.Text.Encoding.UTF8)
        Dim ligneMot As String
        Dim ChampE As String
        Dim debutMot, finMot As Integer
        Dim MotsComplet As String
        Dim LigneE() As String
        ' Here noID is a local line counter that hides the module field of the same name.
        Dim noID As Integer = 0
        Dim corrige As Integer = 0
        ' The corrected file's first line is the type code M.
        SW1.WriteLine("M")
        While SR_csv1.EndOfStream = False
            Chaine = SR_csv1.ReadLine
            LigneE = Chaine.Split(CType("|", Char))
            noID += 1
            ' Lines whose field 3 is Congé are skipped and not written to either file.
            If LigneE(3) <> "Congé" Then
                ChampE = LigneE(58)
                debutMot = ChampE.IndexOf("Lieu mariage projeté :", 0)
                ' Sans ce texte, la ligne n'a rien à corriger : elle ne va ni dans le fichier corrigé ni dans la liste des ID
                If debutMot = -1 Then Continue While
                ' The removed text runs from the label to the first period after it, plus one more
                ' character. For "abc Lieu mariage projeté : Lyon. suite" it removes "Lieu mariage
                ' projeté : Lyon. " and leaves "abc suite". With no period, or a period as the
                ' last character, it takes the rest of the field.
                finMot = ChampE.IndexOf(".", debutMot)
                If finMot = -1 Or finMot + 2 > ChampE.Length Then
                    MotsComplet = ChampE.Substring(debutMot)
                Else
                    MotsComplet = ChampE.Substring(debutMot, finMot - debutMot + 2)
                End If
                ' Replace removes every occurrence of that text in the field.
                ligneMot = ChampE.Replace(MotsComplet, "")
                LigneE(58) = ligneMot
                ' The id field of each corrected line goes to the _ID file.
                SW2.WriteLine(LigneE(62))
                corrige += 1
                Chaine = String.Join("|", LigneE)
                SW1.WriteLine(Chaine)
            End If
        End While
        SR_csv1.Close()
        SW1.Close()
        SW2.Close()
        ' noID counts every line read, skipped ones included.
        Chaine = "Lignes traitees = " & noID.ToString & vbCrLf
        Chaine &= "Lignes corrigées = " & corrige.ToString & vbCrLf
        MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

End Module
