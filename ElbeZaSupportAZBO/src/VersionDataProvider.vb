' Loads three lookup tables through an IDataServer, caches them, and answers support, child care
' credit and parenting time lookups from the cached tables in memory. LoadData must run before any
' lookup, because every lookup reads the cached tables and the income bounds that LoadData
' records. The lookups filter the cached rows with DataView row filters built by concatenating
' their numeric arguments. Two shared helpers pass queries straight to the server.
Imports System.Data
Imports System.Data.SqlClient
Imports ElbeZa.Data

Public Class VersionDataProvider

    Dim iDataServer_ As IDataServer
    Dim DataVersion_ As Integer

    Friend Sub New(ByVal iDataServer As IDataServer, ByVal DataVersion As Integer)
        iDataServer_ = iDataServer
        DataVersion_ = DataVersion
    End Sub

    ''' <summary>
    ''' Child counts above this value are clamped to it, so the support lookup reads only columns
    ''' Child1 through Child6.
    ''' </summary>
    Friend Const CS_MAX_CHILDREN As Integer = 6

    ''' <summary>
    ''' The four income bounds are set only by SetOtherProperties and stay 0 when their table has no
    ''' rows.
    ''' </summary>
    Private BCSTableStartIncome_ As Integer = 0
    Friend Property BCSTableStartIncome() As Integer
        Get
            Return BCSTableStartIncome_
        End Get
        Private Set(ByVal value As Integer)
            BCSTableStartIncome_ = value
        End Set
    End Property

    Private BCSTableEndIncome_ As Integer = 0
    Friend Property BCSTableEndIncome() As Integer
        Get
            Return BCSTableEndIncome_
        End Get
        Private Set(ByVal value As Integer)
            BCSTableEndIncome_ = value
        End Set
    End Property

    Private CCCTableStartIncome_ As Integer = 0
    Friend Property CCCTableStartIncome() As Integer
        Get
            Return CCCTableStartIncome_
        End Get
        Private Set(ByVal value As Integer)
            CCCTableStartIncome_ = value
        End Set
    End Property

    Private CCCTableEndIncome_ As Integer = 0
    Friend Property CCCTableEndIncome() As Integer
        Get
            Return CCCTableEndIncome_
        End Get
        Private Set(ByVal value As Integer)
            CCCTableEndIncome_ = value
        End Set
    End Property

    Private BCS_DT_ As DataTable
    Dim ExcepCaseTest_DT As DataTable = Nothing
    Private CCC_DT_ As DataTable = Nothing
    Private ParentintTime_DT_ As DataTable = Nothing

    ''' <summary>
    ''' The queries must come before SetOtherProperties, which reads the first and last rows of
    ''' BCS_DT_ and CCC_DT_.
    ''' </summary>
    Friend Sub LoadData()
        Dim SQL As String = ""

        SQL = "SELECT BCS.* FROM BasicSupport BCS Order By BCS.CombinedNetIncome"
        BCS_DT_ = ExecuteQuery(iDataServer_, SQL)

        SQL = "SELECT BCS.* FROM CCTaxCredit BCS Order By BCS.PartyAGI"
        CCC_DT_ = ExecuteQuery(iDataServer_, SQL)

        SQL = "SELECT BCS.* FROM ParentingTT BCS Order By BCS.ParentingTTTypeID"
        ParentintTime_DT_ = ExecuteQuery(iDataServer_, SQL)

        SetOtherProperties()
    End Sub

    Private Sub SetOtherProperties()
        Dim RowCounts As Integer = 0

        ' The queries sort by income ascending, so the first row holds the lowest income and the
        ' last row holds the highest.
        RowCounts = BCS_DT_.Rows.Count
        If RowCounts > 0 Then
            BCSTableStartIncome = BCS_DT_.Rows(0)("CombinedNetIncome")
            BCSTableEndIncome = BCS_DT_.Rows(RowCounts - 1)("CombinedNetIncome")
        End If

        RowCounts = CCC_DT_.Rows.Count
        If RowCounts > 0 Then
            CCCTableStartIncome = CCC_DT_.Rows(0)("PartyAGI")
            CCCTableEndIncome = CCC_DT_.Rows(RowCounts - 1)("PartyAGI")
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when the table is empty or fewer than one child is given, and also for incomes
    ''' below the table's range. Incomes above the range take the last row's amount. Incomes inside
    ''' the range need an exact row match, and 0 comes back when there is none.
    ''' </summary>
    Friend Function GetBasicAndOtherChildSupportAmount(ByVal Income As Integer, _
                                        ByVal TotalNumOfChildren As Integer) As Integer

        Dim intRet As Integer = 0
        Dim Filter As String = ""
        Dim dv As DataView = Nothing
        Dim RowCounts As Integer = BCS_DT_.Rows.Count
        If RowCounts > 0 Then
            If TotalNumOfChildren < 1 Then
                'Invalid input argument.
                Return intRet
            End If

            Dim ColumnName As String = "Child"
            If TotalNumOfChildren > CS_MAX_CHILDREN Then
                TotalNumOfChildren = CS_MAX_CHILDREN
            End If
            ColumnName &= TotalNumOfChildren.ToString

            If Income < BCSTableStartIncome Then
                intRet = 0
            ElseIf Income > BCSTableEndIncome Then
                Dim idx As Integer = 0
                idx = RowCounts - 1
                intRet = BCS_DT_.Rows(idx)(ColumnName)
            Else
                ' Rounds to the nearest multiple of 50. For example, 1234 / 50 = 24.68, which
                ' formats as "25", and 25 * 50 = 1250, giving the filter "CombinedNetIncome =
                ' 1250".
                Dim RndIncome As Integer = CDbl(Format(Income / 50, "0")) * 50
                dv = New DataView(BCS_DT_)
                Filter = "CombinedNetIncome = " & RndIncome
                dv.RowFilter = Filter
                If dv.Count > 0 Then
                    intRet = dv(0).Item(ColumnName)
                End If
            End If
        End If

        Return intRet

    End Function

    ''' <summary>
    ''' For eligible parties the credit is 25% of the monthly cost. It is capped at 50 for one child
    ''' and at 100 for more children. A child count below 1 matches no branch and yields 0.
    ''' </summary>
    Friend Function GetCCTaxCredit(ByVal PartyAGI As Integer _
                                    , ByVal NumOfChildren As Integer _
                                    , ByVal MonthlyCCCost As Integer) As Integer
        Dim dblRet As Double = 0

        If IsCCTaxCredit(PartyAGI, NumOfChildren) Then

            If NumOfChildren = 1 And MonthlyCCCost > 200 Then
                dblRet = 50
            End If

            If NumOfChildren = 1 And MonthlyCCCost <= 200 Then
                dblRet = 0.25 * MonthlyCCCost
            End If

            If NumOfChildren > 1 And MonthlyCCCost > 400 Then
                dblRet = 100
            End If

            If NumOfChildren > 1 And MonthlyCCCost <= 400 Then
                dblRet = 0.25 * MonthlyCCCost
            End If

        End If

        ' Format yields a string, which is converted to the Integer return type. For example, one
        ' child and a cost of 150 gives 37.5, which becomes "38" and then 38.
        Return Format(dblRet, "0")

    End Function

    ''' <summary>
    ''' True when any row has a Child value of at least the given count and a PartyAGI no greater
    ''' than the given AGI. For example, 2 children and an AGI of 30000 build the filter "[Child]
    ''' &gt;= 2 and 30000 &gt;= PartyAGI". An empty table gives False.
    ''' </summary>
    Private Function IsCCTaxCredit(ByVal PartyAGI As Integer _
                                    , ByVal NumOfChildren As Integer) As Boolean

        Dim bolRet As Boolean = False
        Dim Filter As String = ""
        Dim dv As DataView = Nothing
        Dim RowCounts As Integer = CCC_DT_.Rows.Count
        If RowCounts > 0 Then
            dv = New DataView(CCC_DT_)
            Filter = "[Child] >= " & NumOfChildren & " and " & PartyAGI & " >= PartyAGI"
            dv.RowFilter = Filter
            If dv.Count > 0 Then
                bolRet = True
            End If
        End If

        Return bolRet

    End Function

    ''' <summary>
    ''' Matches the row whose inclusive FromDays to ToDays range contains the given days and whose
    ''' type equals TableID. It returns that row's Adjustment, or 0 when no row matches.
    ''' </summary>
    Friend Function GetParentingTimeAdjPect(ByVal ParentingDays As Integer _
                                                , ByVal TableID As Common.ParentingTimeTable) As Double
        Dim dblRet As Double = 0
        Dim Filter As String = ""
        Dim dv As DataView = Nothing
        dv = New DataView(ParentintTime_DT_)
        Filter = ParentingDays & ">= FromDays AND " & ParentingDays & "<= ToDays" & " AND ParentingTTTypeID" & " = " & TableID
        dv.RowFilter = Filter
        If dv.Count > 0 Then
            dblRet = dv(0).Item("Adjustment")
        End If

        Return dblRet
    End Function

    ''' <summary>
    ''' Returns the first table of the server's result, or Nothing when the result holds no tables.
    ''' </summary>
    Public Shared Function ExecuteQuery(ByVal server As IDataServer, ByVal query As String) As DataTable
        Dim result As System.Data.DataSet
        result = server.ExecuteQuery(query)
        If result.Tables.Count > 0 Then
            Return result.Tables(0)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Passes the server's integer result back unchanged.
    ''' </summary>
    Friend Shared Function ExecuteDMLQuery(ByVal server As IDataServer, ByVal query As String) As Integer
        Dim result As Integer
        result = server.ExecuteDMLQuery(query)
        Return result
    End Function

End Class
