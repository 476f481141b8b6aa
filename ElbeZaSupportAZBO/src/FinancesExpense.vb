' Holds the expense figures for a case, grouping clothing and laundry amounts and combining six
' expense categories into one grand total. ClothingExpenses recalculates its total whenever one of
' its amounts changes, except while the CaseManager is loading data, and then raises
' CE_TotalChanged. FinancesExpense handles the total-changed events of all six categories and
' re-sums the grand total. Both classes share one CaseManager: edits mark it dirty, saving writes
' XML through its TextWriter, and default indexed properties turn field tags into printable text.
' Because changes are ignored during loading, UpdateCalculations must be called afterwards to
' rebuild the totals.
Imports System.ComponentModel

''' <summary>
''' Four amounts, each paired with an integer cost-type code; CE_Total is the sum of the four
''' amounts.
''' </summary>
Public Class ClothingExpenses
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Shared case manager, used for the dirty flag, the LoadingData check and the XML TextWriter.
    ''' </summary>
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Declared WithEvents so that OnCEChanged receives its AmountChanged event.
    ''' </summary>
    Private WithEvents Clothing_For_You_ As SupportAZCalcAmount
    ''' <summary>
    ''' Cost-type code kept as a plain integer and cast to Common.CostTypeList only when printed; 0
    ''' prints as an empty string.
    ''' </summary>
    Private Clothing_For_You_CT_ As Integer = 0

    Private WithEvents Clothing_For_Work_ As SupportAZCalcAmount
    Private Clothing_For_Work_CT_ As Integer = 0

    Private WithEvents Clothing_For_Children_ As SupportAZCalcAmount
    Private Clothing_For_Children_CT_ As Integer = 0

    Private WithEvents Laundry_ As SupportAZCalcAmount
    Private Laundry_CT_ As Integer = 0

    ''' <summary>
    ''' Raised with Nothing as both sender and arguments, so handlers can only use the fact that it
    ''' fired.
    ''' </summary>
    Public Event CE_TotalChanged As EventHandler
    Private CE_Total_ As Integer = 0

    ''' <summary>
    ''' All four amounts are created here with the same manager, so none of them is Nothing after
    ''' construction.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager

        Clothing_For_You_ = New SupportAZCalcAmount(Manager)
        Clothing_For_Work_ = New SupportAZCalcAmount(Manager)
        Clothing_For_Children_ = New SupportAZCalcAmount(Manager)
        Laundry_ = New SupportAZCalcAmount(Manager)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub
    Public ReadOnly Property Clothing_For_You() As SupportAZCalcAmount
        Get
            Return Clothing_For_You_
        End Get
    End Property
    Public Property Clothing_For_You_CT() As Integer
        Get
            Return Clothing_For_You_CT_
        End Get
        Set(ByVal Value As Integer)
            ' Comparing first keeps a repeated assignment of the same code from marking the case
            ' as modified.
            If Not Clothing_For_You_CT_ = Value Then
                MarkDirty = True
                Clothing_For_You_CT_ = Value
            End If
        End Set
    End Property
    Public ReadOnly Property Clothing_For_Work() As SupportAZCalcAmount
        Get
            Return Clothing_For_Work_
        End Get
    End Property
    Public Property Clothing_For_Work_CT() As Integer
        Get
            Return Clothing_For_Work_CT_
        End Get
        Set(ByVal Value As Integer)
            If Not Clothing_For_Work_CT_ = Value Then
                MarkDirty = True
                Clothing_For_Work_CT_ = Value
            End If
        End Set
    End Property
    Public ReadOnly Property Clothing_For_Children() As SupportAZCalcAmount
        Get
            Return Clothing_For_Children_
        End Get
    End Property
    Public Property Clothing_For_Children_CT() As Integer
        Get
            Return Clothing_For_Children_CT_
        End Get
        Set(ByVal Value As Integer)
            If Not Clothing_For_Children_CT_ = Value Then
                MarkDirty = True
                Clothing_For_Children_CT_ = Value
            End If
        End Set
    End Property
    Public ReadOnly Property Laundry() As SupportAZCalcAmount
        Get
            Return Laundry_
        End Get
    End Property
    Public Property Laundry_CT() As Integer
        Get
            Return Laundry_CT_
        End Get
        Set(ByVal Value As Integer)
            If Not Laundry_CT_ = Value Then
                MarkDirty = True
                Laundry_CT_ = Value
            End If
        End Set
    End Property
    Public Property CE_Total() As Integer
        Get
            Return CE_Total_
        End Get
        Private Set(ByVal Value As Integer)
            CE_Total_ = Value
            NotifyPropertyChanged("CE_Total")
            RaiseEvent CE_TotalChanged(Nothing, Nothing)
        End Set
    End Property
    ''' <summary>
    ''' Sums the four amounts, for example 50 + 20 + 30 + 10 = 110. The setter has already raised
    ''' both events, so each call notifies listeners twice and FinancesExpense re-sums twice. The
    ''' case is not marked dirty because the total is derived.
    ''' </summary>
    Friend Sub CalculateCETotal()
        CE_Total = Clothing_For_You_.GetAmount + Clothing_For_Work_.GetAmount + _
            Clothing_For_Children_.GetAmount + Laundry_.GetAmount
        NotifyPropertyChanged("CE_Total")
        RaiseEvent CE_TotalChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' While the manager is loading, the total keeps its previous value until CalculateCETotal is
    ''' called, for example through FinancesExpense.UpdateCalculations.
    ''' </summary>
    Private Sub OnCEChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            Clothing_For_You_.AmountChanged, Clothing_For_Work_.AmountChanged, _
            Clothing_For_Children_.AmountChanged, Laundry_.AmountChanged
        If Manager_.LoadingData Then
            Exit Sub
        Else
            CalculateCETotal()
        End If
    End Sub

    ''' <summary>
    ''' Writes a clothing_expense element with the four cost codes as attributes, then one child
    ''' element per amount. The attributes must come before the children, because an XmlWriter
    ''' accepts attributes only before child content. CE_Total is not written; it is rebuilt by
    ''' recalculation.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("clothing_expense")
            ' The Integer code is converted to a string for the attribute.
            .WriteAttributeString("clothing_for_you_ct", Clothing_For_You_CT)
            .WriteAttributeString("clothing_for_work_ct", Clothing_For_Work_CT)
            .WriteAttributeString("clothing_for_children_ct", Clothing_For_Children_CT)
            .WriteAttributeString("laundry_ct", Laundry_CT)
            Clothing_For_You.SaveCompElement("clothing_for_you")
            Clothing_For_Work.SaveCompElement("clothing_for_work")
            Clothing_For_Children.SaveCompElement("clothing_for_children")
            Laundry.SaveCompElement("laundry")
            .WriteEndElement()
        End With
    End Sub
    ''' <summary>
    ''' SubObjName is ignored and only FieldName selects the value. A tag that matches no case
    ''' leaves FieldData as Nothing and throws.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, _
            ByVal FieldName As String) As String
        Get
            Dim FieldData As String = Nothing

            Select Case FieldName
                Case "ClothingForYou"
                    FieldData = Clothing_For_You.GetPrintAmount
                Case "ClothingForYouCT"
                    ' Enum ToString gives the member name, or the digits when the code is not
                    ' defined. Comparing against the name of 0 makes code 0 print as an empty
                    ' string.
                    FieldData = CType(Clothing_For_You_CT, Common.CostTypeList).ToString
                    If FieldData = CType(0, Common.CostTypeList).ToString Then
                        FieldData = ""
                    End If
                Case "ClothingForWork"
                    FieldData = Clothing_For_Work.GetPrintAmount
                Case "ClothingForWorkCT"
                    FieldData = CType(Clothing_For_Work_CT, Common.CostTypeList).ToString
                    If FieldData = CType(0, Common.CostTypeList).ToString Then
                        FieldData = ""
                    End If
                Case "ClothingForChildren"
                    FieldData = Clothing_For_Children.GetPrintAmount
                Case "ClothingForChildrenCT"
                    FieldData = CType(Clothing_For_Children_CT, Common.CostTypeList).ToString
                    If FieldData = CType(0, Common.CostTypeList).ToString Then
                        FieldData = ""
                    End If
                Case "Laundry"
                    FieldData = Laundry.GetPrintAmount
                Case "LaundryCT"
                    FieldData = CType(Laundry_CT, Common.CostTypeList).ToString
                    If FieldData = CType(0, Common.CostTypeList).ToString Then
                        FieldData = ""
                    End If
                Case "CETotal"
                    FieldData = CE_Total.ToString
            End Select
            If FieldData Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
            Return FieldData
        End Get
    End Property
End Class

''' <summary>
''' Top of the expense tree: owns the six category objects, their notes and the grand total across
''' them.
''' </summary>
Public Class FinancesExpense
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Heading placed before the notes text when printing.
    ''' </summary>
    Private Const ExpenseNotesLblValue As String = "Financials Expenses"

    Private Manager_ As CaseManager

    Private WithEvents HouseExpenses_ As HouseExpenses
    Private WithEvents UtilitiesExpenses_ As UtilitiesExpenses
    Private WithEvents FoodExpenses_ As FoodExpenses
    Private WithEvents ClothingExpenses_ As ClothingExpenses
    Private WithEvents AutoMobileExpenses_ As AutomobileExpenses
    Private WithEvents MiscExpenses_ As MiscExpenses

    ''' <summary>
    ''' Derived from the six category totals and never saved.
    ''' </summary>
    Private TotalExpenses_ As Integer

    Private Notes_ As String = ""

    Public Sub New(ByVal Manager As CaseManager)

        Manager_ = Manager
        HouseExpenses_ = New HouseExpenses(Manager)
        UtilitiesExpenses_ = New UtilitiesExpenses(Manager)
        FoodExpenses_ = New FoodExpenses(Manager)
        ClothingExpenses_ = New ClothingExpenses(Manager)
        AutoMobileExpenses_ = New AutomobileExpenses(Manager)
        MiscExpenses_ = New MiscExpenses(Manager)

    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Not Notes_ = Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property
    Public ReadOnly Property HouseExpenses() As HouseExpenses
        Get
            Return HouseExpenses_
        End Get
    End Property
    Public ReadOnly Property UtilitiesExpenses() As UtilitiesExpenses
        Get
            Return UtilitiesExpenses_
        End Get
    End Property
    Public ReadOnly Property FoodExpenses() As FoodExpenses
        Get
            Return FoodExpenses_
        End Get
    End Property
    Public ReadOnly Property ClothingExpenses() As ClothingExpenses
        Get
            Return ClothingExpenses_
        End Get
    End Property
    Public ReadOnly Property AutoMobileExpenses() As AutomobileExpenses
        Get
            Return AutoMobileExpenses_
        End Get
    End Property
    Public ReadOnly Property MiscExpenses() As MiscExpenses
        Get
            Return MiscExpenses_
        End Get
    End Property
    ''' <summary>
    ''' Unlike the category totals, this setter raises only PropertyChanged and no separate
    ''' total-changed event.
    ''' </summary>
    Public Property TotalExpenses() As Integer
        Get
            Return TotalExpenses_
        End Get
        Private Set(ByVal value As Integer)
            TotalExpenses_ = value
            NotifyPropertyChanged("TotalExpenses")
        End Set
    End Property

    ''' <summary>
    ''' Writes a finances_expense element with a Notes attribute, then each category's own element
    ''' in this fixed order. The manager's TextWriter must already be open.
    ''' </summary>
    Public Sub SaveData()
        With Manager_.TextWriter
            .WriteStartElement("finances_expense")
            .WriteAttributeString("Notes", Notes)
            HouseExpenses_.Save()
            UtilitiesExpenses.Save()
            FoodExpenses.Save()
            ClothingExpenses_.Save()
            AutoMobileExpenses_.Save()
            MiscExpenses_.Save()
            .WriteEndElement()
        End With

    End Sub
    ''' <summary>
    ''' CalculateCETotal raises CE_TotalChanged, which already runs CalculateTotalExpenses through
    ''' the handler. The final call makes sure the sum reflects all six freshly computed totals.
    ''' </summary>
    Public Sub UpdateCalculations()
        HouseExpenses_.CalculateHETotal()
        UtilitiesExpenses_.CalculateUETotal()
        FoodExpenses_.CalculateFETotal()
        ClothingExpenses_.CalculateCETotal()
        AutoMobileExpenses_.CalculateAETotal()
        MiscExpenses_.CalculateMiscETotal()

        CalculateTotalExpenses()
    End Sub
    Public Sub CalculateTotalExpenses()
        ' For example, 1200 + 300 + 500 + 110 + 400 + 90 gives 2600.
        TotalExpenses = HouseExpenses_.HE_Total + UtilitiesExpenses_.UE_Total + _
            FoodExpenses_.FE_Total + ClothingExpenses_.CE_Total + AutoMobileExpenses_.AE_Total + _
            MiscExpenses_.MiscE_Total
    End Sub

    ''' <summary>
    ''' A change in any category re-sums all six. This handler does not check LoadingData, so it
    ''' runs whenever a category raises its event.
    ''' </summary>
    Private Sub Expenses__TotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            HouseExpenses_.HE_TotalChanged, UtilitiesExpenses_.UE_TotalChanged, _
            FoodExpenses_.FE_TotalChanged, ClothingExpenses_.CE_TotalChanged, _
            AutoMobileExpenses_.AE_TotalChanged, MiscExpenses_.MiscE_TotalChanged
        CalculateTotalExpenses()
    End Sub

    ''' <summary>
    ''' SubObjName1 picks a category by code and forwards SubObjName2 and FieldName to that
    ''' category's default property. An unknown code leaves FieldData as Nothing, and this property
    ''' then returns Nothing rather than throwing. The second Select overrides the category's result
    ''' for "TotalExp" and "Notes_Label". A category that rejects those tags, as ClothingExpenses
    ''' does, throws before the override is reached; for example ("CE", x, "TotalExp") throws inside
    ''' ClothingExpenses.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, _
        ByVal FieldName As String) As String
        Get
            Dim FieldData As String = Nothing

            Select Case SubObjName1
                Case "HE"
                    FieldData = HouseExpenses(SubObjName2, FieldName)
                Case "UE"
                    FieldData = UtilitiesExpenses(SubObjName2, FieldName)
                Case "FE"
                    FieldData = FoodExpenses(SubObjName2, FieldName)
                Case "CE"
                    FieldData = ClothingExpenses(SubObjName2, FieldName)
                Case "AE"
                    FieldData = AutoMobileExpenses(SubObjName2, FieldName)
                Case "MisE"
                    FieldData = MiscExpenses(SubObjName2, FieldName)
            End Select

            ' FinancesExpense Fields
            Select Case FieldName
                Case "TotalExp"
                    FieldData = CStr(TotalExpenses)
                Case "Notes_Label"
                    ' Notes that are empty or whitespace print as an empty string. Otherwise the
                    ' heading, a CRLF and the trimmed notes are returned, so "  rent late "
                    ' becomes the heading, a line break and "rent late".
                    If Notes.Trim.Length > 0 Then
                        FieldData = ExpenseNotesLblValue & vbCrLf & Notes.Trim
                    Else
                        FieldData = ""
                    End If
            End Select

            Return FieldData
        End Get
    End Property
End Class
