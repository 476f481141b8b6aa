''' <summary>
''' ETB's status bar in the Shell and the web-service proxies of 036 against the vendor-services
''' replacement on this machine: updates are answered, activation is refused.
''' </summary>
Public Class ShellAndServiceTests
    Implements IClassFixture(Of VendorServicesFixture)

    <Fact>
    Public Sub StatusBarShowsInTheShellBottomAreaWithItsText()
        Dim bar As New ElbeZa.ETB.StatusBar()
        ' The test treats a return of 0 from InitPlugin as success.
        Assert.Equal(0, bar.InitPlugin(Nothing))
        Dim found As Control = Nothing
        ' A breadth-first search from the shell's container form finds the first status bar
        ' control. The loop stops once one is found.
        Dim queue As New Queue(Of Control)({ElbeZa.Registrar.Instance().Shell.ContainerForm})
        While queue.Count > 0 AndAlso found Is Nothing
            Dim c As Control = queue.Dequeue()
            If TypeOf c Is Infragistics.Win.UltraWinStatusBar.UltraStatusBar Then found = c
            For Each child As Control In c.Controls
                queue.Enqueue(child)
            Next
        End While
        Assert.NotNull(found)
        ' The bar fills its area of the shell.
        Assert.Equal(DockStyle.Fill, found.Dock)
        bar.SetStatusBarText("3 clients loaded")
        ' SetStatusBarText must reach the found control's Text.
        Assert.Equal("3 clients loaded", found.Text)
    End Sub

    <Fact>
    Public Sub ProductUpdateAnswersForTheTimeBillingApp()
        Dim service As New EasyTimeBill.wsProductUpdate.ProductUpdate()
        ' Version 1 is offered an update whose path ends in the r2 installer. Version 2 is not,
        ' and the upgrade and document calls report nothing new.
        Dim older = service.GetLatestUpdate(EasyTimeBill.wsProductUpdate.ValdaLorAppCode.ETB400, 1)
        Assert.True(older.NewVersionAvailable)
        Assert.EndsWith("/ETB400-r2.exe", older.PLUpdatePath)
        Assert.False(service.GetLatestUpdate(EasyTimeBill.wsProductUpdate.ValdaLorAppCode.ETB400, 2).NewVersionAvailable)
        Assert.False(service.GetUpgradeInfo(EasyTimeBill.wsProductUpdate.ValdaLorAppCode.ETB400).NewVersionAvailable)
        Assert.Equal(0, service.GetREDocsLatestVersions(EasyTimeBill.wsProductUpdate.ValdaLorAppCode.ETB400).Tables("REDocsVersions").Rows.Count)
    End Sub

    <Fact>
    Public Sub ActivationIsRefusedAndNoKeyIsMade()
        Dim service As New EasyTimeBill.wsPCA.ActivateCode()
        ' Each activation call throws a SoapException, also after an AuthHeader is set.
        Assert.Throws(Of System.Web.Services.Protocols.SoapException)(Function() service.DownloadCode("client", EasyTimeBill.wsPCA.ValdaLorProductLine.ETB))
        Assert.Throws(Of System.Web.Services.Protocols.SoapException)(Function() service.GetClientID("Owner", "SN-1", "KEY", EasyTimeBill.wsPCA.ValdaLorProductLine.ETB))
        service.AuthHeaderValue = New EasyTimeBill.wsPCA.AuthHeader()
        Assert.Throws(Of System.Web.Services.Protocols.SoapException)(Function() service.GetRenewalCode("CODE", EasyTimeBill.wsPCA.ValdaLorProductLine.ETB))
    End Sub

End Class

''' <summary>
''' The vendor-services replacement on the port of 036's URL settings, once for the class.
''' </summary>
Public Class VendorServicesFixture
    Implements IDisposable

    ''' <summary>
    ''' This stays Nothing when Start throws Win32Exception. Dispose then stops nothing and leaves
    ''' the running server as it was.
    ''' </summary>
    Private ReadOnly listener_ As System.Net.HttpListener

    Public Sub New()
        Try
            ' The versions file is read from the folder of the test assembly.
            listener_ = VendorServices.VendorServer.Start(8573, IO.Path.Combine(IO.Path.GetDirectoryName(GetType(VendorServicesFixture).Assembly.Location), "VendorServices.versions.xml"))
        Catch ex As System.ComponentModel.Win32Exception
            ' Already running on this machine; the tests use it.
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If listener_ IsNot Nothing Then listener_.Stop()
    End Sub

End Class
