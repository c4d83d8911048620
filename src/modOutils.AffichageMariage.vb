' Fills the marriage form from one tab-separated record, either an existing one (record type 2 or
' 6) or a blank one it appends first (type -2 or -6). The record is split into the shared Fiche
' array and each index from 0 to 48 is copied to its own control, with index 0 choosing the act
' type and ConfigMariageConge setting the form up for it. For a new record after the first, some
' fields are prefilled from FichePrecedente and shown in red, and the reference number can be
' incremented. The form title and the visibility of the act-type and minute controls are then set
' from TypeFicheEnCours, which overrides what index 0 chose. The record counter, header labels and
' the sibling-record button are refreshed last, and the focus moves to the day field.
Partial Module modOutils

#Region "Affichage des fiches"
    ''' <summary>
    ''' The nofiche argument is used only for display and checks; when a new record is created it is
    ''' replaced by NoFicheEnCours.
    ''' </summary>
    Public Sub AfficheFicheMariage(ByVal nofiche As Integer)
        Dim i As Integer

        Dim refacte As Integer

        Dim configdefaut As String
        configdefaut = ""

        frmMariage.SetDesktopLocation(PositionFenetreX, PositionFenetreY)

        'Si creation nouvelle fiche alors ajout automatique d'une fiche vierge
        If TypeFicheEnCours = -2 Or TypeFicheEnCours = -6 Then
            AjouterNouvelleFiche()
            nofiche = NoFicheEnCours
            ' Fiche must hold at least 49 fields, because the loop below reads indexes up to 48
            ' and a shorter record raises an index error.
            Fiche = ToutesLesFiches(nofiche).Split(CType("" & Chr(9) & "", Char))
            ' The flag is True only while the spinner value is assigned by code, and is reset
            ' straight after.
            bChangementDeFicheDemande = True

            frmMariage.lstMNumeroFiche.Value = nofiche
            bChangementDeFicheDemande = False
            frmMariage.lstMNumeroFiche.Enabled = False
            ' This count is temporary: the label is rewritten with a "/ " prefix near the end of
            ' the method.
            frmMariage.lblMNbFiche.Text = NbFiche
            frmMariage.lblMNbFiche.Enabled = False
        End If

        If TypeFicheEnCours = 2 Or TypeFicheEnCours = 6 Then
            'Si affichage nouvelle fiche vierge

            If Not bFlagRecherche Then
                ' During a search the spinner bounds are left as they are.
                ModifierMinMaxFiche()
            End If

            frmMariage.lstMNumeroFiche.Enabled = True
            frmMariage.lblMNbFiche.Enabled = True
            frmMariage.btnMFrereSoeur.Enabled = True
            frmMariage.btnMInsererFiche.Enabled = True
            frmMariage.btnMNouvelleFiche.Enabled = True
            frmMariage.btnMSupprimerFiche.Enabled = True
            frmMariage.btnMValiderFiche.Enabled = True

        End If

        ' All boxes are cleared before refilling, so fields with no case below (45 and 49) end up
        ' empty rather than keeping values from the previous record.
        EffacerTextBox(2)

        For i = 0 To 49
            Select Case i
                Case 0
                    ' Determine le type d'acte
                    frmMariage.txtMTypeActe.Visible = True ' 26 mar 06 le remet a visible ... masqué pr musulman
                    frmMariage.Text = "Mariage"
                    frmMariage.txtMNatureMinute.Visible = False
                    frmMariage.Label9.Visible = False
                    frmMariage.Label2M.Visible = True
                    ' Field 0 holds a one-letter act code; M, C, V, H, F, P and Y map to list
                    ' positions 0 to 6, and refacte carries the same position to
                    ' ConfigMariageConge.
                    configdefaut = Fiche(i)
                    Select Case configdefaut
                        ' Contract code: the act list is hidden and its selection left unchanged,
                        ' and refacte stays 0, so the contract gets the same default setup as a
                        ' plain marriage.
                        Case "O"
                            frmMariage.txtMTypeActe.Visible = False
                            frmMariage.Text = "Contrat de Mariage"
                            frmMariage.txtMNatureMinute.Visible = True
                            frmMariage.Label9.Visible = True
                            frmMariage.Label2M.Visible = True
                            frmMariage.Label4M.Text = "Nom du Notaire"
                            refacte = 0

                        Case "M"
                            frmMariage.txtMTypeActe.SelectedIndex = 0
                            refacte = 0
                        Case "C"
                            frmMariage.txtMTypeActe.SelectedIndex = 1
                            refacte = 1
                        Case "V"
                            frmMariage.txtMTypeActe.SelectedIndex = 2
                            refacte = 2
                        Case "H"
                            frmMariage.txtMTypeActe.SelectedIndex = 3
                            refacte = 3
                        Case "F"
                            frmMariage.txtMTypeActe.SelectedIndex = 4
                            refacte = 4
                        Case "P"
                            frmMariage.txtMTypeActe.SelectedIndex = 5
                            refacte = 5
                        Case "Y"
                            frmMariage.txtMTypeActe.SelectedIndex = 6
                            refacte = 6
                        ' An unknown or empty code falls back to the first act type, exactly like
                        ' "M".
                        Case Else
                            frmMariage.txtMTypeActe.SelectedIndex = 0
                            refacte = 0
                    End Select
                    'Configuration par défaut
                    ConfigMariageConge(refacte)
                Case 1
                    frmMariage.txtMJour.Text = Fiche(i)
                Case 2
                    frmMariage.txtMMois.Text = Fiche(i)
                Case 3
                    frmMariage.txtMAnnee.Text = Fiche(i)
                Case 4
                    frmMariage.txtMPrenomLui.Text = Fiche(i)
                Case 5
                    frmMariage.txtMNomLui.Text = Fiche(i)
                Case 6
                    frmMariage.txtMPrenomPereLui.Text = Fiche(i)
                Case 7
                    frmMariage.txtMNomPereLui.Text = Fiche(i)
                Case 8
                    frmMariage.txtMPrenomMereLui.Text = Fiche(i)
                Case 9
                    frmMariage.txtMNomMereLui.Text = Fiche(i)
                Case 10
                    frmMariage.txtMPrenomConjointLui.Text = Fiche(i)
                Case 11
                    frmMariage.txtMNomConjointLui.Text = Fiche(i)
                Case 12
                    frmMariage.txtMPrenomElle.Text = Fiche(i)
                Case 13
                    frmMariage.txtMNomElle.Text = Fiche(i)
                Case 14
                    frmMariage.txtMPrenomPereElle.Text = Fiche(i)
                Case 15
                    frmMariage.txtMNomPereElle.Text = Fiche(i)
                Case 16
                    frmMariage.txtMPrenomMereElle.Text = Fiche(i)
                Case 17
                    frmMariage.txtMNomMereElle.Text = Fiche(i)
                Case 18
                    frmMariage.txtMPrenomConjointElle.Text = Fiche(i)
                Case 19
                    frmMariage.txtMNomConjointElle.Text = Fiche(i)
                Case 20
                    frmMariage.txtMRefActe.Text = Fiche(i)
                Case 21
                    frmMariage.txtMRefPhoto.Text = Fiche(i)
                Case 22
                    frmMariage.txtMLieuMariage.Text = Fiche(i)
                Case 23
                    frmMariage.txtMPrenomT1.Text = Fiche(i)
                Case 24
                    frmMariage.txtMNomT1.Text = Fiche(i)
                Case 25
                    frmMariage.txtMPrenomT2.Text = Fiche(i)
                Case 26
                    frmMariage.txtMNomT2.Text = Fiche(i)
                Case 27
                    frmMariage.txtMPrenomT3.Text = Fiche(i)
                Case 28
                    frmMariage.txtMNomT3.Text = Fiche(i)
                Case 29
                    frmMariage.txtMPrenomT4.Text = Fiche(i)
                Case 30
                    frmMariage.txtMNomT4.Text = Fiche(i)
                Case 31
                    frmMariage.txtMNoteLui.Text = Fiche(i)
                Case 32
                    frmMariage.txtMNoteElle.Text = Fiche(i)
                Case 33
                    frmMariage.txtMNotePereLui.Text = Fiche(i)
                Case 34
                    frmMariage.txtMNoteMereLui.Text = Fiche(i)
                Case 35
                    frmMariage.txtMNotePereElle.Text = Fiche(i)
                Case 36
                    frmMariage.txtMNoteMereElle.Text = Fiche(i)
                Case 37
                    frmMariage.txtMNoteT1.Text = Fiche(i)
                Case 38
                    frmMariage.txtMNoteT2.Text = Fiche(i)
                Case 39
                    frmMariage.txtMNoteT3.Text = Fiche(i)
                Case 40
                    frmMariage.txtMNoteT4.Text = Fiche(i)
                Case 41
                    frmMariage.txtMNoteGene.Text = Fiche(i)
                    ' Both "$" and "§" are stored line-break markers; the second replacement works
                    ' on the already converted text, so "a$b§c" becomes three lines.
                    If Fiche(i).IndexOf("$") >= 0 Then
                        frmMariage.txtMNoteGene.Text = Fiche(i).Replace("$", ChrW(13) & ChrW(10))
                    End If
                    If Fiche(i).IndexOf("§") >= 0 Then
                        frmMariage.txtMNoteGene.Text = frmMariage.txtMNoteGene.Text.Replace("§", ChrW(13) & ChrW(10))
                    End If

                ' Field 42 is not read from the record; the minute box shows fixed text for
                ' contracts and is hidden otherwise.
                Case 42
                    If TypeFicheEnCours = -6 Or TypeFicheEnCours = 6 Then
                        frmMariage.txtMNatureMinute.Visible = True
                        frmMariage.txtMNatureMinute.Text = "contrat de mariage"
                    Else
                        frmMariage.txtMNatureMinute.Visible = False
                    End If
                Case 43
                    frmMariage.txtMCheminPhoto.Text = Fiche(i)
                Case 44
                    frmMariage.txtMEvaluationDate.Text = Fiche(i)

                    ' For contracts, field 44 holds the notary's name rather than a date
                    ' evaluation, so only the label changes and the value is shown as stored.
                    If TypeFicheEnCours = -6 Or TypeFicheEnCours = 6 Then
                        frmMariage.Label4M.Text = "Nom du notaire"
                    Else
                        frmMariage.Label4M.Text = "Évaluation de la date (calculée, située entre ...)"
                    End If
                Case 46
                    frmMariage.txtMNoteConjointLui.Text = Fiche(i)
                Case 47
                    frmMariage.txtMNoteConjointElle.Text = Fiche(i)
                Case 48
                    ' Only the exact text "True" ticks the box; "true", "1" or an empty field
                    ' leave it unticked.
                    Select Case Fiche(i)
                        Case "True"
                            frmMariage.chkSouvenir.Checked = True
                        Case Else
                            frmMariage.chkSouvenir.Checked = False
                    End Select

            End Select
        Next

        'Préremplir l'année
        If TypeFicheEnCours = -2 Or TypeFicheEnCours = -6 Then

            ' The first record has no predecessor to copy from, so nothing is prefilled and
            ' configdefaut keeps the new record's own field 0.
            If nofiche > 1 Then
                frmMariage.txtMAnnee.Text = FichePrecedente(3)
                frmMariage.txtMAnnee.ForeColor = Color.Red

                ' From here, the act type reapplied below comes from the previous record, not the
                ' blank one.
                configdefaut = FichePrecedente(0)

                If iniNumerotationAuto Then
                    ' A numeric reference is incremented and written back into FichePrecedente
                    ' itself, e.g. "57" becomes "58", so the next new record would continue from
                    ' 58; a non-numeric reference is copied unchanged.
                    If IsNumeric(FichePrecedente(20)) Then
                        Dim inum As Integer
                        inum = CInt(FichePrecedente(20))

                        inum = inum + 1
                        FichePrecedente(20) = inum.ToString
                    End If
                    frmMariage.txtMRefActe.Text = FichePrecedente(20)
                    ' Red marks values copied from the previous record rather than typed by the
                    ' user.
                    frmMariage.txtMRefActe.ForeColor = Color.Red

                    frmMariage.txtMRefPhoto.Text = FichePrecedente(21)
                    frmMariage.txtMRefPhoto.ForeColor = Color.Red

                    frmMariage.txtMCheminPhoto.Text = FichePrecedente(43)
                    frmMariage.txtMCheminPhoto.ForeColor = Color.Red
                    ' The evaluation field, which holds the notary for contracts, is carried over
                    ' only when a new contract is created.
                    If TypeFicheEnCours = -6 Then
                        frmMariage.txtMEvaluationDate.Text = FichePrecedente(44)
                        frmMariage.txtMEvaluationDate.ForeColor = Color.Red
                    End If

                End If


            End If

            ' Repeats the act-type selection from field 0, now using configdefaut; unlike the
            ' first pass, the "O" branch leaves Label4M unchanged.
            If iniSaisieNMD Then
                ' Determine le type d'acte
                frmMariage.txtMTypeActe.Visible = True
                frmMariage.Text = "Mariage"
                frmMariage.txtMNatureMinute.Visible = False
                frmMariage.Label9.Visible = False
                frmMariage.Label2M.Visible = True
                Select Case configdefaut
                    Case "O"
                        frmMariage.txtMTypeActe.Visible = False
                        frmMariage.Text = "Contrat de Mariage"
                        frmMariage.txtMNatureMinute.Visible = True
                        frmMariage.Label9.Visible = True
                        frmMariage.Label2M.Visible = True
                        refacte = 0
                    Case "M"
                        frmMariage.txtMTypeActe.SelectedIndex = 0
                        refacte = 0
                    Case "C"
                        frmMariage.txtMTypeActe.SelectedIndex = 1
                        refacte = 1
                    Case "V"
                        frmMariage.txtMTypeActe.SelectedIndex = 2
                        refacte = 2
                    Case "H"
                        frmMariage.txtMTypeActe.SelectedIndex = 3
                        refacte = 3
                    Case "F"
                        frmMariage.txtMTypeActe.SelectedIndex = 4
                        refacte = 4
                    Case "P"
                        frmMariage.txtMTypeActe.SelectedIndex = 5
                        refacte = 5
                    Case "Y"
                        frmMariage.txtMTypeActe.SelectedIndex = 6
                        refacte = 6
                    Case Else
                        frmMariage.txtMTypeActe.SelectedIndex = 0
                        refacte = 0
                End Select
                ' Black, unlike the red prefilled fields, even though the type may have come from
                ' the previous record.
                frmMariage.txtMTypeActe.ForeColor = Color.Black
                'Configuration par défaut
                ConfigMariageConge(refacte)
            End If
            Visibilite_Menus_Fichier_Outils(3)
            ' Marks the new record as not yet validated.
            bFicheValidee = False
        End If

        ' Runs after the field loop and the prefill, so the record type decides the title and
        ' visibility, even over an "O" code in field 0; for contracts Label2M ends up hidden
        ' although the branches above showed it. Any other TypeFicheEnCours leaves the earlier
        ' settings in place.
        Select Case TypeFicheEnCours
            Case 2, -2
                frmMariage.txtMTypeActe.Visible = True
                frmMariage.Text = "Mariage"
                frmMariage.txtMNatureMinute.Visible = False
                frmMariage.Label9.Visible = False
                frmMariage.Label2M.Visible = True

            Case 6, -6
                frmMariage.txtMTypeActe.Visible = False
                frmMariage.Text = "Contrat de Mariage"
                frmMariage.txtMNatureMinute.Visible = True
                frmMariage.Label9.Visible = True
                frmMariage.Label2M.Visible = False

        End Select


        'Gere le fait de pouvoir rajouter une fiche si c'est la derniere de la liste et dans la cas contraire de bloquer cette fonction

        If nofiche <> NbFiche Then
            ' Adding a sibling record is allowed only from the last record, when nofiche equals
            ' NbFiche.
            frmMariage.btnMFrereSoeur.Enabled = False
        Else
            frmMariage.btnMFrereSoeur.Enabled = True
        End If


        'Affiche le numero de fiche actuel
        bChangementDeFicheDemande = True
        ' Same guard as above around the programmatic spinner change.
        frmMariage.lstMNumeroFiche.Value = nofiche
        bChangementDeFicheDemande = False
        frmMariage.lblMNbFiche.Text = "/ " & NbFiche

        'Affiche le nom de la commune et le nom du fichier
        frmMariage.lblMCommune.Text = FicheEntete(1) & " - " & FicheEntete(2)
        frmMariage.lblMNomFichier.Text = "Fichier de travail : " & FicheEntete(5)

        'Focus sur l'ebut du mariage
        frmMariage.txtMJour.Focus()


    End Sub

#End Region

End Module
