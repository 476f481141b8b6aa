Imports System.ComponentModel

''' <summary>
''' Other monthly income of the financial statement.
''' </summary>
Public Class OtherIncome
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Parent case object: its MarkDirty flag receives every change to a description, and its
    ''' TextWriter is where Save writes. The same instance is passed to each amount in the
    ''' constructor.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Raised only by UpdateCalculations, only when the recomputed total differs from the stored
    ''' one, and always after the PropertyChanged notice for TotalMonthly.
    ''' </summary>
    Friend Event TotalMonthlyChanged As EventHandler
    ''' <summary>
    ''' The amount fields are declared WithEvents so that AmountChanged below can list their events
    ''' in its Handles clause. Assigning a new instance to one of these fields moves the handler to
    ''' the new instance, which is how the constructor's assignments wire up recalculation.
    ''' </summary>
    Private WithEvents Emp_AutoAllowance_ As SupportAZCalcAmount
    Private WithEvents Emp_AutoOther_ As SupportAZCalcAmount
    Private WithEvents Emp_Lodging_ As SupportAZCalcAmount
    Private WithEvents Emp_Other_ As SupportAZCalcAmount
    Private WithEvents CommissionsAndBonuses_ As SupportAZCalcAmount
    Private WithEvents Tips_ As SupportAZCalcAmount
    Private WithEvents Self_Employment_ As SupportAZCalcAmount
    Private WithEvents SocialSecurity_ As SupportAZCalcAmount
    Private WithEvents WorkersComp_ As SupportAZCalcAmount
    Private WithEvents UnEmpComp_ As SupportAZCalcAmount
    Private WithEvents GiftsAndPrizes_ As SupportAZCalcAmount
    Private WithEvents PaymentFromSpouse_ As SupportAZCalcAmount
    Private WithEvents Rents_ As SupportAZCalcAmount
    Private WithEvents HouseHoldContriPaymentFromOth_ As SupportAZCalcAmount
    Private WithEvents Other1_Amt_ As SupportAZCalcAmount
    Private WithEvents Other2_Amt_ As SupportAZCalcAmount
    Private WithEvents Other3_Amt_ As SupportAZCalcAmount
    Private WithEvents Other4_Amt_ As SupportAZCalcAmount
    ''' <summary>
    ''' Descriptions start as "" rather than Nothing, so their getters, GetFieldData and Save return
    ''' empty text for descriptions that were never set.
    ''' </summary>
    Private Other1_Desc_ As String = ""
    Private Other2_Desc_ As String = ""
    Private Other3_Desc_ As String = ""
    Private Other4_Desc_ As String = ""
    Private EPBE_Other_Desc_ As String = ""
    ''' <summary>
    ''' Holds the last computed total. It starts at 0, so a first recalculation whose sum is also 0
    ''' raises neither PropertyChanged nor TotalMonthlyChanged.
    ''' </summary>
    Private TotalMonthly_ As Integer = 0

    ''' <summary>
    ''' Each of the 18 amounts is created with the same manager. The total is not computed here. It
    ''' stays 0 until an amount raises AmountChanged or TBDChanged, or until UpdateCalculations is
    ''' called directly.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Emp_AutoAllowance_ = New SupportAZCalcAmount(Manager_)
        Emp_AutoOther_ = New SupportAZCalcAmount(Manager_)
        Emp_Lodging_ = New SupportAZCalcAmount(Manager_)
        Emp_Other_ = New SupportAZCalcAmount(Manager_)
        CommissionsAndBonuses_ = New SupportAZCalcAmount(Manager_)
        Tips_ = New SupportAZCalcAmount(Manager_)
        Self_Employment_ = New SupportAZCalcAmount(Manager_)
        SocialSecurity_ = New SupportAZCalcAmount(Manager_)
        WorkersComp_ = New SupportAZCalcAmount(Manager_)
        UnEmpComp_ = New SupportAZCalcAmount(Manager_)
        GiftsAndPrizes_ = New SupportAZCalcAmount(Manager_)
        PaymentFromSpouse_ = New SupportAZCalcAmount(Manager_)
        Rents_ = New SupportAZCalcAmount(Manager_)
        HouseHoldContriPaymentFromOth_ = New SupportAZCalcAmount(Manager_)
        Other1_Amt_ = New SupportAZCalcAmount(Manager_)
        Other2_Amt_ = New SupportAZCalcAmount(Manager_)
        Other3_Amt_ = New SupportAZCalcAmount(Manager_)
        Other4_Amt_ = New SupportAZCalcAmount(Manager_)
    End Sub

    ''' <summary>
    ''' Write-only shortcut that forwards the flag to the manager. The description setters only ever
    ''' set it to True.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' In this class, PropertyChanged is raised only for "TotalMonthly". The description setters
    ''' mark the case dirty but send no change notice.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal Info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(Info))
    End Sub

    Public ReadOnly Property Emp_AutoAllowance() As SupportAZCalcAmount
        Get
            Return Emp_AutoAllowance_
        End Get
    End Property
    Public ReadOnly Property Emp_AutoOther() As SupportAZCalcAmount
        Get
            Return Emp_AutoOther_
        End Get
    End Property
    Public ReadOnly Property Emp_Lodging() As SupportAZCalcAmount
        Get
            Return Emp_Lodging_
        End Get
    End Property
    Public ReadOnly Property Emp_Other() As SupportAZCalcAmount
        Get
            Return Emp_Other_
        End Get
    End Property
    Public ReadOnly Property CommissionsAndBonuses() As SupportAZCalcAmount
        Get
            Return CommissionsAndBonuses_
        End Get
    End Property
    Public ReadOnly Property Tips() As SupportAZCalcAmount
        Get
            Return Tips_
        End Get
    End Property
    Public ReadOnly Property Self_Employment() As SupportAZCalcAmount
        Get
            Return Self_Employment_
        End Get
    End Property
    Public ReadOnly Property SocialSecurity() As SupportAZCalcAmount
        Get
            Return SocialSecurity_
        End Get
    End Property
    Public ReadOnly Property WorkersComp() As SupportAZCalcAmount
        Get
            Return WorkersComp_
        End Get
    End Property
    Public ReadOnly Property UnEmpComp() As SupportAZCalcAmount
        Get
            Return UnEmpComp_
        End Get
    End Property
    Public ReadOnly Property GiftsAndPrizes() As SupportAZCalcAmount
        Get
            Return GiftsAndPrizes_
        End Get
    End Property
    Public ReadOnly Property PaymentFromSpouse() As SupportAZCalcAmount
        Get
            Return PaymentFromSpouse_
        End Get
    End Property
    Public ReadOnly Property Rents() As SupportAZCalcAmount
        Get
            Return Rents_
        End Get
    End Property
    Public ReadOnly Property HouseHoldContriPaymentFromOth() As SupportAZCalcAmount
        Get
            Return HouseHoldContriPaymentFromOth_
        End Get
    End Property
    Public ReadOnly Property Other1_Amt() As SupportAZCalcAmount
        Get
            Return Other1_Amt_
        End Get
    End Property
    Public ReadOnly Property Other2_Amt() As SupportAZCalcAmount
        Get
            Return Other2_Amt_
        End Get
    End Property
    Public ReadOnly Property Other3_Amt() As SupportAZCalcAmount
        Get
            Return Other3_Amt_
        End Get
    End Property
    Public ReadOnly Property Other4_Amt() As SupportAZCalcAmount
        Get
            Return Other4_Amt_
        End Get
    End Property
    Public Property Other1_Desc() As String
        Get
            Return Other1_Desc_
        End Get
        Set(ByVal Value As String)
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
    Public Property EPBE_Other_Desc() As String
        Get
            Return EPBE_Other_Desc_
        End Get
        Set(ByVal Value As String)
            If EPBE_Other_Desc_ <> Value Then MarkDirty = True : EPBE_Other_Desc_ = Value
        End Set
    End Property
    Public ReadOnly Property TotalMonthly() As Integer
        Get
            Return TotalMonthly_
        End Get
    End Property

    ''' <summary>The monthly total of all other income; TotalMonthlyChanged only on a change.</summary>
    Friend Sub UpdateCalculations()
        ' Adds GetAmount from all 18 amounts and converts only the final sum with CInt, so
        ' rounding happens once rather than per amount. If the amounts are fractional, CInt rounds
        ' to the nearest whole number with halves going to even: a sum of 10.5 gives 10 and 11.5
        ' gives 12. A sum outside the Integer range throws.
        Dim Total As Integer = CInt(Emp_AutoAllowance_.GetAmount + Emp_AutoOther_.GetAmount + Emp_Lodging_.GetAmount + Emp_Other_.GetAmount + CommissionsAndBonuses_.GetAmount + Tips_.GetAmount _
            + Self_Employment_.GetAmount + SocialSecurity_.GetAmount + WorkersComp_.GetAmount + UnEmpComp_.GetAmount + GiftsAndPrizes_.GetAmount + PaymentFromSpouse_.GetAmount _
            + Rents_.GetAmount + HouseHoldContriPaymentFromOth_.GetAmount + Other1_Amt_.GetAmount + Other2_Amt_.GetAmount + Other3_Amt_.GetAmount + Other4_Amt_.GetAmount)
        ' This guard keeps listeners from being notified when an amount changes but the rounded
        ' total does not, for example 100.4 becoming 100.2.
        If Total <> TotalMonthly_ Then
            TotalMonthly_ = Total
            ' The stored total is updated before either notice is sent, so handlers that read
            ' TotalMonthly see the new value. PropertyChanged is sent first, then
            ' TotalMonthlyChanged.
            NotifyPropertyChanged("TotalMonthly")
            RaiseEvent TotalMonthlyChanged(Me, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' A change to either an amount or its TBD flag, on any of the 18 amounts, triggers a full
    ''' recalculation. The total therefore follows whatever GetAmount returns after either kind of
    ''' change.
    ''' </summary>
    Private Sub AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            Emp_AutoAllowance_.AmountChanged, Emp_AutoAllowance_.TBDChanged, _
            Emp_AutoOther_.AmountChanged, Emp_AutoOther_.TBDChanged, _
            Emp_Lodging_.AmountChanged, Emp_Lodging_.TBDChanged, _
            Emp_Other_.AmountChanged, Emp_Other_.TBDChanged, _
            CommissionsAndBonuses_.AmountChanged, CommissionsAndBonuses_.TBDChanged, _
            Tips_.AmountChanged, Tips_.TBDChanged, _
            Self_Employment_.AmountChanged, Self_Employment_.TBDChanged, _
            SocialSecurity_.AmountChanged, SocialSecurity_.TBDChanged, _
            WorkersComp_.AmountChanged, WorkersComp_.TBDChanged, _
            UnEmpComp_.AmountChanged, UnEmpComp_.TBDChanged, _
            GiftsAndPrizes_.AmountChanged, GiftsAndPrizes_.TBDChanged, _
            PaymentFromSpouse_.AmountChanged, PaymentFromSpouse_.TBDChanged, _
            Rents_.AmountChanged, Rents_.TBDChanged, _
            HouseHoldContriPaymentFromOth_.AmountChanged, HouseHoldContriPaymentFromOth_.TBDChanged, _
            Other1_Amt_.AmountChanged, Other1_Amt_.TBDChanged, _
            Other2_Amt_.AmountChanged, Other2_Amt_.TBDChanged, _
            Other3_Amt_.AmountChanged, Other3_Amt_.TBDChanged, _
            Other4_Amt_.AmountChanged, Other4_Amt_.TBDChanged
        UpdateCalculations()
    End Sub

    ''' <summary>
    ''' Writes one other_income element holding the five descriptions as attributes, with the
    ''' amounts nested inside. TotalMonthly is not written because it is always derived from the
    ''' amounts.
    ''' </summary>
    Friend Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("other_income")
            ' XmlWriter accepts attributes only right after WriteStartElement, before any child
            ' content. The description attributes must therefore stay ahead of the SaveCompElement
            ' calls.
            .WriteAttributeString("other1_desc", Other1_Desc)
            .WriteAttributeString("other2_desc", Other2_Desc)
            .WriteAttributeString("other3_desc", Other3_Desc)
            .WriteAttributeString("other4_desc", Other4_Desc)
            .WriteAttributeString("epbe_other_desc", EPBE_Other_Desc)
            ' The saved element names differ from the property names (Emp_AutoAllowance is written
            ' as auto_allowance). Code that reads the file must use these names, not the property
            ' names.
            Emp_AutoAllowance.SaveCompElement("auto_allowance")
            Emp_AutoOther.SaveCompElement("emp_auto_other")
            Emp_Lodging.SaveCompElement("emp_lodging")
            Emp_Other.SaveCompElement("emp_other")
            CommissionsAndBonuses.SaveCompElement("commission_bonuses")
            Tips.SaveCompElement("tips")
            Self_Employment.SaveCompElement("self_employment_income")
            SocialSecurity.SaveCompElement("socialsecurity")
            WorkersComp.SaveCompElement("workers_comp")
            UnEmpComp.SaveCompElement("unempComp")
            GiftsAndPrizes.SaveCompElement("gift_prizes")
            PaymentFromSpouse.SaveCompElement("payment_from_spouse")
            Rents.SaveCompElement("rents")
            HouseHoldContriPaymentFromOth.SaveCompElement("household_contribution_payment_from_other")
            Other1_Amt.SaveCompElement("other1")
            Other2_Amt.SaveCompElement("other2")
            Other3_Amt.SaveCompElement("other3")
            Other4_Amt.SaveCompElement("other4")
            ' Closes other_income after all amounts have written their content, leaving the writer
            ' ready for the caller's next sibling element.
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>A field of the print forms by its property name; amounts as printed.</summary>
    Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            ' Only FieldName selects the result; SubObjName is not consulted. Tags are the
            ' property names as they stand. Amounts come back as their print text, and
            ' descriptions come back as stored.
            Select Case FieldName
                Case "Emp_AutoAllowance" : Return Emp_AutoAllowance.GetPrintAmount
                Case "Emp_AutoOther" : Return Emp_AutoOther.GetPrintAmount
                Case "Emp_Lodging" : Return Emp_Lodging.GetPrintAmount
                Case "Emp_Other" : Return Emp_Other.GetPrintAmount
                Case "CommissionsAndBonuses" : Return CommissionsAndBonuses.GetPrintAmount
                Case "Tips" : Return Tips.GetPrintAmount
                Case "Self_Employment" : Return Self_Employment.GetPrintAmount
                Case "SocialSecurity" : Return SocialSecurity.GetPrintAmount
                Case "WorkersComp" : Return WorkersComp.GetPrintAmount
                Case "UnEmpComp" : Return UnEmpComp.GetPrintAmount
                Case "GiftsAndPrizes" : Return GiftsAndPrizes.GetPrintAmount
                Case "PaymentFromSpouse" : Return PaymentFromSpouse.GetPrintAmount
                Case "Rents" : Return Rents.GetPrintAmount
                Case "HouseHoldContriPaymentFromOth" : Return HouseHoldContriPaymentFromOth.GetPrintAmount
                Case "Other1_Amt" : Return Other1_Amt.GetPrintAmount
                Case "Other2_Amt" : Return Other2_Amt.GetPrintAmount
                Case "Other3_Amt" : Return Other3_Amt.GetPrintAmount
                Case "Other4_Amt" : Return Other4_Amt.GetPrintAmount
                Case "Other1_Desc" : Return Other1_Desc
                Case "Other2_Desc" : Return Other2_Desc
                Case "Other3_Desc" : Return Other3_Desc
                Case "Other4_Desc" : Return Other4_Desc
                Case "EPBE_Other_Desc" : Return EPBE_Other_Desc
                ' The pattern's first section handles zero and positive totals, and its second
                ' section handles negatives. A total of 1234 gives "$1,234" and 0 gives "$0". A
                ' negative total uses the second section, with its parentheses and its own minus
                ' sign.
                Case "TotalMonthly" : Return Format(TotalMonthly, "$#,##0;($-#,##0)")
            End Select
            ' Reached only when FieldName matched no Case, because every Case returns.
            Throw New Exception(FieldName & " Not a valid field tag.")
        End Get
    End Property

End Class
