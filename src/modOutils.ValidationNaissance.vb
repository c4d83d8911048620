' Checks the birth record entered on frmNaissance, copies its fields into the shared Fiche array,
' and then either saves it through ValiderToutesFiches or reports failure. ValiderFicheNaissance
' only does this when TypeFicheEnCours is 1, -1 or -10. It first checks the name pairs, then walks
' Fiche slots 0 to 49, where each TraiterValiderChamp helper flags its own field on ErrorProviderN
' and can clear the shared result flag. That outcome decides which list and buttons are enabled.
' On success the form is either hidden (search or import mode) or the record goes through
' ValiderToutesFiches, after which AnneeOld, bFicheValidee and the menus are updated.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modOutils

    ''' <summary>
    ''' Returns True when the form passes every check or when no birth record is being edited, and
    ''' False otherwise; demande is only passed on to ValiderToutesFiches.
    ''' </summary>
    Public Function ValiderFicheNaissance(ByVal demande As Boolean) As Boolean

        With frmNaissance.ErrorProviderN
            ' Gathers failures from every field check and is only ever set to False, so one bad
            ' field rejects the record while the loop still checks all the others.
            Dim result As Boolean = True
            'vérifier si les zones obligatoires sont renseignées
            ValiderFicheNaissance = True

            ' For any other record type nothing is checked or copied, and the caller gets True
            ' straight away.
            If TypeFicheEnCours <> 1 And TypeFicheEnCours <> -1 And TypeFicheEnCours <> -10 Then
                ValiderFicheNaissance = True
                Exit Function
            End If
            With frmNaissance
                ' The window position is saved in shared variables before any check runs, so it is
                ' recorded even when validation later fails.
                PositionFenetreX = .Location.X
                PositionFenetreY = .Location.Y
                ' ----------------------------------------------------------------------
                'si un des champs Lui ou sa mere, ou sa femme, txtPrenomNomPerson1 est vide,
                'rendre champs Nom non saisissable et le champ association grisé
                ' ----------------------------------------------------------------------
                VerificationPrenomPatronymeNonNuls(.txtNPrenomLui, .txtNNomLui)
                ' The same seven first-name and surname pairs (main person, father, mother, four
                ' twins) are validated one field at a time in the loop below.
                VerificationPrenomPatronymeNonNuls(.txtNPrenomPereLui, .txtNNomPereLui)
                VerificationPrenomPatronymeNonNuls(.txtNPrenomMereLui, .txtNNomMereLui)
                VerificationPrenomPatronymeNonNuls(.txtNPrenomT1, .txtNNomT1)
                VerificationPrenomPatronymeNonNuls(.txtNPrenomT2, .txtNNomT2)
                VerificationPrenomPatronymeNonNuls(.txtNPrenomT3, .txtNNomT3)
                VerificationPrenomPatronymeNonNuls(.txtNPrenomT4, .txtNNomT4)

                ' Every slot is cleared to "" before its case runs, so slots with no case (10 to
                ' 19, 32, 35, 36 and 45 to 47) always end up empty and no value from a previous
                ' record carries over.
                For x As Integer = 0 To 49
                    Fiche(x) = ""
                    Select Case x
                        Case 0 'type acte
                            ' The list position maps to a one-letter code: 0 gives "B", 1 "N", 2
                            ' "R" and 3 "Z", so choosing the second entry stores "N" in Fiche(0).
                            Select Case .txtNTypeActe.SelectedIndex
                                ' A missing type shows a message and sets result to False.
                                ' Fiche(0) then stays "", so the person check below is
                                ' skipped.
                                Case -1
                                    MessageBox.Show("Le type d'acte n'a pas été choisi !", "Attention")
                                    result = False
                                Case 0
                                    Fiche(x) = "B"
                                Case 1
                                    Fiche(x) = "N"
                                Case 2
                                    Fiche(x) = "R"
                                Case 3
                                    Fiche(x) = "Z"
                            End Select
                            ' The colour is reset to black whatever the selection, including when
                            ' no type was chosen.
                            .txtNTypeActe.ForeColor = Color.Black


                        Case 1
                            'txtJour_Lui
                            If Not TraiterValiderChampDate(.txtNJour, .ErrorProviderN, 1) Then result = False
                            ' The text is copied even when its check fails, so Fiche always
                            ' mirrors what is on screen and only result records the failure.
                            Fiche(x) = .txtNJour.Text
                        Case 2
                            'txtMois_Lui
                            If Not TraiterValiderChampDate(.txtNMois, .ErrorProviderN, 2) Then result = False

                            Fiche(x) = .txtNMois.Text
                        Case 3
                            'txtAnnee_Lui
                            If Not TraiterValiderChampDate(.txtNAnnee, .ErrorProviderN, 3) Then result = False

                            Fiche(x) = .txtNAnnee.Text
                        Case 4
                            'txtPrenom_Lui
                            If Not TraiterValiderChampPrenom(.txtNPrenomLui, .ErrorProviderN) Then result = False


                            Fiche(x) = .txtNPrenomLui.Text
                        Case 5
                            'txtNom_Lui
                            If Not TraiterValiderChampPatronyme(.txtNNomLui, .ErrorProviderN) Then result = False


                            Fiche(x) = .txtNNomLui.Text
                        Case 6
                            'txtPrenom_Father_Of_Lui
                            If Not TraiterValiderChampPrenom(.txtNPrenomPereLui, .ErrorProviderN) Then result = False

                            Fiche(x) = .txtNPrenomPereLui.Text
                        Case 7
                            'txtNom_Father_Of_Lui
                            If Not TraiterValiderChampPatronyme(.txtNNomPereLui, .ErrorProviderN) Then result = False

                            Fiche(x) = .txtNNomPereLui.Text
                        Case 8
                            'txtPrenom_Mother_Of_Lui
                            If Not TraiterValiderChampPrenom(.txtNPrenomMereLui, .ErrorProviderN) Then result = False

                            Fiche(x) = .txtNPrenomMereLui.Text
                        Case 9
                            'txtNom_Mother_Of_Lui
                            If Not TraiterValiderChampPatronyme(.txtNNomMereLui, .ErrorProviderN) Then result = False

                            Fiche(x) = .txtNNomMereLui.Text
                        Case 20
                            'txtRefActe
                            If Not TraiterValiderChampNote(.txtNRefActe, .ErrorProviderN, 150) Then result = False
                            Fiche(x) = .txtNRefActe.Text
                        Case 21
                            'txtRefPhoto
                            If Not TraiterValiderChampNote(.txtNRefPhoto, .ErrorProviderN, 150) Then result = False
                            Fiche(x) = .txtNRefPhoto.Text
                        Case 22
                            'txtLieu
                            If Not TraiterValiderChampNote(.txtNLieu, .ErrorProviderN, 150) Then result = False
                            Fiche(x) = .txtNLieu.Text
                        Case 23
                            'txtPrenom_Twin1
                            If Not TraiterValiderChampPrenom(.txtNPrenomT1, .ErrorProviderN) Then result = False
                            Fiche(x) = .txtNPrenomT1.Text
                        Case 24
                            'txtNom_Twin1
                            If Not TraiterValiderChampPatronyme(.txtNNomT1, .ErrorProviderN) Then result = False

                            Fiche(x) = .txtNNomT1.Text
                        Case 25
                            'txtPrenom_Twin2
                            If Not TraiterValiderChampPrenom(.txtNPrenomT2, .ErrorProviderN) Then result = False

                            Fiche(x) = .txtNPrenomT2.Text
                        Case 26
                            'txtNom_Twin2
                            If Not TraiterValiderChampPatronyme(.txtNNomT2, .ErrorProviderN) Then result = False

                            Fiche(x) = .txtNNomT2.Text
                        Case 27
                            'txtPrenom_Twin3
                            If Not TraiterValiderChampPrenom(.txtNPrenomT3, .ErrorProviderN) Then result = False
                            Fiche(x) = .txtNPrenomT3.Text
                        Case 28
                            'txtNom_Twin3
                            If Not TraiterValiderChampPatronyme(.txtNNomT3, .ErrorProviderN) Then result = False
                            Fiche(x) = .txtNNomT3.Text
                        Case 29
                            'txtPrenom_Twin4
                            If Not TraiterValiderChampPrenom(.txtNPrenomT4, .ErrorProviderN) Then result = False

                            Fiche(x) = .txtNPrenomT4.Text
                        Case 30
                            'txtNom_Twin4
                            If Not TraiterValiderChampPatronyme(.txtNNomT4, .ErrorProviderN) Then result = False

                            Fiche(x) = .txtNNomT4.Text
                        Case 31
                            'txtSexe
                            If Not TraiterValiderChampSexe(.txtNSexe, .ErrorProviderN) Then result = False
                            Fiche(x) = .txtNSexe.Text

                        Case 33
                            'txtNotePerson2
                            If Not TraiterValiderChampNote(.txtNNotePereLui, .ErrorProviderN, 150) Then result = False
                            Fiche(x) = .txtNNotePereLui.Text
                        Case 34
                            'txtNotePerson1
                            If Not TraiterValiderChampNote(.txtNNoteMereLui, .ErrorProviderN, 150) Then result = False
                            Fiche(x) = .txtNNoteMereLui.Text

                        Case 37
                            'txtNoteTwin1
                            If Not TraiterValiderChampNote(.txtNNoteT1, .ErrorProviderN, 150) Then result = False
                            Fiche(x) = .txtNNoteT1.Text
                        Case 38
                            'txtNoteTwin2
                            If Not TraiterValiderChampNote(.txtNNoteT2, .ErrorProviderN, 150) Then result = False
                            Fiche(x) = .txtNNoteT2.Text
                        Case 39
                            'txtNoteTwin3
                            If Not TraiterValiderChampNote(.txtNNoteT3, .ErrorProviderN, 150) Then result = False
                            Fiche(x) = .txtNNoteT3.Text
                        Case 40
                            'txtNoteTwin4
                            If Not TraiterValiderChampNote(.txtNNoteT4, .ErrorProviderN, 150) Then result = False
                            Fiche(x) = .txtNNoteT4.Text
                        Case 41
                            'txtNoteFiche
                            If Not TraiterValiderChampNote(.txtNNoteGene, .ErrorProviderN, 512) Then result = False
                            ' CRLF is replaced before a lone LF so that a Windows line break
                            ' becomes a single "$": "a" CRLF "b" LF "c" gives "a$b$c", whereas the
                            ' reverse order would leave a CR before each "$".
                            Fiche(x) = .txtNNoteGene.Text.Replace(vbCrLf, "$").Replace(vbLf, "$")
                        Case 42
                            'txtDateReelle
                            If Not TraiterValiderChampNote(.txtNDateReelle, .ErrorProviderN, 150) Then result = False
                            Fiche(x) = .txtNDateReelle.Text

                        Case 43
                            'txtCheminPhoto
                            If Not TraiterValiderChampNote(.txtNCheminPhoto, .ErrorProviderN, 512) Then result = False
                            Fiche(x) = .txtNCheminPhoto.Text
                        Case 44
                            'txtEvaluationDate
                            If Not TraiterValiderChampNote(.txtNEvaluationDate, .ErrorProviderN, 150) Then result = False
                            Fiche(x) = .txtNEvaluationDate.Text
                        ' With Option Strict Off the Boolean Checked value is converted implicitly
                        ' when stored, and no check is made on it.
                        Case 48
                            'chkSouvenir
                            Fiche(x) = .chkSouvenir.Checked
                        ' Fiche(49) takes FicheEntete(1) as it stands, without any check.
                        Case 49
                            'Creation/modification 
                            Fiche(x) = FicheEntete(1)

                    End Select
                Next

                ' Only types B and N require the main person to be present; R and Z records, and
                ' records with no type chosen (Fiche(0) still ""), skip this check.
                If (Fiche(0) = "B" Or Fiche(0) = "N") Then
                    If Not VerificationPresencePersonnage(.txtNPrenomLui, .txtNNomLui, .ErrorProviderN) Then result = False
                End If

                ' ----------------------------------------------------------------------
                'Activation des autres champs tables associe "ActeFamille"
                ' ----------------------------------------------------------------------


                .lstNNumeroFiche.Enabled = result
                ' The record list, count label and record-handling buttons follow result, so they
                ' are disabled while this record has errors; the validate button stays enabled so
                ' the user can correct the fields and try again.
                .lblNNbFiche.Enabled = result
                .btnNFrereSoeur.Enabled = result
                .btnNInsererFiche.Enabled = result
                .btnNNouvelleFiche.Enabled = result
                .btnNSupprimerFiche.Enabled = result
                .btnNValiderFiche.Enabled = True

                'si la ficher à valider ne comporte pas de probléme

                If Not result Then
                    ' On failure nothing is saved, bFicheValidee is cleared and the caller gets
                    ' False.
                    bFicheValidee = False
                    ValiderFicheNaissance = False
                    Exit Function
                End If

                ' In search or import mode a valid record is not saved here. The form is hidden,
                ' flagged for closing and made non-modal, and True is returned without touching
                ' TypeFicheEnCours, AnneeOld, bFicheValidee or the menus.
                If bFlagRecherche Or bImportation Then
                    bDemandeFermetureFenetre = True
                    .Visible = False
                    bFenetreModale = False
                    Return True
                End If

                ' TypeFicheEnCours is set to 1 before ValiderToutesFiches runs, so a record
                ' entered as type -1 or -10 is treated as type 1 from here on.
                TypeFicheEnCours = 1
                ValiderToutesFiches(demande)

                ' AnneeOld keeps the year of the record just validated, read from the form after
                ' the save call.
                AnneeOld = .txtNAnnee.Text

                ' Set only on this normal save path; the search and import exit above leaves
                ' bFicheValidee as it was.
                bFicheValidee = True
                'activation des options du menu
                Visibilite_Menus_Fichier_Outils(2)

                ' result is always True here, because every failure has already left the function
                ' above.
                ValiderFicheNaissance = result
            End With
        End With
    End Function

End Module
