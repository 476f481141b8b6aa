''' <summary>
''' Loads CaseType rows into a DataView dataset, either all of them or only the row whose CaseTypeID
''' equals the integer value of a CaseLog.CaseType (All 0, HUD 1, REF 2). GetCaseTypeDescription
''' filters the loaded table by ID and returns Description only when exactly one row matches;
''' otherwise it returns an empty string.
''' </summary>
Public Class CaseTypeView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim sql As String = "Select * from CaseType"


        Init(sql)
        table = Me.DataTable
        Fill()
    End Sub

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer _
                   , ByVal CaseTypeID As CaseLog.CaseType _
                   , ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim sql As String = "Select * from CaseType WHERE CaseTypeID =" & CInt(CaseTypeID)

        Init(sql)
        table = Me.DataTable
        Fill()
    End Sub
    Public Function GetCaseTypeDescription(ByVal CaseTypeID As Integer) As String
        Dim result As String = ""
        If Not DataTable Is Nothing Then
            Dim drs() As DataRow = DataTable.Select("CaseTypeID=" & CaseTypeID)
            If drs.Length = 1 Then
                result = drs(0).Item("Description")
            End If
        End If
        Return result
    End Function

End Class
