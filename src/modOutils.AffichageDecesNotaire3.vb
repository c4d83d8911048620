' Both procedures load one tab-separated record into the death-entry or the third notary-entry
' form, working on module-level state they share: Fiche, ToutesLesFiches, NoFicheEnCours, NbFiche,
' FichePrecedente, FicheEntete and TypeFicheEnCours. In new-record mode each first calls
' AjouterNouvelleFiche, splits the added record into Fiche and locks navigation; in browse mode it
' re-enables navigation and the record buttons. Every mapped column of Fiche is then copied into
' its control by index. In new-record mode values from FichePrecedente are carried over in red,
' and optionally the act number is incremented. Finally the number spinner is set while
' bChangementDeFicheDemande is raised, and the header labels are filled.
Imports System.Math


Partial Module modOutils

    '***********************************************************
    ' Procédure   : AfficheFicheDeces
    ' Date/Heure  : 08/05/2013
    ' Objet       : Remplit les champs de saisie type deces.
    '***********************************************************
    Public Sub AfficheFicheDeces(ByVal nofiche As Integer)
        Dim k As Integer
        Dim TypeAct As String = ""
        Dim iNumAct As Integer


        Chaine = frmDeces.ToString

        ' Each entry form is opened at the shared PositionFenetreX/PositionFenetreY, so switching
        ' between forms keeps the window in the same place.
        frmDeces.SetDesktopLocation(PositionFenetreX, PositionFenetreY)

        ' In new-record mode the nofiche argument is discarded and replaced by the record number
        ' that AjouterNouvelleFiche leaves in NoFicheEnCours. Fiche is then rebuilt from that
        ' record's line.
        If [TypeFicheEnCours] = TypeActe.UneFicheDecesTelle Then
            Call AjouterNouvelleFiche()
            nofiche = NoFicheEnCours
            Fiche = ToutesLesFiches(nofiche).Split(ControlChars.Tab)
            ' The maximum of every form's number spinner is raised to the new NbFiche, so any form
            ' can later navigate to the added record.
            frmNaissance.lstNNumeroFiche.Maximum = NbFiche
            frmMariage.lstMNumeroFiche.Maximum = NbFiche
            frmDeces.lstDNumeroFiche.Maximum = NbFiche
            frmNotaire3.lstN3NumeroFiche.Maximum = NbFiche
            frmNotaire1.lstN1NumeroFiche.Maximum = NbFiche
            frmNotaire2.lstN2NumeroFiche.Maximum = NbFiche
            frmRecensement.lstReNumeroFiche.Maximum = NbFiche
            ' bChangementDeFicheDemande is True only while the spinner Value is assigned and is
            ' reset right after. The same bracket is repeated at the end of the procedure.
            bChangementDeFicheDemande = True
            frmDeces.lstDNumeroFiche.Value = nofiche
            bChangementDeFicheDemande = False
            ' Navigation stays disabled while a new record is being typed. The label briefly shows
            ' the bare count and is rewritten as "/ " & NbFiche further down.
            frmDeces.lstDNumeroFiche.Enabled = False
            frmDeces.lblDNbFiche.Text = NbFiche
            frmDeces.lblDNbFiche.Enabled = False
        End If
        If TypeFicheEnCours = TypeActe.FicheDeces Then
            ' ModifierMinMaxFiche is skipped while bFlagRecherche is set, so the spinner's range
            ' is left as it is during a search.
            If bFlagRecherche = False Then
                ModifierMinMaxFiche()
            End If
            frmDeces.lstDNumeroFiche.Enabled = True
            frmDeces.lblDNbFiche.Enabled = True
            frmDeces.btnDInsererFiche.Enabled = True
            frmDeces.btnDNouvelleFiche.Enabled = True
            frmDeces.btnDSupprimerFiche.Enabled = True
            frmDeces.btnDValiderFiche.Enabled = True
        End If

        ' EFFACEMENT DES ZONES DE SAISIE
        Call EffacerTextBox(TypeActe.FicheDeces)
        ' Fiche must hold at least 49 elements, because index 48 is read; a shorter record raises
        ' an index error. Columns with no Case here (12–19, 36, 45–47, 49) are not shown on this
        ' form.
        For k = 0 To 49
            Select Case k
                Case 0
                    ' Act type codes map to list positions: S→0, D→1, MPF→2, T→3, W→4. An empty or
                    ' unknown code falls back to position 0.
                    Select Case Fiche(k)
                        Case "S"
                            frmDeces.txtDTypeActe.SelectedIndex = 0
                        Case "D"
                            frmDeces.txtDTypeActe.SelectedIndex = 1
                        Case "MPF"
                            frmDeces.txtDTypeActe.SelectedIndex = 2
                        Case "T"
                            frmDeces.txtDTypeActe.SelectedIndex = 3
                        Case "W"
                            frmDeces.txtDTypeActe.SelectedIndex = 4
                        Case Else
                            frmDeces.txtDTypeActe.SelectedIndex = 0
                    End Select
                Case 1
                    frmDeces.txtDJour.Text = Fiche(k)
                Case 2
                    frmDeces.txtDMois.Text = Fiche(k)
                Case 3
                    frmDeces.txtDAnnee.Text = Fiche(k)
                Case 4
                    frmDeces.txtDPrenomLui.Text = Fiche(k)
                Case 5
                    frmDeces.txtDNomLui.Text = Fiche(k)
                Case 6
                    frmDeces.txtDPrenomPereLui.Text = Fiche(k)
                Case 7
                    frmDeces.txtDNomPereLui.Text = Fiche(k)
                Case 8
                    frmDeces.txtDPrenomMereLui.Text = Fiche(k)
                Case 9
                    frmDeces.txtDNomMereLui.Text = Fiche(k)
                Case 10
                    frmDeces.txtDPrenomConjointLui.Text = Fiche(k)
                Case 11
                    frmDeces.txtDNomConjointLui.Text = Fiche(k)
                Case 20
                    frmDeces.txtDRefActe.Text = Fiche(k)
                Case 21
                    frmDeces.txtDRefPhoto.Text = Fiche(k)
                Case 22
                    frmDeces.txtDLieu.Text = Fiche(k)
                Case 23
                    frmDeces.txtDPrenomT1.Text = Fiche(k)
                Case 24
                    frmDeces.txtDNomT1.Text = Fiche(k)
                Case 25
                    frmDeces.txtDPrenomT2.Text = Fiche(k)
                Case 26
                    frmDeces.txtDNomT2.Text = Fiche(k)
                Case 27
                    frmDeces.txtDPrenomT3.Text = Fiche(k)
                Case 28
                    frmDeces.txtDNomT3.Text = Fiche(k)
                Case 29
                    frmDeces.txtDPrenomT4.Text = Fiche(k)
                Case 30
                    frmDeces.txtDNomT4.Text = Fiche(k)
                Case 31
                    frmDeces.txtDNoteLui.Text = Fiche(k)
                Case 32
                    frmDeces.txtDNoteConjointLui.Text = Fiche(k)
                Case 33
                    frmDeces.txtDNotePereLui.Text = Fiche(k)
                Case 34
                    frmDeces.txtDNoteMereLui.Text = Fiche(k)
                Case 35
                    frmDeces.txtDSexe.Text = Fiche(k)
                Case 37
                    frmDeces.txtDNoteT1.Text = Fiche(k)
                Case 38
                    frmDeces.txtDNoteT2.Text = Fiche(k)
                Case 39
                    frmDeces.txtDNoteT3.Text = Fiche(k)
                Case 40
                    frmDeces.txtDNoteT4.Text = Fiche(k)
                Case 41
                    frmDeces.txtDNoteGene.Text = Fiche(k)
                    ' Line breaks in the general note are stored as "$" or "§". The second
                    ' replacement works on the text already produced by the first, so both markers
                    ' are converted: "a$b§c" becomes three lines.
                    If Fiche(k).IndexOf("$") >= 0 Then frmDeces.txtDNoteGene.Text = Fiche(k).Replace("$", vbNewLine)
                    If Fiche(k).IndexOf("§") >= 0 Then frmDeces.txtDNoteGene.Text = frmDeces.txtDNoteGene.Text.Replace("§", vbNewLine)
                Case 42
                    frmDeces.txtDDateReelle.Text = Fiche(k)
                Case 43
                    frmDeces.txtDCheminPhoto.Text = Fiche(k)
                Case 44
                    frmDeces.txtDEvaluationDate.Text = Fiche(k)
                Case 48
                    ' Only the exact string "True" ticks the box. Any other value, including an
                    ' empty column, leaves it unticked.
                    Select Case Fiche(k)
                        Case "True"
                            frmDeces.chkSouvenir.Checked = True
                        Case Else
                            frmDeces.chkSouvenir.Checked = False
                    End Select

            End Select
        Next

        'Numéro Auto
        If ([TypeFicheEnCours] = TypeActe.UneFicheDecesTelle) Then
            ' For a new record after the first, the year (column 3) is taken from the previous
            ' record. The red colour marks it as a carried-over value rather than one typed by the
            ' user.
            If nofiche > 1 Then
                frmDeces.txtDAnnee.Text = FichePrecedente(3)
                frmDeces.txtDAnnee.ForeColor = Color.Red
                ' TypeAct stays "" when nofiche is 1, so the iniSaisieNMD selection below then
                ' falls to Case Else and picks position 0.
                TypeAct = FichePrecedente(0)
                If iniNumerotationAuto Then
                    ' Mise à jour N° Acte
                    If IsNumeric(FichePrecedente(20)) Then
                        iNumAct = FichePrecedente(20)
                        iNumAct = iNumAct + 1
                        FichePrecedente(20) = iNumAct.ToString
                    End If
                    frmDeces.txtDRefActe.Text = FichePrecedente(20)
                    frmDeces.txtDRefActe.ForeColor = Color.Red
                    ' Mise à jour N° Photo
                    frmDeces.txtDRefPhoto.Text = FichePrecedente(21)
                    frmDeces.txtDRefPhoto.ForeColor = Color.Red
                    'Mise à jour Chemin Photo
                    frmDeces.txtDCheminPhoto.Text = FichePrecedente(43)
                    frmDeces.txtDCheminPhoto.ForeColor = Color.Red
                End If
            End If

            ' With iniSaisieNMD on, the act type of the previous record overrides the one just
            ' loaded from Fiche(0), using the same code-to-position mapping.
            If iniSaisieNMD Then
                Select Case TypeAct
                    Case "S"
                        frmDeces.txtDTypeActe.SelectedIndex = 0
                    Case "D"
                        frmDeces.txtDTypeActe.SelectedIndex = 1
                    Case "MPF"
                        frmDeces.txtDTypeActe.SelectedIndex = 2
                    Case "T"
                        frmDeces.txtDTypeActe.SelectedIndex = 3
                    Case "W"
                        frmDeces.txtDTypeActe.SelectedIndex = 4
                    Case Else
                        frmDeces.txtDTypeActe.SelectedIndex = 0
                End Select
            End If

            ' The menus are updated for the death form, and bFicheValidee is cleared because the
            ' freshly added record has not been validated yet.
            Call Visibilite_Menus_Fichier_Outils(TypeActe.FicheDeces)
            bFicheValidee = False
        End If

        bChangementDeFicheDemande = True
        ' The spinner is resynchronised in both modes. In browse mode this is the only place the
        ' requested nofiche is pushed to it.
        frmDeces.lstDNumeroFiche.Value = nofiche
        bChangementDeFicheDemande = False
        frmDeces.lblDNbFiche.Text = "/ " & NbFiche
        ' Header column 1 and column 2 are joined with " - " for the commune label, and column 5
        ' gives the working-file name.
        frmDeces.lblDCommune.Text = FicheEntete(1) & " - " & FicheEntete(2)
        frmDeces.lblDNomFichier.Text = "Fichier de travail : " & FicheEntete(5)

        ' The cursor is placed on the day field, which is the first field filled from the record.
        frmDeces.txtDJour.Focus()

    End Sub 'AfficheFicheDeces

    '***********************************************************
    ' Procédure   : AfficheFicheNotaire3
    ' Date/Heure  : 30/05/2013
    ' Objet       : Remplit les champs de saisie type notaire3.
    '***********************************************************
    Public Sub AfficheFicheNotaire3(ByVal nofiche As Integer)
        Dim k As Integer
        Dim iNumAct As Integer

        frmNotaire3.SetDesktopLocation(PositionFenetreX, PositionFenetreY)

        ' New-record handling mirrors the death form. Here, though, only this form's spinner is
        ' set, and the other forms' maximums are not raised.
        If [TypeFicheEnCours] = TypeActe.UneFicheNotaireTelle Then
            Call AjouterNouvelleFiche()
            nofiche = NoFicheEnCours
            Fiche = ToutesLesFiches(nofiche).Split(ControlChars.Tab)
            bChangementDeFicheDemande = True
            frmNotaire3.lstN3NumeroFiche.Value = nofiche
            bChangementDeFicheDemande = False
            frmNotaire3.lstN3NumeroFiche.Enabled = False
            frmNotaire3.lblN3NbFiche.Text = NbFiche
            frmNotaire3.lblN3NbFiche.Enabled = False
        End If
        ' In browse mode navigation and all four record buttons are re-enabled. The range is
        ' adjusted only when no search flag is set.
        If TypeFicheEnCours = TypeActe.FicheNotaire3 Then
            If bFlagRecherche = False Then
                ModifierMinMaxFiche()
            End If
            frmNotaire3.lstN3NumeroFiche.Enabled = True
            frmNotaire3.lblN3NbFiche.Enabled = True
            frmNotaire3.btnN3InsererFiche.Enabled = True
            frmNotaire3.btnN3NouvelleFiche.Enabled = True
            frmNotaire3.btnN3SupprimerFiche.Enabled = True
            frmNotaire3.btnN3ValiderFiche.Enabled = True
        End If

        ' EFFACEMENT DES ZONES DE SAISIE
        Call EffacerTextBox(4)
        ' The same 0–49 loop is used, so Fiche again needs at least 49 elements.
        For k = 0 To 49
            Select Case k
                ' Column 0 has an empty Case: this form has no act-type selector, so the code is
                ' read by nothing here.
                Case 0
                Case 1
                    frmNotaire3.txtN3Jour.Text = Fiche(k)
                Case 2
                    frmNotaire3.txtN3Mois.Text = Fiche(k)
                Case 3
                    frmNotaire3.txtN3Annee.Text = Fiche(k)
                Case 4
                    frmNotaire3.txtN3PrenomNotaire.Text = Fiche(k)
                Case 5
                    frmNotaire3.txtN3NomNotaire.Text = Fiche(k)
                Case 6
                    frmNotaire3.txtN3PrenomPersonne1.Text = Fiche(k)
                Case 7
                    frmNotaire3.txtN3NomPersonne1.Text = Fiche(k)
                Case 8
                    frmNotaire3.txtN3PrenomPersonne2.Text = Fiche(k)
                Case 9
                    frmNotaire3.txtN3NomPersonne2.Text = Fiche(k)
                Case 10
                    frmNotaire3.txtN3PrenomPersonne3.Text = Fiche(k)
                Case 11
                    frmNotaire3.txtN3NomPersonne3.Text = Fiche(k)
                Case 12
                    frmNotaire3.txtN3PrenomPersonne4.Text = Fiche(k)
                Case 13
                    frmNotaire3.txtN3NomPersonne4.Text = Fiche(k)
                Case 20
                    frmNotaire3.txtN3RefActe.Text = Fiche(k)
                Case 21
                    frmNotaire3.txtN3RefPhoto.Text = Fiche(k)
                Case 31
                    frmNotaire3.txtN3NoteNotaire.Text = Fiche(k)
                Case 32
                    frmNotaire3.txtN3NotePersonne1.Text = Fiche(k)
                Case 33
                    frmNotaire3.txtN3NotePersonne2.Text = Fiche(k)
                Case 34
                    frmNotaire3.txtN3NotePersonne3.Text = Fiche(k)
                Case 35
                    frmNotaire3.txtN3NotePersonne4.Text = Fiche(k)
                ' The general note uses the same "$" and "§" line-break markers as the death form.
                Case 41
                    frmNotaire3.txtN3NoteGene.Text = Fiche(k)
                    If Fiche(k).IndexOf("$") >= 0 Then frmNotaire3.txtN3NoteGene.Text = Fiche(k).Replace("$", vbNewLine)
                    If Fiche(k).IndexOf("§") >= 0 Then frmNotaire3.txtN3NoteGene.Text = frmNotaire3.txtN3NoteGene.Text.Replace("§", vbNewLine)
                Case 42
                    ' On this form column 42 holds the minute's nature. The death form reads the
                    ' same column as the real date, so a column's meaning depends on the record
                    ' type.
                    frmNotaire3.txtN3NatureMinute.Text = Fiche(k)
                Case 43
                    frmNotaire3.txtN3CheminPhoto.Text = Fiche(k)
                Case 48
                    Select Case Fiche(k)
                        Case "True"
                            frmNotaire3.chkSouvenir.Checked = True
                        Case Else
                            frmNotaire3.chkSouvenir.Checked = False
                    End Select
            End Select
        Next

        'Numéro Auto
        If ([TypeFicheEnCours] = TypeActe.UneFicheNotaireTelle) Then
            ' Carry-over works as on the death form: year, incremented act number, photo reference
            ' and path, all in red. There is no act-type step.
            If nofiche > 1 Then
                frmNotaire3.txtN3Annee.Text = FichePrecedente(3)
                frmNotaire3.txtN3Annee.ForeColor = Color.Red
                If iniNumerotationAuto Then
                    ' Mise à jour N° Acte
                    If IsNumeric(FichePrecedente(20)) Then
                        iNumAct = FichePrecedente(20)
                        iNumAct = iNumAct + 1
                        FichePrecedente(20) = iNumAct.ToString
                    End If
                    frmNotaire3.txtN3RefActe.Text = FichePrecedente(20)
                    frmNotaire3.txtN3RefActe.ForeColor = Color.Red
                    ' Mise à jour N° Photo
                    frmNotaire3.txtN3RefPhoto.Text = FichePrecedente(21)
                    frmNotaire3.txtN3RefPhoto.ForeColor = Color.Red
                    'Mise à jour Chemin Photo
                    frmNotaire3.txtN3CheminPhoto.Text = FichePrecedente(43)
                    frmNotaire3.txtN3CheminPhoto.ForeColor = Color.Red
                End If
            End If
            ' The menus are set for this record type, and the new record is marked as not yet
            ' validated.
            Call Visibilite_Menus_Fichier_Outils(TypeActe.FicheNotaire3)
            bFicheValidee = False
        End If

        bChangementDeFicheDemande = True
        ' The spinner is set with the same flag bracket as before. The count and header labels are
        ' then rebuilt from NbFiche and FicheEntete.
        frmNotaire3.lstN3NumeroFiche.Value = nofiche
        bChangementDeFicheDemande = False
        frmNotaire3.lblN3NbFiche.Text = "/ " & NbFiche
        frmNotaire3.lblN3Commune.Text = FicheEntete(1) & " - " & FicheEntete(2)
        frmNotaire3.lblN3NomFichier.Text = "Fichier de travail : " & FicheEntete(5)

        frmNotaire3.txtN3Jour.Focus()

    End Sub 'AfficheFicheNotaire3

End Module
