Option Strict Off
Option Explicit On

Partial Module modOutils

    ''' <summary>
    ''' Suite du bouton Frère / Soeur (frmFraterie) : ajoute une fiche à la fin, du type de la fiche
    ''' qui vient d'être validée (naissance, mariage ou contrat), et y recopie les parents selon
    ''' ChoixFraterie : 1 frère et 2 soeur de l'enfant ou de l'époux, 3 frère et 4 soeur de
    ''' l'épouse.
    ''' </summary>
    Public Sub AfficheFicheFraterie()
        ' Nouvelle fiche à la fin : le bouton n'est actif que sur la dernière fiche, qui devient la
        ' fiche précédente (FichePrecedente) de la nouvelle.
        NoFicheEnCours = NbFiche
        If TypeFicheEnCours = 1 Or TypeFicheEnCours = 10 Then
            TypeFicheEnCours = -1
            AfficheFicheNaissance(NoFicheEnCours)
            With frmNaissance
                RecopierChampPrecedent(.txtNNomLui, 5)
                RecopierChampPrecedent(.txtNPrenomPereLui, 6)
                RecopierChampPrecedent(.txtNNomPereLui, 7)
                RecopierChampPrecedent(.txtNPrenomMereLui, 8)
                RecopierChampPrecedent(.txtNNomMereLui, 9)
                RecopierChampPrecedent(.txtNNotePereLui, 33)
                RecopierChampPrecedent(.txtNNoteMereLui, 34)
                .txtNSexe.Text = IIf(ChoixFraterie = 2, "F", "M")
                .btnNFrereSoeur.Enabled = False
                .btnNInsererFiche.Enabled = False
                .btnNNouvelleFiche.Enabled = False
                .btnNSupprimerFiche.Enabled = False
                .btnNValiderFiche.Enabled = True
                .Visible = True
                .txtNJour.Focus()
            End With
        Else
            ' Un contrat de mariage donne un contrat, tout autre type un mariage.
            TypeFicheEnCours = IIf(TypeFicheEnCours = 6 Or TypeFicheEnCours = 60, -6, -2)
            AfficheFicheMariage(NoFicheEnCours)
            With frmMariage
                ' Les parents de l'époux sont les champs 5 à 9, 33 et 34 ; ceux de l'épouse 13 à 17,
                ' 35 et 36. Le frère prend la place de l'époux, la soeur celle de l'épouse.
                Dim Source As Integer = IIf(ChoixFraterie <= 2, 0, 8)
                Dim Frere As Boolean = (ChoixFraterie = 1 Or ChoixFraterie = 3)
                RecopierChampPrecedent(IIf(Frere, .txtMNomLui, .txtMNomElle), 5 + Source)
                RecopierChampPrecedent(IIf(Frere, .txtMPrenomPereLui, .txtMPrenomPereElle), 6 + Source)
                RecopierChampPrecedent(IIf(Frere, .txtMNomPereLui, .txtMNomPereElle), 7 + Source)
                RecopierChampPrecedent(IIf(Frere, .txtMPrenomMereLui, .txtMPrenomMereElle), 8 + Source)
                RecopierChampPrecedent(IIf(Frere, .txtMNomMereLui, .txtMNomMereElle), 9 + Source)
                RecopierChampPrecedent(IIf(Frere, .txtMNotePereLui, .txtMNotePereElle), 33 + Source \ 4)
                RecopierChampPrecedent(IIf(Frere, .txtMNoteMereLui, .txtMNoteMereElle), 34 + Source \ 4)
                .btnMFrereSoeur.Enabled = False
                .btnMInsererFiche.Enabled = False
                .btnMNouvelleFiche.Enabled = False
                .btnMSupprimerFiche.Enabled = False
                .btnMValiderFiche.Enabled = True
                .Visible = True
                .txtMJour.Focus()
            End With
        End If
        frmSaisieActe.grpbChoixBMS.Enabled = False
        frmSaisieActe.grpbChoixBMS.Visible = False
    End Sub

    ''' <summary>
    ''' Recopie un champ de la fiche précédente, en rouge comme les autres valeurs reprises.
    ''' </summary>
    Private Sub RecopierChampPrecedent(ByVal cible As TextBox, ByVal champ As Integer)
        cible.Text = FichePrecedente(champ)
        cible.ForeColor = Color.Red
    End Sub

End Module
