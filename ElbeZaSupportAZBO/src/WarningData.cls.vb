' Builds the table of informational warnings for one worksheet by testing the worksheet's incomes,
' its child count and its exceptional-case answer. The constructor creates the table once, and
' LoadData refills it in place. LoadData runs on every read of WarningDT, and Worksheet also calls
' it whenever one of its parts raises RefereshWorksheetWarning.
Imports System.Data
Imports Microsoft.VisualBasic

Imports ElbeZa
Imports ElbeZa.Data
Imports ElbeZa.SupportAZ.Common
Public Class WarningData
    Public Const colWarningType As String = "WarningType"
    Public Const colDescription As String = "Description"

    Dim Manager_ As CaseManager
    Dim WorksheetBO_ As Worksheet
    ''' <summary>
    ''' Created in the constructor and never replaced; ClearData empties it in place, so a DataTable
    ''' reference taken from WarningDT stays the live table after later reloads.
    ''' </summary>
    Dim WarningDT_ As DataTable = Nothing

    Friend Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet)
        Manager_ = Manager
        WorksheetBO_ = WorksheetBO
        CreateDT()
    End Sub

    ''' <summary>
    ''' Each read clears and rebuilds the rows from the worksheet's current values, so the result
    ''' reflects the latest data.
    ''' </summary>
    Public ReadOnly Property WarningDT() As DataTable
        Get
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

    ''' <summary>
    ''' The order of the checks sets the row order: income, then children, then exceptional case.
    ''' </summary>
    Friend Sub LoadData()
        ClearData()

        LoadAdjGrossIncWarnings()
        LoadChildrenWarnings()
        LoadExceptionalCaseTestWarnings()
        LoadSelfSupportReserveWarnings()

    End Sub

    Private Sub LoadAdjGrossIncWarnings()
        With WorksheetBO_
            ' The test is strictly greater than: a combined 20000 exactly adds nothing, while
            ' 20001 adds the row.
            If .Husband.AdjustedGrossIncome + .Wife.AdjustedGrossIncome > 20000 Then
                AddRowToTable(WarningType.InformativeWaring, _
                "Combined adjusted monthly gross income exceeds $20,000. The support table limit is $20,000. Higher amount may be sought if proved it is in the best interest of the children.")
            End If
        End With
    End Sub

    Private Sub LoadChildrenWarnings()
        With WorksheetBO_
            ' Seven or more children add the row, with the count at the front of the message, for
            ' example "7 Children are covered...".
            If .BasicInfo.ChildThisGuidelines.GetAmount > 6 Then
                AddRowToTable(WarningType.InformativeWaring, _
                .BasicInfo.ChildThisGuidelines.GetAmount.ToString + " Children are covered in this guideline. The support table limit is six children. Higher amount may be sought if proved that needs of children require a greater sum.")
            End If
        End With
    End Sub
    Private Sub LoadExceptionalCaseTestWarnings()
        With WorksheetBO_
            If .WSCommon.ExceptionalCaseTest = YesNoType.Yes Then
                AddRowToTable(WarningType.InformativeWaring, _
                "Exceptional case criteria met. Court may reduce guideline computed support amount.")
            End If
        End With
    End Sub
    Private Sub LoadSelfSupportReserveWarnings()

    End Sub

    Private Function AddRowToTable(ByVal WarnType As Common.WarningType, _
                               ByVal WarnErrorText As String) As DataRow
        Dim DR As DataRow = Nothing
        ' The enum's numeric value is what gets stored in the WarningType column.
        Dim iWarnType As Integer = CInt(WarnType)
        DR = WarningDT_.NewRow
        DR(colWarningType) = iWarnType
        DR(colDescription) = WarnErrorText

        WarningDT_.Rows.Add(DR)
        Return DR
    End Function

    Private Sub ClearData()
        ' The upper bound is fixed when the loop starts, so removing the first row Count times
        ' empties the table and keeps its columns; on an empty table the body never runs.
        For i As Integer = 0 To WarningDT_.Rows.Count - 1
            WarningDT_.Rows.RemoveAt(0)
        Next
    End Sub
End Class
