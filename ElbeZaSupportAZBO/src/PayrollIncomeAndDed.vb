Imports System.ComponentModel

''' <summary>
''' Payroll income and deductions of the financial statement, per pay period.
''' </summary>
Public Class PayrollIncomeAndDed
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Every amount below is built with this manager, MarkDirty writes through it and Save writes
    ''' to its TextWriter, so it must be set before any other member is used; the constructor does
    ''' not check it for Nothing.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Raised only from UpdateCalculations, and only after NetMonthlyPay_ already holds the new
    ''' value, so a handler that reads NetMonthlyPay sees the updated figure.
    ''' </summary>
    Friend Event NetMonthlyPayChanged As EventHandler
    ''' <summary>
    ''' WithEvents ties the AmountChanged and TBDChanged events of each of these amounts to the
    ''' AmountChanged handler below, so any edit to an amount recalculates the totals.
    ''' </summary>
    Private WithEvents GrossPayPerPeriod_ As SupportAZAmount
    Private WithEvents RateOfPay_ As SupportAZAmount
    Private WithEvents FedWithholding_ As SupportAZAmount
    Private WithEvents FICA_ As SupportAZAmount
    Private WithEvents LocalWageTax_ As SupportAZAmount
    Private WithEvents StateIncomeTax_ As SupportAZAmount
    Private WithEvents MandatoryRet_ As SupportAZAmount
    Private WithEvents UnionDues_ As SupportAZAmount
    Private WithEvents HealthIns_ As SupportAZAmount
    Private WithEvents Other1_Amt_ As SupportAZAmount
    Private WithEvents Other2_Amt_ As SupportAZAmount
    Private WithEvents Other3_Amt_ As SupportAZAmount
    Private WithEvents Other4_Amt_ As SupportAZAmount
    ''' <summary>
    ''' The descriptions start as empty strings, so setting "" on a new object does not mark the
    ''' case dirty.
    ''' </summary>
    Private Other1_Desc_ As String = ""
    Private Other2_Desc_ As String = ""
    Private Other3_Desc_ As String = ""
    Private Other4_Desc_ As String = ""
    ''' <summary>
    ''' This starts as Monthly, so on a new object net pay per period and monthly net pay are the
    ''' same number.
    ''' </summary>
    Private PayPeriod_ As Integer = PayPeriodType.Monthly
    Private PayRateType_ As Integer = 0
    ''' <summary>
    ''' These three derived totals are written only by UpdateCalculations and are not saved. They
    ''' stay 0 until the first recalculation.
    ''' </summary>
    Private TotalDeductions_ As Integer = 0
    Private NetPayPerPayPeriod_ As Integer = 0
    Private NetMonthlyPay_ As Integer = 0

    ''' <summary>
    ''' The constructor does not call UpdateCalculations, so the totals read 0 until an amount,
    ''' PayPeriod or PayRateType changes or a caller recalculates.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        GrossPayPerPeriod_ = New SupportAZAmount(Manager_)
        RateOfPay_ = New SupportAZAmount(Manager_)
        FedWithholding_ = New SupportAZAmount(Manager_)
        FICA_ = New SupportAZAmount(Manager_)
        LocalWageTax_ = New SupportAZAmount(Manager_)
        StateIncomeTax_ = New SupportAZAmount(Manager_)
        MandatoryRet_ = New SupportAZAmount(Manager_)
        UnionDues_ = New SupportAZAmount(Manager_)
        HealthIns_ = New SupportAZAmount(Manager_)
        Other1_Amt_ = New SupportAZAmount(Manager_)
        Other2_Amt_ = New SupportAZAmount(Manager_)
        Other3_Amt_ = New SupportAZAmount(Manager_)
        Other4_Amt_ = New SupportAZAmount(Manager_)
    End Sub

    ''' <summary>
    ''' Setters here only ever pass True. Clearing the dirty flag is left to the manager.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Info must be the exact property name. UpdateCalculations passes the literal names of the
    ''' three derived properties.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal Info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(Info))
    End Sub

    Public ReadOnly Property GrossPayPerPeriod() As SupportAZAmount
        Get
            Return GrossPayPerPeriod_
        End Get
    End Property
    Public ReadOnly Property RateOfPay() As SupportAZAmount
        Get
            Return RateOfPay_
        End Get
    End Property
    Public ReadOnly Property FedWithholding() As SupportAZAmount
        Get
            Return FedWithholding_
        End Get
    End Property
    Public ReadOnly Property FICA() As SupportAZAmount
        Get
            Return FICA_
        End Get
    End Property
    Public ReadOnly Property LocalWageTax() As SupportAZAmount
        Get
            Return LocalWageTax_
        End Get
    End Property
    Public ReadOnly Property StateIncomeTax() As SupportAZAmount
        Get
            Return StateIncomeTax_
        End Get
    End Property
    Public ReadOnly Property MandatoryRet() As SupportAZAmount
        Get
            Return MandatoryRet_
        End Get
    End Property
    Public ReadOnly Property UnionDues() As SupportAZAmount
        Get
            Return UnionDues_
        End Get
    End Property
    Public ReadOnly Property HealthIns() As SupportAZAmount
        Get
            Return HealthIns_
        End Get
    End Property
    Public ReadOnly Property Other1_Amt() As SupportAZAmount
        Get
            Return Other1_Amt_
        End Get
    End Property
    Public ReadOnly Property Other2_Amt() As SupportAZAmount
        Get
            Return Other2_Amt_
        End Get
    End Property
    Public ReadOnly Property Other3_Amt() As SupportAZAmount
        Get
            Return Other3_Amt_
        End Get
    End Property
    Public ReadOnly Property Other4_Amt() As SupportAZAmount
        Get
            Return Other4_Amt_
        End Get
    End Property
    Public Property Other1_Desc() As String
        Get
            Return Other1_Desc_
        End Get
        Set(ByVal Value As String)
            ' The description setters mark the case dirty without raising PropertyChanged or
            ' recalculating, since descriptions do not enter any total. VB string comparison
            ' treats Nothing as "", so setting Nothing over "" is not a change.
            If Other1_Desc_ <> Value Then MarkDirty = True : Other1_Desc_ = Value
        End Set
    End Property
    Public Property Other2_Desc() As String
        Get
            Return Other2_Desc_
        End Get
        Set(ByVal Value As String)
            If Other2_Desc_ <> Value Then MarkDirty = True : Other2_Desc_ = Value
        End Set
    End Property
    Public Property Other3_Desc() As String
        Get
            Return Other3_Desc_
        End Get
        Set(ByVal Value As String)
            If Other3_Desc_ <> Value Then MarkDirty = True : Other3_Desc_ = Value
        End Set
    End Property
    Public Property Other4_Desc() As String
        Get
            Return Other4_Desc_
        End Get
        Set(ByVal Value As String)
            If Other4_Desc_ <> Value Then MarkDirty = True : Other4_Desc_ = Value
        End Set
    End Property
    Public Property PayPeriod() As Integer
        Get
            Return PayPeriod_
        End Get
        Set(ByVal Value As Integer)
            ' Any Integer is accepted. A value that matches no PayPeriodType case makes the
            ' monthly amount 0 through Case Else. The case is marked dirty before the
            ' recalculation runs.
            If PayPeriod_ <> Value Then
                MarkDirty = True
                PayPeriod_ = Value
                UpdateCalculations()
            End If
        End Set
    End Property
    Public Property PayRateType() As Integer
        Get
            Return PayRateType_
        End Get
        Set(ByVal Value As Integer)
            ' Recalculates even though UpdateCalculations does not read PayRateType_. The totals
            ' come out the same, but the notifications still fire.
            If PayRateType_ <> Value Then
                MarkDirty = True
                PayRateType_ = Value
                UpdateCalculations()
            End If
        End Set
    End Property
    Public ReadOnly Property TotalDeductions() As Integer
        Get
            Return TotalDeductions_
        End Get
    End Property
    Public ReadOnly Property NetPayPerPayPeriod() As Integer
        Get
            Return NetPayPerPayPeriod_
        End Get
    End Property
    Public ReadOnly Property NetMonthlyPay() As Integer
        Get
            Return NetMonthlyPay_
        End Get
    End Property

    ''' <summary>
    ''' Deductions of one pay period, the net pay of the period and that net pay as a monthly
    ''' amount by the pay period (weekly x 52 / 12, bi-weekly x 26 / 12, semi-monthly x 2,
    ''' quarterly / 3, annually / 12). NetMonthlyPayChanged only on a change.
    ''' </summary>
    Friend Sub UpdateCalculations()
        ' The eleven deductions are summed first and converted with CInt once, so rounding applies
        ' to the total and not to each amount. GrossPayPerPeriod and RateOfPay are not part of
        ' this sum.
        TotalDeductions_ = CInt(FedWithholding_.GetAmount + FICA_.GetAmount + LocalWageTax_.GetAmount + StateIncomeTax_.GetAmount _
            + MandatoryRet_.GetAmount + UnionDues_.GetAmount + HealthIns_.GetAmount + Other1_Amt_.GetAmount + Other2_Amt_.GetAmount + Other3_Amt_.GetAmount + Other4_Amt_.GetAmount)
        ' Gross is converted on its own. When deductions exceed gross, net pay is negative, and
        ' GetFieldData prints it in brackets.
        NetPayPerPayPeriod_ = CInt(GrossPayPerPeriod_.GetAmount) - TotalDeductions_
        Dim Monthly As Integer
        Select Case PayPeriod_
            ' In VB, / gives a Double, so CInt rounds the result. For example, a weekly net of 500
            ' gives 500 x 52 / 12 = 2166.67, which becomes 2167, and a bi-weekly net of 1000 gives
            ' 26000 / 12 = 2166.67, which also becomes 2167.
            Case PayPeriodType.Weekly : Monthly = CInt(NetPayPerPayPeriod_ * 52 / 12)
            Case PayPeriodType.BiWeekly : Monthly = CInt(NetPayPerPayPeriod_ * 26 / 12)
            ' Integer multiplication, so no rounding happens here: a semi-monthly net of 800 gives
            ' 1600.
            Case PayPeriodType.SemiMonthly : Monthly = NetPayPerPayPeriod_ * 2
            Case PayPeriodType.Monthly : Monthly = NetPayPerPayPeriod_
            ' A quarterly net of 1000 gives 333.33, which becomes 333. An annual net of 30000
            ' gives 2500.
            Case PayPeriodType.Quarterly : Monthly = CInt(NetPayPerPayPeriod_ / 3)
            Case PayPeriodType.Annually : Monthly = CInt(NetPayPerPayPeriod_ / 12)
            Case Else : Monthly = 0
        End Select
        ' These two notifications fire on every call, even when the values did not change. Only
        ' the monthly figure is guarded by a comparison.
        NotifyPropertyChanged("TotalDeductions")
        NotifyPropertyChanged("NetPayPerPayPeriod")
        ' NetMonthlyPay_ starts at 0, so a first calculation that also gives 0 raises neither the
        ' notification nor NetMonthlyPayChanged.
        If Monthly <> NetMonthlyPay_ Then
            NetMonthlyPay_ = Monthly
            NotifyPropertyChanged("NetMonthlyPay")
            RaiseEvent NetMonthlyPayChanged(Me, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves 26 events, the two change events of each of the 13 amounts. A change to
    ''' RateOfPay also recalculates even though the sums do not read it.
    ''' </summary>
    Private Sub AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            GrossPayPerPeriod_.AmountChanged, GrossPayPerPeriod_.TBDChanged, _
            RateOfPay_.AmountChanged, RateOfPay_.TBDChanged, _
            FedWithholding_.AmountChanged, FedWithholding_.TBDChanged, _
            FICA_.AmountChanged, FICA_.TBDChanged, _
            LocalWageTax_.AmountChanged, LocalWageTax_.TBDChanged, _
            StateIncomeTax_.AmountChanged, StateIncomeTax_.TBDChanged, _
            MandatoryRet_.AmountChanged, MandatoryRet_.TBDChanged, _
            UnionDues_.AmountChanged, UnionDues_.TBDChanged, _
            HealthIns_.AmountChanged, HealthIns_.TBDChanged, _
            Other1_Amt_.AmountChanged, Other1_Amt_.TBDChanged, _
            Other2_Amt_.AmountChanged, Other2_Amt_.TBDChanged, _
            Other3_Amt_.AmountChanged, Other3_Amt_.TBDChanged, _
            Other4_Amt_.AmountChanged, Other4_Amt_.TBDChanged
        UpdateCalculations()
    End Sub

    ''' <summary>
    ''' XmlWriter requires attributes to be written before any element content, so all six
    ''' attributes come before the amount child elements. The derived totals are not written; they
    ''' come from the saved amounts and pay period.
    ''' </summary>
    Friend Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("payroll_and_deductions")
            ' PayPeriod and PayRateType are stored as their integer values, so renumbering
            ' PayPeriodType would change the meaning of existing saved files.
            .WriteAttributeString("pay_period", CStr(PayPeriod))
            .WriteAttributeString("pay_payrate_type", CStr(PayRateType))
            .WriteAttributeString("other1_desc", Other1_Desc)
            .WriteAttributeString("other2_desc", Other2_Desc)
            .WriteAttributeString("other3_desc", Other3_Desc)
            .WriteAttributeString("other4_desc", Other4_Desc)
            GrossPayPerPeriod.SaveCompElement("gross_pay_period")
            RateOfPay.SaveCompElement("rate_of_paye")
            FedWithholding.SaveCompElement("fed_withholding")
            FICA.SaveCompElement("fica")
            LocalWageTax.SaveCompElement("local_wage_tax")
            StateIncomeTax.SaveCompElement("state_inc_tax")
            MandatoryRet.SaveCompElement("mandatory_ret")
            UnionDues.SaveCompElement("union_dues")
            HealthIns.SaveCompElement("health_ins")
            Other1_Amt.SaveCompElement("other1")
            Other2_Amt.SaveCompElement("other2")
            Other3_Amt.SaveCompElement("other3")
            Other4_Amt.SaveCompElement("other4")
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>A field of the print forms by its property name; amounts as printed.</summary>
    Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            ' SubObjName is ignored. Amounts use their own print formatting, while the three
            ' derived totals are formatted here in whole dollars, so -250 prints as "($-250)".
            Select Case FieldName
                Case "GrossPayPerPeriod" : Return GrossPayPerPeriod.GetPrintAmount
                Case "RateOfPay" : Return RateOfPay.GetPrintAmount
                Case "FedWithholding" : Return FedWithholding.GetPrintAmount
                Case "FICA" : Return FICA.GetPrintAmount
                Case "LocalWageTax" : Return LocalWageTax.GetPrintAmount
                Case "StateIncomeTax" : Return StateIncomeTax.GetPrintAmount
                Case "MandatoryRet" : Return MandatoryRet.GetPrintAmount
                Case "UnionDues" : Return UnionDues.GetPrintAmount
                Case "HealthIns" : Return HealthIns.GetPrintAmount
                Case "Other1_Amt" : Return Other1_Amt.GetPrintAmount
                Case "Other2_Amt" : Return Other2_Amt.GetPrintAmount
                Case "Other3_Amt" : Return Other3_Amt.GetPrintAmount
                Case "Other4_Amt" : Return Other4_Amt.GetPrintAmount
                Case "Other1_Desc" : Return Other1_Desc
                Case "Other2_Desc" : Return Other2_Desc
                Case "Other3_Desc" : Return Other3_Desc
                Case "Other4_Desc" : Return Other4_Desc
                Case "TotalDeductions" : Return Format(TotalDeductions, "$#,##0;($-#,##0)")
                Case "NetPayPerPayPeriod" : Return Format(NetPayPerPayPeriod, "$#,##0;($-#,##0)")
                Case "NetMonthlyPay" : Return Format(NetMonthlyPay, "$#,##0;($-#,##0)")
            End Select
            ' Reached only when no case matched, because every case returns. An empty description
            ' still returns "" and does not throw.
            Throw New Exception(FieldName & " Not a valid field tag.")
        End Get
    End Property

End Class
