Imports System.ComponentModel
Imports System.Xml
Imports ElbeZa.SupportNY.Common

''' <summary>
''' Holds one party's annual income amounts for one worksheet (Income tab). Mandatory income is
''' items 1 to 5 (gross income, investment income, income from other sources, former income
''' voluntarily reduced, self-employment deductions); items 6 to 9 are non-mandatory. Any amount
''' or TBD change raises GrossIncomeChanged.
''' </summary>
Public Class SpouseIncome

    Implements ISpousalWSXML
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Shared case manager: it is passed to every income amount, supplies the XML writer used by
    ''' SaveData, and its LoadingData flag decides in Incomes_Changed whether PropertyChanged is
    ''' raised.
    ''' </summary>
    Dim Manager_ As CaseManager
    Dim Party_ As Party
    ''' <summary>
    ''' Raised from Incomes_Changed on every amount or TBD change of any of the eighteen income
    ''' lines, including while the manager is loading data, when PropertyChanged is held back. Being
    ''' Friend, only code in the same assembly can handle it.
    ''' </summary>
    Friend Event GrossIncomeChanged()

#Region " Incomes "

    ''' <summary>
    ''' WithEvents is what lets the Handles clause on Incomes_Changed subscribe to each line's
    ''' AmountChanged and TBDChanged. These fields are only assigned in the constructor, so the
    ''' subscriptions are fixed for the object's lifetime.
    ''' </summary>
    Private WithEvents Salaries_Wages_Commissions_ As SupportNYCalcAmount
    Private WithEvents Investment_ As SupportNYCalcAmount
    Private WithEvents DeferredCompensation_ As SupportNYCalcAmount
    Private WithEvents WorkersCompensation_ As SupportNYCalcAmount
    Private WithEvents DisabilityInsuranceBenefits_ As SupportNYCalcAmount
    Private WithEvents UnemploymentCompensation_ As SupportNYCalcAmount
    Private WithEvents SocialSecurityRetirement_ As SupportNYCalcAmount
    Private WithEvents Veterans_ As SupportNYCalcAmount
    Private WithEvents Pensions_ As SupportNYCalcAmount
    Private WithEvents Fellowship_ As SupportNYCalcAmount
    Private WithEvents Annuities_Incometrusts_ As SupportNYCalcAmount
    Private WithEvents SeverancePay_ As SupportNYCalcAmount
    Private WithEvents Depreciation_ As SupportNYCalcAmount
    Private WithEvents ValueofInKindBenefits_ As SupportNYCalcAmount
    Private WithEvents NonIncomeProducingAssets_ As SupportNYCalcAmount
    Private WithEvents EmploymentBenefits_ As SupportNYCalcAmount
    Private WithEvents FringeBenefits_ As SupportNYCalcAmount
    Private WithEvents FriendsOrRelativesMoney_ As SupportNYCalcAmount

    ''' <summary>
    ''' All eighteen lines are created here with the Annual convert type, matching the annual
    ''' amounts this class holds. Because the WithEvents fields are assigned here, Incomes_Changed
    ''' is wired to each line as soon as it is assigned.
    ''' </summary>
    Public Sub New(ByVal Manager As CaseManager, ByVal PartyBO As Party)
        Manager_ = Manager
        Party_ = PartyBO
        Salaries_Wages_Commissions_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        Investment_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        DeferredCompensation_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        WorkersCompensation_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        DisabilityInsuranceBenefits_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        UnemploymentCompensation_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        SocialSecurityRetirement_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        Veterans_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        Pensions_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        Fellowship_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        Annuities_Incometrusts_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        SeverancePay_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        Depreciation_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        ValueofInKindBenefits_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        NonIncomeProducingAssets_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        EmploymentBenefits_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        FringeBenefits_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        FriendsOrRelativesMoney_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
    End Sub

    ''' <summary>
    ''' Raised only for the five derived totals listed in Incomes_Changed. The eighteen line
    ''' properties return the same objects for the object's whole life, so they never need a
    ''' notification.
    ''' </summary>
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

    ''' <summary>
    ''' Returns the live line object, not a copy of its value. A caller that sets its Amount
    ''' triggers Incomes_Changed, which refreshes the totals.
    ''' </summary>
    Public ReadOnly Property Salaries_Wages_Commissions() As SupportNYCalcAmount
        Get
            Return Salaries_Wages_Commissions_
        End Get
    End Property

    Public ReadOnly Property Investment() As SupportNYCalcAmount
        Get
            Return Investment_
        End Get
    End Property

    Public ReadOnly Property DeferredCompensation() As SupportNYCalcAmount
        Get
            Return DeferredCompensation_
        End Get
    End Property

    Public ReadOnly Property WorkersCompensation() As SupportNYCalcAmount
        Get
            Return WorkersCompensation_
        End Get
    End Property

    Public ReadOnly Property DisabilityInsuranceBenefits() As SupportNYCalcAmount
        Get
            Return DisabilityInsuranceBenefits_
        End Get
    End Property

    Public ReadOnly Property UnemploymentCompensation() As SupportNYCalcAmount
        Get
            Return UnemploymentCompensation_
        End Get
    End Property

    Public ReadOnly Property SocialSecurityRetirement() As SupportNYCalcAmount
        Get
            Return SocialSecurityRetirement_
        End Get
    End Property

    Public ReadOnly Property Veterans() As SupportNYCalcAmount
        Get
            Return Veterans_
        End Get
    End Property

    Public ReadOnly Property Pensions() As SupportNYCalcAmount
        Get
            Return Pensions_
        End Get
    End Property

    Public ReadOnly Property Fellowship() As SupportNYCalcAmount
        Get
            Return Fellowship_
        End Get
    End Property

    Public ReadOnly Property Annuities_Incometrusts() As SupportNYCalcAmount
        Get
            Return Annuities_Incometrusts_
        End Get
    End Property

    Public ReadOnly Property SeverancePay() As SupportNYCalcAmount
        Get
            Return SeverancePay_
        End Get
    End Property

    Public ReadOnly Property Depreciation() As SupportNYCalcAmount
        Get
            Return Depreciation_
        End Get
    End Property

    Public ReadOnly Property ValueofInKindBenefits() As SupportNYCalcAmount
        Get
            Return ValueofInKindBenefits_
        End Get
    End Property

    Public ReadOnly Property NonIncomeProducingAssets() As SupportNYCalcAmount
        Get
            Return NonIncomeProducingAssets_
        End Get
    End Property

    Public ReadOnly Property EmploymentBenefits() As SupportNYCalcAmount
        Get
            Return EmploymentBenefits_
        End Get
    End Property

    Public ReadOnly Property FringeBenefits() As SupportNYCalcAmount
        Get
            Return FringeBenefits_
        End Get
    End Property

    Public ReadOnly Property FriendsOrRelativesMoney() As SupportNYCalcAmount
        Get
            Return FriendsOrRelativesMoney_
        End Get
    End Property

    ''' <summary>Item 3: income from other sources (a to i).</summary>
    Public ReadOnly Property OtherSourceIncome() As Long
        Get
            ' Sums the nine "other source" lines. Depreciation and ValueofInKindBenefits are left
            ' out because they count under SelfEmploment, and SeverancePay because TotalMandatory
            ' adds it directly. Example: DeferredCompensation 1,000 plus Pensions 12,000, with the
            ' rest 0, gives 13,000.
            Return DeferredCompensation_.GetAmount + WorkersCompensation_.GetAmount + DisabilityInsuranceBenefits_.GetAmount + UnemploymentCompensation_.GetAmount + SocialSecurityRetirement_.GetAmount + Veterans_.GetAmount + Pensions_.GetAmount + Fellowship_.GetAmount + Annuities_Incometrusts_.GetAmount
        End Get
    End Property

    ''' <summary>Item 5: self-employment deductions (depreciation, entertainment and travel).</summary>
    Public ReadOnly Property SelfEmploment() As Long
        Get
            ' Adds the two lines as positive values. ValueofInKindBenefits is the line printed
            ' under the "Entertainment" tag. Example: Depreciation 1,000 plus 500 gives 1,500, and
            ' that amount is added into TotalMandatory.
            Return Depreciation_.GetAmount + ValueofInKindBenefits_.GetAmount
        End Get
    End Property

    Public ReadOnly Property TotalMandatory() As Long
        Get
            ' Counts each of the fourteen mandatory lines exactly once: Salaries, Investment and
            ' SeverancePay directly, plus the nine in OtherSourceIncome and the two in
            ' SelfEmploment. SeverancePay is the line printed as "FormerIncome". Example: 50,000 +
            ' 2,000 + 0 + 13,000 + 1,500 = 66,500.
            Return Salaries_Wages_Commissions_.GetAmount + Investment_.GetAmount + SeverancePay_.GetAmount + OtherSourceIncome + SelfEmploment
        End Get
    End Property

    Public ReadOnly Property TotalNonMandatory() As Long
        Get
            ' Items 6 to 9: the four lines that are not part of TotalMandatory, so every income
            ' line is counted in exactly one of the two totals.
            Return NonIncomeProducingAssets_.GetAmount + EmploymentBenefits_.GetAmount + FringeBenefits_.GetAmount + FriendsOrRelativesMoney_.GetAmount
        End Get
    End Property

    ''' <summary>Item 10: gross annual income.</summary>
    Public ReadOnly Property Total() As Integer
        Get
            ' Both totals are Long, but the result is narrowed with CInt. A sum above Integer's
            ' range (2,147,483,647) throws an OverflowException here instead of wrapping. Example:
            ' 66,500 mandatory plus 4,000 non-mandatory gives 70,500.
            Return CInt(TotalMandatory + TotalNonMandatory)
        End Get
    End Property

#End Region

#Region " Function "

    ''' <summary>
    ''' Writes an "income" element using the manager's shared writer. The children fall between the
    ''' start and end tags only if each SaveCompElement writes to that same writer. Element names
    ''' mix upper and lower case, and XML names are case-sensitive, so any reader must use exactly
    ''' these spellings.
    ''' </summary>
    Public Sub SaveData() Implements ISpousalWSXML.SaveData
        Dim xmlOut As XmlTextWriter = Manager_.TextWriter
        xmlOut.WriteStartElement("income")
        Salaries_Wages_Commissions_.SaveCompElement("salaries_wages_commissions")
        Investment_.SaveCompElement("Investment")
        DeferredCompensation_.SaveCompElement("DeferredCompensation")
        WorkersCompensation_.SaveCompElement("workerscompensation")
        DisabilityInsuranceBenefits_.SaveCompElement("disabilityinsurancebenefits")
        UnemploymentCompensation_.SaveCompElement("unemploymentcompensation")
        SocialSecurityRetirement_.SaveCompElement("socialsecurityretirement")
        Veterans_.SaveCompElement("Veterans")
        Pensions_.SaveCompElement("pensions")
        Fellowship_.SaveCompElement("Fellowship")
        Annuities_Incometrusts_.SaveCompElement("annuities_incometrusts")
        SeverancePay_.SaveCompElement("severancepay")
        Depreciation_.SaveCompElement("Depreciation")
        ValueofInKindBenefits_.SaveCompElement("valueofinkindbenefits")
        NonIncomeProducingAssets_.SaveCompElement("NonIncomeProducingAssets")
        EmploymentBenefits_.SaveCompElement("EmploymentBenefits")
        FringeBenefits_.SaveCompElement("FringeBenefits")
        FriendsOrRelativesMoney_.SaveCompElement("FriendsOrRelativesMoney")
        xmlOut.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Copies only each line's Amount from the other object, not its TBD state or any other field
    ''' of the line. Each assignment that raises AmountChanged goes through Incomes_Changed, so one
    ''' import can raise GrossIncomeChanged once per changed line. A Nothing argument fails on the
    ''' first read.
    ''' </summary>
    Friend Sub ImportData(ByVal IncomeBO As SpouseIncome)
        With IncomeBO
            Salaries_Wages_Commissions_.Amount = .Salaries_Wages_Commissions.Amount
            Investment_.Amount = .Investment.Amount
            DeferredCompensation_.Amount = .DeferredCompensation.Amount
            WorkersCompensation_.Amount = .WorkersCompensation.Amount
            DisabilityInsuranceBenefits_.Amount = .DisabilityInsuranceBenefits.Amount
            UnemploymentCompensation_.Amount = .UnemploymentCompensation.Amount
            SocialSecurityRetirement_.Amount = .SocialSecurityRetirement.Amount
            Veterans_.Amount = .Veterans.Amount
            Pensions_.Amount = .Pensions.Amount
            Fellowship_.Amount = .Fellowship.Amount
            Annuities_Incometrusts_.Amount = .Annuities_Incometrusts.Amount
            SeverancePay_.Amount = .SeverancePay.Amount
            Depreciation_.Amount = .Depreciation.Amount
            ValueofInKindBenefits_.Amount = .ValueofInKindBenefits.Amount
            NonIncomeProducingAssets_.Amount = .NonIncomeProducingAssets.Amount
            EmploymentBenefits_.Amount = .EmploymentBenefits.Amount
            FringeBenefits_.Amount = .FringeBenefits.Amount
            FriendsOrRelativesMoney_.Amount = .FriendsOrRelativesMoney.Amount
        End With
    End Sub

    ''' <summary>
    ''' One handler for all thirty-six events, AmountChanged and TBDChanged on each of the eighteen
    ''' lines. A new income line must have both of its events added to this Handles list, or the
    ''' totals will not refresh when that line changes.
    ''' </summary>
    Private Sub Incomes_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Salaries_Wages_Commissions_.AmountChanged, Salaries_Wages_Commissions_.TBDChanged, Investment_.AmountChanged, Investment_.TBDChanged, DeferredCompensation_.AmountChanged, DeferredCompensation_.TBDChanged, WorkersCompensation_.AmountChanged, WorkersCompensation_.TBDChanged, DisabilityInsuranceBenefits_.AmountChanged, DisabilityInsuranceBenefits_.TBDChanged, UnemploymentCompensation_.AmountChanged, UnemploymentCompensation_.TBDChanged, SocialSecurityRetirement_.AmountChanged, SocialSecurityRetirement_.TBDChanged, Veterans_.AmountChanged, Veterans_.TBDChanged, Pensions_.AmountChanged, Pensions_.TBDChanged, Fellowship_.AmountChanged, Fellowship_.TBDChanged, Annuities_Incometrusts_.AmountChanged, Annuities_Incometrusts_.TBDChanged, SeverancePay_.AmountChanged, SeverancePay_.TBDChanged, Depreciation_.AmountChanged, Depreciation_.TBDChanged, ValueofInKindBenefits_.AmountChanged, ValueofInKindBenefits_.TBDChanged, NonIncomeProducingAssets_.AmountChanged, NonIncomeProducingAssets_.TBDChanged, EmploymentBenefits_.AmountChanged, EmploymentBenefits_.TBDChanged, FringeBenefits_.AmountChanged, FringeBenefits_.TBDChanged, FriendsOrRelativesMoney_.AmountChanged, FriendsOrRelativesMoney_.TBDChanged
        RaiseEvent GrossIncomeChanged()
        ' While the manager reports LoadingData, bound views receive no PropertyChanged for the
        ' totals, even though GrossIncomeChanged has already fired.
        If Not Manager_.LoadingData Then
            ' These strings must match the total property names exactly, including the spelling
            ' "SelfEmploment". Listeners match properties by name, so a renamed property would
            ' silently stop refreshing.
            For Each Name As String In New String() {"OtherSourceIncome", "SelfEmploment", "TotalMandatory", "TotalNonMandatory", "Total"}
                NotifyPropertyChanged(Name)
            Next
        End If
    End Sub

    ''' <summary>Print tags of the income lines and totals; an unknown tag throws.</summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            ' Starting at Nothing is what lets the check at the end detect a tag that matched no
            ' case. Print tags differ from the XML element names; for example, "FormerIncome"
            ' reads SeverancePay_, "Entertainment" reads ValueofInKindBenefits_ and "NIPA" reads
            ' NonIncomeProducingAssets_.
            GetFieldData = Nothing
            Select Case FieldName
                Case "Salaries" : GetFieldData = Salaries_Wages_Commissions_.GetPrintAmount
                Case "Investment" : GetFieldData = Investment_.GetPrintAmount
                Case "DeferredComp" : GetFieldData = DeferredCompensation_.GetPrintAmount
                Case "WorkersComp" : GetFieldData = WorkersCompensation_.GetPrintAmount
                Case "DisabilityIns" : GetFieldData = DisabilityInsuranceBenefits_.GetPrintAmount
                Case "Unemployment" : GetFieldData = UnemploymentCompensation_.GetPrintAmount
                Case "SSBenefits" : GetFieldData = SocialSecurityRetirement_.GetPrintAmount
                Case "Veterans" : GetFieldData = Veterans_.GetPrintAmount
                Case "Pensions" : GetFieldData = Pensions_.GetPrintAmount
                Case "Fellowship" : GetFieldData = Fellowship_.GetPrintAmount
                Case "Annuities" : GetFieldData = Annuities_Incometrusts_.GetPrintAmount
                Case "FormerIncome" : GetFieldData = SeverancePay_.GetPrintAmount
                Case "Depreciation" : GetFieldData = Depreciation_.GetPrintAmount
                Case "Entertainment" : GetFieldData = ValueofInKindBenefits_.GetPrintAmount
                Case "NIPA" : GetFieldData = NonIncomeProducingAssets_.GetPrintAmount
                Case "EmpBenefits" : GetFieldData = EmploymentBenefits_.GetPrintAmount
                Case "FringeBenefits" : GetFieldData = FringeBenefits_.GetPrintAmount
                Case "FriendsMoney" : GetFieldData = FriendsOrRelativesMoney_.GetPrintAmount
                ' The derived totals are formatted here, not by a line object. The part before the
                ' semicolon covers zero and positive values, so 13,000 prints as "$13,000". The
                ' part after it is used for negative values.
                Case "OtherSource" : GetFieldData = Format(OtherSourceIncome, "$#,##0;($-#,##0)")
                Case "SelfEmp" : GetFieldData = Format(SelfEmploment, "$#,##0;($-#,##0)")
                Case "TotalMandatory" : GetFieldData = Format(TotalMandatory, "$#,##0;($-#,##0)")
                Case "TotalNonMandatory" : GetFieldData = Format(TotalNonMandatory, "$#,##0;($-#,##0)")
                ' Total is an Integer, but it uses the same format string as the Long totals, so
                ' 70,500 prints as "$70,500".
                Case "Total" : GetFieldData = Format(Total, "$#,##0;($-#,##0)")
            End Select
            ' An unknown tag leaves the result Nothing and throws here. A matched line whose
            ' GetPrintAmount returned Nothing would throw the same message, because the check
            ' cannot tell the two cases apart.
            If GetFieldData Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
        End Get
    End Property

#End Region

End Class
