Partial Public Class frmDeces
    Inherits System.Windows.Forms.Form

    ' Taille de la fenêtre gardée à la fermeture ; -1 : pas encore de taille gardée, la taille du Designer reste
    Private LargeurDeces As Integer = -1
    ''' <summary>
    ''' Both size fields are passed to FormeClosing when the form closes and are read back by
    ''' frmDeces_Load. Each dimension is tested on its own, so either one can be restored without
    ''' the other.
    ''' </summary>
    Private HauteurDeces As Integer = -1

#Region "Touches F9 et F10 (mémoires)"

    ' Le numéro passé à TraitementF9F10 identifie le personnage (pas le champ) :
    ' 1 défunt, 2 père, 3 mère, 4 conjoint, 5 témoin 1, 6 témoin 2, 7 témoin 3, 8 témoin 4
    Private Sub txtDPrenomLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDPrenomLui.KeyDown
        ' Each KeyDown handler in this region forwards to TraitementF9F10. The key is marked
        ' handled only when that call returns True, which happens for a plain F9 or F10 that
        ' pasted a memory into this person's boxes.
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    Private Sub txtDNomLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNomLui.KeyDown
        ' The first-name, surname and note boxes of one person share the same number, so F9
        ' pressed in any of the three fills all three boxes of the deceased.
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    Private Sub txtDNoteLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNoteLui.KeyDown
        ' Number 1 again: Ctrl+F9 from this note box stores the deceased's first names, surname
        ' and note together, not only the text of this box.
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub

    Private Sub txtDPrenomPereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDPrenomPereLui.KeyDown
        ' Father boxes use number 2, which Lire and Ecrire map to the txtDPrenomPereLui,
        ' txtDNomPereLui and txtDNotePereLui trio.
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

    Private Sub txtDNomPereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNomPereLui.KeyDown
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

    Private Sub txtDNotePereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNotePereLui.KeyDown
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

    Private Sub txtDPrenomMereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDPrenomMereLui.KeyDown
        ' Mother boxes use number 3. Pasting a memory here overwrites all three mother boxes at
        ' once, including any text already typed in them.
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub

    Private Sub txtDNomMereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNomMereLui.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub

    Private Sub txtDNoteMereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNoteMereLui.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub

    Private Sub txtDPrenomConjointLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDPrenomConjointLui.KeyDown
        ' Spouse boxes use number 4. Any memory slot fits any person, so a triple stored from the
        ' deceased with Ctrl+F9 can be pasted here with F9.
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub

    Private Sub txtDNomConjointLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNomConjointLui.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub

    Private Sub txtDNoteConjointLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNoteConjointLui.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub

    Private Sub txtDPrenomT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDPrenomT1.KeyDown
        ' Witness boxes take numbers 5 to 8 in the order T1 to T4, matching the Case 5 to Case 8
        ' branches of Lire and Ecrire.
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub

    Private Sub txtDNomT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNomT1.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub

    Private Sub txtDNoteT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNoteT1.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub

    Private Sub txtDPrenomT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDPrenomT2.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub

    Private Sub txtDNomT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNomT2.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub

    Private Sub txtDNoteT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNoteT2.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub

    Private Sub txtDPrenomT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDPrenomT3.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub

    Private Sub txtDNomT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNomT3.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub

    Private Sub txtDNoteT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNoteT3.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub

    Private Sub txtDPrenomT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDPrenomT4.KeyDown
        ' Number 8 is the last case handled by Lire and Ecrire. An unmatched number would make
        ' Ecrire change no box and make Lire store three empty strings.
        e.Handled = TraitementF9F10(8, sender, e)
    End Sub

    Private Sub txtDNomT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNomT4.KeyDown
        e.Handled = TraitementF9F10(8, sender, e)
    End Sub

    Private Sub txtDNoteT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDNoteT4.KeyDown
        e.Handled = TraitementF9F10(8, sender, e)
    End Sub

#End Region

#Region "Contrôle des champs à la perte du focus"

    Private Sub txtDRefActe_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDRefActe.Validated
        ' Each Validated handler runs once the box has lost focus. It hands the box and the form's
        ' ErrorProviderD to a shared checker, so error marks for every field go through this one
        ' provider.
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDRefPhoto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDRefPhoto.Validated
        ' The photo reference gets the same TraiterValiderChampNote call as the act reference,
        ' with 150 as the third argument.
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDCheminPhoto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDCheminPhoto.Validated
        ' The photo path and the general note (txtDNoteGene) are the only fields checked by
        ' TraiterValiderChampNote that pass 512 instead of 150.
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 512)
    End Sub

    Private Sub txtDJour_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDJour.Validated
        ' TraiterValiderChampDate is called with 1 for the day box and 2 for the month box. The
        ' year box has its own handler below.
        TraiterValiderChampDate(sender, Me.ErrorProviderD, 1)
    End Sub

    Private Sub txtDMois_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDMois.Validated
        TraiterValiderChampDate(sender, Me.ErrorProviderD, 2)
    End Sub

    Private Sub txtDAnnee_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDAnnee.Validated
        ' Même contrôle que la fiche mariage : un saut de plus d'un an par rapport à la fiche précédente est signalé
        Chaine = DirectCast(sender, TextBox).Text
        ' sender is late-bound here, so ForeColor is reset on whichever box raised the event, and
        ' this happens before the numeric test.
        sender.ForeColor = Color.Black
        Dim ValeurInt
        ' IsNumeric rejects non-numeric text, including an empty box, so that text is treated as
        ' year 0 and written back into the field as "0".
        If IsNumeric(Chaine) Then
            ValeurInt = CInt(Chaine)
        Else
            ValeurInt = 0
            Me.txtDAnnee.Text = ValeurInt.ToString
        End If
        ' A warning appears when the year differs from AnneeOld by more than one. With AnneeOld
        ' 1790, entering 1789 or 1791 passes silently while 1792 shows the box. A year forced to 0
        ' triggers the warning unless AnneeOld is -1, 0 or 1. The message only informs, and the
        ' entered value is kept.
        If AnneeOld > ValeurInt + 1 Or AnneeOld < ValeurInt - 1 Then
            'Message sonore + Message
            MessageBox.Show("Etes vous bien sur de l'année ?", "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Question)
        End If
    End Sub

    Private Sub txtDPrenomLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPrenomLui.Validated
        ' The first-name boxes of all eight persons go through TraiterValiderChampPrenom with the
        ' same provider.
        TraiterValiderChampPrenom(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDPrenomPereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPrenomPereLui.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDPrenomMereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPrenomMereLui.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDPrenomConjointLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPrenomConjointLui.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDPrenomT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPrenomT1.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDPrenomT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPrenomT2.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDPrenomT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPrenomT3.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDPrenomT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPrenomT4.Validated
        TraiterValiderChampPrenom(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDNomLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNomLui.Validated
        ' The check runs before the copy, so the father's surname receives the text exactly as
        ' TraiterValiderChampPatronyme left it.
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderD)
        ' With iniDuplication set, every exit from the deceased's surname overwrites the father's
        ' surname, even when the father box already held a different name.
        If iniDuplication Then
            'Duplication de ce champ pour le champ suivant (nom du père)
            Me.txtDNomPereLui.Text = Me.txtDNomLui.Text
        End If
    End Sub

    Private Sub txtDNomPereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNomPereLui.Validated
        ' The other seven surname boxes are only checked. Copying to the father happens only from
        ' the deceased's surname.
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDNomMereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNomMereLui.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDNomConjointLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNomConjointLui.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDNomT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNomT1.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDNomT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNomT2.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDNomT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNomT3.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDNomT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNomT4.Validated
        TraiterValiderChampPatronyme(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDNoteLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNoteLui.Validated
        ' Person notes pass 150 to TraiterValiderChampNote, as do the date-assessment, place and
        ' real-date boxes further down.
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDNotePereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNotePereLui.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDNoteMereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNoteMereLui.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDNoteConjointLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNoteConjointLui.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDNoteT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNoteT1.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDNoteT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNoteT2.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDNoteT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNoteT3.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDNoteT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNoteT4.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDSexe_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSexe.Validated
        ' The sex box has its own checker, TraiterValiderChampSexe, and no KeyPress or F9/F10
        ' handling.
        TraiterValiderChampSexe(sender, Me.ErrorProviderD)
    End Sub

    Private Sub txtDEvaluationDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDEvaluationDate.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDLieu_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDLieu.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDDateReelle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDDateReelle.Validated
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 150)
    End Sub

    Private Sub txtDNoteGene_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDNoteGene.Validated
        ' The general note closes the Validated group and passes 512, like the photo path above.
        TraiterValiderChampNote(sender, Me.ErrorProviderD, 512)
    End Sub

#End Region

#Region "Mots des dictionnaires"

    ' Traite les mots dictionnaires
    Private Sub txtDPrenomLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPrenomLui.KeyPress
        ' Each KeyPress handler passes the keystroke to TraitementMotsDicos. When that returns
        ' True, setting e.Handled stops the text box from inserting the typed character itself.
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDPrenomPereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPrenomPereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDPrenomMereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPrenomMereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDPrenomConjointLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPrenomConjointLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDPrenomT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPrenomT1.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDPrenomT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPrenomT2.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDPrenomT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPrenomT3.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDPrenomT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPrenomT4.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNomLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNomLui.KeyPress
        ' Surname boxes also get dictionary handling, as do first names, notes, date assessment,
        ' place, real date and the general note. The reference, photo, day, month, year and sex
        ' boxes have no KeyPress handler here.
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNomPereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNomPereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNomMereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNomMereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNomConjointLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNomConjointLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNomT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNomT1.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNomT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNomT2.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNomT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNomT3.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNomT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNomT4.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNoteLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNoteLui.KeyPress
        ' The note boxes of the eight persons use the same dictionary routine as the name boxes.
        ' Which characters it consumes is decided entirely inside TraitementMotsDicos.
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNotePereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNotePereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNoteMereLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNoteMereLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNoteConjointLui_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNoteConjointLui.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNoteT1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNoteT1.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNoteT2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNoteT2.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNoteT3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNoteT3.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNoteT4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNoteT4.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDEvaluationDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDEvaluationDate.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDLieu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLieu.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDDateReelle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDDateReelle.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

    Private Sub txtDNoteGene_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDNoteGene.KeyPress
        e.Handled = TraitementMotsDicos(sender, e)
    End Sub

#End Region

#Region "Navigation et boutons"

    ' Activation du numéro de fiche lorsque l'on navigue sur la pastille flèche
    Private Sub lstDNumeroFiche_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDNumeroFiche.ValueChanged
        ' bChangementDeFicheDemande is raised around every programmatic record change in this
        ' form. While it is set, any ValueChanged arriving here returns at once instead of
        ' starting a second validation and change.
        If bChangementDeFicheDemande Then Exit Sub
        ' La fiche en cours doit être valide avant d'être quittée
        Dim bValid As Boolean = ValiderFicheDeces(False)
        ' If validation fails nothing resets lstDNumeroFiche, so the spinner keeps the newly
        ' chosen number while the current record stays displayed.
        Dim iNoFiche As Integer = lstDNumeroFiche.Value
        If bValid Then
            ' The flag is set just before ChangerDeFicheD and cleared just after it, so any
            ' ValueChanged fired during the switch exits immediately.
            bChangementDeFicheDemande = True
            ChangerDeFicheD(iNoFiche)
            bChangementDeFicheDemande = False
        End If
    End Sub

    Private Sub ChangerDeFicheD(ByVal nofiche As Integer)
        ' Seul le type 3 change de fiche ; le numéro 0 est ignoré
        If TypeFicheEnCours = 3 Then
            If nofiche <> 0 Then
                ' The window position is stored before ChoixAffichageFiche runs, so frmDeces_Load,
                ' which places the form at PositionFenetreX/Y, reuses this spot.
                PositionFenetreX = Me.Location.X
                PositionFenetreY = Me.Location.Y
                ChoixAffichageFiche(nofiche)
                ' NoFicheEnCours is updated only after the record has been displayed. Page Up and
                ' Page Down compute their target from it.
                NoFicheEnCours = nofiche
            End If
        End If
    End Sub

    ''' <summary>
    ''' This method is called by the New and Insert buttons and by F11, after NoFicheEnCours has
    ''' been set to the target position: NbFiche to append, or the negated position to insert.
    ''' </summary>
    Private Sub Nouvelle_Inserer_Fiche_D()
        ' Disparition de la fenêtre de saisie (commun aux boutons) sans impacter bRetourMenu
        ' Affichage de la fenêtre de saisie (sans changer le no de fiche) sans bouger bRetourMenu
        Dim TypeFicheEnCoursSauve As Integer = TypeFicheEnCours
        bChangementDeFicheDemande = True 'Inhiber le déclenchement de la fiche après
        ' Setting TypeFicheEnCours to 0 keeps ChangerDeFicheD inactive until a record type is set
        ' again.
        TypeFicheEnCours = 0
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
        ' Without iniSaisieNMD the form hides and the main window's BMS choice group is enabled
        ' again, so the user picks the type of the next record. bChangementDeFicheDemande stays
        ' True on this path, because only the other branch clears it.
        If Not iniSaisieNMD Then
            ' Retour à la fenêtre principale pour choisir le type de la fiche suivante
            Me.Visible = False
            My.Forms.frmSaisieActe.grpbChoixBMS.Enabled = True
            My.Forms.frmSaisieActe.grpbChoixBMS.Visible = True
            Visibilite_Menus_Fichier_Outils(3)
            My.Forms.frmSaisieActe.WindowState = FormWindowState.Normal
            My.Forms.frmSaisieActe.Focus()
        Else
            ' Nouvelle valeur pour TypeFicheEnCours comme valeur inverse
            TypeFicheEnCours = -3
            ' TypeFicheEnCours is now -3, so ChangerDeFicheD stays inactive while
            ' AfficheFicheDeces shows the record for the spinner's current number.
            AfficheFicheDeces(lstDNumeroFiche.Value)
            My.Forms.frmSaisieActe.grpbChoixBMS.Enabled = False
            My.Forms.frmSaisieActe.grpbChoixBMS.Visible = False
            ' Seul le bouton Valider reste actif tant que la nouvelle fiche n'est pas validée
            btnDInsererFiche.Enabled = False
            ' With New, Insert and Delete disabled, Valider is the only enabled button of this
            ' group. The flag is cleared last, once the form is visible and the day box has focus.
            btnDNouvelleFiche.Enabled = False
            btnDSupprimerFiche.Enabled = False
            btnDValiderFiche.Enabled = True
            Me.Visible = True
            txtDJour.Focus()
            bChangementDeFicheDemande = False
        End If
    End Sub

    Private Sub btnDNouvelleFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDNouvelleFiche.Click
        ' Ajout après en fin de document
        Dim bValid As Boolean = ValiderFicheDeces(False)
        If Not bValid Then Exit Sub
        ' Appending sets NoFicheEnCours to NbFiche, the current count. For example, it becomes 12
        ' in a file of twelve records.
        NoFicheEnCours = NbFiche
        Nouvelle_Inserer_Fiche_D()
    End Sub

    Private Sub btnDInsererFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDInsererFiche.Click
        Dim bValid As Boolean = ValiderFicheDeces(False)
        If Not bValid Then Exit Sub
        ' Le numéro négatif indique une insertion à cette position
        NoFicheEnCours = -lstDNumeroFiche.Value
        ' For example, with the spinner on 7, NoFicheEnCours becomes -7 before
        ' Nouvelle_Inserer_Fiche_D runs.
        Nouvelle_Inserer_Fiche_D()
    End Sub

    Private Sub btnDSupprimerFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDSupprimerFiche.Click
        ' Deleting needs no prior validation. The flag shields lstDNumeroFiche_ValueChanged while
        ' SupprimerUneFiche runs.
        bChangementDeFicheDemande = True
        SupprimerUneFiche()
        bChangementDeFicheDemande = False
        ' The whole collection, ToutesLesFiches with its NbFiche count, is written to
        ' NomFichierUtilise right after each deletion.
        EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
        ' On remet la fenêtre en "en cours de saisie"
        ValiderToutesFiches(True)
    End Sub

    Private Sub btnDValiderFiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDValiderFiche.Click
        ' This call passes True, whereas every path that leaves or replaces the record calls
        ' ValiderFicheDeces(False) and tests its result.
        ValiderFicheDeces(True)
    End Sub

#End Region

#Region "Fenêtre et clavier"

    Private Sub frmDeces_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Stored dimensions are applied only once they have been set. The position always comes
        ' from the shared PositionFenetreX/Y, which Move and the navigation code keep current.
        If LargeurDeces <> -1 Then Me.Width = LargeurDeces
        If HauteurDeces <> -1 Then Me.Height = HauteurDeces
        Me.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        ' Tooltips follow iniBullesAide each time the form loads.
        ToolTip1.Active = iniBullesAide
    End Sub

    Private Sub frmDeces_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim bCancel As Boolean
        ' FormeClosing decides through bCancel whether the close is cancelled, and it also
        ' receives the two size fields. bCancel starts False, so closing proceeds unless
        ' FormeClosing sets it.
        FormeClosing(Me, bCancel, LargeurDeces, HauteurDeces)
        e.Cancel = bCancel
    End Sub

    Private Sub frmDeces_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Every move refreshes the shared position, which frmDeces_Load and ChangerDeFicheD rely
        ' on.
        PositionFenetreX = Me.Location.X
        PositionFenetreY = Me.Location.Y
    End Sub

    ' Pour le raccourci clavier
    Private Sub frmDeces_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only PageUp and PageDown reach the code after the Select, because every other case
        ' exits, so -1 is never used as a target.
        Dim iSens As Integer = -1
        ' Touches F11 à F12
        Select Case e.KeyCode
            Case Keys.F11
                ' F11 repeats btnDNouvelleFiche_Click: validate the current record, then append at
                ' NbFiche.
                Dim bValidF11 As Boolean = ValiderFicheDeces(False)
                If Not bValidF11 Then Exit Sub
                NoFicheEnCours = NbFiche
                Nouvelle_Inserer_Fiche_D()
                Exit Sub
            Case Keys.F12
                ' F12 repeats the Valider button with the same True argument.
                ValiderFicheDeces(True)
                Exit Sub
            Case Keys.Escape
                ' Escape deletes and saves like the Delete button, but it does not call
                ' ValiderToutesFiches afterwards.
                bChangementDeFicheDemande = True
                SupprimerUneFiche()
                bChangementDeFicheDemande = False
                EnregistrerFichier(NomFichierUtilise, ToutesLesFiches, NbFiche)
                Exit Sub
            ' Touches Page UP et Page Down : 1 fiche, 10 avec Maj, 100 avec Ctrl
            Case Keys.PageUp
                ' Paging requires bFicheValidee. Ctrl is tested after Shift, so Ctrl+Shift moves
                ' by 100.
                If Not bFicheValidee Then Exit Sub
                iSens = NoFicheEnCours + 1
                If e.Shift Then iSens = NoFicheEnCours + 10
                If e.Control Then iSens = NoFicheEnCours + 100
            Case Keys.PageDown
                If Not bFicheValidee Then Exit Sub
                iSens = NoFicheEnCours - 1
                If e.Shift Then iSens = NoFicheEnCours - 10
                If e.Control Then iSens = NoFicheEnCours - 100
            Case Else
                ' Every other key is handed to the shared RaccourcisClavier routine.
                RaccourcisClavier(e)
                Exit Sub
        End Select
        ' The target is clamped to 1..NbFiche. From record 5 of 12, Ctrl+PageUp gives 105, which
        ' becomes 12, and Shift+PageDown gives -5, which becomes 1. With NbFiche 0 the second
        ' clamp yields 0, which ChangerDeFicheD ignores.
        If iSens < 1 Then iSens = 1
        If iSens > NbFiche Then iSens = NbFiche
        ' This is the same validate-then-switch sequence as lstDNumeroFiche_ValueChanged, guarded
        ' by the same flag.
        Dim bValid As Boolean = ValiderFicheDeces(False)
        If bValid Then
            bChangementDeFicheDemande = True
            ChangerDeFicheD(iSens)
            bChangementDeFicheDemande = False
        End If
    End Sub

    ' Cas F9 (mémoire 1) et F10 (mémoire 2) ; Ctrl+F9 / Ctrl+F10 : mémorisation du personnage
    Private Function TraitementF9F10(ByVal icas As Integer, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        ' bAfficher becomes True only when a plain F9 or F10 has written a memory into the boxes,
        ' and the caller uses it as e.Handled.
        Dim bAfficher As Boolean = False
        ' Position de la fenêtre WF par rapport au Control sender utilisé
        Dim PositionWFX As Integer = Me.Left + sender.parent.location.X + sender.location.X
        Dim PositionWFY As Integer = Me.Top + sender.parent.location.Y + sender.location.Y
        ' Without Ctrl, F9 and F10 paste memory 9 or 10 into the person's boxes via Ecrire. With
        ' Ctrl, they copy the person's boxes into that memory via Lire and show a confirmation.
        If Not e.Control Then
            Select Case e.KeyCode
                Case Keys.F9
                    Ecrire(icas, sender, 9)
                    bAfficher = True
                Case Keys.F10
                    Ecrire(icas, sender, 10)
                    bAfficher = True
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.F9
                    ' Lire overwrites memory 9 in full, storing empty strings for any boxes that
                    ' are empty.
                    Lire(icas, 9)
                    ' The popup text is placed in Chaine before AffichePopup is called with 1000,
                    ' a title and the anchor.
                    Chaine = "Mémorisation des champs <Prénoms>, <Patronyme> et <Note>" & vbCrLf
                    Chaine &= "de ce personnage dans la mémoire n° 1."
                    AffichePopup(1000, "Mémorisation 1", PositionWFX, PositionWFY)
                Case Keys.F10
                    Lire(icas, 10)
                    Chaine = "Mémorisation des champs <Prénoms>, <Patronyme> et <Note>" & vbCrLf
                    Chaine &= "de ce personnage dans la mémoire n° 2."
                    AffichePopup(1000, "Mémorisation 2", PositionWFX, PositionWFY)
            End Select
        End If
        ' Ctrl+F9 and Ctrl+F10 leave bAfficher False, so those keys are not marked handled.
        Return bAfficher
    End Function

#End Region

#Region "Copier - Convertir en majuscules ou minuscules"

    ' Copie les champs d'un personnage (icas) dans la mémoire 9 ou 10
    Private Sub Lire(ByVal icas As Integer, ByVal memoire As Integer)
        ' Because of the empty defaults, an icas outside 1 to 8 stores three empty strings in the
        ' chosen memory.
        Dim cPrenom As String = "", cNom As String = "", cNote As String = ""
        Select Case icas
            Case 1
                cPrenom = txtDPrenomLui.Text
                cNom = txtDNomLui.Text
                cNote = txtDNoteLui.Text
            Case 2
                cPrenom = txtDPrenomPereLui.Text
                cNom = txtDNomPereLui.Text
                cNote = txtDNotePereLui.Text
            Case 3
                cPrenom = txtDPrenomMereLui.Text
                cNom = txtDNomMereLui.Text
                cNote = txtDNoteMereLui.Text
            Case 4
                cPrenom = txtDPrenomConjointLui.Text
                cNom = txtDNomConjointLui.Text
                cNote = txtDNoteConjointLui.Text
            Case 5
                cPrenom = txtDPrenomT1.Text
                cNom = txtDNomT1.Text
                cNote = txtDNoteT1.Text
            Case 6
                cPrenom = txtDPrenomT2.Text
                cNom = txtDNomT2.Text
                cNote = txtDNoteT2.Text
            Case 7
                cPrenom = txtDPrenomT3.Text
                cNom = txtDNomT3.Text
                cNote = txtDNoteT3.Text
            Case 8
                cPrenom = txtDPrenomT4.Text
                cNom = txtDNomT4.Text
                cNote = txtDNoteT4.Text
        End Select
        ' Only 9 and 10 are memories. Any other number reads the boxes and stores nothing.
        Select Case memoire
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

    ' Remplit les champs d'un personnage (icas) avec la mémoire 9 ou 10
    Private Sub Ecrire(ByVal icas As Integer, ByVal sender As Object, ByVal memoire As Integer)
        ' When memoire is neither 9 nor 10, the defaults stay empty and the Select below still
        ' clears the person's three boxes.
        Dim cPrenom As String = "", cNom As String = "", cNote As String = ""
        Select Case memoire
            Case 9
                cPrenom = sChampPrenom9
                cNom = sChampNom9
                cNote = sChampNote9
            Case 10
                cPrenom = sChampPrenom10
                cNom = sChampNom10
                cNote = sChampNote10
        End Select
        ' Setting Text here raises no Validated event, so the field checkers above do not run on
        ' the pasted values at this point.
        Select Case icas
            Case 1
                txtDPrenomLui.Text = cPrenom
                txtDNomLui.Text = cNom
                txtDNoteLui.Text = cNote
            Case 2
                txtDPrenomPereLui.Text = cPrenom
                txtDNomPereLui.Text = cNom
                txtDNotePereLui.Text = cNote
            Case 3
                txtDPrenomMereLui.Text = cPrenom
                txtDNomMereLui.Text = cNom
                txtDNoteMereLui.Text = cNote
            Case 4
                txtDPrenomConjointLui.Text = cPrenom
                txtDNomConjointLui.Text = cNom
                txtDNoteConjointLui.Text = cNote
            Case 5
                txtDPrenomT1.Text = cPrenom
                txtDNomT1.Text = cNom
                txtDNoteT1.Text = cNote
            Case 6
                txtDPrenomT2.Text = cPrenom
                txtDNomT2.Text = cNom
                txtDNoteT2.Text = cNote
            Case 7
                txtDPrenomT3.Text = cPrenom
                txtDNomT3.Text = cNom
                txtDNoteT3.Text = cNote
            Case 8
                txtDPrenomT4.Text = cPrenom
                txtDNomT4.Text = cNom
                txtDNoteT4.Text = cNote
        End Select
        ' The selection is cleared on the box that received the key, which is reached late-bound
        ' through sender.
        sender.SelectionLength = 0
        sender.SelectionStart = sender.ToString.Length
    End Sub

#End Region

#Region "Menu Contextuel"

    Private Sub ClickDroit_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MenuContextClickDroit.Opening
        Dim sNum As Integer = 0
        Dim testep As System.Windows.Forms.TextBox

        ' Menu items are recomputed at each opening from the box under the right click. A source
        ' that is not a TextBox disables everything except Annuler and hides the photo item.
        If TypeOf (MenuContextClickDroit.SourceControl) Is System.Windows.Forms.TextBox Then
            testep = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
            With testep
                ContextAnnuler.Enabled = True
                ' Cut, Copy and Delete need a selection. Paste needs text on the clipboard, and
                ' Select all needs a non-empty box.
                ContextCouper.Enabled = IIf(.SelectionLength > 0, True, False)
                ContextCopier.Enabled = IIf(.SelectionLength > 0, True, False)
                ContextColler.Enabled = IIf(Clipboard.GetText() <> "", True, False)
                ContextSupprimer.Enabled = IIf(.SelectionLength > 0, True, False)
                ContextSélectionnerTout.Enabled = IIf(Len(.Text) > 0, True, False)
                ContextAjoutDico.Enabled = (testep.SelectedText <> "")

                ' RefPhoto is tested second, so it wins for a name containing both strings. Any
                ' other name leaves sNum at 0 and hides the photo item.
                If testep.Name.Contains("CheminPhoto") = True Then sNum = 1
                If testep.Name.Contains("RefPhoto") = True Then sNum = 2
                Select Case sNum
                    Case 1 'photo
                        ContextAfficherPhoto.Visible = True
                        ContextAfficherPhoto.Enabled = (txtDCheminPhoto.Text.Length <> 0 And txtDCheminPhoto.Text.Contains("http://"))
                    Case 2 'Reference
                        ContextAfficherPhoto.Visible = True
                        ContextAfficherPhoto.Enabled = (txtDRefPhoto.Text.Length <> 0)
                    Case Else
                        ContextAfficherPhoto.Visible = False
                        ContextAfficherPhoto.Enabled = False
                End Select
            End With
        Else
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
        ' The casts in these click handlers rely on Opening having enabled each item only when the
        ' source is a TextBox.
        DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox).Copy()
    End Sub

    Private Sub ContextCouper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextCouper.Click
        DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox).Cut()
    End Sub

    Private Sub ContextColler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextColler.Click
        DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox).Paste()
    End Sub

    Private Sub ContextSupprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSupprimer.Click
        Dim testep As System.Windows.Forms.TextBox = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
        ' Supprimer = Couper puis remettre l'ancien contenu du presse-papiers
        Dim cc As String = Clipboard.GetText()
        ' Cut moves the selection onto the clipboard. The earlier text is then put back, or the
        ' clipboard is emptied, so Delete leaves the clipboard's text as it was before.
        testep.Cut()
        If cc <> "" Then
            Clipboard.SetText(cc)
        Else
            Clipboard.Clear()
        End If
    End Sub

    Private Sub ContextSélectionnerTout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextSélectionnerTout.Click
        DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox).SelectAll()
    End Sub

    ' Ajoute le mot sélectionné au dictionnaire, la casse étant choisie d'après le nom du champ
    Private Sub ContextAjoutDico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAjoutDico.Click
        Dim testep As System.Windows.Forms.TextBox = DirectCast(MenuContextClickDroit.SourceControl, System.Windows.Forms.TextBox)
        Dim Nom As String = testep.Name
        Dim ChampNum As Integer
        Dim mot As String = testep.SelectedText
        ' Later tests override earlier ones, so a name matching several words takes the last
        ' match. txtDNomLui gets MajusculeMin, txtDPrenomLui gets Majuscule and txtDNoteLui gets
        ' pasMajuscule. Contains is case-sensitive, so "Prenom" does not match "Nom".
        ' txtDCheminPhoto matches none of the words and passes 0.
        If Nom.Contains("Jour") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Mois") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Annee") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Ref") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Date") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Lieu") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Note") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Hameau") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Numero") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Sexe") Then ChampNum = choixMiseMajuscule.pasMajuscule
        If Nom.Contains("Prenom") Then ChampNum = choixMiseMajuscule.Majuscule
        If Nom.Contains("Nom") Then ChampNum = choixMiseMajuscule.MajusculeMin
        ' AjouterMotsDicosContext receives the case rule and the selected text, which Opening
        ' ensures is non-empty.
        Call AjouterMotsDicosContext(ChampNum, mot)
    End Sub

    Private Sub ContextAfficherPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAfficherPhoto.Click
        Dim refPhoto As String = Me.txtDRefPhoto.Text
        Dim cheminPhoto As String = Me.txtDCheminPhoto.Text
        If cheminPhoto.Contains("http://") Then
            AfficherPageInternet(cheminPhoto)
        Else
            AfficherLaPhoto(cheminPhoto, refPhoto)
        End If
    End Sub

#End Region

End Class
