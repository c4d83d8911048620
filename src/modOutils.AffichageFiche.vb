Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Module modOutils

    Public Sub AjouterNouvelleFiche()
        ' Ajoute une fiche avec copie (réduite) de la précédente, et mise à jour en mémoire,
        ' sauf pour la première fiche.
        Dim i As Integer

        ' Adds one slot at the end; index 0 holds the header, so records run from 1 to NbFiche.
        ReDim Preserve ToutesLesFiches(NbFiche + 1)
        For i = 0 To 49
            FichePrecedente(i) = Fiche(i)
            Fiche(i) = ""
        Next i
        Dim f As Integer = NoFicheEnCours
        If f < 0 Then
            ' A negative current number means insert before that record, so the record it was
            ' copied from is at index -f-1: for example -3 reads index 2 (0 is the header).
            f = -f - 1 ' en effet 0:entête -1:fiche 1 etc...
        End If
        FichePrecedente = ToutesLesFiches(f).Split(Chr(9))
        ' The new record is the 50 emptied fields joined by tabs, i.e. a line of 49 tabs.
        UneFiche = String.Join(vbTab, Fiche)

        ' On file creation the first record always goes to index 1 and every record spinner is
        ' limited to 1..1.
        If BoolCreationFichier Then ' dans le cas d'une création, c'est encore plus simple
            BoolCreationFichier = False
            ToutesLesFiches(NbFiche + 1) = UneFiche
            NbFiche += 1
            NoFicheEnCours = NbFiche
            bChangementDeFicheDemande = True
            frmNaissance.lstNNumeroFiche.Minimum = 1
            frmMariage.lstMNumeroFiche.Minimum = 1
            frmDeces.lstDNumeroFiche.Minimum = 1
            frmNotaire3.lstN3NumeroFiche.Minimum = 1
            frmNotaire1.lstN1NumeroFiche.Minimum = 1
            frmNotaire2.lstN2NumeroFiche.Minimum = 1
            frmRecensement.lstReNumeroFiche.Minimum = 1
            frmNaissance.lstNNumeroFiche.Maximum = 1
            frmMariage.lstMNumeroFiche.Maximum = 1
            frmDeces.lstDNumeroFiche.Maximum = 1
            frmNotaire3.lstN3NumeroFiche.Maximum = 1
            frmNotaire1.lstN1NumeroFiche.Maximum = 1
            frmNotaire2.lstN2NumeroFiche.Maximum = 1
            frmRecensement.lstReNumeroFiche.Maximum = 1
            bChangementDeFicheDemande = False
            BoolFichierOuvert = True ' ajoute par sécurité
            Visibilite_Menus_Fichier_Outils(3)
            Return
        End If

        ' Here the blank record is stored at the end, while the current number only moves up by
        ' one.
        If NoFicheEnCours > 0 Then
            ToutesLesFiches(NbFiche + 1) = UneFiche
            NoFicheEnCours += 1
        Else
            ' The sign is dropped to get the insert position, for example -3 gives 3; records from
            ' there to the end then move up one slot.
            NoFicheEnCours = -NoFicheEnCours
            ' Copy from the top down so each record moves before the one below overwrites it; slot
            ' NbFiche+1 was made free by the ReDim.
            For f = NbFiche To NoFicheEnCours Step -1
                ToutesLesFiches(f + 1) = ToutesLesFiches(f)
            Next
            ToutesLesFiches(NoFicheEnCours) = UneFiche
        End If
        ' Both paths add exactly one record, so the count and the spinner ranges are updated only
        ' once, here.
        NbFiche += 1
        ModifierMinMaxFiche()
        Visibilite_Menus_Fichier_Outils(3)
    End Sub

    Public Sub ChoixAffichageFiche(ByVal nofiche As Integer)
        'Selon le type de fiche, appel des procédures d'affichage des données,
        'et affichage de la Form concernée
        Dim PrecType As Integer = TypeFicheEnCours
        ' nofiche must index an existing record; field 0 is the type code and matching is
        ' case-sensitive.
        Fiche = ToutesLesFiches(nofiche).Split(Chr(9))
        ' -1 means no year is set yet; the first record with a non-empty field 3 sets it, and CInt
        ' throws if that field is not numeric.
        If AnneeOld = -1 Then
            If Fiche(3) <> "" Then
                AnneeOld = CInt(Fiche(3))
            End If
        End If
        Select Case Fiche(0) 'Type de Fiche
            Case "B", "b", "N", "R", "Z" 'Fiche de Type NAISSANCE
                TypeFicheEnCours = 1
                If TypeFicheEnCours <> PrecType Then
                    VisibilitéFicheEnCours(PrecType, False)
                End If
                AfficheFicheNaissance(nofiche)
                frmNaissance.Visible = True
                frmNaissance.txtNJour.Focus()
            Case "M", "m", "C", "V", "H", "F", "P", "Y" 'Type MARIAGE
                TypeFicheEnCours = 2
                If TypeFicheEnCours <> PrecType Then
                    VisibilitéFicheEnCours(PrecType, False)
                End If
                AfficheFicheMariage(nofiche)
                frmMariage.Visible = True
                frmMariage.txtMJour.Focus()
            Case "s", "S", "D", "MPF", "T", "W" 'Type DECES / SEPULTURE
                TypeFicheEnCours = 3
                If TypeFicheEnCours <> PrecType Then
                    VisibilitéFicheEnCours(PrecType, False)
                End If
                AfficheFicheDeces(nofiche)
                frmDeces.Visible = True
                frmDeces.txtDJour.Focus()
            ' Code O uses the marriage screen but keeps its own type number 6.
            Case "O" 'Type MARIAGE
                TypeFicheEnCours = 6
                If TypeFicheEnCours <> PrecType Then
                    VisibilitéFicheEnCours(PrecType, False)
                End If
                AfficheFicheMariage(nofiche)
                frmMariage.Visible = True
                frmMariage.txtMJour.Focus()
            Case "N10", "N11", "N12", "N13", "N14" 'Type NOTAIRE1
                TypeFicheEnCours = 4
                If TypeFicheEnCours <> PrecType Then
                    VisibilitéFicheEnCours(PrecType, False)
                End If
                AfficheFicheNotaire1(nofiche)
                frmNotaire1.Visible = True
                frmNotaire1.txtN1Jour.Focus()
            Case "N20", "N21", "N22", "N23", "N24" 'Type NOTAIRE2
                TypeFicheEnCours = 5
                If TypeFicheEnCours <> PrecType Then
                    VisibilitéFicheEnCours(PrecType, False)
                End If
                AfficheFicheNotaire2(nofiche)
                frmNotaire2.Visible = True
                frmNotaire2.txtN2Jour.Focus()
            Case "N30" 'Type NOTAIRE3
                TypeFicheEnCours = 7
                If TypeFicheEnCours <> PrecType Then
                    VisibilitéFicheEnCours(PrecType, False)
                End If
                AfficheFicheNotaire3(nofiche)
                frmNotaire3.Visible = True
                frmNotaire3.txtN3Jour.Focus()
            Case "Re" 'Type RECENSEMENT
                TypeFicheEnCours = 8
                If TypeFicheEnCours <> PrecType Then
                    VisibilitéFicheEnCours(PrecType, False)
                End If
                AfficheFicheRecensement(nofiche)
                frmRecensement.Visible = True
                frmRecensement.txtReRefPhoto.Focus()

            ' An unknown code cuts the count back to the records before it and shows the previous
            ' record instead, repeating downward while codes stay unknown.
            Case Else
                Chaine = "La fiche " & nofiche.ToString & " commence par un code inconnu !" & vbNewLine
                Chaine &= "La structure du fichier semble corrompue, en conséquence" & vbNewLine
                Chaine &= "la lecture du fichier va s'interrompre ici." & vbNewLine
                MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                NbFiche = nofiche - 1
                If nofiche > 1 Then
                    ChoixAffichageFiche(nofiche - 1)
                End If
        End Select
    End Sub

    Public Sub AfficheFicheEntete()
        EffacerTextBox(0)
        ' The header is index 0 and must have at least 42 tab-separated fields, since field 41 is
        ' read.
        FicheEntete = ToutesLesFiches(0).Split(Chr(9))    ' Lit le en-têtes
        ChargerDepartements()
        frmEntete.txtEInsee.Text = FicheEntete(1)   ' Affecte le No Insee pour tous
        Dim i As Integer
        ' The INSEE code must have at least two characters, or Substring throws.
        Dim codeinsee2 As String = frmEntete.txtEInsee.Text.Substring(0, 2)
        Dim nodep As Integer = -1
        For i = 0 To NbDepartement
            If NoDepartement(i) = codeinsee2 Then
                nodep = i
            End If
        Next
        ' Index 0 is handled as no department, and the same index is selected in the Else branch.
        If nodep > 0 Then
            ' Cas N° enregistré en page garde: un nom à gérer dans cmbCommune
            frmEntete.txtCommune.Visible = False
            frmEntete.cmbCommune.Visible = True
            frmEntete.txtEInsee.Enabled = False
            frmEntete.cmbDepartement.SelectedIndex = nodep
            ChargerCommunes(codeinsee2)
            For i = 0 To NbCommune
                If FicheEntete(2) = sNomCommune(i) Then
                    frmEntete.cmbCommune.SelectedIndex = i
                End If
            Next
        Else
            ' Pas d'informations complémentables sur le N° Insee, car N° Insee non "standard"
            ' Le N° est modifiable donc traité dans Sub_Verif_Infos_Complémentaires
            codeinsee2 = "00"
            frmEntete.txtCommune.Visible = True
            frmEntete.cmbCommune.Visible = False
            frmEntete.txtEInsee.Enabled = True
            frmEntete.cmbDepartement.SelectedIndex = 0
            frmEntete.txtCommune.Text = FicheEntete(2)  ' pour traiter le NOM du Village
        End If
        frmEntete.txtECoteDocument.Text = FicheEntete(3)
        frmEntete.txtEAuteurSaisie.Text = FicheEntete(4)
        ' le N°INSEE et la cote de la commune ne devrait plus être dans le fichier TXT (redondants)
        frmEntete.btnNomFichier.Text = FicheEntete(5)
        frmEntete.txtEAuteurDechiff.Text = FicheEntete(6)
        frmEntete.txtEAuteurNumerisation.Text = FicheEntete(7)
        frmEntete.txtEMailSaisie.Text = FicheEntete(11)
        frmEntete.txtEMailNumerisation.Text = FicheEntete(12)
        ' Unknown or empty source-type codes select entry 0.
        Select Case FicheEntete(14) ' type de document source
            Case "p" : frmEntete.cmbTypeDocument.SelectedIndex = 1
            Case "e" : frmEntete.cmbTypeDocument.SelectedIndex = 2
            Case "c" : frmEntete.cmbTypeDocument.SelectedIndex = 3
            Case "n" : frmEntete.cmbTypeDocument.SelectedIndex = 4
            Case "t" : frmEntete.cmbTypeDocument.SelectedIndex = 5
            Case "r" : frmEntete.cmbTypeDocument.SelectedIndex = 6
            Case "a" : frmEntete.cmbTypeDocument.SelectedIndex = 7
            Case Else : frmEntete.cmbTypeDocument.SelectedIndex = 0
        End Select
        frmEntete.txtEInsee.Text = FicheEntete(1) 'Affiche Code Commune
        frmEntete.txtEPenseBete.Text = FicheEntete(37) 'Affiche Notes Techniques
        If FicheEntete(37).IndexOf("$") >= 0 Then ' pour les savants...
            frmEntete.txtEPenseBete.Text = FicheEntete(37).Replace("$", vbNewLine)
        End If
        ' Both $ and § stand for a line break; this test works on the text already converted, so
        ' both are turned into breaks.
        If FicheEntete(37).IndexOf("§") >= 0 Then ' pour les ignorants...
            frmEntete.txtEPenseBete.Text = frmEntete.txtEPenseBete.Text.Replace("§", vbNewLine)
        End If
        frmEntete.txtENoteGenerale.Text = FicheEntete(41)   'Affiche Notes de Relevé ou générale 
        If FicheEntete(41).IndexOf("$") >= 0 Then ' pour les savants...
            frmEntete.txtENoteGenerale.Text = FicheEntete(41).Replace("$", vbNewLine)
        End If
        If FicheEntete(41).IndexOf("§") >= 0 Then ' pour les ignorants...
            frmEntete.txtENoteGenerale.Text = frmEntete.txtENoteGenerale.Text.Replace("§", vbNewLine)
        End If
    End Sub

End Module
