Imports System.IO
Imports ElbeZa.SupportNY.Data

''' <summary>
''' Screens over the case the data provider holds: the provider is started by the Registrar from a
''' plugin list of its own, as the program starts it.
''' </summary>
Public Class ScreenTests

    Private Shared Function Provider() As IDataProvider
        Dim Found As IDataProvider = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
        If Found Is Nothing Then
            File.WriteAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ElbeZa.SupportNY.Tests.plugins.xml"),
                "<plugins><plugin id=""ElbeZa.SupportNY.Data.DataProvider"" name=""Data Provider"" parent="""" assembly=""ElbeZaSupportNYData"" imageId="""" visibleIndex=""-1"" /></plugins>")
            Assert.True(ElbeZa.Registrar.Instance().Start())
            DataManager.Instance()
            Found = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
        End If
        Found.CaseManager.CreateNew()
        Return Found
    End Function

    <Fact>
    Public Sub AssetDialog_AddsTheAssetAndUpdatesTheTotal()
        Dim Manager As CaseManager = Provider().CaseManager
        Dim Dialog As New ElbeZa.SupportNY.GUI.frmAsset(Manager)
        Dialog.init(AssetGroup.Cash, Guid.Empty)
        Dialog.Show()
        Dim Boxes As List(Of TextBox) = Dialog.Controls.OfType(Of TextBox).ToList
        Boxes(0).Text = "Wallet"
        Boxes(6).Text = "750"
        Dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "&OK").PerformClick()
        Assert.Equal(DialogResult.OK, Dialog.DialogResult)
        Dim Row As DataRowView = Manager.AssetsDebts.Assets.GetDataView(AssetGroup.Cash)(0)
        Assert.Equal("Wallet", Row("Description"))
        Assert.Equal(750L, Manager.AssetsDebts.Assets.TotalCurrentValue)
        Dialog.Close()
    End Sub
End Class
