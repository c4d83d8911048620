Public Class frmInsee

    ' **************************************************************************
    ' * Choix d'un département : affichage de ses communes (PosteInsee.bin)    *
    ' **************************************************************************
    Private Sub lstDepartement_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDepartement.SelectedIndexChanged
        Dim nodep As Integer = lstDepartement.SelectedIndex
        Dim sNumero As String
        Dim sInsee As String
        lstCommune.Items.Clear()
        If nodep < 0 Then Exit Sub
        ' Le numéro du département est en tête de son nom ("01 Ain") ; la Corse (2A, 2B) est codée 20
        sNumero = DepartInsee(nodep).Substring(0, 2).Replace("A", "0").Replace("B", "0")
        lstCommune.BeginUpdate()
        For pos As Integer = 0 To NbCodesPostaux - 1
            If Commune(pos).nodep = CInt(Val(sNumero)) Then
                ' Le texte de région remplace le début du N° Insee (2A004 pour Ajaccio)
                sInsee = Format(Commune(pos).noinsee, "00000")
                If RegionInsee(nodep) <> "" Then sInsee = RegionInsee(nodep) & Format(Commune(pos).noinsee Mod 1000, "000")
                lstCommune.Items.Add(Format(Commune(pos).nocp, "00000") & "  " & sInsee & "  " & Commune(pos).commune)
            End If
        Next
        lstCommune.EndUpdate()
    End Sub

End Class
