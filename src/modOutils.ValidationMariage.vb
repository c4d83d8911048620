Option Strict Off
Option Explicit On

Imports SaisieActe3.Module_REPertoire
Imports SaisieActe3.Module_Parametres
Imports SaisieActe3.Module_MajNoms
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Xml.XPath
Imports System.Security.AccessControl

Module modOutils




    ''' <summary>
    ''' Checks the marriage or census form and copies its fields into Fiche(0) to Fiche(49).
    ''' Navigation controls are enabled only when every check passes. On success it either closes
    ''' the window, during a search or import, or saves all fiches, passing demande on to
    ''' ValiderToutesFiches.
    ''' </summary>
    Public Function ValiderFicheMariage(ByVal demande As Boolean) As Boolean
        'Vérifie que la fiche est correctement remplie avant sauvegarde
        'La saisir doit contenir au minimum les noms et prénoms de la femme et de l'homme

        Dim pbl As ErrorProvider = frmMariage.ErrorProviderM

        Dim Valid As Boolean = True
        Dim n As Integer

        ' Only types 2, -2, -20, 6, -6 and -60 are checked. Any other value returns True at once,
        ' without saving the window position, filling Fiche or changing any control. A validated
        ' fiche has its sign removed further down, so -20 becomes 20 and -60 becomes 60, and
        ' neither of those is in this list.
        If TypeFicheEnCours <> 2 And TypeFicheEnCours <> -2 And TypeFicheEnCours <> -20 _
       And TypeFicheEnCours <> 6 And TypeFicheEnCours <> -6 And TypeFicheEnCours <> -60 Then
            Return True
        End If
        '
        PositionFenetreX = frmMariage.Location.X
        ' The window position is recorded before any check, so it is kept even when the fiche is
        ' rejected.
        PositionFenetreY = frmMariage.Location.Y


        'Vérif prénom et patronyme présents + mise en majuscule

        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomLui, frmMariage.txtMNomLui)
        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomPereLui, frmMariage.txtMNomPereLui)
        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomMereLui, frmMariage.txtMNomMereLui)
        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomConjointLui, frmMariage.txtMNomConjointLui)
        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomElle, frmMariage.txtMNomElle)
        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomPereElle, frmMariage.txtMNomPereElle)
        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomMereElle, frmMariage.txtMNomMereElle)
        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomConjointElle, frmMariage.txtMNomConjointElle)
        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomT1, frmMariage.txtMNomT1)
        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomT2, frmMariage.txtMNomT2)
        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomT3, frmMariage.txtMNomT3)
        VerificationPrenomPatronymeNonNuls(frmMariage.txtMPrenomT4, frmMariage.txtMNomT4)

        ' The name pairs are adjusted by the calls above before this loop, so each slot receives
        ' the adjusted text. Every slot is cleared first; slot 45 has no Case, so it ends up empty
        ' rather than keeping a value from an earlier fiche.
        For n = 0 To 49
            'Déplacements des valeurs de fichiers vers Fiche(n)
            'Effacement par sécurité
            Fiche(n) = ""
            'Déplacement valeurs controles vers Fiche(n)

            Select Case n


                Case 0
                    'Select case n traite les cas par n° de champs saisi de la fiche
                    'case 0 --> ce sera le type de la fiche

                    If TypeFicheEnCours = 6 Or TypeFicheEnCours = -6 Or TypeFicheEnCours = -60 Then
                        'Feuille du recensement -> pas de type d'acte
                        Fiche(0) = "O"
                        ' Exit Select leaves the outer Select Case n, so census sheets skip both
                        ' the act type list and the colour reset. -60, a contract reread after an
                        ' outside change, keeps its "O" too.
                        Exit Select
                    End If
                    Select Case frmMariage.txtMTypeActe.SelectedIndex
                        ' With nothing chosen, a message is shown and Valid is set to False.
                        ' Fiche(0) stays empty, so the spouse presence check further down does not
                        ' run.
                        Case -1
                            'rien de choisi --> erreur
                            MessageBox.Show("Le type d'acte n'a pas été choisi !", "Attention")
                            Valid = False
                        Case 0
                            Fiche(n) = "M"
                        Case 1
                            Fiche(n) = "C"
                            Fiche(22) = frmMariage.txtMLieuMariage.Text    'Lieu de mariage
                        Case 2
                            Fiche(n) = "V"
                        Case 3
                            Fiche(n) = "H"
                        Case 4
                            Fiche(n) = "F"
                        Case 5
                            Fiche(n) = "P"
                        Case 6
                            Fiche(n) = "Y"
                    End Select
                    'effacer une éventuelle erreur précedente sur le type d'acte
                    frmMariage.txtMTypeActe.ForeColor = Color.Black

                Case 1
                    'case 1 --> ce sera le jour
                    If Not TraiterValiderChampDate(frmMariage.txtMJour, pbl, 1) Then
                        ' A failed check does not stop the loop. Every field is still checked and
                        ' copied, so all faulty fields get marked in pbl in one pass.
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMJour.Text

                Case 2
                    'case 2 --> ce sera le mois
                    If Not TraiterValiderChampDate(frmMariage.txtMMois, pbl, 2) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMMois.Text

                    'n°3 --> Année de l'acte
                Case 3
                    If Not TraiterValiderChampDate(frmMariage.txtMAnnee, pbl, 3) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMAnnee.Text

                Case 4
                    'n°4 --> Prénom de l'époux
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomLui, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomLui.Text

                Case 5
                    'n°5 --> Patronyme de l'époux
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomLui, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNomLui.Text

                Case 6
                    'n°6 --> Prénom du père de l'époux
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomPereLui, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomPereLui.Text

                Case 7
                    'n°7 --> Patronyme du père de l'époux
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomPereLui, pbl) Then
                        Valid = False

                    End If
                    Fiche(n) = frmMariage.txtMNomPereLui.Text

                Case 8
                    'n°8 --> Prénom de la mère de l'époux
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomMereLui, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomMereLui.Text
                Case 9
                    'n°9 --> Patronyme de la mère de l'époux
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomMereLui, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNomMereLui.Text

                Case 10
                    'n°10 --> Prénom du conjoint de l'époux
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomConjointLui, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomConjointLui.Text
                Case 11
                    'n°11 --> Patronyme du conjoint de l'époux
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomConjointLui, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNomConjointLui.Text
                Case 12
                    'n°12 --> Prénom de l'épouse
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomElle, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomElle.Text
                Case 13
                    'n°13 --> Patronyme de l'épouse
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomElle, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNomElle.Text
                Case 14
                    'n°14 --> Prénom du pere de l'épouse
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomPereElle, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomPereElle.Text
                Case 15
                    'n°15 --> Patronyme du pere de l'épouse
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomPereElle, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNomPereElle.Text

                Case 16
                    'n°16 --> Prénom de la mère de l'épouse
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomMereElle, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomMereElle.Text

                Case 17
                    'n°17 --> Patronyme de la mère de l'épouse
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomMereElle, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNomMereElle.Text

                Case 18
                    'n°18 --> Prénom du conjoint de l'épouse
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomConjointElle, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomConjointElle.Text

                Case 19
                    'n°19 --> Patronyme du conjoint de l'épouse
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomConjointElle, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNomConjointElle.Text

                Case 20
                    'n°20 --> Ref de l'acte
                    If Not TraiterValiderChampNote(frmMariage.txtMRefActe, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMRefActe.Text

                Case 21
                    'n°21 --> Ref de la photo
                    If Not TraiterValiderChampNote(frmMariage.txtMRefPhoto, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMRefPhoto.Text

                Case 22
                    'n°22 --> lieu de mariage
                    If Not TraiterValiderChampNote(frmMariage.txtMLieuMariage, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMLieuMariage.Text

                Case 23
                    'n°23 --> Prénom du témoin n°1
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomT1, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomT1.Text

                Case 24
                    'n°24 --> Patronyme du témoin n°1
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomT1, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNomT1.Text

                Case 25
                    'n°25 --> Prénom du témoin n°2
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomT2, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomT2.Text

                Case 26
                    'n°26 --> Patronyme du témoin n°2
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomT2, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNomT2.Text

                Case 27
                    'n°27 --> Prénom du témoin n°3
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomT3, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomT3.Text

                Case 28
                    'n°28 --> Patronyme du témoin n°3
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomT3, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNomT3.Text

                Case 29
                    'n°29 --> Prénom du témoin n°4
                    If Not TraiterValiderChampPrenom(frmMariage.txtMPrenomT4, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMPrenomT4.Text

                Case 30
                    'n°30 --> Patronyme du témoin n°4
                    If Not TraiterValiderChampPatronyme(frmMariage.txtMNomT4, pbl) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNomT4.Text

                Case 31
                    'n°31 --> Note de l'époux
                    If Not TraiterValiderChampNote(frmMariage.txtMNoteLui, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNoteLui.Text

                Case 32
                    'n°32 --> Note de l'épouse
                    If Not TraiterValiderChampNote(frmMariage.txtMNoteElle, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNoteElle.Text

                Case 33
                    'n°33 --> Note du père de l'époux
                    If Not TraiterValiderChampNote(frmMariage.txtMNotePereLui, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNotePereLui.Text

                Case 34
                    'n°34 --> Note de la mère de l'époux
                    If Not TraiterValiderChampNote(frmMariage.txtMNoteMereLui, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNoteMereLui.Text

                Case 35
                    'n°35 --> Note du père de l'épouse
                    If Not TraiterValiderChampNote(frmMariage.txtMNotePereElle, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNotePereElle.Text

                Case 36
                    'n°36 --> Note de la mère de l'épouse
                    If Not TraiterValiderChampNote(frmMariage.txtMNoteMereElle, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNoteMereElle.Text

                Case 37
                    'n°37 --> Note du témoin n°1
                    If Not TraiterValiderChampNote(frmMariage.txtMNoteT1, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNoteT1.Text

                Case 38
                    'n°38 --> Note du témoin n°2
                    If Not TraiterValiderChampNote(frmMariage.txtMNoteT2, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNoteT2.Text

                Case 39
                    'n°39 --> Note du témoin n°3
                    If Not TraiterValiderChampNote(frmMariage.txtMNoteT3, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNoteT3.Text

                Case 40
                    'n°40 --> Note du témoin n°4
                    If Not TraiterValiderChampNote(frmMariage.txtMNoteT4, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNoteT4.Text

                ' Line breaks are stored as "$", so a "$" typed by the user cannot be told apart
                ' from a break in the stored value. This field and the photo path allow 512 rather
                ' than 150.
                Case 41
                    'n°41 --> Note générale
                    If Not TraiterValiderChampNote(frmMariage.txtMNoteGene, pbl, 512) Then
                        Valid = False
                    End If
                    'Code temporaire : remplacement des retoururs chariots pour compatibilité
                    Fiche(n) = frmMariage.txtMNoteGene.Text.Replace(vbCrLf, "$").Replace(vbLf, "$")


                Case 42
                    'n°42 --> Nature de la minute
                    If Not TraiterValiderChampNote(frmMariage.txtMNatureMinute, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNatureMinute.Text

                Case 43
                    'n°43 --> Chemin de la photo
                    If Not TraiterValiderChampNote(frmMariage.txtMCheminPhoto, pbl, 512) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMCheminPhoto.Text

                Case 44
                    'n°44 --> Evaluation en date
                    If Not TraiterValiderChampNote(frmMariage.txtMEvaluationDate, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMEvaluationDate.Text

                Case 46
                    'n°46 --> Annotation de l'époux
                    If Not TraiterValiderChampNote(frmMariage.txtMNoteConjointLui, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNoteConjointLui.Text

                Case 47
                    'n°47 --> Annotation de l'épouse
                    If Not TraiterValiderChampNote(frmMariage.txtMNoteConjointElle, pbl, 150) Then
                        Valid = False
                    End If
                    Fiche(n) = frmMariage.txtMNoteConjointElle.Text

                ' A Boolean goes into Fiche through implicit conversion, which Option Strict Off
                ' permits.
                Case 48
                    'n°48 --> Souvenir Français
                    Fiche(n) = frmMariage.chkSouvenir.Checked

                ' The model slot is copied from the header, not from a control on the form.
                Case 49
                    'n°49 --> Modèle Fiche
                    Fiche(n) = FicheEntete(1)
            End Select
        Next n

        'nota : le champ 45 n'est pas traité

        'Vérifie présence des prénom et patronyme de l'époux et de l'épouse
        If Fiche(0) = "M" Or Fiche(0) = "O" Then
            ' Both spouses are required only for a marriage ("M") or a census sheet ("O"). Other
            ' act types, and an empty type, are not held to this check.
            If Not VerificationPresencePersonnage(frmMariage.txtMPrenomLui, frmMariage.txtMNomLui, pbl) Then Valid = False
            If Not VerificationPresencePersonnage(frmMariage.txtMPrenomElle, frmMariage.txtMNomElle, pbl) Then Valid = False
        End If

        'Activer ou desactiver selon validité
        frmMariage.lstMNumeroFiche.Enabled = Valid
        frmMariage.lblMNbFiche.Enabled = Valid
        frmMariage.btnMFrereSoeur.Enabled = Valid
        frmMariage.btnMInsererFiche.Enabled = Valid
        frmMariage.btnMNouvelleFiche.Enabled = Valid
        frmMariage.btnMSupprimerFiche.Enabled = Valid
        ' The validate button is always enabled so the user can correct the entry and try again,
        ' while the navigation controls above follow Valid.
        frmMariage.btnMValiderFiche.Enabled = True

        ' An invalid fiche is neither saved nor made positive in type. The caller gets False, and
        ' the error marks set in pbl stay on the form.
        If Valid = False Then
            bFicheValidee = False
            ValiderFicheMariage = False
            Exit Function

            'Ecriture AVEC VERIFICATION de la fiche en cours dans le fichier

            '***** Code à la validation de la fiche
        ElseIf bFlagRecherche = True Or bImportation = True Then
            ' When searching or importing, the window is only hidden and True is returned. Nothing
            ' is saved, TypeFicheEnCours keeps its sign and bFicheValidee is not changed, though
            ' Fiche has already been filled.
            bDemandeFermetureFenetre = True
            frmMariage.Visible = False
            bFenetreModale = False
            Return True

        Else
            'Indication comme quoi la fiche a été validée
            TypeFicheEnCours = Math.Abs(TypeFicheEnCours)

            ' TypeFicheEnCours is made positive just before this call, so -2 becomes 2 and -6
            ' becomes 6. The year is then read with CInt, which throws if the year box is empty or
            ' not a number.
            ValiderToutesFiches(demande)

            'Modif 7.11.0 - correction année à 0
            AnneeOld = CInt(frmMariage.txtMAnnee.Text)
            'FIN MODIF

            bFicheValidee = True

            'Affichage du menu fichier et outils
            Visibilite_Menus_Fichier_Outils(2)

            ' Valid is always True on this path.
            ValiderFicheMariage = Valid

        End If

    End Function



End Module
