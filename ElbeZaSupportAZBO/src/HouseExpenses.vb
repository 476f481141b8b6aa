' Holds eight housing costs, each an amount object with an integer cost-type code, plus a
' free-text description for the last other cost, and keeps their sum in HE_Total. Control runs
' from each amount's AmountChanged event through OnHEChanged to CalculateHETotal, which is skipped
' while the shared CaseManager is loading. The total's private setter then announces the new value
' through PropertyChanged and HE_TotalChanged. Setters for the codes and description only compare,
' mark the manager dirty and store. Save writes attributes, then one child element per amount,
' into the manager's shared XML writer; GetFieldData maps print tags to strings and throws for
' unknown tags.
Imports System.ComponentModel
Imports System.Xml
Imports ElbeZa.SupportAZ.Common

Public Class HouseExpenses
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Shared case manager that supplies the dirty flag, the loading flag and the XML writer used
    ''' by Save; every amount object is given this same instance.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Each WithEvents amount is wired to OnHEChanged through the Handles clause; its _CT_ partner
    ''' is a cost-type code that is stored and printed but never added into HE_Total.
    ''' </summary>
    Private WithEvents Mortgage1_ As SupportAZCalcAmount
    Private Mortgage1_CT_ As Integer = 0
    Private WithEvents Mortgage2_ As SupportAZCalcAmount
    Private Mortgage2_CT_ As Integer = 0
    Private WithEvents HomeOwner_AssosFee_ As SupportAZCalcAmount
    Private HomeOwner_AssosFee_CT_ As Integer = 0
    Private WithEvents Rent_ As SupportAZCalcAmount
    Private Rent_CT_ As Integer = 0
    Private WithEvents Repair_ As SupportAZCalcAmount
    Private Repair_CT_ As Integer = 0
    Private WithEvents YardWorkPoolPestControl_ As SupportAZCalcAmount
    Private YardWorkPoolPestControl_CT_ As Integer = 0
    Private WithEvents InsuranceAndTaxes_ As SupportAZCalcAmount
    Private InsuranceAndTaxes_CT_ As Integer = 0
    Private WithEvents Other_ As SupportAZCalcAmount
    Private Other_CT_ As Integer = 0

    ''' <summary>
    ''' Raised with Nothing as sender and arguments, both when the total is set and when Other_CT
    ''' changes.
    ''' </summary>
    Public Event HE_TotalChanged As EventHandler

    ''' <summary>
    ''' Starts as an empty string, so a fresh object saves an empty other1_desc attribute and prints
    ''' a blank description.
    ''' </summary>
    Private OtherDesc_ As String = ""
    Private HE_Total_ As Integer = 0

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        ' The eight amounts are created here and never reassigned, so the handlers bound at
        ' construction stay attached for the object's lifetime.
        Mortgage1_ = New SupportAZCalcAmount(Manager)
        Mortgage2_ = New SupportAZCalcAmount(Manager)
        HomeOwner_AssosFee_ = New SupportAZCalcAmount(Manager)
        Rent_ = New SupportAZCalcAmount(Manager)
        Repair_ = New SupportAZCalcAmount(Manager)
        YardWorkPoolPestControl_ = New SupportAZCalcAmount(Manager)
        InsuranceAndTaxes_ = New SupportAZCalcAmount(Manager)
        Other_ = New SupportAZCalcAmount(Manager)
    End Sub

    ''' <summary>
    ''' Forwards to the manager; nothing in this class ever passes False.
    ''' </summary>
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

    Public ReadOnly Property Mortgage1() As SupportAZCalcAmount
        Get
            Return Mortgage1_
        End Get
    End Property

    Public Property Mortgage1_CT() As Integer
        Get
            Return Mortgage1_CT_
        End Get
        Set(ByVal Value As Integer)
            ' Changing a code only marks the case dirty; it raises no PropertyChanged, and an
            ' unchanged value leaves the dirty flag alone.
            If Mortgage1_CT_ <> Value Then
                MarkDirty = True
                Mortgage1_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Mortgage2() As SupportAZCalcAmount
        Get
            Return Mortgage2_
        End Get
    End Property

    Public Property Mortgage2_CT() As Integer
        Get
            Return Mortgage2_CT_
        End Get
        Set(ByVal Value As Integer)
            If Mortgage2_CT_ <> Value Then
                MarkDirty = True
                Mortgage2_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property HomeOwner_AssosFee() As SupportAZCalcAmount
        Get
            Return HomeOwner_AssosFee_
        End Get
    End Property

    Public Property HomeOwner_AssosFee_CT() As Integer
        Get
            Return HomeOwner_AssosFee_CT_
        End Get
        Set(ByVal Value As Integer)
            If HomeOwner_AssosFee_CT_ <> Value Then
                MarkDirty = True
                HomeOwner_AssosFee_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Rent() As SupportAZCalcAmount
        Get
            Return Rent_
        End Get
    End Property

    Public Property Rent_CT() As Integer
        Get
            Return Rent_CT_
        End Get
        Set(ByVal Value As Integer)
            If Rent_CT_ <> Value Then
                MarkDirty = True
                Rent_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Repair() As SupportAZCalcAmount
        Get
            Return Repair_
        End Get
    End Property

    Public Property Repair_CT() As Integer
        Get
            Return Repair_CT_
        End Get
        Set(ByVal Value As Integer)
            If Repair_CT_ <> Value Then
                MarkDirty = True
                Repair_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property YardWorkPoolPestControl() As SupportAZCalcAmount
        Get
            Return YardWorkPoolPestControl_
        End Get
    End Property

    Public Property YardWorkPoolPestControl_CT() As Integer
        Get
            Return YardWorkPoolPestControl_CT_
        End Get
        Set(ByVal Value As Integer)
            If YardWorkPoolPestControl_CT_ <> Value Then
                MarkDirty = True
                YardWorkPoolPestControl_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property InsuranceAndTaxes() As SupportAZCalcAmount
        Get
            Return InsuranceAndTaxes_
        End Get
    End Property

    Public Property InsuranceAndTaxes_CT() As Integer
        Get
            Return InsuranceAndTaxes_CT_
        End Get
        Set(ByVal Value As Integer)
            If InsuranceAndTaxes_CT_ <> Value Then
                MarkDirty = True
                InsuranceAndTaxes_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Other() As SupportAZCalcAmount
        Get
            Return Other_
        End Get
    End Property

    Public Property Other_CT() As Integer
        Get
            Return Other_CT_
        End Get
        Set(ByVal Value As Integer)
            ' Unlike the other codes, a change here also raises HE_TotalChanged, though HE_Total
            ' itself is neither recomputed nor altered.
            If Other_CT_ <> Value Then
                MarkDirty = True
                Other_CT_ = Value
                RaiseEvent HE_TotalChanged(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property OtherDesc() As String
        Get
            Return OtherDesc_
        End Get
        Set(ByVal Value As String)
            ' VB treats Nothing as equal to an empty string in this comparison, so assigning
            ' Nothing over a blank description neither marks the case dirty nor stores Nothing.
            If OtherDesc_ <> Value Then
                MarkDirty = True
                OtherDesc_ = Value
            End If
        End Set
    End Property

    Public Property HE_Total() As Integer
        Get
            Return HE_Total_
        End Get
        Private Set(ByVal Value As Integer)
            HE_Total_ = Value
            NotifyPropertyChanged("HE_Total")
            RaiseEvent HE_TotalChanged(Nothing, Nothing)
        End Set
    End Property

    Friend Sub CalculateHETotal()
        ' CInt converts the summed amounts to an Integer, rounding any fraction and throwing
        ' OverflowException if the sum leaves the Integer range; amounts of 900, 0, 50, 0, 75, 40,
        ' 110 and 25 store 1200.
        HE_Total = CInt(Mortgage1.GetAmount + Mortgage2_.GetAmount + _
            HomeOwner_AssosFee_.GetAmount + Rent_.GetAmount + _
            Repair_.GetAmount + YardWorkPoolPestControl_.GetAmount + _
            InsuranceAndTaxes.GetAmount + Other.GetAmount)
        ' Because the HE_Total setter already raised both events, this makes listeners see each
        ' notification a second time.
        NotifyPropertyChanged("HE_Total")
        RaiseEvent HE_TotalChanged(Nothing, Nothing)
    End Sub

    Private Sub OnHEChanged(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles Mortgage1_.AmountChanged, _
            Mortgage2_.AmountChanged, HomeOwner_AssosFee_.AmountChanged, _
            Rent_.AmountChanged, Repair_.AmountChanged, _
            YardWorkPoolPestControl_.AmountChanged, InsuranceAndTaxes_.AmountChanged, _
            Other_.AmountChanged

        ' While loading, incoming amount changes are ignored, so HE_Total stays stale until
        ' CalculateHETotal is called directly.
        If Not Manager_.LoadingData Then
            CalculateHETotal()
        End If
    End Sub

    Public Sub Save()
        Dim Writer As XmlTextWriter = Manager_.TextWriter
        ' All attributes must be written before the first SaveCompElement call, since
        ' XmlTextWriter rejects attributes once child content has started inside house_expense.
        Writer.WriteStartElement("house_expense")
        ' Integer codes are converted implicitly to strings for the attribute values.
        Writer.WriteAttributeString("mortgage1_ct", Mortgage1_CT)
        Writer.WriteAttributeString("mortgage2_ct", Mortgage2_CT)
        Writer.WriteAttributeString("homeowner_assosfee_ct", HomeOwner_AssosFee_CT)
        Writer.WriteAttributeString("rent_ct", Rent_CT)
        Writer.WriteAttributeString("repair_ct", Repair_CT)
        Writer.WriteAttributeString("yardworkpoolpestcontrol_ct", YardWorkPoolPestControl_CT)
        Writer.WriteAttributeString("insuranceandtaxes_ct", InsuranceAndTaxes_CT)
        Writer.WriteAttributeString("other_ct", Other_CT)
        ' The description is saved under other1_desc, a name that differs from the property, so
        ' any reader must look for that attribute name.
        Writer.WriteAttributeString("other1_desc", OtherDesc)
        ' Child elements follow in a fixed order, with each amount handed the tag for its own
        ' element.
        Mortgage1.SaveCompElement("mortgage1")
        Mortgage2.SaveCompElement("mortgage2")
        HomeOwner_AssosFee.SaveCompElement("homeowner_assosfee")
        Rent.SaveCompElement("rent")
        Repair.SaveCompElement("repair")
        YardWorkPoolPestControl.SaveCompElement("yardworkpoolpestcontrol")
        InsuranceAndTaxes.SaveCompElement("insuranceandtaxes")
        Other.SaveCompElement("other")
        Writer.WriteEndElement()
        ' Drops only the local reference; the shared writer is not closed or flushed here.
        Writer = Nothing
    End Sub

    ''' <summary>
    ''' Default property, so callers can index the object by sub-object and field tag; tags drop the
    ''' underscores used by the properties, such as HomeOwnerAssosFee.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim retval As String = Nothing

            Select Case FieldName
                Case "Mortgage1"
                    retval = Mortgage1.GetPrintAmount

                Case "Mortgage1CT"
                    ' The stored code prints as its CostTypeList member name, an undefined code
                    ' prints as its number, and NOOP is blanked so the printed field stays empty.
                    retval = CType(Mortgage1_CT, CostTypeList).ToString
                    If retval = CostTypeList.NOOP.ToString Then
                        retval = ""
                    End If

                Case "Mortgage2"
                    retval = Mortgage2.GetPrintAmount

                Case "Mortgage2CT"
                    retval = CType(Mortgage2_CT, CostTypeList).ToString
                    If retval = CostTypeList.NOOP.ToString Then
                        retval = ""
                    End If

                Case "HomeOwnerAssosFee"
                    retval = HomeOwner_AssosFee.GetPrintAmount

                Case "HomeOwnerAssosFeeCT"
                    retval = CType(HomeOwner_AssosFee_CT, CostTypeList).ToString
                    If retval = CostTypeList.NOOP.ToString Then
                        retval = ""
                    End If

                Case "Rent"
                    retval = Rent.GetPrintAmount

                Case "RentCT"
                    retval = CType(Rent_CT, CostTypeList).ToString
                    If retval = CostTypeList.NOOP.ToString Then
                        retval = ""
                    End If

                Case "Repair"
                    retval = Repair.GetPrintAmount

                Case "RepairCT"
                    retval = CType(Repair_CT, CostTypeList).ToString
                    If retval = CostTypeList.NOOP.ToString Then
                        retval = ""
                    End If

                Case "YardWorkPoolPestControl"
                    retval = YardWorkPoolPestControl.GetPrintAmount

                Case "YardWorkPoolPestControlCT"
                    retval = CType(YardWorkPoolPestControl_CT, CostTypeList).ToString
                    If retval = CostTypeList.NOOP.ToString Then
                        retval = ""
                    End If

                Case "InsuranceAndTaxes"
                    retval = InsuranceAndTaxes.GetPrintAmount

                Case "InsuranceAndTaxesCT"
                    retval = CType(InsuranceAndTaxes_CT, CostTypeList).ToString
                    If retval = CostTypeList.NOOP.ToString Then
                        retval = ""
                    End If

                Case "OtherDesc"
                    ' The description prints as stored, and a cleared description prints as blank.
                    retval = OtherDesc & ""

                Case "Other"
                    retval = Other.GetPrintAmount

                Case "OtherCT"
                    retval = CType(Other_CT, CostTypeList).ToString
                    If retval = CostTypeList.NOOP.ToString Then
                        retval = ""
                    End If

                Case "HETotal"
                    ' The total prints as the cached HE_Total, which can lag the amounts if no
                    ' recalculation ran after a load.
                    retval = HE_Total.ToString

            End Select

            ' An unrecognised tag reaches here with retval still Nothing and throws, naming the
            ' tag in the message.
            If retval Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If

            Return retval
        End Get
    End Property
End Class
