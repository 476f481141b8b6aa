Imports System.IO
Imports Microsoft.Win32
Imports ElbeZa.Data

''' <summary>
''' A HUD data provider as the program sets it up: the state-charges database of bin/ and a user
''' database in a folder of its own that the registry names. The registry value is put back after.
''' </summary>
Public Class HudTestCase
    Implements IDisposable

    Private Const PREF_KEY As String = "Software\ValdaLor\HUD\Preference"
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ezhud" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Provider As New ElbeZa.HUD.Data.DataProvider
    Private oldLocation_ As Object

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(PREF_KEY)
            oldLocation_ = key.GetValue("DefaultDbLocation")
            key.SetValue("DefaultDbLocation", Folder)
        End Using
        Dim userDb As New SqlCeServer
        If userDb.createDatabase(Nothing, Folder, "EasyHUDData.ehd", "") <> 0 Then Throw New Exception("No user database.")
        Dim stateDb As New SqlCeServer
        If stateDb.startServer(Path.GetDirectoryName(GetType(SqlCeServer).Assembly.Location), "EHSC.ehd", "DB_PASSWORD_PLACEHOLDER", False) <> 0 Then Throw New Exception("No state-charges database.")
        Provider.StateChargeDataServer = stateDb
    End Sub

    Public Function Manager() As ElbeZa.HUD.BO.CaseManager
        Return Provider.CaseManager
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(PREF_KEY)
            If oldLocation_ Is Nothing Then key.DeleteValue("DefaultDbLocation", False) Else key.SetValue("DefaultDbLocation", oldLocation_)
        End Using
        Try
            Directory.Delete(Folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
