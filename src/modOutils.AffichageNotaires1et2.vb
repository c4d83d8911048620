' Fills one of two notary entry forms (frmNotaire1 or frmNotaire2) from the current record, held
' in Fiche as a tab-split string array whose fixed positions map to form controls. Each routine
' first handles the mode in TypeFicheEnCours. A negative code adds a record, reloads Fiche from
' ToutesLesFiches and locks navigation. A positive code refreshes the record range unless a search
' is active, and enables the buttons. The routine then clears the text boxes and copies each used
' position into its control. For a new record it pre-fills carried-over values from
' FichePrecedente in red. Last, it syncs the record counter, header labels and focus.
Imports System.Math


Partial Module modOutils

#Region "Subs individuelles des notaires"
#Region "Saisie Notaire 1"
    ''' <summary>
    ''' Shows record nofiche on frmNotaire1, where the act type, the person ("Lui") and up to four
    ''' beneficiaries are entered. In new-record mode (-4) nofiche is ignored and replaced by the
    ''' number of the record AjouterNouvelleFiche has just added.
    ''' </summary>
    Sub AfficheFicheNotaire1(ByVal nofiche As Integer)
        Dim i As Integer
        Dim TypeActePrecedent As String = ""

        frmNotaire1.SetDesktopLocation(PositionFenetreX, PositionFenetreY)

        ' Order matters here: AjouterNouvelleFiche must run before NoFicheEnCours is read. Fiche
        ' is then rebuilt from ToutesLesFiches by splitting on tab, so the loop below shows the
        ' new record rather than whatever Fiche held before.
        If TypeFicheEnCours = -4 Then
            AjouterNouvelleFiche()
            nofiche = NoFicheEnCours
            Fiche = ToutesLesFiches(nofiche).Split(ChrW(9))
            ' The flag is True only while the spinner value is assigned by code, then dropped back
            ' to False at once.
            bChangementDeFicheDemande = True
            frmNotaire1.lstN1NumeroFiche.Value = nofiche
            bChangementDeFicheDemande = False
            ' Navigation stays locked while the new record is pending; only a later call in mode 4
            ' turns it back on. The counter text set next is replaced by the "/ n" form at the end
            ' of the routine.
            frmNotaire1.lstN1NumeroFiche.Enabled = False
            frmNotaire1.lblN1NbFiche.Text = CStr(NbFiche)
            frmNotaire1.lblN1NbFiche.Enabled = False
        End If
        ' Browse mode. While bFlagRecherche is True, ModifierMinMaxFiche is skipped, so the
        ' current record range is left as it is.
        If TypeFicheEnCours = 4 Then
            If bFlagRecherche = False Then
                ModifierMinMaxFiche()
            End If
            frmNotaire1.lstN1NumeroFiche.Enabled = True
            frmNotaire1.lblN1NbFiche.Enabled = True
            frmNotaire1.btnN1InsererFiche.Enabled = True
            frmNotaire1.btnN1NouvelleFiche.Enabled = True
            frmNotaire1.btnN1SupprimerFiche.Enabled = True
            frmNotaire1.btnN1ValiderFiche.Enabled = True
        End If

        ' Clearing comes before the fill loop, so controls whose position is not handled below
        ' stay empty instead of keeping the previous record's values. Form 2 passes a different
        ' argument.
        EffacerTextBox(5)

        ' Fiche(i) is read only inside the listed cases, so positions 6–11, 22, 33, 34, 45, 46 and
        ' 49 are never touched. The highest index read is 48, so Fiche needs at least 49 elements.
        For i = 0 To 49
            Select Case i
                Case 0 ' Type de la fiche et Type Acte
                    ' Position 0 holds the record type code, which selects the combo entry. For
                    ' example "N13" gives index 3. Any other value, including an empty field,
                    ' falls back to index 0, the same as "N10".
                    Select Case Fiche(i)
                        Case "N10"
                            frmNotaire1.txtN1TypeActe.SelectedIndex = 0
                        Case "N11"
                            frmNotaire1.txtN1TypeActe.SelectedIndex = 1
                        Case "N12"
                            frmNotaire1.txtN1TypeActe.SelectedIndex = 2
                        Case "N13"
                            frmNotaire1.txtN1TypeActe.SelectedIndex = 3
                        Case "N14"
                            frmNotaire1.txtN1TypeActe.SelectedIndex = 4
                        Case Else
                            frmNotaire1.txtN1TypeActe.SelectedIndex = 0
                    End Select
                Case 1 ' Jour
                    frmNotaire1.txtN1Jour.Text = Fiche(i)
                Case 2 ' Mois
                    frmNotaire1.txtN1Mois.Text = Fiche(i)
                Case 3 ' Annee
                    frmNotaire1.txtN1Annee.Text = Fiche(i)
                Case 4 ' Prénom de Lui
                    frmNotaire1.txtN1PrenomLui.Text = Fiche(i)
                Case 5 ' Nom de Lui
                    frmNotaire1.txtN1NomLui.Text = Fiche(i)
                Case 12 ' Prénom premier bénéficiaire
                    frmNotaire1.txtN1PrenomBene1.Text = Fiche(i)
                Case 13 ' Nom premier bénéficiaire
                    frmNotaire1.txtN1NomBene1.Text = Fiche(i)
                Case 14 ' Prénom deuxième bénéficiaire
                    frmNotaire1.txtN1PrenomBene2.Text = Fiche(i)
                Case 15 ' Nom deuxième bénéficiaire
                    frmNotaire1.txtN1NomBene2.Text = Fiche(i)
                Case 16 ' Prénom troisième bénéficiaire
                    frmNotaire1.txtN1PrenomBene3.Text = Fiche(i)
                Case 17 ' Nom troisième bénéficiaire
                    frmNotaire1.txtN1NomBene3.Text = Fiche(i)
                Case 18 ' Prénom quatrième bénéficiaire
                    frmNotaire1.txtN1PrenomBene4.Text = Fiche(i)
                Case 19 ' Nom quatrième bénéficiaire
                    frmNotaire1.txtN1NomBene4.Text = Fiche(i)
                Case 20 ' Reférence Acte
                    frmNotaire1.txtN1RefActe.Text = Fiche(i)
                Case 21 ' Reférence Photo
                    frmNotaire1.txtN1RefPhoto.Text = Fiche(i)
                Case 23 ' Prénom Témoin 1
                    frmNotaire1.txtN1PrenomT1.Text = Fiche(i)
                Case 24 ' Nom Témoin 1
                    frmNotaire1.txtN1NomT1.Text = Fiche(i)
                Case 25 ' Prénom Témoin 2
                    frmNotaire1.txtN1PrenomT2.Text = Fiche(i)
                Case 26 ' Nom Témoin 2
                    frmNotaire1.txtN1NomT2.Text = Fiche(i)
                Case 27 ' Prénom Témoin 3
                    frmNotaire1.txtN1PrenomT3.Text = Fiche(i)
                Case 28 ' Nom Témoin 3
                    frmNotaire1.txtN1NomT3.Text = Fiche(i)
                Case 29 ' Prénom Témoin 4
                    frmNotaire1.txtN1PrenomT4.Text = Fiche(i)
                Case 30 ' Nom Témoin 4
                    frmNotaire1.txtN1NomT4.Text = Fiche(i)
                Case 31 ' Note zone Lui
                    frmNotaire1.txtN1NoteLui.Text = Fiche(i)
                Case 32 ' Note zone Bénéficiaire 1
                    frmNotaire1.txtN1NoteBene1.Text = Fiche(i)
                Case 35 ' Note zone Bénéficiaire 2
                    frmNotaire1.txtN1NoteBene2.Text = Fiche(i)
                Case 36 ' Note zone Bénéficiaire 3
                    frmNotaire1.txtN1NoteBene3.Text = Fiche(i)
                Case 37 ' Note zone Témoin 1
                    frmNotaire1.txtN1NoteT1.Text = Fiche(i)
                Case 38 ' Note zone Témoin 2
                    frmNotaire1.txtN1NoteT2.Text = Fiche(i)
                Case 39 ' Note zone Témoin 3
                    frmNotaire1.txtN1NoteT3.Text = Fiche(i)
                Case 40 ' Note zone Témoin 4
                    frmNotaire1.txtN1NoteT4.Text = Fiche(i)
                Case 41 ' Note zone Générale
                    ' The raw text is assigned first. The passes below replace it only when a
                    ' marker is present, so a note without markers is shown unchanged.
                    frmNotaire1.txtN1NoteGene.Text = Fiche(i)
                    ' $ and § both stand for a saved line break. The § pass works on the text
                    ' left by the $ pass, so when both markers are present both become line
                    ' breaks.
                    If Fiche(i).IndexOf("$") >= 0 Then ' Retour à la ligne sauvegardé par un $
                        frmNotaire1.txtN1NoteGene.Text = Fiche(i).Replace("$", vbCrLf)
                    End If
                    If Fiche(i).IndexOf("§") >= 0 Then ' Retour à la ligne sauvegardé par un §
                        frmNotaire1.txtN1NoteGene.Text = frmNotaire1.txtN1NoteGene.Text.Replace("§", vbCrLf)
                    End If
                Case 42 ' Nature Minute
                    frmNotaire1.txtN1NatureMinute.Text = Fiche(i)
                Case 43 ' Chemin Photo
                    frmNotaire1.txtN1CheminPhoto.Text = Fiche(i)
                Case 44 ' Nom Notaire
                    frmNotaire1.txtN1Notaire.Text = Fiche(i)
                Case 47 ' Note zone Bene 4
                    frmNotaire1.txtN1NoteBene4.Text = Fiche(i)
                Case 48 ' Souvenir des champs
                    ' Only the exact text True ticks the box. Any other value, including an empty
                    ' field, leaves it unticked.
                    Select Case Fiche(i)
                        Case "True"
                            frmNotaire1.chkSouvenir.Checked = True
                        Case Else
                            frmNotaire1.chkSouvenir.Checked = False
                    End Select
            End Select
        Next i

        ' Pre-filling happens after the loop, so it overwrites what the loop just copied from the
        ' new record.
        If TypeFicheEnCours = -4 Then ' Nouvelle fiche
            ' The first record has no predecessor. In that case nothing is carried over,
            ' TypeActePrecedent stays empty, and the act-type step below selects index 0.
            If nofiche > 1 Then
                frmNotaire1.txtN1Annee.Text = FichePrecedente(3)
                ' Red text marks values copied from the previous record rather than typed for this
                ' one.
                frmNotaire1.txtN1Annee.ForeColor = System.Drawing.Color.Red
                TypeActePrecedent = FichePrecedente(0)
                If iniNumerotationAuto = True Then
                    ' A numeric act reference is incremented, so "127" becomes "128". A
                    ' non-numeric one such as "127bis" is carried over unchanged. CInt throws
                    ' OverflowException for numbers beyond the Integer range, even though
                    ' IsNumeric accepts them.
                    If IsNumeric(FichePrecedente(20)) Then
                        Dim no_acte As Integer

                        no_acte = CInt(FichePrecedente(20))
                        no_acte = no_acte + 1
                        ' The incremented value is written back into FichePrecedente itself. If
                        ' FichePrecedente is not refreshed in between, a second new record would
                        ' increment it again.
                        FichePrecedente(20) = no_acte.ToString
                    End If

                    ' Notary, act reference, photo reference and photo path are carried over only
                    ' when iniNumerotationAuto is set. The year above is carried over whenever a
                    ' previous record exists.
                    frmNotaire1.txtN1Notaire.Text = FichePrecedente(44)
                    frmNotaire1.txtN1Notaire.ForeColor = System.Drawing.Color.Red
                    frmNotaire1.txtN1RefActe.Text = FichePrecedente(20)
                    frmNotaire1.txtN1RefActe.ForeColor = System.Drawing.Color.Red
                    frmNotaire1.txtN1RefPhoto.Text = FichePrecedente(21)
                    frmNotaire1.txtN1RefPhoto.ForeColor = System.Drawing.Color.Red
                    frmNotaire1.txtN1CheminPhoto.Text = FichePrecedente(43)
                    frmNotaire1.txtN1CheminPhoto.ForeColor = System.Drawing.Color.Red
                End If
            End If
            ' With iniSaisieNMD set, the previous record's act type overrides the one the loop
            ' selected from position 0. It uses the same code-to-index mapping as the loop.
            If iniSaisieNMD = True Then
                Select Case TypeActePrecedent
                    Case "N10"
                        frmNotaire1.txtN1TypeActe.SelectedIndex = 0
                    Case "N11"
                        frmNotaire1.txtN1TypeActe.SelectedIndex = 1
                    Case "N12"
                        frmNotaire1.txtN1TypeActe.SelectedIndex = 2
                    Case "N13"
                        frmNotaire1.txtN1TypeActe.SelectedIndex = 3
                    Case "N14"
                        frmNotaire1.txtN1TypeActe.SelectedIndex = 4
                    Case Else
                        frmNotaire1.txtN1TypeActe.SelectedIndex = 0
                End Select
            End If
            ' Marks the new record as not yet validated.
            Visibilite_Menus_Fichier_Outils(3)
            bFicheValidee = False
        End If

        ' The spinner is set again in every mode, so it matches the shown record even when nofiche
        ' was replaced above.
        bChangementDeFicheDemande = True
        frmNotaire1.lstN1NumeroFiche.Value = nofiche
        bChangementDeFicheDemande = False
        frmNotaire1.lblN1NbFiche.Text = "/ " & CStr(NbFiche)
        ' Header positions 1 and 2 are joined with " - " for the commune label, and position 5
        ' supplies the working file name.
        frmNotaire1.lblN1Commune.Text = FicheEntete(1) + " - " + FicheEntete(2)
        frmNotaire1.lblN1NomFichier.Text = "Fichier de travail : " + FicheEntete(5)
        ' Focus goes to the day field, the first field to fill in.
        frmNotaire1.txtN1Jour.Focus()
    End Sub
#End Region
#Region "Saisie Notaire 2"
    ''' <summary>
    ''' Same flow as AfficheFicheNotaire1, but it drives frmNotaire2 with mode codes -5 and 5 and
    ''' type codes N20 to N24. Positions 4/5 hold the seller and 12/13 the buyer. Positions 14–19,
    ''' 35, 36 and 47, which form 1 uses for extra beneficiaries, are not read.
    ''' </summary>
    Sub AfficheFicheNotaire2(ByVal nofiche As Integer)
        Dim i As Integer
        Dim TypeActePrecedent As String = ""

        frmNotaire2.SetDesktopLocation(PositionFenetreX, PositionFenetreY)

        ' Add-and-reload step for new-record mode on this form. AjouterNouvelleFiche must run
        ' before NoFicheEnCours and ToutesLesFiches are read.
        If TypeFicheEnCours = -5 Then
            AjouterNouvelleFiche()
            nofiche = NoFicheEnCours
            Fiche = ToutesLesFiches(nofiche).Split(ChrW(9))
            bChangementDeFicheDemande = True
            frmNotaire2.lstN2NumeroFiche.Value = nofiche
            bChangementDeFicheDemande = False
            frmNotaire2.lstN2NumeroFiche.Enabled = False
            frmNotaire2.lblN2NbFiche.Text = CStr(NbFiche)
            frmNotaire2.lblN2NbFiche.Enabled = False
        End If

        ' Browse mode for form 2. The range refresh is again skipped while bFlagRecherche is True.
        If TypeFicheEnCours = 5 Then
            If bFlagRecherche = False Then
                ModifierMinMaxFiche()
            End If
            frmNotaire2.lstN2NumeroFiche.Enabled = True
            frmNotaire2.lblN2NbFiche.Enabled = True
            frmNotaire2.btnN2InsererFiche.Enabled = True
            frmNotaire2.btnN2NouvelleFiche.Enabled = True
            frmNotaire2.btnN2SupprimerFiche.Enabled = True
            frmNotaire2.btnN2ValiderFiche.Enabled = True
        End If

        ' Clears form 2's text boxes before the fill loop, so unhandled positions come out empty.
        EffacerTextBox(6)

        For i = 0 To 49
            Select Case i
                Case 0 ' Type de la fiche et Type Acte
                    ' Unknown or empty type codes select index 0, the same as "N20".
                    Select Case Fiche(i)
                        Case "N20"
                            frmNotaire2.txtN2TypeActe.SelectedIndex = 0
                        Case "N21"
                            frmNotaire2.txtN2TypeActe.SelectedIndex = 1
                        Case "N22"
                            frmNotaire2.txtN2TypeActe.SelectedIndex = 2
                        Case "N23"
                            frmNotaire2.txtN2TypeActe.SelectedIndex = 3
                        Case "N24"
                            frmNotaire2.txtN2TypeActe.SelectedIndex = 4
                        Case Else
                            frmNotaire2.txtN2TypeActe.SelectedIndex = 0
                    End Select
                Case 1 ' Jour
                    frmNotaire2.txtN2Jour.Text = Fiche(i)
                Case 2 ' Mois
                    frmNotaire2.txtN2Mois.Text = Fiche(i)
                Case 3 ' Annee
                    frmNotaire2.txtN2Annee.Text = Fiche(i)
                Case 4 ' Prénom du vendeur
                    frmNotaire2.txtN2PrenomVendeur.Text = Fiche(i)
                Case 5 ' Nom du vendeur
                    frmNotaire2.txtN2NomVendeur.Text = Fiche(i)
                Case 12 ' Prénom de l'acheteur
                    frmNotaire2.txtN2PrenomAcheteur.Text = Fiche(i)
                Case 13 ' Nom de l'acheteur
                    frmNotaire2.txtN2NomAcheteur.Text = Fiche(i)
                Case 20 ' Reférence Acte
                    frmNotaire2.txtN2RefActe.Text = Fiche(i)
                Case 21 ' Reférence Photo
                    frmNotaire2.txtN2RefPhoto.Text = Fiche(i)
                Case 23 ' Prénom Témoin 1
                    frmNotaire2.txtN2PrenomT1.Text = Fiche(i)
                Case 24 ' Nom Témoin 1
                    frmNotaire2.txtN2NomT1.Text = Fiche(i)
                Case 25 ' Prénom Témoin 2
                    frmNotaire2.txtN2PrenomT2.Text = Fiche(i)
                Case 26 ' Nom Témoin 2
                    frmNotaire2.txtN2NomT2.Text = Fiche(i)
                Case 27 ' Prénom Témoin 3
                    frmNotaire2.txtN2PrenomT3.Text = Fiche(i)
                Case 28 ' Nom Témoin 3
                    frmNotaire2.txtN2NomT3.Text = Fiche(i)
                Case 29 ' Prénom de Témoin 4
                    frmNotaire2.txtN2PrenomT4.Text = Fiche(i)
                Case 30 ' Nom Témoin 4
                    frmNotaire2.txtN2NomT4.Text = Fiche(i)
                Case 31 ' Note zone Vendeur
                    frmNotaire2.txtN2NoteVendeur.Text = Fiche(i)
                Case 32 ' Note zone Acheteur
                    frmNotaire2.txtN2NoteAcheteur.Text = Fiche(i)
                Case 37 ' Note zone Témoin 1
                    frmNotaire2.txtN2NoteT1.Text = Fiche(i)
                Case 38 ' Note zone Témoin 2
                    frmNotaire2.txtN2NoteT2.Text = Fiche(i)
                Case 39 ' Note zone Témoin 3
                    frmNotaire2.txtN2NoteT3.Text = Fiche(i)
                Case 40 ' Note zone Témoin 4
                    frmNotaire2.txtN2NoteT4.Text = Fiche(i)
                Case 41 ' Note zone Générale
                    frmNotaire2.txtN2NoteGene.Text = Fiche(i)
                    ' $ and § both stand for a saved line break. When both are present, the § pass
                    ' works on the text left by the $ pass, so both become line breaks.
                    If Fiche(i).IndexOf("$") >= 0 Then ' Retour à la ligne sauvegardé par un $
                        frmNotaire2.txtN2NoteGene.Text = Fiche(i).Replace("$", vbCrLf)
                    End If
                    If Fiche(i).IndexOf("§") >= 0 Then ' Retour à la ligne sauvegardé par un §
                        frmNotaire2.txtN2NoteGene.Text = frmNotaire2.txtN2NoteGene.Text.Replace("§", vbCrLf)
                    End If
                Case 42 ' Nature Minute
                    frmNotaire2.txtN2NatureMinute.Text = Fiche(i)
                Case 43 ' Chemin Photo
                    frmNotaire2.txtN2CheminPhoto.Text = Fiche(i)
                Case 44 ' Nom Notaire
                    frmNotaire2.txtN2Notaire.Text = Fiche(i)
                ' Only the exact text True ticks the box.
                Case 48 ' Souvenir des champs
                    Select Case Fiche(i)
                        Case "True"
                            frmNotaire2.chkSouvenir.Checked = True
                        Case Else
                            frmNotaire2.chkSouvenir.Checked = False
                    End Select
            End Select
        Next i

        ' New-record pre-fill, as on form 1. It needs a previous record (nofiche > 1) and writes
        ' the incremented act number back into FichePrecedente(20).
        If TypeFicheEnCours = -5 Then ' Nouvelle fiche
            If nofiche > 1 Then
                frmNotaire2.txtN2Annee.Text = FichePrecedente(3)
                frmNotaire2.txtN2Annee.ForeColor = System.Drawing.Color.Red
                TypeActePrecedent = FichePrecedente(0)
                If iniNumerotationAuto = True Then
                    If IsNumeric(FichePrecedente(20)) Then
                        Dim no_acte As Integer

                        no_acte = CInt(FichePrecedente(20))
                        no_acte = no_acte + 1
                        FichePrecedente(20) = no_acte.ToString
                    End If

                    frmNotaire2.txtN2Notaire.Text = FichePrecedente(44)
                    frmNotaire2.txtN2Notaire.ForeColor = System.Drawing.Color.Red
                    frmNotaire2.txtN2RefActe.Text = FichePrecedente(20)
                    frmNotaire2.txtN2RefActe.ForeColor = System.Drawing.Color.Red
                    frmNotaire2.txtN2RefPhoto.Text = FichePrecedente(21)
                    frmNotaire2.txtN2RefPhoto.ForeColor = System.Drawing.Color.Red
                    frmNotaire2.txtN2CheminPhoto.Text = FichePrecedente(43)
                    frmNotaire2.txtN2CheminPhoto.ForeColor = System.Drawing.Color.Red
                End If
            End If
            ' Restores the previous record's act type over the one the loop just selected. With no
            ' previous record, TypeActePrecedent is empty and index 0 is chosen.
            If iniSaisieNMD = True Then
                Select Case TypeActePrecedent
                    Case "N20"
                        frmNotaire2.txtN2TypeActe.SelectedIndex = 0
                    Case "N21"
                        frmNotaire2.txtN2TypeActe.SelectedIndex = 1
                    Case "N22"
                        frmNotaire2.txtN2TypeActe.SelectedIndex = 2
                    Case "N23"
                        frmNotaire2.txtN2TypeActe.SelectedIndex = 3
                    Case "N24"
                        frmNotaire2.txtN2TypeActe.SelectedIndex = 4
                    Case Else
                        frmNotaire2.txtN2TypeActe.SelectedIndex = 0
                End Select
            End If
            Visibilite_Menus_Fichier_Outils(3)
            bFicheValidee = False
        End If

        ' Final sync of the spinner, the "/ n" counter, the header labels and the focus, with the
        ' flag raised only around the spinner assignment.
        bChangementDeFicheDemande = True
        frmNotaire2.lstN2NumeroFiche.Value = nofiche
        bChangementDeFicheDemande = False
        frmNotaire2.lblN2NbFiche.Text = "/ " & CStr(NbFiche)
        frmNotaire2.lblN2Commune.Text = FicheEntete(1) + " - " + FicheEntete(2)
        frmNotaire2.lblN2NomFichier.Text = "Fichier de travail : " + FicheEntete(5)
        frmNotaire2.txtN2Jour.Focus()
    End Sub
#End Region
#End Region

End Module
