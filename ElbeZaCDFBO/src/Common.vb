' Holds shared display constants and small helpers for the business objects. These are number,
' currency and percent format strings, grid masks, calendar and percentage constants, a
' payor-versus-receiver caption builder, a fixed lookup table of tax filing statuses, and a
' wrapper that reduces a server query result to its first table.
Imports System.Data
Imports System.Data.SqlServerCe
Imports ElbeZa.Data
Imports ElbeZa.CDF.[Enum]

Public Class Common

    Public Const NumberFormat As String = "0"
    ''' <summary>
    ''' Positive values get thousands separators and negatives appear in parentheses without a minus
    ''' sign, so -1234 formats as (1,234) and 1234 as 1,234.
    ''' </summary>
    Public Const FormatedNumberFormat As String = "#,##0;(#,##0)"
    Public Const GridNumberMask As String = "{LOC}-nnnnnnnnnn" ' default
    ''' <summary>
    ''' Differs from the default mask above only by lacking the leading minus.
    ''' </summary>
    Public Const GridPositiveNumberMask As String = "{LOC}nnnnnnnnnn"

    Public Const CurrencyFormat As String = "0.00"
    Public Const PercentFormat As String = "0.0000"
    Public Const FormatedCurrencyFormat As String = "#,##0.00;(#,##0.00)"
    Public Const GridCurrencyMask As String = "{LOC}-nnnnnnnnnn.nn" ' default
    Public Const GridPositiveCurrencyMask As String = "{LOC}nnnnnnnnnn.nn"

    ''' <summary>
    ''' At 4.3 weeks per month, a weekly 100 multiplied out comes to 430 a month, and 12 × 4.3 =
    ''' 51.6 weeks a year, slightly under 52.
    ''' </summary>
    Public Const NumOfWeeksPerMonth As Double = 4.3
    Public Const NumOfMonths As Int32 = 12

    Public Const NumbOfDaysPerYear As Integer = 365

    Public Const MaxPercent As Integer = 100


    ' Used in data View binding to determine the column width of columns [Item Desc, Payor and Receiver]
    Public Const DescriptionWidth As Integer = 300
    Public Const PayorReceiverWidth As Integer = 100

    Public Shared Function GetFormattedPayorReceiverName(ByVal PayorName As String, ByVal ReceiverName As String) As String
        Dim ret As String = ""
        ' The + between two strings concatenates, so "A" and "B" give "A (Payor) vs B (Receiver)",
        ' with the payor always named first.
        ret = PayorName + " (Payor) vs " + ReceiverName + " (Receiver)"
        Return ret
    End Function

    ' Gets the description for the tax filing Status
    Public Shared Function GetTaxFilingStatusList() As DataTable
        ' Returns four rows in a fixed order, with the enum value in TFSID so a bound list can map
        ' a chosen description back to its filing status.
        Dim dtRet As New DataTable
        Dim lRow As DataRow

        With dtRet
            .Columns.Add("TFSID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        lRow = dtRet.NewRow()
        lRow("TFSID") = CDFEnum.TaxFilingStatus.Single
        lRow("Description") = "Single"
        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()
        lRow("TFSID") = CDFEnum.TaxFilingStatus.MarriedJointly
        lRow("Description") = "Married Filing Jointly"
        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()
        lRow("TFSID") = CDFEnum.TaxFilingStatus.MarriedSingle
        lRow("Description") = "Married Filing Seperately"
        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()
        lRow("TFSID") = CDFEnum.TaxFilingStatus.HeadOfHouse
        lRow("Description") = "Head of Household"
        dtRet.Rows.Add(lRow)


        Return dtRet
    End Function

    Public Shared Function ExecuteQuery(ByVal server As IDataServer, ByVal query As String) As DataTable

        Dim dsTemp As DataSet
        dsTemp = server.ExecuteQuery(query)

        ' Only the first table of the result is returned and any further tables are discarded; a
        ' query yielding no tables gives Nothing, which callers must check before use.
        If dsTemp.Tables.Count > 0 Then
            Return dsTemp.Tables(0)
        Else
            Return Nothing
        End If

    End Function

End Class
