' Builds a two-column DataTable of warning and error messages for a child-support worksheet, where
' each row holds a numeric warning type and a text description. The table is created once in the
' constructor. Each read of WarningDT clears it and reruns every check against the worksheet's
' custodial, non-custodial and shared data, appending one row per failed rule through
' AddRowToTable. The table limits quoted in the messages are read from the case manager's data
' provider at load time. Because the same table object is emptied and refilled on every read, a
' caller holding an earlier reference sees its rows replaced.
Imports System

Imports ElbeZa.CIS.Common

Public Class WarningData
#Region "Column Names Constants"
  Public Const colWarningType = "WarningType"
  Public Const colDescription = "Description"
#End Region

#Region "Variables"
  Private Manager_ As CaseManager
  Private WorksheetBO_ As Worksheet
  ''' <summary>
  ''' Built in the constructor and never replaced; LoadData empties and refills this same instance.
  ''' </summary>
  Private WarningDT_ As DataTable = Nothing
#End Region

#Region "Constructor"
  Friend Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet)
    Manager_ = Manager
    WorksheetBO_ = WorksheetBO
    CreateDT()
  End Sub
#End Region

#Region "Properties"
  Public ReadOnly Property WarningDT() As DataTable
    Get
      ' Rebuilding on every read keeps the rows in step with the current worksheet values, but
      ' every check runs again on each access.
      LoadData()
      Return WarningDT_
    End Get
  End Property
#End Region

#Region "Methods"
  '- Create datatable columns
  Private Sub CreateDT()
    WarningDT_ = New DataTable("WarningDT")
    With WarningDT_
      .Columns.Add(colWarningType, Type.GetType("System.Int32"))
      .Columns.Add(colDescription, Type.GetType("System.String"))
    End With
  End Sub

  ''' <summary>
  ''' The call order sets the row order, from withholding warnings first to the PPR household test
  ''' last. The four GrossIncome values are combined with Or before being compared with zero, so
  ''' when all are zero the IX-H and IX-F table checks are skipped.
  ''' </summary>
  Private Sub LoadData()
    '- Clear table rows
    ClearData()
    '- Withholding below tax requirement
    LoadWithholdingWarnings()
    '- Tax method wrong for marital status
    LoadTaxMethodWarnings()
    '- Income LOIxh/LOIxf entered
    If (WorksheetBO_.Custodial.TaxableIncome.GrossIncome _
          Or WorksheetBO_.Custodial.NonTaxableIncome.GrossIncome _
          Or WorksheetBO_.NonCustodial.TaxableIncome.GrossIncome _
          Or WorksheetBO_.NonCustodial.NonTaxableIncome.GrossIncome) <> 0 Then
      '- LOIxh Table
      LoadIXHIncomeWarnings()
      '- LOIxf Table
      LoadSupportWarnings()
    End If
    '- Support age adjustment
    LoadSupportAgeAdjustmentWarning()
    ' Runs regardless of income, unlike the two table checks above.
    LoadNCPOvernightPercentageWarning()
    '- PPR household income test failed
    LoadPPRHouseholdIncomeTestFailedWarning()
  End Sub

#Region "Warning Types Load Sub Routines"
  '- Withholding below tax requirement
  Private Sub LoadWithholdingWarnings()
    With WorksheetBO_
      If .Custodial.IsWitholdingNumberLower Then
        AddRowToTable(ElbeZa.CIS.Common.WarningType.Error, "CP/PPR withholdings are lower than allowed. You will need to justify.")
      End If

      If .NonCustodial.IsWitholdingNumberLower Then
        AddRowToTable(ElbeZa.CIS.Common.WarningType.Error, "NCP/PAR withholdings are lower than allowed. You will need to justify.")
      End If
    End With
  End Sub
  '- Tax method wrong for marital status
  Private Sub LoadTaxMethodWarnings()
    With WorksheetBO_
      With .Custodial
        ' Each parent is tested separately, so both rows can appear. IX-H combined with Married
        ' status is reported as an Error.
        If .TaxMethod = Common.TaxMethodType.IXH And .MaritalFilingStatus = Common.MaritalFilingType.Married Then
          AddRowToTable(ElbeZa.CIS.Common.WarningType.Error, "CP (PPR) Wrong tax method used. IX-H should not be used as CP (PPR) filing status is Married. Instead use Cir-E.")
        End If
      End With

      With .NonCustodial
        If .TaxMethod = Common.TaxMethodType.IXH And .MaritalFilingStatus = Common.MaritalFilingType.Married Then
          AddRowToTable(ElbeZa.CIS.Common.WarningType.Error, "NCP (PAR) Wrong tax method used. IX-H should not be used as NCP (PAR) filing status is Married. Instead use Cir-E.")
        End If
      End With
    End With
  End Sub
  '- LOIxh Table
  Private Sub LoadIXHIncomeWarnings()
    With WorksheetBO_
      ' Income below a table's range is only a Warning, while income above it is an Error. Both
      ' messages embed the bound that the data provider returns when the checks run.
      If .Custodial.IsIXH_IncomeBelowTaxTable Then
        AddRowToTable(ElbeZa.CIS.Common.WarningType.Warning, "CP/PPR income is below the combined tax table range (min $" _
                      & Manager_.DataProvider.IXHTableStartFrom _
                      & "/wk). Tax (L 2a) not calculated.")
      End If
      If .NonCustodial.IsIXH_IncomeBelowTaxTable Then
        AddRowToTable(ElbeZa.CIS.Common.WarningType.Warning, "NCP/PAR income is below the combined tax table range (min $" _
                      & Manager_.DataProvider.IXHTableStartFrom _
                      & "/wk). Tax (L 2a) not calculated.")
      End If
      If .Custodial.IsIXH_IncomeAboveTaxTable Then
        AddRowToTable(ElbeZa.CIS.Common.WarningType.Error, "CP/PPR income is above the combined tax table range (max $" _
                      & Manager_.DataProvider.IXHTableEndAt _
                      & "/wk). Tax (L 2a) not calculated. You may use Circular-E method.")
      End If
      If .NonCustodial.IsIXH_IncomeAboveTaxTable Then
        AddRowToTable(ElbeZa.CIS.Common.WarningType.Error, "NCP/PAR income is above the combined tax table range (max $" _
                      & Manager_.DataProvider.IXHTableEndAt _
                      & "/wk). Tax (L 2a) not calculated. You may use Circular-E method.")
      End If
    End With
  End Sub
  '- LOIxf Table
  Private Sub LoadSupportWarnings()
    With WorksheetBO_
      ' Both bounds are tested against the non-custodial side's NetCombinedIncome with strict
      ' comparisons, so a value exactly equal to the start or end income adds no row.
      If .NonCustodial.NetCombinedIncome < Manager_.DataProvider.IXFTableStartIncome Then
        AddRowToTable(ElbeZa.CIS.Common.WarningType.Error,
                                        "Combined income is below support table range ($" _
                                        & Manager_.DataProvider.IXFTableStartIncome _
                                        & "/wk). Court shall establish award.")
      End If
      If .NonCustodial.NetCombinedIncome > Manager_.DataProvider.IXFTableEndIncome Then
        AddRowToTable(ElbeZa.CIS.Common.WarningType.Error,
                                        "Combined income exceeds support table range ($" _
                                        & Manager_.DataProvider.IXFTableEndIncome _
                                        & "/wk). Court must add discretionary amt to min basic award shown.")
      End If
    End With
  End Sub
  '- Support age adjustment
  Private Sub LoadSupportAgeAdjustmentWarning()
    Dim SupportAmount As Integer = WorksheetBO_.NonCustodial.AgeAdjustmentSupportAmount
    ' A zero amount means no age adjustment was applied, and no row is added.
    If SupportAmount <> 0 Then
      AddRowToTable(ElbeZa.CIS.Common.WarningType.Warning, _
                     "Support amount was adjusted higher by $" _
                     & SupportAmount _
                     & " as one or more children is over the age 12.")
    End If
  End Sub
  '- NCP overnight percentage
  Private Sub LoadNCPOvernightPercentageWarning()
    ' Two nights out of seven is about 28.6%, so 28 is the cut-off the message refers to. For
    ' example, 27 adds this row and 30 does not. A value of exactly 50 passes both checks, since
    ' each comparison is strict.
    If WorksheetBO_.NonCustodial.OverNightsPercentage < 28 Then
      AddRowToTable(ElbeZa.CIS.Common.WarningType.Error, _
                    "Shared worksheet can not be used. % of overnights with NCP/PAR is less than equivalent of 2 overnights/week.")
    End If
    If WorksheetBO_.NonCustodial.OverNightsPercentage > 50 Then
      AddRowToTable(ElbeZa.CIS.Common.WarningType.Error, _
                    "CP (PPR) does not qualify to be CP (PPR) as % of overnights with CP (PPR) is below " & 50 & "%.")
    End If
  End Sub
  '- PPR household income test
  Private Sub LoadPPRHouseholdIncomeTestFailedWarning()
    With WorksheetBO_.Share
      ' The comparison runs only when both values are present; if either is DBNull, no row is
      ' added.
      If (.PPRHouseHoldIncomeTest IsNot DBNull.Value) And (.PPRHouseHoldIncomeThreshold IsNot DBNull.Value) Then
        If .PPRHouseHoldIncomeTest < .PPRHouseHoldIncomeThreshold Then
          AddRowToTable(ElbeZa.CIS.Common.WarningType.Error,
                                          "Shared worksheet can not be used. PPR household income test failed.")
        End If
      End If
    End With
  End Sub
#End Region

  ''' <summary>
  ''' Appends the row immediately, so rows appear in call order. The returned row is not used by any
  ''' caller in this class.
  ''' </summary>
  Private Function AddRowToTable(ByVal WarnType As Common.WarningType, _
                                 ByVal WarnErrorText As String) As DataRow
    Dim Row As DataRow = Nothing

    ' The WarningType column is Int32, so the enum is stored as its numeric value.
    Dim WarnTypeInt As Integer = WarnType
    Row = WarningDT_.NewRow
    Row(colWarningType) = WarnTypeInt
    Row(colDescription) = WarnErrorText
    WarningDT_.Rows.Add(Row)
    AddRowToTable = Row
  End Function

  Private Sub ClearData()
    Dim idx As Integer
    '- Clear table rows
    For idx = 0 To WarningDT_.Rows.Count - 1
      WarningDT_.Rows.RemoveAt(0)
    Next
  End Sub
#End Region

End Class
