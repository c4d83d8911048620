' Imports semicolon-separated text lines into the in-memory record list, with one function per
' record family: marriage, death, notarial sharing, act control and census. Each function reads
' the given StreamReader to its end and splits each line on ';'. It checks the field count and the
' first-field label, and rejects a bad line with a message box. An accepted line is copied into
' the shared 50-slot ficheSA buffer under a fixed column-to-slot layout, tab-joined and appended
' to ToutesLesFiches. It is then displayed, revalidated, sent to a modal form if validation fails,
' and stored again from Fiche; each function closes the reader and returns the number of accepted
' lines.
Partial Module modExportImport

    ' procedures pour l'importation, à partir d'un fichier *.csv' externe
    Private Function Importer_SA_Mariage(ByVal SR As IO.StreamReader) As Integer

        Dim nb_champs As Integer = 0, ligne As String = Nothing, type_acte_SA As String = Nothing
        ' nbchamps_ligne_ref is the exact field count a line must have: 48 here, that is 47
        ' semicolons, giving the label column plus 47 data columns.
        Dim no_fiche As Integer = NbFiche, nbchamps_ligne_ref As Integer = 48

        ' Both counters are shared state reset at the start; every line read raises
        ' compt_bonneligne and a rejected line also raises compt_mauvaise, so their difference is
        ' the accepted count returned at the end.
        compt_bonneligne = 0
        compt_mauvaise = 0

        ' Each iteration handles exactly one physical line, until EndOfStream.
        Do While SR.EndOfStream = False
            ' ficheSA is not local and is reused for each line, so it is blanked first; slots this
            ' layout never writes (45 and 49 here) stay empty instead of holding values left by an
            ' earlier line or import.
            For INDICE As Integer = 0 To 49
                ficheSA(INDICE) = ""
            Next
            ligne = SR.ReadLine()
            ' No quoting is handled, so a field cannot contain a semicolon; an empty line still
            ' yields one empty field, so sChamps(0) always exists and the count is 1.
            sChamps = ligne.Split(";"c)
            nb_champs = UBound(sChamps) + 1

            For y As Integer = 0 To nb_champs - 1
                ' Runs on every field before the label test, so the comparisons below see each
                ' field after this call.
                EffacerDoublesEspaces(sChamps(y))
            Next

            type_acte_SA = Nothing
            ' When TypeFicheEnCours is 6, only the label 'Contrat Mariage' is accepted, as code O;
            ' otherwise the other labels are tried. String.Compare is case-sensitive, which is why
            ' 'Mariage' and 'mariage' give distinct codes M and m.
            If TypeFicheEnCours = 6 Then
                If String.Compare(sChamps(0), "Contrat Mariage") = 0 Then type_acte_SA = "O"
            Else
                If String.Compare(sChamps(0), "Mariage") = 0 Then type_acte_SA = "M"
                If String.Compare(sChamps(0), "mariage") = 0 Then type_acte_SA = "m"
                If String.Compare(sChamps(0), "Conge") = 0 Then type_acte_SA = "C"
                If String.Compare(sChamps(0), "Divorce") = 0 Then type_acte_SA = "V"
                If String.Compare(sChamps(0), "Rehabilitation") = 0 Then type_acte_SA = "H"
                If String.Compare(sChamps(0), "Fiancailles") = 0 Then type_acte_SA = "F"
                If String.Compare(sChamps(0), "Publication Bans") = 0 Then type_acte_SA = "P"
                If String.Compare(sChamps(0), "Divers Mariage") = 0 Then type_acte_SA = "Y"
            End If

            ' A line whose first field matches no marriage label is skipped here, with no message,
            ' and is counted as rejected.
            If type_acte_SA <> Nothing Then
                ' A line with a known label but not exactly 48 fields is rejected with a message;
                ' the reported line number is compt_bonneligne + 1 because the counter has not yet
                ' been raised for this line, e.g. the third line read shows 3.
                If nb_champs <> nbchamps_ligne_ref Or String.Compare(type_acte_SA, Nothing) = 0 Then
                    Chaine = "La " & (compt_bonneligne + 1).ToString & "ème ligne du fichier importé n'est pas conforme" & vbCrLf
                    Chaine = Chaine & "avec le type d'acte qui a été choisi !" & vbCrLf
                    Chaine = Chaine & "Elle ne sera donc pas prise en compte..." & vbCrLf & vbCrLf
                    If nb_champs <> nbchamps_ligne_ref Then Chaine = Chaine & "Le nombre de sChamps est incorrect : " & nb_champs.ToString & " / " & nbchamps_ligne_ref.ToString & vbCrLf
                    If String.Compare(type_acte_SA, Nothing) = 0 Then Chaine = Chaine & "Le type d'acte est incorrect." & vbCrLf
                    Chaine = Chaine & vbCrLf & "La ligne concernée est :" & vbCrLf & vbCrLf
                    Chaine = Chaine & ligne
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' The rejected line still counts in compt_bonneligne, so line numbers in later
                    ' messages stay aligned with the file.
                    compt_bonneligne += 1
                    compt_mauvaise += 1
                Else
                    ' The new record takes the next number and becomes the current one; ReDim
                    ' Preserve grows ToutesLesFiches so that index NbFiche exists while keeping
                    ' the earlier records.
                    NbFiche += 1
                    NoFicheEnCours = NbFiche
                    compt_bonneligne += 1

                    ReDim Preserve ToutesLesFiches(NbFiche)

                    ' Slot 0 holds the type code. The file's columns are not in record order:
                    ' columns 1-3 keep their position, column 4 goes to slot 44, and most later
                    ' columns come in threes whose third lands in the 31-47 range, e.g. columns 5,
                    ' 6, 7 fill slots 4, 5, 31.
                    ficheSA(0) = type_acte_SA
                    ficheSA(1) = sChamps(1)
                    ficheSA(2) = sChamps(2)
                    ficheSA(3) = sChamps(3)
                    ficheSA(44) = sChamps(4)
                    ficheSA(4) = sChamps(5)
                    ficheSA(5) = sChamps(6)
                    ficheSA(31) = sChamps(7)
                    ficheSA(6) = sChamps(8)
                    ficheSA(7) = sChamps(9)
                    ficheSA(33) = sChamps(10)
                    ficheSA(8) = sChamps(11)
                    ficheSA(9) = sChamps(12)
                    ficheSA(34) = sChamps(13)
                    ficheSA(10) = sChamps(14)
                    ficheSA(11) = sChamps(15)
                    ficheSA(46) = sChamps(16)
                    ficheSA(12) = sChamps(17)
                    ficheSA(13) = sChamps(18)
                    ficheSA(32) = sChamps(19)
                    ficheSA(14) = sChamps(20)
                    ficheSA(15) = sChamps(21)
                    ficheSA(35) = sChamps(22)
                    ficheSA(16) = sChamps(23)
                    ficheSA(17) = sChamps(24)
                    ficheSA(36) = sChamps(25)
                    ficheSA(18) = sChamps(26)
                    ficheSA(19) = sChamps(27)
                    ficheSA(47) = sChamps(28)
                    ficheSA(23) = sChamps(29)
                    ficheSA(24) = sChamps(30)
                    ficheSA(37) = sChamps(31)
                    ficheSA(25) = sChamps(32)
                    ficheSA(26) = sChamps(33)
                    ficheSA(38) = sChamps(34)
                    ficheSA(27) = sChamps(35)
                    ficheSA(28) = sChamps(36)
                    ficheSA(39) = sChamps(37)
                    ficheSA(29) = sChamps(38)
                    ficheSA(30) = sChamps(39)
                    ficheSA(40) = sChamps(40)
                    ' Columns 41 to 46 fill slots 20, 43, 21, 22, 41, 42; the final column goes to
                    ' slot 48, as in every layout in this module.
                    ficheSA(20) = sChamps(41)
                    ficheSA(43) = sChamps(42)
                    ficheSA(21) = sChamps(43)
                    ficheSA(22) = sChamps(44)
                    ficheSA(41) = sChamps(45)
                    ficheSA(42) = sChamps(46)
                    ficheSA(48) = sChamps(47)


                    ' The buffer is stored tab-joined and split back into Fiche, the shared array
                    ' used next; a tab inside an imported field would shift every later slot.
                    ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, ficheSA)
                    Fiche = ToutesLesFiches(NoFicheEnCours).Split(vbTab)


                    ' The record is displayed first, and ValiderFicheMariage(True) runs on it
                    ' right after.
                    AfficheFicheMariage(NoFicheEnCours)

                    ' on revalide pour vérifier la fiche avant affichage
                    If ValiderFicheMariage(True) = False Then
                        ' compt_bonneligne was already raised for this line, so it is the line's
                        ' number here without the + 1.
                        Chaine = "Un champ de la " & compt_bonneligne.ToString & "ème ligne du fichier importé" & vbCrLf
                        Chaine = Chaine & "n'est pas conforme avec les spécifications !" & vbCrLf & vbCrLf
                        Chaine = Chaine & "Corrigez le et validez la fiche."
                        MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' A form that is already visible cannot be shown with ShowDialog, so it is
                        ' hidden first; bFenetreModale is set before the dialog opens, and the
                        ' import waits until the user closes it.
                        If frmMariage.Visible Then frmMariage.Visible = False
                        bFenetreModale = True
                        frmMariage.ShowDialog()
                    End If

                    ' Stores the record again from Fiche, so whatever Fiche holds after display,
                    ' validation or the dialog replaces the raw tab-joined import; without this,
                    ' ToutesLesFiches would keep only the first join.
                    ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, Fiche)
                End If
            Else
                compt_bonneligne += 1
                compt_mauvaise += 1
            End If
        Loop

        ' The reader passed in is closed here, so the caller must not read from it afterwards.
        SR.Close()

        ' Returns the accepted lines, e.g. 10 lines read with 3 rejected returns 7; an empty
        ' stream returns 0.
        Importer_SA_Mariage = compt_bonneligne - compt_mauvaise

    End Function
    Private Function Importer_SA_Deces(ByVal SR As IO.StreamReader) As Integer

        Dim nb_champs As Integer = 0, ligne As String = Nothing, type_acte_SA As String = Nothing
        ' 37 fields are required: the label column plus 36 data columns.
        Dim no_fiche As Integer = NbFiche, nbchamps_ligne_ref As Integer = 37

        compt_bonneligne = 0
        compt_mauvaise = 0

        Do While SR.EndOfStream = False
            For INDICE As Integer = 0 To 49
                ficheSA(INDICE) = ""
            Next
            ligne = SR.ReadLine()
            sChamps = ligne.Split(";"c)
            nb_champs = UBound(sChamps) + 1


            For y As Integer = 0 To nb_champs - 1
                EffacerDoublesEspaces(sChamps(y))
            Next

            type_acte_SA = Nothing
            ' Labels are matched case-sensitively: 'sepulture' and 'Sepulture' give codes s and S,
            ' and both 'MPF' and 'Mort pour la France' give MPF, so the type code is not always
            ' one letter.
            If String.Compare(sChamps(0), "sepulture") = 0 Then type_acte_SA = "s"
            If String.Compare(sChamps(0), "Sepulture") = 0 Then type_acte_SA = "S"
            If String.Compare(sChamps(0), "Deces") = 0 Then type_acte_SA = "D"
            If String.Compare(sChamps(0), "Transcription") = 0 Then type_acte_SA = "T"
            If String.Compare(sChamps(0), "Divers Deces") = 0 Then type_acte_SA = "W"
            If String.Compare(sChamps(0), "MPF") = 0 Then type_acte_SA = "MPF"
            If String.Compare(sChamps(0), "Mort pour la France") = 0 Then type_acte_SA = "MPF"

            ' Unlike the marriage import, an unknown label is reported here too: the message lists
            ' a wrong field count, an unknown label or both, and the line is counted as rejected.
            If nb_champs <> nbchamps_ligne_ref Or String.Compare(type_acte_SA, Nothing) = 0 Then
                Chaine = "La " & (compt_bonneligne + 1).ToString & "ème ligne du fichier importé n'est pas conforme" & vbCrLf
                Chaine = Chaine & "avec le type d'acte qui a été choisi !" & vbCrLf
                Chaine = Chaine & "Elle ne sera donc pas prise en compte..." & vbCrLf & vbCrLf
                If nb_champs <> nbchamps_ligne_ref Then Chaine = Chaine & "Le nombre de sChamps est incorrect : " & nb_champs.ToString & " / " & nbchamps_ligne_ref.ToString & vbCrLf
                If String.Compare(type_acte_SA, Nothing) = 0 Then Chaine = Chaine & "Le type d'acte est incorrect." & vbCrLf
                Chaine = Chaine & vbCrLf & "La ligne concernée est :" & vbCrLf & vbCrLf
                Chaine = Chaine & ligne
                MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                compt_bonneligne += 1
                compt_mauvaise += 1
            Else
                NbFiche += 1
                NoFicheEnCours = NbFiche
                compt_bonneligne += 1

                ReDim Preserve ToutesLesFiches(NbFiche)

                ficheSA(0) = type_acte_SA
                ficheSA(1) = sChamps(1)
                ficheSA(2) = sChamps(2)
                ficheSA(3) = sChamps(3)
                ' Same start as the marriage layout (columns 1-3 in place, column 4 to slot 44),
                ' but column 7 goes to slot 35 and column 8 to 31. Slots 12-19, 36, 45-47 and 49
                ' are never written, so they stay empty.
                ficheSA(44) = sChamps(4)
                ficheSA(4) = sChamps(5)
                ficheSA(5) = sChamps(6)
                ficheSA(35) = sChamps(7)
                ficheSA(31) = sChamps(8)
                ficheSA(6) = sChamps(9)
                ficheSA(7) = sChamps(10)
                ficheSA(33) = sChamps(11)
                ficheSA(8) = sChamps(12)
                ficheSA(9) = sChamps(13)
                ficheSA(34) = sChamps(14)
                ficheSA(10) = sChamps(15)
                ficheSA(11) = sChamps(16)
                ficheSA(32) = sChamps(17)
                ficheSA(23) = sChamps(18)
                ficheSA(24) = sChamps(19)
                ficheSA(37) = sChamps(20)
                ficheSA(25) = sChamps(21)
                ficheSA(26) = sChamps(22)
                ficheSA(38) = sChamps(23)
                ficheSA(27) = sChamps(24)
                ficheSA(28) = sChamps(25)
                ficheSA(39) = sChamps(26)
                ficheSA(29) = sChamps(27)
                ficheSA(30) = sChamps(28)
                ficheSA(40) = sChamps(29)
                ficheSA(20) = sChamps(30)
                ficheSA(43) = sChamps(31)
                ficheSA(21) = sChamps(32)
                ficheSA(22) = sChamps(33)
                ' The two columns before the last go to slots 42 then 41, the reverse order of the
                ' marriage layout.
                ficheSA(42) = sChamps(34)
                ficheSA(41) = sChamps(35)
                ficheSA(48) = sChamps(36)

                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, ficheSA)
                Fiche = ToutesLesFiches(NoFicheEnCours).Split(vbTab)

                AfficheFicheDeces(NoFicheEnCours)

                ' on revalide pour vérifier la fiche avant affichage
                If ValiderFicheDeces(True) = False Then
                    Chaine = "Un champ de la " & compt_bonneligne.ToString & "ème ligne du fichier importé" & vbCrLf
                    Chaine = Chaine & "n'est pas conforme avec les spécifications !" & vbCrLf & vbCrLf
                    Chaine = Chaine & "Corrigez le et validez la fiche."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    If frmDeces.Visible Then frmDeces.Visible = False
                    bFenetreModale = True
                    ' The dialog is modal, so the loop resumes only after the death form closes;
                    ' the record is then saved from Fiche below.
                    frmDeces.ShowDialog()
                End If

                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, Fiche)
            End If
        Loop

        SR.Close()

        Importer_SA_Deces = compt_bonneligne - compt_mauvaise

    End Function
    Private Function Importer_SA_ActePartage(ByVal SR As IO.StreamReader) As Integer

        Dim nb_champs As Integer = 0, ligne As String = Nothing, type_acte_SA As String = Nothing
        ' 38 fields are required: the label column plus 37 data columns.
        Dim no_fiche As Integer = NbFiche, nbchamps_ligne_ref As Integer = 38

        compt_bonneligne = 0
        compt_mauvaise = 0

        Do While SR.EndOfStream = False
            For INDICE As Integer = 0 To 49
                ficheSA(INDICE) = ""
            Next
            ligne = SR.ReadLine()
            sChamps = ligne.Split(";"c)
            nb_champs = UBound(sChamps) + 1


            For y As Integer = 0 To nb_champs - 1
                EffacerDoublesEspaces(sChamps(y))
            Next

            type_acte_SA = Nothing
            ' Each notarial label maps to a code from N10 to N14; any other label, or a field
            ' count other than 38, rejects the line with a message.
            If String.Compare(sChamps(0), "Testament") = 0 Then type_acte_SA = "N10"
            If String.Compare(sChamps(0), "Partage") = 0 Then type_acte_SA = "N11"
            If String.Compare(sChamps(0), "Inventaire") = 0 Then type_acte_SA = "N12"
            If String.Compare(sChamps(0), "Donation") = 0 Then type_acte_SA = "N13"
            If String.Compare(sChamps(0), "Divers Partage") = 0 Then type_acte_SA = "N14"

            If nb_champs <> nbchamps_ligne_ref Or String.Compare(type_acte_SA, Nothing) = 0 Then
                Chaine = "La " & (compt_bonneligne + 1).ToString & "ème ligne du fichier importé n'est pas conforme" & vbCrLf
                Chaine = Chaine & "avec le type d'acte qui a été choisi !" & vbCrLf
                Chaine = Chaine & "Elle ne sera donc pas prise en compte..." & vbCrLf & vbCrLf
                If nb_champs <> nbchamps_ligne_ref Then Chaine = Chaine & "Le nombre de sChamps est incorrect : " & nb_champs.ToString & " / " & nbchamps_ligne_ref.ToString & vbCrLf
                If String.Compare(type_acte_SA, Nothing) = 0 Then Chaine = Chaine & "Le type d'acte est incorrect." & vbCrLf
                Chaine = Chaine & vbCrLf & "La ligne concernée est :" & vbCrLf & vbCrLf
                Chaine = Chaine & ligne
                MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                compt_bonneligne += 1
                compt_mauvaise += 1
            Else
                NbFiche += 1
                NoFicheEnCours = NbFiche
                compt_bonneligne += 1

                ReDim Preserve ToutesLesFiches(NbFiche)

                ficheSA(0) = type_acte_SA
                ficheSA(1) = sChamps(1)
                ficheSA(2) = sChamps(2)
                ficheSA(3) = sChamps(3)
                ' Here columns 1-5 keep their position. After column 6 goes to slot 31, the
                ' triples resume at slots 12-19 with 32, 35, 36 and 47 as their third slots, so
                ' slots 6-11, 22, 33, 34, 45, 46 and 49 stay empty.
                ficheSA(4) = sChamps(4)
                ficheSA(5) = sChamps(5)
                ficheSA(31) = sChamps(6)
                ficheSA(12) = sChamps(7)
                ficheSA(13) = sChamps(8)
                ficheSA(32) = sChamps(9)
                ficheSA(14) = sChamps(10)
                ficheSA(15) = sChamps(11)
                ficheSA(35) = sChamps(12)
                ficheSA(16) = sChamps(13)
                ficheSA(17) = sChamps(14)
                ficheSA(36) = sChamps(15)
                ficheSA(18) = sChamps(16)
                ficheSA(19) = sChamps(17)
                ficheSA(47) = sChamps(18)
                ficheSA(23) = sChamps(19)
                ficheSA(24) = sChamps(20)
                ficheSA(37) = sChamps(21)
                ficheSA(25) = sChamps(22)
                ficheSA(26) = sChamps(23)
                ficheSA(38) = sChamps(24)
                ficheSA(27) = sChamps(25)
                ficheSA(28) = sChamps(26)
                ficheSA(39) = sChamps(27)
                ficheSA(29) = sChamps(28)
                ficheSA(30) = sChamps(29)
                ficheSA(40) = sChamps(30)
                ficheSA(20) = sChamps(31)
                ficheSA(43) = sChamps(32)
                ficheSA(21) = sChamps(33)
                ' Slot 44 receives column 34 here, whereas the marriage and death layouts fill it
                ' from column 4.
                ficheSA(44) = sChamps(34)
                ficheSA(42) = sChamps(35)
                ficheSA(41) = sChamps(36)
                ficheSA(48) = sChamps(37)


                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, ficheSA)
                Fiche = ToutesLesFiches(NoFicheEnCours).Split(vbTab)


                ' All five notarial codes are displayed and validated through the Notaire1
                ' routines and form.
                AfficheFicheNotaire1(NoFicheEnCours)

                ' on revalide pour vérifier la fiche avant affichage
                If ValiderFicheNotaire1(True) = False Then
                    Chaine = "Un champ de la " & compt_bonneligne.ToString & "ème ligne du fichier importé" & vbCrLf
                    Chaine = Chaine & "n'est pas conforme avec les spécifications !" & vbCrLf & vbCrLf
                    Chaine = Chaine & "Corrigez le et validez la fiche."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    If frmNotaire1.Visible Then frmNotaire1.Visible = False
                    bFenetreModale = True
                    frmNotaire1.ShowDialog()
                End If

                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, Fiche)
            End If
        Loop

        SR.Close()

        Importer_SA_ActePartage = compt_bonneligne - compt_mauvaise

    End Function
    Private Function Importer_SA_ControleActe(ByVal SR As IO.StreamReader) As Integer

        Dim nb_champs As Integer = 0, ligne As String = Nothing, type_acte_SA As String = Nothing
        ' 25 fields are required: the label column plus 24 data columns.
        Dim no_fiche As Integer = NbFiche, nbchamps_ligne_ref As Integer = 25

        compt_bonneligne = 0
        compt_mauvaise = 0

        Do While SR.EndOfStream = False
            For INDICE As Integer = 0 To 49
                ficheSA(INDICE) = ""
            Next
            ligne = SR.ReadLine()
            sChamps = ligne.Split(";"c)
            nb_champs = UBound(sChamps) + 1

            For y As Integer = 0 To nb_champs - 1
                EffacerDoublesEspaces(sChamps(y))
            Next

            type_acte_SA = Nothing
            ' Only the exact label 'Controle Acte' is accepted, as code N30.
            If String.Compare(sChamps(0), "Controle Acte") = 0 Then type_acte_SA = "N30"

            If nb_champs <> nbchamps_ligne_ref Or String.Compare(type_acte_SA, Nothing) = 0 Then
                Chaine = "La " & (compt_bonneligne + 1).ToString & "ème ligne du fichier importé n'est pas conforme" & vbCrLf
                Chaine = Chaine & "avec le type d'acte qui a été choisi !" & vbCrLf
                Chaine = Chaine & "Elle ne sera donc pas prise en compte..." & vbCrLf & vbCrLf
                If nb_champs <> nbchamps_ligne_ref Then Chaine = Chaine & "Le nombre de sChamps est incorrect : " & nb_champs.ToString & " / " & nbchamps_ligne_ref.ToString & vbCrLf
                If String.Compare(type_acte_SA, Nothing) = 0 Then Chaine = Chaine & "Le type d'acte est incorrect." & vbCrLf
                Chaine = Chaine & vbCrLf & "La ligne concernée est :" & vbCrLf & vbCrLf
                Chaine = Chaine & ligne
                MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                compt_bonneligne += 1
                compt_mauvaise += 1
            Else
                NbFiche += 1
                NoFicheEnCours = NbFiche
                compt_bonneligne += 1

                ReDim Preserve ToutesLesFiches(NbFiche)

                ficheSA(0) = type_acte_SA
                ficheSA(1) = sChamps(1)
                ficheSA(2) = sChamps(2)
                ficheSA(3) = sChamps(3)
                ficheSA(4) = sChamps(4)
                ficheSA(5) = sChamps(5)
                ' Columns 1-5 keep their position and column 6 goes to slot 31. Triples then fill
                ' slots 6-13, with 32 to 35 as every third slot, and columns 19-24 go to 42, 20,
                ' 43, 21, 41 and 48. Slots 14-19, 22-30, 36-40, 44-47 and 49 stay empty.
                ficheSA(31) = sChamps(6)
                ficheSA(6) = sChamps(7)
                ficheSA(7) = sChamps(8)
                ficheSA(32) = sChamps(9)
                ficheSA(8) = sChamps(10)
                ficheSA(9) = sChamps(11)
                ficheSA(33) = sChamps(12)
                ficheSA(10) = sChamps(13)
                ficheSA(11) = sChamps(14)
                ficheSA(34) = sChamps(15)
                ficheSA(12) = sChamps(16)
                ficheSA(13) = sChamps(17)
                ficheSA(35) = sChamps(18)
                ficheSA(42) = sChamps(19)
                ficheSA(20) = sChamps(20)
                ficheSA(43) = sChamps(21)
                ficheSA(21) = sChamps(22)
                ficheSA(41) = sChamps(23)
                ficheSA(48) = sChamps(24)


                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, ficheSA)
                Fiche = ToutesLesFiches(NoFicheEnCours).Split(vbTab)


                AfficheFicheNotaire3(NoFicheEnCours)

                ' on revalide pour vérifier la fiche avant affichage
                If ValiderFicheNotaire3(True) = False Then
                    Chaine = "Un champ de la " & compt_bonneligne.ToString & "ème ligne du fichier importé" & vbCrLf
                    Chaine = Chaine & "n'est pas conforme avec les spécifications !" & vbCrLf & vbCrLf
                    Chaine = Chaine & "Corrigez le et validez la fiche."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    If frmNotaire3.Visible Then frmNotaire3.Visible = False
                    bFenetreModale = True
                    ' Shown modally with the Notaire3 form; the import resumes only after it
                    ' closes.
                    frmNotaire3.ShowDialog()
                End If

                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, Fiche)
            End If
        Loop

        SR.Close()

        Importer_SA_ControleActe = compt_bonneligne - compt_mauvaise

    End Function
    Private Function Importer_SA_Recensement(ByVal SR As IO.StreamReader) As Integer

        Dim nb_champs As Integer = 0, ligne As String = Nothing, type_acte_SA As String = Nothing
        ' 11 fields are required: the label column plus 10 data columns.
        Dim no_fiche As Integer = NbFiche, nbchamps_ligne_ref As Integer = 11

        compt_bonneligne = 0
        compt_mauvaise = 0

        Do While SR.EndOfStream = False
            For INDICE As Integer = 0 To 49
                ficheSA(INDICE) = ""
            Next
            ligne = SR.ReadLine()
            sChamps = ligne.Split(";"c)
            nb_champs = UBound(sChamps) + 1


            For y As Integer = 0 To nb_champs - 1
                EffacerDoublesEspaces(sChamps(y))
            Next

            type_acte_SA = Nothing
            ' Only the exact label 'Recensement' is accepted, as the two-letter code Re.
            If String.Compare(sChamps(0), "Recensement") = 0 Then type_acte_SA = "Re"

            If nb_champs <> nbchamps_ligne_ref Or String.Compare(type_acte_SA, Nothing) = 0 Then
                Chaine = "La " & (compt_bonneligne + 1).ToString & "ème ligne du fichier importé n'est pas conforme" & vbCrLf
                Chaine = Chaine & "avec le type d'acte qui a été choisi !" & vbCrLf
                Chaine = Chaine & "Elle ne sera donc pas prise en compte..." & vbCrLf & vbCrLf
                If nb_champs <> nbchamps_ligne_ref Then Chaine = Chaine & "Le nombre de sChamps est incorrect : " & nb_champs.ToString & " / " & nbchamps_ligne_ref.ToString & vbCrLf
                If String.Compare(type_acte_SA, Nothing) = 0 Then Chaine = Chaine & "Le type d'acte est incorrect." & vbCrLf
                Chaine = Chaine & vbCrLf & "La ligne concernée est :" & vbCrLf & vbCrLf
                Chaine = Chaine & ligne
                MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                compt_bonneligne += 1
                compt_mauvaise += 1
            Else
                NbFiche += 1
                NoFicheEnCours = NbFiche
                compt_bonneligne += 1

                ReDim Preserve ToutesLesFiches(NbFiche)

                ficheSA(0) = type_acte_SA
                ' This short layout skips slots 1 and 2: column 1 goes to slot 3, columns 2-4 to
                ' slots 22-24, columns 5-6 to slots 4-5, then slots 31, 43 and 21, and the final
                ' column to slot 48.
                ficheSA(3) = sChamps(1)
                ficheSA(22) = sChamps(2)
                ficheSA(23) = sChamps(3)
                ficheSA(24) = sChamps(4)
                ficheSA(4) = sChamps(5)
                ficheSA(5) = sChamps(6)
                ficheSA(31) = sChamps(7)
                ficheSA(43) = sChamps(8)
                ficheSA(21) = sChamps(9)
                ficheSA(48) = sChamps(10)


                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, ficheSA)
                Fiche = ToutesLesFiches(NoFicheEnCours).Split(vbTab)


                AfficheFicheRecensement(NoFicheEnCours)

                ' on revalide pour vérifier la fiche avant affichage
                If ValiderFicheRecensement(True) = False Then
                    Chaine = "Un champ de la " & compt_bonneligne.ToString & "ème ligne du fichier importé" & vbCrLf
                    Chaine = Chaine & "n'est pas conforme avec les spécifications !" & vbCrLf & vbCrLf
                    Chaine = Chaine & "Corrigez le et validez la fiche."
                    MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    If frmRecensement.Visible Then frmRecensement.Visible = False
                    bFenetreModale = True
                    frmRecensement.ShowDialog()
                End If

                ' Saved again from Fiche after any correction made in the census form, as in the
                ' other imports.
                ToutesLesFiches(NoFicheEnCours) = String.Join(vbTab, Fiche)
            End If
        Loop

        SR.Close()

        ' Returns the number of accepted census lines; an empty stream returns 0 because the loop
        ' never runs.
        Importer_SA_Recensement = compt_bonneligne - compt_mauvaise

    End Function

End Module
