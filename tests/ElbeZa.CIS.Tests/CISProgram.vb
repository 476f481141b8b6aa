Imports System.IO
Imports ElbeZa.CIS.Data
Imports Xunit

''' <summary>
''' CIS started once per run as its starter starts it (the plugin list, the Application plugin, the
''' database), with its print forms in the start-up folder, here the test runner's.
''' </summary>
Public Module CISProgram
    Private started_ As Boolean

    Public Function Provider() As IDataProvider
        If Not started_ Then
            started_ = True
            CopyForms()
            Assert.True(ElbeZa.Registrar.Instance().Start())
        End If
        Return CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
    End Function

    ''' <summary>The print forms of bin/, where the program looks for them (Application.StartupPath).</summary>
    Private Sub CopyForms()
        Dim Bin As String = AppDomain.CurrentDomain.BaseDirectory, Startup As String = System.Windows.Forms.Application.StartupPath
        Directory.CreateDirectory(Path.Combine(Startup, "Forms"))
        For Each Form As String In Directory.GetFiles(Path.Combine(Bin, "Forms"))
            File.Copy(Form, Path.Combine(Startup, "Forms", Path.GetFileName(Form)), True)
        Next
    End Sub

    ''' <summary>Shows the page by its View menu entry and returns its screen.</summary>
    Public Function ShowPage(ByVal PageID As String) As Control
        Provider()
        Dim View As ToolStripMenuItem = ElbeZa.Registrar.Instance().Shell.ContainerForm.MainMenuStrip.Items.OfType(Of ToolStripMenuItem).First(Function(m) m.Text.Replace("&", "") = "View")
        View.DropDownItems.OfType(Of ToolStripItem).First(Function(i) i.Name = PageID).PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Return ElbeZa.Registrar.Instance().GetPlugin(PageID).GetWidget()
    End Function

    ''' <summary>A click on a File menu entry (its key), as the MainMenu hands it to the Application plugin.</summary>
    Public Sub ClickFile(ByVal Key As String)
        Provider()
        Dim FileMenu As ToolStripMenuItem = ElbeZa.Registrar.Instance().Shell.ContainerForm.MainMenuStrip.Items.OfType(Of ToolStripMenuItem).First(Function(m) m.Text.Replace("&", "") = "File")
        FileMenu.DropDownItems.OfType(Of ToolStripItem).First(Function(i) i.Name = Key).PerformClick()
    End Sub

    ''' <summary>File > New, the changes of the case before not saved.</summary>
    Public Sub NewCase()
        Using Answers As New Dialogs("No")
            ClickFile("mnuNewCase")
        End Using
    End Sub
End Module
