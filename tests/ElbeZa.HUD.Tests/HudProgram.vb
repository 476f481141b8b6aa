Imports System.IO
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' HUD started once per run as its starter starts it (the plugin list, the Application plugin),
''' with a settlement agent named, so Default Settings does not open first, and a user database
''' of its own.
''' </summary>
Public Module HudProgram
    Private started_ As Boolean

    Public Function Provider() As ElbeZa.HUD.Data.IDataProvider
        If Not started_ Then
            started_ = True
            Dim Db As String = Path.Combine(Path.GetTempPath(), "ezhudprogram" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(Db)
            Call New ElbeZa.Data.SqlCeServer().createDatabase(Nothing, Db, "EasyHUDData.ehd", "")
            Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference").SetValue("DefaultDbLocation", Db)
            Using Agent As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference\SettlementAgent")
                If CStr(Agent.GetValue("Name", "")).Trim.Length = 0 Then Agent.SetValue("Name", "Ann Agent")
            End Using
            CopyForms()
            Services.Start()
            Assert.True(ElbeZa.Registrar.Instance().Start())
        End If
        Return CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), ElbeZa.HUD.Data.IDataProvider)
    End Function

    ''' <summary>The program finds its state-charges database, forms and system templates in its start-up folder, here the test runner's.</summary>
    Public Sub CopyForms()
        Dim Bin As String = AppDomain.CurrentDomain.BaseDirectory, Startup As String = System.Windows.Forms.Application.StartupPath
        If Path.GetFullPath(Bin).TrimEnd("/"c) = Path.GetFullPath(Startup).TrimEnd("/"c) Then Return
        File.Copy(Path.Combine(Bin, "EHSC.ehd"), Path.Combine(Startup, "EHSC.ehd"), True)
        For Each Folder As String In New String() {"Forms", "Reports", Path.Combine("Templates", "Common")}
            Directory.CreateDirectory(Path.Combine(Startup, Folder))
            For Each Form As String In Directory.GetFiles(Path.Combine(Bin, Folder))
                File.Copy(Form, Path.Combine(Startup, Folder, Path.GetFileName(Form)), True)
            Next
        Next
    End Sub

    Public Function Shell() As Form
        Provider()
        Return ElbeZa.Registrar.Instance().Shell.ContainerForm
    End Function

    ''' <summary>The HUD-1 or HUD-1A screen the HUD page shows.</summary>
    Public Function Page() As Control
        Provider()
        Return ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.HUD").GetWidget().Controls(0)
    End Function

    ''' <summary>A click on the menu entry with this key, as the MainMenu hands it to the Application plugin.</summary>
    Public Sub ClickMenu(ByVal Key As String)
        Entries(Shell().Controls.OfType(Of MenuStrip)().Single().Items).First(Function(i) i.Name = Key).PerformClick()
    End Sub

    Private Iterator Function Entries(ByVal Items As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        For Each Item As ToolStripItem In Items
            Yield Item
            If TypeOf Item Is ToolStripMenuItem Then
                For Each Inner As ToolStripItem In Entries(DirectCast(Item, ToolStripMenuItem).DropDownItems)
                    Yield Inner
                Next
            End If
        Next
    End Function

    ''' <summary>File, New, Purchase: a new case, the last one's changes not saved.</summary>
    Public Function NewPurchase() As ElbeZa.HUD.BO.Purchase
        Using Answers As New Dialogs("No")
            ClickMenu("NewPurchase")
        End Using
        Return Provider().CaseManager.PurchaseBO
    End Function
End Module
