Option Explicit On
Imports System.IO

Partial Module modOutils

    ''' <summary>
    ''' Maps a form index to that form and its ErrorProvider, then clears it; frmEntete is passed
    ''' with Nothing because its controls never reach SetError, and an index outside 0 to 7 does
    ''' nothing. These indexes differ from the fiche type codes used in VisibilitéFicheEnCours.
    ''' </summary>
    Private Sub EffacerTextBox(ByVal noforme As Integer)
        Select Case noforme
            Case 0
                EffacerTextBox_Suite(frmEntete, Nothing)
            Case 1
                EffacerTextBox_Suite(frmNaissance, frmNaissance.ErrorProviderN)
            Case 2
                EffacerTextBox_Suite(frmMariage, frmMariage.ErrorProviderM)
            Case 3
                EffacerTextBox_Suite(frmDeces, frmDeces.ErrorProviderD)
            Case 4
                EffacerTextBox_Suite(frmNotaire3, frmNotaire3.ErrorProviderN3)
            Case 5
                EffacerTextBox_Suite(frmNotaire1, frmNotaire1.ErrorProviderN1)
            Case 6
                EffacerTextBox_Suite(frmNotaire2, frmNotaire2.ErrorProviderN2)
            Case 7
                EffacerTextBox_Suite(frmRecensement, frmRecensement.ErrorProviderRe)
        End Select

    End Sub

    ''' <summary>
    ''' Walks the direct children of forme; text boxes are cleared and have their length limit and
    ''' colour reset, and group boxes are entered recursively with the same ErrorProvider. Other
    ''' containers, such as panels or tab pages, are not entered, so text boxes inside them are left
    ''' untouched.
    ''' </summary>
    Private Sub EffacerTextBox_Suite(ByVal forme As Control, ByVal erreur As ErrorProvider)

        Dim ctl As Control = Nothing
        Dim txtBox As TextBox = Nothing

        For Each ctl In forme.Controls

            If TypeOf ctl Is TextBox Then

                ' Réinitialiser le texte
                txtBox = DirectCast(ctl, System.Windows.Forms.TextBox)
                ' Clearing the text first and then setting MaxLength leaves each box empty with a
                ' fresh limit, whatever it held before.
                txtBox.Text = ""

                ' Réinitialiser la longueur du champ
                txtBox.MaxLength = 149

                ' The name tests run in sequence, so when several fragments match, the last one
                ' wins. For example, "txtNJourDeces" gets 2, and a box whose name has no fragment
                ' keeps the default of 149.
                If txtBox.Name.Contains("Sexe") Then
                    txtBox.MaxLength = 1
                End If
                If txtBox.Name.Contains("Jour") Then
                    txtBox.MaxLength = 2
                End If
                If txtBox.Name.Contains("Mois") Then
                    txtBox.MaxLength = 4
                End If
                If txtBox.Name.Contains("Annee") Then
                    txtBox.MaxLength = 4
                End If
                If txtBox.Name.Contains("CheminPhoto") Then
                    txtBox.MaxLength = 511
                End If
                If txtBox.Name.Contains("NoteGene") Then
                    txtBox.MaxLength = 511
                End If

                ' Réinitialiser la couleur du texte
                txtBox.ForeColor = Color.Black

                ' Only boxes outside frmEntete touch the ErrorProvider; frmEntete's call passes
                ' Nothing, so this test keeps SetError from being reached with a null provider.
                If Not ctl.TopLevelControl.Name = "frmEntete" Then
                    ' Réinitialiser les erreurs
                    Try
                        ' Any exception from SetError is swallowed, so one failing control does
                        ' not stop the reset of the rest.
                        erreur.SetError(ctl, "")
                    Catch ex As Exception

                    End Try
                End If

            ElseIf TypeOf ctl Is GroupBox Then
                ' Parcourir les enfants (récursivité)
                EffacerTextBox_Suite(ctl, erreur)

            End If

        Next ctl

    End Sub

    ''' <summary>
    ''' Handles shared function keys for the calling forms: F2 to F5 show and focus a tool window,
    ''' F6 starts the system calculator, and every other key is ignored.
    ''' </summary>
    Public Sub RaccourcisClavier(ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F2
                frmCalendrier.Visible = True
                frmCalendrier.Focus()
            Case Keys.F3
                ' The INSEE data is loaded before the window is shown, so the window opens with
                ' its data already present.
                ChargerFichierInsee()
                frmInsee.Visible = True
                frmInsee.Focus()
            Case Keys.F4
                frmRechercheActe.Visible = True
                ' Restoring WindowState brings back a minimised search or photo window, not just a
                ' hidden one.
                frmRechercheActe.WindowState = FormWindowState.Normal
                frmRechercheActe.Focus()
            Case Keys.F5
                frmPhoto.Visible = True
                frmPhoto.WindowState = FormWindowState.Normal
                frmPhoto.Focus()
            Case Keys.F6
                Shell("calc.exe", AppWinStyle.NormalFocus)
        End Select
    End Sub

    ''' <summary>
    ''' Sets the fiche number bounds on all seven entry forms to 1 through NbFiche.
    ''' bChangementDeFicheDemande stays True for the whole update and is lowered only after the last
    ''' Maximum is set.
    ''' </summary>
    Private Sub ModifierMinMaxFiche()
        bChangementDeFicheDemande = True
        frmNaissance.lstNNumeroFiche.Minimum = 1
        frmMariage.lstMNumeroFiche.Minimum = 1
        frmDeces.lstDNumeroFiche.Minimum = 1
        frmNotaire3.lstN3NumeroFiche.Minimum = 1
        frmNotaire1.lstN1NumeroFiche.Minimum = 1
        frmNotaire2.lstN2NumeroFiche.Minimum = 1
        frmRecensement.lstReNumeroFiche.Minimum = 1
        frmNaissance.lstNNumeroFiche.Maximum = NbFiche
        frmMariage.lstMNumeroFiche.Maximum = NbFiche
        frmDeces.lstDNumeroFiche.Maximum = NbFiche
        frmNotaire3.lstN3NumeroFiche.Maximum = NbFiche
        frmNotaire1.lstN1NumeroFiche.Maximum = NbFiche
        frmNotaire2.lstN2NumeroFiche.Maximum = NbFiche
        frmRecensement.lstReNumeroFiche.Maximum = NbFiche
        bChangementDeFicheDemande = False
    End Sub

    ''' <summary>
    ''' Builds a full image path from a folder and a file name and hands it to the photo window. A
    ''' missing extension defaults to .jpg, and only BMP, JPG, TIF or GIF is accepted.
    ''' </summary>
    Public Sub AfficherLaPhoto(ByVal nomchemin As String, ByVal ficimage As String)

        ' Vérifier si nomchemin se termine par un "\"
        Dim fiInfo As FileInfo = Nothing
        ' An empty folder gets no separator, so the file name is used as is, as a relative path.
        If nomchemin.Length <> 0 Then
            If nomchemin.Last <> "\" Then nomchemin = nomchemin & "\"
        End If
        ' For example, "C:\Photos" with "acte12" becomes "C:\Photos\acte12.jpg", while
        ' "acte12.tif" keeps its own extension.
        If Path.GetExtension(ficimage).Length = 0 Then ficimage = ficimage & ".jpg"
        ficimage = nomchemin & ficimage
        fiInfo = New FileInfo(ficimage)

        ' Vérifier extension
        If fiInfo.Extension.ToUpper <> ".BMP" And fiInfo.Extension.ToUpper <> ".JPG" And fiInfo.Extension.ToUpper <> ".TIF" And fiInfo.Extension.ToUpper <> ".GIF" Then
            ' The comparison upper-cases the extension, so ".jpg" and ".JPG" both pass, but
            ' ".jpeg" falls into this message and the photo is not opened.
            Chaine = "Il semblerait que l'extension de ce nom de fichier :" & vbCrLf & ficimage & vbCrLf
            Chaine = Chaine & "ne soit pas correcte !"
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        frmPhoto.OuvrirPhotoDepuisFenetreDeSaisie(ficimage)

    End Sub

    ''' <summary>
    ''' Runs an interactive update check that only works when the application was network-deployed.
    ''' It asks before installing, and any exception during the check or the install falls into the
    ''' manual-install message.
    ''' </summary>
    Public Sub MiseAJour()
        If My.Application.IsNetworkDeployed Then
            Try
                ' CheckForUpdate only answers yes or no; the available version number shown to the
                ' user comes from a second, detailed check.
                If My.Application.Deployment.CheckForUpdate() = True Then
                    Chaine = "Une mise à jour de SaisieActe est disponible, il s'agit de la " & My.Application.Deployment.CheckForDetailedUpdate.AvailableVersion.ToString & vbCrLf & vbCrLf
                    Chaine = Chaine & "Voulez vous l'installer ?"
                    If MessageBox.Show(Chaine, "Mise à jour", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = DialogResult.Yes Then

                        ' Update returns whether the install succeeded, and the new version takes
                        ' effect only at the next start.
                        If My.Application.Deployment.Update Then
                            Chaine = "La mise à jour sera effective au prochain démarrage de SaisieActe." & vbCrLf & vbCrLf
                            Chaine = Chaine & "Pourquoi n'en profiteriez vous pas pour faire une sauvegarde..."
                            MessageBox.Show(Chaine, "Mise à jour", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Else
                            MessageBox.Show("La mise à jour a échoué !", "Mise à jour", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                    End If
                Else
                    Chaine = "Vous êtes en possession de la version "
                    Chaine = Chaine & My.Application.Info.Version.ToString & " de SaisieActe." & vbCrLf & vbCrLf
                    Chaine = Chaine & "Il n'y a pas de nouvelle mise à jour."
                    MessageBox.Show(Chaine, "Mise à jour", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            Catch ex As Exception
                Chaine = "La mise à jour automatique a échoué, il faut la faire manuellement." & vbCrLf
                Chaine = Chaine & "Il faut d'abord désinstaller la version actuelle (voir l'aide F1)," & vbCrLf
                Chaine = Chaine & "puis télécharger le fichier 'setup.exe' à partir de l'onglet 'Téléchargement'" & vbCrLf
                Chaine = Chaine & "du site www.editeur-logiciel.example"
                MessageBox.Show(Chaine, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MsgBox("Application is not ClickOnce deployed")
        End If
    End Sub

    ''' <summary>
    ''' Left-pads the decimal text of valeur with remplacement up to ncar characters. For example,
    ''' (3, 7, "0") gives "007", and (3, 1234, "0") returns "1234" unchanged because the text is
    ''' already longer.
    ''' </summary>
    Public Function FormateEntierToString(ByVal ncar As Integer, ByVal valeur As Integer, ByVal remplacement As Char) As String
        Dim sRep As String = Nothing
        Dim i As Integer = Nothing
        sRep = valeur.ToString
        For i = 1 To ncar
            ' The loop runs ncar times, but padding is added only while the text is still short,
            ' so it never grows past ncar.
            If sRep.Length < ncar Then sRep = remplacement & sRep
        Next i
        FormateEntierToString = sRep
    End Function

    ''' <summary>
    ''' Shows or hides the form for a fiche type code. A negative code and its positive value pick
    ''' the same form, and codes 2 and 6 (with their negatives) both map to the marriage form.
    ''' </summary>
    Private Sub VisibilitéFicheEnCours(ByVal ancien_TypeFicheEnCours As Integer, ByVal brep As Boolean)
        Select Case ancien_TypeFicheEnCours
            Case -1, 1
                frmNaissance.Visible = brep 'True
            Case -2, 2, -6, 6
                frmMariage.Visible = brep 'True
            Case -3, 3
                frmDeces.Visible = brep 'True
            Case -4, 4
                frmNotaire1.Visible = brep 'True
            Case -5, 5
                frmNotaire2.Visible = brep 'True
            Case -7, 7
                frmNotaire3.Visible = brep 'True
            Case -8, 8
                frmRecensement.Visible = brep 'True
        End Select
    End Sub

    ''' <summary>
    ''' Builds the bit mask numFenetre from the visible application windows. Each title is matched
    ''' to a known form, and that form's bit is set only if the form is visible.
    ''' </summary>
    Public Sub GetOpenFormTitles()
        Dim fenetresOuvertes As New Collection
        Dim i As Integer = Nothing

        Try
            For Each frm As Form In My.Application.OpenForms
                ' The titles are collected through GetFormTitle, so forms owned by another thread
                ' are read by marshalling onto that form's thread.
                fenetresOuvertes.Add(GetFormTitle(frm))
            Next frm

        Catch ex As Exception
            ' If enumerating the open forms throws, the error text becomes one more entry and the
            ' mask is still built from what was gathered.
            fenetresOuvertes.Add("Error: " & ex.Message)
        End Try

        ' Worked example: if the main window and the birth form are visible, the mask is 1 Or 32 =
        ' 33.
        numFenetre = 0
        For i = 1 To fenetresOuvertes.Count
            ' Select Case stops at the first matching title, so if two forms shared a title, only
            ' the earlier Case could set its bit.
            Select Case CStr(fenetresOuvertes(i))
                Case frmSaisieActe.Text
                    If frmSaisieActe.Visible Then numFenetre = (numFenetre Or 1)
                Case frmCalendrier.Text
                    If frmCalendrier.Visible Then numFenetre = (numFenetre Or 2)
                Case frmDictionnaire.Text
                    If frmDictionnaire.Visible Then numFenetre = (numFenetre Or 4)
                Case frmInsee.Text
                    If frmInsee.Visible Then numFenetre = (numFenetre Or 8)
                Case frmRechercheActe.Text
                    If frmRechercheActe.Visible Then numFenetre = (numFenetre Or 16)
                Case frmNaissance.Text
                    If frmNaissance.Visible Then numFenetre = (numFenetre Or 32)
                Case frmMariage.Text
                    If frmMariage.Visible Then numFenetre = (numFenetre Or 64)
                Case frmDeces.Text
                    If frmDeces.Visible Then numFenetre = (numFenetre Or 128)
                Case frmNotaire3.Text
                    If frmNotaire3.Visible Then numFenetre = (numFenetre Or 256)
                Case frmNotaire1.Text
                    If frmNotaire1.Visible Then numFenetre = (numFenetre Or 512)
                Case frmNotaire2.Text
                    If frmNotaire2.Visible Then numFenetre = (numFenetre Or 1024)
                Case frmRecensement.Text
                    If frmRecensement.Visible Then numFenetre = (numFenetre Or 2048)

            End Select
        Next i

    End Sub

    ''' <summary>
    ''' The delegate has the same signature as GetFormTitle, so the function can be queued onto the
    ''' thread that owns the form.
    ''' </summary>
    Private Delegate Function GetFormTitleDelegate(ByVal f As System.Windows.Forms.Form) As [String]

    ''' <summary>
    ''' Returns the form's title directly on its owning thread. Otherwise it queues itself on the
    ''' owner, waits 10 ms and returns either a prefixed title or a fixed "Unresponsive thread"
    ''' text, so the caller never blocks longer than that.
    ''' </summary>
    Private Function GetFormTitle(ByVal f As System.Windows.Forms.Form) As [String]
        If f.InvokeRequired = False Then
            Return f.Text
        Else
            Dim d As New GetFormTitleDelegate(AddressOf GetFormTitle)
            Dim args() As Object = New Object() {f}

            Dim ar As IAsyncResult = f.BeginInvoke(d, args)
            System.Threading.Thread.Sleep(10)
            ' EndInvoke is reached only when the call has already finished, so it returns at once.
            If ar.IsCompleted Then
                Return "Different thread: " + f.EndInvoke(ar).ToString()
            Else
                Return "Unresponsive thread"
            End If
        End If
    End Function

#Region "User defined functions"

    ''' <summary>
    ''' Only sets the validation flag; nothing here checks a key.
    ''' </summary>
    Public Sub ValidationLogiciel()
        iniValidationSA3 = True
    End Sub

    ''' <summary>
    ''' Builds the expected activation key from the disk serial number and compares it with the text
    ''' typed on the registration form. The serial's four bytes, from the most significant to the
    ''' least, become eight hex characters that are run through sCrypter.
    ''' </summary>
    Public Function VerifierActivation() As Boolean
        Dim nsd As Integer = Nothing ' Numéro de série du disque
        Dim cle As String = Nothing  ' Clé saisie par l'utilisateur (déjà encodée)
        Dim b1 As Integer = Nothing
        Dim b2 As Integer = Nothing
        Dim b3 As Integer = Nothing
        Dim b4 As Integer = Nothing
        Dim c1 As String = Nothing
        Dim c2 As String = Nothing
        Dim c3 As String = Nothing
        Dim c4 As String = Nothing

        cle = frmEnregistrement.txtActivation.Text
        ' The serial comes back through the ByRef argument; the function's return value is not
        ' used here.
        LireNumeroSerie(nsd)
        ' The mask keeps each byte between 0 and 255 even when the serial is negative. For
        ' example, &H1A2B3C4D splits into 1A, 2B, 3C and 4D.
        b1 = (nsd >> 24) And &HFF
        b2 = (nsd >> 16) And &HFF
        b3 = (nsd >> 8) And &HFF
        b4 = nsd And &HFF
        c1 = Hex(b1)
        ' Hex drops leading zeros, so single digits are padded. A byte of 5 becomes "05", which
        ' keeps the string at exactly eight characters.
        If c1.Length = 1 Then c1 = "0" & c1
        c2 = Hex(b2)
        If c2.Length = 1 Then c2 = "0" & c2
        c3 = Hex(b3)
        If c3.Length = 1 Then c3 = "0" & c3
        c4 = Hex(b4)
        If c4.Length = 1 Then c4 = "0" & c4

        ' On a la clé de l'utilisateur pour ce disque
        Chaine = c1 & c2 & c3 & c4
        Dim decodage As Boolean = False
        ' With serial &H1A2B3C4D, the characters "1A2B3C4D" are transformed one by one by
        ' sCrypterXOR; the first "1" gives 1 Xor 1 = 0, which becomes "0".
        Chaine = sCrypter(decodage, Chaine)

        ' Validation
        VerifierActivation = False
        ' String.Compare is case-sensitive by default, so a key typed in a different case does not
        ' validate.
        If String.Compare(Chaine, cle) = 0 Then VerifierActivation = True
    End Function

    ''' <summary>
    ''' Reads the volume serial of the install drive into iNumeroSerieDisque, then retries with an
    ''' empty root name if that fails. It returns 0 when both attempts fail, and the serial
    ''' otherwise.
    ''' </summary>
    Public Function LireNumeroSerie(ByRef iNumeroSerieDisque As Integer)

        Dim SLecteur As String      ' Disque à tester
        Dim bReponse As Boolean     ' Réponse de la fonction

        ' Le numéro de série du disque
        SLecteur = System.Windows.Forms.Application.StartupPath.Substring(0, 3)

        ' The first three characters of the startup path form the drive root, for example "C:\"
        ' from "C:\Program Files\App".
        bReponse = bLireNSD(SLecteur, iNumeroSerieDisque) ' Uniquement dans le dossier d'installation de SaisieActe
        If bReponse = False Then
            SLecteur = ""
            bReponse = bLireNSD(SLecteur, iNumeroSerieDisque) ' Partout
        End If
        If bReponse = False Then
            LireNumeroSerie = 0
        Else
            LireNumeroSerie = iNumeroSerieDisque
        End If

    End Function

    ''' <summary>
    ''' The Boolean argument is accepted but not used; every call gets the same XOR transform.
    ''' Because the transform is its own inverse for allowed characters, applying it twice gives
    ''' back the input.
    ''' </summary>
    Public Function sCrypter(ByRef bCleAuthentification As Boolean, ByVal sCle As String) As String

        sCrypter = sCrypterXOR(sCle)

    End Function

    ''' <summary>
    ''' Opens a prepared activation request in the default mail client, made from the department,
    ''' email and authentication fields. The registration form is hidden once bEnvoyerCourriel
    ''' reports success, which it always does.
    ''' </summary>
    Public Sub EnvoiMailActivation()

        Dim sSujet As String
        Dim sCorps As String
        sSujet = "Demande d'activation de SaisieActe3."
        sCorps = "Departement : " & frmEnregistrement.txtNodep.Text & vbNewLine _
        & "Mail : " & frmEnregistrement.txtEmail1.Text & vbNewLine _
        & "Authentification : " & frmEnregistrement.txtAuthentification.Text & vbNewLine

        If bEnvoyerCourriel(sSujet, sCorps) Then
            Chaine = "- La demande de clé d'activation a été rédigée automatiquement dans votre messagerie." + vbNewLine
            Chaine = Chaine + "- Pensez à expédier le message (il n'y a rien à ajouter)." + vbNewLine
            Chaine = Chaine + "- Vous recevrez, dans les meilleurs délais, un mail contenant votre clé d'activation."
            MessageBox.Show(Chaine, "Enregistrement de SaisieActe3", MessageBoxButtons.OK, MessageBoxIcon.Information)
            frmEnregistrement.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Loads Contrat.txt from the resources folder into the registration form, reading it with the
    ''' system's default ANSI code page.
    ''' </summary>
    Public Sub ChargerFichierContrat()

        Dim Flec As StreamReader = Nothing

        Dim sFichier As String = sDirResources & "\Contrat.txt"

        If File.Exists(sFichier) = False Then
            MsgBox("Ce fichier n'existe pas !", vbOKOnly, "ATTENTION")
            Exit Sub
        Else
            ' Ouvrir le fichier
            Flec = New StreamReader(sFichier, System.Text.Encoding.Default)

            ' Chaine is a shared module field reused as scratch text by several methods here, so
            ' its earlier content is simply overwritten.
            Chaine = ""
            Do While Flec.EndOfStream = False
                Dim line As String = Flec.ReadLine()
                ' Every line, including the last one, gets a line break, so the displayed text
                ' ends with a trailing newline.
                Chaine = Chaine + line + vbNewLine
            Loop
            Flec.Close()

            frmEnregistrement.txtContrat.Text = Chaine

        End If

    End Sub

    ' Numéro de série du disque
    Private Function bLireNSD(ByRef sLecteur As String, ByRef iNSD As Integer) As Boolean
        ' Any runtime error jumps to Trappe, which shows a message and returns the function's
        ' default value, False.
        On Error GoTo Trappe
        Dim cleVolume As String
        Dim cleVolSer As String
        Dim maxlc As Integer          ' Longueur max. des noms des fichiers du disque
        Dim sysflg As Integer         ' Attributes système du fichier

        ' Both name buffers are pre-filled with 256 null characters, and 255 is passed as their
        ' size, so the API has room to write into them.
        cleVolume = New String(Chr(0), 256)
        cleVolSer = New String(Chr(0), 256)

        ' Demander maintenant le numéro de série de ce disque
        If GetVolumeInformation(sLecteur, cleVolume, 255, iNSD, maxlc, sysflg, cleVolSer, 255) = 0 Then
            bLireNSD = False
            Exit Function
        End If
        ' A last DLL error of 21 is treated as a failure even when the call itself returned
        ' non-zero.
        If Err.LastDllError = 21 Then
            bLireNSD = False
            Exit Function
        End If
        ' A serial of zero is also treated as a failure, so the caller retries or reports 0.
        If iNSD = 0 Then
            bLireNSD = False
            Exit Function
        Else
            bLireNSD = True
            Exit Function
        End If
Trappe:
        MessageBox.Show("bLireNSD")
    End Function

    ''' <summary>
    ''' Transforms each character of sCle in place. The character is mapped to a value from 0 to 63,
    ''' XORed with its position masked to six bits, and mapped back to a character. With hex input,
    ''' the values stay below 16 and so do the XOR results, so the output is also hex characters.
    ''' </summary>
    Private Function sCrypterXOR(ByVal sCle As String) As String

        ' Cette fonction crypte la clé avec un algorithme XOR
        ' La clé ne peut contenir que des chiffres ou de lettres (mini et maj), (# et * dans la réserve)

        Dim sCleBinaire As String = sCle

        Dim iPosition As Integer = Nothing          ' Index dans la clé
        Dim iCar As Integer = Nothing               ' Caractère à traiter
        Dim iDivCar As Integer = Nothing            ' Fraction du caractère à traiter
        Dim iIndexXOR As Integer = Nothing          ' Index du caractère dans la clé
        Dim iCarXOR As Integer = Nothing            ' Caractère traité à partir de l'index
        Dim iCarCrypte As Integer = Nothing         ' Caractère crypté

        For iPosition = 1 To Len(sCle)
            iCar = Asc(Mid(sCle, iPosition, 1))
            iDivCar = iCoderCar(iCar)                               ' Diviser le caractère
            ' The position is 1-based, so the first character is XORed with 1. For example, "A"
            ' (10) at position 2 gives 10 Xor 2 = 8, which becomes "8".
            iIndexXOR = iPosition                                   ' Calcul de l'index de la clé
            iCarXOR = iXORCar(iDivCar, iIndexXOR)                   ' Calcul du caractère à partir de l'index
            iCarCrypte = iCoderCar(iCarXOR, True)                   ' Reconstitution du caractère crypté
            Mid(sCleBinaire, iPosition, 1) = Chr(iCarCrypte)        ' Remplacement du caractère
        Next iPosition

        sCrypterXOR = sCleBinaire

    End Function

    ''' <summary>
    ''' Because iNbBit is the constant 64, only the Case 64 branch can run: the low six bits of
    ''' iNombre are XORed into iCar, keeping a value from 0 to 63 inside the same range.
    ''' </summary>
    Private Function iXORCar(ByRef iCar As Integer, ByRef iNombre As Integer) As Integer

        ' Traite chaque octet par paquet de bits (pour alléger)

        Const iNbBit As Integer = 64 ' Valeur pour cette application, à changer absolument dans autre cas.

        Select Case iNbBit
            Case 2 To 7
                iXORCar = (iNombre And 3) Xor iCar
            Case 8 To 15
                iXORCar = (iNombre And 7) Xor iCar
            Case 16 To 31
                iXORCar = (iNombre And 15) Xor iCar
            Case 32 To 63
                iXORCar = (iNombre And 31) Xor iCar
            Case 64
                iXORCar = (iNombre And 63) Xor iCar
            Case Else
                iXORCar = iCar  ' Valeur inchangée sinon
        End Select

    End Function

    ''' <summary>
    ''' Maps the allowed characters to values from 0 to 63 and back: "0" to "9" become 0 to 9, "A"
    ''' to "Z" become 10 to 35, "a" to "z" become 36 to 61, "#" becomes 62 and "*" becomes 63. For
    ''' example, "a" (97) gives 36, and 36 decodes back to 97.
    ''' </summary>
    Private Function iCoderCar(ByRef iCodeCar As Integer, Optional ByRef bDecoder As Boolean = False) As Integer
        Dim iCoder As Integer = Nothing
        Dim iDecode As Integer = Nothing
        If bDecoder = False Then
            ' Codage
            Select Case iCodeCar
                Case Asc("0") To Asc("9")
                    iCoderCar = iCodeCar - 48
                Case Asc("A") To Asc("Z")
                    iCoderCar = iCodeCar - 55
                Case Asc("a") To Asc("z")
                    iCoderCar = iCodeCar - 61
                Case Asc("#")
                    iCoderCar = 62
                Case Asc("*")
                    iCoderCar = 63
                Case Else
                    ' When encoding, a character outside the alphabet shows a message and passes
                    ' through with its raw code.
                    iCoderCar = iCodeCar
                    MsgBox("Caractère non autorisé !")
            End Select
        Else
            ' Décodage
            iCoder = iCodeCar
            Select Case iCoder
                Case 0 To 9
                    iDecode = iCoder + 48
                Case 10 To 35
                    iDecode = iCoder + 65 - 10
                Case 36 To 61
                    iDecode = iCoder + 97 - 26 - 10
                Case 62
                    iDecode = Asc("#")
                Case 63
                    iDecode = Asc("*")
                Case Else
                    iDecode = iCoder
                    MsgBox("Caractère non autorisé !")
                    ' When decoding, a value outside 0 to 63 shows a message and exits before the
                    ' assignment, so the function returns 0.
                    Exit Function
            End Select
            iCoderCar = iDecode
        End If

    End Function

    ' Envoyer demande d'activation
    Private Function bEnvoyerCourriel(ByVal sSujet As String, ByVal sContenu As String) As Boolean

        ' Builds the query part of a mailto link. Line breaks in the body become %0D%0A and double
        ' quotes are removed. For subject "S" and body "a" followed by a line break, the query is
        ' "?Subject=S&Body=a%0D%0A".
        Dim sObjet As String = ""
        If sSujet.Length > 0 Then sObjet = "&Subject=" & sSujet
        If sContenu.Length > 0 Then sObjet = sObjet & "&Body=" & sContenu.Replace(vbNewLine, "%0D%0A").Replace("""", "")
        ' The first parameter must start with "?" rather than "&", so the first character is
        ' swapped in place.
        If Mid(sObjet, 1, 1) = "&" Then Mid(sObjet, 1, 1) = "?"

        Dim sEmail As String = "activation@editeur-logiciel.example"
        sObjet = "mailto:" & sEmail & sObjet

        ' The link is handed to the shell, which opens the default mail client. The result of that
        ' call is not checked, and the function reports True in every case.
        ShellExecute(0, "open", sObjet, Nothing, Nothing, 1)

        bEnvoyerCourriel = True

    End Function

#End Region

End Module
