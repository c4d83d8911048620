' The form lets the user copy a person's first name, name and note between twelve text-box
' triplets and two sets of shared string fields, and it runs a right-click context menu for its
' text boxes. Lire reads the triplet chosen by icas into the fields chosen by memoire (9 or 10),
' and Ecrire writes those fields back into a triplet, so data only moves when a Lire with the same
' memoire came earlier. The Opening handler enables, disables or hides menu items based on the
' source text box's selection, the clipboard and the box's name. The click handlers then act on
' that same SourceControl.
Partial Public Class frmMariage
    Inherits System.Windows.Forms.Form

#Region "Copier - Convertir en majuscules ou minuscules"
    ''' <summary>
    ''' icas numbers the triplets: 1-4 are Lui and his father, mother and spouse, 5-8 are the same
    ''' for Elle, and 9-12 are the T1-T4 boxes. Any other icas leaves all three strings empty. For
    ''' example, Lire(5, 10) copies txtMPrenomElle, txtMNomElle and txtMNoteElle into
    ''' sChampPrenom10, sChampNom10 and sChampNote10.
    ''' </summary>
    Private Sub Lire(ByVal icas As Integer, ByVal memoire As Integer)

        Dim cPrenom As String, cNom As String, cNote As String
        Dim j As Integer
        cPrenom = ""
        cNom = ""
        cNote = ""
        j = icas
        Select Case j

            Case 1
                cPrenom = txtMPrenomLui.Text
                cNom = txtMNomLui.Text
                cNote = txtMNoteLui.Text
            Case 2
                cPrenom = txtMPrenomPereLui.Text
                cNom = txtMNomPereLui.Text
                cNote = txtMNotePereLui.Text
            Case 3
                cPrenom = txtMPrenomMereLui.Text
                cNom = txtMNomMereLui.Text
                cNote = txtMNoteMereLui.Text
            Case 4
                cPrenom = txtMPrenomConjointLui.Text
                cNom = txtMNomConjointLui.Text
                cNote = txtMNoteConjointLui.Text
            Case 5
                cPrenom = txtMPrenomElle.Text
                cNom = txtMNomElle.Text
                cNote = txtMNoteElle.Text
            Case 6
                cPrenom = txtMPrenomPereElle.Text
                cNom = txtMNomPereElle.Text
                cNote = txtMNotePereElle.Text
            Case 7
                cPrenom = txtMPrenomMereElle.Text
                cNom = txtMNomMereElle.Text
                cNote = txtMNoteMereElle.Text
            Case 8
                cPrenom = txtMPrenomConjointElle.Text
                cNom = txtMNomConjointElle.Text
                cNote = txtMNoteConjointElle.Text
            Case 9
                cPrenom = txtMPrenomT1.Text
                cNom = txtMNomT1.Text
                cNote = txtMNoteT1.Text
            Case 10
                cPrenom = txtMPrenomT2.Text
                cNom = txtMNomT2.Text
                cNote = txtMNoteT2.Text
            Case 11
                cPrenom = txtMPrenomT3.Text
                cNom = txtMNomT3.Text
                cNote = txtMNoteT3.Text
            Case 12
                cPrenom = txtMPrenomT4.Text
                cNom = txtMNomT4.Text
                cNote = txtMNoteT4.Text

        End Select
        ' Only 9 and 10 store anything, so any other memoire discards what was read. An
        ' out-of-range icas with memoire 9 or 10 blanks that stored set.
        j = memoire
        Select Case j
            Case 9
                sChampPrenom9 = cPrenom
                sChampNom9 = cNom
                sChampNote9 = cNote
            Case 10
                sChampPrenom10 = cPrenom
                sChampNom10 = cNom
                sChampNote10 = cNote
        End Select
    End Sub

    ''' <summary>
    ''' This mirrors Lire with the same 1-12 numbering for icas. If memoire is not 9 or 10, the
    ''' three strings stay empty and the chosen triplet is cleared. If icas is outside 1-12, no box
    ''' changes but the caret step below still runs.
    ''' </summary>
    Private Sub Ecrire(ByVal icas As Integer, ByVal sender As Object, ByVal memoire As Integer)
        Dim cPrenom As String, cNom As String, cNote As String
        Dim j As Integer

        cPrenom = ""
        cNom = ""
        cNote = ""
        j = memoire
        Select Case j
            Case 9
                cPrenom = sChampPrenom9
                cNom = sChampNom9
                cNote = sChampNote9
            Case 10
                cPrenom = sChampPrenom10
                cNom = sChampNom10
                cNote = sChampNote10
        End Select
        j = icas
        Select Case j
            Case 1
                txtMPrenomLui.Text = cPrenom
                txtMNomLui.Text = cNom
                txtMNoteLui.Text = cNote
            Case 2
                txtMPrenomPereLui.Text = cPrenom
                txtMNomPereLui.Text = cNom
                txtMNotePereLui.Text = cNote
            Case 3
                txtMPrenomMereLui.Text = cPrenom
                txtMNomMereLui.Text = cNom
                txtMNoteMereLui.Text = cNote
            Case 4
                txtMPrenomConjointLui.Text = cPrenom
                txtMNomConjointLui.Text = cNom
                txtMNoteConjointLui.Text = cNote
            Case 5
                txtMPrenomElle.Text = cPrenom
                txtMNomElle.Text = cNom
                txtMNoteElle.Text = cNote
            Case 6
                txtMPrenomPereElle.Text = cPrenom
                txtMNomPereElle.Text = cNom
                txtMNotePereElle.Text = cNote
            Case 7
                txtMPrenomMereElle.Text = cPrenom
                txtMNomMereElle.Text = cNom
                txtMNoteMereElle.Text = cNote
            Case 8
                txtMPrenomConjointElle.Text = cPrenom
                txtMNomConjointElle.Text = cNom
                txtMNoteConjointElle.Text = cNote
            Case 9
                txtMPrenomT1.Text = cPrenom
                txtMNomT1.Text = cNom
                txtMNoteT1.Text = cNote
            Case 10
                txtMPrenomT2.Text = cPrenom
                txtMNomT2.Text = cNom
                txtMNoteT2.Text = cNote
            Case 11
                txtMPrenomT3.Text = cPrenom
                txtMNomT3.Text = cNom
                txtMNoteT3.Text = cNote
            Case 12
                txtMPrenomT4.Text = cPrenom
                txtMNomT4.Text = cNom
                txtMNoteT4.Text = cNote
        End Select
        ' sender is typed Object, so both properties are resolved by late binding at run time. The
        ' caret is placed using the length of sender's ToString result, not of a box's Text.
        sender.SelectionLength = 0
        sender.SelectionStart = sender.ToString.Length
    End Sub

#End Region

#Region "Menu Contextuel"

    ''' <summary>
    ''' One menu serves many controls, so every opening recomputes each item from whichever control
    ''' was right-clicked.
    ''' </summary>
    Private Sub ClickDroit_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MenuContextClickDroit.Opening
        Dim sNum As Integer = 0

        Dim testep As System.Windows.Forms.TextBox
        ' This stores the string form of the source control's child collection in the shared field
        ' Chaine.
        Chaine = MenuContextClickDroit.SourceControl.Controls.ToString

        If TypeOf (MenuContextClickDroit.SourceControl) Is System.Windows.Forms.TextBox Then
            testep = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
            With testep
                ContextAnnuler.Enabled = True

                ' Cut, Copy and Delete need a non-empty selection, Paste needs text on the
                ' clipboard, and Select All needs any text in the box.
                ContextCouper.Enabled = IIf(.SelectionLength > 0, True, False)
                ContextCopier.Enabled = IIf(.SelectionLength > 0, True, False)
                ContextColler.Enabled = IIf(Clipboard.GetText() <> "", True, False)
                ContextSupprimer.Enabled = IIf(.SelectionLength > 0, True, False)
                ContextSélectionnerTout.Enabled = IIf(Len(.Text) > 0, True, False)

                ' Adding to the dictionary uses the selected text as the word, so it is offered
                ' only when something is selected.
                If testep.SelectedText <> "" Then
                    ContextAjoutDico.Enabled = True
                Else
                    ContextAjoutDico.Enabled = False
                End If

                If testep.Name.Contains("CheminPhoto") = True Then
                    sNum = 1
                End If
                ' The RefPhoto test runs after the CheminPhoto test, so a name containing both
                ' ends with sNum 2.
                If testep.Name.Contains("RefPhoto") = True Then
                    sNum = 2
                End If

                Select Case sNum
                    Case 1 'photo
                        ContextAfficherPhoto.Visible = True
                        If txtMCheminPhoto.Text.Length <> 0 And txtMCheminPhoto.Text.Contains("http://") Then
                            ContextAfficherPhoto.Enabled = True
                        Else
                            ContextAfficherPhoto.Enabled = False
                        End If
                    Case 2 'Reference
                        ContextAfficherPhoto.Visible = True
                        ' For the reference box, any non-empty text enables the item.
                        If txtMRefPhoto.Text.Length <> 0 Then
                            ContextAfficherPhoto.Enabled = True
                        Else
                            ContextAfficherPhoto.Enabled = False
                        End If

                    Case Else
                        ContextAfficherPhoto.Visible = False
                        ContextAfficherPhoto.Enabled = False
                End Select

            End With
        Else
            ' When the source is not a TextBox, only Undo stays enabled. The photo item is hidden,
            ' but its Enabled state is left as it was.
            ContextAnnuler.Enabled = True
            ContextCouper.Enabled = False
            ContextCopier.Enabled = False
            ContextColler.Enabled = False
            ContextSupprimer.Enabled = False
            ContextSélectionnerTout.Enabled = False
            ContextAjoutDico.Enabled = False

            ContextAfficherPhoto.Visible = False

        End If
    End Sub

    Private Sub ContextCopier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextCopier.Click
        Dim testep As System.Windows.Forms.TextBox

        ' DirectCast assumes the source is a TextBox. The Opening handler enables this item only
        ' when that is true.
        testep = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
        testep.Copy()
    End Sub

    Private Sub ContextCouper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextCouper.Click
        Dim testep As System.Windows.Forms.TextBox

        testep = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
        testep.Cut()
    End Sub

    Private Sub ContextColler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextColler.Click
        Dim testep As System.Windows.Forms.TextBox

        testep = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
        testep.Paste()
    End Sub

    Private Sub ContextSupprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSupprimer.Click
        Dim testep As System.Windows.Forms.TextBox
        Dim cc As String

        testep = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)

        ' The clipboard text is saved before Cut, because Cut puts the removed selection on the
        ' clipboard. The saved text is then restored, or the clipboard is cleared if it held no
        ' text. The net effect deletes the selection while the clipboard keeps its earlier text.
        cc = Clipboard.GetText()
        testep.Cut()
        If cc <> "" Then
            Clipboard.SetText(cc)
        Else
            Clipboard.Clear()
        End If
    End Sub

    Private Sub ContextSélectionnerTout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSélectionnerTout.Click
        Dim testep As System.Windows.Forms.TextBox
        testep = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
        testep.SelectAll()
    End Sub

#Region "Ajout Mots Dico via Context"

    Private Sub ContextAjoutDico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAjoutDico.Click
        Dim testep As System.Windows.Forms.TextBox = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
        ' The capitalisation choice for the new word is derived from substrings of the box's name.
        ' Contains is case-sensitive.
        Dim Nom As String = testep.Name
        Dim ChampNum As Integer

        Dim mot As String = testep.SelectedText

        ' The tests run in order and the last match wins. A box matching none of them leaves
        ' ChampNum at the Integer default of 0. For example, txtMNoteMereElle matches only "Note"
        ' and gets pasMajuscule. txtMNomPereLui matches "Nom" and gets MajusculeMin. txtMPrenomLui
        ' matches "Prenom" but not "Nom" (its "nom" is lowercase), so it gets Majuscule.
        If Nom.Contains("Jour") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Mois") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Annee") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Ref") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Date") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Lieu") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Note") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Nature") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Notaire") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Hameau") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Prenom") Then ChampNum = choixMiseMajuscule.Majuscule
        If Nom.Contains("Nom") Then ChampNum = choixMiseMajuscule.MajusculeMin

        ' The selected word and the chosen capitalisation mode are passed on together.
        Call AjouterMotsDicosContext(ChampNum, mot)

    End Sub
#End Region

    Private Sub ContextAfficherPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAfficherPhoto.Click
        Dim refPhoto As String = Me.txtMRefPhoto.Text
        Dim cheminPhoto As String = Me.txtMCheminPhoto.Text

        If cheminPhoto.Contains("http://") Then
            AfficherPageInternet(cheminPhoto)
        Else
            AfficherLaPhoto(cheminPhoto, refPhoto)
        End If

    End Sub
#End Region
End Class
