' Validates and normalises text typed into data-entry fields. TraiterValiderChampNumero checks
' that a TextBox holds a non-empty number and reports any problem through an ErrorProvider, and
' the EffacerDoublesEspaces variants shrink doubled spaces in place. TraiterChampsPPN and its 2018
' variant clean a surname, first name or note: they read their input from the shared variable
' Chaine and leave the cleaned text in it, so a caller must assign Chaine before the call and read
' it back afterwards. Each PPN cleaner trims, collapses spaces, rewrites known tokens, then scans
' characters against an allowed set. Local flags record whether the cleaner inserted parentheses
' itself, and only then do parentheses pass that scan outside NOTE.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms

Partial Module modOutils

    ''' <summary>
    ''' Cleans the TextBox text through the shared Chaine, writes the cleaned text back into the
    ''' control, then returns False with an ErrorProvider message for empty or non-numeric text and
    ''' True otherwise. Chaine is overwritten as a side effect, so a caller relying on Chaine must
    ''' not call this in between.
    ''' </summary>
    Public Function TraiterValiderChampNumero(ByVal sender As System.Windows.Forms.TextBox,
                 erreur As ErrorProvider, taillemax As Integer) As Boolean
        'PRE : sender.text = texte saisi dans le champ
        'POST: Retourne false si le champ saisi est vide ou n'est pas numérique,
        '      true dans le cas contraire.
        Chaine = sender.Text
        ' Trim removes any mix of spaces, dots, commas and semicolons from both ends, so " 12.;"
        ' becomes "12" before the numeric test.
        Chaine = Chaine.Trim(" ", ".", ",", ";")
        ' This also turns ",," into ",", so "1,,5" reaches IsNumeric as "1,5".
        EffacerDoublesEspaces(Chaine)
        ' Writes the text back before validating, so the user sees the cleaned value even when the
        ' field is then rejected.
        sender.Text = Chaine
        ' An empty field only sets the error message: the fore colour is left as it was.
        If Chaine.Length = 0 Then
            Chaine = "Ce champ ne peut être vide !"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampNumero = False
            Exit Function
        End If
        ' The Visual Basic IsNumeric accepts any string it can convert to a number, so signs and
        ' decimal separators can pass, not only digits.
        If Not IsNumeric(Chaine) Then
            ' Red text marks a non-numeric entry, and the success branch below turns it back to
            ' black.
            sender.ForeColor = Color.Red
            Chaine = "Ce champ doit être un nombre numérique pur !"
            erreur.SetError(sender, Chaine)
            TraiterValiderChampNumero = False
            Exit Function
        End If

        sender.ForeColor = Color.Black
        ' An empty message removes the error icon that an earlier failed check set on this
        ' control.
        erreur.SetError(sender, "")
        TraiterValiderChampNumero = True
    End Function


    ''' <summary>
    ''' Repeats the single Replace once per character of the original string. Each pass turns a run
    ''' of n spaces into about n/2, so that many passes always leave single spaces. Example: four
    ''' spaces become two and then one.
    ''' </summary>
    Public Sub EffacerDoublesEspaces_OLD(ByRef chaine As String)
        'POST: Remplace dans "chaine" tous les "double espaces" par un seul " " espace.
        Dim fin As Integer
        Dim i As Integer
        ' For an empty string fin is -1, and the loop does nothing.
        fin = chaine.Length - 1
        For i = 0 To fin
            chaine = chaine.Replace("  ", " ")
        Next i
    End Sub

    ''' <summary>
    ''' Works in place through ByRef, on the caller's variable, and runs only one non-overlapping
    ''' pass per Replace. Example: three spaces become two and four become two; ",,," becomes ",,".
    ''' </summary>
    Public Sub EffacerDoublesEspaces(ByRef chaine As String)
        'POST: Remplace dans "chaine" les "double espaces" par un seul " " espace
        '      et les doubles virgules par une seule virgule.
        chaine = chaine.Replace("  ", " ")
        chaine = chaine.Replace(",,", ",")
    End Sub


    ''' <summary>
    ''' Returns True when Chaine, after cleaning, holds only allowed characters for the given cas
    ''' ("PATRONYME", "PRENOM" or "NOTE"), and False otherwise. The cleaned text stays in Chaine in
    ''' both cases. Any other cas value skips the token rewriting and uses only the common character
    ''' set. cheminphoto is only consulted for NOTE.
    ''' </summary>
    Private Function TraiterChampsPPN(cas As String, cheminphoto As Boolean) As Boolean
        'PRE : chaine = chaîne de caractères à traiter.
        '      cas = cas traité (PATRONYME, PRENOM ou NOTE).
        '      cheminphoto = true si les caractères _ & % sont tolérés.
        'POST: 1 - supprime les espaces en début et en fin de chaîne.
        '      2 - supprime les doubles espaces dans la chaîne.
        '      3 - retourne false s'il reste une "lettre interdite" dans la chaîne.
        '             true dans le cas contraire.
        Dim i, lll, mmm, aaa As Integer
        Dim nnn As Char
        Dim tabLib() As String
        Dim tabLibAux() As String
        Dim ch1 As String
        Dim ch2 As String
        ' nbp is set non-zero by a PRENOM title and zzz by "illisible". Together with nbs, they
        ' are the only way parentheses are accepted outside NOTE.
        Dim nbp As Integer = 0
        Dim zzz As Integer = 0
        ' nbp = zzz is True since both are 0, True compared with 0 gives False, and False stored
        ' in an Integer is 0, so nbs starts at zero. A PATRONYME particle sets it to 1.
        Dim nbs As Integer = (nbp = zzz) = 0
        Try
            ' A field of exactly "..." is accepted and left untouched. Trimming would otherwise
            ' strip every dot from it.
            If Chaine = "..." Then
                TraiterChampsPPN = True
                Exit Function
            End If
            ' Same edge trim as in TraiterValiderChampNumero: any leading or trailing spaces,
            ' dots, commas or semicolons are removed.
            Chaine = Chaine.Trim(" ", ".", ",", ";")
            EffacerDoublesEspaces(Chaine)
            ' An empty field counts as valid here, unlike in TraiterValiderChampNumero.
            If Chaine.Length = 0 Then
                TraiterChampsPPN = True
                Exit Function
            End If
            Dim du As Integer
            Dim [to] As Integer
            Dim tc As Integer
            Dim ts As Integer
            Dim tt As Integer
            Dim tm As Integer
            Dim tn As Integer
            Dim tp As Integer
            Dim tr As Integer
            Dim tf As Integer

            If cas = "PATRONYME" Then
                ' Parentheses typed by the user are turned into spaces. Any parentheses left in
                ' the result are ones this code inserted, and they are what the nbs flag vouches
                ' for.
                Chaine = Chaine.Replace("(", " ")
                Chaine = Chaine.Replace(")", " ")
                EffacerDoublesEspaces(Chaine)
                If Chaine.Length = 0 Then
                    TraiterChampsPPN = True
                    Exit Function
                End If
                ' Re-trims because a removed parenthesis at either end leaves a space there.
                Chaine = Chaine.Trim(" ")
                Chaine = Chaine.ToUpper

                ' Splitting on a single space keeps empty entries. [to] is the last index, so one
                ' word gives [to] = 0.
                tabLib = Chaine.Split(" ")
                [to] = UBound(tabLib)

                ' Pairs stop at the second-to-last token so that tabLib(i + 1) stays in bounds,
                ' and a single word skips this loop. This pass must run before the lone DE and LA
                ' passes: "DE LA FONTAINE" becomes "(de la) FONTAINE", whereas the later passes
                ' alone would give "(de) (la) FONTAINE".
                du = [to] - 1
                For i = 0 To du
                    If tabLib(i) = "DE" And tabLib(i + 1) = "LA" Then
                        tabLib(i) = "(de"
                        tabLib(i + 1) = "la)"
                        nbs = 1
                    End If
                Next i

                ' Tokens already rewritten to "(de" and "la)" no longer equal "DE" or "LA", so the
                ' lone passes leave a pair intact.
                aaa = [to]
                For i = 0 To aaa
                    If tabLib(i) = "DE" Then
                        tabLib(i) = "(de)"
                        nbs = 1
                    End If
                Next i

                lll = [to]
                For i = 0 To lll
                    If tabLib(i) = "DES" Then
                        tabLib(i) = "(des)"
                        nbs = 1
                    End If
                Next i

                mmm = [to]
                For i = 0 To mmm
                    If tabLib(i) = "DU" Then
                        tabLib(i) = "(du)"
                        nbs = 1
                    End If
                Next i

                ' Matches only a standalone token. "D' ARTAGNAN" becomes "(d') ARTAGNAN", but
                ' "D'ARTAGNAN" is left as one uppercase word.
                tc = [to]
                For i = 0 To tc
                    If tabLib(i) = "D'" Then
                        tabLib(i) = "(d')"
                        nbs = 1
                    End If
                Next i

                ts = [to]
                For i = 0 To ts
                    If tabLib(i) = "L'" Then
                        tabLib(i) = "(l')"
                        nbs = 1
                    End If
                Next i

                tt = [to]
                For i = 0 To tt
                    If tabLib(i) = "LE" Then
                        tabLib(i) = "(le)"
                        nbs = 1
                    End If
                Next i

                tm = [to]
                For i = 0 To tm
                    If tabLib(i) = "LES" Then
                        tabLib(i) = "(les)"
                        nbs = 1
                    End If
                Next i

                tn = [to]
                For i = 0 To tn
                    If tabLib(i) = "LA" Then
                        tabLib(i) = "(la)"
                        nbs = 1
                    End If
                Next i

                tp = [to]

                ' The INCONNU/INCONNUE words are only lowered. No flag is set, because no
                ' parentheses are added.
                For i = 0 To tp
                    If tabLib(i) = "INCONNU" Then
                        tabLib(i) = "inconnu"
                    End If
                    If tabLib(i) = "INCONNUE" Then
                        tabLib(i) = "inconnue"
                    End If
                Next i

                tr = [to]
                ' ILLISIBLE is the one word here that sets zzz rather than nbs. Either flag lets
                ' the added parentheses through the final scan.
                For i = 0 To tr
                    If tabLib(i) = "ILLISIBLE" Then
                        tabLib(i) = "(illisible)"
                        zzz = 1
                    End If
                Next i
                ' Rejoins with single spaces. Empty entries from the split show up as extra
                ' spaces.
                Chaine = String.Join(" ", tabLib)
            End If

            If cas = "PRENOM" Then
                ' As for PATRONYME, typed parentheses become spaces so that only inserted ones
                ' remain.
                Chaine = Chaine.Replace("(", " ")
                Chaine = Chaine.Replace(")", " ")
                EffacerDoublesEspaces(Chaine)
                If Chaine.Length = 0 Then
                    TraiterChampsPPN = True
                    Exit Function
                End If
                Chaine = Chaine.Trim(" ")
                Chaine = Chaine.ToLower

                ' The two-word phrases are glued with "_" so that the split keeps each one as a
                ' single token. The title test below then turns it into "(Honnête femme)" or
                ' "(Honnête homme)".
                Chaine = Chaine.Replace("honnête femme", "honnête_femme")
                Chaine = Chaine.Replace("honnête homme", "honnête_homme")

                ' The unaccented spellings are mapped onto the same accented tokens.
                Chaine = Chaine.Replace("honnete femme", "honnête_femme")
                Chaine = Chaine.Replace("honnete homme", "honnête_homme")

                ' RemoveEmptyEntries drops empty tokens, so every token has at least one character
                ' for Substring.
                tabLib = Chaine.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                tf = UBound(tabLib)
                For i = 0 To tf
                    tabLib(i) = tabLib(i).ToLower
                    ' Substring(0, 1) throws on an empty token. Empty tokens from runs of spaces
                    ' are dropped by the split above.
                    ch1 = tabLib(i).Substring(0, 1).ToUpper
                    ' Capitalises the token: "jean-pierre" becomes "Jean-pierre" here.
                    ch2 = tabLib(i).Substring(1).ToLower
                    tabLib(i) = ch1 + ch2
                    ' Each hyphen part after the first is capitalised, giving "Jean-Pierre". Part
                    ' 0 was already done above, so h starts at 1. Empty parts from "--" or a
                    ' trailing "-" are skipped, since Substring would fail on them.
                    If tabLib(i).Length > 1 Then
                        tabLibAux = tabLib(i).Split("-")
                        Dim af As Integer = UBound(tabLibAux)
                        For h As Integer = 1 To af
                            If tabLibAux(h).Length > 0 Then
                                ch1 = tabLibAux(h).Substring(0, 1).ToUpper
                                ch2 = tabLibAux(h).Substring(1).ToLower
                                tabLibAux(h) = ch1 + ch2
                            End If
                        Next
                        tabLib(i) = String.Join("-", tabLibAux)
                    End If
                    ' The tests compare the capitalised token, so "COMTE" or "comte" both end as
                    ' "(Comte)". The value given to nbp is a distinct code for each title, but
                    ' here only its being non-zero matters, because it allows the inserted
                    ' parentheses.
                    If tabLib(i) = "Comte" Then
                        tabLib(i) = "(Comte)"
                        nbp = 1
                    End If
                    If tabLib(i) = "Comtesse" Then
                        tabLib(i) = "(Comtesse)"
                        nbp = 2
                    End If
                    If tabLib(i) = "Prince" Then
                        tabLib(i) = "(Prince)"
                        nbp = 3
                    End If
                    If tabLib(i) = "Princesse" Then
                        tabLib(i) = "(Princesse)"
                        nbp = 4
                    End If
                    If tabLib(i) = "Marquis" Then
                        tabLib(i) = "(Marquis)"
                        nbp = 5
                    End If
                    If tabLib(i) = "Marquise" Then
                        tabLib(i) = "(Marquise)"
                        nbp = 6
                    End If
                    If tabLib(i) = "Duc" Then
                        tabLib(i) = "(Duc)"
                        nbp = 7
                    End If
                    If tabLib(i) = "Duchesse" Then
                        tabLib(i) = "(Duchesse)"
                        nbp = 8
                    End If
                    If tabLib(i) = "Vicomte" Then
                        tabLib(i) = "(Vicomte)"
                        nbp = 9
                    End If
                    If tabLib(i) = "Vicomtesse" Then
                        tabLib(i) = "(Vicomtesse)"
                        nbp = 10
                    End If
                    If tabLib(i) = "Baron" Then
                        tabLib(i) = "(Baron)"
                        nbp = 11
                    End If
                    If tabLib(i) = "Baronne" Then
                        tabLib(i) = "(Baronne)"
                        nbp = 12
                    End If
                    If tabLib(i) = "Écuyer" Then
                        tabLib(i) = "(Écuyer)"
                        nbp = 13
                    End If
                    If tabLib(i) = "Ecuyer" Then
                        tabLib(i) = "(Écuyer)"
                        nbp = 13
                    End If
                    If tabLib(i) = "Chevalier" Then
                        tabLib(i) = "(Chevalier)"
                        nbp = 14
                    End If
                    If tabLib(i) = "Messire" Then
                        tabLib(i) = "(Messire)"
                        nbp = 15
                    End If
                    If tabLib(i) = "Maître" Then
                        tabLib(i) = "(Maître)"
                        nbp = 16
                    End If
                    If tabLib(i) = "Maitre" Then
                        tabLib(i) = "(Maître)"
                        nbp = 17
                    End If
                    If tabLib(i) = "Demoiselle" Then
                        tabLib(i) = "(Demoiselle)"
                        nbp = 18
                    End If
                    If tabLib(i) = "Dame" Then
                        tabLib(i) = "(Dame)"
                        nbp = 19
                    End If
                    If tabLib(i) = "Honnête_femme" Then
                        tabLib(i) = "(Honnête femme)"
                        nbp = 20
                    End If
                    If tabLib(i) = "Honnete_femme" Then
                        tabLib(i) = "(Honnête femme)"
                        nbp = 20
                    End If
                    If tabLib(i) = "Honnête_homme" Then
                        tabLib(i) = "(Honnête homme)"
                        nbp = 21
                    End If
                    If tabLib(i) = "Honnete_homme" Then
                        tabLib(i) = "(Honnête homme)"
                        nbp = 21
                    End If

                    ' Replace acts on substrings of the token, so a capitalised token that merely
                    ' starts with one of these words also has that part lowered.
                    tabLib(i) = tabLib(i).Replace("Père", "père")
                    tabLib(i) = tabLib(i).Replace("Mère", "mère")
                    tabLib(i) = tabLib(i).Replace("Inconnue", "inconnue")
                    tabLib(i) = tabLib(i).Replace("Inconnu", "inconnu")
                    tabLib(i) = tabLib(i).Replace("Dit", "dit")
                    tabLib(i) = tabLib(i).Replace("Dite", "dite")
                    tabLib(i) = tabLib(i).Replace("Surnommé", "surnommé")
                    tabLib(i) = tabLib(i).Replace("Surnommée", "surnommée")

                    ' Sets zzz so the inserted parentheses of "(illisible)" pass the final scan.
                    If tabLib(i) = "Illisible" Then
                        tabLib(i) = "(illisible)"
                        zzz = 2
                    End If
                    If tabLib(i) = "Et" Then
                        tabLib(i) = "et"
                    End If

                Next i

                ' Tokens are rejoined with single spaces. A "(Honnête femme)" token brings its
                ' inner space back.
                Chaine = String.Join(" ", tabLib)
            End If

            If cas = "NOTE" Then
                ' "+" is turned into "†", which the NOTE list accepts. "&" is spelled out as "et"
                ' unless cheminphoto is True.
                Chaine = Chaine.Replace("+", "†")
                ' The ampersand is replaced with no surrounding spaces, so "A&B" becomes "AetB".
                If Not cheminphoto Then Chaine = Chaine.Replace("&", "et")
            End If

            ' Scans every character of the cleaned text. The first character not in the allowed
            ' set ends the function with False, and Chaine keeps the cleaned text either way.
            Dim du4 As Integer = Chaine.Length - 1
            For i = 0 To du4
                nnn = Chaine.Chars(i)
                ' A NUL character is accepted.
                If Asc(nnn) = &H0 Then Continue For 'nuls
                ' Char comparisons are ordinal, so these ranges cover only ASCII letters. A letter
                ' such as "ñ" or "á" is not in the list below, so "Núñez" is rejected.
                If ((nnn >= "a"c) And (nnn <= "z"c)) Then Continue For 'minuscules
                If ((nnn >= "A"c) And (nnn <= "Z"c)) Then Continue For 'majuscules
                If ((nnn >= "0"c) And (nnn <= "9"c)) Then Continue For 'chiffres
                If (nnn = "à"c Or nnn = "À"c) Then Continue For 'A accent grave
                If (nnn = "â"c Or nnn = "Â"c) Then Continue For 'A accent circonflexe
                If (nnn = "é"c Or nnn = "É"c) Then Continue For 'E accent aigu
                If (nnn = "è"c Or nnn = "È"c) Then Continue For 'E accent grave
                If (nnn = "ê"c Or nnn = "Ê"c) Then Continue For 'E accent circonflexe
                If (nnn = "î"c Or nnn = "Î"c) Then Continue For 'I accent circonflexe
                If (nnn = "ô"c Or nnn = "Ô"c) Then Continue For 'O accent circonflexe
                If (nnn = "ù"c Or nnn = "Ù"c) Then Continue For 'U accent grave
                If (nnn = "û"c Or nnn = "Û"c) Then Continue For 'U accent circonflexe
                If (nnn = "ç"c Or nnn = "Ç"c) Then Continue For 'cedilla
                If (nnn = "ë"c Or nnn = "Ë"c) Then Continue For 'tréma
                If (nnn = "ï"c Or nnn = "Ï"c) Then Continue For 'tréma
                If (nnn = "ü"c Or nnn = "Ü"c) Then Continue For 'tréma
                If (nnn = "ö"c Or nnn = "Ö"c) Then Continue For 'tréma
                If (nnn = "œ"c Or nnn = "Œ"c) Then Continue For 'oe liés
                ' Only the lowercase y with diaeresis is accepted here; its uppercase form fails.
                If nnn = CChar("ÿ") Then Continue For 'y tréma
                If (nnn = " "c) Then Continue For
                If (nnn = "-"c) Then Continue For
                If (nnn = "'"c) Then Continue For
                If nnn = "?"c Then Continue For
                ' Outside NOTE, a parenthesis passes only if one of the three flags was set by a
                ' rewrite above, that is, when this code inserted it itself.
                If (nnn = "("c And nbs <> 0) Then Continue For 'Parenthèses ouverture
                If (nnn = ")"c And nbs <> 0) Then Continue For 'Parenthèses fermeture
                If (nnn = "("c And nbp <> 0) Then Continue For 'Parenthèses ouverture
                If (nnn = ")"c And nbp <> 0) Then Continue For 'Parenthèses fermeture
                If (nnn = "("c And zzz <> 0) Then Continue For 'Parenthèses ouverture
                If (nnn = ")"c And zzz <> 0) Then Continue For 'Parenthèses fermeture
                ' Commas are allowed inside first names only. Elsewhere they are only removed at
                ' the ends by the trim.
                If cas = "PRENOM" Then
                    If nnn = ","c Then Continue For
                End If
                If cas = "NOTE" Then
                    ' A single Char never equals the two-character vbCrLf string, so line breaks
                    ' in a note are accepted by the two character-code tests that follow.
                    If nnn = vbCrLf Then Continue For
                    If Asc(nnn) = &HD Then Continue For
                    If Asc(nnn) = &HA Then Continue For
                    If nnn = "!"c Then Continue For
                    If nnn = "."c Then Continue For
                    If nnn = ","c Then Continue For
                    If nnn = ":"c Then Continue For
                    If nnn = "["c Then Continue For
                    If nnn = "]"c Then Continue For
                    If nnn = "("c Then Continue For
                    If nnn = ")"c Then Continue For
                    If nnn = "{"c Then Continue For
                    If nnn = "}"c Then Continue For
                    If nnn = "<"c Then Continue For
                    If nnn = ">"c Then Continue For
                    If nnn = "/"c Then Continue For
                    If nnn = "\"c Then Continue For
                    If nnn = "†"c Then Continue For
                    If nnn = "°"c Then Continue For
                    If nnn = "œ"c Then Continue For
                    If nnn = "="c Then Continue For
                    ' The "_", "&" and "%" characters are accepted only for a NOTE with
                    ' cheminphoto True. In that case "&" was also left unreplaced above.
                    If cheminphoto Then
                        If nnn = "_"c Then Continue For
                        If nnn = "&"c Then Continue For
                        If nnn = "%"c Then Continue For
                    End If
                End If
                ' Reached by any character that matched none of the tests above.
                TraiterChampsPPN = False
                Exit Function
            Next i
            TraiterChampsPPN = True
        Catch
            ' Any exception raised during cleaning is reported as invalid input rather than
            ' propagated.
            TraiterChampsPPN = False
        End Try
    End Function


    ''' <summary>
    ''' Same contract and final scan as TraiterChampsPPN, with different PATRONYME handling: a
    ''' particle is parenthesised only when it is the first or last word, and otherwise lowered in
    ''' place. "ILLISIBLE" gets no parentheses here. For NOTE, "&amp;" is not spelled out, so it
    ''' passes only when cheminphoto is True.
    ''' </summary>
    Private Function TraiterChampsPPN_OLD_2018(cas As String, cheminphoto As Boolean) As Boolean
        'PRE : chaine = chaîne de caractères à traiter.
        '      cas = cas traité (PATRONYME, PRENOM ou NOTE).
        '      cheminphoto = true si les caractères _ & % sont tolérés.
        'POST: 1 - supprime les espaces en début et en fin de chaîne.
        '      2 - supprime les doubles espaces dans la chaîne.
        '      3 - retourne false s'il reste une "lettre interdite" dans la chaîne.
        '             true dans le cas contraire.
        Dim i, j As Integer
        Dim nnn As Char
        Dim tabLib() As String
        Dim tabLibAux() As String
        Dim ch1 As String
        Dim ch2 As String
        Dim nbp As Integer = 0
        Dim zzz As Integer = 0
        ' As in the current version, nbs starts at 0. Here any particle, parenthesised or not,
        ' sets it non-zero.
        Dim nbs As Integer = (nbp = zzz) = 0
        Try
            If Chaine = "..." Then
                TraiterChampsPPN_OLD_2018 = True
                Exit Function
            End If
            Chaine = Chaine.Trim(" ", ".", ",", ";")
            EffacerDoublesEspaces(Chaine)
            If Chaine.Length = 0 Then
                TraiterChampsPPN_OLD_2018 = True
                Exit Function
            End If

            If cas = "PATRONYME" Then
                Chaine = Chaine.Replace("(", " ")
                Chaine = Chaine.Replace(")", " ")
                EffacerDoublesEspaces(Chaine)
                If Chaine.Length = 0 Then
                    TraiterChampsPPN_OLD_2018 = True
                    Exit Function
                End If
                Chaine = Chaine.Trim(" ")
                Chaine = Chaine.ToUpper

                ' Holds where the last "DE LA" pair was found: 0 none, 1 at the start, 3 ending
                ' the name, 2 in the middle.
                Dim deladelaposition As Integer
                tabLib = Chaine.Split(" ")
                Dim ubt As Integer = UBound(tabLib)
                deladelaposition = 0
                Dim camax As Integer = ubt - 1
                ' Later matches overwrite earlier ones. With ubt = 3, "JEAN DE LA FONTAINE" finds
                ' the pair at j = 1, which is neither 0 nor ubt - 1 = 2, so it gives 2. "FONTAINE
                ' DE LA" has ubt = 2 and j = 1 = ubt - 1, so it gives 3.
                For i = 0 To camax
                    If tabLib(i) = "DE" And tabLib(i + 1) = "LA" Then
                        j = i
                        If j = 0 Then
                            deladelaposition = 1
                        ElseIf j = ubt - 1 Then
                            deladelaposition = 3
                        Else
                            deladelaposition = 2
                        End If
                    End If
                Next i


                ' One pass applies all particle rules. The tests run in order on the same token,
                ' and once a token is rewritten to lowercase it no longer matches any later
                ' uppercase test.
                Dim cfmax As Integer = ubt
                For i = 0 To cfmax
                    If tabLib(i) = "D'" Then
                        ' First or last word is parenthesised, as in "D' ARTAGNAN" to "(d')
                        ' ARTAGNAN". In the middle, as in "JEAN D' ARC", it only becomes "d'".
                        If i = 0 Or i = ubt Then
                            tabLib(i) = "(d')"
                            nbs = 1
                        Else
                            tabLib(i) = "d'"
                            nbs = 11
                        End If
                    End If

                    If tabLib(i) = "DU" Then
                        If i = 0 Or i = ubt Then
                            tabLib(i) = "(du)"
                            nbs = 2
                        Else
                            tabLib(i) = "du"
                            nbs = 12
                        End If
                    End If

                    ' When a DE LA pair was recorded, every DE is handled as the start of that
                    ' pair and its next token is rewritten with it. Example: "JEAN DE LA FONTAINE"
                    ' gives "JEAN de la FONTAINE", "DE LA FONTAINE" gives "(de la) FONTAINE".
                    If tabLib(i) = "DE" Then
                        Select Case deladelaposition
                            Case 0
                                If i = 0 Or i = ubt Then
                                    tabLib(i) = "(de)"
                                    nbs = 6
                                Else
                                    tabLib(i) = "de"
                                    nbs = 16
                                End If
                            Case 2
                                tabLib(i) = "de"
                                tabLib(i + 1) = "la"
                                nbs = 7
                                ' Advancing the loop counter skips the LA token on the next
                                ' iteration. The remaining tests in this iteration then see the
                                ' lowered "la" or "la)" and leave it alone.
                                i = i + 1
                            Case 1
                                tabLib(i) = "(de"
                                tabLib(i + 1) = "la)"
                                nbs = 17
                                i = i + 1
                            Case 3
                                tabLib(i) = "(de"
                                tabLib(i + 1) = "la)"
                                nbs = 17
                                i = i + 1
                        End Select
                    End If

                    If tabLib(i) = "L'" Then
                        If i = 0 Or i = ubt Then
                            tabLib(i) = "(l')"
                            nbs = 3
                        Else
                            tabLib(i) = "l'"
                            nbs = 13
                        End If
                    End If

                    If tabLib(i) = "LE" Then
                        If i = 0 Or i = ubt Then
                            tabLib(i) = "(le)"
                            nbs = 4
                        Else
                            tabLib(i) = "le"
                            nbs = 14
                        End If
                    End If

                    If tabLib(i) = "LA" Then
                        If i = 0 Or i = ubt Then
                            tabLib(i) = "(la)"
                            nbs = 5
                        Else
                            tabLib(i) = "la"
                            nbs = 15
                        End If
                    End If

                    ' Substring replacement, so INCONNU inside a longer word is lowered too.
                    tabLib(i) = tabLib(i).Replace("INCONNUE", "inconnue")
                    tabLib(i) = tabLib(i).Replace("INCONNU", "inconnu")

                    ' Only lowered, without parentheses, yet zzz is still set.
                    If tabLib(i) = "ILLISIBLE" Then
                        tabLib(i) = "illisible"
                        zzz = 1
                    End If

                Next i
                Chaine = String.Join(" ", tabLib)
            End If

            If cas = "PRENOM" Then
                Chaine = Chaine.Replace("(", " ")
                Chaine = Chaine.Replace(")", " ")
                EffacerDoublesEspaces(Chaine)
                If Chaine.Length = 0 Then
                    TraiterChampsPPN_OLD_2018 = True
                    Exit Function
                End If
                Chaine = Chaine.Trim(" ")
                Chaine = Chaine.ToLower

                Chaine = Chaine.Replace("honnête femme", "honnête_femme")
                Chaine = Chaine.Replace("honnête homme", "honnête_homme")

                Chaine = Chaine.Replace("honnete femme", "honnête_femme")
                Chaine = Chaine.Replace("honnete homme", "honnête_homme")

                ' This split keeps empty entries, and Substring(0, 1) needs a character. An empty
                ' token from leftover spaces raises an exception, and the Catch turns it into
                ' False.
                tabLib = Chaine.Split(" ")
                Dim cfb As Integer = UBound(tabLib)
                For i = 0 To cfb
                    tabLib(i) = tabLib(i).ToLower
                    ' Same capitalisation as in the current version: first letter upper, rest
                    ' lower, then each hyphen part after the first.
                    ch1 = tabLib(i).Substring(0, 1).ToUpper
                    ch2 = tabLib(i).Substring(1).ToLower
                    tabLib(i) = ch1 + ch2
                    If tabLib(i).Length > 1 Then
                        tabLibAux = tabLib(i).Split("-")
                        Dim cfbbc = UBound(tabLibAux)
                        For h As Integer = 1 To cfbbc
                            If tabLibAux(h).Length > 0 Then
                                ch1 = tabLibAux(h).Substring(0, 1).ToUpper
                                ch2 = tabLibAux(h).Substring(1).ToLower
                                tabLibAux(h) = ch1 + ch2
                            End If
                        Next
                        tabLib(i) = String.Join("-", tabLibAux)
                    End If
                    If tabLib(i) = "Comte" Then
                        tabLib(i) = "(Comte)"
                        nbp = 1
                    End If
                    If tabLib(i) = "Comtesse" Then
                        tabLib(i) = "(Comtesse)"
                        nbp = 2
                    End If
                    If tabLib(i) = "Prince" Then
                        tabLib(i) = "(Prince)"
                        nbp = 3
                    End If
                    If tabLib(i) = "Princesse" Then
                        tabLib(i) = "(Princesse)"
                        nbp = 4
                    End If
                    If tabLib(i) = "Marquis" Then
                        tabLib(i) = "(Marquis)"
                        nbp = 5
                    End If
                    If tabLib(i) = "Marquise" Then
                        tabLib(i) = "(Marquise)"
                        nbp = 6
                    End If
                    If tabLib(i) = "Duc" Then
                        tabLib(i) = "(Duc)"
                        nbp = 7
                    End If
                    If tabLib(i) = "Duchesse" Then
                        tabLib(i) = "(Duchesse)"
                        nbp = 8
                    End If
                    If tabLib(i) = "Vicomte" Then
                        tabLib(i) = "(Vicomte)"
                        nbp = 9
                    End If
                    If tabLib(i) = "Vicomtesse" Then
                        tabLib(i) = "(Vicomtesse)"
                        nbp = 10
                    End If
                    If tabLib(i) = "Baron" Then
                        tabLib(i) = "(Baron)"
                        nbp = 11
                    End If
                    If tabLib(i) = "Baronne" Then
                        tabLib(i) = "(Baronne)"
                        nbp = 12
                    End If
                    If tabLib(i) = "Écuyer" Then
                        tabLib(i) = "(Écuyer)"
                        nbp = 13
                    End If
                    If tabLib(i) = "Ecuyer" Then
                        tabLib(i) = "(Écuyer)"
                        nbp = 13
                    End If
                    If tabLib(i) = "Chevalier" Then
                        tabLib(i) = "(Chevalier)"
                        nbp = 14
                    End If
                    If tabLib(i) = "Messire" Then
                        tabLib(i) = "(Messire)"
                        nbp = 15
                    End If
                    If tabLib(i) = "Maître" Then
                        tabLib(i) = "(Maître)"
                        nbp = 16
                    End If
                    If tabLib(i) = "Maitre" Then
                        tabLib(i) = "(Maître)"
                        nbp = 17
                    End If
                    If tabLib(i) = "Demoiselle" Then
                        tabLib(i) = "(Demoiselle)"
                        nbp = 18
                    End If
                    If tabLib(i) = "Dame" Then
                        tabLib(i) = "(Dame)"
                        nbp = 19
                    End If
                    If tabLib(i) = "Honnête_femme" Then
                        tabLib(i) = "(Honnête femme)"
                        nbp = 20
                    End If
                    If tabLib(i) = "Honnete_femme" Then
                        tabLib(i) = "(Honnête femme)"
                        nbp = 20
                    End If
                    If tabLib(i) = "Honnête_homme" Then
                        tabLib(i) = "(Honnête homme)"
                        nbp = 21
                    End If
                    If tabLib(i) = "Honnete_homme" Then
                        tabLib(i) = "(Honnête homme)"
                        nbp = 21
                    End If

                    tabLib(i) = tabLib(i).Replace("Père", "père")
                    tabLib(i) = tabLib(i).Replace("Mère", "mère")
                    tabLib(i) = tabLib(i).Replace("Inconnue", "inconnue")
                    tabLib(i) = tabLib(i).Replace("Inconnu", "inconnu")
                    tabLib(i) = tabLib(i).Replace("Dit", "dit")
                    tabLib(i) = tabLib(i).Replace("Dite", "dite")
                    tabLib(i) = tabLib(i).Replace("Surnommé", "surnommé")
                    tabLib(i) = tabLib(i).Replace("Surnommée", "surnommée")

                    If tabLib(i) = "Illisible" Then
                        tabLib(i) = "(illisible)"
                        zzz = 2
                    End If
                    If tabLib(i) = "Et" Then
                        tabLib(i) = "et"
                    End If
                Next i

                Chaine = String.Join(" ", tabLib)
            End If

            ' Only "+" is rewritten here. An "&" in a note is kept, and passes the scan only with
            ' cheminphoto.
            If cas = "NOTE" Then
                Chaine = Chaine.Replace("+", "†")
            End If

            ' Same allowed-character scan as TraiterChampsPPN, using the flags set above.
            Dim ccb As Integer = Chaine.Length - 1
            For i = 0 To ccb
                nnn = Chaine.Chars(i)
                If Asc(nnn) = &H0 Then Continue For 'nuls
                If ((nnn >= "a"c) And (nnn <= "z"c)) Then Continue For 'minuscules
                If ((nnn >= "A"c) And (nnn <= "Z"c)) Then Continue For 'majuscules
                If ((nnn >= "0"c) And (nnn <= "9"c)) Then Continue For 'chiffres
                If (nnn = "à"c Or nnn = "À"c) Then Continue For 'A accent grave
                If (nnn = "â"c Or nnn = "Â"c) Then Continue For 'A accent circonflexe
                If (nnn = "é"c Or nnn = "É"c) Then Continue For 'E accent aigu
                If (nnn = "è"c Or nnn = "È"c) Then Continue For 'E accent grave
                If (nnn = "ê"c Or nnn = "Ê"c) Then Continue For 'E accent circonflexe
                If (nnn = "î"c Or nnn = "Î"c) Then Continue For 'I accent circonflexe
                If (nnn = "ô"c Or nnn = "Ô"c) Then Continue For 'O accent circonflexe
                If (nnn = "ù"c Or nnn = "Ù"c) Then Continue For 'U accent grave
                If (nnn = "û"c Or nnn = "Û"c) Then Continue For 'U accent circonflexe
                If (nnn = "ç"c Or nnn = "Ç"c) Then Continue For 'cedilla
                If (nnn = "ë"c Or nnn = "Ë"c) Then Continue For 'tréma
                If (nnn = "ï"c Or nnn = "Ï"c) Then Continue For 'tréma
                If (nnn = "ü"c Or nnn = "Ü"c) Then Continue For 'tréma
                If (nnn = "ö"c Or nnn = "Ö"c) Then Continue For 'tréma
                If (nnn = "œ"c Or nnn = "Œ"c) Then Continue For 'oe liés
                If nnn = CChar("ÿ") Then Continue For 'y tréma
                If (nnn = " "c) Then Continue For
                If (nnn = "-"c) Then Continue For
                If (nnn = "'"c) Then Continue For
                If nnn = "?"c Then Continue For
                If (nnn = "("c And nbs <> 0) Then Continue For 'Parenthèses ouverture
                If (nnn = ")"c And nbs <> 0) Then Continue For 'Parenthèses fermeture
                If (nnn = "("c And nbp <> 0) Then Continue For 'Parenthèses ouverture
                If (nnn = ")"c And nbp <> 0) Then Continue For 'Parenthèses fermeture
                If (nnn = "("c And zzz <> 0) Then Continue For 'Parenthèses ouverture
                If (nnn = ")"c And zzz <> 0) Then Continue For 'Parenthèses fermeture
                If cas = "PRENOM" Then
                    If nnn = ","c Then Continue For
                End If
                If cas = "NOTE" Then
                    If nnn = vbCrLf Then Continue For
                    If Asc(nnn) = &HD Then Continue For
                    If Asc(nnn) = &HA Then Continue For
                    If nnn = "!"c Then Continue For
                    If nnn = "."c Then Continue For
                    If nnn = ","c Then Continue For
                    If nnn = ":"c Then Continue For
                    If nnn = "["c Then Continue For
                    If nnn = "]"c Then Continue For
                    If nnn = "("c Then Continue For
                    If nnn = ")"c Then Continue For
                    If nnn = "{"c Then Continue For
                    If nnn = "}"c Then Continue For
                    If nnn = "<"c Then Continue For
                    If nnn = ">"c Then Continue For
                    If nnn = "/"c Then Continue For
                    If nnn = "\"c Then Continue For
                    If nnn = "†"c Then Continue For
                    If nnn = "°"c Then Continue For
                    If nnn = "œ"c Then Continue For
                    If nnn = "="c Then Continue For
                    ' As above, these three characters pass only for NOTE with cheminphoto True.
                    If cheminphoto Then
                        If nnn = "_"c Then Continue For
                        If nnn = "&"c Then Continue For
                        If nnn = "%"c Then Continue For
                    End If
                End If
                TraiterChampsPPN_OLD_2018 = False
                Exit Function
            Next i
            TraiterChampsPPN_OLD_2018 = True
        Catch
            ' An exception anywhere in the cleaning, such as Substring on an empty token, makes
            ' the field invalid rather than propagating.
            TraiterChampsPPN_OLD_2018 = False
        End Try
    End Function



End Module
