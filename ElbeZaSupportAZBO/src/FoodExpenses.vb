' Tracks three food-related costs, each held as an amount object paired with an integer cost-type
' code, and keeps their sum in FE_Total. Any amount's AmountChanged event runs OnHEChanged, which
' recomputes the sum through CalculateFETotal unless the shared CaseManager reports it is loading.
' The total's private setter then raises PropertyChanged and FE_TotalChanged. Code setters only
' flag the manager as dirty. Save writes everything into the manager's shared XML writer, and
' GetFieldData turns field tags into printable strings.
Imports System.ComponentModel
Imports System.Xml
Imports ElbeZa.SupportAZ.Common

Public Class FoodExpenses
    Implements INotifyPropertyChanged

    Private Manager_ As CaseManager
    ''' <summary>
    ''' WithEvents lets OnHEChanged bind to this object's AmountChanged event; its paired code field
    ''' starts at 0 and never feeds the total.
    ''' </summary>
    Private WithEvents HouseSupplies_ As SupportAZCalcAmount
    Private HouseSupplies_CT_ As Integer = 0
    Private WithEvents SchoolLunch_ As SupportAZCalcAmount
    Private SchoolLunch_CT_ As Integer = 0
    Private WithEvents DinningOut_ As SupportAZCalcAmount
    Private DinningOut_CT_ As Integer = 0

    Public Event FE_TotalChanged As EventHandler

    Private FE_Total_ As Integer = 0

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager

        HouseSupplies_ = New SupportAZCalcAmount(Manager)
        SchoolLunch_ = New SupportAZCalcAmount(Manager)
        DinningOut_ = New SupportAZCalcAmount(Manager)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Event PropertyChanged _
        (ByVal sender As Object, ByVal e As PropertyChangedEventArgs) _
        Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    Public ReadOnly Property HouseSupplies() As SupportAZCalcAmount
        Get
            Return HouseSupplies_
        End Get
    End Property

    Public Property HouseSupplies_CT() As Integer
        Get
            Return HouseSupplies_CT_
        End Get
        Set(ByVal Value As Integer)
            ' An equal value is ignored, so assigning the same code again never marks the case
            ' dirty; a new code marks it dirty but raises no PropertyChanged and leaves FE_Total
            ' as it was.
            If HouseSupplies_CT_ <> Value Then
                MarkDirty = True
                HouseSupplies_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property SchoolLunch() As SupportAZCalcAmount
        Get
            Return SchoolLunch_
        End Get
    End Property

    Public Property SchoolLunch_CT() As Integer
        Get
            Return SchoolLunch_CT_
        End Get
        Set(ByVal Value As Integer)
            If SchoolLunch_CT_ <> Value Then
                MarkDirty = True
                SchoolLunch_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property DinningOut() As SupportAZCalcAmount
        Get
            Return DinningOut_
        End Get
    End Property

    Public Property DinningOut_CT() As Integer
        Get
            Return DinningOut_CT_
        End Get
        Set(ByVal Value As Integer)
            If DinningOut_CT_ <> Value Then
                MarkDirty = True
                DinningOut_CT_ = Value
            End If
        End Set
    End Property

    Public Property FE_Total() As Integer
        Get
            Return FE_Total_
        End Get
        Private Set(ByVal Value As Integer)
            FE_Total_ = Value
            NotifyPropertyChanged("FE_Total")
            RaiseEvent FE_TotalChanged(Nothing, Nothing)
        End Set
    End Property

    Friend Sub CalculateFETotal()
        ' The setter already notifies, so each call raises PropertyChanged and FE_TotalChanged
        ' twice; amounts of 120, 40 and 60 store 220.
        FE_Total = HouseSupplies_.GetAmount + SchoolLunch_.GetAmount + DinningOut_.GetAmount
        NotifyPropertyChanged("FE_Total")
        RaiseEvent FE_TotalChanged(Nothing, Nothing)
    End Sub

    Private Sub OnHEChanged(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles HouseSupplies_.AmountChanged, _
        SchoolLunch_.AmountChanged, DinningOut_.AmountChanged

        ' During a load the total is not refreshed, so FE_Total keeps its earlier value until
        ' CalculateFETotal is called.
        If Not Manager_.LoadingData Then
            CalculateFETotal()
        End If
    End Sub

    Public Sub Save()
        Dim Writer As XmlTextWriter = Manager_.TextWriter
        ' The three codes go out as attributes before the child amount elements, because
        ' XmlTextWriter accepts attributes only before any content of the open element.
        Writer.WriteStartElement("food_expense")
        Writer.WriteAttributeString("housesupplies_ct", HouseSupplies_CT)
        Writer.WriteAttributeString("schoollunch_ct", SchoolLunch_CT)
        Writer.WriteAttributeString("dinningout_ct", DinningOut_CT)
        HouseSupplies.SaveCompElement("housesupplies")
        SchoolLunch.SaveCompElement("schoollunch")
        DinningOut.SaveCompElement("dinningout")
        Writer.WriteEndElement()
        Writer = Nothing
    End Sub

    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim retval As String = Nothing

            Select Case FieldName
                Case "HouseSupplies"
                    retval = HouseSupplies.GetPrintAmount

                Case "HouseSuppliesCT"
                    ' The code is cast to CostTypeList and printed by member name, a code with no
                    ' matching member prints as its digits, and the NOOP member prints as blank.
                    retval = CType(HouseSupplies_CT, CostTypeList).ToString
                    If retval = CostTypeList.NOOP.ToString Then
                        retval = ""
                    End If

                Case "SchoolLunch"
                    retval = SchoolLunch.GetPrintAmount

                Case "SchoolLunchCT"
                    retval = CType(SchoolLunch_CT, CostTypeList).ToString
                    If retval = CostTypeList.NOOP.ToString Then
                        retval = ""
                    End If

                Case "DinningOut"
                    retval = DinningOut.GetPrintAmount

                Case "DinningOutCT"
                    retval = CType(DinningOut_CT, CostTypeList).ToString
                    If retval = CostTypeList.NOOP.ToString Then
                        retval = ""
                    End If

                Case "FETotal"
                    retval = FE_Total.ToString

            End Select

            ' A tag matching no Case leaves retval as Nothing and ends in this exception, so each
            ' new printable field needs its own Case above.
            If retval Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If

            Return retval
        End Get
    End Property
End Class
