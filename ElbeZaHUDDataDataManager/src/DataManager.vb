Imports System.Windows.Forms
Imports ElbeZa.Data

Public Class DataManager
    Private Const SC_DB_NAME As String = "EHSC.ehd"
    Private Const SC_DB_PWD As String = "DB_PASSWORD_PLACEHOLDER"


    Public Shared Function Instance() As DataManager
        If mInstance Is Nothing Then
            ' Cached before the server starts, so a failed start is never retried.
            mInstance = New DataManager
            Dim dataProvider As IDataProvider = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider")
            Dim scDS As IDataServer = GetDataServer()
            ' Only a return of 0 hands the server to the provider; any other result leaves the
            ' provider without it.
            If (scDS.startServer(Application.StartupPath, SC_DB_NAME, SC_DB_PWD, False) = 0) Then
                dataProvider.StateChargeDataServer = scDS
            End If
        End If
        Return mInstance

    End Function


    Private Shared mInstance As DataManager


    Private Shared Function GetDataServer() As IDataServer
        Return New SqlCeServer
    End Function

End Class
