Partial Public Class frmMariage
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtMNomPereLui As System.Windows.Forms.TextBox
    Friend WithEvents Label8M As System.Windows.Forms.Label
    Friend WithEvents txtMNoteLui As System.Windows.Forms.TextBox
    Friend WithEvents txtMPrenomLui As System.Windows.Forms.TextBox
    Friend WithEvents txtMNomLui As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMNatureMinute As System.Windows.Forms.TextBox
    Friend WithEvents chkSouvenir As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMCheminPhoto As System.Windows.Forms.TextBox
    Friend WithEvents MenuContextClickDroit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextAnnuler As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextCouper As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextCopier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextColler As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSupprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextSélectionnerTout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextAjoutDico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextAfficherPhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtMTypeActe As System.Windows.Forms.ComboBox

#Region " Traitement frmMariage.txtPrenomLui "

    Private Sub txtMPrenomLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomLui.KeyDown
        ' The index identifies the person, not the field. 1 groom, 2 his father, 3 his mother, 4
        ' his former spouse, 5 bride, 6 her father, 7 her mother, 8 her former spouse, 9 to 12
        ' witnesses one to four. The value returned by TraitementF9F10 becomes e.Handled, so when
        ' it returns True the key is not passed on for normal handling.
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomPereLui "

    Private Sub txtMPrenomPereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomPereLui.KeyDown
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub

#End Region

#Region " Traitement frmMariage.txtPrenomMereLui "

    Private Sub txtMPrenomMereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomMereLui.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomConjointLui "

    Private Sub txtMPrenomConjointLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomConjointLui.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomElle "

    Private Sub txtMPrenomElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomElle.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomPereElle "

    Private Sub txtMPrenomPereElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomPereElle.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomMereElle "

    Private Sub txtMPrenomMereElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomMereElle.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomConjointElle "

    Private Sub txtMPrenomConjointElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomConjointElle.KeyDown
        e.Handled = TraitementF9F10(8, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomT1 "

    ''' <summary>
    ''' Witnesses take 9 to 12 in order, after the eight family slots. A new person on the form
    ''' needs its own number, and the same number in its first name, surname and note handlers.
    ''' </summary>
    Private Sub txtMPrenomT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomT1.KeyDown
        e.Handled = TraitementF9F10(9, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomT2 "

    Private Sub txtMPrenomT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomT2.KeyDown
        e.Handled = TraitementF9F10(10, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomT3 "

    Private Sub txtMPrenomT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomT3.KeyDown
        e.Handled = TraitementF9F10(11, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomT4 "

    Private Sub txtMPrenomT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMPrenomT4.KeyDown
        e.Handled = TraitementF9F10(12, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomLui "

    Private Sub txtMNomLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomLui.KeyDown
        ' Surname fields reuse the same index as the first name field of the same person. For
        ' example, txtMNomElle and txtMPrenomElle both pass 5. Keep them in step if the numbering
        ' changes.
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomPereLui "

    Private Sub txtMNomPereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomPereLui.KeyDown
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomMereLui "

    Private Sub txtMNomMereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomMereLui.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomConjointLui "

    Private Sub txtMNomConjointLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomConjointLui.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomElle "

    Private Sub txtMNomElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomElle.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomPereElle "

    Private Sub txtMNomPereElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomPereElle.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomMereElle "

    Private Sub txtMNomMereElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomMereElle.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomConjointElle "

    Private Sub txtMNomConjointElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomConjointElle.KeyDown
        e.Handled = TraitementF9F10(8, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomT1 "

    Private Sub txtMNomT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomT1.KeyDown
        e.Handled = TraitementF9F10(9, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomT2 "

    Private Sub txtMNomT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomT2.KeyDown
        e.Handled = TraitementF9F10(10, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomT3 "

    Private Sub txtMNomT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomT3.KeyDown
        e.Handled = TraitementF9F10(11, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNomT4 "

    Private Sub txtMNomT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNomT4.KeyDown
        e.Handled = TraitementF9F10(12, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNoteLui "

    Private Sub txtMNoteLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNoteLui.KeyDown
        ' Note fields follow the same per-person numbering as the first name and surname fields.
        e.Handled = TraitementF9F10(1, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNotePereLui "

    Private Sub txtMNotePereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNotePereLui.KeyDown
        e.Handled = TraitementF9F10(2, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNoteMereLui "

    Private Sub txtMNoteMereLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNoteMereLui.KeyDown
        e.Handled = TraitementF9F10(3, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNoteConjointLui "

    Private Sub txtMNoteConjointLui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNoteConjointLui.KeyDown
        e.Handled = TraitementF9F10(4, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNoteElle "

    Private Sub txtMNoteElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNoteElle.KeyDown
        e.Handled = TraitementF9F10(5, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNotePereElle "

    Private Sub txtMNotePereElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNotePereElle.KeyDown
        e.Handled = TraitementF9F10(6, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNoteMereElle "

    Private Sub txtMNoteMereElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNoteMereElle.KeyDown
        e.Handled = TraitementF9F10(7, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNoteConjointElle "

    Private Sub txtMNoteConjointElle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNoteConjointElle.KeyDown
        e.Handled = TraitementF9F10(8, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNoteT1 "

    Private Sub txtMNoteT1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNoteT1.KeyDown
        e.Handled = TraitementF9F10(9, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNoteT2 "

    Private Sub txtMNoteT2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNoteT2.KeyDown
        e.Handled = TraitementF9F10(10, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNoteT3 "

    Private Sub txtMNoteT3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNoteT3.KeyDown
        e.Handled = TraitementF9F10(11, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtNoteT4 "

    Private Sub txtMNoteT4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNoteT4.KeyDown
        e.Handled = TraitementF9F10(12, sender, e)
    End Sub
#End Region

#Region " Traitement frmMariage.txtRefActe "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, Remplace les caractères non autorisés par _, Vérification de la longueur
    ''' <para>txtRefActe Longueur 150</para></summary>
    Private Sub txtMRefActe_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMRefActe.Validated
        ' This local variable is only another name for ErrorProviderM. It is not a separate
        ' provider.
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        ' The act reference goes through the note routine with a maximum of 150 characters. The
        ' limit is passed in here, not fixed in the helper.
        TraiterValiderChampNote(sender, ErrorProvider1, 150)
    End Sub
#End Region

#Region " Traitement frmMariage.txtRefPhoto "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, Remplace les caractères non autorisés par _, Vérification de la longueur
    ''' <para>txtRefPhoto Longueur 150</para></summary>
    Private Sub txtMRefPhoto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMRefPhoto.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        ' The photo reference uses the same note routine and the same 150-character maximum as the
        ' act reference.
        TraiterValiderChampNote(sender, ErrorProvider1, 150)
    End Sub
#End Region

#Region " Traitement frmMariage.txtCheminPhoto "
    Private Sub txtMCheminPhoto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMCheminPhoto.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        ' The photo path goes through the note routine like the references, but with 512
        ' characters instead of 150.
        TraiterValiderChampNote(sender, ErrorProvider1, 512)
    End Sub
#End Region

#Region " Traitement frmMariage.txtAnnee "
    ''' <summary>Perte du focus, vérifie le champ, Vérification de la valeur comprise entre 1550 et la date courante
    ''' <para>txtAnnee Longueur 4, Type Integer, Valeur comprise entre 1550 et aujourd'hui</para></summary>
    Private Sub txtMAnnee_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMAnnee.Validated
        ' Chaine is not declared in this method. This assignment overwrites whatever value it held
        ' before.
        Chaine = DirectCast(sender, TextBox).Text
        Dim ValeurNumerique = IsNumeric(Chaine)
        ' sender is typed Object, so setting ForeColor relies on late binding. It works here
        ' because the handler is only wired to a TextBox. The colour is reset to black on every
        ' validation of the year.
        sender.ForeColor = Color.Black
        Dim ValeurInt
        ' IsNumeric accepts more than plain digits, for example a decimal part. CInt converts the
        ' text only after this check has passed.
        If IsNumeric(Chaine) Then
            ' CInt rounds a fractional value to the nearest even integer. "1750.5" becomes 1750
            ' and "1751.5" becomes 1752. The rounded year is used in the comparison below, but the
            ' box keeps the text as typed.
            ValeurInt = CInt(Chaine)
        Else
            ' Text that is not numeric, including an empty box, is treated as year 0.
            ValeurInt = 0
            ' The box is overwritten with "0", so the user's non-numeric entry is lost and the
            ' field always holds a number after leaving it.
            Me.txtMAnnee.Text = ValeurInt.ToString
        End If
        ' This is the same as testing that the year differs from AnneeOld by more than 1. With
        ' AnneeOld = 1750, entering 1749, 1750 or 1751 gives no warning, while 1748 or 1752 does.
        ' A non-numeric entry becomes 0, so it warns unless AnneeOld is -1, 0 or 1. This handler
        ' does not change AnneeOld.
        If AnneeOld > ValeurInt + 1 Or AnneeOld < ValeurInt - 1 Then
            'Message sonore + Message
            MessageBox.Show("Etes vous bien sur de l'année ?", "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Question)
        End If
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomLui "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, Mettre en majuscule la première lettre, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomLui Longueur 150, mettre en majuscule la première lettre, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomLui.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        ' First names use TraiterValiderChampPrenom, which takes no length argument, unlike the
        ' note routine. Any length limit and any handling of an empty value come from inside that
        ' routine. No per-field maximum is set here.
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomPereLui "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, mettre en majuscule la première lettre, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomPereLui Longueur 150, mettre en majuscule la première lettre, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomPereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomPereLui.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomMereLui "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, mettre en majuscule la première lettre, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomMere Longueur 150, mettre en majuscule la première lettre, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomMereLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomMereLui.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomConjointLui "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomConjoint Longueur 150, mettre en majuscule la première lettre pour chaque prénom si plusieurs prénoms, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomConjointLui_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomConjointLui.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        ' The former spouse's first name goes through the same routine as every other first name.
        ' Any different capitalisation for several first names would have to come from that
        ' routine, because nothing here selects it.
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomElle "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomElle Longueur 150, mettre en majuscule la première lettre, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomElle.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomPereElle "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, mettre en majuscule la première lettre, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomPereElle Longueur 150, mettre en majuscule la première lettre, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomPereElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomPereElle.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomMereElle "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, mettre en majuscule la première lettre, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomMereElle Longueur 150, mettre en majuscule la première lettre, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomMereElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomMereElle.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomConjointElle "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomConjointElle Longueur 150, mettre en majuscule la première lettre pour chaque prénom si plusieurs prénoms, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomConjointElle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomConjointElle.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        ' This is the same call as for the groom's former spouse. The bride's side gets no
        ' separate treatment at this level.
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomT1 "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomT1 Longueur 150, mettre en majuscule la première lettre, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomT1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomT1.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        ' Witness first names are validated exactly like the family members' first names. The four
        ' witness handlers differ only in the field they are wired to.
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomT2 "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomT2 Longueur 150, mettre en majuscule la première lettre, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomT2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomT2.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomT3 "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomT3 Longueur 150, mettre en majuscule la première lettre, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomT3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomT3.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

#Region " Traitement frmMariage.txtPrenomT4 "
    ''' <summary>Perte du focus, vérifie le champ : supprime les espaces initiaux et finaux, Remplace les caractères non autorisés par _, Vérification de la longueur, met 'inconnu à la place si aucune valeur
    ''' <para>txtPrenomT4 Longueur 150, mettre en majuscule la première lettre, si vide mettre 'inconnu</para></summary>
    Private Sub txtMPrenomT4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMPrenomT4.Validated
        Dim ErrorProvider1 As System.Windows.Forms.ErrorProvider = ErrorProviderM
        TraiterValiderChampPrenom(sender, ErrorProvider1)
    End Sub
#End Region

End Class
