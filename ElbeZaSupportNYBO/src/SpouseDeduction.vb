' Groups one spouse's nine deduction amounts, each a SupportNYCalcAmount built with the case
' manager and the Annual conversion type. A change to any amount's value or TBD state goes to one
' handler, which raises DeductionChanged and, outside data loading, PropertyChanged for Total so
' bound views recompute the sum. The amounts are exposed read-only, summed by Total, written as a
' deduction element by SaveData, copied from another instance by ImportData, and looked up by
' print tag through the default GetFieldData property.
Imports System.ComponentModel
Imports System.Xml
Imports ElbeZa.SupportNY.Common

Public Class SpouseDeduction

    Implements ISpousalWSXML
    Implements INotifyPropertyChanged


    ''' <summary>
    ''' The shared case manager supplies the XML writer, the LoadingData flag and the case dirty
    ''' flag, and is handed to every amount.
    ''' </summary>
    Dim Manager_ As CaseManager
    ''' <summary>
    ''' Raised on every amount or TBD change, even while data is loading, unlike PropertyChanged.
    ''' </summary>
    Friend Event DeductionChanged()

#Region " Deductions "

    ''' <summary>
    ''' The amounts are declared WithEvents so that the Handles clause of
    ''' Deductions_DeductionChanged can subscribe to their AmountChanged and TBDChanged events.
    ''' </summary>
    Private WithEvents InvestmentExp_ As SupportNYCalcAmount
    Private WithEvents Business_Selfemployment_expenses_ As SupportNYCalcAmount
    Private WithEvents NonPartySpouseAlimony_ As SupportNYCalcAmount
    Private WithEvents PartySpouseAlimony_ As SupportNYCalcAmount
    Private WithEvents ChildSupport_ As SupportNYCalcAmount
    Private WithEvents PublicAssist_ As SupportNYCalcAmount
    Private WithEvents SSIncome_ As SupportNYCalcAmount
    Private WithEvents NYCTax_ As SupportNYCalcAmount
    Private WithEvents FicaTax_ As SupportNYCalcAmount

    Public Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        InvestmentExp_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        Business_Selfemployment_expenses_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        NonPartySpouseAlimony_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        PartySpouseAlimony_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        ChildSupport_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        PublicAssist_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        SSIncome_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        NYCTax_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
        FicaTax_ = New SupportNYCalcAmount(Manager_, CalcAmtConvertTypes.Annual)
    End Sub

    ''' <summary>
    ''' Forwards the flag to the case manager and does nothing when there is no manager.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If (Not Manager_ Is Nothing) Then Manager_.MarkDirty = Value
        End Set
    End Property

    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

    Public ReadOnly Property InvestmentExp() As SupportNYCalcAmount
        Get
            Return InvestmentExp_
        End Get
    End Property

    Public ReadOnly Property Business_Selfemployment_expenses() As SupportNYCalcAmount
        Get
            Return Business_Selfemployment_expenses_
        End Get
    End Property

    Public ReadOnly Property NonPartySpouseAlimony() As SupportNYCalcAmount
        Get
            Return NonPartySpouseAlimony_
        End Get
    End Property

    Public ReadOnly Property PartySpouseAlimony() As SupportNYCalcAmount
        Get
            Return PartySpouseAlimony_
        End Get
    End Property

    Public ReadOnly Property ChildSupport() As SupportNYCalcAmount
        Get
            Return ChildSupport_
        End Get
    End Property

    Public ReadOnly Property PublicAssist() As SupportNYCalcAmount
        Get
            Return PublicAssist_
        End Get
    End Property

    Public ReadOnly Property SSIncome() As SupportNYCalcAmount
        Get
            Return SSIncome_
        End Get
    End Property

    Public ReadOnly Property NYCTax() As SupportNYCalcAmount
        Get
            Return NYCTax_
        End Get
    End Property


    Public ReadOnly Property FicaTax() As SupportNYCalcAmount
        Get
            Return FicaTax_
        End Get
    End Property


    ''' <summary>
    ''' Recomputed on every read as the sum of all nine GetAmount values, stored as an Integer. For
    ''' example, 1,000 investment expenses plus 500 FICA with the rest zero gives 1500.
    ''' </summary>
    Public ReadOnly Property Total() As Integer
        Get
            Total = 0
            Total = InvestmentExp_.GetAmount + Business_Selfemployment_expenses_.GetAmount + NonPartySpouseAlimony_.GetAmount + PartySpouseAlimony_.GetAmount + ChildSupport_.GetAmount + PublicAssist_.GetAmount + SSIncome_.GetAmount + NYCTax_.GetAmount + FicaTax_.GetAmount
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Overwrites the FICA amount with the value the shared Common routine derives from the income.
    ''' It then calls RaiseNotifyEvent on that amount so listeners bound to it refresh.
    ''' </summary>
    Friend Sub CalculateFICA(ByVal IncomeAmount As Integer)
        Dim FICA As Integer = Common.CalculateFICA(IncomeAmount)

        FicaTax_.Amount = FICA
        FicaTax_.RaiseNotifyEvent()
    End Sub

#Region " Function "

    ''' <summary>
    ''' Writes one child element per amount inside deduction, in fixed order; the tags here differ
    ''' from the print tags used by GetFieldData.
    ''' </summary>
    Public Sub SaveData() Implements ISpousalWSXML.SaveData

        Dim xmlOut As XmlTextWriter = Manager_.TextWriter
        xmlOut.WriteStartElement("deduction")

        InvestmentExp_.SaveCompElement("investment_expenses")
        Business_Selfemployment_expenses.SaveCompElement("business_selfemployment_other_expenses")
        NonPartySpouseAlimony_.SaveCompElement("NonPartyAlimony")
        PartySpouseAlimony_.SaveCompElement("PartyAlimony")
        ChildSupport_.SaveCompElement("ChildSupport")
        PublicAssist_.SaveCompElement("PublicAssist")
        SSIncome_.SaveCompElement("SSIncome")
        NYCTax_.SaveCompElement("NYCTax")
        FicaTax_.SaveCompElement("FicaTax")

        xmlOut.WriteEndElement()
        xmlOut = Nothing

    End Sub

    ''' <summary>
    ''' Copies only the Amount of each of the nine deductions from the source instance, field by
    ''' field.
    ''' </summary>
    Friend Sub ImportData(ByVal DeductionBO As SpouseDeduction)

        With DeductionBO

            InvestmentExp_.Amount = .InvestmentExp.Amount
            Business_Selfemployment_expenses.Amount = .Business_Selfemployment_expenses.Amount
            NonPartySpouseAlimony.Amount = .NonPartySpouseAlimony.Amount
            PartySpouseAlimony.Amount = .PartySpouseAlimony.Amount
            ChildSupport.Amount = .ChildSupport.Amount
            PublicAssist.Amount = .PublicAssist.Amount
            SSIncome.Amount = .SSIncome.Amount
            NYCTax.Amount = .NYCTax.Amount
            FicaTax.Amount = .FicaTax.Amount

        End With
    End Sub

    ''' <summary>
    ''' All eighteen value and TBD events share this handler. Total is announced only when the
    ''' manager is not loading, so a bulk load does not fire a recompute for every field.
    ''' </summary>
    Private Sub Deductions_DeductionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles InvestmentExp_.AmountChanged, Business_Selfemployment_expenses_.AmountChanged, NonPartySpouseAlimony_.AmountChanged, PartySpouseAlimony_.AmountChanged, ChildSupport_.AmountChanged, PublicAssist_.AmountChanged, SSIncome_.AmountChanged, NYCTax_.AmountChanged, FicaTax_.AmountChanged, InvestmentExp_.TBDChanged, Business_Selfemployment_expenses_.TBDChanged, NonPartySpouseAlimony_.TBDChanged, PartySpouseAlimony_.TBDChanged, ChildSupport_.TBDChanged, PublicAssist_.TBDChanged, SSIncome_.TBDChanged, NYCTax_.TBDChanged, FicaTax_.TBDChanged
        RaiseEvent DeductionChanged()
        If Not Manager_.LoadingData Then NotifyPropertyChanged("Total")
    End Sub

    ''' <summary>
    ''' Maps a print tag to a formatted amount, for example "InvestExp" to
    ''' InvestmentExp.GetPrintAmount. Total is formatted as currency, so 12345 becomes "$12,345" and
    ''' 0 becomes "$0".
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            GetFieldData = Nothing
            Select Case FieldName
                Case "InvestExp" : GetFieldData = InvestmentExp.GetPrintAmount
                Case "BusExp" : GetFieldData = Business_Selfemployment_expenses.GetPrintAmount
                Case "NonPartySpAlimony" : GetFieldData = NonPartySpouseAlimony.GetPrintAmount
                Case "PartySpAlimony" : GetFieldData = PartySpouseAlimony.GetPrintAmount
                Case "ChildSupport" : GetFieldData = ChildSupport.GetPrintAmount
                Case "PublicAssist" : GetFieldData = PublicAssist.GetPrintAmount
                Case "SSIncome" : GetFieldData = SSIncome.GetPrintAmount
                Case "PublicAssist" : GetFieldData = PublicAssist.GetPrintAmount
                Case "NYCTax" : GetFieldData = NYCTax.GetPrintAmount
                Case "FICATax" : GetFieldData = FicaTax.GetPrintAmount
                Case "Total" : GetFieldData = Format(Total, "$#,##0;($-#,##0)")

            End Select
            ' A tag that matches no case leaves the result as Nothing, so the property throws,
            ' naming the bad tag.
            If GetFieldData Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
        End Get
    End Property

#End Region

End Class
