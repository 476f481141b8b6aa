' Loads the income-reduction rows for one case year and answers lookups by state and reduction
' type. The load keeps only states flagged hidden plus the payor's and receiver's states, so later
' lookups for any other state find nothing. One overload returns every value column of the first
' matching row, and the other returns the single value for a filing status.
' LoadIncomeReductionData must run before either lookup.
Imports ElbeZa.Data
Imports ElbeZa.CDF.Enum.CDFEnum
Imports ElbeZa.CIS.Common
''' <summary>
''' This class provides access to data in table YearIncomeReduction.
''' </summary>
<Serializable()> _
Public Class YearIncomeReduction

    Private iData_ As IDataServer
    Private YIRDataTable As DataTable = Nothing

    Structure IncomeReductionData
        Friend SingleVal As Double
        Friend JointVal As Double
        Friend SeparateVal As Double
        Friend HouseHoldVal As Double
        Friend AgeVal As Double
        Friend BlindVal As Double
        Friend DisableVal As Double
        Friend EduVal As Double
        Friend DependantVal As Double
        Friend OtherVal As Double
    End Structure

    Friend Sub New(ByVal server As IDataServer)
        iData_ = server
    End Sub

    Friend Sub LoadIncomeReductionData(ByVal CaseYear As String, ByVal PayorStateID As String, ByVal ReceiverStateID As String)
        Dim sql As String = ""

        sql = "Select yir.StateID,yir.ReductionTypeID,yir.SingleVal,yir.JointVal,yir.SeparateVal,yir.HouseHoldVal," _
                & " yir.AgeVal,yir.BlindVal,yir.DisableVal,yir.EduVal,yir.DependantVal,yir.OtherVal" _
                & " From TaxYear ty JOIN YearIncomeReduction yir on ty.TaxYearID = yir.TaxYearID JOIN State s on yir.StateID = s.StateID" _
                & " Where ty.YearYear = '" _
                & Replace(CaseYear, "'", "''") _
                & "' AND (s.HiddenFlag  = 1 OR s.StateID in ('" & Replace(PayorStateID, "'", "''") & "','" & Replace(ReceiverStateID, "'", "''") & "')) "

        YIRDataTable = ExecuteQuery(iData_, sql)
    End Sub

    Friend Function GetIncomeReductionData(ByVal StateID As String, ByVal ReductType As ReductionType) As IncomeReductionData
        Dim RecordDV As DataView = Nothing
        Dim Filter As String = ""
        Dim ReductData As New IncomeReductionData
        Dim YIRData As DataView = New DataView(YIRDataTable)

        Filter = "StateID = '" & StateID & "'"
        ' The enum is appended as its numeric value to match the numeric ReductionTypeID column.
        Filter &= " AND ReductionTypeID = " & ReductType

        RecordDV = YIRData
        RecordDV.RowFilter = Filter

        ' With no matching row, every field of the returned structure stays 0. With several
        ' matches, only the first is used.
        If RecordDV.Count > 0 Then
            ReductData.SingleVal = RecordDV(0)("SingleVal")
            ReductData.JointVal = RecordDV(0)("JointVal")
            ReductData.SeparateVal = RecordDV(0)("SeparateVal")
            ReductData.HouseHoldVal = RecordDV(0)("HouseHoldVal")
            ReductData.AgeVal = RecordDV(0)("AgeVal")
            ReductData.BlindVal = RecordDV(0)("BlindVal")
            ReductData.DisableVal = RecordDV(0)("DisableVal")
            ReductData.EduVal = RecordDV(0)("EduVal")
            ReductData.DependantVal = RecordDV(0)("DependantVal")
            ReductData.OtherVal = RecordDV(0)("OtherVal")
        End If

        Return ReductData

    End Function


    Friend Function GetIncomeReductionData(ByVal StateID As String, ByVal ReductType As ReductionType, ByVal FillingStatus As TaxFilingStatus) As Double
        Dim RecordDV As DataView = Nothing
        Dim Filter As String = ""
        Dim ReductVal As Double = 0
        Dim YIRData As DataView = New DataView(YIRDataTable)

        Filter = "StateID = '" & StateID & "'"
        Filter &= " AND ReductionTypeID = " & ReductType

        RecordDV = YIRData
        RecordDV.RowFilter = Filter

        If RecordDV.Count > 0 Then
            ' Only the four filing statuses map to columns, so any other status, or no matching
            ' row, returns 0.
            Select Case FillingStatus
                Case TaxFilingStatus.Single
                    ReductVal = RecordDV(0)("SingleVal")
                Case TaxFilingStatus.Joint
                    ReductVal = RecordDV(0)("JointVal")
                Case TaxFilingStatus.Seperate
                    ReductVal = RecordDV(0)("SeparateVal")
                Case TaxFilingStatus.Household
                    ReductVal = RecordDV(0)("HouseHoldVal")
            End Select
        End If
        Return ReductVal
    End Function

End Class
