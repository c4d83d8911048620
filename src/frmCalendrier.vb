Option Strict Off
Option Explicit On
Public Class frmCalendrier

    ''' <summary>
    ''' Convertit la date républicaine saisie et affiche la date grégorienne (ou un message si la
    ''' date n'est pas convertible).
    ''' </summary>
    Private Sub btnConvertir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvertir.Click
        Dim jourG, moisG, anneeG As Short
        Dim sMois As String = ""

        ' Les 4 premiers caractères de l'élément choisi sont le code du mois (VEND ... COMP)
        If cboMois.SelectedIndex >= 0 Then sMois = cboMois.Text.Substring(0, 4)

        CalculerDateGregorienne(txtJour.Text, sMois, txtAnnee.Text, jourG, moisG, anneeG)

        If anneeG = 0 Then
            lblResultat.Text = "Cette date républicaine n'est pas convertible !"
            lblResultat.ForeColor = Color.Red
        Else
            lblResultat.Text = New Date(anneeG, moisG, jourG).ToString("dddd d MMMM yyyy", New Globalization.CultureInfo("fr-FR"))
            lblResultat.ForeColor = Color.Black
        End If
    End Sub

    Private Sub btnFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFermer.Click
        Me.Close()
    End Sub

End Class
