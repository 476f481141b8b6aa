''' <summary>
''' Builds a two-column DataTable of warnings, a type code and a description, about the spousal
''' worksheet. The table is created once in the constructor and refilled on every read of WarningDT.
''' A refill clears the rows, then adds a row for a payor net income above 500000 and a row when the
''' worksheet has no temporary maintenance payor. Nothing is added when there is no payor.
''' </summary>
Public Class SpousalWarningData

    Public Const colWarningType As String = "WarningType"
    Public Const colDescription As String = "Description"

    Private Manager_ As CaseManager
    Private WorksheetBO_ As SpousalWS

    Private WarningDT_ As DataTable = Nothing

    Friend Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As SpousalWS)
        Manager_ = Manager
        WorksheetBO_ = WorksheetBO
        CreateDT()
    End Sub


    Public ReadOnly Property WarningDT() As DataTable
        Get
            ' Each read rebuilds the rows, so the returned table always reflects the current
            ' worksheet state and is the same object every time.
            LoadData()
            Return WarningDT_
        End Get
    End Property

    Private Sub CreateDT()

        WarningDT_ = New DataTable("WarningDT")
        With WarningDT_
            .Columns.Add(colWarningType, Type.GetType("System.Int16"))
            .Columns.Add(colDescription, Type.GetType("System.String"))
        End With

    End Sub

    Friend Sub LoadData()

        ClearData()
        Dim WarnErrorText_ As String = ""

        Dim Payor_ As Party = WorksheetBO_.Payor

        If Not Payor_ Is Nothing Then

            If Payor_.NetIncome > 500000 Then
                WarnErrorText_ = "Payor's income in excess of " & Format(500000, "$#,##0;($#,##0)") & ", the court shall determine any additional Guideline amount of temporary maintenance considering factors set forth in DRL §236 Part B(5-A)(C)(2)(A)."
                ' The check uses the raw net income, while SpousalSupport clamps it to 500000 for
                ' the calculation.
                AddRowToTable(Common.WarningType.Warning, WarnErrorText_)
            End If

            If WorksheetBO_.TempMaintenancePayorType = Common.TempMaintenancePayorType.None Then
                WarnErrorText_ = "Temporary maintenance support not applicable as both plaintiff and defendant have same net income."
                AddRowToTable(Common.WarningType.Warning, WarnErrorText_)
            End If

        End If

    End Sub

    Private Function AddRowToTable(ByVal WarnType As Common.WarningType, ByVal WarnErrorText As String) As DataRow

        Dim RetVal As DataRow = Nothing
        ' The enum is stored as an Int32 and then converted to the Int16 type of the column on
        ' assignment.
        Dim WarnType_ As Int32 = WarnType
        RetVal = WarningDT_.NewRow()
        RetVal.Item(colWarningType) = WarnType_
        RetVal.Item(colDescription) = WarnErrorText
        WarningDT_.Rows.Add(RetVal)

        Return RetVal

    End Function

    Private Sub ClearData()

        Dim Ctr_ As Int32
        ' Removing row 0 once for each original row empties the table; the count is read once when
        ' the loop starts.
        For Ctr_ = 0 To WarningDT_.Rows.Count - 1
            WarningDT_.Rows.RemoveAt(0)
        Next

    End Sub

End Class
