' Checks the frmNotaire1 form field by field and copies each field's text into fixed slots of the
' shared Fiche array, whatever each check returns. A single Boolean, erreur, starts True and is
' cleared by any failed check, so True means the form passed. Its final value enables or disables
' the record navigation and edit controls. It then either hides the form (search or import mode)
' or switches the fiche type to 4 and runs ValiderToutesFiches. The function acts only when
' TypeFicheEnCours is 4, -4 or -40, and otherwise returns True at once.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Object
Imports SaisieActe3.Outils


Partial Module modOutils

    ''' <summary>
    ''' demande is passed unchanged to ValiderToutesFiches. Returns False if any check failed, and
    ''' True otherwise or when the fiche type is not handled here. Every check runs even after one
    ''' fails, so all faulty fields get flagged in one pass.
    ''' </summary>
    Function ValiderFicheNotaire1(ByVal demande As Boolean) As Boolean

        ' Each validation helper receives this same error provider, so the form's own provider
        ' marks the failing controls.
        Dim ErrProvider = frmNotaire1.ErrorProviderN1
        ' Once set to False by a failed check, nothing in this function sets it back to True.
        Dim erreur As Boolean = True

        ' VB's And does not short-circuit, so all three comparisons are always evaluated. That has
        ' no effect here because they only read a field.
        If TypeFicheEnCours <> 4 And TypeFicheEnCours <> -4 And TypeFicheEnCours <> -40 Then Return True

        ' Copies the form's current location into the shared PositionFenetreX and PositionFenetreY
        ' before any check can show a message box.
        PositionFenetreX = frmNotaire1.Location.X
        PositionFenetreY = frmNotaire1.Location.Y

        ' The results of these calls are not used. They run before the loop reads the same text
        ' boxes, so any change they make to the text is what gets stored in Fiche.
        VerificationPrenomPatronymeNonNuls(frmNotaire1.txtN1PrenomLui, frmNotaire1.txtN1NomLui)
        VerificationPrenomPatronymeNonNuls(frmNotaire1.txtN1PrenomBene1, frmNotaire1.txtN1NomBene1)
        VerificationPrenomPatronymeNonNuls(frmNotaire1.txtN1PrenomBene2, frmNotaire1.txtN1NomBene2)
        VerificationPrenomPatronymeNonNuls(frmNotaire1.txtN1PrenomBene3, frmNotaire1.txtN1NomBene3)
        VerificationPrenomPatronymeNonNuls(frmNotaire1.txtN1PrenomBene4, frmNotaire1.txtN1NomBene4)
        VerificationPrenomPatronymeNonNuls(frmNotaire1.txtN1PrenomT1, frmNotaire1.txtN1NomT1)
        VerificationPrenomPatronymeNonNuls(frmNotaire1.txtN1PrenomT2, frmNotaire1.txtN1NomT2)
        VerificationPrenomPatronymeNonNuls(frmNotaire1.txtN1PrenomT3, frmNotaire1.txtN1NomT3)
        VerificationPrenomPatronymeNonNuls(frmNotaire1.txtN1PrenomT4, frmNotaire1.txtN1NomT4)

        ' Each slot is cleared first, so the indices with no Case (6 to 11, 22, 33, 34, 45 and 46)
        ' always end up as empty strings. Fiche must hold at least 50 elements.
        For i = 0 To 49

            Fiche(i) = ""

            Select Case i

                Case 0
                    ' Maps the selected deed type to a code; for example, index 2 gives "N12". An
                    ' index above 4 matches no Case, so it leaves slot 0 empty without setting
                    ' erreur to False.
                    Select Case frmNotaire1.txtN1TypeActe.SelectedIndex
                        ' An unselected deed type shows a message and sets erreur to False;
                        ' slot 0 stays empty.
                        Case -1
                            MessageBox.Show("Le type d'acte n'a pas été choisi !", "Attention")
                            erreur = False
                        Case 0
                            Fiche(i) = "N10"
                        Case 1
                            Fiche(i) = "N11"
                        Case 2
                            Fiche(i) = "N12"
                        Case 3
                            Fiche(i) = "N13"
                        Case 4
                            Fiche(i) = "N14"

                    End Select
                    ' Runs whatever the selection is, so any earlier colouring of the deed type
                    ' box is reset here.
                    frmNotaire1.txtN1TypeActe.ForeColor = Color.Black

                Case 1
                    ' The third argument tells the date helper which part is being checked: 1 for
                    ' day, 2 for month and 3 for year.
                    If Not TraiterValiderChampDate(frmNotaire1.txtN1Jour, ErrProvider, 1) Then
                        erreur = False
                    End If
                    ' The text is stored even when the check failed, so Fiche always mirrors the
                    ' form's contents.
                    Fiche(i) = frmNotaire1.txtN1Jour.Text

                Case 2
                    If Not TraiterValiderChampDate(frmNotaire1.txtN1Mois, ErrProvider, 2) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1Mois.Text

                Case 3
                    If Not TraiterValiderChampDate(frmNotaire1.txtN1Annee, ErrProvider, 3) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1Annee.Text

                Case 4
                    ' Slots 4 and 5 hold the Lui person. Slots 12 to 19 hold the Bene1 to Bene4
                    ' first name and surname pairs, and slots 23 to 30 hold the T1 to T4 pairs.
                    If Not TraiterValiderChampPrenom(frmNotaire1.txtN1PrenomLui, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1PrenomLui.Text

                Case 5
                    If Not TraiterValiderChampPatronyme(frmNotaire1.txtN1NomLui, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NomLui.Text

                Case 12
                    If Not TraiterValiderChampPrenom(frmNotaire1.txtN1PrenomBene1, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1PrenomBene1.Text

                Case 13
                    If Not TraiterValiderChampPatronyme(frmNotaire1.txtN1NomBene1, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NomBene1.Text

                Case 14
                    If Not TraiterValiderChampPrenom(frmNotaire1.txtN1PrenomBene2, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1PrenomBene2.Text

                Case 15
                    If Not TraiterValiderChampPatronyme(frmNotaire1.txtN1NomBene2, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NomBene2.Text

                Case 16
                    If Not TraiterValiderChampPrenom(frmNotaire1.txtN1PrenomBene3, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1PrenomBene3.Text

                Case 17
                    If Not TraiterValiderChampPatronyme(frmNotaire1.txtN1NomBene3, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NomBene3.Text

                Case 18
                    If Not TraiterValiderChampPrenom(frmNotaire1.txtN1PrenomBene4, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1PrenomBene4.Text

                Case 19
                    If Not TraiterValiderChampPatronyme(frmNotaire1.txtN1NomBene4, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NomBene4.Text

                Case 20
                    ' Most note-type fields pass 150 as the third argument. Only the general note
                    ' (slot 41) and the photo path (slot 43) pass 512.
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1RefActe, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1RefActe.Text

                Case 21
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1RefPhoto, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1RefPhoto.Text

                Case 23
                    If Not TraiterValiderChampPrenom(frmNotaire1.txtN1PrenomT1, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1PrenomT1.Text

                Case 24
                    If Not TraiterValiderChampPatronyme(frmNotaire1.txtN1NomT1, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NomT1.Text

                Case 25
                    If Not TraiterValiderChampPrenom(frmNotaire1.txtN1PrenomT2, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1PrenomT2.Text

                Case 26
                    If Not TraiterValiderChampPatronyme(frmNotaire1.txtN1NomT2, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NomT2.Text

                Case 27
                    If Not TraiterValiderChampPrenom(frmNotaire1.txtN1PrenomT3, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1PrenomT3.Text

                Case 28
                    If Not TraiterValiderChampPatronyme(frmNotaire1.txtN1NomT3, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NomT3.Text

                Case 29
                    If Not TraiterValiderChampPrenom(frmNotaire1.txtN1PrenomT4, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1PrenomT4.Text

                Case 30
                    If Not TraiterValiderChampPatronyme(frmNotaire1.txtN1NomT4, ErrProvider) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NomT4.Text


                Case 31
                    ' The notes are not in person order: Lui, Bene1 and Bene2 to Bene3 occupy
                    ' slots 31, 32, 35 and 36, T1 to T4 occupy 37 to 40, and Bene4 sits apart in
                    ' slot 47.
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1NoteLui, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NoteLui.Text

                Case 32
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1NoteBene1, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NoteBene1.Text

                Case 35
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1NoteBene2, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NoteBene2.Text

                Case 36
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1NoteBene3, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NoteBene3.Text

                Case 37
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1NoteT1, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NoteT1.Text

                Case 38
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1NoteT2, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NoteT2.Text

                Case 39
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1NoteT3, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NoteT3.Text

                Case 40
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1NoteT4, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NoteT4.Text

                Case 41
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1NoteGene, ErrProvider, 512) Then
                        erreur = False
                    End If
                    ' Line breaks become "$" so the stored value fits on one line. CRLF pairs are
                    ' replaced before bare LFs, so each CRLF yields one "$" and not two. For
                    ' example, a line, then CRLF, then b, then LF, then c gives "a$b$c".
                    Fiche(i) = frmNotaire1.txtN1NoteGene.Text.Replace(VB.Constants.vbNewLine, "$").Replace(vbLf, "$")

                Case 42
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1NatureMinute, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NatureMinute.Text

                Case 43
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1CheminPhoto, ErrProvider, 512) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1CheminPhoto.Text

                Case 44
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1Notaire, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1Notaire.Text

                Case 47
                    If Not TraiterValiderChampNote(frmNotaire1.txtN1NoteBene4, ErrProvider, 150) Then
                        erreur = False
                    End If
                    Fiche(i) = frmNotaire1.txtN1NoteBene4.Text

                Case 48
                    ' CStr of a Boolean gives "True" or "False".
                    Fiche(i) = CStr(frmNotaire1.chkSouvenir.Checked)

                Case 49
                    ' This is the only slot not taken from the form. It copies the second element
                    ' of the shared FicheEntete array.
                    Fiche(i) = FicheEntete(1)


            End Select

        Next

        ' Only the Lui and Bene1 pairs get this presence check. It runs after the loop, so a
        ' failure here still leaves Fiche fully filled.
        If Not VerificationPresencePersonnage(frmNotaire1.txtN1PrenomLui, frmNotaire1.txtN1NomLui, ErrProvider) Then
            erreur = False
        End If

        If Not VerificationPresencePersonnage(frmNotaire1.txtN1PrenomBene1, frmNotaire1.txtN1NomBene1, ErrProvider) Then
            erreur = False
        End If

        ' The list, count label and record buttons stay usable only when every check passed. The
        ' validate button is always re-enabled so the user can correct the fields and try again.
        frmNotaire1.lstN1NumeroFiche.Enabled = erreur
        frmNotaire1.lblN1NbFiche.Enabled = erreur
        frmNotaire1.btnN1InsererFiche.Enabled = erreur
        frmNotaire1.btnN1NouvelleFiche.Enabled = erreur
        frmNotaire1.btnN1SupprimerFiche.Enabled = erreur
        frmNotaire1.btnN1ValiderFiche.Enabled = True

        If Not erreur Then

            ' Fiche keeps the values just copied, including the invalid ones; only the validated
            ' flag is cleared.
            bFicheValidee = False

            Return False


        ElseIf bFlagRecherche Or bImportation Then

            ' In search or import mode (Or evaluates both flags), the form is hidden and marked
            ' for closing instead of being validated as a whole. TypeFicheEnCours, bFicheValidee
            ' and the menus are left unchanged on this path.
            bDemandeFermetureFenetre = True
            frmNotaire1.Visible = False
            bFenetreModale = False

            Return True

        Else

            ' Forcing the type to 4 means a fiche entered as -4 or -40 is handled as type 4 from
            ' here on, including inside ValiderToutesFiches.
            TypeFicheEnCours = 4
            ValiderToutesFiches(demande)
            ' Records the validated year text in AnneeOld after ValiderToutesFiches has run.
            AnneeOld = frmNotaire1.txtN1Annee.Text
            bFicheValidee = True

            ' Menu visibility is switched with mode 2 only on this path, after a successful full
            ' validation.
            Visibilite_Menus_Fichier_Outils(2)

            ' erreur is always True at this point, so this branch returns True.
            Return erreur

        End If

    End Function


End Module
