Imports ElbeZa.Data

''' <summary>
''' Starts the EzSupport-NY database engine once and hands it to the data provider plugin, which then
''' creates the case.
''' </summary>
Public Class DataManager
#Region "Constants"
    ''' <summary>
    ''' Looked up beside the program's assemblies, not in the working directory.
    ''' </summary>
    Private Const DB_NAME As String = "SupportNY.nyd"
    Private Const DB_PWD As String = "YOUR_DB_PASSWORD"
#End Region

#Region "Singleton Members"
    Private Shared _this As DataManager
#End Region

#Region "Singleton Constructor"
    Public Shared Function Instance() As DataManager
        If _this Is Nothing Then
            Dim dbServer As IDataServer = New SqlCeServer
            Dim dataProvider As IDataProvider = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)

            ' Only a zero result hands the engine over to the provider.
            If dbServer.startServer(AppDomain.CurrentDomain.BaseDirectory, DB_NAME, DB_PWD, False) = 0 Then
                dataProvider.DbServer = dbServer
                _this = New DataManager
            Else
                Throw New System.InvalidOperationException("The database engine failed to start.")
            End If
        End If
        Return _this
    End Function
#End Region
End Class
