' Finds the HUD database folder in a per-user registry preference, checks that the file
' EasyHUDData.ehd there opens through a SqlCeServer, and hands that server to business-object and
' view constructors. Reading IsServerAvailable runs the whole connect path and fills the shared
' fields DataServer_ and sDBPath. Every Get method, ConnectedDataBase and RepairDB then work from
' those fields, so IsServerAvailable must be read first and return True.
Imports ElbeZa.Data

Imports ElbeZa.Data.HUDTables
Imports ElbeZa.Data.HUDViews

Imports Microsoft.Win32
Imports Elbeza.Data.HUD.BO

Public Class DataProvider

    Private DataServer_ As IDataServer
    ''' <summary>
    ''' Starts empty. Once a non-blank registry value is read, it holds the trimmed folder ending in
    ''' "\". It is set before the test runs, so a failed test still leaves it in place for RepairDB.
    ''' </summary>
    Private sDBPath As String = ""

    Public Sub New()

        Try
        Catch ex As Exception
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Returns False if the key is missing, the value is missing or blank, or anything throws,
    ''' including a failed TestConnectDB. A blank value falls through to the default False. For
    ''' example, the value " C:\HUD " becomes "C:\HUD\".
    ''' </summary>
    Private Function ConnectServerDB() As Boolean

        Try
            Using DBKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ValdaLor\HUD\Preference")
            If DBKey Is Nothing Then
                Return False

            End If
            Dim DBPath As Object = DBKey.GetValue("DefaultHUDDbLocation")

                If DBPath IsNot Nothing Then
                    If DBPath.ToString.Trim.Length > 0 Then
                        If Not DBPath.ToString.Trim.EndsWith("\") Then
                            DBPath = DBPath.ToString.Trim & "\"

                        End If
                        sDBPath = DBPath.ToString.Trim
                        TestConnectDB(sDBPath, "EasyHUDData.ehd")
                        Return True
                    End If
                End If
            End Using

        Catch ex As Exception
            Return False

        End Try

    End Function

    ''' <summary>
    ''' A nonzero result from testValidity counts as failure. DataServer_ is cleared before
    ''' rethrowing, so a failed test never leaves a stale server behind.
    ''' </summary>
    Private Sub TestConnectDB(ByVal DBPath As String, ByVal DBName As String)

        Try
            DataServer_ = New ElbeZa.Data.SqlCeServer()

            If DataServer_.testValidity(DBPath, "", DBName) <> 0 Then
                Throw New Exception("Error connecting database.")

            End If

        Catch ex As Exception
            DataServer_ = Nothing
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' This is Nothing until IsServerAvailable has returned True, and again after a failed
    ''' test; the Get methods pass it on unchecked.
    ''' </summary>
    Private ReadOnly Property Server() As ElbeZa.Data.IDataServer

        Get
            Return DataServer_

        End Get

    End Property
    ''' <summary>
    ''' Each read reconnects from the registry and replaces DataServer_, so this property has side
    ''' effects.
    ''' </summary>
    Public ReadOnly Property IsServerAvailable() As Boolean
        Get
            Return ConnectServerDB()
        End Get
    End Property
    ''' <summary>
    ''' The first branch only matters before any path has been stored: an empty sDBPath yields
    ''' "\EasyHUDData.ehd".
    ''' </summary>
    Public ReadOnly Property ConnectedDataBase() As String
        Get
            If Not sDBPath.EndsWith("\") Then
                Return sDBPath & "\EasyHUDData.ehd"
            Else
                Return sDBPath & "EasyHUDData.ehd"

            End If
        End Get
    End Property
    Public Function GetContactBO(ByVal CategoryID As Guid) As Contact
        Dim cnt As New Contact(Server, CategoryID)
        Return cnt
    End Function

    Public Function GetAllStatesView() As StateView

        Return New StateView(Server, "StatesView")

    End Function

    Public Function GetAllContactView() As ContactView

        Return New ContactView(Server)

    End Function

    Public Function GetCategoryBO() As Category

        Return New Category(Server)

    End Function

    Public Function GetCategoryView() As CategoryView

        Return New CategoryView(Server, "CategoryView")

    End Function

    Public Function GetCategoryView(ByVal CategoryID As String) As CategoryView

        Return New CategoryView(Server, CategoryID, "CategoryView")

    End Function

    Public Function GetCaseLogBO(ByVal Filter As ActiveFilterOptions) As CaseLog

        Return New CaseLog(Server, Filter)

    End Function


    Public Function GetCaseTypeView() As CaseTypeView

        Return New CaseTypeView(Server, "CaseTypeView")

    End Function

    Public Function GetCaseTypeView(ByVal CaseTypeID As CaseLog.CaseType) As CaseTypeView

        Return New CaseTypeView(Server, CaseTypeID, "CaseTypeView")

    End Function

    Public Function GetHUDStateView() As HUDStateView

        Return New HUDStateView(Server, "HUDStateView")

    End Function

    Public Sub RepairDB()
        ' A failed test leaves Server Nothing: the database it tested is repaired through a server of its own.
        Dim repairServer As ElbeZa.Data.IDataServer = Server
        If repairServer Is Nothing Then
            repairServer = New ElbeZa.Data.SqlCeServer()
            repairServer.startServer(sDBPath, "EasyHUDData.ehd", "", False)
        End If
        repairServer.repairDB(ElbeZa.Data.RecoverOption.RecoverandRepair)
    End Sub
End Class
