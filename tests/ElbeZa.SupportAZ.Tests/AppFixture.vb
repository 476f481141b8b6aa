Imports System.IO

''' <summary>
''' SupportAZ started from its plugin list as the starter starts it, on a demo install whose
''' firm settings are filled in (so Default Settings does not open first).
''' </summary>
Public Class AppFixture
    Public Sub New()
        Dim Settings As New DefaultSettings
        Settings.AttName = "Jane Lawyer"
        Settings.Save()
        Settings.SaveRecentFileList(New String() {})
        Dim Licence As String = Path.Combine(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ValdaLor"), "EzSupportAZ.lic")
        If File.Exists(Licence) Then File.Delete(Licence)
        ' The program finds its database and forms in its start-up folder, here the test runner's.
        Dim Bin As String = AppDomain.CurrentDomain.BaseDirectory, Startup As String = System.Windows.Forms.Application.StartupPath
        If Path.GetFullPath(Bin).TrimEnd("/"c) <> Path.GetFullPath(Startup).TrimEnd("/"c) Then
            File.Copy(Path.Combine(Bin, "SupportAZ.cid"), Path.Combine(Startup, "SupportAZ.cid"), True)
            Directory.CreateDirectory(Path.Combine(Startup, "Forms"))
            For Each Form As String In Directory.GetFiles(Path.Combine(Bin, "Forms"))
                File.Copy(Form, Path.Combine(Startup, "Forms", Path.GetFileName(Form)), True)
            Next
        End If
        Assert.True(ElbeZa.Registrar.Instance().Start())
    End Sub

    Public ReadOnly Property Form() As Form
        Get
            Return ElbeZa.Registrar.Instance().Shell.ContainerForm
        End Get
    End Property

    Public ReadOnly Property Manager() As CaseManager
        Get
            Return DirectCast(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), ElbeZa.SupportAZ.Data.IDataProvider).CaseManager
        End Get
    End Property

    ''' <summary>The menu entry with this key, at any depth of the menu bar.</summary>
    Public Function MenuItem(ByVal Key As String) As ToolStripMenuItem
        Return FindItem(Form.MainMenuStrip.Items, Key)
    End Function

    Private Function FindItem(ByVal Items As ToolStripItemCollection, ByVal Key As String) As ToolStripMenuItem
        For Each Item As ToolStripItem In Items
            If Item.Name = Key AndAlso TypeOf Item Is ToolStripMenuItem Then Return DirectCast(Item, ToolStripMenuItem)
            If TypeOf Item Is ToolStripDropDownItem Then
                Dim Found As ToolStripMenuItem = FindItem(DirectCast(Item, ToolStripDropDownItem).DropDownItems, Key)
                If Found IsNot Nothing Then Return Found
            End If
        Next
        Return Nothing
    End Function

    Public Function Toolbar() As ToolStrip
        Return Form.Controls.OfType(Of ToolStrip)().First(Function(t) t.Name = "MainToolbar")
    End Function

    ''' <summary>Clicks the menu entry and answers what it shows; returns what was shown.</summary>
    Public Function Click(ByVal Key As String, ByVal ParamArray Answers() As DialogResult) As String()
        Using Catcher As New DialogCatcher(Answers)
            MenuItem(Key).PerformClick()
            Return Catcher.Shown.ToArray
        End Using
    End Function

    ''' <summary>Every text shown in the control and its children, status bar panels included.</summary>
    Public Function Texts(ByVal Ctrl As Control) As List(Of String)
        Dim All As New List(Of String) From {Ctrl.Text}
        If TypeOf Ctrl Is ToolStrip Then
            For Each Item As ToolStripItem In DirectCast(Ctrl, ToolStrip).Items
                All.Add(Item.Text)
            Next
        End If
        For Each Child As Control In Ctrl.Controls
            All.AddRange(Texts(Child))
        Next
        Return All
    End Function
End Class
