' Two independent routines. DiversTrucs writes runtime and machine information to the console:
' executable version, directories, user, memory, command-line arguments, environment variables,
' special folders and logical drives. TraiteXml_kjkjhkjhk reads the settings file SaisieActe.xml
' from the folder in sDirSaisieacte and copies each stored value into shared ini and validation
' variables and into controls on several forms. For that reason sDirSaisieacte must be set before
' it runs.
Imports System.Xml

Module modExemples

    Public Sub DiversTrucs()
        Dim s As String

        Dim vi As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Environment.GetCommandLineArgs()(0))
        s = vi.FileMajorPart & "." & vi.FileMinorPart & "." & vi.FileBuildPart & "." & vi.FilePrivatePart

        Dim ver As Version = Environment.Version
        Console.WriteLine("Version Framework = {0}", ver)
        Dim ligneCmd As String = Environment.GetCommandLineArgs()(0)
        ' A bare name with no backslash gives an empty string.
        ' Example: "C:\Prog\App.exe" gives "C:\Prog".
        Dim RepertExe As String = ligneCmd.Substring(0, Math.Max(0, ligneCmd.LastIndexOf("\"c)))
        Console.WriteLine("Le repertoire courant est : {0}", Environment.CurrentDirectory)
        Console.WriteLine("Repertoire systeme = {0}", Environment.SystemDirectory)
        Console.WriteLine("Nom utilisateur = {0}", Environment.UserName)
        Console.WriteLine("Mémoire allouée au process en cours = {0} octets", Environment.WorkingSet)
        Console.WriteLine("Arguments de ligne de commande")
        Dim tabArgs() As String = Environment.GetCommandLineArgs()
        Dim i As Integer
        For i = 0 To tabArgs.Length - 1
            Console.WriteLine("Args({0}) = {1}", i, tabArgs(i))
        Next
        ' Affiche les variables d'environnement utilisées par system.Environment
        Dim sEnv As IDictionary = Environment.GetEnvironmentVariables()
        Console.WriteLine("USERNAME = {0}", sEnv("USERNAME"))
        Dim act As IEnumerator = sEnv.Keys.GetEnumerator()
        Do While (act.MoveNext())
            Console.WriteLine("{0} = {1}", act.Current, sEnv(act.Current))
        Loop
        ' Repertoires speciaux
        Console.WriteLine("Répertoire spéciaux")
        ' Enum.GetValues lists every SpecialFolder member, so one path is printed per enum value.
        Dim tabEnumRepSpec As Array = [Enum].GetValues(GetType(Environment.SpecialFolder))
        For i = 0 To tabEnumRepSpec.Length - 1
            Console.WriteLine(Environment.GetFolderPath(CType(tabEnumRepSpec.GetValue(i), Environment.SpecialFolder)))
        Next
        ' Lecteurs logiques
        Console.WriteLine("Lecteurs logiques")
        Dim tabStr() As String = Environment.GetLogicalDrives()
        For i = 0 To tabStr.Length - 1
            Console.WriteLine(tabStr(i))
        Next i
    End Sub

    Public Sub TraiteXml_kjkjhkjhk()
        ' Ouvrir SaisieActe.xml et récupérer les valeurs stockées au paramétrage
        Dim sXml As String = sDirSaisieacte & "\SaisieActe.xml"
        Dim navDoc As XPath.XPathDocument
        Dim navNav As XPath.XPathNavigator
        Dim navIter As XPath.XPathNodeIterator
        Dim niveau As Integer

        ' The whole file is loaded when the XPathDocument is built; a missing file or malformed
        ' XML throws here before any setting changes.
        navDoc = New XPath.XPathDocument(sXml)
        navNav = navDoc.CreateNavigator()
        navIter = navNav.Select("SaisieActe3") ' Définir le noeud de départ
        ' MoveNext positions the iterator on the first SaisieActe3 element, and every later
        ' SelectSingleNode path is relative to that element.
        navIter.MoveNext()
        ' Each SelectSingleNode result is read through .Value directly, so every queried child
        ' element must exist; an absent one returns Nothing and the read throws.
        Chaine = navIter.Current.SelectSingleNode("Date").Value     ' Date format AAAAMMDD
        ' All four recent-file menu items are first cleared and hidden, so any item beyond the
        ' stored count stays hidden.
        iniNbFic = 0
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
        ' CInt needs a numeric text here. The loop below runs only for counts from 1 upward, and a
        ' count above 4 matches no Case for the extra indexes.
        iniNbFic = CInt(navIter.Current.SelectSingleNode("FichiersRecents/NbFichiersRecents").Value)   ' Nombre de fichiers actes mémorisés
        iniFic1234(0) = navIter.Current.SelectSingleNode("FichiersRecents/FichierRecent1").Value    ' Fic1
        iniFic1234(1) = navIter.Current.SelectSingleNode("FichiersRecents/FichierRecent2").Value    ' Fic2
        iniFic1234(2) = navIter.Current.SelectSingleNode("FichiersRecents/FichierRecent3").Value    ' Fic3
        iniFic1234(3) = navIter.Current.SelectSingleNode("FichiersRecents/FichierRecent4").Value    ' Fic4
        ' With NbFichiersRecents = 2, items 1 and 2 get their texts and are shown if non-empty.
        ' Items 3 and 4 stay hidden with no text, even though iniFic1234(2) and (3) still hold
        ' their stored paths.
        For niveau = 0 To iniNbFic - 1
            Select Case niveau
                Case 0
                    frmSaisieActe.MenuFichierRecent1.Text = iniFic1234(niveau)
                    ' In VB string comparison Nothing equals "", so an empty FichierRecent element
                    ' leaves its menu item hidden.
                    If iniFic1234(niveau) <> Nothing Then
                        frmSaisieActe.MenuFichierRecent1.Visible = True
                    End If
                Case 1 : frmSaisieActe.MenuFichierRecent2.Text = iniFic1234(niveau)
                    If iniFic1234(niveau) <> Nothing Then
                        frmSaisieActe.MenuFichierRecent2.Visible = True
                    End If
                Case 2 : frmSaisieActe.MenuFichierRecent3.Text = iniFic1234(niveau)
                    If iniFic1234(niveau) <> Nothing Then
                        frmSaisieActe.MenuFichierRecent3.Visible = True
                    End If
                Case 3 : frmSaisieActe.MenuFichierRecent4.Text = iniFic1234(niveau)
                    If iniFic1234(niveau) <> Nothing Then
                        frmSaisieActe.MenuFichierRecent4.Visible = True
                    End If
            End Select
        Next niveau

        ' The four activation values are kept in the shared ValidationSA3 variables and shown on
        ' the registration form; the single stored email fills both email boxes.
        ValidationSA3Nodep = navIter.Current.SelectSingleNode("Activation/Nodep").Value
        ValidationSA3Email = navIter.Current.SelectSingleNode("Activation/Email").Value
        ValidationSA3Authentification = navIter.Current.SelectSingleNode("Activation/CleAuthen").Value
        ValidationSA3Activation = navIter.Current.SelectSingleNode("Activation/CleActiv").Value
        frmEnregistrement.txtNodep.Text = ValidationSA3Nodep
        frmEnregistrement.txtEmail1.Text = ValidationSA3Email
        frmEnregistrement.txtEmail2.Text = ValidationSA3Email
        frmEnregistrement.txtAuthentification.Text = ValidationSA3Authentification
        frmEnregistrement.txtActivation.Text = ValidationSA3Activation

        Chaine = navIter.Current.SelectSingleNode("SaisieNMD").Value    ' Mode de saisie des dates Normal (oui ou non)
        ' Each flag defaults to False and only the exact text "oui" sets it to True, so "non", an
        ' empty element or any other text all give False.
        iniSaisieNMD = False
        If Chaine = "oui" Then
            iniSaisieNMD = True
        End If

        Chaine = navIter.Current.SelectSingleNode("NumAuto").Value  ' Numerotation automatique des actes de 1 à 999999 (oui ou non)
        iniNumerotationAuto = False
        If Chaine = "oui" Then
            iniNumerotationAuto = True
        End If

        Chaine = navIter.Current.SelectSingleNode("Duplication").Value  ' Duplication de l'acte précédent (oui ou non)
        iniDuplication = False
        If Chaine = "oui" Then
            iniDuplication = True
        End If

        Chaine = navIter.Current.SelectSingleNode("BullesAide").Value   ' utilisation des texte d'aide au niveau de la saisie (oui ou non)
        ' Unlike the other flags, an empty BullesAide value changes nothing, so iniBullesAide and
        ' the five forms' tooltips keep their previous state. Only a non-empty value switches them
        ' together on ("oui") or off (anything else).
        If Chaine <> Nothing Then
            If Chaine = "oui" Then
                iniBullesAide = True
                frmCalendrier.ToolTip1.Active = True
                frmDeces.ToolTip1.Active = True
                frmMariage.ToolTip1.Active = True
                frmNaissance.ToolTip1.Active = True
                frmRechercheActe.ToolTip1.Active = True
            Else
                iniBullesAide = False
                frmCalendrier.ToolTip1.Active = False
                frmDeces.ToolTip1.Active = False
                frmMariage.ToolTip1.Active = False
                frmNaissance.ToolTip1.Active = False
                frmRechercheActe.ToolTip1.Active = False
            End If
        End If

        Chaine = navIter.Current.SelectSingleNode("UtilisationDicos").Value    ' Utilisation des dictionnaires de saisie automatique (oui ou non)
        iniUtilisationDico = False
        If Chaine = "oui" Then
            iniUtilisationDico = True
        End If

        Chaine = navIter.Current.SelectSingleNode("RemplacementSA").Value    ' Utilisation des dictionnaires de saisie automatique (oui ou non)
        ' RemplacementSA drives iniUtilisationDicoSaisieActe on its own, separately from the
        ' UtilisationDicos flag read just before.
        iniUtilisationDicoSaisieActe = False
        If Chaine = "oui" Then
            iniUtilisationDicoSaisieActe = True
        End If

        Chaine = navIter.Current.SelectSingleNode("BeepDico").Value    ' Avertissement sonore de la saisie automatique (oui ou non)
        iniBeepDico = False
        If Chaine = "oui" Then
            iniBeepDico = True
        End If

        Return

    End Sub

End Module
