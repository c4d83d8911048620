Public Class frmInsee

    ' **************************************************************************
    ' * Choix d'un département : affichage de ses communes (PosteInsee.bin)    *
    ' **************************************************************************
    Private Sub lstDepartement_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDepartement.SelectedIndexChanged
        Dim nodep As Integer = lstDepartement.SelectedIndex
        lstCommune.Items.Clear()
        If nodep < 0 Then Exit Sub
        ' Les départements sont rangés dans l'ordre de leur numéro : l'index 0 est le département 1
        lstCommune.BeginUpdate()
        For pos As Integer = 0 To NbCodesPostaux - 1
            If Commune(pos).nodep = nodep + 1 Then
                lstCommune.Items.Add(Format(Commune(pos).nocp, "00000") & "  " & Format(Commune(pos).noinsee, "00000") & "  " & Commune(pos).commune)
            End If
        Next
        lstCommune.EndUpdate()
    End Sub

End Class
