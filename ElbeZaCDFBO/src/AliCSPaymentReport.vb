' Builds the tables for a report that sets up to five child support and alimony cases side by side
' for the payor and the receiver. LoadData must run first. It stores the two PaymentCase inputs,
' builds empty federal/state/tax, main and chart tables, and adds one labelled row per line item.
' Then, case by case, it writes that case's annual child support and alimony into the
' CaseManager's data item rows, reads the party figures back from CaseManager, and copies them
' into that case's PayorValueN/ReceiverValueN columns and into chart rows. The Get…Data methods
' only hand back the tables, which stay Nothing until LoadData runs.
Imports ElbeZa.CDF.[Enum]

Public Class AliCSPaymentReport
    ''' <summary>
    ''' Owning case manager. Every figure in the tables is read from it, and the data item rows this
    ''' class overwrites during LoadData are reached through it, so its data items change as a side
    ''' effect of loading.
    ''' </summary>
    Private ParentBO_ As CaseManager

    ''' <summary>
    ''' Number of cases. It sets how many PayorValueN/ReceiverValueN column pairs InitDetailRetTable
    ''' adds and how many passes LoadAllSummaryData makes, so each PaymentCase.Value array needs at
    ''' least this many entries.
    ''' </summary>
    Public Const MaxCaseCnt As Integer = 5
    Private Const colCaseNum As String = "CaseNum"
    Private Const colGrpID As String = "GrpID"
    Private Const colHeaderValue As String = "HeaderValue"
    Private Const colID As String = "ID"
    Private Const colGroupID As String = "GroupID"
    Private Const colGroupDesc As String = "GroupDesc"
    Private Const colDescription As String = "Description"

    ''' <summary>
    ''' Column names in the case manager's data item rows, and also the prefixes of the per-case
    ''' value columns: case 3 is stored in PayorValue3 and ReceiverValue3.
    ''' </summary>
    Private Const c_PayorValue As String = "PayorValue"
    Private Const c_ReceiverValue As String = "ReceiverValue"

    ''' <summary>
    ''' Inputs kept by LoadData for the per-case lookups in GetPayorChildSupportValue and
    ''' GetPayorAlimonyValue.
    ''' </summary>
    Private CS_Data_ As PaymentCase
    Private Alimony_ As PaymentCase
    ''' <summary>
    ''' Result tables, rebuilt on each LoadData call. FedStateTaxDT_ holds the federal, state and
    ''' tax groups together, told apart by GroupID.
    ''' </summary>
    Private FedStateTaxDT_ As DataTable = Nothing
    Private MainDT_ As DataTable = Nothing
    Private ChartDT_ As DataTable = Nothing

    ''' <summary>
    ''' One payment input. Value holds one amount per case at index case number minus one, in
    ''' Frequency units; the GetPayor…Value methods turn it into an annual amount. PayingParty
    ''' decides the signs used throughout.
    ''' </summary>
    Public Structure PaymentCase
        Public Frequency As CDFEnum.PaymentFrequency
        Public PayingParty As CDFEnum.PartyType
        Public Value() As Double
    End Structure

    Friend Sub New(ByVal ParentBO As CaseManager)
        ParentBO_ = ParentBO
    End Sub

    ''' <summary>
    ''' Builds a fresh one-row table from the case manager's current header fields, passing
    ''' HeaderValue through unchanged. It does not touch the tables LoadData builds, so it can be
    ''' called before or after LoadData.
    ''' </summary>
    Public Function GetHeaderData(ByVal HeaderValue As String) As DataTable
        Dim DT As DataTable = InitHeaderRetTable()
        Dim dr As DataRow = DT.NewRow
        Dim Settings As DefaultSettings = ParentBO_.DefaultSettingsBO
        With ParentBO_
            dr(colHeaderValue) = HeaderValue
            dr("TaxYear") = .CaseYearID
            dr("Preparer") = Settings.Preparer

            dr("PayorReceiverName") = Common.GetFormattedPayorReceiverName(.Payor.Name, .Receiver.Name)
            dr("DocketNum") = .DocketNum
            dr("FileNum") = .FileNum

            dr("PayorState") = .GetStateShortDesc(.Payor.TaxStateID)
            dr("ReceiverState") = .GetStateShortDesc(.Receiver.TaxStateID)
            dr("PayorTaxFillingStatusDesc") = .GetFilingStatusDesc(.Payor.FillingStatusID)
            dr("ReceiverTaxFillingStatusDesc") = .GetFilingStatusDesc(.Receiver.FillingStatusID)

            dr("PayorNumDepandent") = .PayorNumDepandent
            dr("ReceiverNumDepandent") = .ReceiverNumDepandent
            dr("PayorAddiotionalDependentNum") = .PayorAddiotionalDependentNum
            dr("ReceiverAddiotionalDependentNum") = .ReceiverAddiotionalDependentNum
        End With

        DT.Rows.Add(dr)
        Return DT
    End Function

    ''' <summary>
    ''' The tables and their labelled rows are created before LoadAllSummaryData runs because the
    ''' Load…SummaryData methods find rows by GroupID and ID and skip any row that is not there.
    ''' Calling LoadData again discards the previous tables and chart rows.
    ''' </summary>
    Public Sub LoadData(ByVal ChildSupport As PaymentCase, ByVal Alimony As PaymentCase, ByVal ReportID As CDFEnum.AliVsCSReport)
        CS_Data_ = ChildSupport
        Alimony_ = Alimony
        FedStateTaxDT_ = InitDetailRetTable("FedStateTaxSummary")
        MainDT_ = InitDetailRetTable("MainSummary")
        ChartDT_ = InitChartTable()

        CreateFedSummaryRows()
        CreateStateSummaryRows()
        CreateTaxSummaryRows()
        CreateMainSummaryRows()

        LoadAllSummaryData(ReportID)
    End Sub

    Public Function GetMainSummaryData() As DataTable
        Return MainDT_
    End Function

    Public Function GetFedStateTaxSummaryData() As DataTable
        Return FedStateTaxDT_
    End Function

    Public Function GetChartDetailData() As DataTable
        Return ChartDT_
    End Function

    ''' <summary>
    ''' Chart groups. The number is stored in GrpID and, together with CaseNum, forms the chart
    ''' table's key.
    ''' </summary>
    Private Enum GrpType
        GrossIncome = 1
        Taxes = 2
        Alimony = 3
        ChildSupport = 4
        NetDisposable = 5
    End Enum

    ''' <summary>
    ''' Adds one chart row for a case and group. ChartDT_ is keyed on CaseNum and GrpID, so adding
    ''' the same pair twice, e.g. case 2 Taxes twice, raises a constraint error.
    ''' </summary>
    Private Sub AddChartData(ByVal CaseNum As Integer, ByVal GrpID As GrpType, _
                                    ByVal PayorValue As Double, ByVal ReceiverValue As Double)
        Dim dr As DataRow = Nothing
        dr = ChartDT_.NewRow
        With ParentBO_
            dr(colCaseNum) = CaseNum
            dr(colGrpID) = GrpID
            dr("GrpName") = GetChartGroupDescription(GrpID)
            dr("Payor") = PayorValue
            dr("Receiver") = ReceiverValue
        End With
        ChartDT_.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Label for a chart group; a value not listed yields an empty string.
    ''' </summary>
    Private Function GetChartGroupDescription(ByVal GrpID As GrpType) As String
        Dim retVal As String = ("")
        Select Case GrpID
            Case GrpType.Alimony
                retVal = ("Alimony")
            Case GrpType.ChildSupport
                retVal = ("Child Support")
            Case GrpType.GrossIncome
                retVal = ("Gross Income")
            Case GrpType.NetDisposable
                retVal = ("Net Disposable Income")
            Case GrpType.Taxes
                retVal = ("Total Tax")
        End Select
        Return retVal
    End Function

    ''' <summary>
    ''' Main is 0 because main rows live in their own table. Fed, State and Tax share
    ''' FedStateTaxDT_, where IDs repeat across groups (ID 1 is Gross Income, State Deductions and
    ''' Federal Tax), so that table's key and every row filter use GroupID and ID together.
    ''' </summary>
    Private Enum SummaryGrp
        Fed = 1
        Main = 0
        State = 2
        Tax = 3
    End Enum

    ''' <summary>
    ''' Row IDs within a group. Each Create…Rows loop walks its enum from the first to the last
    ''' member, so a new member must fall inside that range and needs a description case.
    ''' </summary>
    Private Enum FedRow
        GrossIncome = 1
        AlimonyAdjustment = 2
        AdjustmentToIncome = 3
        AGI = 4
        AppliedDeductions = 5
        AppliedExemptions = 6
        TaxableIncome = 7
        TaxCredits = 8
    End Enum

    Private Enum StateRow
        Deductions = 1
        AdditionalDeductions = 2
        Exemptions = 3
        TaxableIncome = 4
    End Enum

    Private Enum TaxRow
        FED = 1
        State = 2
        FICA = 3
        TotalTax = 4
        MarginalFedTaxRate = 5
        MarginalStateTaxRate = 6
    End Enum

    Private Enum MainRow
        GrossIncome = 1
        TotalTax = 2
        CS = 3
        Alimony = 4
        NetDisposableIncome = 5
        MarginalFedTaxRate = 6
        MarginalStateTaxRate = 7
    End Enum

    ''' <summary>
    ''' For each case, sets the non-taxable income and prior-alimony data items from the saved
    ''' originals plus that case's amounts. It then copies the case manager's party figures into
    ''' column pair I.
    ''' </summary>
    Private Sub LoadAllSummaryData(ByVal ReportID As CDFEnum.AliVsCSReport)
        Dim Payor_Org_NTI As Double = 0.0
        Dim Receiver_Org_NTI As Double = 0.0
        Dim Payor_Org_AlimonyPaid As Double = 0.0
        Dim Receiver_Org_AlimonyPaid As Double = 0.0
        Dim dr As DataRowView = Nothing

        For I As Integer = 1 To MaxCaseCnt
            'Getting back default values for simulation
            dr = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.NonTaxableIncome)
            ' Originals are captured only on the first pass, before anything has been written, so
            ' each later case is applied to the starting values rather than on top of the previous
            ' case. A missing data item row leaves the originals at zero, and the setters then
            ' skip their writes.
            If Not (dr Is Nothing) AndAlso I = 1 Then
                Payor_Org_NTI = dr.Item(c_PayorValue)
                Receiver_Org_NTI = dr.Item(c_ReceiverValue)
            End If

            SetChildSupportAmount(I, Payor_Org_NTI, Receiver_Org_NTI)

            dr = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.AlimonyPaidPriorMarriage)
            If Not (dr Is Nothing) AndAlso I = 1 Then
                Payor_Org_AlimonyPaid = dr.Item(c_PayorValue)
                Receiver_Org_AlimonyPaid = dr.Item(c_ReceiverValue)
            End If

            ' Stays zero for any ReportID not handled below. For such a report the alimony data
            ' item is left unchanged for this case, and the alimony rows get zero.
            Dim CalcAlimony As Double = 0.0

            Select Case ReportID
                ' Alimony is the annual amount entered for this case, written into the data item
                ' unchanged apart from its sign.
                Case CDFEnum.AliVsCSReport.PayorGetDefaultAlimonyBased
                    CalcAlimony = GetPayorAlimonyValue(I)
                    SetAlimonyAmount(I, Payor_Org_AlimonyPaid, Receiver_Org_AlimonyPaid)
                ' Alimony is solved for here rather than taken from input: CalcAlimony goes in
                ' ByRef as zero and comes back as the value the iteration settled on.
                Case CDFEnum.AliVsCSReport.PayorMinAliFromCSNTI
                    'Need to perform Iteration
                    SetReceiverAlimonyAmount(I, Payor_Org_AlimonyPaid, Receiver_Org_AlimonyPaid, CalcAlimony)
            End Select

            ' These must follow the data item writes above, since they read the case manager's
            ' figures for this case. CalcAlimony is passed unsigned, and the Fed and Main loaders
            ' each apply their own sign rule.
            LoadFedSummaryData(I, CalcAlimony)
            LoadStateSummaryData(I)
            LoadTaxSummaryData(I)
            LoadMainSummaryData(I, CalcAlimony)
        Next I
    End Sub

    ''' <summary>
    ''' GetPayorChildSupportValue is already signed, negative when the payor pays. Adding it to the
    ''' payor and subtracting it from the receiver moves the amount across. Example: a value of 6000
    ''' with a frequency other than weekly or monthly, paid by the payor, with originals 1000 and
    ''' 2000, gives -6000. The payor then becomes -5000 and the receiver 8000.
    ''' </summary>
    Private Sub SetChildSupportAmount(ByVal CaseNum As Integer, ByVal Payor_Org_NTI As Double, ByVal Receiver_Org_NTI As Double)
        Dim PayorCSValue As Double = 0.0
        Dim dr As DataRowView = Nothing
        PayorCSValue = GetPayorChildSupportValue(CaseNum)

        dr = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.NonTaxableIncome)
        If Not (dr Is Nothing) Then
            dr(c_PayorValue) = Payor_Org_NTI + PayorCSValue
            dr(c_ReceiverValue) = Receiver_Org_NTI - PayorCSValue
        End If
    End Sub

    ''' <summary>
    ''' Unlike child support, the alimony amount arrives unsigned, so the sign is set here. It is
    ''' positive when the payor pays and negated otherwise, then added to the payor's original and
    ''' subtracted from the receiver's. Example: an annual 12000 paid by the receiver, with
    ''' originals 0 and 0, gives payor -12000 and receiver 12000.
    ''' </summary>
    Private Sub SetAlimonyAmount(ByVal CaseNum As Integer, ByVal Payor_Org_AlimonyPaid As Double, ByVal Receiver_Org_AlimonyPaid As Double)
        Dim PayorAlimonyValue As Double = 0.0
        Dim dr As DataRowView = Nothing
        PayorAlimonyValue = GetPayorAlimonyValue(CaseNum)

        With ParentBO_
            If Alimony_.PayingParty = CDFEnum.PartyType.Payor Then
                PayorAlimonyValue = PayorAlimonyValue
            Else
                PayorAlimonyValue = PayorAlimonyValue * -1
            End If

            dr = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.AlimonyPaidPriorMarriage)
            If Not (dr Is Nothing) Then
                dr(c_PayorValue) = Payor_Org_AlimonyPaid + PayorAlimonyValue
                dr(c_ReceiverValue) = Receiver_Org_AlimonyPaid - PayorAlimonyValue
            End If
        End With
    End Sub

    ''' <summary>
    ''' Searches for the alimony at which the receiving side's DisposalIncome plus that alimony
    ''' equals the case's entered annual alimony. CalculatedAlimonyValue is both the starting guess
    ''' and the result. Each pass writes the guess into the prior-alimony data item with the same
    ''' signing as SetAlimonyAmount, reads the receiving side's DisposalIncome back from the case
    ''' manager, and adjusts the guess.
    ''' </summary>
    Private Sub SetReceiverAlimonyAmount(ByVal CaseNum As Integer, ByVal Payor_Org_AlimonyPaid As Double, _
                        ByVal Receiver_Org_AlimonyPaid As Double, ByRef CalculatedAlimonyValue As Double)

        Dim Payor_Pre_AlimonyValue As Double = 0.0
        Dim Receiver_Aft_AlimonyValue As Double = 0.0
        Dim SignedAlimonyValue As Double = 0.0
        Dim dr As DataRowView = Nothing

        ' Target that the loop drives Receiver_Aft_AlimonyValue toward.
        Payor_Pre_AlimonyValue = GetPayorAlimonyValue(CaseNum)

        Dim I As Integer = 0


        Do While I < CDFEnum.MaxLoopCnt
            With ParentBO_
                If Alimony_.PayingParty = CDFEnum.PartyType.Payor Then
                    SignedAlimonyValue = CalculatedAlimonyValue
                Else
                    SignedAlimonyValue = CalculatedAlimonyValue * -1
                End If

                dr = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.AlimonyPaidPriorMarriage)
                If Not (dr Is Nothing) Then
                    dr(c_PayorValue) = Payor_Org_AlimonyPaid + SignedAlimonyValue
                    dr(c_ReceiverValue) = Receiver_Org_AlimonyPaid - SignedAlimonyValue
                End If

                ' The receiving side is the Receiver when the payor pays, and the Payor otherwise.
                If Alimony_.PayingParty = CDFEnum.PartyType.Payor Then
                    Receiver_Aft_AlimonyValue = .Receiver.DisposalIncome + CalculatedAlimonyValue
                Else
                    Receiver_Aft_AlimonyValue = .Payor.DisposalIncome + CalculatedAlimonyValue
                End If

                ' Both adjusting branches add the signed gap, so the new guess is always the
                ' target minus the DisposalIncome just read. Example: target 20000, DisposalIncome
                ' 15000 and guess 0 give a gap of 5000, so the guess becomes 5000. The next pass
                ' writes 5000 and stops if DisposalIncome plus 5000 now equals 20000. The test is
                ' exact Double equality.
                If Payor_Pre_AlimonyValue > Receiver_Aft_AlimonyValue Then
                    CalculatedAlimonyValue = CalculatedAlimonyValue + (Payor_Pre_AlimonyValue - Receiver_Aft_AlimonyValue)
                ElseIf Payor_Pre_AlimonyValue < Receiver_Aft_AlimonyValue Then
                    CalculatedAlimonyValue = CalculatedAlimonyValue - (Receiver_Aft_AlimonyValue - Payor_Pre_AlimonyValue)
                Else
                    'they both are equal
                    Exit Do
                End If
            End With
            I += 1
        Loop

        If (I = CDFEnum.MaxLoopCnt) Then
            Throw New Exception("Error calculating values.")
        End If

    End Sub

    ''' <summary>
    ''' Adds the eight labelled federal rows with empty value columns; LoadFedSummaryData fills them
    ''' case by case.
    ''' </summary>
    Private Sub CreateFedSummaryRows()
        Dim dr As DataRow = Nothing

        For I As FedRow = FedRow.GrossIncome To FedRow.TaxCredits
            dr = FedStateTaxDT_.NewRow
            With dr
                .Item(colID) = I
                .Item(colGroupID) = SummaryGrp.Fed
                .Item(colGroupDesc) = "FEDERAL TAX"
                .Item(colDescription) = GetFedRowDescription(I)
            End With
            FedStateTaxDT_.Rows.Add(dr)
        Next
    End Sub

    ''' <summary>
    ''' Label shown in the report for a federal row; an ID with no case yields an empty string.
    ''' </summary>
    Private Function GetFedRowDescription(ByVal RowID As FedRow) As String
        Dim retVal As String = ("")
        Select Case RowID
            Case FedRow.GrossIncome
                retVal = "Gross Income"
            Case FedRow.AlimonyAdjustment
                retVal = "Alimony Adjustments"
            Case FedRow.AdjustmentToIncome
                retVal = "Adjustments to Income"
            Case FedRow.AGI
                retVal = "Adjusted Gross Income (AGI)"
            Case FedRow.AppliedDeductions
                retVal = "Applied Deductions"
            Case FedRow.AppliedExemptions
                retVal = "Applied Exemptions"
            Case FedRow.TaxableIncome
                retVal = "Federal Taxable Income"
            Case FedRow.TaxCredits
                retVal = "Federal Tax Credits"
        End Select
        Return retVal
    End Function

    ''' <summary>
    ''' State rows go into FedStateTaxDT_ after the federal rows, with GroupID State.
    ''' </summary>
    Private Sub CreateStateSummaryRows()
        Dim dr As DataRow = Nothing

        For I As StateRow = StateRow.Deductions To StateRow.TaxableIncome
            dr = FedStateTaxDT_.NewRow
            With dr
                .Item(colID) = I
                .Item(colGroupID) = SummaryGrp.State
                .Item(colGroupDesc) = "STATE TAX"
                .Item(colDescription) = GetStateRowDescription(I)
            End With
            FedStateTaxDT_.Rows.Add(dr)
        Next
    End Sub

    Private Function GetStateRowDescription(ByVal RowID As StateRow) As String
        Dim retVal As String = ("")
        Select Case RowID
            Case StateRow.Deductions
                retVal = "State Deductions"
            Case StateRow.AdditionalDeductions
                retVal = "Additional State Deductions/Reductions"
            Case StateRow.Exemptions
                retVal = "State Exemptions"
            Case StateRow.TaxableIncome
                retVal = "State Taxable Income"
        End Select
        Return retVal
    End Function

    ''' <summary>
    ''' Tax rows complete FedStateTaxDT_, which then holds 8 federal, 4 state and 6 tax rows, 18 in
    ''' all.
    ''' </summary>
    Private Sub CreateTaxSummaryRows()
        Dim dr As DataRow = Nothing

        For I As TaxRow = TaxRow.FED To TaxRow.MarginalStateTaxRate
            dr = FedStateTaxDT_.NewRow
            With dr
                .Item(colID) = I
                .Item(colGroupID) = SummaryGrp.Tax
                .Item(colGroupDesc) = "TAX SUMMARY"
                .Item(colDescription) = GetTaxRowDescription(I)
            End With
            FedStateTaxDT_.Rows.Add(dr)
        Next
    End Sub

    Private Function GetTaxRowDescription(ByVal RowID As TaxRow) As String
        Dim retVal As String = ("")
        Select Case RowID
            Case TaxRow.FED
                retVal = "Federal Tax"
            Case TaxRow.State
                retVal = "State Tax"
            Case TaxRow.FICA
                retVal = "FICA"
            Case TaxRow.TotalTax
                retVal = "Total Tax"
            Case TaxRow.MarginalFedTaxRate
                retVal = "Marginal Federal Tax Rate (%)"
            Case TaxRow.MarginalStateTaxRate
                retVal = "Marginal State Tax Rate (%)"
        End Select
        Return retVal
    End Function

    ''' <summary>
    ''' Main rows go into MainDT_ with GroupID 0.
    ''' </summary>
    Private Sub CreateMainSummaryRows()
        Dim dr As DataRow = Nothing

        For I As MainRow = MainRow.GrossIncome To MainRow.MarginalStateTaxRate
            dr = MainDT_.NewRow
            With dr
                .Item(colID) = I
                .Item(colGroupID) = SummaryGrp.Main
                .Item(colGroupDesc) = "MAIN SUMMARY"
                .Item(colDescription) = GetMainRowDescription(I)
            End With
            MainDT_.Rows.Add(dr)
        Next
    End Sub

    Private Function GetMainRowDescription(ByVal RowID As MainRow) As String
        Dim retVal As String = ("")
        Select Case RowID
            Case MainRow.GrossIncome
                retVal = "Gross Income"
            Case MainRow.TotalTax
                retVal = "Total Tax"
            Case MainRow.CS
                retVal = "Child Support"
            Case MainRow.Alimony
                retVal = "Alimony"
            Case MainRow.NetDisposableIncome
                retVal = "Net Disposable Income"
            Case MainRow.MarginalFedTaxRate
                retVal = "Marginal Federal Tax Rate (%)"
            Case MainRow.MarginalStateTaxRate
                retVal = "Marginal State Tax Rate (%)"
        End Select

        Return retVal
    End Function

    ''' <summary>
    ''' Fills column pair CaseNum of the federal rows. Each row is found with a filter such as
    ''' "GroupID=1 And ID=4" (the AGI row), because VB concatenation turns the enum into its number.
    ''' A result count other than one skips that row without error.
    ''' </summary>
    Private Sub LoadFedSummaryData(ByVal CaseNum As Integer, ByVal AlimonyValue As Double)
        Dim PayorValueColName As String = c_PayorValue & CaseNum.ToString
        Dim ReceiverValueColName As String = c_ReceiverValue & CaseNum.ToString
        Dim SearchStr As String = ""
        Dim drSearchResults As DataRow() = Nothing
        SearchStr = "GroupID=" & SummaryGrp.Fed & " And ID="


        'Gross income
        drSearchResults = FedStateTaxDT_.Select(SearchStr & FedRow.GrossIncome)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = ParentBO_.Payor.FED.GrossIncome
                .Item(ReceiverValueColName) = ParentBO_.Receiver.FED.GrossIncome
            End With
            ' Gross income is the only federal row also sent to the chart.
            AddChartData(CaseNum, GrpType.GrossIncome, ParentBO_.Payor.FED.GrossIncome, ParentBO_.Receiver.FED.GrossIncome)
        End If

        'Alimony Adjustments
        drSearchResults = FedStateTaxDT_.Select(SearchStr & FedRow.AlimonyAdjustment)
        If (drSearchResults.Length = 1) Then
            ' This sign rule is the reverse of the main summary's. The payor's column is positive
            ' unless the receiver pays, and the receiver's always holds the opposite. AlimonyValue
            ' is ByVal, so this flip does not carry over to LoadMainSummaryData.
            If Alimony_.PayingParty = CDFEnum.PartyType.Receiver Then
                AlimonyValue = AlimonyValue * -1
            End If
            With drSearchResults(0)
                .Item(PayorValueColName) = AlimonyValue
                .Item(ReceiverValueColName) = AlimonyValue * -1
            End With
        End If

        'Adjustment to income
        drSearchResults = FedStateTaxDT_.Select(SearchStr & FedRow.AdjustmentToIncome)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = ParentBO_.Payor.FED.TotalAdjustment
                .Item(ReceiverValueColName) = ParentBO_.Receiver.FED.TotalAdjustment
            End With
        End If

        'AGI
        drSearchResults = FedStateTaxDT_.Select(SearchStr & FedRow.AGI)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = ParentBO_.Payor.AdjustedGrossIncome
                .Item(ReceiverValueColName) = ParentBO_.Receiver.AdjustedGrossIncome
            End With
        End If

        'Applied Deductions for CalcTypeFed
        drSearchResults = FedStateTaxDT_.Select(SearchStr & FedRow.AppliedDeductions)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                ' These casts require the parties' FED objects to be CalcTypeFed; any other type
                ' raises an invalid cast error.
                .Item(PayorValueColName) = CType(ParentBO_.Payor.FED, CalcTypeFed).AppliedDeductions
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.FED, CalcTypeFed).AppliedDeductions
            End With
        End If

        'Applied Exemptions for CalcTypeFed
        drSearchResults = FedStateTaxDT_.Select(SearchStr & FedRow.AppliedExemptions)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.FED, CalcTypeFed).AppliedExemptions
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.FED, CalcTypeFed).AppliedExemptions
            End With
        End If

        'TaxableIncome for CalcTypeFed
        drSearchResults = FedStateTaxDT_.Select(SearchStr & FedRow.TaxableIncome)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.FED, CalcTypeFed).TaxableIncome
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.FED, CalcTypeFed).TaxableIncome
            End With
        End If

        'TaxCredits
        drSearchResults = FedStateTaxDT_.Select(SearchStr & FedRow.TaxCredits)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = ParentBO_.Payor.FED.TotalTaxCredit
                .Item(ReceiverValueColName) = ParentBO_.Receiver.FED.TotalTaxCredit
            End With
        End If
    End Sub

    ''' <summary>
    ''' Fills column pair CaseNum of the four state rows, found with filters such as "GroupID=2 And
    ''' ID=3". The STATE casts require CalcTypeState, and none of these rows is charted.
    ''' </summary>
    Private Sub LoadStateSummaryData(ByVal CaseNum As Integer)
        Dim PayorValueColName As String = c_PayorValue & CaseNum.ToString
        Dim ReceiverValueColName As String = c_ReceiverValue & CaseNum.ToString
        Dim SearchStr As String = ""
        Dim drSearchResults As DataRow() = Nothing
        SearchStr = "GroupID=" & SummaryGrp.State & " And ID="

        'Deductions and Reductions (from Parent)
        drSearchResults = FedStateTaxDT_.Select(SearchStr & StateRow.Deductions)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.STATE, CalcTypeState).StandardDeductions
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.STATE, CalcTypeState).StandardDeductions
            End With
        End If

        'Additional Deductions and Reductions for Alimony and Sec.125 (for state)
        drSearchResults = FedStateTaxDT_.Select(SearchStr & StateRow.AdditionalDeductions)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.STATE, CalcTypeState).AdjustmentsDeductionsTotal
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.STATE, CalcTypeState).AdjustmentsDeductionsTotal
            End With
        End If

        'State Exemptions
        drSearchResults = FedStateTaxDT_.Select(SearchStr & StateRow.Exemptions)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.STATE, CalcTypeState).StateExemptions
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.STATE, CalcTypeState).StateExemptions
            End With
        End If

        'State Taxable Income
        drSearchResults = FedStateTaxDT_.Select(SearchStr & StateRow.TaxableIncome)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.STATE, CalcTypeState).StateTaxableIncome
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.STATE, CalcTypeState).StateTaxableIncome
            End With
        End If
    End Sub

    ''' <summary>
    ''' Fills the six tax rows for this case. Only Total Tax is also sent to the chart, as the Taxes
    ''' group.
    ''' </summary>
    Private Sub LoadTaxSummaryData(ByVal CaseNum As Integer)
        Dim PayorValueColName As String = c_PayorValue & CaseNum.ToString
        Dim ReceiverValueColName As String = c_ReceiverValue & CaseNum.ToString
        Dim SearchStr As String = ""
        Dim drSearchResults As DataRow() = Nothing
        SearchStr = "GroupID=" & SummaryGrp.Tax & " And ID="

        'Tax Federal
        drSearchResults = FedStateTaxDT_.Select(SearchStr & TaxRow.FED)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.FED, CalcTypeFed).FederalNetTax
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.FED, CalcTypeFed).FederalNetTax
            End With
        End If

        'Tax State 
        drSearchResults = FedStateTaxDT_.Select(SearchStr & TaxRow.State)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.STATE, CalcTypeState).StateTax
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.STATE, CalcTypeState).StateTax
            End With
        End If

        'Tax FICA
        drSearchResults = FedStateTaxDT_.Select(SearchStr & TaxRow.FICA)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = ParentBO_.Payor.FICADeduction
                .Item(ReceiverValueColName) = ParentBO_.Receiver.FICADeduction
            End With
        End If

        'Total Tax
        drSearchResults = FedStateTaxDT_.Select(SearchStr & TaxRow.TotalTax)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = ParentBO_.Payor.TotalTax
                .Item(ReceiverValueColName) = ParentBO_.Receiver.TotalTax
            End With
            AddChartData(CaseNum, GrpType.Taxes, ParentBO_.Payor.TotalTax, ParentBO_.Receiver.TotalTax)
        End If

        'Marginal Federal Tax Rate
        drSearchResults = FedStateTaxDT_.Select(SearchStr & TaxRow.MarginalFedTaxRate)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.FED, CalcTypeFed).MarginalTaxRatePercentage
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.FED, CalcTypeFed).MarginalTaxRatePercentage
            End With
        End If

        'Marginal State Tax Rate
        drSearchResults = FedStateTaxDT_.Select(SearchStr & TaxRow.MarginalStateTaxRate)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.STATE, CalcTypeState).MarginalTaxRatePercentage
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.STATE, CalcTypeState).MarginalTaxRatePercentage
            End With
        End If
    End Sub

    ''' <summary>
    ''' Fills the main rows and sends child support, alimony and net disposable income to the chart.
    ''' Here both payments use one sign rule: the paying party's value is negative and the other
    ''' party's is its negation. Net disposable income is computed here rather than read from the
    ''' case manager.
    ''' </summary>
    Private Sub LoadMainSummaryData(ByVal CaseNum As Integer, ByVal AlimonyValue As Double)
        Dim PayorValueColName As String = c_PayorValue & CaseNum.ToString
        Dim ReceiverValueColName As String = c_ReceiverValue & CaseNum.ToString
        Dim SearchStr As String = ""
        Dim drSearchResults As DataRow() = Nothing
        SearchStr = "GroupID=" & SummaryGrp.Main & " And ID="
        Dim PayorCSValue As Double = 0.0
        Dim PayorNetDisposableValue As Double = 0.0
        Dim RecNetDisposableValue As Double = 0.0

        'Gross Income
        drSearchResults = MainDT_.Select(SearchStr & MainRow.GrossIncome)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = ParentBO_.Payor.FED.GrossIncome
                .Item(ReceiverValueColName) = ParentBO_.Receiver.FED.GrossIncome
            End With
        End If

        'Tax
        drSearchResults = MainDT_.Select(SearchStr & MainRow.TotalTax)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = ParentBO_.Payor.TotalTax
                .Item(ReceiverValueColName) = ParentBO_.Receiver.TotalTax
            End With
        End If

        'Child Support
        drSearchResults = MainDT_.Select(SearchStr & MainRow.CS)
        If (drSearchResults.Length = 1) Then
            ' Child support is recomputed from the input, not read back from the data item written
            ' earlier, and it is not added into net disposable income below.
            PayorCSValue = GetPayorChildSupportValue(CaseNum)
            With drSearchResults(0)
                .Item(PayorValueColName) = PayorCSValue
                .Item(ReceiverValueColName) = PayorCSValue * -1 'Make Negative
            End With
            AddChartData(CaseNum, GrpType.ChildSupport, PayorCSValue, PayorCSValue * -1)
        End If

        'Alimony
        drSearchResults = MainDT_.Select(SearchStr & MainRow.Alimony)
        If (drSearchResults.Length = 1) Then
            ' After this flip AlimonyValue is negative when the payor pays and positive otherwise,
            ' which also feeds the net disposable figures.
            If Alimony_.PayingParty = CDFEnum.PartyType.Payor Then
                AlimonyValue = AlimonyValue * -1
            End If
            With drSearchResults(0)
                .Item(PayorValueColName) = AlimonyValue
                .Item(ReceiverValueColName) = AlimonyValue * -1
            End With
            AddChartData(CaseNum, GrpType.Alimony, AlimonyValue, AlimonyValue * -1)
        End If

        'Net Disposable
        drSearchResults = MainDT_.Select(SearchStr & MainRow.NetDisposableIncome)
        If (drSearchResults.Length = 1) Then
            ' Only the signed alimony is added to each party's DisposalIncome. Example: if the
            ' payor pays 12000, AlimonyValue is -12000 here, so the payor's figure drops by 12000
            ' and the receiver's rises by 12000.
            PayorNetDisposableValue = ParentBO_.Payor.DisposalIncome + AlimonyValue
            RecNetDisposableValue = ParentBO_.Receiver.DisposalIncome + (AlimonyValue * -1)
            With drSearchResults(0)
                .Item(PayorValueColName) = PayorNetDisposableValue
                .Item(ReceiverValueColName) = RecNetDisposableValue
            End With
            AddChartData(CaseNum, GrpType.NetDisposable, PayorNetDisposableValue, RecNetDisposableValue)
        End If

        'Marginal Federal Tax Rate
        drSearchResults = MainDT_.Select(SearchStr & MainRow.MarginalFedTaxRate)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.FED, CalcTypeFed).MarginalTaxRatePercentage
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.FED, CalcTypeFed).MarginalTaxRatePercentage
            End With
        End If

        'Marginal State Tax Rate
        drSearchResults = MainDT_.Select(SearchStr & MainRow.MarginalStateTaxRate)
        If (drSearchResults.Length = 1) Then
            With drSearchResults(0)
                .Item(PayorValueColName) = CType(ParentBO_.Payor.STATE, CalcTypeState).MarginalTaxRatePercentage
                .Item(ReceiverValueColName) = CType(ParentBO_.Receiver.STATE, CalcTypeState).MarginalTaxRatePercentage
            End With
        End If
    End Sub

    ''' <summary>
    ''' Converts the case's alimony entry to an annual amount. Format with "0" rounds to a whole
    ''' number and returns a string that VB converts back to Double, so weekly and monthly amounts
    ''' come back whole, while other frequencies pass through unrounded. The result is unsigned and
    ''' callers apply the sign. CaseNum starts at 1, hence index CaseNum - 1; a Value array shorter
    ''' than the case number raises an index error.
    ''' </summary>
    Private Function GetPayorAlimonyValue(ByVal CaseNum As Integer) As Double
        Dim RetVal As Double = 0.0

        Select Case Alimony_.Frequency
            Case CDFEnum.PaymentFrequency.Weekly
                RetVal = Format(Alimony_.Value(CaseNum - 1) * CDFEnum.NumOfWeeksInYear, "0")
            Case CDFEnum.PaymentFrequency.Monthly
                RetVal = Format(Alimony_.Value(CaseNum - 1) * CDFEnum.NumOfMonthsInYear, "0")
            Case Else
                RetVal = Alimony_.Value(CaseNum - 1)
        End Select

        Return RetVal
    End Function

    ''' <summary>
    ''' Annualizes the same way as GetPayorAlimonyValue, but returns the amount signed from the
    ''' payor's side. It is negated when the payor pays, so the payor's column shows the outflow as
    ''' negative.
    ''' </summary>
    Private Function GetPayorChildSupportValue(ByVal CaseNum As Integer) As Double
        Dim RetVal As Double = 0.0

        Select Case CS_Data_.Frequency
            Case CDFEnum.PaymentFrequency.Weekly
                RetVal = Format(CS_Data_.Value(CaseNum - 1) * CDFEnum.NumOfWeeksInYear, "0")
            Case CDFEnum.PaymentFrequency.Monthly
                RetVal = Format(CS_Data_.Value(CaseNum - 1) * CDFEnum.NumOfMonthsInYear, "0")
            Case Else
                RetVal = CS_Data_.Value(CaseNum - 1)
        End Select

        If CS_Data_.PayingParty = CDFEnum.PartyType.Payor Then
            RetVal = RetVal * -1
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' Builds a summary table with ID, GroupID, GroupDesc and Description, then
    ''' PayorValue1/ReceiverValue1 through PayorValue5/ReceiverValue5, 14 columns in all. The
    ''' primary key is ID plus GroupID, which lets the same ID appear once per group. Value cells
    ''' that are never filled stay DBNull.
    ''' </summary>
    Private Function InitDetailRetTable(ByVal TableName As String) As DataTable
        Dim DT As New DataTable(TableName)
        Dim dc As DataColumn() = Nothing
        With DT.Columns
            dc = New DataColumn(1) {}
            dc(0) = .Add(colID, Type.GetType("System.Int16"))
            dc(1) = .Add(colGroupID, Type.GetType("System.Int16"))
            .Add(colGroupDesc, Type.GetType("System.String"))
            .Add(colDescription, Type.GetType("System.String"))
            For I As Integer = 1 To MaxCaseCnt
                .Add(c_PayorValue & I.ToString, Type.GetType("System.Double"))
                .Add(c_ReceiverValue & I.ToString, Type.GetType("System.Double"))
            Next
        End With
        'Set primary key
        DT.PrimaryKey = dc
        Return DT

    End Function

    ''' <summary>
    ''' Column layout for GetHeaderData. TaxYear is a string column, and the four dependent counts
    ''' are Int16 columns.
    ''' </summary>
    Private Function InitHeaderRetTable() As DataTable
        Dim DT As New DataTable("AliCSPayemtReport")
        With DT.Columns
            .Add(colHeaderValue, Type.GetType("System.String"))
            .Add("Preparer", Type.GetType("System.String"))
            .Add("PayorReceiverName", Type.GetType("System.String"))
            .Add("DocketNum", Type.GetType("System.String"))
            .Add("FileNum", Type.GetType("System.String"))
            .Add("TaxYear", Type.GetType("System.String"))
            .Add("PayorState", Type.GetType("System.String"))
            .Add("ReceiverState", Type.GetType("System.String"))
            .Add("PayorTaxFillingStatusDesc", Type.GetType("System.String"))
            .Add("ReceiverTaxFillingStatusDesc", Type.GetType("System.String"))
            .Add("PayorNumDepandent", Type.GetType("System.Int16"))
            .Add("ReceiverNumDepandent", Type.GetType("System.Int16"))
            .Add("PayorAddiotionalDependentNum", Type.GetType("System.Int16"))
            .Add("ReceiverAddiotionalDependentNum", Type.GetType("System.Int16"))
        End With

        Return DT
    End Function

    ''' <summary>
    ''' Chart table with one row per case and group, holding Payor and Receiver amounts. It is keyed
    ''' on CaseNum and GrpID, so each group appears at most once per case.
    ''' </summary>
    Private Function InitChartTable() As DataTable
        Dim DT As New DataTable("ChartData")
        Dim dc As DataColumn() = Nothing
        With DT.Columns
            dc = New DataColumn(1) {}
            dc(0) = .Add(colCaseNum, Type.GetType("System.Int16"))
            dc(1) = .Add(colGrpID, Type.GetType("System.Int16"))
            .Add("GrpName", Type.GetType("System.String"))
            .Add("Payor", Type.GetType("System.Double"))
            .Add("Receiver", Type.GetType("System.Double"))
        End With
        'Set primary key
        DT.PrimaryKey = dc
        Return DT
    End Function

End Class
