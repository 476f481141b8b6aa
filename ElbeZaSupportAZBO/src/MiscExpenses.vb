' Keeps the miscellaneous monthly expenses of a support case, such as schooling, insurance, dues,
' personal spending and four free-form "other" lines. Each expense is a SupportAZCalcAmount that
' holds its own amount, plus an Integer cost-type code and, for some items, a text field. All of
' them report changes to the shared CaseManager through its MarkDirty flag. When any amount raises
' AmountChanged, the running total is summed again, unless the manager is loading data. Save
' writes everything as one "misc_expense" XML element, and the default GetFieldData indexer turns
' field tags into display strings for the UI.
Imports ElbeZa.SupportAZ.Common
Imports System.Xml
Imports System.ComponentModel

Public Class MiscExpenses
    Implements INotifyPropertyChanged

#Region "Private fields."

    ''' <summary>
    ''' The case manager that owns this object. The dirty flag, the loading flag and the XML writer
    ''' used by Save all come from here, so it must be set before any other member is used.
    ''' </summary>
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on OnMiscEChanged hooks its AmountChanged
    ''' event. The same holds for every amount field below, and that clause is what keeps
    ''' MiscE_Total up to date.
    ''' </summary>
    Private WithEvents SchoolTution_ As SupportAZCalcAmount
    ''' <summary>
    ''' Cost-type code for this expense, stored as a plain Integer. GetFieldData casts it to
    ''' CostTypeList for display, and Save writes it as the "_ct" attribute. Every other "_CT_"
    ''' field below works the same way and starts at 0.
    ''' </summary>
    Private SchoolTution_CT_ As Integer = 0

    Private WithEvents SchoolSupplies_ As SupportAZCalcAmount
    Private SchoolSupplies_CT_ As Integer = 0

    Private WithEvents SchoolActivetiesFee_ As SupportAZCalcAmount
    Private SchoolActivetiesFee_CT_ As Integer = 0

    Private WithEvents ExtraCurrActivitiesOfChildFee_ As SupportAZCalcAmount
    Private ExtraCurrActivitiesOfChildFee_CT_ As Integer = 0

    Private WithEvents ChurchContritution_ As SupportAZCalcAmount
    Private ChurchContritution_CT_ As Integer = 0

    Private WithEvents NewspapersOrMagzinesOrBooks_ As SupportAZCalcAmount
    Private NewspapersOrMagzinesOrBooks_CT_ As Integer = 0

    Private WithEvents BeautyShop_ As SupportAZCalcAmount
    Private BeautyShop_CT_ As Integer = 0

    Private WithEvents LifeIns_ As SupportAZCalcAmount
    Private LifeIns_CT_ As Integer = 0
    ''' <summary>
    ''' Free text for the life insurance item. It starts as "" and not Nothing, so Save and
    ''' GetFieldData get a string from the start.
    ''' </summary>
    Private LifeInsBenficiary_ As String = ""

    Private WithEvents DisabilityIns_ As SupportAZCalcAmount
    Private DisabilityIns_CT_ As Integer = 0

    Private WithEvents Entertment_ As SupportAZCalcAmount
    Private Entertment_CT_ As Integer = 0

    Private WithEvents ChildrenAllowance_ As SupportAZCalcAmount
    Private ChildrenAllowance_CT_ As Integer = 0

    Private WithEvents UnionDues_ As SupportAZCalcAmount
    Private UnionDues_CT_ As Integer = 0

    Private WithEvents RetireContribution_ As SupportAZCalcAmount
    Private RetireContribution_CT_ As Integer = 0

    Private WithEvents FamilyGifes_ As SupportAZCalcAmount
    Private FamilyGifes_CT_ As Integer = 0

    Private WithEvents PetExpenses_ As SupportAZCalcAmount
    Private PetExpenses_CT_ As Integer = 0

    Private WithEvents Cigrate_ As SupportAZCalcAmount
    Private Cigrate_CT_ As Integer = 0

    Private WithEvents Alochol_ As SupportAZCalcAmount
    Private Alochol_CT_ As Integer = 0

    ''' <summary>
    ''' The four "Other" amounts are the only items that have a matching description field,
    ''' Other1Desc_ through Other4Desc_.
    ''' </summary>
    Private WithEvents Other1_ As SupportAZCalcAmount
    Private Other1_CT_ As Integer = 0

    Private WithEvents Other2_ As SupportAZCalcAmount
    Private Other2_CT_ As Integer = 0

    Private WithEvents Other3_ As SupportAZCalcAmount
    Private Other3_CT_ As Integer = 0

    Private WithEvents Other4_ As SupportAZCalcAmount
    Private Other4_CT_ As Integer = 0

    ''' <summary>
    ''' Raised with a Nothing sender and Nothing arguments, so a handler learns only that the total
    ''' was recomputed. It must read MiscE_Total to get the new value.
    ''' </summary>
    Public Event MiscE_TotalChanged As EventHandler
    ''' <summary>
    ''' Labels for the four Other amounts. They start as "" so that GetFieldData and Save never get
    ''' Nothing unless a caller sets it.
    ''' </summary>
    Private Other1Desc_ As String = ""
    Private Other2Desc_ As String = ""
    Private Other3Desc_ As String = ""
    Private Other4Desc_ As String = ""

    ''' <summary>
    ''' Cached sum of all 21 amounts. It only changes through CalculateMiscETotal, so it can lag
    ''' behind the amounts while the manager is loading data.
    ''' </summary>
    Private MiscE_Total_ As Integer = 0

#End Region

#Region "Constructors."

    ''' <summary>
    ''' Friend, so only code in this assembly can build one. Every amount shares the same manager,
    ''' so all of them share one dirty flag and one loading state.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)

        Manager_ = Manager
        ' Because the fields are WithEvents, each assignment below also attaches OnMiscEChanged to
        ' that instance's AmountChanged. An amount built later and stored in a field would be
        ' rewired the same way.
        SchoolTution_ = New SupportAZCalcAmount(Manager)
        SchoolSupplies_ = New SupportAZCalcAmount(Manager)
        SchoolActivetiesFee_ = New SupportAZCalcAmount(Manager)
        ExtraCurrActivitiesOfChildFee_ = New SupportAZCalcAmount(Manager)
        ChurchContritution_ = New SupportAZCalcAmount(Manager)
        NewspapersOrMagzinesOrBooks_ = New SupportAZCalcAmount(Manager)
        BeautyShop_ = New SupportAZCalcAmount(Manager)
        LifeIns_ = New SupportAZCalcAmount(Manager)
        DisabilityIns_ = New SupportAZCalcAmount(Manager)
        Entertment_ = New SupportAZCalcAmount(Manager)
        ChildrenAllowance_ = New SupportAZCalcAmount(Manager)
        UnionDues_ = New SupportAZCalcAmount(Manager)
        RetireContribution_ = New SupportAZCalcAmount(Manager)
        FamilyGifes_ = New SupportAZCalcAmount(Manager)
        PetExpenses_ = New SupportAZCalcAmount(Manager)
        Cigrate_ = New SupportAZCalcAmount(Manager)
        Alochol_ = New SupportAZCalcAmount(Manager)
        Other1_ = New SupportAZCalcAmount(Manager)
        Other2_ = New SupportAZCalcAmount(Manager)
        Other3_ = New SupportAZCalcAmount(Manager)
        Other4_ = New SupportAZCalcAmount(Manager)

    End Sub

#End Region

#Region "Private Methods."

    ''' <summary>
    ''' Write-only pass-through to the manager's flag. Each setter below sets it to True only when
    ''' its value really changes, so writing back the same value leaves the case clean.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property

#End Region

#Region "Public Properties."

    ''' <summary>
    ''' Within this class, only changes to MiscE_Total raise this event. Setters for cost codes and
    ''' text fields mark the case dirty but send no PropertyChanged, so bound UI does not refresh
    ''' from them.
    ''' </summary>
    Public Event PropertyChanged(ByVal sender As Object, _
               ByVal e As System.ComponentModel.PropertyChangedEventArgs) _
               Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged


    ' An internal helper method to raise the PropertyChanged event.
    Private Sub NotifyPropertyChanged(ByVal info As String)

        ' The sender is Me and the argument names the property, so a binding can tell which
        ' property to reread.
        RaiseEvent PropertyChanged( _
          Me, New PropertyChangedEventArgs(info))

    End Sub
    ''' <summary>
    ''' The amount properties are ReadOnly, so callers change the object they get back and cannot
    ''' swap it for a new one. This keeps the event wiring set up in the constructor intact.
    ''' </summary>
    Public ReadOnly Property SchoolTution() As SupportAZCalcAmount
        Get
            Return SchoolTution_
        End Get
    End Property

    ''' <summary>
    ''' Set on each cost-code property follows the same pattern: compare with the stored code, and
    ''' only on a difference mark the case dirty and store it. Setting 3 over 3 does nothing, while
    ''' setting 3 over 0 marks the case dirty.
    ''' </summary>
    Public Property SchoolTution_CT() As Integer
        Get
            Return SchoolTution_CT_
        End Get
        Set(ByVal value As Integer)
            ' No range check is done, so any Integer is accepted. A code with no CostTypeList
            ' member still saves, and GetFieldData shows it as its digits.
            If SchoolTution_CT_ <> value Then
                MarkDirty = True
                SchoolTution_CT_ = value
            End If
        End Set
    End Property
    Public ReadOnly Property SchoolSupplies() As SupportAZCalcAmount
        Get
            Return SchoolSupplies_
        End Get
    End Property

    Public Property SchoolSupplies_CT() As Integer
        Get
            Return SchoolSupplies_CT_
        End Get
        Set(ByVal value As Integer)
            If SchoolSupplies_CT_ <> value Then
                MarkDirty = True
                SchoolSupplies_CT_ = value
            End If
        End Set
    End Property
    Public ReadOnly Property SchoolActivetiesFee() As SupportAZCalcAmount
        Get
            Return SchoolActivetiesFee_
        End Get
    End Property

    Public Property SchoolActivetiesFee_CT() As Integer
        Get
            Return SchoolActivetiesFee_CT_
        End Get
        Set(ByVal value As Integer)
            If SchoolActivetiesFee_CT_ <> value Then
                MarkDirty = True
                SchoolActivetiesFee_CT_ = value
            End If
        End Set
    End Property
    Public ReadOnly Property ExtraCurrActivitiesOfChildFee() As SupportAZCalcAmount
        Get
            Return ExtraCurrActivitiesOfChildFee_
        End Get
    End Property

    Public Property ExtraCurrActivitiesOfChildFee_CT() As Integer
        Get
            Return ExtraCurrActivitiesOfChildFee_CT_
        End Get
        Set(ByVal value As Integer)
            If ExtraCurrActivitiesOfChildFee_CT_ <> value Then
                MarkDirty = True
                ExtraCurrActivitiesOfChildFee_CT_ = value
            End If
        End Set
    End Property
    Public ReadOnly Property ChurchContritution() As SupportAZCalcAmount
        Get
            Return ChurchContritution_
        End Get
    End Property

    Public Property ChurchContritution_CT() As Integer
        Get
            Return ChurchContritution_CT_
        End Get
        Set(ByVal value As Integer)
            If ChurchContritution_CT_ <> value Then
                MarkDirty = True
                ChurchContritution_CT_ = value
            End If
        End Set
    End Property
    Public ReadOnly Property NewspapersOrMagzinesOrBooks() As SupportAZCalcAmount
        Get
            Return NewspapersOrMagzinesOrBooks_
        End Get
    End Property

    Public Property NewspapersOrMagzinesOrBooks_CT() As Integer
        Get
            Return NewspapersOrMagzinesOrBooks_CT_
        End Get
        Set(ByVal value As Integer)
            If NewspapersOrMagzinesOrBooks_CT_ <> value Then
                MarkDirty = True
                NewspapersOrMagzinesOrBooks_CT_ = value
            End If
        End Set
    End Property
    Public ReadOnly Property BeautyShop() As SupportAZCalcAmount
        Get
            Return BeautyShop_
        End Get
    End Property

    Public Property BeautyShop_CT() As Integer
        Get
            Return BeautyShop_CT_
        End Get
        Set(ByVal value As Integer)
            If BeautyShop_CT_ <> value Then
                MarkDirty = True
                BeautyShop_CT_ = value
            End If
        End Set
    End Property
    Public ReadOnly Property LifeIns() As SupportAZCalcAmount
        Get
            Return LifeIns_
        End Get
    End Property

    Public Property LifeIns_CT() As Integer
        Get
            Return LifeIns_CT_
        End Get
        Set(ByVal value As Integer)
            If LifeIns_CT_ <> value Then
                MarkDirty = True
                LifeIns_CT_ = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' VB's &lt;&gt; on strings treats Nothing and "" as equal. Setting Nothing over "" therefore
    ''' does not mark the case dirty and leaves the stored "" unchanged.
    ''' </summary>
    Public Property LifeInsBenficiary() As String
        Get
            Return LifeInsBenficiary_
        End Get
        Set(ByVal Value As String)
            If LifeInsBenficiary_ <> Value Then
                MarkDirty = True
                LifeInsBenficiary_ = Value
            End If
        End Set
    End Property
    Public ReadOnly Property DisabilityIns() As SupportAZCalcAmount
        Get
            Return DisabilityIns_
        End Get
    End Property

    Public Property DisabilityIns_CT() As Integer
        Get
            Return DisabilityIns_CT_
        End Get
        Set(ByVal value As Integer)
            If DisabilityIns_CT_ <> value Then
                MarkDirty = True
                DisabilityIns_CT_ = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Entertment through Other4 follow the same ReadOnly pattern as SchoolTution. Their cost-code
    ''' properties come further below instead of next to each amount.
    ''' </summary>
    Public ReadOnly Property Entertment() As SupportAZCalcAmount
        Get
            Return Entertment_
        End Get
    End Property

    Public ReadOnly Property ChildrenAllowance() As SupportAZCalcAmount
        Get
            Return ChildrenAllowance_
        End Get
    End Property

    Public ReadOnly Property UnionDues() As SupportAZCalcAmount
        Get
            Return UnionDues_
        End Get
    End Property

    Public ReadOnly Property RetireContribution() As SupportAZCalcAmount
        Get
            Return RetireContribution_
        End Get
    End Property

    Public ReadOnly Property FamilyGifes() As SupportAZCalcAmount
        Get
            Return FamilyGifes_
        End Get
    End Property

    Public ReadOnly Property PetExpenses() As SupportAZCalcAmount
        Get
            Return PetExpenses_
        End Get
    End Property

    Public ReadOnly Property Cigrate() As SupportAZCalcAmount
        Get
            Return Cigrate_
        End Get
    End Property

    Public ReadOnly Property Alochol() As SupportAZCalcAmount
        Get
            Return Alochol_
        End Get
    End Property

    Public ReadOnly Property Other1() As SupportAZCalcAmount
        Get
            Return Other1_
        End Get
    End Property

    Public ReadOnly Property Other2() As SupportAZCalcAmount
        Get
            Return Other2_
        End Get
    End Property

    Public ReadOnly Property Other3() As SupportAZCalcAmount
        Get
            Return Other3_
        End Get
    End Property

    Public ReadOnly Property Other4() As SupportAZCalcAmount
        Get
            Return Other4_
        End Get
    End Property
    ''' <summary>
    ''' Same compare-then-mark pattern as the cost codes above. It covers the remaining items,
    ''' Entertment through Other4.
    ''' </summary>
    Public Property Entertment_CT() As Integer
        Get
            Return Entertment_CT_
        End Get
        Set(ByVal value As Integer)
            If Entertment_CT_ <> value Then
                MarkDirty = True
                Entertment_CT_ = value
            End If
        End Set
    End Property

    Public Property ChildrenAllowance_CT() As Integer
        Get
            Return ChildrenAllowance_CT_
        End Get
        Set(ByVal value As Integer)
            If ChildrenAllowance_CT_ <> value Then
                MarkDirty = True
                ChildrenAllowance_CT_ = value
            End If
        End Set
    End Property

    Public Property UnionDues_CT() As Integer
        Get
            Return UnionDues_CT_
        End Get
        Set(ByVal value As Integer)
            If UnionDues_CT_ <> value Then
                MarkDirty = True
                UnionDues_CT_ = value
            End If
        End Set
    End Property

    Public Property RetireContribution_CT() As Integer
        Get
            Return RetireContribution_CT_
        End Get
        Set(ByVal value As Integer)
            If RetireContribution_CT_ <> value Then
                MarkDirty = True
                RetireContribution_CT_ = value
            End If
        End Set
    End Property

    Public Property FamilyGifes_CT() As Integer
        Get
            Return FamilyGifes_CT_
        End Get
        Set(ByVal value As Integer)
            If FamilyGifes_CT_ <> value Then
                MarkDirty = True
                FamilyGifes_CT_ = value
            End If
        End Set
    End Property

    Public Property PetExpenses_CT() As Integer
        Get
            Return PetExpenses_CT_
        End Get
        Set(ByVal value As Integer)
            If PetExpenses_CT_ <> value Then
                MarkDirty = True
                PetExpenses_CT_ = value
            End If
        End Set
    End Property

    Public Property Cigrate_CT() As Integer
        Get
            Return Cigrate_CT_
        End Get
        Set(ByVal value As Integer)
            If Cigrate_CT_ <> value Then
                MarkDirty = True
                Cigrate_CT_ = value
            End If
        End Set
    End Property

    Public Property Alochol_CT() As Integer
        Get
            Return Alochol_CT_
        End Get
        Set(ByVal value As Integer)
            If Alochol_CT_ <> value Then
                MarkDirty = True
                Alochol_CT_ = value
            End If
        End Set
    End Property

    Public Property Other1_CT() As Integer
        Get
            Return Other1_CT_
        End Get
        Set(ByVal value As Integer)
            If Other1_CT_ <> value Then
                MarkDirty = True
                Other1_CT_ = value
            End If
        End Set
    End Property

    Public Property Other2_CT() As Integer
        Get
            Return Other2_CT_
        End Get
        Set(ByVal value As Integer)
            If Other2_CT_ <> value Then
                MarkDirty = True
                Other2_CT_ = value
            End If
        End Set
    End Property

    Public Property Other3_CT() As Integer
        Get
            Return Other3_CT_
        End Get
        Set(ByVal value As Integer)
            If Other3_CT_ <> value Then
                MarkDirty = True
                Other3_CT_ = value
            End If
        End Set
    End Property

    Public Property Other4_CT() As Integer
        Get
            Return Other4_CT_
        End Get
        Set(ByVal value As Integer)
            If Other4_CT_ <> value Then
                MarkDirty = True
                Other4_CT_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' These description setters follow the same string comparison as LifeInsBenficiary. A change
    ''' from "" to "Lessons" marks the case dirty, while "" to Nothing does not.
    ''' </summary>
    Public Property Other1Desc() As String
        Get
            Return Other1Desc_
        End Get
        Set(ByVal Value As String)
            If Other1Desc_ <> Value Then
                MarkDirty = True
                Other1Desc_ = Value
            End If
        End Set
    End Property


    Public Property Other2Desc() As String
        Get
            Return Other2Desc_
        End Get
        Set(ByVal Value As String)
            If Other2Desc_ <> Value Then
                MarkDirty = True
                Other2Desc_ = Value
            End If
        End Set
    End Property


    Public Property Other3Desc() As String
        Get
            Return Other3Desc_
        End Get
        Set(ByVal Value As String)
            If Other3Desc_ <> Value Then
                MarkDirty = True
                Other3Desc_ = Value
            End If
        End Set
    End Property


    Public Property Other4Desc() As String
        Get
            Return Other4Desc_
        End Get
        Set(ByVal Value As String)
            If Other4Desc_ <> Value Then
                MarkDirty = True
                Other4Desc_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter is Private, so only CalculateMiscETotal can change the total. Outside code reads
    ''' a value that is always a sum of the amounts as of the last recalculation.
    ''' </summary>
    Public Property MiscE_Total() As Integer
        Get
            Return MiscE_Total_
        End Get
        Private Set(ByVal value As Integer)
            'I dont check if the total changed since if a child in incrimented or decremented
            'it may cancel out.  Thus the total would not change, but the data has.
            MiscE_Total_ = value

            ' Notify the UI layer (WinForm, ASPX) that the 
            ' value of this property has changed.
            NotifyPropertyChanged("MiscE_Total")

            ' Notify any classes that are truely interested in any Total changed events.
            RaiseEvent MiscE_TotalChanged(Nothing, Nothing)
        End Set
    End Property

    ''' <summary>
    ''' Friend, so code in this assembly can rebuild the total directly. This is needed after
    ''' loading, because OnMiscEChanged ignores amount changes while Manager_.LoadingData is True.
    ''' Setting MiscE_Total already raises PropertyChanged and MiscE_TotalChanged. The two raises at
    ''' the end of this method send both a second time, so each recalculation reaches subscribers
    ''' twice.
    ''' </summary>
    Friend Sub CalculateMiscETotal()

        ' All 21 amounts are added first and converted once. For example, amounts of 100, 250 and
        ' 35 with the rest at zero give a total of 385. CInt fails with an OverflowException when
        ' the sum is outside the Integer range. If GetAmount returns a fractional type, CInt
        ' rounds to the nearest whole number, and halves go to the even neighbour. BeautyShop is
        ' read through its property, which returns the same BeautyShop_ object.
        MiscE_Total = CInt( _
              SchoolTution_.GetAmount + SchoolSupplies_.GetAmount + _
              SchoolActivetiesFee_.GetAmount + _
              ExtraCurrActivitiesOfChildFee_.GetAmount + _
              ChurchContritution_.GetAmount + NewspapersOrMagzinesOrBooks_.GetAmount + _
              BeautyShop.GetAmount + _
              LifeIns_.GetAmount + _
              DisabilityIns_.GetAmount + Entertment_.GetAmount + _
              ChildrenAllowance_.GetAmount + UnionDues_.GetAmount + _
              RetireContribution_.GetAmount + FamilyGifes_.GetAmount + _
              PetExpenses_.GetAmount + Cigrate_.GetAmount + Alochol_.GetAmount + _
              Other1_.GetAmount + _
              Other2_.GetAmount + Other3_.GetAmount + Other4_.GetAmount)

        ' Notify the UI layer (WinForm, ASPX) that the 
        ' value of this property has changed.
        NotifyPropertyChanged("MiscE_Total")

        ' Notify any classes that are truely interested in any Total changed events.
        RaiseEvent MiscE_TotalChanged(Nothing, Nothing)


    End Sub

    ''' <summary>
    ''' One handler serves all 21 amounts. The sender is never examined, because any change means
    ''' the whole sum is rebuilt.
    ''' </summary>
    Private Sub OnMiscEChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles SchoolTution_.AmountChanged, SchoolSupplies_.AmountChanged, _
                SchoolActivetiesFee_.AmountChanged, ExtraCurrActivitiesOfChildFee_.AmountChanged, _
                ChurchContritution_.AmountChanged, NewspapersOrMagzinesOrBooks_.AmountChanged, _
                BeautyShop_.AmountChanged, LifeIns_.AmountChanged, _
                DisabilityIns_.AmountChanged, Entertment_.AmountChanged, _
                ChildrenAllowance_.AmountChanged, UnionDues_.AmountChanged, _
                RetireContribution_.AmountChanged, FamilyGifes_.AmountChanged, _
                PetExpenses_.AmountChanged, Cigrate_.AmountChanged, Alochol_.AmountChanged, _
                Other1_.AmountChanged, _
                Other2_.AmountChanged, Other3_.AmountChanged, Other4_.AmountChanged
        ' we do not want to add up the total while the data is currently loading.
        If Not Manager_.LoadingData Then
            ' Skipped while loading so that reading a saved case does not raise a total-changed
            ' notice for every amount. The total stays at its old value until CalculateMiscETotal
            ' is called after loading.
            CalculateMiscETotal()
        End If
    End Sub


    ''' <summary>
    ''' Writes into whatever element Manager_.TextWriter is currently positioned in, and does not
    ''' start or finish the document. Cost codes and descriptions become attributes of
    ''' "misc_expense", and each amount then writes its own child element under a lowercase tag.
    ''' </summary>
    Public Sub Save()
        ' The writer is borrowed from the manager, so the manager, not this method, must open,
        ' flush and close it.
        Dim writer As XmlTextWriter = Manager_.TextWriter

        ' Every WriteAttributeString call must come before the first SaveCompElement call. An
        ' XmlWriter only accepts attributes while the start tag is still open, and an attribute
        ' written after a child element fails.
        writer.WriteStartElement("misc_expense")

        ' CStr gives the decimal digits of the code, for example 2 becomes "2". These attribute
        ' names, like the element names below, are the keys a saved case is stored under, so
        ' renaming one changes the file format.
        writer.WriteAttributeString("schooltution_ct", CStr(SchoolTution_CT))
        writer.WriteAttributeString("schoolsupplies_ct", CStr(SchoolSupplies_CT))
        writer.WriteAttributeString("schoolactivetiesfee_ct", CStr(SchoolActivetiesFee_CT))
        writer.WriteAttributeString("extracurractivitiesofchildfee_ct", CStr(ExtraCurrActivitiesOfChildFee_CT))

        writer.WriteAttributeString("churchcontritution_ct", CStr(ChurchContritution_CT))
        writer.WriteAttributeString("newspapersormagzinesorbooks_ct", CStr(NewspapersOrMagzinesOrBooks_CT))
        writer.WriteAttributeString("beautyshop_ct", CStr(BeautyShop_CT))

        writer.WriteAttributeString("lifeins_ct", CStr(LifeIns_CT))
        ' Unlike the cost-code attributes, this one is free text. XmlWriter escapes characters
        ' such as & and < in it.
        writer.WriteAttributeString("lifeinsbenficiary", LifeInsBenficiary)
        writer.WriteAttributeString("disabilityins_ct", CStr(DisabilityIns_CT))

        writer.WriteAttributeString("entertment_ct", CStr(Entertment_CT))
        writer.WriteAttributeString("childrenallowance_ct", CStr(ChildrenAllowance_CT))
        writer.WriteAttributeString("uniondues_ct", CStr(UnionDues_CT))
        writer.WriteAttributeString("retirecontribution_ct", CStr(RetireContribution_CT))
        writer.WriteAttributeString("familygifes_ct", CStr(FamilyGifes_CT))
        writer.WriteAttributeString("petexpenses_ct", CStr(PetExpenses_CT))
        writer.WriteAttributeString("cigrate_ct", CStr(Cigrate_CT))
        writer.WriteAttributeString("alochol_ct", CStr(Alochol_CT))


        ' The four Other codes come first, then their four descriptions. Attribute order has no
        ' meaning in XML, so a reader must find them by name.
        writer.WriteAttributeString("other1_ct", CStr(Other1_CT))
        writer.WriteAttributeString("other2_ct", CStr(Other2_CT))
        writer.WriteAttributeString("other3_ct", CStr(Other3_CT))
        writer.WriteAttributeString("other4_ct", CStr(Other4_CT))

        ' Description values go out as set. The Other1Desc through Other4Desc setters accept any
        ' string, including one with XML special characters, which the writer escapes.
        writer.WriteAttributeString("other1_desc", Other1Desc)
        writer.WriteAttributeString("other2_desc", Other2Desc)
        writer.WriteAttributeString("other3_desc", Other3Desc)
        writer.WriteAttributeString("other4_desc", Other4Desc)


        ' Each amount is reached through its public property, which returns the same object as the
        ' WithEvents field. The argument becomes the name of that amount's child element.
        Me.SchoolTution.SaveCompElement("schooltution")
        Me.SchoolSupplies.SaveCompElement("schoolsupplies")
        Me.SchoolActivetiesFee.SaveCompElement("schoolactivetiesfee")
        Me.ExtraCurrActivitiesOfChildFee.SaveCompElement("extracurractivitiesofchildfee")

        Me.ChurchContritution.SaveCompElement("churchcontritution")
        Me.NewspapersOrMagzinesOrBooks.SaveCompElement("newspapersormagzinesorbooks")
        Me.BeautyShop.SaveCompElement("beautyshop")

        Me.LifeIns.SaveCompElement("lifeins")
        Me.DisabilityIns.SaveCompElement("disabilityins")

        Me.Entertment.SaveCompElement("entertment")
        Me.ChildrenAllowance.SaveCompElement("childrenallowance")
        Me.UnionDues.SaveCompElement("uniondues")
        Me.RetireContribution.SaveCompElement("retirecontribution")
        Me.FamilyGifes.SaveCompElement("familygifes")
        Me.PetExpenses.SaveCompElement("petexpenses")
        Me.Cigrate.SaveCompElement("cigrate")
        Me.Alochol.SaveCompElement("alochol")


        Me.Other1.SaveCompElement("other1")
        Me.Other2.SaveCompElement("other2")
        Me.Other3.SaveCompElement("other3")
        Me.Other4.SaveCompElement("other4")
        ' Closes "misc_expense" after all 21 child elements, so the amounts end up nested inside
        ' it.
        writer.WriteEndElement()

        ' Clears only the local reference. The manager's writer stays open for the elements that
        ' follow.
        writer = Nothing
    End Sub

#End Region

#Region "Interface methods."

    ' Conatins field definitions as to the fields that we can deal of in this 
    ' class.  IF you wish to add a new field, define it here so that the UI 
    ' element can retrieve it.
    Default Friend ReadOnly Property GetFieldData( _
           ByVal SubObjName As String, _
           ByVal FieldName As String) As String
        Get
            ' Nothing is the sign that no case matched. A matched case that yields Nothing
            ' therefore also ends in the "Not a valid field tag" exception. A description or
            ' the beneficiary that was set to Nothing is returned as blank.
            Dim ReturnValue As String = Nothing

            ' SubObjName is never read, so the result depends on FieldName alone. Tags are matched
            ' exactly, with no trimming, so "schooltution" or "SchoolTution " falls through to the
            ' exception below.
            Select Case FieldName
                ' An amount tag returns the amount's own print string from GetPrintAmount, so
                ' number formatting is decided there and not here.
                Case "SchoolTution"
                    ReturnValue = SchoolTution.GetPrintAmount
                ' A cost-code tag casts the stored Integer to CostTypeList and uses the member
                ' name. A code that matches no member comes back as its digits, for example 99
                ' gives "99".
                Case "SchoolTutionCT"
                    ReturnValue = CType(Me.SchoolTution_CT, _
                          CostTypeList).ToString
                    ' The member named Nothing stands for "no cost type" and is shown as a blank
                    ' instead of its name. Other members keep their names.
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "SchoolSupplies"
                    ReturnValue = SchoolSupplies.GetPrintAmount
                Case "SchoolSuppliesCT"
                    ReturnValue = CType(Me.SchoolSupplies_CT, _
                          CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "SchoolActivetiesFee"
                    ReturnValue = SchoolActivetiesFee.GetPrintAmount
                Case "SchoolActivetiesFeeCT"
                    ReturnValue = CType(Me.SchoolActivetiesFee_CT, _
                          CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "ExtraCurrActivitiesOfChildFee"
                    ReturnValue = ExtraCurrActivitiesOfChildFee.GetPrintAmount
                Case "ExtraCurrActivitiesOfChildFeeCT"
                    ReturnValue = CType(Me.ExtraCurrActivitiesOfChildFee_CT, _
                          CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "ChurchContritution"
                    ReturnValue = ChurchContritution.GetPrintAmount
                Case "ChurchContritutionCT"
                    ReturnValue = CType(Me.ChurchContritution_CT, _
                          CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "NewspapersOrMagzinesOrBooks"
                    ReturnValue = NewspapersOrMagzinesOrBooks.GetPrintAmount
                Case "NewspapersOrMagzinesOrBooksCT"
                    ReturnValue = CType(Me.NewspapersOrMagzinesOrBooks_CT, _
                          CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "BeautyShop"
                    ReturnValue = BeautyShop.GetPrintAmount
                Case "BeautyShopCT"
                    ReturnValue = CType(Me.BeautyShop_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                ' The beneficiary is plain text, so there is no print formatting or cost-type
                ' lookup. The & "" turns Nothing into "".
                Case "LifeInsBenficiary"
                    ReturnValue = LifeInsBenficiary & ""
                Case "LifeIns"
                    ReturnValue = LifeIns.GetPrintAmount
                Case "LifeInsCT"
                    ReturnValue = CType(Me.LifeIns_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "DisabilityIns"
                    ReturnValue = DisabilityIns.GetPrintAmount
                Case "DisabilityInsCT"
                    ReturnValue = CType(Me.DisabilityIns_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "Entertment"
                    ReturnValue = Entertment.GetPrintAmount
                Case "EntertmentCT"
                    ReturnValue = CType(Me.Entertment_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "ChildrenAllowance"
                    ReturnValue = ChildrenAllowance.GetPrintAmount
                Case "ChildrenAllowanceCT"
                    ReturnValue = CType(Me.ChildrenAllowance_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "UnionDues"
                    ReturnValue = UnionDues.GetPrintAmount
                Case "UnionDuesCT"
                    ReturnValue = CType(Me.UnionDues_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "RetireContribution"
                    ReturnValue = RetireContribution.GetPrintAmount
                Case "RetireContributionCT"
                    ReturnValue = CType(Me.RetireContribution_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "FamilyGifes"
                    ReturnValue = FamilyGifes.GetPrintAmount
                Case "FamilyGifesCT"
                    ReturnValue = CType(Me.FamilyGifes_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "PetExpenses"
                    ReturnValue = PetExpenses.GetPrintAmount
                Case "PetExpensesCT"
                    ReturnValue = CType(Me.PetExpenses_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "Cigrate"
                    ReturnValue = Cigrate.GetPrintAmount
                Case "CigrateCT"
                    ReturnValue = CType(Me.Cigrate_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "Alochol"
                    ReturnValue = Alochol.GetPrintAmount
                Case "AlocholCT"
                    ReturnValue = CType(Me.Alochol_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                ' The Other items use separate "Desc", "Amt" and "CT" tags. The named expenses use
                ' their bare name for the amount, so "Other1" alone matches nothing here.
                Case "Other1Desc"
                    ReturnValue = Other1Desc & ""
                ' "Amt" is needed here, because the bare tag "Other1" is not a valid tag. It
                ' returns the same print string that the named expenses get from their bare tag.
                Case "Other1Amt"
                    ReturnValue = Other1.GetPrintAmount
                Case "Other1CT"
                    ReturnValue = CType(Me.Other1_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "Other2Desc"
                    ReturnValue = Other2Desc & ""
                Case "Other2Amt"
                    ReturnValue = Other2.GetPrintAmount
                Case "Other2CT"
                    ReturnValue = CType(Me.Other2_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "Other3Desc"
                    ReturnValue = Other3Desc & ""
                Case "Other3Amt"
                    ReturnValue = Other3.GetPrintAmount
                Case "Other3CT"
                    ReturnValue = CType(Me.Other3_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                Case "Other4Desc"
                    ReturnValue = Other4Desc & ""
                Case "Other4Amt"
                    ReturnValue = Other4.GetPrintAmount
                Case "Other4CT"
                    ReturnValue = CType(Me.Other4_CT, CostTypeList).ToString
                    If ReturnValue = CostTypeList.Nothing.ToString Then
                        ReturnValue = ""
                    End If
                ' Returns the cached total as it was at the last recalculation. It is not summed
                ' again here, so during or right after loading it can differ from the amounts.
                Case "MiscETotal"
                    ReturnValue = MiscE_Total.ToString
            End Select

            ' Reached when no case matched, and also when a matched amount's GetPrintAmount
            ' returned Nothing. For a FieldName of Nothing, the message is just " Not a valid
            ' field tag.".
            If ReturnValue Is Nothing Then
                Throw New Exception(FieldName + " Not a valid field tag.")
            End If

            ' Every path that gets here returns a non-Nothing string. For a blanked cost code or
            ' an empty description, that string is "".
            Return ReturnValue
        End Get
    End Property

#End Region

End Class
