' Builds views of non-hidden State rows, ordered by ShortDescription, by passing a SQL select to
' Init and keeping the base DataTable. One constructor lists all such states, and the other lists
' and fills only states not yet linked to a year data item.
Imports ElbeZa.Data

Public Class StateView
    Inherits BODataView

    Private table As DataTable

    Public Sub New(ByVal server As IDataServer, ByVal ViewName As String)

        MyBase.New(server, ViewName)

        Init("Select * from State Where HiddenFlag = 0 Order by ShortDescription")
        table = MyBase.DataTable
    End Sub

    Public Sub New(ByVal server As IDataServer, ByVal YearDataItemID As Guid)

        MyBase.New(server, "StateView")

        Dim strSelect As String = "Select s.StateID, s.Description, s.ShortDescription " & _
                                  "From State s " & _
                                  " LEFT JOIN YearStateDataItem YSDI on s.StateID = YSDI.StateID AND YSDI.YearDataItemID = '" & YearDataItemID.ToString & "' " & _
                                  "Where YSDI.YearStateDataItemID is null AND s.HiddenFlag = 0 Order by ShortDescription "

        Init(strSelect)
        table = MyBase.DataTable
        Fill()
    End Sub

End Class
