' Loads one version's tax and child-support lookup tables from the data server into memory and
' answers weekly calculations against them. The constructor only stores the server and version
' number, so LoadData must run before any lookup; every lookup builds a DataView over a loaded
' table and filters it. After the six queries, SetOtherProperties records the first and last keys
' of the ordered tables, and the child-support and PPR lookups use those bounds to reject or clamp
' inputs. The payroll-tax helpers read their rates through GetFixedValue by FixedValCol name, and
' the three child-care members share GetCCTaxCalcDataView to find the income bracket and the field
' names.
Imports ElbeZa.Data

Public Class VersionDataProvider

#Region "Private variables"

    Friend Const Parenting_Time_Factor As Double = 0.37  'If you have child then you get this parenting time factor
    Friend Const Shared_Parenting_Fixed_Exp_Factor As Double = 0.38 ' If you share parenting time with your child's parent then you deduct 38% of your total parenting factor.
    Friend Const DOUBLE_FICA_INCOME_FACTOR As Double = 0.9235  ' To get 2 times FICA income
    ''' <summary>
    ''' Turns the yearly FICA_MAX_INCOME into a weekly cap in CalculateFICA and calcSelfEmpTax.
    ''' </summary>
    Friend Const WEEKS_PER_YEAR As Integer = 52
#End Region


#Region "Private Variables used in properies"

    Private iDataServer_ As ElbeZa.Data.IDataServer
    ''' <summary>
    ''' Matched against CISVersion.VersionNum in every LoadData query, so all six tables come from
    ''' the same version.
    ''' </summary>
    Private DataVersion_ As Integer

#End Region

    Friend Sub New(ByVal iDataServer As ElbeZa.Data.IDataServer, ByVal DataVersion As Integer)

        Me.iDataServer_ = iDataServer
        Me.DataVersion_ = DataVersion

    End Sub

#Region "Methods and Properties related to data access"

    'IXH table data contains withheld amount from weekly income 
    'Withheld amnt means amount that employer collects as tax from 
    'empoyees salary and deposit into government account

    'This tax is collected to employee but later he/she gets back this tax
    'amount after filing the tax return
    Private IXH_DT As DataTable = Nothing
    ''' <summary>
    ''' Bracket rows with FromAmt, ToAmt, FEDFlag, WithHoldStatusID, ValAmt and ValPercent, read
    ''' only by GetCirETax.
    ''' </summary>
    Private CirE_DT As DataTable = Nothing
    ''' <summary>
    ''' Key/value rows looked up by FixedValKey, which callers pass as the name of a FixedValCol
    ''' member.
    ''' </summary>
    Private FixedVal_DT As DataTable = Nothing
    ''' <summary>
    ''' Ordered by Income, with one amount column per child count, Child1 through Child6.
    ''' </summary>
    Private IXF_DT As DataTable = Nothing
    ''' <summary>
    ''' Read through GetCCTaxCalcDataView by FromAmt/ToAmt, with PartialCredit, MaxCredit1 and
    ''' MaxCreditMore columns.
    ''' </summary>
    Private CCC_DT As DataTable = Nothing 'Child Care Credit Table
    Private PPRThreshold_DT As DataTable = Nothing 'PPR Threshold Table which consist of weekly per person income 

    ''' <summary>
    ''' These bounds stay 0 when their table comes back empty, because SetOtherProperties only
    ''' writes them when rows exist.
    ''' </summary>
    Private IXHTableStartFrom_ As Integer = 0
    Private IXHTableEndAt_ As Integer = 0
    Private IXFTableStartIncome_ As Integer = 0
    Private IXFTableEndIncome_ As Integer = 0
    Private PPRStartNumPerson_ As Integer = 0
    Private PPREndNumPerson_ As Integer = 0

    ''' <summary>
    ''' The Order By clauses on IXH, IXF and PPRThreshold matter: SetOtherProperties takes the first
    ''' and last rows as the smallest and largest keys. Calling this again reloads every table and
    ''' recomputes the bounds.
    ''' </summary>
    Friend Sub LoadData()
        Dim SQL As String = ""

        SQL = "SELECT f.* FROM FixedVal f JOIN CISVersion v on f.CISVersionID = v.CISVersionID WHERE v.VersionNum = " & Me.DataVersion_
        Me.FixedVal_DT = ExecuteQuery(Me.iDataServer_, SQL)

        SQL = "SELECT h.* FROM IXH h JOIN CISVersion v on h.CISVersionID = v.CISVersionID WHERE v.VersionNum = " & Me.DataVersion_ & " Order By h.WGIFrom"
        Me.IXH_DT = ExecuteQuery(Me.iDataServer_, SQL)

        SQL = "SELECT c.* FROM CircularE c JOIN CISVersion v on c.CISVersionID = v.CISVersionID WHERE v.VersionNum = " & Me.DataVersion_
        Me.CirE_DT = ExecuteQuery(Me.iDataServer_, SQL)

        SQL = "SELECT f.* FROM IXF f JOIN CISVersion v on f.CISVersionID = v.CISVersionID WHERE v.VersionNum = " & Me.DataVersion_ & " Order By f.Income"
        Me.IXF_DT = ExecuteQuery(Me.iDataServer_, SQL)

        SQL = "SELECT c.* FROM ChildCareCredit c JOIN CISVersion v on c.CISVersionID = v.CISVersionID WHERE v.VersionNum = " & Me.DataVersion_
        Me.CCC_DT = ExecuteQuery(Me.iDataServer_, SQL)

        SQL = "SELECT th.* FROM PPRThreshold th JOIN CISVersion v on th.CISVersionID = v.CISVersionID WHERE v.VersionNum = " & Me.DataVersion_ & " Order by TotalPerson"
        Me.PPRThreshold_DT = ExecuteQuery(Me.iDataServer_, SQL)

        ' Runs after all queries because it reads IXF_DT, IXH_DT and PPRThreshold_DT, which must
        ' not be Nothing here.
        SetOtherProperties()

    End Sub

    ''' <summary>
    ''' Reads bounds from the first and last rows of each ordered table. IXH takes WGIFrom of the
    ''' first row and WGITo of the last, so bands 0–10 … 990–1000 give start 0 and end 1000.
    ''' </summary>
    Private Sub SetOtherProperties()
        Dim iRows As Integer = 0

        iRows = Me.IXF_DT.Rows.Count
        If iRows > 0 Then
            IXFTableStartIncome = Me.IXF_DT.Rows.Item(0).Item("Income")
            IXFTableEndIncome = Me.IXF_DT.Rows.Item(iRows - 1).Item("Income")
        End If

        iRows = Me.IXH_DT.Rows.Count
        If iRows > 0 Then
            IXHTableStartFrom = Me.IXH_DT.Rows.Item(0).Item("WGIFrom")
            IXHTableEndAt = Me.IXH_DT.Rows.Item(iRows - 1).Item("WGITo")
        End If


        iRows = Me.PPRThreshold_DT.Rows.Count
        If iRows > 0 Then
            Me.PPRThresholdStartNumOfPerson = Me.PPRThreshold_DT.Rows(0).Item("TotalPerson")
            Me.PPRThresholdEndNumOfPerson = Me.PPRThreshold_DT.Rows(iRows - 1).Item("TotalPerson")
        End If

    End Sub


    ''' <summary>
    ''' Set only by SetOtherProperties from the IXH rows, read-only outside the class.
    ''' </summary>
    Friend Property IXHTableStartFrom() As Integer
        Get
            Return Me.IXHTableStartFrom_
        End Get
        Private Set(ByVal value As Integer)
            Me.IXHTableStartFrom_ = value
        End Set
    End Property

    Friend Property IXHTableEndAt() As Integer
        Get
            Return Me.IXHTableEndAt_
        End Get
        Private Set(ByVal value As Integer)
            Me.IXHTableEndAt_ = value
        End Set
    End Property

    ''' <summary>
    ''' GetBasicChildSupportAmount returns 0 below this income and uses the last row above
    ''' IXFTableEndIncome.
    ''' </summary>
    Friend Property IXFTableStartIncome() As Integer
        Get
            Return Me.IXFTableStartIncome_
        End Get
        Private Set(ByVal value As Integer)
            Me.IXFTableStartIncome_ = value
        End Set
    End Property

    Friend Property IXFTableEndIncome() As Integer
        Get
            Return Me.IXFTableEndIncome_
        End Get
        Private Set(ByVal value As Integer)
            Me.IXFTableEndIncome_ = value
        End Set
    End Property

    ''' <summary>
    ''' GetPPRThresholdIncome clamps the person count between these two values.
    ''' </summary>
    Private Property PPRThresholdStartNumOfPerson() As Integer
        Get
            Return Me.PPRStartNumPerson_
        End Get
        Set(ByVal value As Integer)
            Me.PPRStartNumPerson_ = value
        End Set
    End Property

    Private Property PPRThresholdEndNumOfPerson() As Integer
        Get
            Return Me.PPREndNumPerson_
        End Get
        Set(ByVal value As Integer)
            Me.PPREndNumPerson_ = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the same literal on every call, without consulting DataVersion_ or the loaded
    ''' tables.
    ''' </summary>
    Friend Function GetFooterMerge() As String
        Dim str As String = ""
        str = "Effective September 1, 2011"

        Return str

    End Function

    ''' <summary>
    ''' Filters FixedVal_DT to the row with this key and returns its value as text, which callers
    ''' convert implicitly to numbers. If no row matches, Item(0) on the empty view throws, so every
    ''' key used must exist for the loaded version.
    ''' </summary>
    Friend Function GetFixedValue(ByVal FixedValKey As String) As String
        Dim FixedVal As String = ""
        Dim FixValCriteria As String = ""
        Dim FixedValDV As DataView = Nothing

        FixedValDV = New DataView(Me.FixedVal_DT)

        FixValCriteria = "FixedValKey = '" & FixedValKey & "'"
        FixedValDV.RowFilter = FixValCriteria

        FixedVal = FixedValDV.Item(0)("FixedValValue")

        Return FixedVal

    End Function


    ''' <summary>
    ''' The band is half-open, WGIFrom &lt;= AGI &lt; WGITo: with bands 240–260 and 260–280, AGI 260
    ''' falls in the second. Withholdings picks the column WithHoldClaimed0 to WithHoldClaimed8, so
    ''' 11 reads WithHoldClaimed8. A negative count or an AGI outside every band returns 0.
    ''' </summary>
    Friend Function GetIXHTaxAmount(ByVal AGI As Integer, ByVal Witholdings As Integer) As Integer
        Dim WitholdTax As Integer = 0
        Dim IXHCriteria As String = ""
        Dim IXHDV As DataView = Nothing

        IXHDV = New DataView(Me.IXH_DT)

        IXHCriteria = AGI & ">= WGIFrom AND " & AGI & "< WGITo"
        IXHDV.RowFilter = IXHCriteria

        If IXHDV.Count > 0 Then
            Dim WitholdClaimed As String = "WithHoldClaimed"
            If Witholdings >= 0 Then
                If Witholdings > 8 Then
                    Witholdings = 8
                End If
                WitholdClaimed = WitholdClaimed & Witholdings
                WitholdTax = IXHDV.Item(0).Item(WitholdClaimed)
            End If
        End If

        Return WitholdTax

    End Function


    ''' <summary>
    ''' The bracket is FromAmt &lt; Income &lt;= ToAmt, the reverse of IXH's boundary rule. FedFlag
    ''' chooses federal or state rows. Only married-jointly keeps its own status; every other status
    ''' is looked up as single. The tax is ValAmt plus ValPercent of the part above FromAmt,
    ''' rounded: Income 500, FromAmt 400, ValAmt 30 and ValPercent 15 give 30 + 15 = 45. No matching
    ''' row returns 0.
    ''' </summary>
    Friend Function GetCirETax(ByVal Income As Integer, ByVal MaritalStaus As Common.MaritalFilingType, ByVal FedFlag As Boolean) As Integer
        Dim FedTax As Double = 0.0
        Dim CirETaxCriteria As String = ""
        Dim CirETaxDV As DataView = Nothing

        CirETaxDV = New DataView(Me.CirE_DT)

        CirETaxCriteria = Income & "> FromAmt AND " & Income & "<= ToAmt"

        If FedFlag Then
            ' Concatenating the Boolean writes True or False, which the DataView filter syntax
            ' accepts as a Boolean literal.
            CirETaxCriteria = CirETaxCriteria & " AND (FEDFlag = " & True & ") "
        Else
            CirETaxCriteria = CirETaxCriteria & " AND (FEDFlag = " & False & ") "
        End If

        If MaritalStaus = Common.MaritalFilingType.IsMarriedJointly Then
            CirETaxCriteria = CirETaxCriteria & " AND WithHoldStatusID = " & MaritalStaus
        Else
            CirETaxCriteria = CirETaxCriteria & " AND WithHoldStatusID = " & Common.MaritalFilingType.IsSingle
        End If


        CirETaxDV.RowFilter = CirETaxCriteria

        If CirETaxDV.Count > 0 Then
            FedTax = CirETaxDV.Item(0)("ValAmt")

            'Calculate CirE Percentage on remaing Amount
            Dim TaxableAmt As Integer = Income - CirETaxDV.Item(0)("FromAmt")
            If TaxableAmt > 0 Then
                FedTax = Format(FedTax + (TaxableAmt * CirETaxDV.Item(0)("ValPercent") / 100), "0")
            End If
        End If

        Return CInt(FedTax)

    End Function

    ''' <summary>
    ''' Works on weekly income: the cap is the yearly FICA_MAX_INCOME divided by 52 and converted to
    ''' Integer. Up to the cap both rates apply to all income; above it the employee rate applies
    ''' only to the cap and Medicare to all income. With a cap of 2000, rate 0.06, Medicare 0.01 and
    ''' income 3000, this gives 120 + 30 = 150.
    ''' </summary>
    Friend Function CalculateFICA(ByVal IncomeAmount As Integer) As Integer
        Dim FICA_Employee_Factor As Double
        Dim Max_FICA_Employee_Factor As Integer
        Dim Medicare_Factor As Double
        Dim FICA_Amount As Double = 0.0

        'Get weekly Max_FICA_Employee_Factor
        Max_FICA_Employee_Factor = CInt(GetFixedValue(VersionDataProvider.FixedValCol.FICA_MAX_INCOME.ToString()) / WEEKS_PER_YEAR)

        'Get FICA_Employee_Factor
        FICA_Employee_Factor = GetFixedValue(VersionDataProvider.FixedValCol.FICA_EMPLOYEE_FACTOR.ToString())
        'Get Medicare_Factor
        Medicare_Factor = GetFixedValue(VersionDataProvider.FixedValCol.MEDICARE_FACTOR.ToString())

        If IncomeAmount <= Max_FICA_Employee_Factor Then
            FICA_Amount = IncomeAmount * (FICA_Employee_Factor + Medicare_Factor)
        Else
            FICA_Amount = (Max_FICA_Employee_Factor * FICA_Employee_Factor) + (IncomeAmount * Medicare_Factor)
        End If

        ' Format with "0" rounds to a whole number before CInt turns the text back into an
        ' Integer.
        Return CInt(Format(FICA_Amount, "0"))

    End Function

    ''' <summary>
    ''' Medicare is doubled on all self-employment income. The combined employee plus employer FICA
    ''' rate applies only to the part of the weekly cap that wage income has not already used. Cap
    ''' 2000, wages 1500, self-employment 800, rates 0.06 + 0.06 and Medicare 0.01 give 16 + 0.12 ×
    ''' 500 = 76. Wages above the cap leave only the Medicare part, and non-positive self-employment
    ''' income returns 0.
    ''' </summary>
    Friend Function calcSelfEmpTax(ByVal AdjSelfEmpIncome As Integer, ByVal FICAIncomeWithoutSE As Integer) As Integer
        Dim FICA_Employee_Factor As Double
        Dim FICA_Employer_Factor As Double
        Dim Max_FICA_Employee_Factor As Integer
        Dim Medicare_Factor As Double

        Dim SelfEmpFICA As Double = 0.0

        Dim SelfEmpMedicare As Double = 0.0

        'Get weekly Max_FICA_Employee_Factor
        Max_FICA_Employee_Factor = CInt(GetFixedValue(VersionDataProvider.FixedValCol.FICA_MAX_INCOME.ToString()) / WEEKS_PER_YEAR)

        'Get FICA_Employee_Factor
        FICA_Employee_Factor = GetFixedValue(VersionDataProvider.FixedValCol.FICA_EMPLOYEE_FACTOR.ToString())

        'Get FICA_Employer_Factor
        FICA_Employer_Factor = GetFixedValue(VersionDataProvider.FixedValCol.FICA_EMPLOYER_FACTOR.ToString())

        'Get Medicare_Factor
        Medicare_Factor = GetFixedValue(VersionDataProvider.FixedValCol.MEDICARE_FACTOR.ToString())

        If AdjSelfEmpIncome > 0 Then

            SelfEmpMedicare = 2 * Medicare_Factor * AdjSelfEmpIncome

            If FICAIncomeWithoutSE <= Max_FICA_Employee_Factor Then
                If FICAIncomeWithoutSE + AdjSelfEmpIncome < Max_FICA_Employee_Factor Then
                    SelfEmpFICA = (FICA_Employee_Factor + FICA_Employer_Factor) * AdjSelfEmpIncome

                Else 'FICAIncomeWithoutSE + AdjSelfEmpIncome >= Max_FICA_Employee_Factor
                    SelfEmpFICA = (FICA_Employee_Factor + FICA_Employer_Factor) * (Max_FICA_Employee_Factor - FICAIncomeWithoutSE)
                End If
            End If
        End If

        Return CInt(Format(SelfEmpMedicare + SelfEmpFICA, "0"))

    End Function

    ''' <summary>
    ''' Returns 0 when the table is empty, when income is below the first Income row, or when there
    ''' are no children. More than six children reads Child6, and income above the last row reads
    ''' the last row. Otherwise income is rounded to the nearest 10 and must match an Income row
    ''' exactly: 1234 becomes 1230 and 1235 becomes 1240. A rounded value with no row gives 0.
    ''' </summary>
    Friend Function GetBasicChildSupportAmount(ByVal CombinedNetIncome As Integer, ByVal TotalNumOfChildren As Integer) As Integer
        Dim BasicChildSupport As Integer = 0
        Dim IXFCriteria As String = ""
        Dim IXFDV As DataView = Nothing

        Dim IXFRowCount As Integer = Me.IXF_DT.Rows.Count

        If IXFRowCount > 0 Then
            'JUST HANDLE ERROR CONDITIONS
            If CombinedNetIncome < Me.IXFTableStartIncome Then
                Return BasicChildSupport
            End If

            If TotalNumOfChildren < 1 Then
                Return BasicChildSupport
            End If

            Dim ChildSupportCol As String = "Child"

            If TotalNumOfChildren > 6 Then TotalNumOfChildren = 6

            ChildSupportCol = ChildSupportCol & TotalNumOfChildren.ToString

            'Take the last row if the income is more than the end income of the table.
            If CombinedNetIncome > Me.IXFTableEndIncome Then

                BasicChildSupport = IXF_DT.Rows(IXFRowCount - 1).Item(ChildSupportCol)

            Else

                ' Format rounds the half value away from zero, so 123.5 becomes "124", and the
                ' text is multiplied back by 10 through implicit conversion.
                Dim iIncomeRound As Integer = Format(CombinedNetIncome / 10, "0") * 10

                IXFDV = New DataView(IXF_DT)
                IXFCriteria = "Income = " & iIncomeRound
                IXFDV.RowFilter = IXFCriteria

                If IXFDV.Count > 0 Then
                    BasicChildSupport = IXFDV.Item(0).Item(ChildSupportCol)
                End If
            End If
        End If

        Return BasicChildSupport

    End Function

    ''' <summary>
    ''' Looks up the income bracket and threshold key. Below the threshold, the credit is the
    ''' child-care amount times PartialCredit; at or above it, the credit is the fixed MaxCredit1 or
    ''' MaxCreditMore value. With a threshold of 100 and PartialCredit 0.2, an amount of 60 gives
    ''' 12, and 150 gives the bracket's maximum. No children or no bracket gives 0.
    ''' </summary>
    Friend Function GetCCTaxCredit(ByVal ChildCareCreditAmount As Integer, ByVal IncomeAmount As Integer, ByVal NumOfChildren As Integer) As Integer
        Dim PPR_ChildCare_Credit As Double = 0.0
        Dim ChildCareCreditsFQMaxTaxableAmount As Integer = 0

        'Summary: Max weekly credit amount varies by incomeand the number of children in subject to federal tax amount
        Dim CCPCCreditDV As DataView = Nothing
        Dim IncomeFldName As String = ""
        Dim TaxableAmtFldName As String = ""

        If NumOfChildren > 0 Then
            CCPCCreditDV = GetCCTaxCalcDataView(NumOfChildren, IncomeAmount, IncomeFldName, TaxableAmtFldName)

            If CCPCCreditDV.Count > 0 Then
                'From the Amount we can calcaulte taxable yearly amount
                ChildCareCreditsFQMaxTaxableAmount = GetFixedValue(TaxableAmtFldName)

                ChildCareCreditsFQMaxTaxableAmount = Format(ChildCareCreditsFQMaxTaxableAmount, "0")

                If ChildCareCreditAmount < ChildCareCreditsFQMaxTaxableAmount Then
                    PPR_ChildCare_Credit = ChildCareCreditAmount * CCPCCreditDV.Item(0)("PartialCredit")
                Else
                    PPR_ChildCare_Credit = CCPCCreditDV.Item(0)(IncomeFldName)
                End If
            End If
        End If

        ' The rounded text is converted implicitly to the Integer return type.
        Return Format(PPR_ChildCare_Credit, "0")

    End Function

    ''' <summary>
    ''' As the default property, it lets callers index the instance directly with the three
    ''' arguments. It takes the same branch as GetCCTaxCredit but returns the amount capped at the
    ''' threshold: with threshold 100, 60 stays 60 and 150 becomes 100.
    ''' </summary>
    Default Friend ReadOnly Property MaxChildCareSubjectToFedTax(ByVal ChildCareCreditAmount As Integer, ByVal IncomeAmount As Integer, ByVal NumOfChildren As Integer) As Integer
        Get
            Dim MaxChildCareSubjectToFedTaxWeekly As Double = 0.0
            Dim ChildCareCreditsFQMaxTaxableAmount As Integer = 0

            'Summary: Max weekly credit amount varies by incomeand the number of children in subject to federal tax amount
            Dim CCPCCreditDV As DataView = Nothing
            Dim IncomeFldName As String = ""
            Dim TaxableAmtFldName As String = ""

            If NumOfChildren > 0 Then
                CCPCCreditDV = GetCCTaxCalcDataView(NumOfChildren, IncomeAmount, IncomeFldName, TaxableAmtFldName)

                If CCPCCreditDV.Count > 0 Then
                    'From the Amount we can calcaulte taxable yearly amount
                    ChildCareCreditsFQMaxTaxableAmount = GetFixedValue(TaxableAmtFldName)

                    ChildCareCreditsFQMaxTaxableAmount = Format(ChildCareCreditsFQMaxTaxableAmount, "0")

                    If ChildCareCreditAmount < ChildCareCreditsFQMaxTaxableAmount Then
                        MaxChildCareSubjectToFedTaxWeekly = ChildCareCreditAmount
                    Else
                        MaxChildCareSubjectToFedTaxWeekly = ChildCareCreditsFQMaxTaxableAmount
                    End If
                End If
            End If

            Return Format(MaxChildCareSubjectToFedTaxWeekly, "0")

        End Get
    End Property

    ''' <summary>
    ''' Shows which branch GetCCTaxCredit takes, as display text. Below the threshold it gives the
    ''' percentage, so PartialCredit 0.2 reads "20%"; otherwise it gives the currency-formatted
    ''' maximum credit. No children or no bracket gives an empty string.
    ''' </summary>
    Friend Function ChildCreditTableAppliedValue(ByVal ChildCareCreditAmount As Integer, ByVal IncomeAmount As Integer, ByVal NumOfChildren As Integer) As String

        Dim AppliedValue As String = ""

        Dim ChildCareCreditsFQMaxTaxableAmount As Integer = 0

        'Summary: Max weekly credit amount varies by incomeand the number of children in subject to federal tax amount
        Dim CCPCCreditDV As DataView = Nothing
        Dim IncomeFldName As String = ""
        Dim TaxableAmtFldName As String = ""

        If NumOfChildren > 0 Then
            CCPCCreditDV = GetCCTaxCalcDataView(NumOfChildren, IncomeAmount, IncomeFldName, TaxableAmtFldName)

            If CCPCCreditDV.Count > 0 Then
                'From the Amount we can calcaulte taxable yearly amount
                ChildCareCreditsFQMaxTaxableAmount = GetFixedValue(TaxableAmtFldName)

                ChildCareCreditsFQMaxTaxableAmount = Format(ChildCareCreditsFQMaxTaxableAmount, "0")

                If ChildCareCreditAmount < ChildCareCreditsFQMaxTaxableAmount Then
                    AppliedValue = Format(CCPCCreditDV.Item(0)("PartialCredit") * 100, "0") & "%"
                Else
                    AppliedValue = Format(CCPCCreditDV.Item(0)(IncomeFldName), "$#,##0;($-#,##0)")
                End If
            End If
        End If

        Return AppliedValue

    End Function

    ''' <summary>
    ''' Returns the field names through ByRef: the FixedVal threshold key and the maximum-credit
    ''' column, one-child or more-children. The bracket is inclusive at both ends. When
    ''' NumOfChildren is not positive the result is Nothing, which is why each caller checks the
    ''' count first.
    ''' </summary>
    Private Function GetCCTaxCalcDataView(ByVal NumOfChildren As Integer, ByVal IncomeAmount As Integer, ByRef CCCTaxFldName As String, ByRef CCThresholdFldName As String) As DataView
        Dim CCPCCreditCriteria As String = ""
        Dim CCPCCreditDV As DataView = Nothing

        Dim H2_TaxCrdInc As Integer = IncomeAmount

        If NumOfChildren > 0 Then
            If NumOfChildren = 1 Then
                CCThresholdFldName = VersionDataProvider.FixedValCol.One_child_CC_Threshold.ToString
                CCCTaxFldName = "MaxCredit1"
            Else
                CCThresholdFldName = VersionDataProvider.FixedValCol.More_child_CC_Threshold.ToString
                CCCTaxFldName = "MaxCreditMore"
            End If

            CCPCCreditDV = New DataView(Me.CCC_DT)
            CCPCCreditCriteria = H2_TaxCrdInc & ">= FromAmt AND " & H2_TaxCrdInc & "<= ToAmt"
            CCPCCreditDV.RowFilter = CCPCCreditCriteria
        End If

        Return CCPCCreditDV

    End Function

    ''' <summary>
    ''' The count is clamped to the table's range: with rows for 1 to 8 persons, 0 reads row 1 and
    ''' 10 reads row 8. Both checks test the original argument. A count inside the range with no row
    ''' returns 0; otherwise the Income value is returned, rounded.
    ''' </summary>
    Friend Function GetPPRThresholdIncome(ByVal NumOfPPR_Persons As Integer) As Integer
        Dim PerPersonIncome As Double = 0.0
        Dim NumOfPersons As Integer = NumOfPPR_Persons

        Dim PPRThresholdCriteria As String = ""
        Dim PPRThresholdDV As DataView = Nothing


        'Make sure family members counts are within range of Table record
        If NumOfPPR_Persons < Me.PPRThresholdStartNumOfPerson Then
            NumOfPersons = Me.PPRThresholdStartNumOfPerson
        End If

        If NumOfPPR_Persons > Me.PPRThresholdEndNumOfPerson Then
            NumOfPersons = Me.PPRThresholdEndNumOfPerson
        End If

        PPRThresholdDV = New DataView(Me.PPRThreshold_DT)
        PPRThresholdCriteria = "TotalPerson = " & NumOfPersons
        PPRThresholdDV.RowFilter = PPRThresholdCriteria

        If PPRThresholdDV.Count > 0 Then
            PerPersonIncome = PPRThresholdDV.Item(0)("Income")
        End If

        Return Format(PerPersonIncome, "0")

    End Function


#Region "Enums"

    ''' <summary>
    ''' Callers use the member names through ToString as FixedValKey text; the numeric values take
    ''' no part in the lookups shown.
    ''' </summary>
    Friend Enum FixedValCol
        FICA_MAX_INCOME = 0
        FICA_EMPLOYEE_FACTOR = 1
        FICA_EMPLOYER_FACTOR = 2
        MEDICARE_FACTOR = 3
        POVERTY_AMT = 4
        POVERTY_105_AMT = 5
        FED_Withholding_Weekly_Allowance = 6
        State_Withholding_Weekly_Allowance = 7
        One_child_CC_Threshold = 8
        More_child_CC_Threshold = 9
        Tax_Year = 10
    End Enum

#End Region

#End Region

    ''' <summary>
    ''' Returns the first table of the DataSet, or Nothing when it has none; LoadData stores that
    ''' result as is.
    ''' </summary>
    Public Shared Function ExecuteQuery(ByVal server As ElbeZa.Data.IDataServer, ByVal query As String) As DataTable
        Dim ds As DataSet = server.ExecuteQuery(query)
        If ds.Tables.Count > 0 Then
            Return ds.Tables.Item(0)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the server's ExecuteDMLQuery result unchanged.
    ''' </summary>
    Friend Shared Function ExecuteDMLQuery(ByVal server As ElbeZa.Data.IDataServer, ByVal query As String) As Integer
        Return server.ExecuteDMLQuery(query)
    End Function

End Class
