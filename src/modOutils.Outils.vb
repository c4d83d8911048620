Option Strict Off
Option Explicit On

Partial Module modOutils

    ''' <summary>
    ''' Menu A propos > Config : affiche les informations sur le système et les dossiers utilisés
    ''' par le programme.
    ''' </summary>
    Public Sub InformationsSysteme()
        ' Shows the text built by TexteInformationsSysteme in a message box with a single OK
        ' button and the information icon.
        MessageBox.Show(TexteInformationsSysteme(), "Configuration", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Builds the Config text line by line with vbCrLf: program version, system, .NET runtime,
    ''' process bitness and screen size, then the program folders and the file in use.
    ''' </summary>
    Function TexteInformationsSysteme() As String
        Dim sTexte As String

        sTexte = "SaisieActe3 version " & My.Application.Info.Version.ToString & vbCrLf & vbCrLf
        sTexte = sTexte & "Système : " & My.Computer.Info.OSFullName & " (" & Environment.OSVersion.VersionString & ")" & vbCrLf
        sTexte = sTexte & "Version de .NET : " & Environment.Version.ToString & vbCrLf
        sTexte = sTexte & "Processus 64 bits : " & IIf(Environment.Is64BitProcess, "oui", "non") & vbCrLf
        ' Only the primary screen is measured; the doubled vbCrLf leaves a blank line between the
        ' system part and the folders.
        sTexte = sTexte & "Écran : " & Screen.PrimaryScreen.Bounds.Width & " x " & Screen.PrimaryScreen.Bounds.Height & vbCrLf & vbCrLf
        sTexte = sTexte & "Dossier du programme : " & sDirInstall & vbCrLf
        sTexte = sTexte & "Dossier des données : " & sDirSaisieacte & vbCrLf
        sTexte = sTexte & "Dossier des ressources : " & sDirResources & vbCrLf
        sTexte = sTexte & "Dossier des relevés : " & sDirFichierSA & vbCrLf
        sTexte = sTexte & "Dossier des photos : " & sDirPhoto & vbCrLf
        ' Last line, so no trailing vbCrLf.
        sTexte = sTexte & "Fichier en cours : " & NomFichierUtilise

        Return sTexte
    End Function

End Module
