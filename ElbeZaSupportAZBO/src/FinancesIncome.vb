''' <summary>
''' BusinessIncome holds one business interest's details, and FinancesIncome groups payroll income,
''' other income and that business record under one case. Every change is reported by setting the
''' shared CaseManager's MarkDirty. FinancesIncome recalculates its monthly total whenever the
''' payroll or other-income events fire, and raises PropertyChanged for bound views. SaveData opens
''' a finances_income element on the manager's TextWriter and then has each child write its own
''' element inside it, so the writer must already be open. GetFieldData resolves report tags by
''' passing them down to the child named by the first tag.
''' </summary>
Public Class BusinessIncome

    ''' <summary>
    ''' Declared WithEvents so the Address object's DataChanged event reaches the handler below, and
    ''' an address edit marks the case dirty like any other field.
    ''' </summary>
    Private WithEvents AddressBO_ As Address
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Parent must not be Nothing, because every setter and Save go through Manager_; the amount
    ''' objects are handed the same manager.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)
        Manager_ = Parent
        AddressBO_ = New Address
        NumberOfStock_ = New SupportAZNumericAmount(Manager_)
        NumberOfOutStandingStock_ = New SupportAZNumericAmount(Manager_)
        GrossSalesInThisYear_ = New SupportAZAmount(Manager_)
    End Sub


    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        MarkDirty = True
    End Sub

    ''' <summary>
    ''' The dirty flag is kept on the manager, not here, so a change to any part of the case is seen
    ''' in one place.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Val As Boolean)
            Manager_.MarkDirty = Val
        End Set
    End Property

    Public ReadOnly Property Address() As Address
        Get
            Return AddressBO_
        End Get
    End Property

    Private BusinessName_ As String = ""
    Public Property BusinessName() As String
        Get
            Return BusinessName_
        End Get
        Set(ByVal Val As String)
            ' The colon puts both statements inside the single-line If, so the flag is set and the
            ' value stored only when the value differs. In VB string comparison, Nothing and ""
            ' are equal, so assigning Nothing over "" changes nothing.
            If BusinessName_ <> Val Then MarkDirty = True : BusinessName_ = Val
        End Set
    End Property

    Private Phone_ As String = ""
    Public Property Phone() As String
        Get
            Return Phone_
        End Get
        Set(ByVal Val As String)
            If Phone_ <> Val Then MarkDirty = True : Phone_ = Val
        End Set
    End Property

    Private TypeOfBusinessEntity_ As String = ""
    Public Property TypeOfBusinessEntity() As String
        Get
            Return TypeOfBusinessEntity_
        End Get
        Set(ByVal Val As String)
            If TypeOfBusinessEntity_ <> Val Then MarkDirty = True : TypeOfBusinessEntity_ = Val
        End Set
    End Property

    ''' <summary>
    ''' The state is stored as a plain Integer, so any value is accepted here; GetFieldData turns
    ''' NotSet into a blank string.
    ''' </summary>
    Private StateOfIncorporation_ As Integer = StateList.NotSet
    Public Property StateOfIncorporation() As Integer
        Get
            Return StateOfIncorporation_
        End Get
        Set(ByVal Val As Integer)
            If StateOfIncorporation_ <> Val Then MarkDirty = True : StateOfIncorporation_ = Val
        End Set
    End Property

    ''' <summary>
    ''' Date.MinValue stands for "no date entered". The property reads and writes short date strings
    ''' in the current culture.
    ''' </summary>
    Private DateOfIncorporation_ As Date = Date.MinValue
    Public Property DateOfIncorporation() As String
        Get
            Return DateOfIncorporation_.ToShortDateString()
        End Get
        Set(ByVal Val As String)
            ' The short-date comparison ignores time of day. For example, with 3/5/2010 stored,
            ' setting "3/5/2010 14:30" is no change, while "3/6/2010 09:00" stores 3/6/2010 at
            ' midnight. CDate throws on a string it cannot parse.
            If DateOfIncorporation_.ToShortDateString() <> CDate(Val).ToShortDateString() Then
                MarkDirty = True
                DateOfIncorporation_ = CDate(CDate(Val).ToShortDateString())
            End If
        End Set
    End Property


    'Returns flag indicating wheather Date Of Incorporation was set
    Private DateOfIncorporation_Exists_ As Boolean = False
    ''' <summary>
    ''' The getter works this out from the stored date and ignores the backing flag; the flag is
    ''' only used by the setter to decide whether to mark the case dirty.
    ''' </summary>
    Public Property DateOfIncorporation_Exists() As Boolean
        Get
            Return DateOfIncorporation_.ToShortDateString() <> Date.MinValue.ToShortDateString()
        End Get
        Set(ByVal Val As Boolean)
            If DateOfIncorporation_Exists_ <> Val Then MarkDirty = True : DateOfIncorporation_Exists_ = Val
            ' Setting False clears the date by passing MinValue through the DateOfIncorporation
            ' setter, which also marks the case dirty if a date was stored. Setting True stores no
            ' date, so Get stays False until a real date is assigned.
            If DateOfIncorporation_Exists_ = False Then
                DateOfIncorporation = Date.MinValue.ToShortDateString()
            End If
        End Set
    End Property

    Private NatureOfInterest_ As String = ""
    Public Property NatureOfInterest() As String
        Get
            Return NatureOfInterest_
        End Get
        Set(ByVal Val As String)
            If NatureOfInterest_ <> Val Then MarkDirty = True : NatureOfInterest_ = Val
        End Set
    End Property

    Private NatureOfBusiness_ As String = ""

    Public Property NatureOfBusiness() As String
        Get
            Return NatureOfBusiness_
        End Get
        Set(ByVal Val As String)
            If NatureOfBusiness_ <> Val Then MarkDirty = True : NatureOfBusiness_ = Val
        End Set
    End Property

    Private PercentOwnership_ As Double
    Public Property PercentOwnership() As Double
        Get
            Return PercentOwnership_
        End Get
        Set(ByVal Val As Double)
            If PercentOwnership_ <> Val Then MarkDirty = True : PercentOwnership_ = Val
        End Set
    End Property

    ''' <summary>
    ''' Exposed read-only, so callers edit the amount object's contents but cannot replace it.
    ''' </summary>
    Private WithEvents NumberOfStock_ As SupportAZNumericAmount
    Public ReadOnly Property NumberOfStock() As SupportAZNumericAmount
        Get
            Return NumberOfStock_
        End Get
    End Property

    Private WithEvents NumberOfOutStandingStock_ As SupportAZNumericAmount
    Public ReadOnly Property NumberOfOutStandingStock() As SupportAZNumericAmount
        Get
            Return NumberOfOutStandingStock_
        End Get
    End Property

    Private GrossSalesInThisYear_ As SupportAZAmount
    Public ReadOnly Property GrossSalesInThisYear() As SupportAZAmount
        Get
            Return GrossSalesInThisYear_
        End Get
    End Property

    ''' <summary>
    ''' Attributes are written right after WriteStartElement, because an XmlWriter accepts
    ''' attributes only before any child content of the element. The amounts and the address are
    ''' written inside business_info before WriteEndElement closes it.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("business_info")
            .WriteAttributeString("business_name", BusinessName)
            .WriteAttributeString("phone", Phone)
            .WriteAttributeString("business_type_of_entity", TypeOfBusinessEntity)
            .WriteAttributeString("business_state_of_incorporation", StateOfIncorporation)
            .WriteAttributeString("business_date_of_incorporation", DateOfIncorporation)
            .WriteAttributeString("business_interest", NatureOfInterest)
            .WriteAttributeString("business_business", NatureOfBusiness)
            .WriteAttributeString("percent_ownership", PercentOwnership)

            NumberOfStock.SaveAttribute("num_of_stock")
            NumberOfOutStandingStock.SaveAttribute("num_of_outstanding_stock")
            GrossSalesInThisYear.SaveCompElement("num_of_outstanding_stock")
            AddressBO_.Save(Manager_, "business_address")
            .WriteEndElement()
        End With
    End Sub

#Region " Field Data Getter "

    ''' <summary>
    ''' SubObjName is accepted but not used in the shown cases.
    ''' </summary>
    Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim ReturnValue As String = Nothing
            Select Case FieldName

                Case "BusinessName"
                    ReturnValue = BusinessName

                Case "Address"
                    ReturnValue = GetFullAddress(AddressBO_.Address1, AddressBO_.Address2, AddressBO_.City, AddressBO_.State, AddressBO_.Zip, AddressCombinedType.AddressAndCityState)

                Case "TelNo"
                    ReturnValue = Phone

                Case "TypeOfBusinessEntity"
                    ReturnValue = TypeOfBusinessEntity

                Case "State"
                    ' The stored integer is turned into its StateList name; NotSet becomes "", and
                    ' an integer with no matching member becomes its digits.
                    ReturnValue = CType(StateOfIncorporation, StateList).ToString()
                    If ReturnValue = StateList.NotSet.ToString() Then ReturnValue = ""

                Case "IncorpDate"
                    If DateOfIncorporation_Exists = True Then
                        ReturnValue = DateOfIncorporation.ToString()
                    Else
                        ReturnValue = ""
                    End If

                Case "NatureOfInterest"
                    ReturnValue = NatureOfInterest

                Case "NatureOfBusiness"
                    ReturnValue = NatureOfBusiness

                Case "PercentOwnership"
                    ' For example, 25.5 gives "25.5 %", formatted by CStr in the current culture.
                    ReturnValue = CStr(PercentOwnership) & " %"

                Case "NumberOfStock"
                    ReturnValue = NumberOfStock.GetPrintAmount

                Case "NumberOfOutStandingStock"
                    ReturnValue = NumberOfOutStandingStock.GetPrintAmount

                Case "GrossSalesInThisYear"
                    ReturnValue = GrossSalesInThisYear.GetPrintAmount

            End Select

            ' A tag outside the cases above leaves ReturnValue as Nothing and ends here with an
            ' exception.
            If ReturnValue Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")

            Return ReturnValue
        End Get
    End Property

#End Region

End Class

Public Class FinancesIncome
    Implements System.ComponentModel.INotifyPropertyChanged

    Private Const IncNotesLblValue = "Financials Income"
    Private Manager_ As CaseManager

    ''' <summary>
    ''' These two are WithEvents so their change events drive OnIncomeChanged; BusinessIncome_ is
    ''' not, since it does not feed the monthly total.
    ''' </summary>
    Private WithEvents PayrollIncome_ As PayrollIncomeAndDed
    Private WithEvents OtherIncome_ As OtherIncome
    Private BusinessIncome_ As BusinessIncome

    Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        PayrollIncome_ = New PayrollIncomeAndDed(Manager)
        OtherIncome_ = New OtherIncome(Manager)
        BusinessIncome_ = New BusinessIncome(Manager)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    'event is necessary to implement INotifyPropertyChanged interface
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
    Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Passes the property name so bound listeners know which value to read again.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

    Public ReadOnly Property PayrollIncome() As PayrollIncomeAndDed
        Get
            Return PayrollIncome_
        End Get
    End Property

    Public ReadOnly Property OtherIncome() As OtherIncome
        Get
            Return OtherIncome_
        End Get
    End Property

    Public ReadOnly Property BusinessIncome() As BusinessIncome
        Get
            Return BusinessIncome_
        End Get
    End Property

    Private Notes_ As String = ""
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Val As String)
            If Notes_ <> Val Then MarkDirty = True : Notes_ = Val
        End Set
    End Property

#Region " Calculated Data "

    ''' <summary>
    ''' The private setter raises PropertyChanged on every assignment, even when the new total
    ''' equals the old one.
    ''' </summary>
    Private TotalMonthlyIncome_ As Integer
    Public Property TotalMonthlyIncome() As Integer
        Get
            Return TotalMonthlyIncome_
        End Get
        Private Set(ByVal Value As Integer)
            TotalMonthlyIncome_ = Value
            NotifyPropertyChanged("TotalMonthlyIncome")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Either event leads to a full recalculation rather than an update of the one changed part.
    ''' </summary>
    Private Sub OnIncomeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PayrollIncome_.NetMonthlyPayChanged, OtherIncome_.TotalMonthlyChanged
        CalculateTotalMonthlyIncome()
    End Sub

    Private Sub CalculateTotalMonthlyIncome()
        ' The total is NetMonthlyPay plus TotalMonthly, stored as an Integer.
        TotalMonthlyIncome = PayrollIncome.NetMonthlyPay + OtherIncome.TotalMonthly
    End Sub

    ''' <summary>
    ''' The Notes attribute must come before the children's Save calls, since attributes cannot
    ''' follow child content. The three children write inside finances_income, in this order, before
    ''' WriteEndElement.
    ''' </summary>
    Public Sub SaveData()
        Dim TW As System.Xml.XmlTextWriter = Manager_.TextWriter

        TW.WriteStartElement("finances_income")

        TW.WriteAttributeString("Notes", Notes)

        PayrollIncome.Save()
        OtherIncome.Save()
        BusinessIncome.Save()

        TW.WriteEndElement()
        ' This only drops the local reference; the manager's writer stays open for whatever is
        ' written next.
        TW = Nothing
    End Sub

    ''' <summary>
    ''' The children are updated first so the total adds up their fresh values. Their updates may
    ''' already fire the change events; the last call makes sure the total is recalculated either
    ''' way.
    ''' </summary>
    Public Sub UpdateCalculations()
        PayrollIncome.UpdateCalculations()
        OtherIncome.UpdateCalculations()
        CalculateTotalMonthlyIncome()
    End Sub

#Region " Field Data Getter "

#Region " FieldTags Summary "
    'PI - PayrollIncome
    'OI - OtherIncome
    'BI - BusinessIncome
    'InfoType.PartyType.Address
    'InfoType.PartyType.TelNo
    'InfoType.PartyType.TypeOfBusinessEntity
    'InfoType.PartyType.State
    'InfoType.PartyType.IncorpDate
    'InfoType.PartyType.NatureOfInterest
    'InfoType.PartyType.NatureOfBusiness
    'InfoType.PartyType.PercentOwnership
    'InfoType.PartyType.NumberOfStock
    'InfoType.PartyType.NumberOfOutStandingStock
    'InfoType.PartyType.GrossSalesInThisYear

#End Region

    ''' <summary>
    ''' SubObjName2 and FieldName are passed to the child chosen by SubObjName1. An empty first tag
    ''' serves only Notes_Label. Unlike BusinessIncome, an unmatched combination returns Nothing
    ''' here instead of throwing, though a BI lookup can still throw from the child.
    ''' </summary>
    Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim ReturnValue As String = Nothing
            'Sub Objects' Names
            Select Case SubObjName1

                'Call payroll income receiver for data
                Case "PI"
                    ReturnValue = PayrollIncome.GetFieldData(SubObjName2, FieldName)

                    'Call OI income receiver for data
                Case "OI"
                    ReturnValue = OtherIncome.GetFieldData(SubObjName2, FieldName)

                    'Call BI receiver for data
                Case "BI"
                    ReturnValue = BusinessIncome.GetFieldData(SubObjName2, FieldName)

                Case ""
                    Select Case FieldName
                        Case "Notes_Label"
                            ' For example, Notes of "  paid weekly " gives "Financials Income", a
                            ' line break, then "paid weekly"; notes that are blank after trimming
                            ' give "".
                            If Notes.Trim.Length > 0 Then
                                ReturnValue = IncNotesLblValue & vbNewLine & Notes.Trim()
                            Else
                                ReturnValue = ""
                            End If
                    End Select

            End Select
            Return ReturnValue
        End Get
    End Property

#End Region
End Class
