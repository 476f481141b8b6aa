Imports ElbeZa.HUD
Imports Xunit

''' <summary>
''' Re-Import on the 1099-S and Release Track tabs while the user is in a box of the seller or
''' lien page: the rebuilt page shows at once, not blank until the tab is re-entered.
''' </summary>
Public Class ReImportDisplayTests

    ''' <summary>
    ''' Shows the tab's control on a window, puts the focus in the first box of its page, clicks
    ''' Re-Import and answers Yes; the page selected after it.
    ''' </summary>
    Private Shared Function ReImportFromABox(ByVal tab As UserControl) As TabPage
        Dim host As New Form
        host.Controls.Add(tab)
        host.Show()
        Using answers As New Dialogs("Yes")
            Dim pages As TabControl = Dialogs.Find(Of TabControl)(tab, "tabMain_")
            Dim box As TextBox = Dialogs.AllControls(pages.SelectedTab).OfType(Of TextBox)().First(Function(b) b.Enabled AndAlso Not b.ReadOnly)
            Assert.True(box.Focus())
            Dialogs.AllControls(tab).OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.OfType(Of ToolStripItem)()).First(Function(i) i.Name = "tsReImport").PerformClick()
            Assert.Contains("Re-Import", answers.Text)
            Assert.DoesNotContain("Error", answers.Text)
            Return pages.SelectedTab
        End Using
    End Function

    <Fact>
    Public Sub ReImported1099SShowsItsSellerPage()
        ' Opened anew at each use: Mono drops a key's handle when another key of its path closes.
        Dim filer As Func(Of Microsoft.Win32.RegistryKey) = Function() Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference\Filer")
        Dim oldName As Object = filer().GetValue("Name1")
        ' A default filer, so the tab opens without the filer dialog.
        filer().SetValue("Name1", "Title Firm")
        Try
            Using t As New HudTestCase
                t.Manager.CreateNew(Constants.FileType.Purchase)
                t.Manager.PurchaseBO.ReCreate1099()
                Dim page As TabPage = ReImportFromABox(New HUD._1099s(t.Manager.PurchaseBO))
                Assert.True(page.Visible)
                Assert.True(page.Controls.OfType(Of ucSeller)().Single().Visible)
                page.FindForm().Close()
            End Using
        Finally
            If oldName Is Nothing Then filer().DeleteValue("Name1", False) Else filer().SetValue("Name1", oldName)
        End Try
    End Sub

    <Fact>
    Public Sub ReImportedReleaseTrackShowsItsLienPage()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            t.Manager.PurchaseBO.ReCreateReleaseTrack()
            Dim page As TabPage = ReImportFromABox(New HUD.ReleaseTrack(t.Manager.PurchaseBO))
            Assert.True(page.Visible)
            Assert.True(page.Controls.OfType(Of ucTrack)().Single().Visible)
            page.FindForm().Close()
        End Using
    End Sub

End Class
