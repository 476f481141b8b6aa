' Holds one party's tax and personal inputs and drives recalculation whenever they change. The
' constructor builds four calculators (federal, FICA, state, AMT), each given this party. Most
' personal setters push the new value into those calculators or into the case's pension object.
' Amounts are read from and written to the case's shared data-item rows, in the column this party
' owns. TotalTax combines the federal net tax, the state tax and the stored FICA deduction, and
' DisposalIncome subtracts that from summed income. UpdateFICASelfEmploymentTax must run before
' UpdateFICADedcution, because the deduction reads the self-employment tax the first one stores.
Imports ElbeZa.Data
Imports ElbeZa.CDF.Enum.CDFEnum
Imports ElbeZa.CIS.Common
<Serializable()> _
Public MustInherit Class PartyBase

    'Tax data 
    Private WithEvents FED_ As CalcTypeBase
    Private WithEvents STATE_ As CalcTypeBase
    Private FICA_, AMT_ As CalcTypeBase
    Private SelfEmploymentTax_, FICADeduction_ As Double
    Private TaxStateID_ As String
    'Personal data
    Private FillingStatusID_ As TaxFilingStatus = TaxFilingStatus.Single
    Private NumDepandent_ As Integer = 0
    Private Name_ As String = ""
    Private Gender_ As Integer = 1
    Private DOB_ As Date = Date.Today
    Private Age_ As Integer = 0
    Private Blind_ As Integer = 0
    Private Disable_ As Integer = 0
    Private Education_ As Integer = 0
    Private Other_ As Integer = 0
    Private OverNights_ As Integer = 0
    Private OverNightsPercentage_ As Double = 0
    Private HealthExp_ As Integer = 0
    Private ChildExp_ As Integer = 0
    Private EnableShare_ As Boolean = False
    Private CaseManager_ As CaseManager


    Friend MustOverride Sub UpdateFIDItemData()

    Friend ReadOnly Property CaseManager() As CaseManager
        Get
            Return CaseManager_
        End Get
    End Property

    Friend Sub New(ByVal Parent As CaseManager)
        CaseManager_ = Parent
        ' Each calculator receives this party so it can read the personal data and the column name
        ' below.
        FED_ = New CalcTypeFed(Me)
        FICA_ = New CalcTypeFICA(Me)
        STATE_ = New CalcTypeState(Me)
        AMT_ = New CalcTypeAMT(Me)
    End Sub

    'Tax data 

    Public ReadOnly Property FED() As CalcTypeBase
        Get
            Return FED_
        End Get

    End Property

    Public ReadOnly Property FICA() As CalcTypeBase
        Get
            Return FICA_
        End Get
    End Property

    Public ReadOnly Property STATE() As CalcTypeBase
        Get
            Return STATE_
        End Get
    End Property

    Public ReadOnly Property AMT() As CalcTypeBase
        Get
            Return AMT_
        End Get
    End Property

    Public ReadOnly Property SelfEmploymentTax() As Double
        Get
            Return SelfEmploymentTax_
        End Get
    End Property

    Public ReadOnly Property AdjustedGrossIncome() As Double
        Get
            ' AGI comes from the federal calculator, so FED must be a CalcTypeFed for the cast to
            ' succeed.
            Return CType(FED, BO.CalcTypeFed).AdjustedGrossIncome
        End Get
    End Property

    Public ReadOnly Property FICADeduction() As Double
        Get
            Return FICADeduction_
        End Get
    End Property

    Public ReadOnly Property TotalTax() As Double
        Get
            Dim TaxAmount As Double = 0
             
            ' FICADeduction is whatever UpdateFICADedcution last stored, so TotalTax is current
            ' only after that has run.
            TaxAmount = CType(FED, CalcTypeFed).FederalNetTax + CType(STATE, CalcTypeState).StateTax + FICADeduction
            Return TaxAmount

        End Get
    End Property


    Public ReadOnly Property DisposalIncome() As Double
        Get
            Dim DI As Double = 0 
            ' Gross income is summed from the data rows on each call, while tax uses values the
            ' calculators already hold.
            DI = TotalGrossIncome() - TotalTax
            Return DI
        End Get
    End Property

    Friend Property TaxStateID() As String
        Get
            Return TaxStateID_
        End Get

        Set(ByVal value As String)
            TaxStateID_ = value
            ' 1. Load State tax data. 
            CaseManager.ReLoadDataItems()
            With CType(STATE, CalcTypeState)
                .UpdateCategoryTotal(Category.Deduction)
                .UpdateStandardDeduction()
                .UpdateStateExemptionsTaxCredit()
                ' The subclass writes the federal itemized deduction into its column; income and
                ' tax totals are recomputed only after deductions, the standard deduction,
                ' exemptions and that row have been refreshed.
                UpdateFIDItemData()

                .UpdateCategoryTotal(Category.Income)
                .UpdateCategoryTotal(Category.Tax)

            End With
        End Set
    End Property

    'Personal data
    Friend Property FillingStatusID() As TaxFilingStatus
        Get
            Return FillingStatusID_
        End Get
        Set(ByVal value As TaxFilingStatus)
            FillingStatusID_ = value
            ' A filing status change refreshes both standard deductions and the state exemption
            ' credit; the federal deduction total is updated directly after the federal standard
            ' deduction.
            CType(FED, CalcTypeFed).UpdateStandardDeduction()
            FED.UpdateCategoryTotal(Category.Deduction)
            CType(STATE, CalcTypeState).UpdateStandardDeduction()
            CType(STATE, CalcTypeState).UpdateStateExemptionsTaxCredit()

        End Set
    End Property

    Friend Property NumDepandent() As Integer
        Get
            Return NumDepandent_
        End Get
        Set(ByVal value As Integer)
            NumDepandent_ = value
            CType(FED, CalcTypeFed).UpdateAppliedExemptions()
            CType(STATE, CalcTypeState).UpdateStateExemptionsTaxCredit()

        End Set
    End Property

    Friend ReadOnly Property ActualNumDepandent() As Integer
        Get
            Dim ExceptionNumber As Integer = 0
            ' Own exemptions are added to dependents: one for Single, Separate or Household, two
            ' for Joint, and none for any other status. For example, Joint with 2 dependents gives
            ' 4.
            Select Case FillingStatusID
                Case TaxFilingStatus.Single, TaxFilingStatus.Seperate, TaxFilingStatus.Household
                    ExceptionNumber = 1
                Case TaxFilingStatus.Joint
                    ExceptionNumber = 2
            End Select
            Return NumDepandent_ + ExceptionNumber
        End Get
    End Property

    Friend Property Name() As String
        Get
            Return Name_
        End Get
        Set(ByVal value As String)
            Name_ = value 
            ' Name, Gender and DOB only notify the pension calculation and leave the tax
            ' calculators untouched.
            CaseManager_.PensionValueBO.PensionerValueChange()
        End Set
    End Property

    Friend Property Gender() As Integer
        Get
            Return Gender_
        End Get
        Set(ByVal value As Integer)
            Gender_ = value
            CaseManager_.PensionValueBO.PensionerValueChange()
        End Set
    End Property

    Friend Property DOB() As Date
        Get
            Return DOB_
        End Get
        Set(ByVal value As Date)
            DOB_ = value
            CaseManager_.PensionValueBO.PensionerValueChange()

        End Set
    End Property

    Friend Property Age() As Integer
        Get
            Return Age_
        End Get
        Set(ByVal value As Integer)
            Age_ = value
            ' Each of the age, blind, disable, education and other setters reruns the federal
            ' additional standard deduction and the state exemption credit.
            CType(FED, CalcTypeFed).UpdateAdditionalStandardDeduction()
            CType(STATE, CalcTypeState).UpdateStateExemptionsTaxCredit()

        End Set
    End Property

    Friend Property Blind() As Integer
        Get
            Return Blind_
        End Get
        Set(ByVal value As Integer)
            Blind_ = value
            CType(FED, CalcTypeFed).UpdateAdditionalStandardDeduction()
            CType(STATE, CalcTypeState).UpdateStateExemptionsTaxCredit()

        End Set
    End Property

    Friend Property Disable() As Integer
        Get
            Return Disable_
        End Get
        Set(ByVal value As Integer)
            Disable_ = value
            CType(FED, CalcTypeFed).UpdateAdditionalStandardDeduction()
            CType(STATE, CalcTypeState).UpdateStateExemptionsTaxCredit()

        End Set
    End Property

    Friend Property Education() As Integer
        Get
            Return Education_
        End Get
        Set(ByVal value As Integer)
            Education_ = value
            CType(FED, CalcTypeFed).UpdateAdditionalStandardDeduction()
            CType(STATE, CalcTypeState).UpdateStateExemptionsTaxCredit()

        End Set
    End Property

    Friend Property Other() As Integer
        Get
            Return Other_
        End Get
        Set(ByVal value As Integer)
            Other_ = value
            CType(FED, CalcTypeFed).UpdateAdditionalStandardDeduction()
            CType(STATE, CalcTypeState).UpdateStateExemptionsTaxCredit()
        End Set
    End Property

    Friend Property OverNights() As Integer
        Get
            Return OverNights_
        End Get
        Set(ByVal value As Integer)
            OverNights_ = value
            ' Setting overnights recomputes the percentage and EnableShare from the case-wide
            ' total.
            CalcOverNightsPercentage()
        End Set
    End Property

    Friend Property OverNightsPercentage() As Double
        Get
            Return OverNightsPercentage_
        End Get

        Set(ByVal value As Double)
            ' Setting the percentage directly leaves EnableShare unchanged.
            OverNightsPercentage_ = value

        End Set

    End Property

    Private Sub CalcOverNightsPercentage()
        ' With a total of zero, the percentage and EnableShare both keep their previous values.
        Dim TotalOverNights As Integer = CaseManager_.TotalOverNights
        If TotalOverNights > 0 Then
            ' The percentage is rounded to two places through Format. For example, 100 of 365
            ' overnights gives 27.40.
            OverNightsPercentage_ = Format(OverNights / TotalOverNights * 100, "0.00")
            If TypeOf (Me) Is PartyPayor Then
                ' A payor can share only above 28 percent and a receiver only at or below 72
                ' percent, so 27.40 disables sharing for a payor but allows it for a receiver.
                EnableShare_ = OverNightsPercentage_ > 28
            Else
                EnableShare_ = OverNightsPercentage_ <= 72
            End If
        End If
    End Sub

    Friend Property HealthExp() As Integer
        Get
            Return HealthExp_
        End Get
        Set(ByVal value As Integer)
            ' HealthExp and ChildExp trigger no recalculation; GetExpPaid reads them when it is
            ' called.
            HealthExp_ = value
        End Set
    End Property

    Friend Property ChildExp() As Integer
        Get
            Return ChildExp_
        End Get
        Set(ByVal value As Integer)
            ChildExp_ = value
        End Set
    End Property

    Friend ReadOnly Property EnableShare() As Boolean
        Get
            Return EnableShare_
        End Get

    End Property

    Friend WriteOnly Property FICADeductionAmount() As Double
        Set(ByVal value As Double)
            FICADeduction_ = value
        End Set
    End Property

    Protected ReadOnly Property GetColumnName() As String
        Get
            Dim ColName As String = "PayorValue"
            ' Data-item rows hold one value column per party: ReceiverValue for a receiver and
            ' PayorValue otherwise.
            If TypeOf (Me) Is PartyReceiver Then
                ColName = "ReceiverValue"
            End If
            Return ColName
        End Get
    End Property

    Friend Function GetExpPaid(ByVal NumberOfChildren As Integer) As Integer
        'Return allowed expenses paid.
        Dim TotalPaid As Integer = 0 'Total expence paid.
        Dim NetChildCareExp As Integer = CalcNetChildCareExp(NumberOfChildren) 'Net childcare expense after credit.
        ' The result is the weekly childcare cost after the credit plus HealthExp_.
        TotalPaid = NetChildCareExp + HealthExp_
        Return TotalPaid
    End Function

    Private Function CalcNetChildCareExp(ByVal NumberOfChildren As Integer) As Integer
        Dim NetChildCareExp As Integer = 0 'Net childcare expense after credit.
        Dim ChildCareCreditAmt As Integer = 0 'Child care paid per year.
        Dim ChildCareCreditAllowed As Integer = 0 'Child care tax credit.
        ' ChildExp is treated as weekly and multiplied by 52 to get the annual amount the credit
        ' table expects.
        ChildCareCreditAmt = ChildExp * 52 ' Convert amount per year. 
        ChildCareCreditAllowed = 0
        With CaseManager_.TaxYearData
            ' The credit is looked up from annual childcare, federal gross income and the child
            ' count, and it is zero when there are no children.
            ChildCareCreditAllowed = .GetCCTaxCredit(ChildCareCreditAmt, FED.GrossIncome, NumberOfChildren)
        End With

        NetChildCareExp = ChildExp
        If ChildCareCreditAllowed > 0 Then
            ' The annual credit is turned back into a rounded weekly amount. For example, ChildExp
            ' 100 with an annual credit of 1040 gives 20 per week, so the net is 80.
            ChildCareCreditAllowed = Format(ChildCareCreditAllowed / 52, "0") ' Convert to amount per week
            NetChildCareExp = NetChildCareExp - ChildCareCreditAllowed
        End If

        Return NetChildCareExp
    End Function

    Protected Friend Sub UpdateFICASelfEmploymentTax()
        Dim SEIncome As Double = 0
        Dim FICASEAmt As Double = 0
        Dim FICAItemDRV As DataRowView = CaseManager_.DataItemsObject.GetDataItemRow(DataItems.DataItem.SelfEmploymentIncome)
        ' A missing SelfEmploymentIncome row counts as zero income, which makes the tax zero.
        If FICAItemDRV IsNot Nothing Then
            SEIncome = FICAItemDRV(GetColumnName)
        End If
        If SEIncome <= 0 Then
            FICASEAmt = 0
        Else
            Dim AdjSelfEmpIncome As Integer = 0
            Dim FICAIncomeWithoutSE As Integer = 0
            With CaseManager_.TaxYearData
                FICAIncomeWithoutSE = FICA.GrossIncome - SEIncome
                AdjSelfEmpIncome = Format((SEIncome * (1 - 0.5 * .SelfEmploymentTaxRate)), "0")
                FICASEAmt = calcSelfEmpTax(AdjSelfEmpIncome, FICAIncomeWithoutSE)
            End With
            ' The stored amount is the FICA on all FICA income minus the FICA on that income
            ' without self-employment. For example, with rates 0.06 and 0.01 and a limit of
            ' 100000, a gross of 120000 with 30000 from self-employment gives 7200 − 6300 = 900.
            FICASEAmt = CalculateFICA(FICA.GrossIncome)
            FICASEAmt = FICASEAmt - CalculateFICA(FICA.GrossIncome - SEIncome)
        End If
        SelfEmploymentTax_ = Format(FICASEAmt, "0")
        ' The rounded amount is then written into this party's column of the HalfSelfEmploymentTax
        ' data item.
        UpdateHalfSelfEmploymentTax()
    End Sub

    Private Function calcSelfEmpTax(ByVal AdjSelfEmpIncome As Integer, ByVal FICAIncomeWithoutSE As Integer) As Integer
        Dim FICASEAmt1, FICASEAmt2 As Double
        FICASEAmt1 = 0
        FICASEAmt2 = 0
        With CaseManager_.TaxYearData
            If AdjSelfEmpIncome > 0 Then
                ' Medicare applies twice, for employee and employer, with no cap. The FICA part
                ' covers only the income left under the limit after non-self-employment income,
                ' and it is zero once that income already exceeds the limit.
                FICASEAmt1 = (2 * .MedicareRate * AdjSelfEmpIncome)
                If FICAIncomeWithoutSE <= .FICAIncomeLimit Then
                    If FICAIncomeWithoutSE + AdjSelfEmpIncome < .FICAIncomeLimit Then
                        FICASEAmt2 = (.FICARate + .FICAEmployerRate) * AdjSelfEmpIncome
                    Else
                        FICASEAmt2 = (.FICARate + .FICAEmployerRate) * (.FICAIncomeLimit - FICAIncomeWithoutSE)
                    End If
                End If
            End If
        End With
        calcSelfEmpTax = Format(FICASEAmt1 + FICASEAmt2, "0")
    End Function

    Private Sub UpdateHalfSelfEmploymentTax()

        Dim HSEIncomeRV As DataRowView = CaseManager.DataItemsObject.GetDataItemRow(DataItems.DataItem.HalfSelfEmploymentTax)
        If HSEIncomeRV IsNot Nothing Then
            HSEIncomeRV(GetColumnName) = SelfEmploymentTax
        End If

    End Sub


    Private Function CalculateFICA(ByVal IncomeAmount As Double) As Double

        Dim FICA As Double = 0
        With CaseManager_.TaxYearData
            ' Up to the limit, both rates apply to all income; above it, the FICA rate is capped
            ' at the limit while Medicare still applies to everything. With rates 0.06 and 0.01
            ' and a limit of 100000, 50000 gives 3500 and 120000 gives 6000 + 1200 = 7200.
            If IncomeAmount <= .FICAIncomeLimit Then
                FICA = IncomeAmount * (.FICARate + .MedicareRate)
            Else
                FICA = .FICAIncomeLimit * .FICARate + IncomeAmount * .MedicareRate
            End If
        End With
        Return Format(FICA, "0")

    End Function

    Friend Sub UpdateFICADedcution()
        Dim FICAIncome, FICAAmount As Double
        Dim FICAItemDRV As DataRowView = CaseManager_.DataItemsObject.GetDataItemRow(DataItems.DataItem.SelfEmploymentIncome)
        FICAIncome = 0
        FICAAmount = 0
        'Check for nothing
        If FICAItemDRV IsNot Nothing Then
            FICAIncome = FICAItemDRV(GetColumnName)
        End If
        ' The deduction is FICA on gross FICA income plus the self-employment tax last stored by
        ' UpdateFICASelfEmploymentTax, rounded to whole units.
        FICAAmount = CalculateFICA(FICA.GrossIncome) + SelfEmploymentTax
        FICADeductionAmount = Format(FICAAmount, "0")
    End Sub



    ''' <summary>
    ''' Sums this party's column over the items FedFicaStateDataItems returns for
    ''' Category.Income.
    ''' </summary>
    Private Function TotalGrossIncome() As Double
        Dim DV As DataView = CaseManager_.DataItemsObject.FedFicaStateDataItems(Category.Income)
        Dim TotalIncomeAmount As Double = 0
        Dim i As Integer = 0
        For i = 0 To DV.Count - 1
            ' The running sum is rounded to two decimals after each row, and an empty view yields
            ' 0.
            TotalIncomeAmount = Format(TotalIncomeAmount + DV(i).Item(GetColumnName), "0.00")
        Next
        Return TotalIncomeAmount
    End Function

End Class
