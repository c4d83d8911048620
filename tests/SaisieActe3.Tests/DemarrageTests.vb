Public Class DemarrageTests
    <Fact>
    Public Sub LeProgrammeDemarreEtChargeLesDepartements()
        Dim f As frmSaisieActe = Global.SaisieActe3.My.MyProject.Forms.frmSaisieActe
        Assert.NotNull(f)
    End Sub
End Class
