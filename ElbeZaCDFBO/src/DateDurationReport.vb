' Turns the case's date-duration calculation into a one-row DataTable for reporting. GetDetailData
' creates the schema with InitDetailRetTable, copies the start and end dates, the include-end-date
' flag and the duration breakdown from the CaseManager's DateDurationBO, and returns a new table
' on every call.
Imports System.Data

Public Class DateDurationReport


#Region "Class Member Declarations"

    Private ParentBO_ As CaseManager

#End Region

#Region "Constructors"

    Friend Sub New(ByVal ParentBO As CaseManager)
        Me.ParentBO_ = ParentBO
    End Sub

#End Region

#Region "Retreival"

    Private Function InitDetailRetTable() As DataTable

        Dim dtRet As New DataTable("DateDurationDetail")
        With dtRet
            .Columns.Add("StartDt", Type.GetType("System.DateTime"))
            .Columns.Add("EndDt", Type.GetType("System.DateTime"))
            .Columns.Add("IncludeEndDate", Type.GetType("System.Boolean"))
            ' The four duration columns are Int16, so any value outside -32768 to 32767 makes the
            ' assignment in GetDetailData throw.
            .Columns.Add("Duration", Type.GetType("System.Int16"))
            .Columns.Add("DurationYears", Type.GetType("System.Int16"))
            .Columns.Add("DurationMonths", Type.GetType("System.Int16"))
            .Columns.Add("DurationDays", Type.GetType("System.Int16"))

        End With
        Return dtRet

    End Function

    Public Function GetDetailData() As DataTable

        Dim dtRetData As DataTable = InitDetailRetTable()

        Dim lRowRetData As DataRow

        lRowRetData = dtRetData.NewRow()

        With Me.ParentBO_.DateDurationBO
            ' The date becomes a short date string and the DateTime column converts it back, so
            ' the stored value keeps only the date, with the time at midnight.
            lRowRetData("StartDt") = .StartDt.ToShortDateString()
            lRowRetData("EndDt") = .EndDt.ToShortDateString()
            lRowRetData("IncludeEndDate") = .IncludeEndDate
            lRowRetData("Duration") = .Duration
            lRowRetData("DurationYears") = .DurationYears
            lRowRetData("DurationMonths") = .DurationMonths
            lRowRetData("DurationDays") = .DurationDays
        End With
        dtRetData.Rows.Add(lRowRetData)

        Return dtRetData

    End Function

#End Region


End Class
