' Saves and loads a list of tab-separated records of 50 fields, with a header record at index 0,
' either as gzip data behind a two-byte marker or in an older plain-text format.
' LireFichierCompresseDonnees opens the file through CompressionFichier, and its marker check
' picks the path. Plain files go to LireAncienFichierSA, which validates and checksums each line,
' and are then tidied with PrenomNomVide. Compressed files are read line by line. Both paths leave
' nb_fiche as the last index, after which PurgerPrenomPatronymePere clears unneeded placeholders.
' EcrireFichierCompresseDonnees and EnregistrerAncienFichierSA stamp the header and copy its
' identity into field 49 of every record before writing.
Imports System.IO.Compression


Module modCompression
    ''' <summary>
    ''' Writes records 0 to nb_fiche inclusive, so nb_fiche is the last index, not a count. Each
    ''' record must split into at least 50 tab fields; otherwise the index error lands in the Catch
    ''' and the user sees a message. The rewritten records are also stored back into the caller's
    ''' array, because an array passed ByVal still shares its elements.
    ''' </summary>
    Public Sub EcrireFichierCompresseDonnees(ByVal nom_fichier As String, ByVal toutes_les_fiches() As String, ByVal nb_fiche As Integer)
        Dim fcomp As New CompressionFichier
        Dim fi As System.IO.FileInfo
        Dim sfiche(49) As String
        Dim s_nom_acte_original As String = Nothing
        Try
            fi = New System.IO.FileInfo(nom_fichier)
            ' A successful save leaves the file read-only, so the flag must be cleared first;
            ' otherwise FileMode.Create in OpenForCompress would fail on the next save.
            If fi.Exists Then
                fi.Attributes = IO.FileAttributes.Normal
            End If
            ' The two-byte marker is written uncompressed, and everything written after it goes
            ' through gzip.
            fcomp.OpenForCompress(nom_fichier)
            For i As Integer = 0 To nb_fiche
                sfiche = toutes_les_fiches(i).Split(CType(vbTab, Char))
                ' Field 45 holds the record's position and field 49 holds the header's field 1.
                ' For record 0 the Nothing set here is replaced just below, and every later record
                ' reuses the value captured from record 0.
                sfiche(45) = i
                sfiche(49) = s_nom_acte_original
                ' The header gets the bare file name in field 5, the running version prefixed by
                ' "V " in field 13 and the save time in field 17.
                If i = 0 Then
                    sfiche(5) = fi.Name
                    s_nom_acte_original = sfiche(1)
                    sfiche(49) = s_nom_acte_original
                    sfiche(13) = "V " + My.Application.Info.Version.ToString
                    Chaine = Date.Now.ToLongDateString() & " - " & Date.Now.ToLongTimeString()
                    sfiche(17) = Chaine
                End If
                If i = 1 Then
                    Select Case sfiche(0)
                        Case "Re" : ' recensement
                    End Select
                End If
                toutes_les_fiches(i) = String.Join(vbTab, sfiche)
                fcomp.WriteLine(toutes_les_fiches(i))
            Next i
            fi.Refresh() ' le fichier vient d'être créé : son état lu par fi.Exists est périmé
            ' The finished file is marked read-only; an exception before this point leaves it
            ' Normal.
            fi.Attributes = IO.FileAttributes.ReadOnly
        Catch ex As Exception
            Chaine = "Problème lors de la création et de l'écriture du fichier compressé" & vbNewLine
            Chaine = Chaine & "nommé : '" & nom_fichier & "'" & vbNewLine & vbNewLine
            Chaine += ex.Message
            MsgBox(Chaine)
        End Try
        ' Runs after both the normal and the failed path, flushing the writer and closing gzip and
        ' the file in that order.
        fcomp.Close()
    End Sub
    ''' <summary>
    ''' Returns 2 for a compressed file and 1 for a plain older file. It returns -1 for an unknown
    ''' marker, a failed old-format read or any exception. For 1 and 2, nb_fiche ends as the last
    ''' index and the array holds the records with the header at index 0.
    ''' </summary>
    Public Function LireFichierCompresseDonnees(ByRef nomfichier As String, _
    ByRef toutes_les_fiches() As String, ByRef nb_fiche As Integer) As Integer
        Dim fcomp As New CompressionFichier
        Dim sfiche(49) As String
        Dim i As Integer
        Try
            ' For a plain file the stream is already closed here, so LireAncienFichierSA can
            ' reopen the file as text.
            i = fcomp.OpenForUncompress(nomfichier)
            Select Case i
                ' Nothing is read in this branch, so execution falls through to the shared tail
                ' and i, which is -1, is returned.
                Case -1 ' le fichier est corrompu
                    Chaine = "Ce fichier est corrompu !" & vbNewLine _
                    & "Il est impossible de l'ouvrir"
                    MessageBox.Show(Chaine, "Information", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information, _
                    MessageBoxDefaultButton.Button1)
                Case 1 ' c'est un ancien fichier compatible avec les versions antérieures à V3.1.0
                    MessageBox.Show("Il s'agit d'un fichier antérieur à la version 3.1.0.0", "Information", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information, _
                    MessageBoxDefaultButton.Button1)
                    ' A -1 from the plain reader skips the clean-up and takes the error exit.
                    ' Otherwise nb_fiche is one past the last line read, so the loop covers
                    ' indexes 1 to the last record and leaves the header untouched.
                    If LireAncienFichierSA(nomfichier, toutes_les_fiches, nb_fiche) = -1 Then GoTo suite
                    ' contrôle et mise en conformité de l'ancien fichier
                    For k As Integer = 1 To nb_fiche - 1
                        sfiche = toutes_les_fiches(k).Split(CType(vbTab, Char))
                        ' Field 43 is where the plain format stores its checksum.
                        sfiche(43) = ""
                        For m As Integer = 0 To 49
                            Chaine = sfiche(m)
                            ' Empty fields and the bare placeholder are kept as they are. Example:
                            ' " Jean_Paul; " trims to "Jean_Paul" and then becomes "Jean-Paul". A
                            ' run of four spaces only shrinks to two, since one Replace pass
                            ' halves it.
                            If Chaine.Length = 0 Or Chaine = "..." Then Continue For
                            Chaine = Chaine.Trim(" "c, "."c, ","c, ";"c)
                            Chaine = Chaine.Replace("_", "-")
                            Chaine = Chaine.Replace(";"c, ","c)
                            Chaine = Chaine.Replace(""""c, "'"c)
                            Chaine = Chaine.Replace("  ", " ")
                            sfiche(m) = Chaine
                        Next m
                        ' Single-character values in fields 1 and 2 get a leading zero, so "5"
                        ' becomes "05".
                        If sfiche(1).Length = 1 Then
                            sfiche(1) = "0" & sfiche(1)
                        End If
                        If sfiche(2).Length = 1 Then
                            sfiche(2) = "0" & sfiche(2)
                        End If
                        sfiche(48) = False.ToString ' pas de saut de page
                        ' Fills the empty half of a name pair with the placeholder;
                        ' PurgerPrenomPatronymePere clears it again where the related fields are
                        ' empty.
                        PrenomNomVide(sfiche)
                        toutes_les_fiches(k) = String.Join(vbTab, sfiche)
                    Next k
                Case 2 ' fichier V3.1.0.0 ou supérieure
                    nb_fiche = 0
                    ReDim toutes_les_fiches(nb_fiche)
                    ' EndOfStream starts False and is only updated by ReadLine, so the loop always
                    ' reads at least once. With three lines, nb_fiche ends at 3 and becomes 2
                    ' below.
                    Do While Not fcomp.EndOfStream
                        Call fcomp.ReadLine(Chaine)
                        ReDim Preserve toutes_les_fiches(nb_fiche)
                        toutes_les_fiches(nb_fiche) = Chaine
                        nb_fiche += 1
                    Loop
            End Select
            ' Turns the count into the last index expected by the writers and by
            ' PurgerPrenomPatronymePere.
            nb_fiche -= 1
            fcomp.Close()
            PurgerPrenomPatronymePere(toutes_les_fiches, nb_fiche)
            LireFichierCompresseDonnees = i
        Catch ex As Exception
            Chaine = "Problème lors de l'ouverture et de la lecture du fichier" & vbNewLine
            Chaine = Chaine & "nommé : '" & nomfichier & "'" & vbNewLine & vbNewLine
            Chaine += ex.Message
            MsgBox(Chaine)
            i = -1
            GoTo suite
        End Try
        GoTo suite1
' Error exit. Closing again does no harm, because CompressionFichier.Close ignores errors.
suite:
        fcomp.Close()
        LireFichierCompresseDonnees = -1 ' error
suite1:
    End Function
    ''' <summary>
    ''' Walks records 1 to nb_fiche, skipping the header. For the listed record types it clears
    ''' fields 6 and 7 when field 6 is empty or the placeholder and fields 33, 8, 9 and 34 are all
    ''' empty. The second group also clears 14 and 15 under the matching test on 35, 16, 17 and 36.
    ''' Other types are rejoined unchanged, and the function always returns 0.
    ''' </summary>
    Public Function PurgerPrenomPatronymePere(ByRef toutes_les_fiches() As String, ByRef nb_fiche As Integer) As Integer
        Dim fiche(49) As String
        For ir_fiche As Integer = 1 To nb_fiche
            fiche = toutes_les_fiches(ir_fiche).Split(CType(vbTab, Char))
            Select Case fiche(0)
                Case "S", "D", "T", "W", "MPF", "B", "R", "N", "Z"
                    ' Example: with fields 6 and 7 both "..." and fields 8, 9, 33 and 34 empty,
                    ' both become empty strings. A non-empty field 8 keeps them; field 7 itself is
                    ' not tested.
                    If (fiche(6) = "..." Or _
                    fiche(6) = "") _
                    And fiche(33) = "" _
                    And fiche(8) = "" And fiche(9) = "" _
                    And fiche(34) = "" _
                    Then
                        fiche(6) = ""
                        fiche(7) = ""
                    End If
                Case "M", "C", "V", "H", "F", "P", "Y"
                    If (fiche(6) = "..." Or _
                    fiche(6) = "") _
                    And fiche(33) = "" _
                    And fiche(8) = "" And fiche(9) = "" _
                    And fiche(34) = "" _
                    Then
                        fiche(6) = ""
                        fiche(7) = ""
                    End If
                    If (fiche(14) = "..." Or _
                    fiche(14) = "") _
                    And fiche(35) = "" _
                    And fiche(16) = "" _
                    And fiche(17) = "" _
                    And fiche(36) = "" Then
                        fiche(14) = ""
                        fiche(15) = ""
                    End If
            End Select
            toutes_les_fiches(ir_fiche) = String.Join(vbTab, fiche)
        Next ir_fiche
        Return 0
    End Function
    ''' <summary>
    ''' For each pair of adjacent fields handled by the record type, fills the empty one with "..."
    ''' when the other has text. Pairs that are both empty or both filled stay as they are. Example:
    ''' field 4 "Jean" with field 5 empty gives field 5 "...". Types outside the three groups are
    ''' left untouched, and the array is changed in place.
    ''' </summary>
    Public Function PrenomNomVide(ByRef sfiche() As String)
        ' The first group covers pairs 4 to 9 and 23 to 30, the second adds 10/11, and the third
        ' adds the pairs from 10 to 19.
        Select Case sfiche(0)
            Case "B", "N", "R", "Z"
                If sfiche(4) = "" And sfiche(5) <> "" Then sfiche(4) = "..."
                If sfiche(4) <> "" And sfiche(5) = "" Then sfiche(5) = "..."
                If sfiche(6) = "" And sfiche(7) <> "" Then sfiche(6) = "..."
                If sfiche(6) <> "" And sfiche(7) = "" Then sfiche(7) = "..."
                If sfiche(8) = "" And sfiche(9) <> "" Then sfiche(8) = "..."
                If sfiche(8) <> "" And sfiche(9) = "" Then sfiche(9) = "..."
                If sfiche(23) = "" And sfiche(24) <> "" Then sfiche(23) = "..."
                If sfiche(23) <> "" And sfiche(24) = "" Then sfiche(24) = "..."
                If sfiche(25) = "" And sfiche(26) <> "" Then sfiche(25) = "..."
                If sfiche(25) <> "" And sfiche(26) = "" Then sfiche(26) = "..."
                If sfiche(27) = "" And sfiche(28) <> "" Then sfiche(27) = "..."
                If sfiche(27) <> "" And sfiche(28) = "" Then sfiche(28) = "..."
                If sfiche(29) = "" And sfiche(30) <> "" Then sfiche(29) = "..."
                If sfiche(29) <> "" And sfiche(30) = "" Then sfiche(30) = "..."
            Case "S", "D", "MPF", "T", "W"
                If sfiche(4) = "" And sfiche(5) <> "" Then sfiche(4) = "..."
                If sfiche(4) <> "" And sfiche(5) = "" Then sfiche(5) = "..."
                If sfiche(6) = "" And sfiche(7) <> "" Then sfiche(6) = "..."
                If sfiche(6) <> "" And sfiche(7) = "" Then sfiche(7) = "..."
                If sfiche(8) = "" And sfiche(9) <> "" Then sfiche(8) = "..."
                If sfiche(8) <> "" And sfiche(9) = "" Then sfiche(9) = "..."
                If sfiche(10) = "" And sfiche(11) <> "" Then sfiche(10) = "..."
                If sfiche(10) <> "" And sfiche(11) = "" Then sfiche(11) = "..."
                If sfiche(23) = "" And sfiche(24) <> "" Then sfiche(23) = "..."
                If sfiche(23) <> "" And sfiche(24) = "" Then sfiche(24) = "..."
                If sfiche(25) = "" And sfiche(26) <> "" Then sfiche(25) = "..."
                If sfiche(25) <> "" And sfiche(26) = "" Then sfiche(26) = "..."
                If sfiche(27) = "" And sfiche(28) <> "" Then sfiche(27) = "..."
                If sfiche(27) <> "" And sfiche(28) = "" Then sfiche(28) = "..."
                If sfiche(29) = "" And sfiche(30) <> "" Then sfiche(29) = "..."
                If sfiche(29) <> "" And sfiche(30) = "" Then sfiche(30) = "..."
            Case "M", "C", "V", "H", "F", "P", "Y"
                If sfiche(4) = "" And sfiche(5) <> "" Then sfiche(4) = "..."
                If sfiche(4) <> "" And sfiche(5) = "" Then sfiche(5) = "..."
                If sfiche(6) = "" And sfiche(7) <> "" Then sfiche(6) = "..."
                If sfiche(6) <> "" And sfiche(7) = "" Then sfiche(7) = "..."
                If sfiche(8) = "" And sfiche(9) <> "" Then sfiche(8) = "..."
                If sfiche(8) <> "" And sfiche(9) = "" Then sfiche(9) = "..."
                If sfiche(10) = "" And sfiche(11) <> "" Then sfiche(10) = "..."
                If sfiche(10) <> "" And sfiche(11) = "" Then sfiche(11) = "..."
                If sfiche(12) = "" And sfiche(13) <> "" Then sfiche(12) = "..."
                If sfiche(12) <> "" And sfiche(13) = "" Then sfiche(13) = "..."
                If sfiche(14) = "" And sfiche(15) <> "" Then sfiche(14) = "..."
                If sfiche(14) <> "" And sfiche(15) = "" Then sfiche(15) = "..."
                If sfiche(16) = "" And sfiche(17) <> "" Then sfiche(16) = "..."
                If sfiche(16) <> "" And sfiche(17) = "" Then sfiche(17) = "..."
                If sfiche(18) = "" And sfiche(19) <> "" Then sfiche(18) = "..."
                If sfiche(18) <> "" And sfiche(19) = "" Then sfiche(19) = "..."
                If sfiche(23) = "" And sfiche(24) <> "" Then sfiche(23) = "..."
                If sfiche(23) <> "" And sfiche(24) = "" Then sfiche(24) = "..."
                If sfiche(25) = "" And sfiche(26) <> "" Then sfiche(25) = "..."
                If sfiche(25) <> "" And sfiche(26) = "" Then sfiche(26) = "..."
                If sfiche(27) = "" And sfiche(28) <> "" Then sfiche(27) = "..."
                If sfiche(27) <> "" And sfiche(28) = "" Then sfiche(28) = "..."
                If sfiche(29) = "" And sfiche(30) <> "" Then sfiche(29) = "..."
                If sfiche(29) <> "" And sfiche(30) = "" Then sfiche(30) = "..."
        End Select
        Return 0
    End Function
    ''' <summary>
    ''' Appends each line of a plain-text file to the array from index nb_fiche onward, validating
    ''' it and rechecking its checksum. Returns -1 if the file cannot be opened or a line fails
    ''' validation, otherwise 0. nb_fiche is only incremented after a line passes, so it ends one
    ''' past the last accepted line.
    ''' </summary>
    Public Function LireAncienFichierSA(ByVal nom_fichier As String, _
    ByRef toutes_les_fiches() As String, ByRef nb_fiche As Integer) As Integer
        Dim offs As System.IO.StreamReader
        Dim erreur As Boolean = False
        Dim nom_acte_original As String = ""
        Dim version_du_fichier As String = My.Application.Info.Version.ToString
        Dim version_fiche As String = ""
        Dim cumul As Long
        Try
            ' teste si le fichier est en lecture seule
            If (IO.File.GetAttributes(nom_fichier) And IO.FileAttributes.ReadOnly) Then
                MessageBox.Show("Ce fichier est protégé en écriture.", "Information", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Encoding.Default is the system's ANSI code page.
            offs = New System.IO.StreamReader(nom_fichier, System.Text.Encoding.Default)
        Catch ex As Exception
            Chaine = "SaisieActe ne peut pas accéder au fichier" & vbNewLine
            Chaine = Chaine & "'" & nom_fichier & "'" & vbNewLine
            Chaine += "car il est en cours d'utilisation par un autre processus. !"
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End Try
        Do Until offs.EndOfStream
            Chaine = offs.ReadLine()
            ReDim Preserve toutes_les_fiches(nb_fiche)
            toutes_les_fiches(nb_fiche) = Chaine
            Fiche = toutes_les_fiches(nb_fiche).Split(CType(vbTab, Char))
            ' A line must split into exactly 50 fields.
            If UBound(Fiche) <> 49 Then
                erreur = True
                Chaine = "La fiche " & nb_fiche & " n'est pas valide !"
                MessageBox.Show(Chaine, "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Do
            End If
            ' Field 0 must be one of the accepted record type codes.
            If Fiche(0) <> "X" And Fiche(0) <> "B" And Fiche(0) <> "R" And Fiche(0) <> "N" _
            And Fiche(0) <> "Z" And Fiche(0) <> "M" And Fiche(0) <> "C" And Fiche(0) <> "V" _
            And Fiche(0) <> "H" And Fiche(0) <> "F" And Fiche(0) <> "P" And Fiche(0) <> "Y" _
            And Fiche(0) <> "S" And Fiche(0) <> "D" And Fiche(0) <> "T" And Fiche(0) <> "W" _
            And Fiche(0) <> "MPF" And Fiche(0) <> "O" _
            And Fiche(0) <> "N10" And Fiche(0) <> "N11" And Fiche(0) <> "N12" _
            And Fiche(0) <> "N13" And Fiche(0) <> "N14" _
            And Fiche(0) <> "N20" And Fiche(0) <> "N21" And Fiche(0) <> "N22" _
            And Fiche(0) <> "N23" And Fiche(0) <> "N24" _
            And Fiche(0) <> "N30" And Fiche(0) <> "Re" Then
                erreur = True
                Chaine = "Le premier champ de la fiche " & nb_fiche & " n'est pas valide !"
                MessageBox.Show(Chaine, "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Do
            End If
            ' The header must have type X and a field 1 equal to its field 49. Later lines must
            ' carry that same value in field 49, which is how the writers tie every record to the
            ' header.
            If nb_fiche = 0 Then
                If Fiche(0) <> "X" Or Fiche(1) _
                <> Fiche(49) Then
                    erreur = True
                    MessageBox.Show("L'entête n'est pas valide !", "ATTENTION", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Do
                Else
                    nom_acte_original = Fiche(1)
                    Dim s_nom_fic() As String = nom_fichier.Split(CType("\", Char))
                    ' Field 5 is replaced with the part of the path after the last backslash.
                    Fiche(5) = s_nom_fic(UBound(s_nom_fic))
                    toutes_les_fiches(0) = String.Join(vbTab, Fiche)
                End If
                ' A non-zero length counts as True; Substring(2) drops the "V " prefix that the
                ' writers put before the version.
                If Fiche(13).Length Then
                    version_fiche = Fiche(13).Substring(2)
                End If
            ElseIf Fiche(49) <> nom_acte_original Then
                erreur = True
                Chaine = "La fiche " & nb_fiche & " n'est pas valide !"
                MessageBox.Show(Chaine, "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Do
            End If
            ' The checksum is the sum of Asc codes of every character in all fields except 43 and,
            ' on the header, 5. It is taken before each field is cleaned, matching
            ' EnregistrerAncienFichierSA. Example: a field "AB" adds 65 + 66 = 131.
            cumul = 0
            For j = 0 To 49
                If j <> 43 AndAlso _
                Not (j = 5 And nb_fiche = 0) Then
                    For k As Integer = 0 To Fiche(j).Length - 1
                        cumul += Asc(Fiche(j)(k))
                    Next
                    ' A bare "..." keeps its dots. Any other value loses leading and trailing
                    ' spaces, dots, commas, semicolons, $ and §, and § then becomes $.
                    If Fiche(j) <> "..." Then
                        Fiche(j) = Fiche(j).Trim(" "c, "."c, ","c, ";"c, "$"c, "§"c)
                    End If
                    Fiche(j) = Fiche(j).Replace(";"c, ","c)
                    Fiche(j) = Fiche(j).Replace("_", "-")
                    Fiche(j) = Fiche(j).Replace(""""c, "'"c)
                    Fiche(j) = Fiche(j).Replace("  ", " ")
                    Fiche(j) = Fiche(j).Replace("§"c, "$"c)
                    ' The record is rejoined after each field, so the stored line reflects every
                    ' field cleaned so far.
                    toutes_les_fiches(nb_fiche) = String.Join(vbTab, Fiche)
                End If
            Next j
            ' Versions are compared as strings. Field 43 is only checked when the file's version
            ' is not ordered before the running one.
            If version_fiche >= version_du_fichier Then
                toutes_les_fiches(nb_fiche) = toutes_les_fiches(nb_fiche).Replace("§"c, "$"c)
                If Fiche(43) <> cumul.ToString Then
                    ' In search mode a mismatch stops reading without setting erreur, so the
                    ' records read so far are kept and 0 is returned.
                    If bModeRecherche Then
                        Chaine = "Une fiche dans ce fichier n'est pas conforme !"
                        MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, _
                        MessageBoxIcon.Information)
                        Exit Do
                    End If
                    Select Case nb_fiche
                        Case 0
                            Chaine = "Le nom de ce fichier n'est pas l'original, ou l'entête" & vbNewLine
                            Chaine += "de ce fichier a été modifiée en dehors de SaisieActe !" & vbNewLine
                            Chaine += "Veuillez la vérifier puis la valider."
                        Case Else
                            Chaine = String.Format("La fiche no {0} a été modifiée en dehors de SaisieActe !", nb_fiche) _
                            & vbNewLine & "Veuillez la vérifier puis la valider."
                    End Select
                    MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Outside search mode the mismatch is only reported: the matching form is
                    ' shown for this record, TypeFicheEnCours is set, and reading continues.
                    Select Case Fiche(0)
                        Case "X"
                            TypeFicheEnCours = 0
                            Call modOutils.AfficheFicheEntete()
                        Case "b", "B", "N", "R", "Z"
                            TypeFicheEnCours = -10
                            Call modOutils.AfficheFicheNaissance(nb_fiche)
                        Case "m", "M", "C", "V", "H", "F", "P", "Y"
                            TypeFicheEnCours = -20
                            Call modOutils.AfficheFicheMariage(nb_fiche)
                        Case "s", "S", "D", "T", "W", "MPF"
                            TypeFicheEnCours = -30
                            Call modOutils.AfficheFicheDeces(nb_fiche)
                        Case "O"
                            TypeFicheEnCours = -60
                            Call modOutils.AfficheFicheMariage(nb_fiche)
                        Case "N10", "N11", "N12", "N13", "N14"
                            TypeFicheEnCours = -40
                            Call modOutils.AfficheFicheNotaire1(nb_fiche)
                        Case "N20", "N21", "N22", "N23", "N24"
                            TypeFicheEnCours = -50
                            Call modOutils.AfficheFicheNotaire2(nb_fiche)
                        Case "N30"
                            TypeFicheEnCours = -70
                            Call modOutils.AfficheFicheNotaire3(nb_fiche)
                        Case "Re"
                            TypeFicheEnCours = -80
                            Call modOutils.AfficheFicheRecensement(nb_fiche)
                    End Select
                End If
            End If
            nb_fiche += 1
        Loop
        offs.Close()
        If erreur Then
            Chaine = "Le fichier " & nom_fichier & vbNewLine & "n'est pas conforme avec SaisieActe3 !"
            MessageBox.Show(Chaine, "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Writes records 0 to nb_fiche as plain text through a FreeFile handle; the untyped parameters
    ''' are late-bound Objects. Each record gets its position in field 45, the header's field 49 in
    ''' field 49, and then the checksum in field 43 that LireAncienFichierSA recomputes.
    ''' </summary>
    Public Sub EnregistrerAncienFichierSA(ByVal nom_fichier, ByVal toutes_les_fiches, ByVal nb_fiche)
        Dim i As Object, cumul As Long
        Dim sfiche(49) As String
        Dim s_nom_acte_original As String = Nothing
        Dim frec As Integer
        Try
            frec = FreeFile()
            FileOpen(frec, nom_fichier, OpenMode.Output)
        Catch ex As Exception
            Chaine = "SaisieActe ne peut pas enregistrer le fichier" & vbNewLine & "'" & nom_fichier & "'" & vbNewLine
            Chaine += "car il est en cours d'utilisation par un autre processus. !"
            ' An empty file name replaces the in-use message.
            If nom_fichier = "" Then
                Chaine = "Le nom de ce fichier est vide !" & vbNewLine
                Chaine += "Il ne peut être enregistré."
            End If
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        For i = 0 To nb_fiche
            sfiche = toutes_les_fiches(i).Split(vbTab)
            sfiche(45) = i
            If i = 0 Then
                sfiche(13) = "V " + My.Application.Info.Version.ToString
                Chaine = Date.Now.ToLongDateString() & " - " & Date.Now.ToLongTimeString()
                sfiche(17) = Chaine
                ' The identity comes from the header's field 49 here, whereas the compressed
                ' writer takes it from field 1.
                s_nom_acte_original = sfiche(49)
            End If
            sfiche(49) = s_nom_acte_original
            ' Fields 45 and 49, and the header's fields 13 and 17, are set before summing, so the
            ' checksum covers them. It leaves out field 43 itself and the header's field 5, which
            ' the reader overwrites on load.
            cumul = 0
            For j = 0 To 49
                If j <> 43 _
                AndAlso Not (j = 5 And i = 0) Then
                    For k = 0 To sfiche(j).Length - 1
                        cumul += Asc(sfiche(j)(k))
                    Next k
                End If
            Next j
            sfiche(43) = cumul
            toutes_les_fiches(i) = String.Join(vbTab, sfiche)
            ' Print adds no line break, so vbNewLine ends each record.
            Print(frec, toutes_les_fiches(i) & vbNewLine)
        Next i
        FileClose(frec)
    End Sub
    ''' <summary>
    ''' Wraps a file stream holding a two-byte marker followed by gzip data and offers line writes
    ''' and reads. An instance is opened once, for either compression or decompression, and released
    ''' with Close.
    ''' </summary>
    Private Class CompressionFichier
        Private fs As System.IO.FileStream
        Private zs As System.IO.Compression.GZipStream
        Private sw As System.IO.StreamWriter
        Private sr As System.IO.StreamReader
        Private Peek As Integer
        ''' <summary>
        ''' Stays False until the first ReadLine.
        ''' </summary>
        Public EndOfStream As Boolean
        Public Sub OpenForCompress(ByVal fileName As String)
            ' The marker that OpenForUncompress answers with 2.
            Dim entete As Byte() = {90, 13}
            fs = New System.IO.FileStream(fileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            fs.Write(entete, 0, 2)
            zs = New System.IO.Compression.GZipStream(fs, System.IO.Compression.CompressionMode.Compress)
            ' A StreamWriter built on a stream alone writes UTF-8 without a byte order mark.
            sw = New System.IO.StreamWriter(zs)
        End Sub
        Public Function OpenForUncompress(ByVal fileName As String) As Integer
            ' Three bytes are allocated, but only the first two are read.
            Dim entete(2) As Byte
            fs = New System.IO.FileStream(fileName, IO.FileMode.Open, System.IO.FileAccess.Read)
            fs.Read(entete, 0, 2)
            ' The other known marker means the older plain format. The stream is closed so the
            ' file can be reopened as text, and 1 is returned.
            If CStr(entete(0)) = 88 And CStr(entete(1)) = 9 Then
                ' lit l'ancien fichier sans compression vérifie l'entête
                fs.Close()
                Return 1
            ElseIf CStr(entete(0)) = 90 And CStr(entete(1)) = 13 Then
                zs = New System.IO.Compression.GZipStream(fs, System.IO.Compression.CompressionMode.Decompress)
                sr = New System.IO.StreamReader(zs)
                Return 2
            Else
                ' For an unknown marker the stream stays open until Close.
                Return -1
            End If
        End Function
        Public Sub Close()
            ' Errors are ignored so that every later stream still gets its Close. Closing the
            ' writer first flushes its buffer into gzip, and closing gzip writes its trailer
            ' before the file is closed.
            On Error Resume Next
            If sw IsNot Nothing Then sw.Close()
            If zs IsNot Nothing Then zs.Close()
            If fs IsNot Nothing Then fs.Close()
            If sr IsNot Nothing Then sr.Close()
        End Sub
        Public Sub WriteLine(ByVal value As String)
            sw.WriteLine(value)
        End Sub
        Public Sub ReadLine(ByRef value As String)
            ' The line read lands in Chaine, which the caller passes as value, and it is Nothing
            ' once the data is exhausted. EndOfStream is refreshed after each read to drive the
            ' caller's loop.
            Chaine = sr.ReadLine()
            Peek = sr.Peek()
            EndOfStream = sr.EndOfStream()
        End Sub
    End Class
End Module
