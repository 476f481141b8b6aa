' Loads one case year's tax bracket rows into memory and serves filtered DataViews of them.
' LoadTaxBracketData must run before either getter, because both build views over TBDataTable,
' which is Nothing until it has been loaded. Only states flagged HiddenFlag = 1, plus the payor's
' and receiver's states, are kept.
Imports ElbeZa.CIS.Common
Imports ElbeZa.Data
Imports ElbeZa.CDF.[Enum]

<Serializable()> _
Public Class YearTaxBracket
    Friend Const colBeginVal As String = "BeginVal"
    Friend Const colEndVal As String = "EndVal"
    Friend Const colEffectiveVal As String = "EffectiveVal"

    Private iData_ As IDataServer
    Private TBDataTable As DataTable = Nothing

    Friend Sub New(ByVal server As IDataServer)
        iData_ = server
    End Sub

    Friend Sub LoadTaxBracketData(ByVal CaseYear As String, ByVal PayorStateID As String, ByVal ReceiverStateID As String)
        Dim sQuery As String = ""

        ' Single quotes in each value are doubled before the value is embedded in the SQL text.
        ' DISTINCT collapses duplicate rows from the joins, and rows are ordered by state and then
        ' by BeginVal.
        sQuery = "Select DISTINCT " & _
                 "ytb.YearTaxBracketID, " & _
                 "ytb.TaxYearID, " & _
                 "ytb.StateID, " & _
                 "ytb.FillingStatusID, " & _
                 "ytb.BeginVal, " & _
                 "ytb.EndVal, " & _
                 "ytb.EffectiveVal " & _
                 "From TaxYear ty JOIN " & _
                  "YearTaxBracket ytb on ty.TaxYearID = ytb.TaxYearID " & _
                  "JOIN State s on ytb.StateID = s.StateID " & _
                 "Where ty.YearYear = '" & Replace(CaseYear, "'", "''") & "'" & _
                 " AND (s.HiddenFlag  = 1 OR s.StateID in ('" & Replace(PayorStateID, "'", "''") & "','" & Replace(ReceiverStateID, "'", "''") & "')) " & _
                 "Order by ytb.StateID, ytb.BeginVal "

        TBDataTable = ExecuteQuery(iData_, sQuery)
    End Sub

    ''' <summary>
    ''' No sort is set, so the rows keep the load order, which is by BeginVal within state '02'.
    ''' </summary>
    Friend Function GetAMTExemption(ByVal PartyTaxFillingStatus As CDFEnum.TaxFilingStatus) As DataView
        Dim sFilter As String = ""
        Dim dtView As New DataView(TBDataTable)

        sFilter = "StateID = '02'"
        sFilter += " AND FillingStatusID = " & CStr(PartyTaxFillingStatus)

        dtView.RowFilter = sFilter

        Return dtView
    End Function

    Friend Function GetYearTaxData(ByVal StateID As String, ByVal PartyTaxFillingStatus As CDFEnum.TaxFilingStatus) As DataView
        Dim sFilter As String = ""
        Dim dtView As New DataView(TBDataTable)
        Dim SortOrder As String = ""

        sFilter = "StateID = '" & StateID & "'"
        sFilter += " AND FillingStatusID = " & CStr(PartyTaxFillingStatus)
        SortOrder = colBeginVal

        dtView.RowFilter = sFilter
        ' Sorting on BeginVal returns the brackets in ascending order for the given state and
        ' filing status.
        dtView.Sort = SortOrder

        Return dtView
    End Function
End Class
