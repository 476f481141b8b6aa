' Models one party in a child-support worksheet case. It holds the party's taxable income,
' non-taxable income, gross and AGI adjustments, alimony received, withholding allowances, child
' care and health care, and derives adjusted gross income, net income, income share and support
' obligation from them. Change events from these components go through handlers that, unless the
' manager is loading data, call derived-class hooks and recompute tax withheld, which is written
' back into the AGI adjustments. Derived classes supply the combined figures across parties, such
' as net combined income, basic support and combined care costs. Save writes everything into one
' party_data XML element, and GetPartyFieldData maps short field keys to print strings.
Imports System.Xml
Imports System.Windows.Forms
Imports ElbeZa.CIS.Common

Public MustInherit Class Party

#Region " Name Constants "
	''' <summary>
	''' These are the keys GetPartyFieldData matches against. Changing a value changes which print
	''' request string reaches that case.
	''' </summary>
	Const GTI As String = "gti"
	Const GTI_Year As String = "gtiYr"
	Const Mand_Ret_Cont As String = "mrc"
	Const Ali_Paid As String = "AliPd"
	Const Ali_Recieved As String = "AliRc"
	Const AGI As String = "agi"
	Const WithHolding As String = "WH"
	Const Prior_CSO As String = "priCSO"
	Const Mand_UnionDues As String = "MUD"
	Const NetTaxIncome As String = "NetTaxIncome"
	Const NonTaxIncome As String = "NonTaxIncome"

	Const c_NetIncome As String = "NetIncome"
	Const combNetIncome As String = "combNetIn"
	Const PercentIncome As String = "PerIncome"
	Const CS_Amt As String = "CSAmt"
	Const Child_Care As String = "CC"
	Const HealthInsPre As String = "HIP"
	Const HealthCareExp As String = "HCExp"
	Const ExtExp As String = "ExtExp"
	Const GovBenefit As String = "GovBenefit"
	Const TotalCSAmt As String = "TotCSAmt"
	Const SupportObligation As String = "SupOblig"

	Const Child_Care_Paid As String = "CCPaid"
	Const HealthInsPrePaid As String = "HIPPaid"
	Const HealthCareExpPaid As String = "HCExpPaid"
	Const ExtExpPaid As String = "ExtExpPaid"

	Const Allowances As String = "Allow"
	Const Marital As String = "MS"
	Const Tax_IXH As String = "chkIXH"
	Const Tax_CirE As String = "chkCirE"
	Const Tax_Other As String = "chkOther"
	Private Const SelfEmpTaxHalf_Year As String = "HalfSelfEmpTaxYr"

#End Region

#Region "Mendatory Declarations "

	''' <summary>
	''' The shared manager supplies the LoadingData flag that gates every recalculation, the dirty
	''' flag, the data provider for tax and support tables, the XML writer and the print helper.
	''' </summary>
	Private Manager_ As CaseManager
	''' <summary>
	''' The worksheet is passed to each component. ChildOver12SupportAdjustmentAmount reads its
	''' CaseInfo.AutomaticAdjust flag.
	''' </summary>
	Protected WorksheetBO_ As Worksheet
	''' <summary>
	''' These are declared WithEvents so the Handles clauses below receive their DataChanged and
	''' AmountChanged events.
	''' </summary>
	Private WithEvents TaxableIncome_ As TaxableIncome
	Private WithEvents NonTaxableIncome_ As NonTaxableIncome
	Private WithEvents GrossTaxableAdjustment_ As GrossTaxableAdjustments
	Private WithEvents AGIAdjustment_ As AGIAdjustments
	Private WithEvents AlimonyRecd_ As CISCalcAmount

	''' <summary>
	''' A new party starts as Single. TaxMethod_ starts at the Integer default of 0 until it is set
	''' or loaded.
	''' </summary>
	Private MaritalFilingStatus_ As Integer = Common.MaritalFilingType.Single
	Private TaxMethod_ As Integer
	Private AutoCalcAllowence_ As Boolean = True

	Private WithEvents NumOfWitholdingAllowances_ As CISNumericAmount
	Private WithEvents ChildCareMain_ As ChildCare
	Private WithEvents HealthCareMain_ As HealthCare

	''' <summary>
	''' These events re-raise AlimonyRecd_.AmountChanged and
	''' GrossTaxableAdjustment_.AlimonyPaidChanged to outside listeners, but only while the manager
	''' is not loading data.
	''' </summary>
	Friend Event AlimonyRecdChanged()
	Friend Event AlimonyPaidChanged()

#End Region

#Region " Constructor "

	''' <summary>
	''' Every component is built on the same manager and worksheet. ChildCare also receives this
	''' party, and the allowance count starts at 1.
	''' </summary>
	Public Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet)
		Manager_ = Manager
		WorksheetBO_ = WorksheetBO
		TaxableIncome_ = New TaxableIncome(Manager_, WorksheetBO_)
		NonTaxableIncome_ = New NonTaxableIncome(Manager_, WorksheetBO_)
		GrossTaxableAdjustment_ = New GrossTaxableAdjustments(Manager_, WorksheetBO_)
		AGIAdjustment_ = New AGIAdjustments(Manager_, WorksheetBO_)
		AlimonyRecd_ = New CISCalcAmount(Manager_)

		NumOfWitholdingAllowances_ = New CISNumericAmount(Manager)
		NumOfWitholdingAllowances_.Amount = 1
		ChildCareMain_ = New ChildCare(Manager_, Me)
		HealthCareMain_ = New HealthCare(Manager_)
	End Sub

#End Region

#Region "Income Related properties / methods"

	''' <summary>
	''' The dirty flag lives on the manager. When no manager is present, setting it does nothing.
	''' </summary>
	Protected WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			If (Not Manager_ Is Nothing) Then
				Manager_.MarkDirty = Value
			End If
		End Set
	End Property

	Public ReadOnly Property TaxableIncome() As TaxableIncome
		Get
			Return TaxableIncome_
		End Get
	End Property

	Public ReadOnly Property NonTaxableIncome() As NonTaxableIncome
		Get
			Return NonTaxableIncome_
		End Get
	End Property

	Public ReadOnly Property GrossTaxableAdjustment() As GrossTaxableAdjustments
		Get
			Return GrossTaxableAdjustment_
		End Get
	End Property

	Public ReadOnly Property AGIAdjustment() As AGIAdjustments
		Get
			Return AGIAdjustment_
		End Get
	End Property

	Public ReadOnly Property AlimonyRecd() As CISCalcAmount
		Get
			Return AlimonyRecd_
		End Get
	End Property

	''' <summary>
	''' The result is gross taxable income plus alimony received minus the gross taxable
	''' adjustments, stored as an Integer. For example, 1000 + 200 - 150 gives 1050. Both
	''' withholding methods and the custodial allowance thresholds use this figure.
	''' </summary>
	Public ReadOnly Property AdjustedGrossTaxableIncome() As Integer
		Get
			Dim Total As Integer = 0
			Total = (TaxableIncome_.GrossIncome + AlimonyRecd_.GetAmount _
								- GrossTaxableAdjustment_.Total)
			Return Total
		End Get
	End Property

	' For tax on those change yearly
	Public ReadOnly Property YearlyAdjustedGrossTaxableIncome() As Integer
		Get
			' The adjusted gross figure is computed the same way and then multiplied by
			' WEEKS_PER_YEAR before it is stored as an Integer. It is used only by the GTI_Year
			' print field.
			Dim Total As Integer = 0
			Total = (TaxableIncome_.GrossIncome + AlimonyRecd_.GetAmount _
								- GrossTaxableAdjustment_.Total) * VersionDataProvider.WEEKS_PER_YEAR
			Return Total
		End Get
	End Property

	''' <summary>
	''' The result is the derived class's net taxable income plus the gross of non-taxable income.
	''' It is the numerator of this party's income share.
	''' </summary>
	Public ReadOnly Property NetIncome() As Integer
		Get
			Dim Total As Integer = 0
			Total = NetTaxableIncome + Me.NonTaxableIncome.GrossIncome
			Return Total
		End Get
	End Property

#End Region

#Region "Property Definitions "

	Public Property MaritalFilingStatus() As Integer
		' Updates adjustment automatically when marital status changes
		Get
			Return MaritalFilingStatus_
		End Get
		Set(ByVal Value As Integer)
			' Setting the same value is a no-op, so it neither marks the case dirty nor triggers
			' recalculation.
			If (MaritalFilingStatus_ <> Value) Then
				MaritalFilingStatus_ = Value
				MarkDirty = True

				' While data is loading, the stored tax method is kept exactly as loaded. Outside
				' loading, Single turns CirE into IXH, and either married status turns IXH into
				' CirE. TaxMethod_ is written directly, so TaxMethodChanged does not fire for this
				' swap.
				If Not Manager_.LoadingData Then
					Select Case MaritalFilingStatus_
						Case Common.MaritalFilingType.Single
							If TaxMethod = Common.TaxMethodType.CirE Then
								TaxMethod_ = Common.TaxMethodType.IXH
							End If
						Case Common.MaritalFilingType.MarriedJointly, Common.MaritalFilingType.MarriedSeparately
							If TaxMethod = Common.TaxMethodType.IXH Then
								TaxMethod_ = Common.TaxMethodType.CirE
							End If
					End Select

					' The derived hook runs before withholding is recomputed, so anything it
					' changes is seen by the recomputation.
					OnMaritalStatusChanged()
					CalculateFedStateLocalTaxWH()
				End If

			End If
		End Set
	End Property

	Public Property TaxMethod() As Integer
		Get
			Return TaxMethod_
		End Get
		Set(ByVal Value As Integer)
			' An actual change marks the case dirty. Outside loading, it then calls the derived
			' hook and recomputes withholding for the new method.
			If (TaxMethod_ <> Value) Then
				TaxMethod_ = Value
				MarkDirty = True

				If Not Manager_.LoadingData Then
					TaxMethodChanged()
					CalculateFedStateLocalTaxWH()

				End If
			End If
		End Set
	End Property

	Public Property AutoCalcAllowence() As Boolean
		Get
			Return AutoCalcAllowence_
		End Get
		Set(ByVal Value As Boolean)
			' Toggling the flag only notifies the derived class. It does not recalculate
			' allowances here; CalculateWitholdingAsCustodial and
			' CalculateWitholdingAsNonCustodial read the flag.
			If (AutoCalcAllowence_ <> Value) Then
				AutoCalcAllowence_ = Value
				MarkDirty = True

				If Not Manager_.LoadingData Then
					OnAutoCalcFlagChanged()
				End If
			End If
		End Set
	End Property

	Public ReadOnly Property NumOfWitholdingAllowances() As CISNumericAmount
		Get
			Return NumOfWitholdingAllowances_
		End Get
	End Property

	Public ReadOnly Property ChildCareMain() As ChildCare
		Get
			Return ChildCareMain_
		End Get
	End Property

	Public ReadOnly Property HealthCareMain() As HealthCare
		Get
			Return HealthCareMain_
		End Get
	End Property
#End Region

	Public ReadOnly Property TotalChildSupportAmount() As Integer
		Get
			Dim Total As Integer = 0
			' The sum is basic support plus combined child care, health premium, unreimbursed and
			' court health expenses, minus the government health benefit. For example, 500 + 100 +
			' 50 + 20 + 0 - 30 gives 640.
			Total = BasicChildSupportAmount + CombinedChildCareCost + CombinedHealthCarePremium + UnreimbursedHealthCareExp + CourtHealthCareExp - GovtHealthCareBenift
			Return Total
		End Get
	End Property

	Public MustOverride ReadOnly Property NetTaxableIncome() As Integer
	Public MustOverride ReadOnly Property NetCombinedIncome() As Integer

	Public ReadOnly Property IncomePercentageWithMain() As Double
		Get
			Dim Total As Double = 0
			' This party's NetIncome is taken as a percentage of the combined net income that the
			' derived class reports.
			Total = IncomePercentage(NetIncome, NetCombinedIncome)
			Return Total
		End Get
	End Property

	Protected ReadOnly Property IncomePercentage(ByVal Income As Integer, ByVal CombIncome As Integer) As Double
		Get
			Dim Total As Double = 0
			' A zero combined income yields 0 instead of dividing by zero. The Format call rounds
			' to two decimals through a string. For example, 1000 / 3000 * 100 gives "33.33",
			' which becomes 33.33.
			If CombIncome <> 0 Then
				Total = Format(Income / CombIncome * 100, "0.00")
			End If
			Return Total
		End Get
	End Property

	Public ReadOnly Property YearlyHalfSelfEmploymentTax() As Integer
		Get
			Dim halfSelfEmpTaxYr As Integer = 0
			' The division by 2 is floating point, and the weekly figure is scaled to a year
			' before it is stored as an Integer. The Format step then returns it through a "0"
			' string.
			halfSelfEmpTaxYr = SelfEmploymentTax / 2 * VersionDataProvider.WEEKS_PER_YEAR
			Return Format(halfSelfEmpTaxYr, "0")
		End Get
	End Property

	Public ReadOnly Property ChildSupportObligationAmount() As Integer
		Get
			Dim IncomePercent As Double
			Dim Total As Double = 0
			IncomePercent = IncomePercentageWithMain
			' The percentage is applied to the total and rounded to a whole number. For example, a
			' total of 640 at 40.00% gives 256.
			Total = TotalChildSupportAmount * IncomePercent / 100
			Return Format(Total, "0")
		End Get
	End Property

	Public MustOverride ReadOnly Property BasicChildSupportAmount() As Integer

	Public MustOverride ReadOnly Property CombinedHealthCarePremium() As Integer
	Public MustOverride ReadOnly Property UnreimbursedHealthCareExp() As Integer
	Public MustOverride ReadOnly Property CourtHealthCareExp() As Integer
	Public MustOverride ReadOnly Property GovtHealthCareBenift() As Integer
	Public MustOverride ReadOnly Property ChildCareCostWithODD() As CISCalcAmount
	Public MustOverride ReadOnly Property HealthCareWithODD() As HealthCare
	Public MustOverride ReadOnly Property CombinedChildCareCost() As Integer

#Region " Changed By"

	''' <summary>
	''' The business part of FICA income is scaled by DOUBLE_FICA_INCOME_FACTOR and rounded. The
	''' remaining non-business FICA income goes separately to the provider's calcSelfEmpTax, whose
	''' result is truncated to Integer by CInt.
	''' </summary>
	Private ReadOnly Property SelfEmploymentTax() As Integer
		Get
			Dim SE_Tax As Double = 0 'total Self-Employment tax 
			Dim FicaIncome As Integer
			Dim businessIncome As Integer
			Dim NetBusinessIncome As Integer 'send to create ODD for child 
			Dim NBI_25 As Integer

			FicaIncome = TaxableIncome.FicaIncome.Total
			businessIncome = CInt(TaxableIncome.FicaIncome.Business.GetAmount)
			NetBusinessIncome = FicaIncome - businessIncome
			NBI_25 = Format(businessIncome * VersionDataProvider.DOUBLE_FICA_INCOME_FACTOR, "0")

			SE_Tax = Manager_.DataProvider.calcSelfEmpTax(NBI_25, NetBusinessIncome)
			Return CInt(SE_Tax)
		End Get
	End Property

#End Region

	''' <summary>
	''' Withholding is not recomputed here. None of the withholding calculations read AGIAdjustment_
	''' or NonTaxableIncome_, and CalculateFedStateLocalTaxWH itself writes the withheld amount into
	''' AGIAdjustment_.
	''' </summary>
	Private Sub IncomeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
								Handles AGIAdjustment_.DataChanged, NonTaxableIncome_.DataChanged

		If Not Manager_.LoadingData Then
			OnIncomeChanged()
		End If

	End Sub

	''' <summary>
	''' Taxable income feeds every withholding input, so both the derived hook and the withholding
	''' recomputation run.
	''' </summary>
	Private Sub TaxableIncomeDataChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
								Handles TaxableIncome_.DataChanged

		If Not Manager_.LoadingData Then
			OnTaxableIncomeChanged()
			CalculateFedStateLocalTaxWH()
		End If

	End Sub

	''' <summary>
	''' Gross adjustments and alimony received change adjusted gross income.
	''' AlimonyRecd_.AmountChanged is also handled by OnAlimonyRecdChanged below.
	''' </summary>
	Private Sub AGIChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
									Handles GrossTaxableAdjustment_.DataChanged, _
												AlimonyRecd_.AmountChanged

		If Not Manager_.LoadingData Then
			OnTaxableIncomeChanged()
			CalculateFedStateLocalTaxWH()
		End If

	End Sub

	Private Sub OnAlimonyRecdChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
											Handles AlimonyRecd_.AmountChanged
		If Not Manager_.LoadingData Then
			RaiseEvent AlimonyRecdChanged()
		End If
	End Sub

	Private Sub OnAlimonyPaidChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
												Handles GrossTaxableAdjustment_.AlimonyPaidChanged
		If Not Manager_.LoadingData Then
			RaiseEvent AlimonyPaidChanged()
		End If
	End Sub

	''' <summary>
	''' The allowance count enters both the IXH lookup and the CirE allowance deductions, so any
	''' change recomputes withholding.
	''' </summary>
	Private Sub NumOfWitholdingAllowances__AmountChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumOfWitholdingAllowances_.AmountChanged
		If Not Manager_.LoadingData Then
			CalculateFedStateLocalTaxWH()
		End If
	End Sub

	''' <summary>
	''' The CirE initial value is overwritten at once by the stored method. Other and unknown
	''' methods leave the withheld amount as the user entered it. The update itself does not check
	''' LoadingData; only the follow-up OnIncomeChanged does.
	''' </summary>
	Friend Sub CalculateFedStateLocalTaxWH()
		Dim TMethod As Common.TaxMethodType = Common.TaxMethodType.CirE

		TMethod = CType(TaxMethod, Common.TaxMethodType)
		Select Case TMethod
			Case Common.TaxMethodType.IXH
				Dim Amt As Integer = 0
				Amt = GetIXHTaxWH()
				AGIAdjustment_.UpdateIncometaxWithheld(Amt)
			Case Common.TaxMethodType.CirE
				Dim Amt As Integer = 0
				Amt = GetCirETaxWH()
				AGIAdjustment_.UpdateIncometaxWithheld(Amt)
			Case Common.TaxMethodType.Other
			Case Else
		End Select

		If Not Manager_.LoadingData Then
			OnIncomeChanged()
		End If

	End Sub

	''' <summary>
	''' The provider's table gives the tax from adjusted gross income and the allowance count. Only
	''' a positive result is adjusted: FICA on business earnings is added and FICA on alimony
	''' received is subtracted. For example, if the table gives 120, business FICA is 38 and alimony
	''' FICA is 15, the result is 143. A zero or negative result is returned as is.
	''' </summary>
	Friend Function GetIXHTaxWH() As Integer
		Dim Total As Integer = 0
		Total = Manager_.DataProvider.GetIXHTaxAmount(AdjustedGrossTaxableIncome, _
																		CInt(NumOfWitholdingAllowances.GetAmount))

		If (Total > 0) Then
			Dim FICAEarning As Integer = 0
			Dim AlimonyRecd As Integer = 0
			Dim FICA As Integer = 0
			Dim AlimonyFICA As Integer = 0

			' FICA calcuation for Business Earnings
			FICAEarning = CInt(Me.TaxableIncome.FicaIncome.Business.GetAmount())
			FICA = 0
			If (FICAEarning > 0) Then
				FICA = Manager_.DataProvider.CalculateFICA(FICAEarning)
			End If
			Total += FICA

			' FICA deduction for Alimony received
			AlimonyRecd = CInt(Me.AlimonyRecd.GetAmount())
			AlimonyFICA = 0
			If (AlimonyRecd > 0) Then
				AlimonyFICA = Manager_.DataProvider.CalculateFICA(AlimonyRecd)
			End If
			Total -= AlimonyFICA
		End If

		Return Total
	End Function

	''' <summary>
	''' The three CirE parts are computed fresh on each call. GetCirEPrintValue calls them
	''' individually to print the breakdown.
	''' </summary>
	Friend Function GetCirETaxWH() As Integer
		Dim Total As Integer = 0
		Dim FICATax As Integer = 0
		Dim FedTax As Integer = 0
		Dim StateTax As Integer = 0

		FICATax = GetCirEFICATax()
		FedTax = GetCirEFedTax()
		StateTax = GetCirEStateTax()

		Total = FICATax + FedTax + StateTax

		Return Total
	End Function

	''' <summary>
	''' Here NBI_25 holds the unscaled business amount. FICA is charged only on the non-business
	''' remainder when that remainder is positive. Self-employment tax on the business part is then
	''' added, and the sum is rounded to a whole number.
	''' </summary>
	Private Function GetCirEFICATax() As Integer
		Dim Total As Integer
		Dim FICAEarning As Integer
		Dim NetBusinessIncome As Integer
		Dim NBI_25 As Integer
		Dim FICA As Double
		Dim SEIXHTax As Double

		FICAEarning = Me.TaxableIncome.FicaIncome.Total
		NBI_25 = CInt(Me.TaxableIncome.FicaIncome.Business.GetAmount())
		NetBusinessIncome = FICAEarning - NBI_25
		Total = Format(NBI_25 * VersionDataProvider.DOUBLE_FICA_INCOME_FACTOR, "0")

		FICA = 0
		SEIXHTax = 0
		If (NetBusinessIncome > 0) Then
			FICA = Manager_.DataProvider.CalculateFICA(NetBusinessIncome)
		End If

		SEIXHTax = SelfEmploymentTax

		Total = Format(FICA + SEIXHTax, "0")
		Return Total
	End Function

	Private Function GetCirEFedTax() As Integer
		Dim Total As Integer = 0
		Dim AdjInc As Integer = 0
		Dim StWHAllow As Double

		' The weekly allowance value times the allowance count is rounded and subtracted from
		' adjusted gross income. For example, 80.5 × 2 gives 161, so 1050 becomes 889. The True
		' argument selects the federal lookup in GetCirETax.
		StWHAllow = Manager_.DataProvider.GetFixedValue(VersionDataProvider.FixedValCol.FED_Withholding_Weekly_Allowance.ToString())
		AdjInc = AdjustedGrossTaxableIncome - Format(StWHAllow * NumOfWitholdingAllowances.GetAmount, "0")
		Total = Manager_.DataProvider.GetCirETax(AdjInc, MaritalFilingStatus, True)

		Return Total
	End Function

	Private Function GetCirEStateTax() As Integer
		Dim Total As Integer = 0
		Dim AdjInc As Integer = 0
		Dim StWHAllow As Double

		StWHAllow = Manager_.DataProvider.GetFixedValue(VersionDataProvider.FixedValCol.State_Withholding_Weekly_Allowance.ToString())
		' The state base differs from the federal one. It is FICA income plus state income plus
		' alimony received minus alimony paid only, so other gross taxable adjustments are not
		' deducted. The False argument selects the state lookup.
		AdjInc = TaxableIncome.FicaIncome.Total + TaxableIncome.StateIncome.Total + _
					Me.AlimonyRecd.GetAmount - GrossTaxableAdjustment.AlimonyPaid.GetAmount - Format(StWHAllow * NumOfWitholdingAllowances.GetAmount, "0")
		Total = Manager_.DataProvider.GetCirETax(AdjInc, MaritalFilingStatus, False)

		Return Total
	End Function

	''' <summary>
	''' Allowances are overwritten only when auto-calculation is on. The return value tells the
	''' caller whether the count changed source.
	''' </summary>
	Protected Function CalculateWitholdingAsCustodial(ByVal NumOfChildren As Integer) As Boolean
		Dim Updated As Boolean = False

		With Me
			If .AutoCalcAllowence Then
				.NumOfWitholdingAllowances.Amount = GetActualWitholdingAsCustodial(NumOfChildren)
				Updated = True
			End If
		End With

		Return Updated
	End Function

	Protected Function GetActualWitholdingAsCustodial(ByVal NumOfChildren As Integer) As Integer
		Dim CustodianNC As Integer = NumOfChildren
		Dim TotalAllow As Integer
		Dim ExemptNC As Integer
		Dim AdjTaxableGrIncome As Integer

		'Initialize values.

		TotalAllow = 1 + CustodianNC ' For custodian and children
		ExemptNC = 0

		With Me

			Select Case .MaritalFilingStatus

				Case Common.MaritalFilingType.MarriedJointly
					TotalAllow += 1

				Case Common.MaritalFilingType.MarriedSeparately
					If .TaxMethod = Common.TaxMethodType.CirE Then
						TotalAllow += 1
					End If

				Case Else
			End Select

			AdjTaxableGrIncome = .AdjustedGrossTaxableIncome

		End With

		' Adjust for the number of children and income.

		Select Case MaritalFilingStatus
			Case Common.MaritalFilingType.MarriedJointly

				If AdjTaxableGrIncome < 1731 Then
					' Below the lower threshold, each child counts twice, less one when there are
					' 3 or more children. For example, a Single filer with 3 children and AGI 1000
					' gets a base of 4 plus 6 - 1 = 5, for a total of 9.
					ExemptNC = CustodianNC * 2

					If CustodianNC >= 3 Then
						ExemptNC -= 1
					End If
				ElseIf AdjTaxableGrIncome < 2288 Then
					' ExemptNC is still 0 here, so this adds one per child, plus one more for 6 or
					' more children. For example, married jointly with 6 children and AGI 2000
					' gets a base of 8 plus 7, for a total of 15.
					ExemptNC += CustodianNC

					If CustodianNC >= 6 Then
						ExemptNC += 1
					End If
				End If

			Case Else
				If AdjTaxableGrIncome < 1173 Then
					ExemptNC = CustodianNC * 2

					If CustodianNC >= 3 Then
						ExemptNC -= 1
					End If
				ElseIf AdjTaxableGrIncome < 1615 Then
					ExemptNC += CustodianNC

					If CustodianNC >= 6 Then
						ExemptNC += 1
					End If
				End If
		End Select

		GetActualWitholdingAsCustodial = TotalAllow + ExemptNC
	End Function

	''' <summary>
	''' Like the custodial version, this overwrites the count only when auto-calculation is on and
	''' reports whether it did.
	''' </summary>
	Protected Function CalculateWitholdingAsNonCustodial() As Boolean
		Dim Updated As Boolean = False

		With Me
			If .AutoCalcAllowence Then
				.NumOfWitholdingAllowances.Amount = GetActualWitholdingAsNonCustodial()
				Updated = True
			End If
		End With

		Return Updated
	End Function

	Protected Function GetActualWitholdingAsNonCustodial() As Integer
		Dim TotalAllow As Integer = 0

		With Me
			' Married jointly gets 2. Single gets 1. Married separately gets 1, or 2 under CirE.
			' Any other status value falls through and yields 0.
			Select Case .MaritalFilingStatus

				Case Common.MaritalFilingType.MarriedJointly
					TotalAllow = 2

				Case Common.MaritalFilingType.Single
					TotalAllow = 1

				Case Common.MaritalFilingType.MarriedSeparately
					TotalAllow = 1

					If .TaxMethod = Common.TaxMethodType.CirE Then
						TotalAllow = 2
					End If
			End Select

		End With

		GetActualWitholdingAsNonCustodial = TotalAllow
	End Function

	Protected Function BasicCSAmount(ByVal NumOfChildren As Integer, _
										ByVal ChildrenOver12 As Integer) As Integer
		Dim ChildSup As Integer = 0
		Dim ChildOver12SupAdjAmt As Integer = 0
		Dim ChildSupAmt As Integer = 0

		' The provider's table gives basic support from the derived class's net combined income
		' and the number of children. The over-12 adjustment is added and the sum is rounded.
		ChildSupAmt = Manager_.DataProvider.GetBasicChildSupportAmount(NetCombinedIncome, _
																	NumOfChildren)

		ChildOver12SupAdjAmt = ChildOver12SupportAdjustmentAmount(NumOfChildren, _
													ChildrenOver12, _
													ChildSupAmt)
		ChildSup = Format(ChildSupAmt + ChildOver12SupAdjAmt, "0")

		Return ChildSup
	End Function

	Protected Function ChildOver12SupportAdjustmentAmount(ByVal NumOfChildren As Integer, _
													ByVal ChildrenOver12 As Integer, _
													ByVal ChildSupAmt As Integer) As Integer
		Dim ChildOver12SupAdjAmt As Double = 0

		' The adjustment applies only when the worksheet's automatic adjust is on. The children
		' check also prevents division by zero. For example, 1 child over 12 out of 2 with 800
		' support gives 1 × 0.146 × 800 / 2 = 58.4, rounded to 58.
		If (WorksheetBO_.CaseInfo.AutomaticAdjust AndAlso NumOfChildren > 0) Then
			ChildOver12SupAdjAmt = ChildrenOver12 * 0.146 * ChildSupAmt / NumOfChildren
		End If

		Return Format(ChildOver12SupAdjAmt, "0")
	End Function

#Region "Health Care Methods"

	''' <summary>
	''' Component change events are forwarded to derived hooks without a LoadingData check, unlike
	''' the income handlers above.
	''' </summary>
	Private Sub HealthCareMain__DataChanged() Handles HealthCareMain_.DataChanged
		OnHealthCareDataChanged()
	End Sub

	Protected MustOverride Sub OnHealthCareDataChanged()

	Private Sub ChildCareMain__DataChanged() Handles ChildCareMain_.DataChanged
		OnChildCareDataChanged()
	End Sub

	Protected MustOverride Sub OnChildCareDataChanged()

	Protected MustOverride Sub OnIncomeChanged()
	Protected MustOverride Sub OnTaxableIncomeChanged()

	Protected MustOverride Sub OnMaritalStatusChanged()
	Protected MustOverride Sub TaxMethodChanged()
	Protected MustOverride Sub OnAutoCalcFlagChanged()

	Public Sub Save(ByVal compName As String)

		Dim writer As XmlTextWriter = Manager_.TextWriter

		' compName is used for case where party does not exists.
		' Since a specific area in xml for is present for non-existing custdial and noncustdial parent
		' a different element is used for them. For example, in case of noncustodial non added parent, 
		' DataEntry_PartyStateCode_NonCustodialPartyData_NonCustodialParentData is used

		' start writing

		writer.WriteStartElement("party_data")

		' tax method 
		writer.WriteAttributeString("tax_method", TaxMethod)

		' auto calculate encountered
		writer.WriteAttributeString("auto_calc", AutoCalcAllowence)

		writer.WriteAttributeString("num_of_witholding_allowances", NumOfWitholdingAllowances.GetSaveAmount)

		' marital status amount
		writer.WriteAttributeString("marital_filing", MaritalFilingStatus)

		TaxableIncome.SaveData()

		NonTaxableIncome.SaveData()

		GrossTaxableAdjustment.SaveData()

		' Save AGI data here.
		AGIAdjustment.SaveData()

		'<alimony_received id="1" amount="117" verified="true" serverity="Y" />
		AlimonyRecd.SaveCompElement("alimony_received")

		' Save Child care data
		ChildCareMain.SaveData("child_care")

		' health care data
		HealthCareMain.SaveData("health_care")

		'   end of party data

		writer.WriteEndElement()

	End Sub

	Friend Sub ImportData(ByVal PartyBO As Party)
		Dim Party As Party = PartyBO

		' Values go through the public setters, so outside loading their side effects run. The tax
		' method is set first, and the marital status set afterwards may then swap it between CirE
		' and IXH and recompute withholding.
		TaxMethod = PartyBO.TaxMethod

		AutoCalcAllowence = Party.AutoCalcAllowence
		MaritalFilingStatus = Party.MaritalFilingStatus

		' Copying the allowance amount may in turn raise AmountChanged and trigger a withholding
		' recomputation before the income components are imported.
		NumOfWitholdingAllowances.Amount = Party.NumOfWitholdingAllowances.Amount

		TaxableIncome.ImportData(Party.TaxableIncome)

		NonTaxableIncome.ImportData(Party.NonTaxableIncome)

		GrossTaxableAdjustment.ImportData(Party.GrossTaxableAdjustment)

		AGIAdjustment.ImportData(Party.AGIAdjustment)

		AlimonyRecd.ImportData(Party.AlimonyRecd)

		ChildCareMain.ImportData(Party.ChildCareMain)

		' health care data
		HealthCareMain.ImportData(Party.HealthCareMain)

	End Sub

#End Region

#Region "Print Fields Methods"

	''' <summary>
	''' This selects which CirE part GetCirEPrintValue prints.
	''' </summary>
	Private Enum PrintTaxType
		FED = 1
		FICA = 2
		State = 3
	End Enum

	''' <summary>
	''' Derived classes expose this as the default property. Fields specific to them can be handled
	''' there, and the rest can go to GetPartyFieldData.
	''' </summary>
	Friend MustOverride Default ReadOnly Property GetFieldData(ByVal FieldName As String) As String

	Protected ReadOnly Property GetPartyFieldData(ByVal FieldName As String) As String
		Get
			' Unknown field names fall through the Select and return Nothing.
			Dim RetStr As String = Nothing
			Dim TaxMethod As Common.TaxMethodType

			Select Case FieldName
				'A) Income
				Case GTI
					RetStr = ZeroAmountToBlank(TaxableIncome.GrossIncome) ' Gross Taxable Income
				Case GTI_Year
					RetStr = ZeroAmountToBlank(CDbl(YearlyAdjustedGrossTaxableIncome))
				Case Mand_Ret_Cont ' Mandatory Retirement Contributions
					RetStr = GrossTaxableAdjustment.MandatoryRetContributions.GetPrintAmount
				Case Ali_Paid ' Alimony Paid
					RetStr = GrossTaxableAdjustment.AlimonyPaid.GetPrintAmount
				Case Ali_Recieved ' Alimony Received
					RetStr = AlimonyRecd.GetPrintAmount
				Case AGI ' Adjusted Gross Income
					RetStr = ZeroAmountToBlank(CDbl(AdjustedGrossTaxableIncome))
				Case WithHolding ' Income Tax Withheld
					RetStr = AGIAdjustment.IncometaxWithheld.GetPrintAmount
				Case Prior_CSO ' Prior Child Support/Alimony Orders
					RetStr = AGIAdjustment.PriorChildSupportOrders.GetPrintAmount
				Case Mand_UnionDues
					RetStr = AGIAdjustment.MandatoryUnionDues.GetPrintAmount
				Case NetTaxIncome
					RetStr = ZeroAmountToBlank(CDbl(NetTaxableIncome))
				Case NonTaxIncome
					RetStr = ZeroAmountToBlank(CDbl(Me.NonTaxableIncome.GrossIncome))
				Case c_NetIncome
					RetStr = ZeroAmountToBlank(CDbl(NetIncome))
				Case combNetIncome
					RetStr = ZeroAmountToBlank(CDbl(NetCombinedIncome))
				Case PercentIncome
					RetStr = ZeroAmountToBlank(IncomePercentageWithMain, "0.00")
				Case CS_Amt
					RetStr = ZeroAmountToBlank(CDbl(BasicChildSupportAmount))        ' Combined Basic Child Support
				Case Child_Care
					RetStr = ZeroAmountToBlank(CDbl(CombinedChildCareCost))       ' Combined Child Care
				Case HealthInsPre
					RetStr = ZeroAmountToBlank(CDbl(CombinedHealthCarePremium))   ' Combined Health Insurance Premium
				Case HealthCareExp
					RetStr = ZeroAmountToBlank(CDbl(UnreimbursedHealthCareExp))   ' Unreimbursed Health Care Expenses
				Case ExtExp
					RetStr = ZeroAmountToBlank(CDbl(CourtHealthCareExp))          ' Extraordinary Expenses
				Case GovBenefit
					RetStr = ZeroAmountToBlank(CDbl(GovtHealthCareBenift))        ' Government Health Care Benefit
				Case TotalCSAmt
					RetStr = ZeroAmountToBlank(CDbl(TotalChildSupportAmount))     ' Total Child Support Amount
				Case SupportObligation
					RetStr = ZeroAmountToBlank(CDbl(ChildSupportObligationAmount)) ' Child Support Obligation
				Case Child_Care_Paid
					RetStr = ZeroAmountToBlank(CDbl(ChildCareMain.NetWeeklyCareCost))
				Case HealthInsPrePaid
					RetStr = HealthCareMain.ChildsShareInsPremium.GetPrintAmount
				Case HealthCareExpPaid
					RetStr = HealthCareMain.UnreimbursedHealthCareExp.GetPrintAmount
				Case ExtExpPaid
					RetStr = HealthCareMain.CourtApprovedExp.GetPrintAmount

					'B) Child Related fields
				Case Allowances
					RetStr = NumOfWitholdingAllowances.GetSaveAmount()

					'C) Other Information
				Case Marital
					RetStr = Manager_.PrintBO.GetMaritalFilingDesc(CType(MaritalFilingStatus, Common.MaritalFilingType))
				Case Tax_IXH
					TaxMethod = CType(Me.TaxMethod, Common.TaxMethodType)
					' A Boolean assigned to a String becomes "True" or "False", so each of the
					' three tax-method checkbox fields prints one of those words.
					RetStr = (TaxMethod = Common.TaxMethodType.IXH)
				Case Tax_CirE
					TaxMethod = CType(Me.TaxMethod, Common.TaxMethodType)
					RetStr = (TaxMethod = Common.TaxMethodType.CirE)
				Case Tax_Other
					TaxMethod = CType(Me.TaxMethod, Common.TaxMethodType)
					RetStr = (TaxMethod = Common.TaxMethodType.Other)
				Case "TaxMethod"
					RetStr = Manager_.PrintBO.GetTaxMethodDesc(CType(Me.TaxMethod, Common.TaxMethodType))
				Case SelfEmpTaxHalf_Year
					RetStr = ZeroAmountToBlank(CDbl(YearlyHalfSelfEmploymentTax))

				Case "TaxableTotal"
					RetStr = ZeroAmountToBlank(TaxableIncome.GrossIncome)
				Case "NonTaxableTotal"
					RetStr = ZeroAmountToBlank(Me.NonTaxableIncome.GrossIncome)
				Case "FICATax"
					RetStr = GetCirEPrintValue(PrintTaxType.FICA)
				Case "FEDTax"
					RetStr = GetCirEPrintValue(PrintTaxType.FED)
				Case "StateTax"
					RetStr = GetCirEPrintValue(PrintTaxType.State)
				Case "FICA_In"
					RetStr = ZeroAmountToBlank(Me.TaxableIncome.FicaIncome.Total)
				Case "State_In"
					RetStr = ZeroAmountToBlank(Me.TaxableIncome.FicaIncome.Total + Me.TaxableIncome.StateIncome.Total)
				Case "ComTaxIXH"
					' This prints the withheld amount only under IXH; any other method gives an
					' empty string.
					RetStr = ""
					TaxMethod = CType(Me.TaxMethod, Common.TaxMethodType)
					If TaxMethod = Common.TaxMethodType.IXH Then
						RetStr = AGIAdjustment.IncometaxWithheld.GetPrintAmount
					End If

			End Select

			Return RetStr
		End Get
	End Property

	''' <summary>
	''' The result is an empty string unless the method is CirE. Each call recomputes the requested
	''' part rather than reading the stored withheld amount.
	''' </summary>
	Private Function GetCirEPrintValue(ByVal PType As PrintTaxType) As String
		Dim RetVal As String = ""
		Dim TaxMethod As Common.TaxMethodType

		TaxMethod = CType(Me.TaxMethod, Common.TaxMethodType)
		If TaxMethod = Common.TaxMethodType.CirE Then
			Select Case PType
				Case PrintTaxType.FICA
					RetVal = ZeroAmountToBlank(GetCirEFICATax())

				Case PrintTaxType.FED
					RetVal = ZeroAmountToBlank(GetCirEFedTax())

				Case PrintTaxType.State
					RetVal = ZeroAmountToBlank(GetCirEStateTax())

			End Select
		End If

		Return RetVal
	End Function
#End Region

End Class
