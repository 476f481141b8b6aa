''' <summary>
''' Loads three lookup tables through an ElbeZa data server and answers support calculations from
''' them in memory. LoadData must run first: it fills the OtherChildren, BasicSupport and
''' ExcepCaseTest tables and then derives the range bounds that the lookup functions clamp against.
''' Before that call the tables are Nothing, so any lookup would throw. GetBasicSupportAmount relies
''' on IncomeRoundingForBasicSupport to turn an income into a value that matches a table row or a
''' column name. The shared helpers wrap the server's query calls.
''' </summary>
Public Class VersionDataProvider

    Dim iDataServer_ As ElbeZa.Data.IDataServer
    Dim DataVersion_ As Integer
    Dim OtherChildren_DT As DataTable = Nothing
    Dim BasicSupport_DT As DataTable = Nothing
    Dim ExcepCaseTest_DT As DataTable = Nothing


    Dim OtherChildrenStart_ As Integer = 0
    Dim OtherChildrenEnd_ As Integer = 0

    Dim BasicSupportTableChildrenStart_ As Integer = 0
    Dim BasicSupportTableChildrenEnd_ As Integer = 0
    Dim BasicSupportTableNCPStartIncome_ As Integer = 0
    Dim BasicSupportTableNCPEndIncome_ As Integer = 0

    Friend Sub New(ByVal iDataServer As ElbeZa.Data.IDataServer, ByVal DataVersion As Integer)
        iDataServer_ = iDataServer
        DataVersion_ = DataVersion
    End Sub

    Friend Sub LoadData()
        Dim query As String = ""

        'load data for other children ()

        query = "SELECT * FROM SupOtherChildren Order By OtherChildren"
        ' The Order By clauses matter: SetOtherProperties reads the first and last rows as the
        ' lowest and highest counts.
        OtherChildren_DT = ExecuteQuery(iDataServer_, query)

        query = "SELECT * FROM BasicSupport Order By Children"
        BasicSupport_DT = ExecuteQuery(iDataServer_, query)

        query = "select * from ExcepCaseTest"
        ExcepCaseTest_DT = ExecuteQuery(iDataServer_, query)

        ' Must follow the three loads, because it reads the freshly loaded tables.
        SetOtherProperties()
    End Sub

    Friend Property OtherChildrenStart() As Integer
        Get
            Return OtherChildrenStart_
        End Get
        Private Set(ByVal value As Integer)
            OtherChildrenStart_ = value
        End Set
    End Property

    Friend Property OtherChildrenEnd() As Integer
        Get
            Return OtherChildrenEnd_
        End Get
        Private Set(ByVal value As Integer)
            OtherChildrenEnd_ = value
        End Set
    End Property

    Friend Property BasicSupportChildrenStart() As Integer
        Get
            Return BasicSupportTableChildrenStart_
        End Get
        Private Set(ByVal value As Integer)
            BasicSupportTableChildrenStart_ = value
        End Set
    End Property

    Friend Property BasicSupportChildrenEnd() As Integer
        Get
            Return BasicSupportTableChildrenEnd_
        End Get
        Private Set(ByVal value As Integer)
            BasicSupportTableChildrenEnd_ = value
        End Set
    End Property

    Friend Property BasicSupportTableNCPStartIncome() As Integer
        Get
            Return BasicSupportTableNCPStartIncome_
        End Get
        Private Set(ByVal value As Integer)
            BasicSupportTableNCPStartIncome_ = value
        End Set
    End Property

    Friend Property BasicSupportTableNCPEndIncome() As Integer
        Get
            Return BasicSupportTableNCPEndIncome_
        End Get
        Private Set(ByVal value As Integer)
            BasicSupportTableNCPEndIncome_ = value
        End Set
    End Property


    ''' <summary>
    ''' The bounds stay 0 when a table has no rows. If ExecuteQuery returned Nothing, the Rows
    ''' access here throws.
    ''' </summary>
    Private Sub SetOtherProperties()

        Dim iRowCount As Integer = 0

        iRowCount = OtherChildren_DT.Rows.Count

        If iRowCount > 0 Then
            OtherChildrenStart = CInt(OtherChildren_DT.Rows(0)("OtherChildren"))
            OtherChildrenEnd = CInt(OtherChildren_DT.Rows(iRowCount - 1)("OtherChildren"))
        End If

        iRowCount = BasicSupport_DT.Rows.Count

        If iRowCount > 0 Then
            BasicSupportChildrenStart = CInt(BasicSupport_DT.Rows(0)("Children"))
            BasicSupportChildrenEnd = CInt(BasicSupport_DT.Rows(iRowCount - 1)("Children"))
            ' The NCPI bounds come from the first and last rows of the Children ordering, not from
            ' a separate sort on NCPI.
            BasicSupportTableNCPStartIncome = CInt(BasicSupport_DT.Rows(0)("NCPI"))
            BasicSupportTableNCPEndIncome = CInt(BasicSupport_DT.Rows(iRowCount - 1)("NCPI"))
        End If

    End Sub

    'all the logical should be involved here

    Friend Function GetOtherChildSupportFactor(ByVal OtherNumChildren As Integer, ByVal TotalNumOfChildren As Integer) As Double
        Dim strFilter As String = ""
        Dim dvData As DataView = Nothing
        Dim Factor As Double = 0.0
        Dim ColumnNumOfChildren As String = ""

        ' The result is 0.0 when the table is empty, when OtherNumChildren is below the lowest
        ' row, or when TotalNumOfChildren is under 2.
        Dim RowCount As Integer = OtherChildren_DT.Rows.Count

        If RowCount > 0 Then

            If OtherNumChildren < OtherChildrenStart Then Return Factor
            If TotalNumOfChildren < 2 Then Return Factor

            ColumnNumOfChildren = "Child"
            ' Counts above 7 share the seven-child column. For example, a total of 9 reads column
            ' "Child7".
            If TotalNumOfChildren > 7 Then
                TotalNumOfChildren = 7
            End If

            ColumnNumOfChildren = ColumnNumOfChildren + TotalNumOfChildren.ToString

            ' Counts above the highest OtherChildren row reuse that last row instead of returning
            ' 0.
            If OtherNumChildren > OtherChildrenEnd Then
                'Return the last row.
                Factor = CDbl(OtherChildren_DT.Rows(RowCount - 1)(ColumnNumOfChildren))
                Return Factor
            End If

            Dim LocalOtherCHildren As Integer = OtherNumChildren
            dvData = New DataView(OtherChildren_DT)
            ' Needs an exact row match. A value inside the range with no row of its own leaves
            ' Factor at 0.0.
            strFilter = "OtherChildren = " & LocalOtherCHildren

            dvData.RowFilter = strFilter

            If dvData.Count > 0 Then
                Factor = CDbl(dvData(0)(ColumnNumOfChildren))
            End If

        End If

        Return Factor

    End Function

    Friend Function GetBasicSupportAmount(ByVal NumOfChildren As Integer, ByVal NCPIncome As Integer, ByVal CPIncome As Integer) As Integer
        Dim dvData As DataView = Nothing
        Dim RowCount As Integer = 0
        Dim strFilter As String = ""
        Dim BasicSupportAmt As Integer = 0

        RowCount = BasicSupport_DT.Rows.Count

        If RowCount > 0 Then

            ' Children below the table start, or NCP income below its start, return 0 at once.
            If NumOfChildren < BasicSupportChildrenStart Then Return BasicSupportAmt

            If NumOfChildren > BasicSupportChildrenEnd Then
                'Then use the maximum children.
                NumOfChildren = 4
            End If

            If NCPIncome < BasicSupportTableNCPStartIncome Then Return BasicSupportAmt

            If NCPIncome > BasicSupportTableNCPEndIncome Then
                ' Over-range values are forced to fixed values (4 children, 20000 income) rather
                ' than to the loaded end bounds.
                NCPIncome = 20000
            End If

            Dim tcNCPIncome As Integer
            Dim tcCPIncome As Integer
            Dim tcNumOfChildren As Integer
            Dim ColCPStr As String

            'Apply The Rounding Up logic here
            ColCPStr = "CPI"
            tcCPIncome = IncomeRoundingForBasicSupport(CPIncome)
            ' The rounded custodial income picks the column. For example, 7260 rounds to 7300 and
            ' reads column "CPI7300".
            ColCPStr = ColCPStr + tcCPIncome.ToString

            tcNumOfChildren = NumOfChildren

            dvData = New DataView(BasicSupport_DT)

            'Apply The Rounding Up logic here
            tcNCPIncome = IncomeRoundingForBasicSupport(NCPIncome)

            ' Both the child count and the rounded NCP income must match one row exactly.
            ' Otherwise the amount stays 0.
            strFilter = "Children = " & tcNumOfChildren & " AND NCPI = " & tcNCPIncome
            dvData.RowFilter = strFilter

            If dvData.Count > 0 Then
                BasicSupportAmt = CInt(dvData(0)(ColCPStr))

            End If
        End If

        Return BasicSupportAmt
    End Function

    ''' <summary>
    ''' Snaps income to a grid: steps of 50 up to 5000, steps of 100 from 5000 to 10000, steps of
    ''' 200 below 20000, and 20000 at or above it.
    ''' </summary>
    Friend Function IncomeRoundingForBasicSupport(ByVal Income As Integer) As Integer
        Dim rIncome As Double = 0

        If Income <= 5000 Then
            ' Int(x + 0.49) rounds up only when the fraction is at least 0.51. So 2525 gives
            ' 50.99, then 50, then 2500, while 2530 gives 51.09, then 51, then 2550. Dividing with
            ' / produces a Double, so the fraction is kept.
            rIncome = Int((Income / 50) + 0.49) * 50
        End If

        If Income > 5000 And Income <= 10000 Then
            rIncome = (Income - 5000) / 100
            ' Each band steps from its own base. For example, 7260 gives 22.6 plus 0.49, Int 23,
            ' then 2300 plus 5000, which is 7300.
            rIncome = Int(rIncome + 0.49) * 100 + 5000
        End If

        If Income > 10000 And Income < 20000 Then
            rIncome = (Income - 10000) / 200
            rIncome = Int(rIncome + 0.49) * 200 + 10000
        End If

        If Income >= 20000 Then
            rIncome = 20000
        End If

        Return CInt(rIncome)
    End Function

    'verifies the excetional cases 

    Friend Function ExceptionalCaseTest(ByVal ObligorIncome As Integer, ByVal ObligeeIncome As Integer) As Common.YesNoType
        Dim dvData As DataView = Nothing
        Dim Compare As Common.YesNoType = 0
        Dim strFilter As String = ""

        dvData = New DataView(ExcepCaseTest_DT)

        ' The incomes are written as literals on the left side, so each matching row's inclusive
        ' Min and Max columns bracket them. A row must hold both the obligor and obligee ranges.
        strFilter = ObligorIncome & " >= ObligorMinValue AND " & ObligorIncome & " <= ObligorMaxValue AND " _
                                & ObligeeIncome & " >= obligeeMinValue AND " & ObligeeIncome & " <= obligeeMaxValue"

        dvData.RowFilter = strFilter

        ' Any one matching row is enough for YesType. With no match, the zero value of YesNoType
        ' is returned.
        If dvData.Count > 0 Then
            Compare = Common.YesNoType.YesType
        End If

        Return Compare
    End Function


    Public Shared Function ExecuteQuery(ByVal server As ElbeZa.Data.IDataServer, ByVal query As String) As DataTable
        Dim dsInfo As DataSet = server.ExecuteQuery(query)
        ' Only the first result table is used. An empty DataSet yields Nothing, which callers such
        ' as LoadData do not check.
        If dsInfo.Tables.Count > 0 Then
            Return dsInfo.Tables(0)
        Else
            Return Nothing
        End If
    End Function

    'Update or insert data 
    Friend Shared Function ExecuteDMLQuery(ByVal server As ElbeZa.Data.IDataServer, ByVal query As String) As Integer
        ' Passes the statement straight to the server and returns its integer result unchanged.
        Return server.ExecuteDMLQuery(query)
    End Function

End Class
