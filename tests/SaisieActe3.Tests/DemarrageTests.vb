Public Class DemarrageTests
    <Fact>
    Public Sub LeDemarrageConstruitLaFenetreEtChargeLesDepartements()
        Dim f As frmSaisieActe = Global.SaisieActe3.My.MyProject.Forms.frmSaisieActe
        Global.SaisieActe3.modOutils.InitialisationLancementProgramme()

        ' Departements.ini : 4 départements, donc dernier indice 3, et le formulaire d'entête les propose
        Assert.Equal(3, Global.SaisieActe3.modDefinition.NbDepartement)
        Assert.Equal("2A", Global.SaisieActe3.modDefinition.NoDepartement(2))
        Assert.Equal(4, Global.SaisieActe3.My.MyProject.Forms.frmEntete.cmbDepartement.Items.Count)
        ' PosteInsee.bin : les départements de la liste Insee
        Assert.Equal(4, Global.SaisieActe3.My.MyProject.Forms.frmInsee.lstDepartement.Items.Count)
        ' Sans fichier ouvert : Nouveau et Ouvrir actifs, Fermer inactif, choix du type d'acte masqué
        Assert.True(f.MenuFichierNouveau.Enabled)
        Assert.False(f.MenuFichierFermer.Enabled)
        Assert.False(f.grpbChoixBMS.Visible)
        Assert.True(File.Exists(Path.Combine(Global.SaisieActe3.My.MyProject.Application.Info.DirectoryPath, "SA_SaisieActe.xml")))
    End Sub
End Class
