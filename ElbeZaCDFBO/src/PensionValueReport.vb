' Flattens the case's pension valuation into a one-row DataTable named PensionValueDetail for
' reporting. InitDetailRetTable sets up the columns, and GetDetailData fills them from the
' CaseManager's PensionValueBO. It copies the pensioner's details, the plan and valuation dates,
' the pension and interest assumptions and the computed values. Gender and life expectancy table
' codes become enum names, and a new table is built on every call.
Imports System.Data
Imports ElbeZa.CDF.[Enum]


Public Class PensionValueReport


#Region "Class Member Declarations"

    Private ParentBO_ As CaseManager

#End Region

#Region "Class Constructors"

    Friend Sub New(ByVal ParentBO As CaseManager)
        Me.ParentBO_ = ParentBO
    End Sub

#End Region


#Region "Retreival"

    Private Function InitDetailRetTable() As DataTable
        Dim dtRet As New DataTable("PensionValueDetail")

        With dtRet
            .Columns.Add("PensionerName", Type.GetType("System.String"))
            .Columns.Add("PensionerGender", Type.GetType("System.String"))
            .Columns.Add("PensionerDOB", Type.GetType("System.DateTime"))
            .Columns.Add("PensionerDOM", Type.GetType("System.DateTime"))
            .Columns.Add("EqtDisCutOffDt", Type.GetType("System.DateTime"))
            .Columns.Add("ValuationDt", Type.GetType("System.DateTime"))
            .Columns.Add("PlanEntryDt", Type.GetType("System.DateTime"))
            .Columns.Add("RetirementAge", Type.GetType("System.Int16"))
            .Columns.Add("MonthlyPensionAmt", Type.GetType("System.Double"))
            .Columns.Add("CostOfLivingAdj", Type.GetType("System.Double"))
            .Columns.Add("PreRetireInterestRateAssumption", Type.GetType("System.Double"))
            .Columns.Add("PostRetireInterestRateAssumption", Type.GetType("System.Double"))
            .Columns.Add("ExpectancyTable", Type.GetType("System.String"))
            .Columns.Add("ConvertureFactor", Type.GetType("System.Double"))
            .Columns.Add("LifeExcpectancyPensionStart", Type.GetType("System.Double"))
            ' The three value columns are Int32, so a fractional source value is rounded on
            ' assignment by Convert's round-half-to-even rule: 1234.5 becomes 1234 and 1235.5
            ' becomes 1236. The report therefore shows whole amounts.
            .Columns.Add("PensionValueAtDtOfRetire", Type.GetType("System.Int32"))
            .Columns.Add("TotalPensionValueAtValDate", Type.GetType("System.Int32"))
            .Columns.Add("MaritalPortion", Type.GetType("System.Int32"))
        End With
        Return dtRet
    End Function

    Public Function GetDetailData() As DataTable
        Dim dtRet As DataTable = InitDetailRetTable()

        Dim lRow As DataRow
        Dim pv As PensionValue = Me.ParentBO_.PensionValueBO
        lRow = dtRet.NewRow()
        lRow("PensionerName") = pv.PensionerName
        ' Casting the stored code to GenderType and calling ToString puts the member name into the
        ' row; a code with no matching member shows as its number.
        lRow("PensionerGender") = CType(pv.PensionerGender, CDFEnum.GenderType).ToString
        ' Dates are assigned as DateTime values directly, so any time of day they carry is kept,
        ' unlike the short-date conversion in DateDurationReport.
        lRow("PensionerDOB") = pv.PensionerDOB
        lRow("PensionerDOM") = pv.PensionerDOM
        lRow("EqtDisCutOffDt") = pv.EqtDisCutOffDt
        lRow("ValuationDt") = pv.ValuationDt
        lRow("PlanEntryDt") = pv.PlanEntryDt
        lRow("RetirementAge") = pv.RetirementAge
        lRow("MonthlyPensionAmt") = pv.MonthlyPensionAmt
        lRow("CostOfLivingAdj") = pv.CostOfLivingAdj
        lRow("PreRetireInterestRateAssumption") = pv.PreRetireInterestRateAssumption
        lRow("PostRetireInterestRateAssumption") = pv.PostRetireInterestRateAssumption
        lRow("ExpectancyTable") = CType(pv.ExpectancyTable, CDFEnum.LifeExpectancyTable).ToString
        lRow("ConvertureFactor") = pv.ConvertureFactor
        lRow("LifeExcpectancyPensionStart") = pv.LifeExcpectancyPensionStart
        lRow("PensionValueAtDtOfRetire") = pv.PensionValueAtDtOfRetire
        lRow("TotalPensionValueAtValDate") = pv.TotalPensionValueAtValDate
        lRow("MaritalPortion") = pv.MaritalPortion

        dtRet.Rows.Add(lRow)

        Return dtRet
    End Function

#End Region



End Class
