
''' <summary>
''' Lists matters by name with their client's UI name, optionally limited by the matter's
''' InactiveFlag, then runs Init and Fill on the base view.
''' </summary>
Public Class MatterView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As IDataServer, ByVal ViewName As String, ByVal filter As ActiveFilterOptions)
        MyBase.New(server, ViewName)
        Dim flag As Integer = 0
        If filter = ActiveFilterOptions.Active Then flag = 0
        If filter = ActiveFilterOptions.InActive Then flag = 1
        Dim query As String
        ' UnPaidAmount and UnBilledAmount are fixed 0.0 columns, so every row carries them but no
        ' amounts are computed here.
        query = "Select m.MatterName ,m.MatterID, 0.0 as UnPaidAmount, 0.0 as UnBilledAmount, " & _
                DataUtils.GetUIClientFieldName(server) & " as ClientName from Matter m " & _
                "Join Client c on m.ClientID = c.ClientID "
        If filter <> ActiveFilterOptions.All Then
            query = query & "Where m.InactiveFlag = " & flag & ""
        End If
        query = query & " Order By m.MatterName"
        MyBase.Init(query)
        MyBase.Fill()
        table = MyBase.DataTable
    End Sub
End Class
