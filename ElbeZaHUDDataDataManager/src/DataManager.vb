Imports System.Windows.Forms
Imports ElbeZa.Data

Public Class DataManager
    Private Const SC_DB_NAME As String = "EHSC.ehd"
    Private Const SC_DB_PWD As String = "DB_PASSWORD_PLACEHOLDER"


    Public Shared Function Instance() As DataManager
        If mInstance Is Nothing Then
            ' Cached only after the server starts, so a failed start is retried on the next call.
            Dim dataProvider As IDataProvider = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider")
            Dim scDS As IDataServer = GetDataServer()
            ' Only a return of 0 hands the server to the provider; any other result is raised
            ' as an error.
            If (scDS.startServer(Application.StartupPath, SC_DB_NAME, SC_DB_PWD, False) = 0) Then
                dataProvider.StateChargeDataServer = scDS
            Else
                Throw New System.InvalidOperationException("The data server could not be started.")
            End If
            mInstance = New DataManager
        End If
        Return mInstance

    End Function


    Private Shared mInstance As DataManager


    Private Shared Function GetDataServer() As IDataServer
        Return New SqlCeServer
    End Function

End Class
