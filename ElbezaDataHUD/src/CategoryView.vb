''' <summary>
''' Loads Category rows into a DataView dataset, either all of them ordered by Description or only
''' the one matching a CategoryID string, with single quotes doubled before the value enters the
''' SQL. GetCategoryDescription searches the loaded table the same way and returns Description only
''' when exactly one row matches; otherwise it returns an empty string.
''' </summary>
Public Class CategoryView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim sql As String = "Select * from Category ORDER BY Description"


        Init(sql)
        table = Me.DataTable
        Fill()
    End Sub

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer _
                   , ByVal CategoryID As String _
                   , ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim sql As String = "Select * from Category WHERE CategoryID ='" & Replace(CategoryID, "'", "''") & "'"

        Init(sql)
        table = Me.DataTable
        Fill()
    End Sub
    Public Function GetCategoryDescription(ByVal CategoryID As String) As String
        Dim result As String = ""
        If Not DataTable Is Nothing Then
            Dim drs() As DataRow = DataTable.Select("CategoryID='" & Replace(CategoryID, "'", "''") & "'")
            If drs.Length = 1 Then
                result = drs(0).Item("Description")
            End If
        End If
        Return result
    End Function

End Class
