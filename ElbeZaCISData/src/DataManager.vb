Imports ElbeZa.Data
Imports Application = System.Windows.Forms.Application

Public Class DataManager
#Region "Constants"
    ''' <summary>
    ''' Looked up in the application's startup folder, not the working directory.
    ''' </summary>
    Private Const DB_NAME As String = "CIS.cid"
    Private Const DB_PWD As String = "YOUR_DB_PASSWORD"
#End Region

#Region "Singleton Members"
    Private Shared _this As DataManager
#End Region

#Region "Singleton Constructor"
    ''' <remarks>
    ''' Responsibilities:
    ''' 1. Instantiates an internal instance of DataManager if not yet initialized
    ''' 2. Starts an instance of the internal database engine (SQLCE)
    ''' 3. Hands the started database engine to the data provider plugin
    ''' </remarks>
    Public Shared Function Instance() As DataManager
        If _this Is Nothing Then
            ' _this is set only after the engine starts, so a failed start is retried on the
            ' next call.
            Dim dbServer As IDataServer
            Dim dataProvider As IDataProvider = Nothing

            dataProvider = CType(Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
            dbServer = GetDataServer()

            ' Start DBMS engine
            Dim result = dbServer.startServer( _
                        AppDomain.CurrentDomain.BaseDirectory, DB_NAME, DB_PWD, False)

            ' Only a zero result hands the engine over; on any other result the provider gets
            ' no server and no instance is cached or returned.
            If result = 0 Then
                ' Provide the DBMS engine the data provider
                dataProvider.DbServer = dbServer
                _this = New DataManager
            Else
                Throw New System.InvalidOperationException( _
                    "The database engine failed to start (result " & result.ToString() & ").")
            End If
        End If
        Return _this
    End Function
#End Region

#Region "Private Static Methods"
    Private Shared Function GetDataServer() As IDataServer
        Return New SqlCeServer
    End Function
#End Region
End Class
