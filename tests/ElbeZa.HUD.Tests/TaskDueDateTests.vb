Imports System.IO
Imports System.Windows.Forms
Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.GUI
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' The tasks of a case: the Due Date column of the Tasks/Docs tab's task list (blank on the master
''' tasks of a new case; a date typed there is kept with its task and shown as a date), and the
''' master tasks of the first case of a first start.
''' </summary>
Public Class TaskDueDateTests

    ''' <summary>The task grid of a Tasks/Docs tab made for the case, on a shown window.</summary>
    Private Shared Function TaskGrid(ByVal bo As Purchase, ByVal host As Form) As UltraGrid
        Dim docsTasks As New ucDocsTasks(bo) With {.Dock = DockStyle.Fill}
        host.Controls.Clear()
        host.Controls.Add(docsTasks)
        host.Show()
        Application.DoEvents()
        Return Dialogs.AllControls(docsTasks).OfType(Of TaskListGrid)().Single().Controls.Find("pnlTasks_", True).First().Controls.OfType(Of UltraGrid)().Single()
    End Function

    <Fact>
    Public Sub ADueDateTypedInTheTaskListIsShownAsADateAndKeptWithItsTask()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider), host As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(1000, 700)}
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim grid As UltraGrid = TaskGrid(t.Manager.PurchaseBO, host)
            Assert.All(grid.Rows.Cast(Of UltraGridRow)(), Sub(r) Assert.Equal("", r.Cells("DueDate").Text))

            ' Typed into the second task's cell, as a user types it, and left.
            grid.ActiveRow = grid.Rows(1)
            grid.ActiveCell = grid.Rows(1).Cells("DueDate")
            grid.BeginEdit(True)
            grid.EditingControl.Text = "3/15/2027"
            grid.EndEdit()
            Assert.Equal("3/15/2027", grid.Rows(1).Cells("DueDate").Text)

            Dim file As String = Path.Combine(t.Folder, "Due.hud")
            t.Manager.SaveFile(file, False, False)
            t.Manager.CreateNew(Constants.FileType.Purchase)
            t.Manager.LoadFile(file)
            grid = TaskGrid(t.Manager.PurchaseBO, host)
            Assert.Equal({"", "3/15/2027", ""}, grid.Rows.Cast(Of UltraGridRow)().Select(Function(r) r.Cells("DueDate").Text))
        End Using
    End Sub

    ''' <summary>
    ''' A first start, with no database folder set: the settings read while the provider makes the
    ''' first case create the user database, and the case the Application makes after Default
    ''' Settings gets the master tasks.
    ''' </summary>
    <Fact>
    Public Sub OnAFirstStartTheCaseMadeAfterDefaultSettingsHasTheMasterTasks()
        Const PrefKey As String = "Software\ValdaLor\HUD\Preference"
        Dim folder As String = Path.Combine(Path.GetTempPath(), "ezhudfirst" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim names As String() = {"DefaultDbLocation", "DefaultHUDFilesFolder"}
        Dim before As Object() = names.Select(Function(n) Registry.CurrentUser.CreateSubKey(PrefKey).GetValue(n)).ToArray()
        Try
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(PrefKey)
                key.DeleteValue("DefaultDbLocation", False)
                key.SetValue("DefaultHUDFilesFolder", folder)
            End Using
            Dim provider As New ElbeZa.HUD.Data.DataProvider
            Dim stateDb As New ElbeZa.Data.SqlCeServer
            stateDb.startServer(Path.GetDirectoryName(GetType(ElbeZa.Data.SqlCeServer).Assembly.Location), "EHSC.ehd", "DB_PASSWORD_PLACEHOLDER", False)
            provider.StateChargeDataServer = stateDb
            Assert.True(File.Exists(Path.Combine(folder, "EasyHUDData.ehd")))
            provider.CaseManager.CreateNew(Constants.FileType.Purchase)
            Assert.Equal(3, provider.CaseManager.PurchaseBO.GroupTasks.GetDataView().Count)
        Finally
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(PrefKey)
                For i As Integer = 0 To names.Length - 1
                    If before(i) Is Nothing Then key.DeleteValue(names(i), False) Else key.SetValue(names(i), before(i))
                Next
            End Using
            Try
                Directory.Delete(folder, True)
            Catch ex As IOException
            End Try
        End Try
    End Sub

End Class
