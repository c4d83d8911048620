Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Text

Partial Module modOutils

    ''' <summary>
    ''' The outer index is 0 for the general dictionary, 1 for first names and 2 for surnames.
    ''' </summary>

    ''' <summary>
    ''' Returns -1 when the choice is cancelled, the file is missing or the conversion is refused. A
    ''' negative read result is passed on unchanged. In search mode it returns the load result (0,
    ''' or 1 for the older .sa3 layout); otherwise it returns 0 once the screens are filled.
    ''' nom_fichier may come back as the new .sz3 path.
    ''' </summary>
    Function ChoixFichierDepouillement(ByRef nom_fichier As String, ByRef toutes_les_fiches() As String, ByRef nb_fiche As Integer, ByRef fiche_entete() As String) As Integer
        Dim BoiteOuverture As OpenFileDialog
        Dim FichierSa3 As FileInfo = Nothing
        Dim FichierSz3 As FileInfo = Nothing
        Dim iRep As Integer = 0
        Dim chToken(49) As String

        ' -1 : erreur 0 ouverture OK 1 : OK mais old version
        BoiteOuverture = New OpenFileDialog

        ' si le nom de fichier est vide il va falloir en choisir un
        If nom_fichier = "" Then
            If sDirFichierSA = "" Then
                ' c'est le premier appel donc va chercher le dossier de base 
                BoiteOuverture.InitialDirectory = sDirSaisieacte
            Else
                ' c'est pas le premier appel donc ne va plus chercher le dossier de base 
                BoiteOuverture.InitialDirectory = sDirFichierSA
            End If

            BoiteOuverture.Title = "Choisir un fichier..."
            ' seuls les fichiers possédant ces extensions seront affichés
            BoiteOuverture.Filter = "Fichiers (*.sa3,*.sz3)|*.sa3;*.sz3|Tous les fichiers texte (*.txt)|*.txt|Tous les fichiers  (*.*)|*.*"
            ' On ne veut pas indiquer plusieurs fichiers à la fois
            BoiteOuverture.Multiselect = False
            ' Seul le fichier ayant ce filterIndex sera sélectionné par défaut 
            BoiteOuverture.FilterIndex = 1
            ' on veut vérifier que le fichier choisi existe vraiment
            BoiteOuverture.ValidateNames = True

            ' si click sur bouton OK
            If BoiteOuverture.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' Cancelling leaves nom_fichier empty, and the length check below turns that into
                ' -1.
                nom_fichier = BoiteOuverture.FileName
            End If

            ' vérifie que nom_fichier non blanc
            If nom_fichier.Length = 0 Then
                Return -1
            End If

            ' calcul le nom des 2 fichiers : .sa3 et .sz3
            FichierSa3 = New FileInfo(nom_fichier)
            ' sauvegarde du dossier
            sDirFichierSA = FichierSa3.DirectoryName

        Else
            ' fichier choisi 
            FichierSa3 = New FileInfo(nom_fichier)

        End If

        '======================================================================
        '  Lire le fichier zippé et renvoyer le fichier dans toutes_les_fiches
        '======================================================================
        iRep = ChargerFichier(nom_fichier, toutes_les_fiches, nb_fiche, fiche_entete)

        If iRep < 0 Then
            Return iRep
        End If

        If iRep = 1 Then
            ' The .sz3 name is derived from nom_fichier, which the main window passes as
            ' NomFichierUtilise itself. For example, "registre.sa3" gives "registre.sz3" in the
            ' same folder.
            FichierSz3 = New FileInfo(nom_fichier)
            ' Replace ignores case and hits every ".sa3" in the name. With "REG.SA3" the new name
            ' is "REG.sz3".
            nom_fichier = FichierSz3.DirectoryName & "\" & VB.Replace(FichierSz3.Name, ".sa3", ".sz3", 1, -1, VB.CompareMethod.Text)

            ' recalcule avec le bon nom de fichier
            FichierSz3 = New FileInfo(nom_fichier)

            'le fichier .sa3 a l'ancin format donc pas de fichier à lire.
            ' juste afficher  une information
            Chaine = "Afin de prendre en compte les modifications apportées par" & vbCrLf
            Chaine = Chaine & "cette nouvelle version (" & My.Application.Info.Version.ToString & ") de SaisieActe, le fichier que vous venez" & vbCrLf
            Chaine = Chaine & "de choisir '" & FichierSa3.Name & "' dans le dossier '" & FichierSa3.DirectoryName & "' restera en cet état." & vbCrLf & vbCrLf
            Chaine = Chaine & "Il va être maintenant recopié dans un nouveau fichier dont le nom sera :" & vbCrLf
            Chaine = Chaine & "'" & FichierSz3.Name & "' et il sera situé dans le même dossier." & vbCrLf
            Chaine = Chaine & "(remarquez la nouvelle extension du fichier)." & vbCrLf & vbCrLf
            Chaine = Chaine & "Tous les ajouts et toutes les modifications apportées se feront" & vbCrLf
            Chaine = Chaine & "désormais sur ce nouveau fichier."

            ' This notice is shown before the existence test, so the user reads it even when the
            ' copy is then refused.
            MessageBox.Show(Chaine, "INFORMATION IMPORTANTE", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' An existing .sz3 is never overwritten. The user has to open that file directly, and
            ' this call returns -1.
            If File.Exists(nom_fichier) Then
                Chaine = "Attention ce fichier a déjà était mis à jour de la nouvelle version." & vbCrLf
                Chaine = Chaine & "Il vous faut maintenant ouvrir le fichier :" & vbCrLf
                Chaine = Chaine & "'" & FichierSz3.Name & "' situé dans le dossier '" & FichierSz3.DirectoryName & "'." & vbCrLf & vbCrLf
                Chaine = Chaine & "Veuillez recommencer."

                MessageBox.Show(Chaine, "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return -1
            End If

            ' cree le fichier sz3 avec l'ancien contenu
            EnregistrerFichier(nom_fichier, toutes_les_fiches, nb_fiche)

        Else
            FichierSz3 = FichierSa3

        End If

        ' Search mode stops here. The header keeps its old file name, and no entry screen is set
        ' up.
        If bModeRecherche Then
            Return iRep
        End If

        ' remplacer l'entete
        ' recuperer l'entete
        chToken = toutes_les_fiches(0).Split(CType(vbTab, Char()))
        ' remplacer le nom de fichier dans l'entete
        chToken(5) = FichierSz3.Name
        toutes_les_fiches(0) = String.Join(vbTab, chToken)

        ' ChargerFichierSuite always returns 0, so a file converted from the older layout (iRep 1)
        ' is reported as 0 here. Only search mode, which returns earlier, passes the 1 back.
        iRep = ChargerFichierSuite(NomFichierUtilise, toutes_les_fiches, nb_fiche)
        NoFicheEnCours = nb_fiche

        Return iRep

    End Function

    ''' <summary>
    ''' Same flow as ChoixFichierDepouillement, but the header goes to the global FicheEntete rather
    ''' than an argument. The converted copy is written by EcrireFichierCompresseDonnees directly,
    ''' without the .sz3 extension check.
    ''' </summary>
    Function ChoixFichierDepouillement28102012(ByRef nom_fichier As String, ByRef toutes_les_fiches() As String, ByRef nb_fiche As Integer) As Integer
        Dim BoiteOuverture As OpenFileDialog
        Dim FichierSa3 As FileInfo = Nothing
        Dim FichierSz3 As FileInfo = Nothing
        Dim iRep As Integer = 0
        Dim chToken(49) As String

        ' -1 : erreur 0 ouverture OK 1 : OK mais old version
        BoiteOuverture = New OpenFileDialog

        ' si le nom de fichier est vide il va falloir en choisir un
        If nom_fichier = "" Then
            If sDirFichierSA = "" Then
                ' c'est le premier appel donc va chercher le dossier de base 
                BoiteOuverture.InitialDirectory = sDirSaisieacte
            Else
                ' c'est pas le premier appel donc ne va plus chercher le dossier de base 
                BoiteOuverture.InitialDirectory = sDirFichierSA
            End If

            BoiteOuverture.Title = "Choisir un fichier..."
            ' seuls les fichiers possédant ces extensions seront affichés
            BoiteOuverture.Filter = "Fichiers (*.sa3,*.sz3)|*.sa3;*.sz3|Tous les fichiers texte (*.txt)|*.txt|Tous les fichiers  (*.*)|*.*"
            ' On ne veut pas indiquer plusieurs fichiers à la fois
            BoiteOuverture.Multiselect = False
            ' Seul le fichier ayant ce filterIndex sera sélectionné par défaut 
            BoiteOuverture.FilterIndex = 1
            ' on veut vérifier que le fichier choisi existe vraiment
            BoiteOuverture.ValidateNames = True

            ' si click sur bouton OK
            If BoiteOuverture.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                nom_fichier = BoiteOuverture.FileName
            End If

            ' vérifie que nom_fichier non blanc
            If nom_fichier.Length = 0 Then
                Return -1
            End If

            ' calcul le nom des 2 fichiers : .sa3 et .sz3
            FichierSa3 = New FileInfo(nom_fichier)
            ' sauvegarde du dossier
            sDirFichierSA = FichierSa3.DirectoryName

        Else
            ' fichier choisi 
            FichierSa3 = New FileInfo(nom_fichier)

        End If

        '======================================================================
        '  Lire le fichier zippé et renvoyer le fichier dans toutes_les_fiches
        '======================================================================
        iRep = ChargerFichier28102012(nom_fichier, toutes_les_fiches, nb_fiche)

        If iRep < 0 Then
            Return iRep
        End If

        If iRep = 1 Then
            FichierSz3 = New FileInfo(NomFichierUtilise)
            NomFichierUtilise = FichierSz3.DirectoryName & "\" & VB.Replace(FichierSz3.Name, ".sa3", ".sz3", 1, -1, VB.CompareMethod.Text)
            nom_fichier = NomFichierUtilise ' nom_fichier determine NomFichierUtilise dans charger fichier sa3

            ' recalcule avec le bon nom de fichier
            FichierSz3 = New FileInfo(NomFichierUtilise)

            'le fichier .sa3 a l'ancin format donc pas de fichier à lire.
            ' juste afficher  une information
            Chaine = "Afin de prendre en compte les modifications apportées par" & vbCrLf
            Chaine = Chaine & "cette nouvelle version (" & My.Application.Info.Version.ToString & ") de SaisieActe, le fichier que vous venez" & vbCrLf
            Chaine = Chaine & "de choisir '" & FichierSa3.Name & "' dans le dossier '" & FichierSa3.DirectoryName & "' restera en cet état." & vbCrLf & vbCrLf
            Chaine = Chaine & "Il va être maintenant recopié dans un nouveau fichier dont le nom sera :" & vbCrLf
            Chaine = Chaine & "'" & FichierSz3.Name & "' et il sera situé dans le même dossier." & vbCrLf
            Chaine = Chaine & "(remarquez la nouvelle extension du fichier)." & vbCrLf & vbCrLf
            Chaine = Chaine & "Tous les ajouts et toutes les modifications apportées se feront" & vbCrLf
            Chaine = Chaine & "désormais sur ce nouveau fichier."

            MessageBox.Show(Chaine, "INFORMATION IMPORTANTE", MessageBoxButtons.OK, MessageBoxIcon.Information)

            If File.Exists(NomFichierUtilise) Then
                Chaine = "Attention ce fichier a déjà était mis à jour de la nouvelle version." & vbCrLf
                Chaine = Chaine & "Il vous faut maintenant ouvrir le fichier :" & vbCrLf
                Chaine = Chaine & "'" & FichierSz3.Name & "' situé dans le dossier '" & FichierSz3.DirectoryName & "'." & vbCrLf & vbCrLf
                Chaine = Chaine & "Veuillez recommencer."

                MessageBox.Show(Chaine, "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return -1
            End If

            ' cree le fichier sz3 avec l'ancien contenu
            EcrireFichierCompresseDonnees(NomFichierUtilise, toutes_les_fiches, nb_fiche)

        Else
            FichierSz3 = FichierSa3

        End If

        If bModeRecherche Then
            Return iRep
        End If

        ' remplacer l'entete
        ' recuperer l'entete
        chToken = toutes_les_fiches(0).Split(CType(vbTab, Char()))
        ' remplacer le nom de fichier dans l'entete
        chToken(5) = FichierSz3.Name
        toutes_les_fiches(0) = String.Join(vbTab, chToken)

        iRep = ChargerFichierSuite(NomFichierUtilise, toutes_les_fiches, nb_fiche)
        NoFicheEnCours = nb_fiche

        Return iRep

    End Function

    ''' <summary>
    ''' Unlike ChargerFichier28102012, this sets none of NbFiche, FicheEntete or NomFichierUtilise
    ''' itself. Yet ChargerFichierSuite sizes the record selectors from NbFiche, and the caller
    ''' reads NomFichierUtilise once this returns.
    ''' </summary>
    Function ChargerFichier(ByVal nom_fichier As String, ByRef toutes_les_fiches() As String, ByRef nb_fiche As Integer, ByRef fiche_entete() As String) As Integer
        Dim iRep As Integer

        If Not System.IO.File.Exists(nom_fichier) Then
            MsgBox("Ce fichier n'existe pas !", MsgBoxStyle.OkOnly, "ATTENTION")
            Return -1
        End If

        ' Reset so the reader counts records from zero.
        nb_fiche = 0
        iRep = LireFichierCompresseDonnees(nom_fichier, toutes_les_fiches, nb_fiche)

        ' Traitement de l'entete
        fiche_entete = toutes_les_fiches(0).Split(CType(vbTab, Char()))

        Return iRep

    End Function

    Function ChargerFichier28102012(ByVal nom_fichier As String, ByRef toutes_les_fiches() As String, ByRef nb_fiche As Integer) As Integer
        Dim iRep As Integer

        If Not System.IO.File.Exists(nom_fichier) Then
            MsgBox("Ce fichier n'existe pas !", MsgBoxStyle.OkOnly, "ATTENTION")
            Return -1
        End If

        nb_fiche = 0
        iRep = LireFichierCompresseDonnees(nom_fichier, toutes_les_fiches, nb_fiche)

        ' Traitement de l'entete
        NbFiche = nb_fiche
        ' The conversion step and ChargerFichierSuite read these globals after this returns.
        FicheEntete = toutes_les_fiches(0).Split(CType(vbTab, Char()))
        NomFichierUtilise = nom_fichier

        Return iRep

    End Function

    Function ChargerFichierSuite(ByVal nom_fichier As String, ByRef toutes_les_fiches() As String, ByRef nb_fiche As Integer) As Integer
        '===========================================================================================
        ' traitement après avoir chargé le fichier dans toutes_les_fiches
        '===========================================================================================

        ' affichage de l'entete
        AfficheFicheEntete()

        With frmEntete
            .btnNomFichier.Enabled = False
        End With

        bChangementDeFicheDemande = True ' pour eviter un message d'erreur dans lstNNumero dans lstmNnumero lstmNnumero et lstDNumero changed

        ' nombre de fiche dans les lstNumeroFiche
        With frmNaissance.lstNNumeroFiche
            .Minimum = 1 ' fiche 0 : entete
            ' The bound comes from the global NbFiche, not the nb_fiche argument.
            .Maximum = NbFiche
        End With

        With frmMariage.lstMNumeroFiche
            .Minimum = 1 ' fiche 0 : entete
            .Maximum = NbFiche
        End With

        With frmDeces.lstDNumeroFiche
            .Minimum = 1 ' fiche 0 : entete
            .Maximum = NbFiche
        End With


        With frmNotaire3.lstN3NumeroFiche
            .Minimum = 1 ' fiche 0 : entete
            .Maximum = NbFiche
        End With

        With frmNotaire1.lstN1NumeroFiche
            .Minimum = 1 ' fiche 0 : entete
            .Maximum = NbFiche
        End With

        With frmNotaire2.lstN2NumeroFiche
            .Minimum = 1 ' fiche 0 : entete
            .Maximum = NbFiche
        End With

        With frmRecensement.lstReNumeroFiche
            .Minimum = 1 ' fiche 0 : entete
            .Maximum = NbFiche
        End With

        ' This is cleared only after all seven selectors have their bounds.
        bChangementDeFicheDemande = False
        BoolFichierOuvert = True ' pour indiquer qu'un fichier est ouvert
        Visibilite_Menus_Fichier_Outils(2)

        ' An empty file shows no record. The user picks the act type of the first record, and 0 is
        ' returned without calling ChoixAffichageFiche.
        If nb_fiche = 0 Then
            ' c'est un fichier vide
            BoolCreationFichier = True ' pour eviter une erreur pendant le click sur OK pour supprimer des photos
            Chaine = "Ce fichier a été créé, mais il ne contient aucune fiche pour le moment." & vbCrLf _
                  & "Vous allez maintenant choisir le type d'acte de votre première fiche."
            MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            With frmSaisieActe
                .grpbChoixBMS.Enabled = True
                .grpbChoixBMS.Visible = True
            End With
            Return 0
        End If

        ' Opens on the last record, since nb_fiche is the highest record number. A record read
        ' from the file counts as validated, so the paging keys work at once.
        bFicheValidee = True
        ChoixAffichageFiche(nb_fiche)

        Return 0

    End Function

    Sub EnregistrerFichier(ByVal nom_fichier As String, ByVal toutes_les_fiches() As String, ByVal nb_fiche As Integer)
        Dim FichierSz3 As FileInfo

        ' enregistrement du fichier zippé
        FichierSz3 = New FileInfo(nom_fichier)
        ' The comparison includes the dot and is case-sensitive. Any other extension only shows an
        ' error, and nothing is written.
        If FichierSz3.Extension = ".sz3" Then
            ' enregistre fichier compressé
            EcrireFichierCompresseDonnees(nom_fichier, toutes_les_fiches, nb_fiche)
            Exit Sub
        End If

        Chaine = "Dans 'EnregistrerFichier' l'extension est : '" & FichierSz3.Extension & "'  !!!"
        MessageBox.Show(Chaine, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub

    End Sub

    Sub ChargerDepartements()
        Dim loFichier As String
        Dim sbLecture As StreamReader
        Dim i As Integer
        Dim j As Integer

        loFichier = sDirResources & "\" & "Departements.ini"

        If Not File.Exists(loFichier) Then
            MsgBox("Le fichier 'Departements.ini' n'existe pas !", MsgBoxStyle.OkOnly, "INFORMATION")
            Exit Sub

        End If

        frmEntete.cmbDepartement.Items.Clear()

        sbLecture = New StreamReader(loFichier, System.Text.Encoding.Default)
        Chaine = sbLecture.ReadLine()

        ' The first line is the count. For example, 95 gives last index 94 and arrays of 95
        ' entries. A non-numeric first line throws here.
        NbDepartement = CType(Chaine, Integer)
        NbDepartement -= 1
        ReDim NomDepartement(NbDepartement)
        ReDim NoDepartement(NbDepartement)

        For i = 0 To NbDepartement
            Chaine = sbLecture.ReadLine()
            ' An empty line, or end of file (Nothing compares equal to "" in VB), stops the loop;
            ' the remaining entries stay Nothing.
            If Chaine = "" Then
                MsgBox("Problème pendant la lecture du fichier : 'Departements.ini'", MsgBoxStyle.OkOnly, "ATTENTION")
                Exit For
            End If
            ' The number is the text before the first space, and the name starts two characters
            ' after that space, so exactly one separator character follows it. A line with no
            ' space makes IndexOf return -1, and Substring throws.
            j = Chaine.IndexOf(" ")
            NoDepartement(i) = Chaine.Substring(0, j)
            NomDepartement(i) = Chaine.Substring(j + 2)

            frmEntete.cmbDepartement.Items.Add(Chaine)
        Next

        sbLecture.Close()

    End Sub

    Sub ChargerCommunes(ByRef nodep As String)
        Dim loFichier As String
        Dim sbLecture As StreamReader
        Dim i As Integer
        Dim j As Integer

        ' For example, nodep "75" reads communes75.txt from the resources folder.
        loFichier = sDirResources & "\" & "communes" & nodep & ".txt"

        If Not File.Exists(loFichier) Then
            Chaine = "Le fichier  '" & loFichier & "'  n'existe pas !"
            MsgBox(Chaine, MsgBoxStyle.OkOnly, "INFORMATION")
            Exit Sub

        End If

        frmEntete.cmbCommune.Items.Clear()

        sbLecture = New StreamReader(loFichier, System.Text.Encoding.Default)
        Chaine = sbLecture.ReadLine()

        NbCommune = CType(Chaine, Integer)
        NbCommune -= 1
        ReDim sNomCommune(NbCommune)
        ReDim InseeCommune(NbCommune)

        For i = 0 To NbCommune
            Chaine = sbLecture.ReadLine()
            ' Spaces are trimmed before the empty test, so a line of spaces ends the read. At end
            ' of file ReadLine returns Nothing, which also ends the read.
            Chaine = VB.Trim(Chaine)
            If Chaine = "" Then
                Chaine = "Problème pendant la lecture du fichier : '" & loFichier & "'"

                MsgBox(Chaine, MsgBoxStyle.OkOnly, "ATTENTION")
                Exit For
            End If
            ' Splits at the first hyphen only: "12345-Saint-Jean" gives code "12345" and name
            ' "Saint-Jean".
            j = Chaine.IndexOf("-")
            InseeCommune(i) = Chaine.Substring(0, j)
            sNomCommune(i) = Chaine.Substring(j + 1)

            frmEntete.cmbCommune.Items.Add(sNomCommune(i))
        Next

        sbLecture.Close()

    End Sub

    ''' <summary>
    ''' Layout read: an Int16 department count, then that many 64-byte department names, then as
    ''' many 64-byte region names, then 2 bytes, an Int32 entry count, and per entry three Int32
    ''' values followed by a 64-byte name.
    ''' </summary>
    Sub ChargerFichierInsee()
        Dim loFichier As String
        Dim sbLecture As BinaryReader
        Dim fichier As FileStream
        Dim Count1 As Integer
        Dim pos As Integer
        Dim inbyte As Integer
        Dim tb64(100) As Byte
        Dim t64(100) As String

        loFichier = sDirResources & "\" & "PosteInsee.bin"
        If Not File.Exists(loFichier) Then
            MessageBox.Show("Le fichier 'PosteInsee.bin' est introuvable.", "ATTENTION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            frmSaisieActe.MenuOutilsInsee.Enabled = False
            Exit Sub
        Else
            fichier = File.Open(loFichier, FileMode.Open, FileAccess.Read, FileShare.Read)
            sbLecture = New BinaryReader(fichier)
        End If


        NbDepartInsee = sbLecture.ReadInt16()

        ' lecture des departements
        For pos = 0 To NbDepartInsee - 1
            ' Zero bytes are dropped wherever they fall in the 64-byte field, and every other byte
            ' goes through Chr. A short read near end of file returns fewer than 64 bytes, and the
            ' index loop throws.
            tb64 = sbLecture.ReadBytes(64)

            Chaine = ""
            For Count1 = 0 To 63
                inbyte = tb64(Count1)
                If inbyte <> 0 Then
                    Chaine = Chaine & Chr(inbyte).ToString
                End If
            Next

            ' DepartInsee and RegionInsee are not resized here, so they must already hold
            ' NbDepartInsee entries.
            DepartInsee(pos) = Chaine
        Next

        ' lecture des regions
        For pos = 0 To NbDepartInsee - 1
            tb64 = sbLecture.ReadBytes(64)

            Chaine = ""
            For Count1 = 0 To 63
                inbyte = tb64(Count1)
                If inbyte <> 0 Then
                    Chaine = Chaine & Chr(inbyte).ToString
                End If
            Next
            ' The first three characters are dropped; a region text shorter than three characters
            ' throws.
            RegionInsee(pos) = Chaine.Substring(3)
        Next

        ' lecture de l'entete de l'information des communes
        tb64 = sbLecture.ReadBytes(2) ' debug pour voir
        ' The two bytes read just before are skipped without being checked.
        NbCodesPostaux = sbLecture.ReadInt32()


        ' Sized to NbCodesPostaux, which is one slot more than the entries read; the last slot
        ' keeps default values.
        ReDim Preserve Commune(NbCodesPostaux)
        For pos = 0 To NbCodesPostaux - 1
            Commune(pos).nodep = sbLecture.ReadInt32()
            Commune(pos).nocp = sbLecture.ReadInt32()
            Commune(pos).noinsee = sbLecture.ReadInt32()

            tb64 = sbLecture.ReadBytes(64)

            Chaine = ""
            For Count1 = 0 To 63
                inbyte = tb64(Count1)
                If inbyte <> 0 Then
                    Chaine = Chaine & Chr(inbyte).ToString
                End If
            Next

            Commune(pos).commune = Chaine
        Next

        sbLecture.Close()

        ' Charge les départements
        frmInsee.lstDepartement.Items.Clear()
        For pos = 0 To NbDepartInsee - 1
            frmInsee.lstDepartement.Items.Add(DepartInsee(pos))
        Next
        ' With zero departments the list is empty, and setting index 0 throws.
        frmInsee.lstDepartement.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' type "G", "P" or "N" selects dictionary index 0, 1 or 2 and its .dic file in sDirSaisieacte.
    ''' A missing file is first created with seed words.
    ''' </summary>
    Sub ChargerDicos(ByVal type As String)
        Dim nodico As Integer = -1  ' G  P  N
        Dim iIndex As Integer = -1
        Dim sNomFichier As String = ""
        Dim i As Integer
        Dim sbLecture As StreamReader = Nothing

        Select Case type
            Case "G"
                sNomFichier = sDirSaisieacte & "\SA_dicogene.dic"
                iNbDicoGene = 0
                iIndex = 0
            Case "P"
                sNomFichier = sDirSaisieacte & "\SA_dicoprenom.dic"
                iNbDicoPrenom = 0
                iIndex = 1
            Case "N"
                sNomFichier = sDirSaisieacte & "\SA_diconom.dic"
                iNbDicoNom = 0
                iIndex = 2
        End Select

        If Not File.Exists(sNomFichier) Then
            ' si le fichier n'existe pas il faut le créer avec une liste de termes
            CreerFichierDico(iIndex, sNomFichier)
        End If

        nodico = 0

        Try
            sbLecture = New StreamReader(sNomFichier, System.Text.Encoding.Default)
            While Not sbLecture.EndOfStream
                Chaine = sbLecture.ReadLine()
                ' Both arrays grow by one slot per line, so iDico always matches sDico in length
                ' for the sort.
                ReDim Preserve sDico(iIndex)(nodico)
                ReDim Preserve iDico(iIndex)(nodico)


                sDico(iIndex)(nodico) = Chaine
                nodico = nodico + 1
            End While

            sbLecture.Close()

        Catch e As Exception
            Chaine = "Le dictionnaire '" & sNomFichier & "'" & vbCrLf
            Chaine = Chaine & "est déjà utilisé pas une autre application est ne peut être ouvert !"

            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If sbLecture IsNot Nothing Then sbLecture.Close()

            Exit Sub
        End Try

        ' nodico donne le nombre de mots dans les dicos
        nodico = nodico - 1

        ' rangement alphabetique
        RangementAlphabetique(iIndex, nodico)

        ' les mots seront tous en minuscule
        CaracteresMiniDicos(iIndex, nodico)

        ' nodico is now the last index: the 16 seed lines of the general dictionary give 15, and
        ' an empty file gives -1, so the fill loop runs zero times. By this point the words have
        ' been sorted first and only then lowercased.
        Select Case type
            Case "G"
                iNbDicoGene = nodico
                frmDictionnaire.ListBox1.Items.Clear()
            Case "P"
                iNbDicoPrenom = nodico
                frmDictionnaire.ListBox2.Items.Clear()
            Case "N"
                iNbDicoNom = nodico
                frmDictionnaire.ListBox3.Items.Clear()
        End Select

        ' charger dans frmDictionnaire
        For i = 0 To nodico
            Select Case type
                Case "G"
                    frmDictionnaire.ListBox1.Items.Add(sDico(iIndex)(i))
                Case "P"
                    frmDictionnaire.ListBox2.Items.Add(sDico(iIndex)(i))
                Case "N"
                    frmDictionnaire.ListBox3.Items.Add(sDico(iIndex)(i))
            End Select
        Next i

    End Sub

    ''' <summary>
    ''' nodico 0, 1 or 2 picks the seed list; any other value creates an empty file. This writes
    ''' with the same Default encoding the reader uses, so accented words read back unchanged. If
    ''' creation fails, ChargerDicos then fails to open the file and shows its own message.
    ''' </summary>
    Sub CreerFichierDico(ByVal nodico As Integer, ByVal nomfichier As String)
        Dim sbEcriture As StreamWriter = Nothing

        Try

            sbEcriture = New StreamWriter(nomfichier, False, System.Text.Encoding.Default)
            Select Case nodico
                Case 0
                    sbEcriture.WriteLine("germinal")
                    sbEcriture.WriteLine("floréal")
                    sbEcriture.WriteLine("prairial")
                    sbEcriture.WriteLine("messidor")
                    sbEcriture.WriteLine("thermidor")
                    sbEcriture.WriteLine("fructidor")
                    sbEcriture.WriteLine("vendémiaire")
                    sbEcriture.WriteLine("brumaire")
                    sbEcriture.WriteLine("frimaire")
                    sbEcriture.WriteLine("nivôse")
                    sbEcriture.WriteLine("pluviôse")
                    sbEcriture.WriteLine("ventôse")
                    sbEcriture.WriteLine("Paris_(75-Seine)")
                    sbEcriture.WriteLine("tailleur_d'habits")
                    sbEcriture.WriteLine("maçon")
                    sbEcriture.WriteLine("Contrat_de_mariage_passé_chez_maître_")
                Case 1
                    sbEcriture.WriteLine("jean")
                    sbEcriture.WriteLine("pierre")
                    sbEcriture.WriteLine("marie")
                    sbEcriture.WriteLine("anne")
                    sbEcriture.WriteLine("léonard")
                    sbEcriture.WriteLine("annet")
                Case 2
                    sbEcriture.WriteLine("durand")
                    sbEcriture.WriteLine("dupont")
            End Select

            sbEcriture.Close()

        Catch e As Exception
            Chaine = "Impossible de créer les dictionnaires !"
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If sbEcriture IsNot Nothing Then sbEcriture.Close()

            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites the file with entries 0 to the stored last index, in their current sorted,
    ''' lowercased order. A stored -1 leaves an empty file. It relies on ChargerDicos having run for
    ''' the same type to set the count.
    ''' </summary>
    Sub SauvegarderDicos(ByVal type As String)
        Dim nodico As Integer
        Dim Count1 As Integer
        Dim iIndex As Integer
        Dim sNomFichier As String = ""
        Dim sbEcriture As StreamWriter = Nothing

        Select Case type
            Case "G"
                sNomFichier = sDirSaisieacte & "\SA_dicogene.dic"
                nodico = iNbDicoGene
                iIndex = 0
            Case "P"
                sNomFichier = sDirSaisieacte & "\SA_dicoprenom.dic"
                nodico = iNbDicoPrenom
                iIndex = 1
            Case "N"
                sNomFichier = sDirSaisieacte & "\SA_diconom.dic"
                nodico = iNbDicoNom
                iIndex = 2
        End Select

        Try

            sbEcriture = New StreamWriter(sNomFichier, False, System.Text.Encoding.Default)

            For Count1 = 0 To nodico
                sbEcriture.WriteLine(sDico(iIndex)(Count1))
            Next Count1

            sbEcriture.Close()

        Catch e As Exception
            Chaine = "Le dictionnaire '" & sNomFichier & "'" & vbCrLf
            Chaine = Chaine & "est utilisé pas une autre application est ne peut être sauvegardé !"
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
End Module
