Imports System.IO
Imports ElbeZa.HUD
Imports ElbeZa.HUD.DB
Imports Xunit

''' <summary>
''' Tools > Case Management (035) over the user database, with the HUD data provider registered
''' as the program registers it.
''' </summary>
Public Class CaseManagementTests

    Private Shared registered_ As Boolean

    Private Shared Sub RegisterProvider()
        If registered_ Then Return
        registered_ = True
        File.WriteAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ElbeZa.HUDModules.Tests.plugins.xml"),
            "<plugins><plugin id=""ElbeZa.HUD.Data.DataProvider"" name=""DataProvider"" parent="""" assembly=""ElbeZaHUDData"" imageId="""" visibleIndex=""-1"" /></plugins>")
        ElbeZa.Registrar.Instance().Start()
    End Sub

    Private Shared Function Tree(ByVal frm As Form) As TreeView
        Return frm.Controls.Find("", True).OfType(Of TreeView)().FirstOrDefault()
    End Function

    Private Shared Iterator Function All(ByVal c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grand As Control In All(child)
                Yield grand
            Next
        Next
    End Function

    <Fact>
    Public Sub TreeListsCaseTypesCategoriesAndTaskListsOrSaysTheDatabaseIsMissing()
        Using t As New HudTestCase, answers As New Dialogs
            RegisterProvider()
            Dim category = t.Provider.GetCategoryBO()
            category.DataTable.Rows.Add(Guid.NewGuid(), "Lenders")
            category.Update()

            Dim frm As New frmCaseManagement
            frm.Show()
            Application.DoEvents()
            Assert.Equal("", answers.Text)
            Dim tv As TreeView = All(frm).OfType(Of TreeView)().First()
            Assert.Equal({"Case Log", "Contact", "Purchase Task List", "Refinance Task List"}, tv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal({"Purchase", "Refinance"}, tv.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal({"Lenders"}, tv.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            frm.Close()

            Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference")
                key.SetValue("DefaultDbLocation", Path.Combine(t.Folder, "none"))
            End Using
            frm = New frmCaseManagement
            frm.Show()
            Application.DoEvents()
            Dim notice As Label = All(frm).OfType(Of Label)().First(Function(l) l.Text.EndsWith(" database Not available."))
            Assert.StartsWith(Path.Combine(t.Folder, "none"), notice.Text)
            frm.Close()
        End Using
    End Sub

End Class
