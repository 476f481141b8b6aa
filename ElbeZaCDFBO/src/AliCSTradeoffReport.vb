' Builds a report of how moving money between child support and alimony changes each party's
' disposable income. LoadData stores the two payment cases, then fills the detail table. For each
' step it writes trial amounts into the parent's non-taxable-income and
' alimony-paid-prior-marriage data items, reads both parties' disposable income into a row, and at
' the end writes the original values back. GetHeaderData builds a new one-row table of case
' identifiers from the parent on each call. GetDetailData returns whatever the last LoadData
' produced, and the helpers that read the stored cases need LoadData to run first.
Option Strict Off
Option Explicit On 
Imports ElbeZa.CDF.Enum

Public Class AliCSTradeoffReport

    Private ParentBO_ As CaseManager
    ''' <summary>
    ''' Set by LoadData; its PayingParty picks the sign in SetChildSupportAmount and its Frequency
    ''' drives GetPayorChildSupportValue.
    ''' </summary>
    Private CS_Data_ As UserCase
    ''' <summary>
    ''' Set by LoadData; its PayingParty picks the sign in SetAlimonyAmount and its Frequency drives
    ''' both GetPayorAlimonyValue overloads.
    ''' </summary>
    Private Alimony_ As UserCase

    ''' <summary>
    ''' Stays Nothing until LoadData runs, and each LoadData replaces it with a new table rather
    ''' than adding to the old one.
    ''' </summary>
    Private DetailDT_ As DataTable = Nothing

    ' Detail datacolumns
    Private Const colAlimony As String = "Alimony"
    Private Const colChildSupport As String = "ChildSupport"
    Private Const colPayorDisposable As String = "PayorDisposable"
    Private Const colReceiverDisposable As String = "ReceiverDisposable"

    Friend Sub New(ByVal ParentBO As CaseManager)
        Me.ParentBO_ = ParentBO
    End Sub

    ''' <summary>
    ''' Values are read from the parent when this runs, so a header taken before or after LoadData
    ''' reflects the parent's state at that moment.
    ''' </summary>
    Public Function GetHeaderData() As DataTable

        Dim HeaderDT As DataTable = InitHeaderRetTable()
        Dim HeaderDR As DataRow = HeaderDT.NewRow
        Dim ApplicationSettings As DefaultSettings = ParentBO_.DefaultSettingsBO

        With ParentBO_
            HeaderDR.Item("TaxYear") = .CaseYearID
            HeaderDR.Item("Preparer") = ApplicationSettings.Preparer
            HeaderDR.Item("PayorReceiverName") = Common.GetFormattedPayorReceiverName(.Payor.Name, .Receiver.Name)
            HeaderDR.Item("DocketNum") = .DocketNum
            HeaderDR.Item("FileNum") = .FileNum
            HeaderDR.Item("PayorState") = .GetStateShortDesc(.Payor.TaxStateID)
            HeaderDR.Item("ReceiverState") = .GetStateShortDesc(.Receiver.TaxStateID)
            HeaderDR.Item("PayorTaxFillingStatusDesc") = .GetFilingStatusDesc(.Payor.FillingStatusID)
            HeaderDR.Item("ReceiverTaxFillingStatusDesc") = .GetFilingStatusDesc(.Receiver.FillingStatusID)
            ' These four columns are Int16, so the parent's dependent counts must fit that range
            ' when the row converts them.
            HeaderDR.Item("PayorNumDepandent") = .PayorNumDepandent
            HeaderDR.Item("ReceiverNumDepandent") = .ReceiverNumDepandent
            HeaderDR.Item("PayorAddiotionalDependentNum") = .PayorAddiotionalDependentNum
            HeaderDR.Item("ReceiverAddiotionalDependentNum") = .ReceiverAddiotionalDependentNum
        End With

        HeaderDT.Rows.Add(HeaderDR)

        Return HeaderDT

    End Function


    ''' <summary>
    ''' Returns Nothing before the first LoadData; later calls hand back the same table instance
    ''' until LoadData runs again.
    ''' </summary>
    Public Function GetDetailData() As DataTable

        Return Me.DetailDT_

    End Function

    Public Sub LoadData(ByVal ChildSupport As UserCase, _
        ByVal Alimony As UserCase, _
        ByVal ToalNumOfSteps As Integer, _
        ByVal FixedChildSupport As Boolean, _
        ByVal AliFromAmt As Double, _
        ByVal AliToAmt As Double)


        CS_Data_ = ChildSupport
        Alimony_ = Alimony

        DetailDT_ = InitDetailRetTable()
        LoadDetailData(ToalNumOfSteps, FixedChildSupport, AliFromAmt, AliToAmt)

    End Sub

    ''' <summary>
    ''' Reads the starting data item values, emits one row per step into DetailDT_ through the Set
    ''' helpers and AddDetailRow, then restores the starting values.
    ''' </summary>
    Private Sub LoadDetailData(ByVal ToalNumOfSteps As Integer, _
        ByVal FixedChildSupport As Boolean, _
        ByVal AliFromAmt As Double, _
        ByVal AliToAmt As Double)

        Dim Payor_Org_NTI As Double = 0.0#
        Dim Receiver_Org_NTI As Double = 0.0#
        Dim Payor_Org_AlimonyPaid As Double = 0.0#
        Dim Receiver_Org_AlimonyPaid As Double = 0.0#
        Dim DataItemRow As DataRowView = Nothing

        ' Get current value

        ' 1. NTI
        DataItemRow = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.NonTaxableIncome)
        ' If the data item is absent, the starting value stays 0 and the Set helpers also skip
        ' writing it.
        If Not DataItemRow Is Nothing Then

            Payor_Org_NTI = CDbl(DataItemRow.Item("PayorValue"))
            Receiver_Org_NTI = CDbl(DataItemRow.Item("ReceiverValue"))
        End If


        ' 2. Alimony Paid
        DataItemRow = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.AlimonyPaidPriorMarriage)
        If Not DataItemRow Is Nothing Then

            Payor_Org_AlimonyPaid = CDbl(DataItemRow.Item("PayorValue"))
            Receiver_Org_AlimonyPaid = CDbl(DataItemRow.Item("ReceiverValue"))
        End If


        ' Get Child Support Value
        Dim Payor_ChildSupport_Value As Double = Me.GetPayorChildSupportValue

        Dim Alimony_Value As Double = 0.0#
        Dim CurrentAlimony_Value As Double = 0.0#

        Dim TotalStepY_Value As Double = 0.0#
        Dim StepY_Value As Double = 0.0#

        ' Unfixed mode splits one combined yearly total. With child support 6000 and alimony 4000,
        ' the total is 10000; four steps give a step of 2500 and rows with child support at 0,
        ' 2500, 5000, 7500 and 10000, while alimony is whatever remains.
        If Not FixedChildSupport Then


            ' Get Payor Alimony Value
            Dim PayorAlimonyValue As Double = GetPayorAlimonyValue()

            ' Get TotalStepY_Value
            TotalStepY_Value = Payor_ChildSupport_Value + PayorAlimonyValue

            ' Calculate Stepy_Value
            StepY_Value = Math.Floor(TotalStepY_Value / ToalNumOfSteps)

            Dim i As Integer
            ' The loop runs ToalNumOfSteps+1 times. With zero steps the division gives a
            ' non-finite step that is never used, and only the final row is added; with a negative
            ' count no rows are added.
            For i = 0 To ToalNumOfSteps
                ' Calculate Alimony Paid Value
                If i < ToalNumOfSteps Then

                    ' Despite its name, Alimony_Value is the child support share here; it goes to
                    ' SetChildSupportAmount and into the ChildSupport column.
                    Alimony_Value = StepY_Value * i
                Else

                    ' The last row takes the exact total so the remainder dropped by Math.Floor
                    ' lands there. For example, a total of 10001 over 4 steps gives 0, 2500, 5000,
                    ' 7500, then 10001.
                    Alimony_Value = TotalStepY_Value
                End If

                CurrentAlimony_Value = TotalStepY_Value - Alimony_Value

                ' StepY Row Calculation
                SetChildSupportAmount(Payor_Org_NTI, Receiver_Org_NTI, Alimony_Value)
                SetAlimonyAmount(Payor_Org_AlimonyPaid, Receiver_Org_AlimonyPaid, CurrentAlimony_Value)

                ' Runs after both Set calls, so the disposable income read in AddDetailRow is
                ' taken while the data items hold this step's amounts.
                Me.AddDetailRow(Alimony_Value, CurrentAlimony_Value)

            Next


        Else


            Dim PayorAlimonyFromAmt As Double = Me.GetPayorAlimonyValue(AliFromAmt)
            Dim PayorAlimonyToAmt As Double = Me.GetPayorAlimonyValue(AliToAmt)

            ' Child Support is same wether it is payor or receiver
            Alimony_Value = Payor_ChildSupport_Value

            ' Fixed mode keeps child support constant and walks alimony between the two annualized
            ' bounds. Monthly bounds of 1000 and 2000 become 12000 and 24000 when a year counts
            ' twelve months, so four steps give 12000, 15000, 18000, 21000 and 24000.
            StepY_Value = Math.Floor((PayorAlimonyToAmt - PayorAlimonyFromAmt) / ToalNumOfSteps)

            Dim i As Integer
            For i = 0 To ToalNumOfSteps


                ' Calculate Alimony Paid Value
                If i < ToalNumOfSteps Then

                    CurrentAlimony_Value = PayorAlimonyFromAmt + StepY_Value * i

                Else

                    ' As in the other branch, the final row uses the exact upper bound, so a step
                    ' count that does not divide the range still ends on AliToAmt.
                    CurrentAlimony_Value = PayorAlimonyToAmt

                End If
                ' StepY Row Calculation
                SetChildSupportAmount(Payor_Org_NTI, Receiver_Org_NTI, Alimony_Value)
                SetAlimonyAmount(Payor_Org_AlimonyPaid, Receiver_Org_AlimonyPaid, CurrentAlimony_Value)

                AddDetailRow(Alimony_Value, CurrentAlimony_Value)

            Next

        End If

        ' Put the original values back once all rows are built
        SetChildSupportAmount(Payor_Org_NTI, Receiver_Org_NTI, 0.0#)
        ' Passing zero makes each helper write the value it read at the start; an item that was
        ' missing then is still skipped.
        SetAlimonyAmount(Payor_Org_AlimonyPaid, Receiver_Org_AlimonyPaid, 0.0#)

    End Sub

    Private Sub AddDetailRow(ByVal CSAmount As Double, ByVal AlimonyAmount As Double)
        Dim dr As DataRow = DetailDT_.NewRow

        With dr
            .Item(colAlimony) = AlimonyAmount
            .Item(colChildSupport) = CSAmount

            ' Only the alimony amount moves disposable income here: it is subtracted from the
            ' payor's figure and added to the receiver's, while child support is shown but not
            ' applied.
            .Item(colPayorDisposable) = ParentBO_.Payor.DisposalIncome - AlimonyAmount
            .Item(colReceiverDisposable) = ParentBO_.Receiver.DisposalIncome + AlimonyAmount

        End With

        DetailDT_.Rows.Add(dr)
    End Sub

    Private Sub SetChildSupportAmount(ByVal Payor_Org_NTI As Double, ByVal Receiver_Org_NTI As Double, ByVal PayorChidAmount As Double)
        Dim DataItemRow As DataRowView = Nothing

        ' When the receiver pays child support the sign flips, so 5000 raises the receiver's
        ' non-taxable income by 5000 and lowers the payor's by 5000.
        If CS_Data_.PayingParty = CDFEnum.PartyType.Receiver Then
            PayorChidAmount *= -1
        End If

        DataItemRow = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.NonTaxableIncome)
        If Not DataItemRow Is Nothing Then

            DataItemRow.Item("PayorValue") = Payor_Org_NTI + PayorChidAmount
            DataItemRow.Item("ReceiverValue") = Receiver_Org_NTI - PayorChidAmount

        End If
    End Sub

    Private Sub SetAlimonyAmount(ByVal Payor_Org_AlimonyPaid As Double, ByVal Receiver_Org_AlimonyPaid As Double, ByVal PayorAlimonyAmount As Double)
        Dim DataItemRow As DataRowView = Nothing

        ' The sign rule runs the other way from child support: unless the receiver pays, the
        ' payor's alimony-paid value drops by the amount and the receiver's rises by it.
        If Alimony_.PayingParty <> CDFEnum.PartyType.Receiver Then
            PayorAlimonyAmount *= -1
        End If

        ' update the alimony paid
        DataItemRow = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.AlimonyPaidPriorMarriage)
        If Not DataItemRow Is Nothing Then

            DataItemRow.Item("PayorValue") = Payor_Org_AlimonyPaid + PayorAlimonyAmount
            DataItemRow.Item("ReceiverValue") = Receiver_Org_AlimonyPaid - PayorAlimonyAmount

        End If
    End Sub

    Private Function GetPayorChildSupportValue() As Double
        Dim ChildSupportValue As Double = 0.0#

        Select Case CS_Data_.Frequency
            Case CDFEnum.PaymentFrequency.Weekly
                ' Format with "0" rounds the annualized product to a whole number before CDbl
                ' turns it back into a Double.
                ChildSupportValue = CDbl(Format(CS_Data_.Value * CDFEnum.NumOfWeeksInYear, "0"))
            Case CDFEnum.PaymentFrequency.Monthly
                ChildSupportValue = CDbl(Format(CS_Data_.Value * CDFEnum.NumOfMonthsInYear, "0"))
            ' Any other frequency uses the stored value unchanged, with no scaling.
            Case Else
                ChildSupportValue = CS_Data_.Value
        End Select

        Return ChildSupportValue

    End Function

    ' Get Payor Alimony Value in Year
    Private Function GetPayorAlimonyValue() As Double
        Dim AlimonyValue As Double = 0.0#

        Select Case Alimony_.Frequency
            Case CDFEnum.PaymentFrequency.Weekly
                AlimonyValue = CDbl(Format(Alimony_.Value * CDFEnum.NumOfWeeksInYear, "0"))
            Case CDFEnum.PaymentFrequency.Monthly
                AlimonyValue = CDbl(Format(Alimony_.Value * CDFEnum.NumOfMonthsInYear, "0"))
            Case Else
                AlimonyValue = Alimony_.Value
        End Select

        Return AlimonyValue

    End Function

    ' this will be used in case of fixed child support only
    Private Function GetPayorAlimonyValue(ByVal Value As Double) As Double
        Dim AlimonyValue As Double = 0.0#

        ' The supplied amount is annualized with the alimony case's frequency, so AliFromAmt and
        ' AliToAmt must be given in that same period.
        Select Case Alimony_.Frequency
            Case CDFEnum.PaymentFrequency.Weekly
                AlimonyValue = CDbl(Format(Value * CDFEnum.NumOfWeeksInYear, "0"))
            Case CDFEnum.PaymentFrequency.Monthly
                AlimonyValue = CDbl(Format(Value * CDFEnum.NumOfMonthsInYear, "0"))
            Case Else
                AlimonyValue = Value
        End Select

        Return AlimonyValue

    End Function

    ''' <summary>
    ''' All four detail columns are Double to match the amounts AddDetailRow writes.
    ''' </summary>
    Private Function InitDetailRetTable() As DataTable
        Dim DetailDT As New DataTable("DetailData")
        Dim ColumnsDC As DataColumnCollection = DetailDT.Columns
        With ColumnsDC
            .Add(AliCSTradeoffReport.colAlimony, System.Type.GetType("System.Double"))
            .Add(AliCSTradeoffReport.colChildSupport, System.Type.GetType("System.Double"))
            .Add(AliCSTradeoffReport.colPayorDisposable, System.Type.GetType("System.Double"))
            .Add(AliCSTradeoffReport.colReceiverDisposable, System.Type.GetType("System.Double"))
        End With

        Return DetailDT
    End Function

    Private Function InitHeaderRetTable() As DataTable
        ' Every header column added below must match a name used in GetHeaderData, or the item
        ' assignment there fails.
        Dim HeaderDT As New DataTable("AliCSPayemtReport")
        Dim ColumnsDC As DataColumnCollection = HeaderDT.Columns


        With ColumnsDC
            .Add("Preparer", System.Type.GetType("System.String"))
            .Add("PayorReceiverName", System.Type.GetType("System.String"))
            .Add("DocketNum", System.Type.GetType("System.String"))
            .Add("FileNum", System.Type.GetType("System.String"))
            .Add("TaxYear", System.Type.GetType("System.String"))
            .Add("PayorState", System.Type.GetType("System.String"))
            .Add("ReceiverState", System.Type.GetType("System.String"))
            .Add("PayorTaxFillingStatusDesc", System.Type.GetType("System.String"))
            .Add("ReceiverTaxFillingStatusDesc", System.Type.GetType("System.String"))
            .Add("PayorNumDepandent", System.Type.GetType("System.Int16"))
            .Add("ReceiverNumDepandent", System.Type.GetType("System.Int16"))
            .Add("PayorAddiotionalDependentNum", System.Type.GetType("System.Int16"))
            .Add("ReceiverAddiotionalDependentNum", System.Type.GetType("System.Int16"))
        End With

        Return HeaderDT

    End Function

    ' Can be, child support or alimony struct
    Public Structure UserCase
        ''' <summary>
        ''' Being a structure, a UserCase passed to LoadData is copied, so later changes to the
        ''' caller's variable do not reach CS_Data_ or Alimony_.
        ''' </summary>
        Dim Frequency As CDFEnum.PaymentFrequency
        Dim PayingParty As CDFEnum.PartyType
        Dim Value As Double
    End Structure

End Class
