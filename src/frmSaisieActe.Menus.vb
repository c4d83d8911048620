' Menu and keyboard handlers for the main entry form: most items hand straight off to module
' routines in modOutils, modExportImport, modEtatCode and modDoublons, passing a numeric or letter
' code that picks the act type or report. Several items only flip shared ini flags, and the
' help-tip item also pushes its flag to the tooltips of nine other forms. A Ctrl+Alt+NumPad5 key
' combination switches an administration mode that shows or hides the MenuZALVITRA menu after a
' password dialog. One handler reads a text file of four-line records and writes matching records
' as semicolon-separated import lines.
Option Strict Off
Option Explicit On
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Public Class frmSaisieActe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opening a recent file first empties the shared record array to one slot and sets the count
    ''' to -1, then hands the menu item's caption, taken as the file path, to the loader along with
    ''' those same variables, so no records from the previous file remain.
    ''' </summary>
    Private Sub MenuFichierRecent3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFichierRecent3.Click
        ReDim ToutesLesFiches(0)
        NbFiche = -1
        NomFichierUtilise = MenuFichierRecent3.Text
        modOutils.ChoixFichierDepouillement(NomFichierUtilise, ToutesLesFiches, NbFiche, FicheEntete)
    End Sub

    ''' <summary>
    ''' Same reset-then-load sequence as the third recent-file item, using the fourth item's caption
    ''' as the path.
    ''' </summary>
    Private Sub MenuFichierRecent4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFichierRecent4.Click
        ReDim ToutesLesFiches(0)
        NbFiche = -1
        NomFichierUtilise = MenuFichierRecent4.Text
        modOutils.ChoixFichierDepouillement(NomFichierUtilise, ToutesLesFiches, NbFiche, FicheEntete)
    End Sub

    ''' <summary>
    ''' Export handlers pass a fixed act-type code to Exporter_SA, running 1 to 8 in menu order.
    ''' </summary>
    Private Sub MenuFicSAExportTous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAExportTous.Click
        modExportImport.Exporter_SA_Tous()
    End Sub
    Private Sub MenuFicSAExportNaissance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAExportNaissance.Click
        modExportImport.Exporter_SA(1)
    End Sub
    Private Sub MenuFicSAExportMariage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAExportMariage.Click
        modExportImport.Exporter_SA(2)
    End Sub
    Private Sub MenuFicSAExportDeces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAExportDeces.Click
        modExportImport.Exporter_SA(3)
    End Sub
    Private Sub MenuFicSAExportContratMariage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAExportContratMariage.Click
        modExportImport.Exporter_SA(4)
    End Sub
    Private Sub MenuFicSAExportRecensement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAExportRecensement.Click
        modExportImport.Exporter_SA(5)
    End Sub
    Private Sub MenuFicSAExportControleActe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAExportControleActe.Click
        modExportImport.Exporter_SA(6)
    End Sub
    Private Sub MenuFicSAExportActePartage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAExportActePartage.Click
        modExportImport.Exporter_SA(7)
    End Sub
    Private Sub MenuFicSAExportActeDivers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAExportActeDivers.Click
        modExportImport.Exporter_SA(8)
    End Sub
    ''' <summary>
    ''' Import codes do not follow the export numbering: for example a marriage contract is 4 on
    ''' export but 6 here, and census is 5 on export but 8 here, so check Importer_SA's own table
    ''' before changing any of these values.
    ''' </summary>
    Private Sub MenuFicSAImportNaissance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAImportNaissance.Click
        modExportImport.Importer_SA(1)
    End Sub
    Private Sub MenuFicSAImportMariage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAImportMariage.Click
        modExportImport.Importer_SA(2)
    End Sub
    Private Sub MenuFicSAImportDeces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAImportDeces.Click
        modExportImport.Importer_SA(3)
    End Sub
    Private Sub MenuFicSAImportContratMariage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAImportContratMariage.Click
        modExportImport.Importer_SA(6)
    End Sub
    Private Sub MenuFicSAImportActePartage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAImportActePartage.Click
        modExportImport.Importer_SA(4)
    End Sub
    Private Sub MenuFicSAImportControleActe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAImportControleActe.Click
        modExportImport.Importer_SA(7)
    End Sub
    Private Sub MenuFicSAImportRecensement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAImportRecensement.Click
        modExportImport.Importer_SA(8)
    End Sub
    Private Sub MenuFicSAImportActeDivers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicSAImportActeDivers.Click
        modExportImport.Importer_SA(9)
    End Sub
    ''' <summary>
    ''' GEDCOM export is only offered when iniValidationSA3 is set; otherwise a message box explains
    ''' the limit and nothing is exported.
    ''' </summary>
    Private Sub MenuFicGedcomExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicGedcomExport.Click
        If Not iniValidationSA3 Then
            MessageBox.Show("La version d'évaluation de SaisieActe3 ne permet pas cette fonction.", "Version d'évaluation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        modExportImport.Exporter_Gedcom()
    End Sub
    ''' <summary>
    ''' Nimègue imports cover only three act types, coded 1, 2 and 3 in the order birth, marriage,
    ''' death.
    ''' </summary>
    Private Sub MenuFicNimegueImportNaissance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicNimegueImportNaissance.Click
        modExportImport.Importer_Nimegue(1)
    End Sub
    Private Sub MenuFicNimegueImportMariage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicNimegueImportMariage.Click
        modExportImport.Importer_Nimegue(2)
    End Sub
    Private Sub MenuFicNimegueImportDeces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFicNimegueImportDeces.Click
        modExportImport.Importer_Nimegue(3)
    End Sub

    Private Sub MenuOutilsTriChrono_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsTriChrono.Click
        modOutils.TriChronologique()
    End Sub
    ''' <summary>
    ''' Setting Visible on a VB default form instance creates the form if needed and shows it
    ''' modelessly.
    ''' </summary>
    Private Sub MenuOutilsCalendrier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsCalendrier.Click
        frmCalendrier.Visible = True
    End Sub
    ''' <summary>
    ''' The INSEE data is loaded before the form is shown so the form has its data when it opens.
    ''' </summary>
    Private Sub MenuOutilsInsee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsInsee.Click
        modOutils.ChargerFichierInsee()
        frmInsee.Visible = True
    End Sub
    ''' <summary>
    ''' The three dictionaries, keyed "G", "P" and "N", are all reloaded before the dictionary form
    ''' opens.
    ''' </summary>
    Private Sub MenuOutilsDicoMAJ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsDicoMAJ.Click
        modOutils.ChargerDicos("G")
        modOutils.ChargerDicos("P")
        modOutils.ChargerDicos("N")
        frmDictionnaire.Visible = True
    End Sub
    ''' <summary>
    ''' Toggles dictionary use and keeps the two dependent menu items enabled only while the flag is
    ''' True, so they cannot be used with dictionaries switched off.
    ''' </summary>
    Private Sub MenuOutilsDicos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsDicos.Click

        If iniUtilisationDico Then
            iniUtilisationDico = False
            MenuOutilsDicoMAJ.Enabled = False
            MenuOutilsDicoSaisieacte.Enabled = False
        Else
            iniUtilisationDico = True
            MenuOutilsDicoMAJ.Enabled = True
            MenuOutilsDicoSaisieacte.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The handlers from here to the photo item just invert a shared ini flag; none of them changes
    ''' a menu check mark.
    ''' </summary>
    Private Sub MenuOutilsDicoSaisieacte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsDicoSaisieacte.Click

        If iniUtilisationDicoSaisieActe Then
            iniUtilisationDicoSaisieActe = False
        Else
            iniUtilisationDicoSaisieActe = True
        End If
    End Sub

    Private Sub MenuOutilsNumerotation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsNumerotation.Click
        If iniNumerotationAuto Then
            iniNumerotationAuto = False
        Else
            iniNumerotationAuto = True
        End If
    End Sub

    Private Sub MenuOutilsDuplication_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsDuplication.Click
        If iniDuplication Then
            iniDuplication = False
        Else
            iniDuplication = True
        End If
    End Sub

    Private Sub MenuOutilsSaisieNMD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsSaisieNMD.Click
        If iniSaisieNMD Then
            iniSaisieNMD = False
        Else
            iniSaisieNMD = True
        End If
    End Sub

    Private Sub MenuOutilsPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsPhoto.Click
        frmPhoto.Visible = True
    End Sub

    ''' <summary>
    ''' Shell starts the system calculator and returns at once without waiting for it.
    ''' </summary>
    Private Sub MenuOutilsCalculatrice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsCalculatrice.Click
        Shell("calc.exe", AppWinStyle.NormalFocus)
    End Sub
    ''' <summary>
    ''' Each report item calls TraitementEtat with a report code, True, and a third argument taken
    ''' from the short-format menu check, so the two branches differ only in that last value.
    ''' </summary>
    Private Sub MenuOutilsB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsB.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(11, True, True)
        Else
            modEtatCode.TraitementEtat(11, True, False)
        End If
    End Sub
    ''' <summary>
    ''' Codes 21 to 26 form one report group, one per item in this block.
    ''' </summary>
    Private Sub MenuOutilsCN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsCN.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(21, True, True)
        Else
            modEtatCode.TraitementEtat(21, True, False)
        End If
    End Sub
    Private Sub MenuOutilsCM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsCM.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(22, True, True)
        Else
            modEtatCode.TraitementEtat(22, True, False)
        End If
    End Sub
    Private Sub MenuOutilsCD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsCD.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(23, True, True)
        Else
            modEtatCode.TraitementEtat(23, True, False)
        End If
    End Sub
    Private Sub MenuOutilsCNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsCNo.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(24, True, True)
        Else
            modEtatCode.TraitementEtat(24, True, False)
        End If
    End Sub
    Private Sub MenuOutilsCCA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsCCA.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(25, True, True)
        Else
            modEtatCode.TraitementEtat(25, True, False)
        End If
    End Sub
    Private Sub MenuOutilsCRe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsCRe.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(26, True, True)
        Else
            modEtatCode.TraitementEtat(26, True, False)
        End If
    End Sub

    ''' <summary>
    ''' Codes 31 to 36 form the next report group.
    ''' </summary>
    Private Sub MenuOutilsAN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsAN.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(31, True, True)
        Else
            modEtatCode.TraitementEtat(31, True, False)
        End If
    End Sub
    ''' <summary>
    ''' This item sends 33 while the next one sends 32, so the codes do not follow the order of the
    ''' handlers; match a code to its report by value, not by position.
    ''' </summary>
    Private Sub MenuOutilsAMF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsAMF.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(33, True, True)
        Else
            modEtatCode.TraitementEtat(33, True, False)
        End If
    End Sub
    Private Sub MenuOutilsAMH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsAMH.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(32, True, True)
        Else
            modEtatCode.TraitementEtat(32, True, False)
        End If
    End Sub
    Private Sub MenuOutilsAD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsAD.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(34, True, True)
        Else
            modEtatCode.TraitementEtat(34, True, False)
        End If
    End Sub
    Private Sub MenuOutilsANo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsANo.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(35, True, True)
        Else
            modEtatCode.TraitementEtat(35, True, False)
        End If
    End Sub
    Private Sub MenuOutilsACA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsACA.Click
        If MenuOutilsFormatCourt.Checked Then
            modEtatCode.TraitementEtat(36, True, True)
        Else
            modEtatCode.TraitementEtat(36, True, False)
        End If
    End Sub

    Private Sub MenuOutilsRecherche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsRecherche.Click
        frmRechercheActe.Visible = True
    End Sub
    Private Sub MenuOutilsStat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOutilsStat.Click
        modOutils.Statistique()
    End Sub
    Private Sub MenuAProposDeSaisieActe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAProposDeSaisieActe.Click
        frmAboutBox.Visible = True
    End Sub
    ''' <summary>
    ''' Fills and shows the registration form. Every control is first enabled and made visible, then
    ''' ChargerFichierContrat must run before the ValidationSA3 strings are read into the text
    ''' boxes. Those strings then decide what stays usable.
    ''' </summary>
    Private Sub NeSertPlusARien()
        frmEnregistrement.grpActivation.Enabled = True
        frmEnregistrement.grpAuthentification.Enabled = True
        frmEnregistrement.btnAccepte.Enabled = True
        frmEnregistrement.btnAccepte.Visible = True
        frmEnregistrement.btnRefuse.Enabled = True
        frmEnregistrement.btnRefuse.Visible = True
        frmEnregistrement.btnEnvoiCle.Enabled = True
        frmEnregistrement.btnEnvoiCle.Visible = True
        frmEnregistrement.btnAnnuler.Enabled = True
        frmEnregistrement.btnAnnuler.Visible = True
        frmEnregistrement.btnValider.Enabled = True
        frmEnregistrement.btnValider.Visible = True

        frmEnregistrement.txtNodep.Enabled = True
        frmEnregistrement.txtNodep.Visible = True

        frmEnregistrement.txtEmail1.Enabled = True
        frmEnregistrement.txtEmail1.Visible = True

        frmEnregistrement.txtEmail2.Enabled = True
        frmEnregistrement.txtEmail2.Visible = True

        frmEnregistrement.txtAuthentification.Enabled = False
        frmEnregistrement.txtAuthentification.Visible = True

        frmEnregistrement.txtActivation.Enabled = True
        frmEnregistrement.txtActivation.Visible = True

        modOutils.ChargerFichierContrat()
        frmEnregistrement.txtNodep.Text = ValidationSA3Nodep
        frmEnregistrement.txtEmail1.Text = ValidationSA3Email
        frmEnregistrement.txtEmail2.Text = ValidationSA3Email
        frmEnregistrement.txtAuthentification.Text = ValidationSA3Authentification
        frmEnregistrement.txtActivation.Text = ValidationSA3Activation
        ' Or does not short-circuit, so all three ValidationSA3 strings must be non-Nothing here.
        ' If any of them is empty, both groups are disabled and focus goes to the refuse button.
        If ValidationSA3Nodep.Length = 0 Or ValidationSA3Email.Length = 0 Or ValidationSA3Authentification.Length = 0 Then
            frmEnregistrement.grpActivation.Enabled = False
            frmEnregistrement.grpAuthentification.Enabled = False
            frmEnregistrement.btnRefuse.Focus()
        End If
        ' Once a Nodep value exists, the accept and refuse buttons are hidden.
        If Not ValidationSA3Nodep.Length = 0 Then
            frmEnregistrement.btnAccepte.Visible = False
            frmEnregistrement.btnRefuse.Visible = False
        End If
        frmEnregistrement.btnAccepte.Focus()
        frmEnregistrement.Visible = True
    End Sub

    Private Sub MenuAproposConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAproposConfig.Click
        modOutils.InformationsSysteme()
    End Sub
    ''' <summary>
    ''' Checks network availability first and shows a message instead of starting the update when
    ''' there is no connection.
    ''' </summary>
    Private Sub MenuAproposMiseAJour_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not My.Computer.Network.IsAvailable Then
            MessageBox.Show("Actuellement, vous n'êtes pas connecté à Internet !", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        modOutils.MiseAJour()
    End Sub

    Private Sub MenuAProposWWW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAProposWWW.Click
        modOutils.AfficherPageInternet("http://www.releves-registres.example/")
    End Sub

    Private Sub MenuAProposForum_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        modOutils.AfficherPageInternet("http://fr.groups.yahoo.com/group/RelevesRegistres/")
    End Sub

    Private Sub lnkSaisieActe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        modOutils.AfficherPageInternet("http://www.releves-registres.example/")
    End Sub

    ''' <summary>
    ''' Nimègue exports of the main data, one code per act type from 1 to 8 in this block's order.
    ''' </summary>
    Private Sub MenuZALVITRA_ExportNimegue_Tous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_ExportNimegue_Tous.Click
        modExportImport.Exporter_Nimegue_Tous()

    End Sub
    Private Sub MenuZALVITRA_ExportNimegue_Naissance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_ExportNimegue_Naissance.Click
        modExportImport.Exporter_Nimegue(1)
    End Sub

    Private Sub MenuZALVITRA_ExportNimegue_Mariage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_ExportNimegue_Mariage.Click
        modExportImport.Exporter_Nimegue(2)
    End Sub

    Private Sub MenuZALVITRA_ExportNimegue_Deces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_ExportNimegue_Deces.Click
        modExportImport.Exporter_Nimegue(3)
    End Sub

    Private Sub MenuZALVITRA_ExportNimegue_Recensement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_ExportNimegue_Recensement.Click
        modExportImport.Exporter_Nimegue(4)
    End Sub

    Private Sub MenuZALVITRA_ExportNimegue_ControleActe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_ExportNimegue_ControleActe.Click
        modExportImport.Exporter_Nimegue(5)
    End Sub

    Private Sub MenuZALVITRA_ExportNimegue_ActeNotarieDivers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_ExportNimegue_ActeNotarieDivers.Click
        modExportImport.Exporter_Nimegue(6)
    End Sub


    Private Sub MenuZALVITRA_ExportNimegue_ActeNotariePartage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_ExportNimegue_ActeNotariePartage.Click
        modExportImport.Exporter_Nimegue(7)
    End Sub

    Private Sub MenuZALVITRA_ExportNimegue_ContratMariage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_ExportNimegue_ContratMariage.Click
        modExportImport.Exporter_Nimegue(8)
    End Sub

    ''' <summary>
    ''' Nimègue exports of SA-format data use their own code order: here marriage contract is 4 and
    ''' census 7, whereas the block above uses 8 and 4.
    ''' </summary>
    Private Sub MenuZALVITRA_SA3Nimegue_Naissance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_SA3Nimegue_Naissance.Click
        modExportImport.Exporter_Nimegue_SA(1)
    End Sub

    Private Sub MenuZALVITRA_SA3Nimegue_Mariage_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_SA3Nimegue_Mariage.Click
        modExportImport.Exporter_Nimegue_SA(2)
    End Sub

    Private Sub MenuZALVITRA_SA3Nimegue_Deces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_SA3Nimegue_Deces.Click
        modExportImport.Exporter_Nimegue_SA(3)
    End Sub

    Private Sub MenuZALVITRA_SA3Nimegue_ContratMariage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_SA3Nimegue_ContratMariage.Click
        modExportImport.Exporter_Nimegue_SA(4)
    End Sub

    Private Sub MenuZALVITRA_SA3Nimegue_ActeNotariePartage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_SA3Nimegue_ActeNotariePartage.Click
        modExportImport.Exporter_Nimegue_SA(5)
    End Sub

    Private Sub MenuZALVITRA_SA3Nimegue_ControleActe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_SA3Nimegue_ControleActe.Click
        modExportImport.Exporter_Nimegue_SA(6)
    End Sub

    Private Sub MenuZALVITRA_SA3Nimegue_Recensement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_SA3Nimegue_Recensement.Click
        modExportImport.Exporter_Nimegue_SA(7)
    End Sub

    Private Sub MenuZALVITRA_SA3Nimegue_ActeNotarieDivers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_SA3Nimegue_ActeNotarieDivers.Click
        modExportImport.Exporter_Nimegue_SA(8)
    End Sub

    ''' <summary>
    ''' TypePublication is set first so it is already in place when frmZALVITRA opens.
    ''' </summary>
    Private Sub MenuZALVITRA_PDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_PDF.Click
        TypePublication = "PDF"
        frmZALVITRA.Show()
    End Sub

    ''' <summary>
    ''' Flips iniBullesAide and sets ToolTip1.Active to the new value on nine forms. A form added to
    ''' this list must go in both branches or its tooltips will fall out of step with the flag.
    ''' </summary>
    Private Sub MenuAproposBullesAide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAproposBullesAide.Click
        If iniBullesAide Then
            iniBullesAide = False
            frmCalendrier.ToolTip1.Active = False
            frmDeces.ToolTip1.Active = False
            frmMariage.ToolTip1.Active = False
            frmNaissance.ToolTip1.Active = False
            frmNotaire3.ToolTip1.Active = False
            frmNotaire1.ToolTip1.Active = False
            frmNotaire2.ToolTip1.Active = False
            frmRecensement.ToolTip1.Active = False
            frmRechercheActe.ToolTip1.Active = False
        Else
            iniBullesAide = True
            frmCalendrier.ToolTip1.Active = True
            frmDeces.ToolTip1.Active = True
            frmMariage.ToolTip1.Active = True
            frmNaissance.ToolTip1.Active = True
            frmNotaire3.ToolTip1.Active = True
            frmNotaire1.ToolTip1.Active = True
            frmNotaire2.ToolTip1.Active = True
            frmRecensement.ToolTip1.Active = True
            frmRechercheActe.ToolTip1.Active = True
        End If
    End Sub

    Private Sub MenuAproposAide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAproposAide.Click
        ' The help file path is relative and is not built from sDirSaisieacte.
        Help.ShowHelp(Me, "SA_Resources\AideSA3.chm", HelpNavigator.TableOfContents)
    End Sub

    ''' <summary>
    ''' Ctrl+Alt+NumPad5 toggles administration mode. Entering it opens the password dialog modally
    ''' and checks bPwd afterwards; only when that is True does the admin menu appear and
    ''' bAdministrateur become True. Pressing the same keys again while in admin mode hides the
    ''' menu, resets the caption and clears the flag with no password.
    ''' </summary>
    Private Sub frmSaisieActe_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.Alt And e.Control And e.KeyCode = Keys.NumPad5 Then
            If Not bAdministrateur Then
                frmPwd.ShowDialog()
                If bPwd Then
                    MenuZALVITRA.Visible = True
                    Me.Text = "ADMISTRATION"
                    bAdministrateur = True
                End If
            Else
                MenuZALVITRA.Visible = False
                Me.Text = "SaisieActe3 V " + My.Application.Info.Version.ToString
                Me.Text = "SaisieActe3"
                bAdministrateur = False
                frmPwd.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Duplicate searches take a one-letter act code: "N", "M", "D" or "V".
    ''' </summary>
    Private Sub MenuZALVITRA_Doublons_N_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_Doublons_N.Click
        modDoublons.RechercheDoublons("N")
    End Sub

    Private Sub MenuZALVITRA_Doublons_M_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_Doublons_M.Click
        modDoublons.RechercheDoublons("M")
    End Sub

    Private Sub MenuZALVITRA_Doublons_D_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_Doublons_D.Click
        modDoublons.RechercheDoublons("D")
    End Sub

    Private Sub MenuZALVITRA_Doublons_V_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuZALVITRA_Doublons_V.Click
        modDoublons.RechercheDoublons("V")
    End Sub

    Private Sub MenuG3Correction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuG3Correction.Click
        modDoublons.CorrectionsDiverses()
    End Sub

    ''' <summary>
    ''' Builds import lines from migrants_input.txt in sDirSaisieacte and writes them to
    ''' migrants_output.txt, overwriting any earlier output. Both files use the system's default
    ''' code page. If the input file is missing, a message is shown and no output file is created.
    ''' </summary>
    Private Sub MigrantsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MigrantsToolStripMenuItem.Click
        Dim sr As StreamReader, sw As StreamWriter, sDef, sNat, stemp, sContext As String, retour As Integer
        Dim FICHIER_S1 As String = sDirSaisieacte & "\migrants_input.txt"
        Dim FICHIER_S2 As String = sDirSaisieacte & "\migrants_output.txt"

        If Not File.Exists(FICHIER_S1) Then
            Chaine = "Le fichier  '" + FICHIER_S1 + "'  n'existe pas !"
            retour = MsgBox(Chaine, MsgBoxStyle.OkOnly, "INFORMATION")
            Exit Sub
        End If
        sr = New StreamReader(FICHIER_S1, System.Text.Encoding.Default)
        ' Finally closes the reader in every case. It closes the writer only if it was created,
        ' since sw stays Nothing when the StreamWriter constructor throws.
        Try
        sw = New StreamWriter(FICHIER_S2, False, System.Text.Encoding.Default)
        ' The input must hold whole records of four lines. If the last record is short, ReadLine
        ' returns Nothing for the missing lines, and that record is not written.
        Do While Not sr.EndOfStream
            sDef = sr.ReadLine()
            sNat = sr.ReadLine()
            stemp = sr.ReadLine()
            sContext = sr.ReadLine()
            ' Only records whose fourth line contains one fixed name are kept; every other record
            ' is skipped. The IsNot Nothing test also guarantees that sNat and stemp were read.
            If sContext IsNot Nothing AndAlso sContext.Contains("Louise BERTRANDOU") Then
                Dim sPrenom, sNom As String
                Dim scoupe() As String
                Dim position As Integer

                ' The name is the part of the second line before its first comma.
                scoupe = Split(sNat, ",")
                sDef = scoupe(0)
                ' Scans backward for the last lowercase letter. Everything up to and including it
                ' becomes sNom, and the trailing part becomes sPrenom. For "Ab CDE", the last
                ' lowercase letter is 'b' at index 1, so sNom is "Ab" and sPrenom is "CDE". With
                ' no lowercase letter, position ends at -1, sNom is empty and sPrenom takes the
                ' whole text.
                For position = scoupe(0).Length - 1 To 0 Step -1
                    If Char.IsLower(scoupe(0)(position)) Then Exit For
                Next
                sNom = scoupe(0).Substring(0, position + 1)
                sPrenom = scoupe(0).Substring(position + 1)
                sPrenom = sPrenom.Trim(" "c)
                sNom = sNom.Trim(" "c)

                ' The line starts with fixed header fields. sPrenom and sNom are written in that
                ' order, followed by a long run of empty fields. Then the three source lines are
                ' joined with "§", and the line ends with ";0". Changing the number of semicolons
                ' shifts every later column for the program that reads the file.
                sDef = "NIMEGUEV3;CODE_INSEE;NOM_COMMUNE;Migrant;Creuse;V;00/00/0000;;;;MIG;Migrants originaires de ...;"
                sDef = sDef & sPrenom & ";" & sNom
                sDef = sDef & ";;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;"
                sDef = sDef & sNat & "§"
                sDef = sDef & stemp & "§"
                sDef = sDef & sContext & ";0"
                sw.WriteLine(sDef)
            End If
        Loop
        Finally
            sr.Close()
            If sw IsNot Nothing Then sw.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the conversion routine in modExportImport, with no argument and no checks made here.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        modExportImport.NimegueAncienNouveau()
    End Sub
End Class
