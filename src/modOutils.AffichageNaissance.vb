' Fills the birth-record form frmNaissance from the current record, held in Fiche as an array of
' fields split from one tab-separated line. For a new record (TypeFicheEnCours = -1) it first adds
' the record, reloads Fiche at the new number and locks navigation. For a modified record
' (TypeFicheEnCours = 1) it unlocks navigation. It then copies fields into the controls, pre-fills
' a new record from FichePrecedente, and ends by refreshing the record counter and header labels.
' Everything it uses is module-level state shared with the rest of modOutils.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module modOutils
    ' Procédures -et fonctions- générales

    ' AfficheFicheNaissance
    ' ---------------------
    Public Sub AfficheFicheNaissance(ByVal nofiche As Integer)

        ' Stays empty unless a new record follows an earlier one, in which case the Case Else
        ' below selects index 0.
        Dim DernierTypeActe As String = ""
        Dim i As Integer
        Dim CodeTypeActe As String
        Dim NumeroPhoto As Integer

        ' Affichage 
        frmNaissance.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        ' A new record replaces the nofiche argument with NoFicheEnCours as set by
        ' AjouterNouvelleFiche, so Fiche is read from ToutesLesFiches at that new position.
        If TypeFicheEnCours = -1 Then
            AjouterNouvelleFiche()
            nofiche = NoFicheEnCours
            Fiche = ToutesLesFiches(nofiche).Split(ControlChars.Tab)
            ' The flag is raised only while Value is assigned, so code reading it can tell this
            ' change from one made by the user; the same pattern repeats at the end.
            bChangementDeFicheDemande = True
            frmNaissance.lstNNumeroFiche.Value = nofiche
            bChangementDeFicheDemande = False
            ' Navigation stays disabled during entry of a new record; only the TypeFicheEnCours =
            ' 1 branch turns it back on.
            frmNaissance.lstNNumeroFiche.Enabled = False
            frmNaissance.lblNNbFiche.Text = NbFiche
            frmNaissance.lblNNbFiche.Enabled = False
        End If

        ' Si fiche modifiée on peut se déplacer
        If TypeFicheEnCours = 1 Then
            ' Record bounds are recomputed only when no search is active.
            If Not bFlagRecherche Then
                ModifierMinMaxFiche()
            End If
            frmNaissance.lstNNumeroFiche.Enabled = True
            frmNaissance.lblNNbFiche.Enabled = True
            frmNaissance.btnNFrereSoeur.Enabled = True
            frmNaissance.btnNInsererFiche.Enabled = True
            frmNaissance.btnNNouvelleFiche.Enabled = True
            frmNaissance.btnNSupprimerFiche.Enabled = True
            frmNaissance.btnNValiderFiche.Enabled = True
        End If

        ' Controls are cleared first, so a control with no matching index below keeps its cleared
        ' value.
        EffacerTextBox(1)
        ' Only the indexes listed in the Select are read, the highest being 48, so Fiche needs at
        ' least 49 elements or the read fails.
        For i = 0 To 49
            Select Case i

                Case 0 ' type acte
                    CodeTypeActe = Fiche(i)
                    ' An unknown or empty code falls back to index 0, the same as "B".
                    Select Case CodeTypeActe
                        Case "B"
                            frmNaissance.txtNTypeActe.SelectedIndex = 0
                        Case "N"
                            frmNaissance.txtNTypeActe.SelectedIndex = 1
                        Case "R"
                            frmNaissance.txtNTypeActe.SelectedIndex = 2
                        Case "Z"
                            frmNaissance.txtNTypeActe.SelectedIndex = 3
                        Case Else
                            frmNaissance.txtNTypeActe.SelectedIndex = 0
                    End Select

                Case 1 ' jour
                    frmNaissance.txtNJour.Text = Fiche(i)
                Case 2 ' mois
                    frmNaissance.txtNMois.Text = Fiche(i)
                Case 3 ' année
                    frmNaissance.txtNAnnee.Text = Fiche(i)
                Case 4 ' prénom lui
                    frmNaissance.txtNPrenomLui.Text = Fiche(i)
                Case 5 ' nom lui
                    frmNaissance.txtNNomLui.Text = Fiche(i)
                Case 6 ' prénom père lui
                    frmNaissance.txtNPrenomPereLui.Text = Fiche(i)
                Case 7 ' nom père lui
                    frmNaissance.txtNNomPereLui.Text = Fiche(i)
                Case 8 ' prénom mère lui
                    frmNaissance.txtNPrenomMereLui.Text = Fiche(i)
                Case 9 ' nom mère lui
                    frmNaissance.txtNNomMereLui.Text = Fiche(i)
                Case 20 ' numéro acte
                    frmNaissance.txtNRefActe.Text = Fiche(i)
                Case 21 ' num photo
                    frmNaissance.txtNRefPhoto.Text = Fiche(i)
                Case 22
                    frmNaissance.txtNLieu.Text = Fiche(i)
                Case 23 ' prénom témoin 1
                    frmNaissance.txtNPrenomT1.Text = Fiche(i)
                Case 24 ' nom témoin 1
                    frmNaissance.txtNNomT1.Text = Fiche(i)
                Case 25 ' prénom témoin 2
                    frmNaissance.txtNPrenomT2.Text = Fiche(i)
                Case 26 ' nom témoin 2
                    frmNaissance.txtNNomT2.Text = Fiche(i)
                Case 27 ' prénom témoin 3
                    frmNaissance.txtNPrenomT3.Text = Fiche(i)
                Case 28 ' nom témoin 3
                    frmNaissance.txtNNomT3.Text = Fiche(i)
                Case 29 ' prénom témoin 4
                    frmNaissance.txtNPrenomT4.Text = Fiche(i)
                Case 30 ' nom témoin 4
                    frmNaissance.txtNNomT4.Text = Fiche(i)
                Case 31 ' sexe
                    frmNaissance.txtNSexe.Text = Fiche(i)
                Case 33 ' note sur le père lui
                    frmNaissance.txtNNotePereLui.Text = Fiche(i)
                Case 34 ' note sur la mère lui
                    frmNaissance.txtNNoteMereLui.Text = Fiche(i)
                Case 37 'note sur T1
                    frmNaissance.txtNNoteT1.Text = Fiche(i)
                Case 38 'note sur T2
                    frmNaissance.txtNNoteT2.Text = Fiche(i)
                Case 39 'note sur T3
                    frmNaissance.txtNNoteT3.Text = Fiche(i)
                Case 40 'note sur T4
                    frmNaissance.txtNNoteT4.Text = Fiche(i)
                Case 41 'note générale
                    frmNaissance.txtNNoteGene.Text = Fiche(i)
                    ' A record is one line, so line breaks are stored as "$" or "§". The second
                    ' replace works on the already converted text, so a note like "a$b§c" becomes
                    ' three lines.
                    If Fiche(i).IndexOf("$") >= 0 Then
                        frmNaissance.txtNNoteGene.Text = Fiche(i).Replace("$", vbCrLf)
                    End If
                    If Fiche(i).IndexOf("§") >= 0 Then
                        frmNaissance.txtNNoteGene.Text = frmNaissance.txtNNoteGene.Text.Replace("§", vbCrLf)
                    End If
                Case 42 ' date réelle
                    frmNaissance.txtNDateReelle.Text = Fiche(i)
                Case 43 ' chemin photo
                    frmNaissance.txtNCheminPhoto.Text = Fiche(i)
                Case 44 ' date premier évaluation
                    frmNaissance.txtNEvaluationDate.Text = Fiche(i)
                Case 48 ' souvenir (vrai/faux)
                    ' Only the exact text "True" checks the box; any other value, including an
                    ' empty one, unchecks it.
                    Select Case Fiche(i)
                        Case "True"
                            frmNaissance.chkSouvenir.Checked = True
                        Case Else
                            frmNaissance.chkSouvenir.Checked = False
                    End Select
            End Select
        Next i

        ' Pré-remplissage
        ' ---------------
        If TypeFicheEnCours = -1 Then
            ' cas général, type acte inconnu
            If nofiche > 1 Then
                ' The year is carried over from the previous record and shown in red to mark it as
                ' pre-filled rather than typed.
                frmNaissance.txtNAnnee.Text = FichePrecedente(3)
                frmNaissance.txtNAnnee.ForeColor = System.Drawing.Color.Red
                DernierTypeActe = FichePrecedente(0)
                If iniNumerotationAuto Then
                    ' A numeric act reference is incremented and written back into
                    ' FichePrecedente, so "57" shows as 58 and the next new record continues from
                    ' 58. A non-numeric value is copied unchanged.
                    If IsNumeric(FichePrecedente(20)) Then
                        NumeroPhoto = FichePrecedente(20)
                        NumeroPhoto = NumeroPhoto + 1
                        FichePrecedente(20) = NumeroPhoto.ToString
                    End If
                    frmNaissance.txtNRefActe.Text = FichePrecedente(20)
                    frmNaissance.txtNRefActe.ForeColor = System.Drawing.Color.Red
                    frmNaissance.txtNRefPhoto.Text = FichePrecedente(21)
                    frmNaissance.txtNRefPhoto.ForeColor = System.Drawing.Color.Red
                    frmNaissance.txtNCheminPhoto.Text = FichePrecedente(43)
                    frmNaissance.txtNCheminPhoto.ForeColor = System.Drawing.Color.Red
                End If
            End If
            ' When this option is off, the type keeps the value set from Fiche(0) in the loop.
            If iniSaisieNMD Then
                Select Case DernierTypeActe
                    Case "B"
                        frmNaissance.txtNTypeActe.SelectedIndex = 0
                    Case "N"
                        frmNaissance.txtNTypeActe.SelectedIndex = 1
                    Case "R"
                        frmNaissance.txtNTypeActe.SelectedIndex = 2
                    Case "Z"
                        frmNaissance.txtNTypeActe.SelectedIndex = 3
                    Case Else
                        frmNaissance.txtNTypeActe.SelectedIndex = 0
                End Select
            End If
            ' The menus are switched to mode 3 and the record is marked as not validated until it
            ' is saved.
            Visibilite_Menus_Fichier_Outils(3)
            bFicheValidee = False
        End If
        ' The sibling button is enabled only on the last record, for example record 12 of 12, and
        ' disabled on any earlier one.
        If nofiche <> NbFiche Then
            frmNaissance.btnNFrereSoeur.Enabled = False
        Else
            frmNaissance.btnNFrereSoeur.Enabled = True
        End If

        bChangementDeFicheDemande = True
        frmNaissance.lstNNumeroFiche.Value = nofiche
        bChangementDeFicheDemande = False
        ' Overwrites the bare count set for a new record, so the label reads "/ 12" beside the
        ' number selector.
        frmNaissance.lblNNbFiche.Text = "/ " & NbFiche
        ' Header fields 1 and 2 are joined with " - "; field 5 is shown as the working file name.
        frmNaissance.lblNCommune.Text = FicheEntete(1) & " - " & FicheEntete(2)
        frmNaissance.lblNNomFichier.Text = "Fichier de travail : " & FicheEntete(5)
        ' Focus goes to the day field, where entry of a record starts.
        frmNaissance.txtNJour.Focus()
    End Sub
End Module
