Imports ElbeZa.Data

''' <summary>
''' Starts the database engine on the CDF database beside the program and hands it to the
''' data provider plugin, once per run.
''' </summary>
Public Class DataManager
#Region "Constants"
    Private Const DB_NAME As String = "CDF.cdd"
    Private Const DB_PWD As String = "YOUR_DB_PASSWORD"
#End Region

#Region "Singleton Members"
    Private Shared _this As DataManager
#End Region

    Public Shared Function Instance() As DataManager
        If _this Is Nothing Then
            Dim dataProvider As IDataProvider = CType(Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider"), IDataProvider)
            Dim dbServer As IDataServer = New SqlCeServer
            If dbServer.startServer(AppDomain.CurrentDomain.BaseDirectory, DB_NAME, DB_PWD, False) = 0 Then
                dataProvider.DbServer = dbServer
                _this = New DataManager
            Else
                Throw New System.InvalidOperationException("The database engine failed to start.")
            End If
        End If
        Return _this
    End Function
End Class
