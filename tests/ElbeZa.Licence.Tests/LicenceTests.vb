Imports System.IO
Imports Xunit

''' <summary>
''' Starts the vendor-services replacement on the port the URL settings name, and keeps the
''' machine's licence files out of the way while the tests run.
''' </summary>
Public Class VendorServicesFixture
    Implements IDisposable

    Private ReadOnly listener_ As System.Net.HttpListener
    Public Shared ReadOnly LicFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ValdaLor")

    Public Sub New()
        Try
            listener_ = VendorServices.VendorServer.Start(8573, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VendorServices.versions.xml"))
        Catch ex As System.ComponentModel.Win32Exception
            ' The replacement is already running on this machine (started by hand); the tests use it.
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If listener_ IsNot Nothing Then listener_.Stop()
    End Sub

    ''' <summary>What the replacement writes on its console while Run runs (its log of the calls it answered).</summary>
    Public Shared Function ServiceLog(ByVal Run As Action) As String
        Dim Log As New StringWriter, Was As TextWriter = Console.Out
        Console.SetOut(Log)
        Try
            Run()
        Finally
            Console.SetOut(Was)
        End Try
        Return Log.ToString
    End Function

    ''' <summary>Writes a licence file in the layout clsMain reads, or removes it when Xml is Nothing.</summary>
    Public Shared Sub SetLicenceFile(ByVal FileName As String, ByVal Xml As String)
        Directory.CreateDirectory(LicFolder)
        Dim file As String = Path.Combine(LicFolder, FileName)
        If Xml Is Nothing Then
            IO.File.Delete(file)
        Else
            IO.File.WriteAllText(file, Xml)
        End If
    End Sub
End Class

<CollectionDefinition("Licence")>
Public Class LicenceCollection
    Implements ICollectionFixture(Of VendorServicesFixture)
End Class

<Collection("Licence")>
Public Class HudLicenceTests

    Private Const HudLic As String = "e@5yeh300.dat"

    <Fact>
    Public Sub WithoutLicenceFileEveryModuleRunsAsDemoWithoutError()
        VendorServicesFixture.SetLicenceFile(HudLic, Nothing)
        Dim text As String = "", err As String = "", expiring As Boolean
        Dim status = New HUDKey.clsMain().GetModuleStatus(HUDKey.clsMain.enumHudModule.GE, text, err, expiring)
        Assert.Equal(HUDKey.clsMain.HUDModStatus.Demo, status)
        Assert.Equal("Demo Version.", text)
        Assert.Equal("", err)
        Assert.False(expiring)
    End Sub

    <Fact>
    Public Sub StoredCodeThatNoKeyConfirmsStaysDemoAndSaysSo()
        VendorServicesFixture.SetLicenceFile(HudLic, "<HUD><Ver500><ProdID>AB12C</ProdID><Licensee>Some Firm</Licensee><SerialNum>FFF-1F4-1343E1B</SerialNum><KeyValue>1111222233334444</KeyValue><CheckSum></CheckSum></Ver500></HUD>")
        Try
            Dim text As String = "", err As String = "", expiring As Boolean
            Dim status = New HUDKey.clsMain().GetModuleStatus(HUDKey.clsMain.enumHudModule.s1099, text, err, expiring)
            Assert.Equal(HUDKey.clsMain.HUDModStatus.Demo, status)
            Assert.Equal("Demo Version.", text)
            Assert.Equal("Invalid setup code. Application will run in demo mode.", err)
        Finally
            VendorServicesFixture.SetLicenceFile(HudLic, Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub ActivationIsRefusedAndNothingIsSaved()
        VendorServicesFixture.SetLicenceFile(HudLic, Nothing)
        Using setup As New HUDKey.CodeSetup
            Dim ex = Assert.Throws(Of Exception)(Function() setup.ImportSetupCode("AB12C"))
            Assert.Equal("Unsuccessful. Either web connection not present or product ID is inactive.", ex.Message)
            Assert.False(setup.NeedRefresh)
        End Using
        Assert.False(File.Exists(Path.Combine(VendorServicesFixture.LicFolder, HudLic)))
    End Sub

    <Fact>
    Public Sub UnlicensedInstallIsOfferedNoUpdate()
        VendorServicesFixture.SetLicenceFile(HudLic, Nothing)
        Dim key As New HUDKey.clsMain
        Dim raised As Boolean = False
        AddHandler key.OnUpdatePathFound, Sub(m, p) raised = True
        Assert.Equal("", key.GetProductUpdatePath())
        Assert.False(raised)
    End Sub

    <Fact>
    Public Sub UpdateServiceComparesTheClientRevisionWithItsList()
        Dim service As New HUDKey.wsProductUpdate.ProductUpdate
        Dim older = service.GetLatestUpdate(HUDKey.wsProductUpdate.ValdaLorAppCode.HUD500, HUDKey.clsMain.cCURRENT_REVISION_NUM)
        Assert.True(older.NewVersionAvailable)
        Assert.EndsWith("/HUD500-r4.exe", older.PLUpdatePath)
        Dim current = service.GetLatestUpdate(HUDKey.wsProductUpdate.ValdaLorAppCode.HUD500, 4)
        Assert.False(current.NewVersionAvailable)
        Assert.Equal("", current.PLUpdatePath)
    End Sub
End Class

<Collection("Licence")>
Public Class CisLicenceTests

    Private Const CisLic As String = "e@5ycis.dat"

    <Fact>
    Public Sub WithoutLicenceFilePracticeIsNotValid()
        VendorServicesFixture.SetLicenceFile(CisLic, Nothing)
        Dim text As String = "", err As String = "", expiring As Boolean
        Assert.False(New CISKey.clsMain().IsPracticeValid(CISKey.clsMain.CISModules.TimeWorksheet, text, err, expiring))
        Assert.Equal("Demo Version.", text)
        Assert.Equal("", New CISKey.clsMain().GetProductUpdatePath())
    End Sub

    <Fact>
    Public Sub ActivationIsRefused()
        VendorServicesFixture.SetLicenceFile(CisLic, Nothing)
        Using setup As New CISKey.CodeSetup
            Assert.Throws(Of Exception)(Function() setup.ImportSetupCode("XY34Z"))
            Assert.False(setup.NeedRefresh)
        End Using
        Assert.False(New CISKey.clsMain().IsKeyValid("", ""))
    End Sub

    <Fact>
    Public Sub DocsVersionsComeFromTheUpdateService()
        Dim service As New CISKey.wsProductUpdate.ProductUpdate
        Dim table As DataTable = service.GetREDocsLatestVersions(CISKey.wsProductUpdate.ValdaLorAppCode.CIS220).Tables("REDocsVersions")
        Assert.Equal(1, table.Rows.Count)
        Assert.Equal("NJ", table.Rows(0)("StateID"))
        Assert.Equal(2, CInt(table.Rows(0)("VersionNum")))
    End Sub
End Class

''' <summary>
''' The product key libraries activate through 081's SOAP proxies: the product ID reaches the
''' service's DownloadCode under the product's line, whose refusal the product reports as HUD and
''' CIS do; the install stays a demo and nothing is stored. (They stand here, where no program is
''' started: under Mono, a SOAP proxy made in a test domain hands its configuration to System.Web,
''' and a Registrar started after it no longer finds its PluginList setting.)
''' </summary>
<Collection("Licence")>
Public Class ProductKeyActivationTests

    ''' <summary>The product's activation call: the service logs DownloadCode under Line, the product reports its refusal.</summary>
    Private Shared Sub AssertRefused(ByVal Line As String, ByVal Import As Func(Of Boolean))
        Dim ex As Exception = Nothing
        Assert.Contains("DownloadCode " & Line & ": refused", VendorServicesFixture.ServiceLog(Sub() ex = Assert.Throws(Of Exception)(Function() Import())))
        Assert.Equal("Unsuccessful. Either web connection not present or product ID is inactive.", ex.Message)
    End Sub

    <Fact>
    Public Sub SupportNYActivationReachesTheServiceAndIsRefused()
        Using setup As New EzSupportNYKey.CodeSetup
            AssertRefused("EzSupNY", Function() setup.ImportSetupCode("AB12C"))
            Assert.False(setup.NeedRefresh)
        End Using
        Dim text As String = "", err As String = ""
        Assert.False(New EzSupportNYKey.clsMain().IsPracticeValid(EzSupportNYKey.clsMain.EZSupNYModules.SupportNY, text, err))
        Assert.Equal("Demo Version.", text)
        Assert.Equal("", err)
    End Sub

    <Fact>
    Public Sub SupportAZActivationReachesTheServiceAndIsRefused()
        Using setup As New EzSupportAZKey.CodeSetup
            AssertRefused("EzSupAZ", Function() setup.ImportSetupCode("AB12C"))
            Assert.False(setup.NeedRefresh)
        End Using
        Dim text As String = "", err As String = ""
        Assert.False(New EzSupportAZKey.clsMain().IsPracticeValid(EzSupportAZKey.clsMain.EZSupAZModules.Real_Estate, text, err, False))
        Assert.Equal("Demo Version.", text)
        Assert.Equal("", err)
    End Sub

    <Fact>
    Public Sub CDFActivationReachesTheServiceAndIsRefused()
        Using setup As New EasyDF.CodeSetup
            AssertRefused("EDF", Function() setup.ImportSetupCode("AB12C"))
            Assert.False(setup.NeedRefresh)
        End Using
        Dim text As String = "", err As String = ""
        Assert.False(New EasyDF.clsMain().IsPracticeValid(EasyDF.clsMain.EDFModules.DFLiteCIS, text, err))
        Assert.Equal("Demo Version.", text)
        Assert.Equal("", err)
    End Sub
End Class
