' Converts semicolon-separated birth, marriage and death records into Nimegue V3 export lines, one
' output line per input line. Each of the three functions empties the module-level record array
' ficheNMDNimegue, splits the input line into sChamps, and copies fields into fixed output
' positions. It then builds a free-text comment from the remaining input fields and writes the
' joined record to the StreamWriter. The functions share module-level state (Chaine, sChamps,
' ficheNMDNimegue, NbChampsNimegue, the two counters), so only one may run at a time. Through the
' ByRef mini and maxi arguments, each function widens the caller's range of act years.
Imports System.IO

Partial Module modExportImport
    ' Bonnes lignes exportées
    ' Mauvaises lignes exportées

    Private Function Exporter_Nimegue_SA_Naissance(ByVal cas As Integer, ByVal SR As StreamReader, ByVal SW As StreamWriter, ByRef mini As Integer, ByRef maxi As Integer) As Integer
        ' Birth export: reads every remaining line of SR, maps it to a 31-slot Nimegue birth
        ' record, and writes it to SW. Any input line with fewer than 32 fields makes an sChamps
        ' index fail, because positions up to 31 are read unconditionally.
        Dim Evenement As String = ""
        Dim DateNimegue As String = ""
        Dim TypeActeNMDNimegue As String
        ' Parts of the computed act date, split on "/"; only the third part (the year) is used.
        Dim tDate() As String

        ' The counters are module-level, so they are reset here to count only this call's lines.
        compt_bonneligne = 0
        compt_mauvaise = 0
        ' ReDim(30) creates 31 slots, 0 to 30, but only 0 to 29 are filled. The joined line
        ' therefore ends with an empty field, a trailing ";".
        NbChampsNimegue = 30
        ReDim ficheNMDNimegue(NbChampsNimegue)

        ' There is no header skip or blank-line test. A blank line splits into a single empty
        ' field, so the later sChamps(27) access throws.
        Do While Not SR.EndOfStream
            ' Every slot is cleared per line so that no value from the previous record leaks into
            ' positions this line leaves unset.
            For i = 0 To NbChampsNimegue
                ficheNMDNimegue(i) = ""
            Next
            Chaine = SR.ReadLine()
            'Découpage de la ligne lue, suppression des espaces inutiles
            sChamps = Chaine.Split(";"c)
            ' The bound works out to UBound(sChamps), so every split field gets its repeated
            ' spaces collapsed.
            For i = 0 To UBound(sChamps) + 1 - 1
                EffacerDoublesEspaces(sChamps(i))
            Next
            'Détermination de la nature de l'acte
            TypeActeNMDNimegue = ""
            ' The comparisons are exact-case string matches. An unrecognised act type leaves field
            ' 3 empty, but the line is still counted and exported.
            If String.Compare(sChamps(0), "Bapteme") = 0 Then TypeActeNMDNimegue = "Baptême"
            ' A lowercase "bapteme" maps to the capitalised type, like the other lowercase
            ' spellings.
            If String.Compare(sChamps(0), "bapteme") = 0 Then TypeActeNMDNimegue = "Baptême"
            If String.Compare(sChamps(0), "Naissance") = 0 Then TypeActeNMDNimegue = "Naissance"
            If String.Compare(sChamps(0), "Reconnaissance") = 0 Then TypeActeNMDNimegue = "Reconnaissance"
            If String.Compare(sChamps(0), "Divers Naissance") = 0 Then TypeActeNMDNimegue = "Divers Naissance"
            ' The line is counted as good before its date is parsed, so the count already includes
            ' a line whose date conversion then throws.
            compt_bonneligne = compt_bonneligne + 1
            'Calcul de la date de l'acte
            CalculerDateNimegue(sChamps, Evenement, DateNimegue, cas)
            ' Fields 0, 4 and 5 are constants. The letter "N" marks the birth table, where
            ' marriages use "M" and deaths "D".
            ficheNMDNimegue(0) = "NIMEGUEV3"
            ficheNMDNimegue(1) = enteteSA(1)   'Code INSEE
            ficheNMDNimegue(2) = enteteSA(2)   'Code commune
            ficheNMDNimegue(3) = TypeActeNMDNimegue
            ficheNMDNimegue(4) = "Creuse"
            ficheNMDNimegue(5) = "N"
            ficheNMDNimegue(6) = DateNimegue
            'Découpage de la date de l'acte en jour, mois, année
            tDate = DateNimegue.Split("/"c)
            ' mini and maxi are only ever lowered or raised. The caller's starting values
            ' therefore bound the final range, and it carries across several calls.
            If CInt(tDate(2)) < mini Then
                mini = CInt(tDate(2))
            End If
            If CInt(tDate(2)) > maxi Then
                maxi = CInt(tDate(2))
            End If
            ficheNMDNimegue(7) = Evenement
            ' The same input field 27 feeds both this photo slot and the "Photo" comment built
            ' further down.
            ficheNMDNimegue(8) = sChamps(27) 'photo
            ficheNMDNimegue(9) = "" ' ajd_matricule 
            ' In the input, each surname comes just before its given name, for example 5 then 6.
            ' The output puts the given name first, hence the swapped indexes on each pair.
            ficheNMDNimegue(10) = sChamps(6) 'prenom_enfant
            ficheNMDNimegue(11) = sChamps(5) 'nom_enfant
            ficheNMDNimegue(12) = sChamps(7) 'sexe_enfant
            ficheNMDNimegue(13) = sChamps(29) 'village_enfant
            ficheNMDNimegue(14) = sChamps(9) 'prenom_pere
            ficheNMDNimegue(15) = sChamps(8) 'nom_pere
            ficheNMDNimegue(16) = sChamps(10) 'departement_pere
            ' The trim strips spaces, dots and commas from both ends only, for example " Creuse.,
            ' " becomes "Creuse". Inner punctuation stays.
            ficheNMDNimegue(16) = ficheNMDNimegue(16).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(16))
            ' The postal-code slots are always left empty; no input field feeds them.
            ficheNMDNimegue(17) = "" ' cp nimegue
            ficheNMDNimegue(18) = sChamps(12) 'prenom_mere
            ficheNMDNimegue(19) = sChamps(11) 'nom_mere
            ficheNMDNimegue(20) = sChamps(13) 'departement_mere
            ficheNMDNimegue(20) = ficheNMDNimegue(20).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(20))
            ficheNMDNimegue(21) = "" ' cp nimegue
            ficheNMDNimegue(22) = sChamps(15) 'prenom_dec_mere
            ficheNMDNimegue(23) = sChamps(14) 'nom_dec_mere
            ficheNMDNimegue(24) = sChamps(16) 'departement_dec_mere
            ficheNMDNimegue(24) = ficheNMDNimegue(24).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(24))
            ficheNMDNimegue(25) = sChamps(18)         'prenom_dec_pere
            ficheNMDNimegue(26) = sChamps(17)         'nom_dec_pere
            ficheNMDNimegue(27) = sChamps(19)         'departement_dec_pere
            ficheNMDNimegue(27) = ficheNMDNimegue(27).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(27))
            ' Extra witnesses go into the comment text rather than fixed slots, in the order given
            ' name, surname, then field 22 or 25 in parentheses.
            Dim Commentaire As String = ""
            If sChamps(21) <> "" Or sChamps(20) <> "" Then
                Commentaire = "Autres(s) témoin(s): " & sChamps(21) & " " & sChamps(20)
                If sChamps(22) <> "" Then Commentaire = Commentaire & " (" & sChamps(22) & ")"
                ' The second witness is only considered when the first one has a name. A second
                ' witness given without a first is therefore dropped from the birth comment.
                If sChamps(24) <> "" Or sChamps(23) <> "" Then
                    Commentaire = Commentaire & ", " & sChamps(24) & " " & sChamps(23)
                    If sChamps(25) <> "" Then Commentaire = Commentaire & " (" & sChamps(25) & ")"
                    Commentaire = Commentaire & ". "
                End If
                ' "§" separates comment parts inside the single notes field; each part below ends
                ' with ".§".
                Commentaire = Commentaire & "§"
            End If
            Dim CommentaireDeclaration As String = ""
            ' Input field 4 is reported under the label "Evaluation date".
            If sChamps(4) <> "" Then
                CommentaireDeclaration = "Evaluation date : " & sChamps(4) & ".§"
            End If
            Dim CommentaireDat As String = ""
            If sChamps(30) <> "" Then
                CommentaireDat = "Date réelle : " & sChamps(30) & ".§"
            End If
            Dim CommentairePhoto As String = ""
            ' The photo fields are combined as 28 then 27, for example 28="v1" and 27="p3" gives
            ' "Photo : v1, p3.§". If only one field is set, only that one is used.
            If sChamps(27) <> "" Or sChamps(28) <> "" Then
                If sChamps(28) <> "" And sChamps(27) = "" Then
                    CommentairePhoto = "Photo : " & sChamps(28) & ".§"
                End If
                If sChamps(28) = "" And sChamps(27) <> "" Then
                    CommentairePhoto = "Photo : " & sChamps(27) & ".§"
                End If
                If sChamps(28) <> "" And sChamps(27) <> "" Then
                    CommentairePhoto = "Photo : " & sChamps(28) & ", " & sChamps(27) & ".§"
                End If
            End If
            Dim CommentaireActe As String = ""
            If sChamps(26) <> "" Then
                CommentaireActe = "N° acte : " & sChamps(26) & ".§"
            End If
            ' The parts always appear in this order: witnesses, evaluation, real date, photo, act
            ' number. Empty parts add nothing.
            Dim Import As String = Commentaire & CommentaireDeclaration & CommentaireDat & CommentairePhoto & CommentaireActe

            ' The free notes in field 31 are appended straight after the last "§", with no
            ' separator of their own.
            Dim listeNotesMarginales As String = Import & sChamps(31)
            Dim listeNotesMarginales2 As String = Import & "Nous consulter pour de possible(s) note(s) marginale(s)."
            ' The trim strips separators and punctuation from both ends of the whole comment. For
            ' example, "N° acte : 12.§" with empty notes becomes "N° acte : 12", and inner "§"
            ' separators stay.
            listeNotesMarginales = listeNotesMarginales.Trim(" "c, "."c, ","c, ";"c, "§"c)
            EffacerDoublesEspaces(listeNotesMarginales)
            listeNotesMarginales2 = listeNotesMarginales2.Trim(" "c, "."c, ","c, ";"c, "§"c)
            EffacerDoublesEspaces(listeNotesMarginales2)

            ' Slot 28 carries the assembled comment; slot 29 is a constant "0".
            ficheNMDNimegue(28) = listeNotesMarginales
            ficheNMDNimegue(29) = "0"
            ' Chaine is module-level and is reused for the output line after having held the input
            ' line.
            Chaine = String.Join(";", ficheNMDNimegue)
            ' Every "$" anywhere in the joined line, including ones typed in the input fields,
            ' becomes the "§" separator.
            Chaine = Chaine.Replace("$", "§")
            SW.WriteLine(Chaine)
        Loop
        ' The result is the good-line count minus compt_mauvaise, which this function resets at
        ' the start and does not change itself.
        Return compt_bonneligne - compt_mauvaise
    End Function

    ''' <summary>
    ''' Marriage export: the same read, map and write loop, producing a 61-slot record with up to
    ''' six witnesses in fixed slots. Positions up to 46 are read, so each input line needs at least
    ''' 47 fields.
    ''' </summary>
    Private Function Exporter_Nimegue_SA_Mariage(ByVal cas As Integer, ByVal SR As StreamReader, ByVal SW As StreamWriter, ByRef mini As Integer, ByRef maxi As Integer) As Integer
        Dim Evenement As String = ""
        Dim DateNimegue As String = ""
        Dim TypeActeNMDNimegue As String
        Dim tDate() As String
        ' True only for "Contrat Mariage". It switches field 4 to a notary label and enables the
        ' "Nature de la minute" part.
        Dim MarAuth As Boolean

        compt_bonneligne = 0
        compt_mauvaise = 0
        ' ReDim(60) gives slots 0 to 60. Slots up to 59 are filled, so slot 60 stays empty at the
        ' end of the line.
        NbChampsNimegue = 60
        ReDim ficheNMDNimegue(NbChampsNimegue)

        Do While Not SR.EndOfStream
            For i = 0 To NbChampsNimegue
                ficheNMDNimegue(i) = ""
            Next
            Chaine = SR.ReadLine()
            'Découpage de la ligne lue, suppression des espaces inutiles
            sChamps = Chaine.Split(";"c)
            For i = 0 To UBound(sChamps) + 1 - 1
                EffacerDoublesEspaces(sChamps(i))
            Next
            'Déterminer la nature de l'acte
            MarAuth = False
            TypeActeNMDNimegue = ""
            If String.Compare(sChamps(0), "Mariage") = 0 Then TypeActeNMDNimegue = "Mariage"
            If String.Compare(sChamps(0), "mariage") = 0 Then TypeActeNMDNimegue = "Mariage"
            If String.Compare(sChamps(0), "Conge") = 0 Then TypeActeNMDNimegue = "Congé"
            If String.Compare(sChamps(0), "Divorce") = 0 Then TypeActeNMDNimegue = "Divorce"
            If String.Compare(sChamps(0), "Rehabilitation") = 0 Then TypeActeNMDNimegue = "Réhabilitation"
            If String.Compare(sChamps(0), "Fiancailles") = 0 Then TypeActeNMDNimegue = "Fiançailles"
            If String.Compare(sChamps(0), "Publication Bans") = 0 Then TypeActeNMDNimegue = "Publication Bans"
            If String.Compare(sChamps(0), "Divers Mariage") = 0 Then TypeActeNMDNimegue = "Divers Mariage"
            ' Only a marriage contract gets a distinct output label and sets MarAuth; every other
            ' act type leaves it False for this line.
            If String.Compare(sChamps(0), "Contrat Mariage") = 0 Then
                TypeActeNMDNimegue = "Contrat de Mariage"
                MarAuth = True
            End If
            compt_bonneligne = compt_bonneligne + 1
            'Calcul de la date de l'acte
            CalculerDateNimegue(sChamps, Evenement, DateNimegue, 0)
            ficheNMDNimegue(0) = "NIMEGUEV3"
            ficheNMDNimegue(1) = enteteSA(1)   'Code INSEE
            ficheNMDNimegue(2) = enteteSA(2)   'Code commune
            ficheNMDNimegue(3) = TypeActeNMDNimegue
            ficheNMDNimegue(4) = "Creuse"
            ficheNMDNimegue(5) = "M"
            ficheNMDNimegue(6) = DateNimegue
            'Découpage de la date de l'acte en jour, mois, année
            tDate = DateNimegue.Split("/"c)
            If CInt(tDate(2)) < mini Then
                mini = CInt(tDate(2))
            End If
            If CInt(tDate(2)) > maxi Then
                maxi = CInt(tDate(2))
            End If
            ficheNMDNimegue(7) = Evenement
            ficheNMDNimegue(8) = sChamps(42) 'Urlphoto1
            ' Input field 4 feeds both this slot and the notary or evaluation comment below.
            ficheNMDNimegue(9) = sChamps(4)  'ajd_matricule 
            ficheNMDNimegue(10) = sChamps(6) 'prenom_marie
            ficheNMDNimegue(11) = sChamps(5) 'nom_marie
            ficheNMDNimegue(12) = "" 'prenom_2
            ficheNMDNimegue(13) = "" 'nom_2
            ficheNMDNimegue(14) = "" 'alias_marie
            ' Only the value's ends are trimmed, so a birth date keeps whatever inner format the
            ' input used.
            ficheNMDNimegue(15) = sChamps(7) 'date_naissance_marie
            ficheNMDNimegue(15) = ficheNMDNimegue(15).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(15))
            ficheNMDNimegue(16) = "" 'villenaissance_marie
            ficheNMDNimegue(17) = sChamps(15) 'prenom_pere_marie
            ficheNMDNimegue(18) = sChamps(14) 'nom_pere_marie
            ficheNMDNimegue(19) = sChamps(16) 'departement_pere_marie
            ficheNMDNimegue(19) = ficheNMDNimegue(19).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(19))
            ficheNMDNimegue(20) = sChamps(9) 'prenom_mere_marie
            ficheNMDNimegue(21) = sChamps(8) 'nom_mere_marie
            ficheNMDNimegue(22) = sChamps(10) 'departement_mere_marie
            ficheNMDNimegue(22) = ficheNMDNimegue(22).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(22))
            ficheNMDNimegue(23) = "" 'cp_mere_marie
            ficheNMDNimegue(24) = sChamps(12) 'prenom_mariee
            ficheNMDNimegue(25) = sChamps(11) 'nom_mariee
            ficheNMDNimegue(26) = sChamps(13) 'departement_mariee
            ficheNMDNimegue(26) = ficheNMDNimegue(26).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(26))
            ficheNMDNimegue(27) = "" 'cp_nimegue_mariee
            ficheNMDNimegue(28) = sChamps(18) 'prenom_pere_mariee
            ficheNMDNimegue(29) = sChamps(17) 'nom_pere_mariee
            ficheNMDNimegue(30) = "" 'cp_nimegue_pere_mariee
            ficheNMDNimegue(31) = "" ' date_deces_pere
            ficheNMDNimegue(32) = "" 'lieu_deces_pere
            ficheNMDNimegue(33) = sChamps(19) 'departement_pere_mariee
            ficheNMDNimegue(33) = ficheNMDNimegue(33).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(33))
            ficheNMDNimegue(34) = "" 'cp_nimegue_pere_mariee
            ficheNMDNimegue(35) = sChamps(27) 'prenom_mere_mariee
            ficheNMDNimegue(36) = sChamps(26) 'nom_mere_mariee
            ficheNMDNimegue(37) = sChamps(28) 'departement_mere_mariee
            ficheNMDNimegue(37) = ficheNMDNimegue(37).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(37))
            ficheNMDNimegue(38) = sChamps(21) 'prenom_temoin1
            ficheNMDNimegue(39) = sChamps(20) 'nom_temoin1
            ficheNMDNimegue(40) = sChamps(22) 'age_temoin1
            ficheNMDNimegue(40) = ficheNMDNimegue(40).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(40))
            ficheNMDNimegue(41) = "" 'cp_nimegue_temoin1
            ficheNMDNimegue(42) = sChamps(24) 'prenom_temoin2
            ficheNMDNimegue(43) = sChamps(23) 'nom_temoin2
            ficheNMDNimegue(44) = sChamps(25) 'age_temoin2
            ficheNMDNimegue(44) = ficheNMDNimegue(44).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(44))
            ficheNMDNimegue(45) = "" 'cp_nimegue_temoin2
            ficheNMDNimegue(46) = sChamps(30) 'prenom_temoin3
            ficheNMDNimegue(47) = sChamps(29) 'nom_temoin3
            ficheNMDNimegue(48) = sChamps(31) 'age_temoin3
            ficheNMDNimegue(48) = ficheNMDNimegue(48).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(48))
            ficheNMDNimegue(49) = sChamps(33) 'prenom_temoin4
            ficheNMDNimegue(50) = sChamps(32) 'nom_temoin4
            ficheNMDNimegue(51) = sChamps(34) 'age_temoin4
            ficheNMDNimegue(51) = ficheNMDNimegue(51).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(51))
            ficheNMDNimegue(52) = sChamps(36) 'prenom_temoin5
            ficheNMDNimegue(53) = sChamps(35) 'nom_temoin5
            ficheNMDNimegue(54) = sChamps(37) 'age_temoin5
            ficheNMDNimegue(54) = ficheNMDNimegue(54).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(54))
            ficheNMDNimegue(55) = sChamps(39) 'prenom_temoin6
            ficheNMDNimegue(56) = sChamps(38) 'nom_temoin6
            ficheNMDNimegue(57) = sChamps(40) 'age_temoin6
            ficheNMDNimegue(57) = ficheNMDNimegue(57).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(57))
            ' This is a placeholder only; slot 58 is overwritten with the built comment before the
            ' line is written.
            ficheNMDNimegue(58) = ""
            'Constituer le champ Commentaire 
            Dim CommentaireDeclaration As String = ""
            ' The same input field 4 is labelled "Notaire" for contracts and "Evaluation date" for
            ' every other marriage type.
            If Not MarAuth Then
                If sChamps(4) <> "" Then
                    CommentaireDeclaration = "Evaluation date : " & sChamps(4) & ".§"
                End If
            Else
                If sChamps(4) <> "" Then
                    CommentaireDeclaration = "Notaire : " & sChamps(4) & ".§"
                End If
            End If

            Dim CommentaireNature As String = ""
            ' Field 46 is read only for contracts; the And still evaluates it on every line, so
            ' each line must reach index 46 anyway.
            If MarAuth And sChamps(46) <> "" Then
                CommentaireNature = "Nature de la minute : " & sChamps(46) & ".§"
            End If

            Dim CommentaireLieuMariage As String = ""
            ' The planned marriage place in field 44 is reported only for the "Congé" act type.
            If TypeActeNMDNimegue = "Congé" Then
                If sChamps(44) <> "" Then
                    CommentaireLieuMariage = "Lieu mariage projeté : " & sChamps(44) & ".§"
                End If
            End If

            ' Same photo combination as births, here with fields 43 and 42.
            Dim CommentairePhoto As String = ""
            If sChamps(42) <> "" Or sChamps(43) <> "" Then
                If sChamps(43) <> "" And sChamps(42) = "" Then
                    CommentairePhoto = "Photo : " & sChamps(43) & ".§"
                End If
                If sChamps(43) = "" And sChamps(42) <> "" Then
                    CommentairePhoto = "Photo : " & sChamps(42) & ".§"
                End If
                If sChamps(43) <> "" And sChamps(42) <> "" Then
                    CommentairePhoto = "Photo : " & sChamps(43) & ", " & sChamps(42) & ".§"
                End If
            End If

            Dim CommentaireActe As String = ""
            If sChamps(41) <> "" Then
                CommentaireActe = "N° acte : " & sChamps(41) & ".§"
            End If

            ' Free text from field 45 comes last, directly after the last "§". There is no witness
            ' part here, because all six witnesses have fixed slots.
            Dim Commentaire As String = CommentaireDeclaration & CommentaireNature & CommentaireLieuMariage & CommentairePhoto & CommentaireActe & sChamps(45)

            ' A leading or trailing "§", dot or comma left by empty parts is stripped; inner
            ' separators are kept.
            Commentaire = Commentaire.Trim(" "c, "."c, ","c, ";"c, "§"c)
            EffacerDoublesEspaces(Commentaire)
            ficheNMDNimegue(58) = Commentaire
            ' Slot 59 is constant "0"; slot 58 holds the comment.
            ficheNMDNimegue(59) = "0"
            Chaine = String.Join(";", ficheNMDNimegue)
            Chaine = Chaine.Replace("$", "§")
            SW.WriteLine(Chaine)
        Loop
        Return compt_bonneligne - compt_mauvaise
    End Function

    ''' <summary>
    ''' Death export: the same loop, producing a 39-slot record. It keeps one witness in fixed slots
    ''' and puts the others in the comment. Positions up to 35 are read, so each input line needs at
    ''' least 36 fields.
    ''' </summary>
    Private Function Exporter_Nimegue_SA_Deces(ByVal cas As Integer, ByVal SR As StreamReader, ByVal SW As StreamWriter, ByRef mini As Integer, ByRef maxi As Integer) As Integer
        Dim Evenement As String = ""
        Dim DateNimegue As String = ""
        Dim TypeActeNMDNimegue As String
        Dim tDate() As String

        compt_bonneligne = 0
        compt_mauvaise = 0
        ' ReDim(38) gives slots 0 to 38. Slots up to 37 are filled, so the line ends with an empty
        ' field.
        NbChampsNimegue = 38
        ReDim ficheNMDNimegue(NbChampsNimegue)

        Do While Not SR.EndOfStream
            For i = 0 To NbChampsNimegue
                ficheNMDNimegue(i) = ""
            Next
            Chaine = SR.ReadLine()
            'Découpage de la ligne lue, suppression des espaces inutiles
            sChamps = Chaine.Split(";"c)
            For i = 0 To UBound(sChamps) + 1 - 1
                EffacerDoublesEspaces(sChamps(i))
            Next
            'Déterminer la nature de l'acte
            TypeActeNMDNimegue = ""
            ' As for the other act kinds, matching is exact-case. An unmatched value exports an
            ' empty type rather than skipping the line.
            If String.Compare(sChamps(0), "Sepulture") = 0 Then TypeActeNMDNimegue = "Sépulture"
            If String.Compare(sChamps(0), "sepulture") = 0 Then TypeActeNMDNimegue = "Sépulture"
            If String.Compare(sChamps(0), "Deces") = 0 Then TypeActeNMDNimegue = "Décès"
            If String.Compare(sChamps(0), "Transcription") = 0 Then TypeActeNMDNimegue = "Transcription"
            If String.Compare(sChamps(0), "Divers Deces") = 0 Then TypeActeNMDNimegue = "Divers Décès"
            If String.Compare(sChamps(0), "Mort pour la France") = 0 Then TypeActeNMDNimegue = "Mort pour la France"
            compt_bonneligne = compt_bonneligne + 1
            'Calcul de la date de l'acte
            CalculerDateNimegue(sChamps, Evenement, DateNimegue, cas)
            ficheNMDNimegue(0) = "NIMEGUEV3"
            ficheNMDNimegue(1) = enteteSA(1)   'Code INSEE
            ficheNMDNimegue(2) = enteteSA(2)   'Code commune
            ficheNMDNimegue(3) = TypeActeNMDNimegue
            ficheNMDNimegue(4) = "Creuse"
            ficheNMDNimegue(5) = "D"
            ficheNMDNimegue(6) = DateNimegue
            'Découpage de la date de l'acte en jour, mois, année
            tDate = DateNimegue.Split("/"c)
            If CInt(tDate(2)) < mini Then
                mini = CInt(tDate(2))
            End If
            If CInt(tDate(2)) > maxi Then
                maxi = CInt(tDate(2))
            End If
            ficheNMDNimegue(7) = Evenement
            ' Field 31 is used both here and in the photo comment below.
            ficheNMDNimegue(8) = sChamps(31)          'photo
            ficheNMDNimegue(9) = ""                  ' ajd_matricule 
            ficheNMDNimegue(10) = sChamps(6)          'prenom_dec
            ficheNMDNimegue(11) = sChamps(5)          'nom_dec
            ficheNMDNimegue(12) = ""                  'sexe
            ficheNMDNimegue(13) = ""                  'village_dec
            ficheNMDNimegue(14) = sChamps(7)          'date_naissance_dec
            ' Slot 15 comes from input field 33, out of the usual sequence, while slot 16 takes
            ' field 8.
            ficheNMDNimegue(15) = sChamps(33)         'departement
            ficheNMDNimegue(16) = sChamps(8)
            ficheNMDNimegue(16) = ficheNMDNimegue(16).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(16))
            ficheNMDNimegue(17) = ""
            ficheNMDNimegue(18) = sChamps(16)         'prenom_mere_dec
            ficheNMDNimegue(19) = sChamps(15)         'nom_mere_dec
            ficheNMDNimegue(20) = sChamps(17)         'departement_mere_dec
            ficheNMDNimegue(20) = ficheNMDNimegue(20).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(20))
            ficheNMDNimegue(21) = ""                  'cp_nimegue
            ficheNMDNimegue(22) = sChamps(10)         'prenom_conj_dec
            ficheNMDNimegue(23) = sChamps(9)          'nom_conj_dec
            ficheNMDNimegue(24) = sChamps(11)         'departement_conj_dec
            ficheNMDNimegue(24) = ficheNMDNimegue(24).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(24))
            ficheNMDNimegue(25) = ""                  'cp_conj_dec
            ' The next two triples copy input fields 12 to 14 and 18 to 20, swapping given name
            ' and surname as elsewhere and trimming the third value.
            ficheNMDNimegue(26) = sChamps(13)
            ficheNMDNimegue(27) = sChamps(12)
            ficheNMDNimegue(28) = sChamps(14)
            ficheNMDNimegue(28) = ficheNMDNimegue(28).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(28))
            ficheNMDNimegue(29) = ""
            ficheNMDNimegue(30) = sChamps(19)
            ficheNMDNimegue(31) = sChamps(18)
            ficheNMDNimegue(32) = sChamps(20)
            ficheNMDNimegue(32) = ficheNMDNimegue(32).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(32))
            ficheNMDNimegue(33) = sChamps(22)         'prenom_tem1
            ficheNMDNimegue(34) = sChamps(21)         'nom_tem1
            ficheNMDNimegue(35) = sChamps(23)         'departement_tem1
            ficheNMDNimegue(35) = ficheNMDNimegue(35).Trim(" "c, "."c, ","c, ";"c)
            EffacerDoublesEspaces(ficheNMDNimegue(35))
            ' Witnesses after the first one go into the comment, each with its third field in
            ' parentheses.
            Dim Commentaire As String = ""
            If sChamps(25) <> "" Or sChamps(24) <> "" Then
                Commentaire = "Autres(s) témoin(s): " & sChamps(25) & " " & sChamps(24)
                If sChamps(26) <> "" Then Commentaire = Commentaire & " (" & sChamps(26) & ")"
            End If

            ' Unlike births, this witness is appended even when the previous one is absent. For
            ' example, a lone second witness "Jean Martin" gives ", Jean Martin. §", and the final
            ' trim removes the leading ", ".
            If sChamps(28) <> "" Or sChamps(27) <> "" Then
                Commentaire = Commentaire & ", " & sChamps(28) & " " & sChamps(27)
                If sChamps(29) <> "" Then Commentaire = Commentaire & " (" & sChamps(29) & ")"
                Commentaire = Commentaire & ". "
            End If

            ' The separator is added only when some witness text exists, so an empty witness part
            ' leaves no stray "§".
            If Not Commentaire = "" Then Commentaire = Commentaire & "§"

            Dim CommentaireDeclaration As String = ""
            If sChamps(4) <> "" Then
                CommentaireDeclaration = "Evaluation date : " & sChamps(4) & ".§"
            End If

            Dim CommentaireDat As String = ""
            If sChamps(34) <> "" Then
                CommentaireDat = "Date réelle : " & sChamps(34) & ".§"
            End If

            Dim CommentairePhoto As String = ""
            If sChamps(31) <> "" Or sChamps(32) <> "" Then
                If sChamps(32) <> "" And sChamps(31) = "" Then
                    CommentairePhoto = "Photo : " & sChamps(32) & ".§"
                End If
                If sChamps(32) = "" And sChamps(31) <> "" Then
                    CommentairePhoto = "Photo : " & sChamps(31) & ".§"
                End If
                If sChamps(32) <> "" And sChamps(31) <> "" Then
                    CommentairePhoto = "Photo : " & sChamps(32) & ", " & sChamps(31) & ".§"
                End If
            End If

            Dim CommentaireActe As String = ""
            If sChamps(30) <> "" Then
                CommentaireActe = "N° acte : " & sChamps(30) & ".§"
            End If

            ' The witnesses, evaluation, real date, photo and act number are followed by the free
            ' notes from field 35, appended with no separator.
            Dim import As String = Commentaire & CommentaireDeclaration & CommentaireDat & CommentairePhoto & CommentaireActe & sChamps(35)

            ' The trim strips from both ends only, so a leading ", " from a lone later witness is
            ' removed, while inner "§" separators stay.
            import = import.Trim(" "c, "."c, ","c, ";"c, "§"c)
            EffacerDoublesEspaces(import)
            ficheNMDNimegue(36) = import
            ficheNMDNimegue(37) = "0"
            Chaine = String.Join(";", ficheNMDNimegue)
            Chaine = Chaine.Replace("$", "§")
            SW.WriteLine(Chaine)
        Loop
        ' This is the good-line count minus compt_mauvaise. Both counters were reset at the start
        ' of this call.
        Return compt_bonneligne - compt_mauvaise
    End Function
End Module
