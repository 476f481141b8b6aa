Imports Xunit
Imports ElbeZa.Tests.Demo

''' <summary>
''' The start and stop every product goes through (016 Registrar, 041 Shell, Utility), and the
''' keys and compression its case files rest on.
''' </summary>
Public Class FrameworkTests

    ''' <summary>
    ''' Each call rewrites the plugin list, with Information under Application and CaseInfo under
    ''' Information, and resets the shared log and return codes so the asserts see only this start.
    ''' </summary>
    Private Shared Function StartWith(ByVal startResult As Integer) As Boolean
        IO.File.WriteAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ElbeZa.Tests.plugins.xml"),
            "<plugins>" &
            "<plugin id=""ElbeZa.Tests.Demo.Application"" name=""Application"" parent="""" assembly=""ElbeZa.Tests"" imageId="""" visibleIndex=""-1"" />" &
            "<plugin id=""ElbeZa.Tests.Demo.Information"" name=""Information"" parent=""ElbeZa.Tests.Demo.Application"" assembly=""ElbeZa.Tests"" imageId="""" visibleIndex=""-1"" />" &
            "<plugin id=""ElbeZa.Tests.Demo.CaseInfo"" name=""Case Info"" parent=""ElbeZa.Tests.Demo.Information"" assembly=""ElbeZa.Tests"" imageId=""imgCaseinfo"" visibleIndex=""0"" />" &
            "</plugins>")
        LoggingPlugin.Log.Clear()
        LoggingPlugin.StartResult = startResult
        LoggingPlugin.StopResult = 0
        Return ElbeZa.Registrar.Instance().Start()
    End Function

    <Fact>
    Public Sub StartCreatesJoinsInitsAssociatesAndStartsTheApplication()
        Assert.True(StartWith(0))
        Dim reg = ElbeZa.Registrar.Instance()
        Dim info = reg.GetPlugin("ElbeZa.Tests.Demo.Information")
        Dim page = reg.GetPlugin("ElbeZa.Tests.Demo.CaseInfo")
        Assert.IsType(Of CaseInfo)(page)
        Assert.Equal("Case Info", page.Name)
        Assert.Equal("ElbeZa.Tests.Demo.Information", page.Parent)
        Assert.Equal("imgCaseinfo", page.ImageId)
        Assert.Equal(0, page.VisibleIndex)
        Assert.Same(page, info.GetChildByID("ElbeZa.Tests.Demo.CaseInfo"))
        Assert.Same(info, Assert.Single(reg.GetPlugin("ElbeZa.Tests.Demo.Application").Childs))
        Assert.Null(reg.GetPlugin("ElbeZa.Tests.Demo.Nothing"))
        ' Every plugin is initialised in file order, then every plugin associates, and only the
        ' root Application receives StartPlugin; children are linked to parents through the parent
        ' attribute.
        Assert.Equal({"init ElbeZa.Tests.Demo.Application", "init ElbeZa.Tests.Demo.Information", "init ElbeZa.Tests.Demo.CaseInfo",
                      "associate ElbeZa.Tests.Demo.Application", "associate ElbeZa.Tests.Demo.Information", "associate ElbeZa.Tests.Demo.CaseInfo",
                      "start ElbeZa.Tests.Demo.Application"}, LoggingPlugin.Log)
        Assert.True(reg.Shell.ContainerForm.Visible)
        ' GetImage finds the image named in CaseInfo's imageId attribute.
        Assert.NotNull(reg.GetImage("imgCaseinfo"))
    End Sub

    <Fact>
    Public Sub StartIsFalseWhenTheApplicationRefuses()
        ' A StartPlugin result of -2 from the root makes Start report failure.
        Assert.False(StartWith(-2))
    End Sub

    <Fact>
    Public Sub StopCancelledByTheApplicationLeavesTheShellOpen()
        StartWith(0)
        ' This is set after Start so that the start succeeds; Stop then gets -1 from the root,
        ' returns False, and leaves the container form undisposed.
        LoggingPlugin.StopResult = -1
        Assert.False(ElbeZa.Registrar.Instance().Stop())
        Assert.Equal("stop ElbeZa.Tests.Demo.Application", LoggingPlugin.Log.Last())
        Assert.False(ElbeZa.Registrar.Instance().Shell.ContainerForm.IsDisposed)
    End Sub

    <Fact>
    Public Sub MenuShortcutWorksWhileNoControlHasTheFocus()
        StartWith(0)
        Dim form As Form = ElbeZa.Registrar.Instance().Shell.ContainerForm
        Dim clicks As Integer = 0
        Dim item As New ToolStripMenuItem("New") With {.ShortcutKeys = Keys.Control Or Keys.N}
        AddHandler item.Click, Sub() clicks += 1
        Dim strip As New MenuStrip
        strip.Items.Add(New ToolStripMenuItem("File", Nothing, item))
        form.Controls.Add(strip)
        ' Mono's message loop hands a key pressed while no control has the focus to no window.
        Dim key As Message = Message.Create(IntPtr.Zero, &H100, New IntPtr(Keys.Control Or Keys.N), IntPtr.Zero)
        Assert.True(System.Windows.Forms.Application.FilterMessage(key))
        form.Controls.Remove(strip)
        strip.Dispose()
        Assert.Equal(1, clicks)
    End Sub

    <Fact>
    Public Sub SecondInstanceOfTheSameNameIsRefused()
        ' A new GUID keeps the name unclaimed by earlier runs; the first call claims it, and the
        ' second call in the same process is refused.
        Dim name As String = "elbeza_test_" & Guid.NewGuid().ToString("N")
        Assert.True(ElbeZa.Utility.isFirstInstance(name))
        Assert.False(ElbeZa.Utility.isFirstInstance(name))
    End Sub

    <Fact>
    Public Sub ShellPlacesTheAreas()
        Dim shell = ElbeZa.Shell.Instance()
        Dim left As New Panel, info As New Panel, bottom As New Panel
        shell.SetLeftArea(left)
        shell.SetInformationArea(info)
        shell.SetBottomArea(bottom)
        ' Setting the left area a second time still leaves the first panel in a host that holds
        ' exactly one control.
        shell.SetLeftArea(New Panel)
        shell.SetTitle("Case Management")
        shell.Start()
        ' PerformLayout applies docking now, so positions and sizes are final before they are
        ' measured.
        shell.Host.PerformLayout()
        Assert.Equal("Case Management", shell.ContainerForm.Text)
        ' In the expected layout the left host sits at the left edge and the information host lies
        ' right of it and above the bottom host, which fills the client width and ends at the
        ' bottom.
        Assert.Equal(0, left.Parent.Left)
        Assert.Equal(1, left.Parent.Controls.Count)
        Assert.True(info.Parent.Left > left.Parent.Right)
        Assert.Equal(shell.Host.ClientSize.Height, bottom.Parent.Bottom)
        Assert.Equal(shell.Host.ClientSize.Width, bottom.Parent.Width)
        Assert.True(info.Parent.Bottom <= bottom.Parent.Top)
    End Sub

    <Fact>
    Public Sub PlaceholderKeysEncryptAndDecrypt()
        Dim secret = ElbeZa.EncryptDecrypt.Encrypt("5", "ENCRYPTION_KEY_PLACEHOLDER", False)
        ' Encrypt must change the text, and Decrypt with the same key and flag must restore it.
        Assert.NotEqual("5", secret)
        Assert.Equal("5", ElbeZa.EncryptDecrypt.Decrypt(secret, "ENCRYPTION_KEY_PLACEHOLDER", False))
        Assert.Equal("pwd", ElbeZa.EncryptDecrypt.Decrypt(ElbeZa.EncryptDecrypt.Encrypt("pwd", "", False), "", False))

        ' StringCompression works through properties: setting UnCompressed with a passphrase makes
        ' Compressed available, and a second instance with the same passphrase and encoding
        ' restores the text from it.
        Dim packer As New ElbeZa.StringCompression(Text.Encoding.UTF8)
        packer.Passphrase = "COMPRESSION_KEY_PLACEHOLDER"
        packer.UnCompressed = "{\rtf1 Template}"
        Dim packed As String = packer.Compressed
        Dim unpacker As New ElbeZa.StringCompression(Text.Encoding.UTF8)
        unpacker.Passphrase = "COMPRESSION_KEY_PLACEHOLDER"
        unpacker.Compressed = packed
        Assert.Equal("{\rtf1 Template}", unpacker.UnCompressed)
    End Sub

    <Fact>
    Public Sub CaseFileSecuredWithAPlaceholderKeyReadsBack()
        Dim file As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "<case><name>Doe</name></case>")
        Dim security As New ElbeZa.FileSecurity.Security()
        ' secureWrite encrypts the file in place and returns True; isFileSecure then recognises
        ' it, the name no longer appears in the file, and secureRead with the same key restores
        ' the XML in place.
        Assert.True(security.secureWrite(file, "<FILE_SECURITY_KEY>"))
        Assert.True(security.isFileSecure(file))
        Assert.DoesNotContain("Doe", IO.File.ReadAllText(file))
        Assert.True(security.secureRead(file, "<FILE_SECURITY_KEY>"))
        Assert.Contains("<name>Doe</name>", IO.File.ReadAllText(file))
        Assert.Equal("x", security.Decrypt(security.Encrypt("x", "<ENCRYPTION_KEY>", False), "<ENCRYPTION_KEY>", False))
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub FileEncryptedWithDesDecryptsToTheSameBytes()
        Dim plain As String = IO.Path.GetTempFileName(), secured As String = IO.Path.GetTempFileName()
        ' An arbitrary byte array is compared exactly after the round trip, so the file path must
        ' not alter binary content.
        Dim bytes As Byte() = {&H89, &H50, &H4E, &H47, 0, &HFF, &HC3, &HA}
        IO.File.WriteAllBytes(plain, bytes)
        Dim security As New ElbeZa.FileSecurity.Security()
        security.EncryptFile(plain, secured, "Key12345")
        ' Deleting the source first means the bytes read below can only come from DecryptFile.
        IO.File.Delete(plain)
        security.DecryptFile(secured, plain, "Key12345")
        Assert.Equal(bytes, IO.File.ReadAllBytes(plain))
        IO.File.Delete(plain)
        IO.File.Delete(secured)
    End Sub

End Class
