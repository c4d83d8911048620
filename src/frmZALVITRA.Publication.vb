Imports System.IO

Partial Public Class frmZALVITRA

    ' Types d'acte tels que ImprimerPDF et ImprimerRTF les attendent : les deux chemins ne
    ' nomment pas les naissances et les décès de la même façon ("B/N" / "N", "S/D" / "D").
    Private ReadOnly TypesActePDF() As String = {"B/N", "M", "M-CM", "S/D", "V-RE-Recensement", "V-N10-NotairePartage", "V-N20-NotaireDivers", "V-N30-ControleActe", "V-Migrant"}
    Private ReadOnly TypesActeRTF() As String = {"N", "M", "M-CM", "D", "V-RE-Recensement", "V-N10-NotairePartage", "V-N20-NotaireDivers", "V-N30-ControleActe"}

    Private Sub frmZALVITRA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Polices des états PDF : corps 8 pour les paragraphes à interligne 9
        Font_Normal = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 8, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)
        Font_Gras = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 8, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        ' Même dossier que le sDirResources de modOutils (privé au module) : le logo Mivetor.jpg y est lu
        sDirResources = My.Application.Info.DirectoryPath & "\SA_Resources"
        NoCommuneChoisie = -1
        ' TypePublication est posé par le menu avant l'ouverture de la fenêtre
        If TypePublication = "RTF" Then rbRTF.Checked = True Else rbPDF.Checked = True
    End Sub

    Private Sub rbFormat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPDF.CheckedChanged, rbRTF.CheckedChanged
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        If rbRTF.Checked Then TypePublication = "RTF" Else TypePublication = "PDF"
        lstTypeActe.Items.Clear()
        If rbRTF.Checked Then lstTypeActe.Items.AddRange(TypesActeRTF) Else lstTypeActe.Items.AddRange(TypesActePDF)
    End Sub

    Private Sub btnChoisirFichier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChoisirFichier.Click
        Dim ofd As New OpenFileDialog()
        ofd.Title = "Choisir le fichier des actes à publier"
        ofd.Filter = "Fichiers (*.csv;*.txt)|*.csv;*.txt|Tous les fichiers  (*.*)|*.*"
        ofd.InitialDirectory = sDirSaisieacte
        If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' Les fichiers publiés sont rangés sous le dossier du fichier d'entrée
        NomFichierEntree = ofd.FileName
        Chemin = Path.GetDirectoryName(NomFichierEntree)
        txtFichierEntree.Text = NomFichierEntree
        txtCommuneChoisie.Text = ""
        NoCommuneChoisie = -1
        lblFichierTraite.Text = ""
        Demarrage()
    End Sub

    Private Sub lstCommune_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCommune.SelectedIndexChanged
        ' Seules les NbCommuneZALVITRA premières lignes sont des communes, les deux dernières sont
        ' les totaux. La commune choisie est la clé "Insee|Commune" placée en tête de la ligne.
        Dim I As Integer = lstCommune.SelectedIndex
        If I < 0 Or I >= NbCommuneZALVITRA Then
            NoCommuneChoisie = -1
            txtCommuneChoisie.Text = ""
        Else
            NoCommuneChoisie = I
            Dim ligne As String = lstCommune.Items(I).ToString
            txtCommuneChoisie.Text = ligne.Substring(0, ligne.IndexOf(" | "))
        End If
    End Sub

    Private Sub btnPublierCommune_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPublierCommune.Click
        ChoisirType(1)
    End Sub

    Private Sub btnPublierTout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPublierTout.Click
        ChoisirType(0)
    End Sub

    Private Sub btnFermer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFermer.Click
        Me.Close()
    End Sub

End Class
