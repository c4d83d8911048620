Option Strict Off
Option Explicit On
Imports System.IO
Public Class frmPhoto

    ''' <summary>
    ''' Affiche la photo (.jpg, .bmp, .gif, .tif) demandée depuis une fenêtre de saisie et met la
    ''' fenêtre au premier plan.
    ''' </summary>
    Public Sub OuvrirPhotoDepuisFenetreDeSaisie(ByVal chemin As String)
        If Not File.Exists(chemin) Then
            Chaine = "La photo '" & chemin & "'" & vbCrLf & "n'existe pas !"
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If
        AfficherPhoto(chemin)
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.Focus()
    End Sub

    Private Sub AfficherPhoto(ByVal chemin As String)
        Dim image As Image

        ' L'image est lue par un flux et copiée pour ne pas garder le fichier ouvert
        Try
            Using flux As New FileStream(chemin, FileMode.Open, FileAccess.Read), original As Image = Image.FromStream(flux)
                image = New Bitmap(original)
            End Using
        Catch ex As Exception
            Chaine = "Impossible d'afficher la photo '" & chemin & "' !"
            MessageBox.Show(Chaine, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        If picPhoto.Image IsNot Nothing Then picPhoto.Image.Dispose()
        picPhoto.Image = image
        lblChemin.Text = chemin
        Me.Text = "Photo - " & Path.GetFileName(chemin.Replace("\", "/"))
    End Sub

    ''' <summary>
    ''' Choix d'une photo dans le dossier des photos (sDirPhoto), qui devient le dossier de la
    ''' photo choisie et sera gardé dans SA_SaisieActe.xml.
    ''' </summary>
    Private Sub btnParcourir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParcourir.Click
        Dim BoiteOuverture As New OpenFileDialog

        BoiteOuverture.Title = "Choisir une photo..."
        BoiteOuverture.Filter = "Photos (*.jpg,*.bmp,*.gif,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.tif;*.tiff|Tous les fichiers (*.*)|*.*"
        If sDirPhoto <> "" Then BoiteOuverture.InitialDirectory = sDirPhoto
        If BoiteOuverture.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            sDirPhoto = Path.GetDirectoryName(BoiteOuverture.FileName)
            AfficherPhoto(BoiteOuverture.FileName)
        End If
    End Sub

    Private Sub btnFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFermer.Click
        Me.Close()
    End Sub

End Class
