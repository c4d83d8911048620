' Holds the program's startup sequence and its settings file. Startup places the entry forms,
' chooses the data folder, loads the three dictionaries, then reads the XML settings file before
' the INSEE file and the departments are loaded and the timer starts. The settings file is written
' by hand as text and read back through XPath. It carries the recent files, seven "oui"/"non"
' options and two folders, and the values are copied into shared ini* flags and into the menu and
' tooltip states. Writer and reader must agree on the element paths and on the exact "oui"
' spelling.
Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Runtime.InteropServices

Partial Module modOutils

    ''' <summary>
    ''' ANSI declaration: the string buffers go by value as ANSI strings, and the serial number, the
    ''' maximum component length and the flags come back through the ByRef Integers.
    ''' </summary>
    Private Declare Function GetVolumeInformation Lib "kernel32" Alias _
        "GetVolumeInformationA" (ByVal lpRootPathName As String, _
            ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Integer, _
            ByRef lpVolumeSerialNumber As Integer, ByRef lpMaximumComponentLength As Integer, _
            ByRef lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As String, _
            ByVal nFileSystemNameSize As Integer) As Integer
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" _
        (ByVal hwnd As Integer, ByVal lpOperation As String, _
         ByVal lpFile As String, ByVal lpParameters As String, _
        ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer 'The SW_ options
    ''' <summary>
    ''' Fills X with the current counter value. The Windows API returns nonzero on success.
    ''' </summary>
    Declare Function QueryPerformanceCounter Lib "Kernel32" (ByRef X As Long) As Short
    Declare Function QueryPerformanceFrequency Lib "Kernel32" (ByRef X As Long) As Short ' Ca doit servir, mais pas utilisé à ce jour.
    ''' <summary>
    ''' VB array bounds are upper bounds, so this holds 50 strings, indexes 0 to 49.
    ''' </summary>
    Private FichePrecedente(49) As String
    Private sDirInstall As String = ""       ' Racine de SaisieActe
    Private sDirResources As String = ""     ' Ou sont tous les fichiers de données
    Private iNbDicoGene As Integer
    Private iNbDicoNom As Integer
    Private iNbDicoPrenom As Integer
    Private sDirMesDocuments As String = ""  ' Dans mes documents (Windows)
    Private sDirFichierSA As String = ""
    ''' <summary>
    ''' Jagged arrays: sDico(2) gives three rows (0..2), and each row gets its own length when it is
    ''' allocated.
    ''' </summary>
    Private sDico(2)() As String ' 3 ième dimension différente pour chacune des deux premières dimensions
    Private iDico(2)() As Integer ' idem
    ' la 1ère contient 3 types de dictionnaires : 'P'(Prénom), 'N'(Nom), 'G' (Général)
    ' la 2ème dimension contient l'index et la donnée
    ' la 3ème dimension contient 2 données pour l'index numéro 0

#Region "creation"
    ''' <summary>
    ''' Older startup variant. Data goes in the user's documents unless the program runs from a
    ''' "SaisieActe3" folder at a drive root. It creates the data folder when it is missing.
    ''' </summary>
    Public Sub InitialisationLancementProgramme_OK_AnciennesVersions()
        ' The flag is True only while the eight forms are moved, so any handler that reads it
        ' during SetDesktopLocation sees True.
        bChangementDeFicheDemande = True
        frmEntete.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmNaissance.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmMariage.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmDeces.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmNotaire3.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmNotaire1.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmNotaire2.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmRecensement.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        bChangementDeFicheDemande = False

        sDirInstall = My.Application.Info.DirectoryPath     ' Installation sur le PC

        ' Skips the first three characters, normally a drive such as "E:\". For example,
        ' "E:\SaisieActe3" gives "SaisieActe3", so the match only holds when the program folder
        ' sits directly at a drive root.
        If sDirInstall.Substring(3) = "SaisieActe3" Then
            Chaine = "SaisieActe a été lancé à partir d'un support autre que celui où il a été" & vbCrLf
            Chaine = Chaine & "'normalement' installé." & vbCrLf
            Chaine = Chaine & "Dans ces conditions, les éventuelles mises à jour ne pourront pas se faire."
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' In this case the program's own folder also holds the data.
            sDirSaisieacte = sDirInstall
        Else
            sDirMesDocuments = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)    ' Dans Mes documents (Windows)
            ' Otherwise the data goes to the "SaisieActe3" folder under Windows "My Documents".
            ' For example, "C:\Users\x\Documents" gives "C:\Users\x\Documents\SaisieActe3".
            sDirSaisieacte = sDirMesDocuments & "\SaisieActe3"   ' Dans Mes documents (Windows)
        End If

        ' Resources always stay under the install folder, whichever branch chose the data folder.
        sDirResources = sDirInstall & "\Resources"          ' Dans le dossier Resources, sous SaisieActe

        ' This must come before OuvrirFichierConfigurationXML. That call may write
        ' SA_SaisieActe.xml into this folder, and StreamWriter throws when the folder does not
        ' exist.
        If Directory.Exists(sDirSaisieacte) = False Then
            Chaine = "Le répertoire '" & sDirSaisieacte & "' n'existe pas. Je le crée..."
            MsgBox(Chaine)
            Directory.CreateDirectory(sDirSaisieacte)
        End If

        frmSaisieActe.grpbChoixBMS.Enabled = False
        frmSaisieActe.grpbChoixBMS.Visible = False

        ' The dictionaries are loaded before the settings file is read.
        ChargerDicos("G")    ' General
        ChargerDicos("P")    ' Prénom
        ChargerDicos("N")    ' Nom

        ' sDirSaisieacte must already be set here, because the settings path is built from it.
        OuvrirFichierConfigurationXML()
        ChargerFichierInsee()
        ChargerDepartements()

        CheckLockKeys()

        ' Timer intervals are in milliseconds: 60000 ms is one minute.
        frmSaisieActe.Timer1.Interval = 60000   ' une minute
        frmSaisieActe.Timer1.Enabled = True
        CheckTimer1()

        ' Repeated after the loading calls, so the group ends disabled and hidden whatever those
        ' calls did to it.
        frmSaisieActe.grpbChoixBMS.Enabled = False
        frmSaisieActe.grpbChoixBMS.Visible = False

        ' No data file is open at the end of startup.
        BoolFichierOuvert = False
        Visibilite_Menus_Fichier_Outils(0)
        Visibilite_Menus_Fichier_Outils(1)
    End Sub
    ''' <summary>
    ''' Current startup variant. The install folder itself is the data root, resources come from
    ''' "SA_Resources" beneath it, and no folder is created. The rest of the sequence matches the
    ''' older variant step for step.
    ''' </summary>
    Public Sub InitialisationLancementProgramme()
        bChangementDeFicheDemande = True
        frmEntete.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmNaissance.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmMariage.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmDeces.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmNotaire3.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmNotaire1.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmNotaire2.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        frmRecensement.SetDesktopLocation(PositionFenetreX, PositionFenetreY)
        bChangementDeFicheDemande = False

        sDirInstall = My.Application.Info.DirectoryPath     ' Installation sur le PC
        sDirSaisieacte = sDirInstall    ' Racine des données
        sDirResources = sDirInstall & "\SA_Resources"

        frmSaisieActe.grpbChoixBMS.Enabled = False
        frmSaisieActe.grpbChoixBMS.Visible = False

        ChargerDicos("G")    ' General
        ChargerDicos("P")    ' Prénom
        ChargerDicos("N")    ' Nom

        OuvrirFichierConfigurationXML()
        ChargerFichierInsee()
        ChargerDepartements()

        CheckLockKeys()

        frmSaisieActe.Timer1.Interval = 60000   ' une minute
        frmSaisieActe.Timer1.Enabled = True
        CheckTimer1()

        frmSaisieActe.grpbChoixBMS.Enabled = False
        frmSaisieActe.grpbChoixBMS.Visible = False

        BoolFichierOuvert = False
        Visibilite_Menus_Fichier_Outils(0)
        Visibilite_Menus_Fichier_Outils(1)
    End Sub
#End Region

#Region "gestion des fichiers"
    ''' <summary>
    ''' Makes sure the settings file exists and then loads it. When it is missing, a file is first
    ''' written from the current in-memory values, so the read that follows finds a file.
    ''' </summary>
    Public Sub OuvrirFichierConfigurationXML()
        Dim Existe As Boolean
        Dim nomfichier As String

        nomfichier = sDirSaisieacte & "\SA_SaisieActe.xml"
        Existe = True
        If File.Exists(nomfichier) = False Then Existe = False
        If Not Existe Then
            SauverFichierConfigurationXML()
        End If
        LireFichierConfigurationXML(nomfichier)
    End Sub
    ''' <summary>
    ''' Writes SA_SaisieActe.xml line by line, overwriting it each time (append is False). Booleans
    ''' are stored as "oui" or "non", which the reader compares against "oui". Paths go through
    ''' SecurityElement.Escape, so characters such as &amp; and &lt; become entities and the file
    ''' stays well-formed.
    ''' </summary>
    Public Sub SauverFichierConfigurationXML()
        Dim i As Integer
        Dim j As Integer
        Dim sFicName As String
        Dim fichier As StreamWriter
        Dim MyVer As String

        sFicName = sDirSaisieacte & "\SA_SaisieActe.xml"

        MyVer = My.Application.Info.Version.ToString

        fichier = New StreamWriter(sFicName, False, System.Text.Encoding.Default)
        fichier.WriteLine("<?xml version=""1.0"" encoding=""iso-8859-1"" standalone=""no""?>")
        fichier.WriteLine("<SaisieActe3>")
        Chaine = "   <Version>SaisieActe Version " & MyVer & "</Version>"
        fichier.WriteLine(Chaine)
        ' Date and version are informational. The reader puts Date into Chaine and then overwrites
        ' it straight away.
        Chaine = "   <Date>SaisieActe.xml - " & Date.Now.ToLongDateString & " - " & Date.Now.ToLongTimeString & "</Date>"
        fichier.WriteLine(Chaine)
        Chaine = "   <FichiersRecents>"
        fichier.WriteLine(Chaine)
        j = 0
        ' Counts the non-empty names among the first iniNbFic slots. For example, iniNbFic = 3
        ' with "a", "", "c" gives j = 2.
        For i = 0 To iniNbFic - 1
            If iniFic1234(i) <> "" Then
                j = j + 1
            End If
        Next
        Chaine = "      <NbFichiersRecents>" & j.ToString & "</NbFichiersRecents>"
        fichier.WriteLine(Chaine)
        ' All four slots are written whatever the count, so the reader always finds FichierRecent1
        ' to FichierRecent4.
        For i = 0 To 3
            Chaine = "      <FichierRecent" & (i + 1).ToString & ">" & System.Security.SecurityElement.Escape(iniFic1234(i)) & "</FichierRecent" & (i + 1).ToString & ">"
            fichier.WriteLine(Chaine)
        Next
        Chaine = "   </FichiersRecents>"
        fichier.WriteLine(Chaine)
        Chaine = "   <Checked>"
        fichier.WriteLine(Chaine)
        Chaine = "non"
        If iniSaisieNMD = True Then Chaine = "oui"
        Chaine = "      <SaisieNMD>" & Chaine & "</SaisieNMD>"
        fichier.WriteLine(Chaine)
        Chaine = "non"
        If iniNumerotationAuto = True Then Chaine = "oui"
        Chaine = "      <NumAuto>" & Chaine & "</NumAuto>"
        fichier.WriteLine(Chaine)
        Chaine = "non"
        If iniDuplication = True Then Chaine = "oui"
        Chaine = "      <Duplication>" & Chaine & "</Duplication>"
        fichier.WriteLine(Chaine)
        Chaine = "non"
        If iniBullesAide = True Then Chaine = "oui"
        Chaine = "      <BullesAide>" & Chaine & "</BullesAide>"
        fichier.WriteLine(Chaine)
        Chaine = "non"
        If iniUtilisationDico = True Then Chaine = "oui"
        Chaine = "      <UtilisationDicos>" & Chaine & "</UtilisationDicos>"
        fichier.WriteLine(Chaine)
        Chaine = "non"
        If iniUtilisationDicoSaisieActe = True Then Chaine = "oui"
        Chaine = "      <RemplacementSA>" & Chaine & "</RemplacementSA>"
        fichier.WriteLine(Chaine)
        Chaine = "non"
        If iniBeepDico = True Then Chaine = "oui"
        Chaine = "      <BeepDico>" & Chaine & "</BeepDico>"
        fichier.WriteLine(Chaine)
        Chaine = "   </Checked>"
        fichier.WriteLine(Chaine)
        ' Directory
        Chaine = "   <Directory>"
        fichier.WriteLine(Chaine)
        Chaine = ""
        ' An empty folder gives an empty element, which the reader turns back into "".
        If sDirPhoto <> "" Then
            Chaine = System.Security.SecurityElement.Escape(sDirPhoto)
        End If
        Chaine = "      <DirPhotos>" & Chaine & "</DirPhotos>"
        fichier.WriteLine(Chaine)
        Chaine = ""
        If sDirFichierSA <> "" Then
            Chaine = System.Security.SecurityElement.Escape(sDirFichierSA)
        End If
        Chaine = "      <DirFichierSA>" & Chaine & "</DirFichierSA>"
        fichier.WriteLine(Chaine)
        fichier.WriteLine("   </Directory>")
        fichier.WriteLine("</SaisieActe3>")
        fichier.Close()

    End Sub
    ''' <summary>
    ''' Loads the whole settings file into an XPathDocument, then reads each value with its own
    ''' default. A missing or malformed element resets only that setting, and the rest still load.
    ''' </summary>
    Private Sub LireFichierConfigurationXML(ByVal nomfichier As String)
        Dim i As Integer
        Dim docxml As XPath.XPathDocument
        Dim navigateurxml As XPath.XPathNavigator
        Dim iterateur As XPath.XPathNodeIterator
        Dim reglages As New XmlReaderSettings()

        ' DTDs are skipped and no resolver is set, so the parser fetches no external resources.
        reglages.DtdProcessing = DtdProcessing.Ignore
        reglages.XmlResolver = Nothing
        ' The XPathDocument reads everything during construction, so the reader can be closed at
        ' the end of the Using block.
        Using lecteur As XmlReader = XmlReader.Create(nomfichier, reglages)
            docxml = New XPath.XPathDocument(lecteur)
        End Using
        navigateurxml = docxml.CreateNavigator()

        ' Selects the root element. MoveNext puts Current on it, and every path below is relative
        ' to that root.
        iterateur = navigateurxml.Select("SaisieActe3")
        iterateur.MoveNext()

        Chaine = iterateur.Current.SelectSingleNode("Date").Value

        ' Resets the recent-file list and hides the four menu entries first. A parse that fails
        ' then leaves them empty and hidden.
        iniNbFic = 0        ' Le nombre de fichiers récents
        iniFic1234(0) = Nothing
        iniFic1234(1) = Nothing
        iniFic1234(2) = Nothing
        iniFic1234(3) = Nothing
        frmSaisieActe.MenuFichierRecent1.Text = iniFic1234(0)
        frmSaisieActe.MenuFichierRecent2.Text = iniFic1234(1)
        frmSaisieActe.MenuFichierRecent3.Text = iniFic1234(2)
        frmSaisieActe.MenuFichierRecent4.Text = iniFic1234(3)
        frmSaisieActe.MenuFichierRecent1.Visible = False
        frmSaisieActe.MenuFichierRecent2.Visible = False
        frmSaisieActe.MenuFichierRecent3.Visible = False
        frmSaisieActe.MenuFichierRecent4.Visible = False
        ' All five reads share one Try. A missing node makes SelectSingleNode return Nothing, and
        ' the .Value call then throws. Values read before the failure are kept. For example, if
        ' FichierRecent3 is missing, the count and the first two names survive and slots 2 and 3
        ' stay Nothing. A non-numeric count fails in CInt and keeps everything at the reset
        ' values.
        Try
            iniNbFic = CInt(iterateur.Current.SelectSingleNode("FichiersRecents/NbFichiersRecents").Value)
            iniFic1234(0) = iterateur.Current.SelectSingleNode("FichiersRecents/FichierRecent1").Value
            iniFic1234(1) = iterateur.Current.SelectSingleNode("FichiersRecents/FichierRecent2").Value
            iniFic1234(2) = iterateur.Current.SelectSingleNode("FichiersRecents/FichierRecent3").Value
            iniFic1234(3) = iterateur.Current.SelectSingleNode("FichiersRecents/FichierRecent4").Value
        Catch ex As Exception
        End Try
        ' Only the first iniNbFic entries are shown. VB string comparison treats Nothing and "" as
        ' equal, so an empty element leaves its menu entry hidden.
        For i = 0 To iniNbFic - 1
            Select Case i
                Case 0
                    frmSaisieActe.MenuFichierRecent1.Text = iniFic1234(i)
                    If iniFic1234(i) <> Nothing Then
                        frmSaisieActe.MenuFichierRecent1.Visible = True
                    End If
                Case 1
                    frmSaisieActe.MenuFichierRecent2.Text = iniFic1234(i)
                    If iniFic1234(i) <> Nothing Then
                        frmSaisieActe.MenuFichierRecent2.Visible = True
                    End If
                Case 2
                    frmSaisieActe.MenuFichierRecent3.Text = iniFic1234(i)
                    If iniFic1234(i) <> Nothing Then
                        frmSaisieActe.MenuFichierRecent3.Visible = True
                    End If
                Case 3
                    frmSaisieActe.MenuFichierRecent4.Text = iniFic1234(i)
                    If iniFic1234(i) <> Nothing Then
                        frmSaisieActe.MenuFichierRecent4.Visible = True
                    End If
            End Select
        Next

        ' This pattern repeats for each option: default "non", flag False, then the read. Only the
        ' exact, case-sensitive text "oui" sets the flag, so a missing node, "Oui" or anything
        ' else gives False.
        Chaine = "non"
        iniSaisieNMD = False
        Try
            Chaine = iterateur.Current.SelectSingleNode("Checked/SaisieNMD").Value
        Catch ex As Exception
        End Try
        If Chaine = "oui" Then iniSaisieNMD = True
        frmSaisieActe.MenuOutilsSaisieNMD.Checked = iniSaisieNMD

        Chaine = "non"
        iniNumerotationAuto = False
        Try
            Chaine = iterateur.Current.SelectSingleNode("Checked/NumAuto").Value
        Catch ex As Exception
        End Try
        If Chaine = "oui" Then iniNumerotationAuto = True
        frmSaisieActe.MenuOutilsNumerotation.Checked = iniNumerotationAuto

        Chaine = "non"
        iniDuplication = False
        Try
            Chaine = iterateur.Current.SelectSingleNode("Checked/Duplication").Value
        Catch ex As Exception
        End Try
        If Chaine = "oui" Then iniDuplication = True
        frmSaisieActe.MenuOutilsDuplication.Checked = iniDuplication

        ' The tooltip option also switches ToolTip1 on or off on nine forms, so they follow the
        ' setting without any further step.
        Chaine = "non"
        Try
            Chaine = iterateur.Current.SelectSingleNode("Checked/BullesAide").Value
        Catch ex As Exception
        End Try
        If Chaine = "oui" Then
            iniBullesAide = True
            frmCalendrier.ToolTip1.Active = True
            frmNotaire3.ToolTip1.Active = True
            frmNotaire1.ToolTip1.Active = True
            frmNotaire2.ToolTip1.Active = True
            frmRecensement.ToolTip1.Active = True
            frmDeces.ToolTip1.Active = True
            frmMariage.ToolTip1.Active = True
            frmNaissance.ToolTip1.Active = True
            frmRechercheActe.ToolTip1.Active = True
        Else
            iniBullesAide = False
            frmCalendrier.ToolTip1.Active = False
            frmNotaire3.ToolTip1.Active = False
            frmNotaire1.ToolTip1.Active = False
            frmNotaire2.ToolTip1.Active = False
            frmRecensement.ToolTip1.Active = False
            frmDeces.ToolTip1.Active = False
            frmMariage.ToolTip1.Active = False
            frmNaissance.ToolTip1.Active = False
            frmRechercheActe.ToolTip1.Active = False
        End If
        frmSaisieActe.MenuAproposBullesAide.Checked = iniBullesAide

        Chaine = "non"
        iniUtilisationDico = False
        Try
            Chaine = iterateur.Current.SelectSingleNode("Checked/UtilisationDicos").Value
        Catch ex As Exception
        End Try
        ' The two dictionary submenus are enabled only while dictionary use is on. Their check
        ' marks are still set on their own.
        If Chaine = "oui" Then iniUtilisationDico = True
        frmSaisieActe.MenuOutilsDicos.Checked = iniUtilisationDico
        frmSaisieActe.MenuOutilsDicoMAJ.Enabled = iniUtilisationDico
        frmSaisieActe.MenuOutilsDicoSaisieacte.Enabled = iniUtilisationDico

        Chaine = "non"
        iniUtilisationDicoSaisieActe = False
        Try
            Chaine = iterateur.Current.SelectSingleNode("Checked/RemplacementSA").Value
        Catch ex As Exception
        End Try
        If Chaine = "oui" Then iniUtilisationDicoSaisieActe = True
        frmSaisieActe.MenuOutilsDicoSaisieacte.Checked = iniUtilisationDicoSaisieActe

        Chaine = "non"
        iniBeepDico = False
        Try
            Chaine = iterateur.Current.SelectSingleNode("Checked/BeepDico").Value
        Catch ex As Exception
        End Try
        If Chaine = "oui" Then iniBeepDico = True
        ' The beep option is shown as the dictionary form's checkbox rather than as a menu item.
        frmDictionnaire.chkBeep.Checked = iniBeepDico

        ' A missing folder element leaves the folder empty ("") instead of keeping the previous
        ' value.
        Chaine = ""
        Try
            Chaine = iterateur.Current.SelectSingleNode("Directory/DirPhotos").Value
        Catch ex As Exception
        End Try
        sDirPhoto = Chaine

        Chaine = ""
        Try
            Chaine = iterateur.Current.SelectSingleNode("Directory/DirFichierSA").Value
        Catch ex As Exception
        End Try
        sDirFichierSA = Chaine

        ' Runs last, after every setting and folder has been loaded from the file.
        ValidationLogiciel()
    End Sub
#End Region

End Module
