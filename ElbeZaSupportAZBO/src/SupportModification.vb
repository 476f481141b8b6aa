' Holds the inputs for a support modification case, exposes them by field tag for printing, and
' writes them out as one XML element. Every property setter that changes a value sets the owning
' CaseManager's dirty flag. Changes to the current or new support amount trigger a recompute of
' the dollar difference, then the percentage difference, then the warning text, in that order.
' Each obligor selector maps a choice of 1, 2 or 3 onto a party, using the petitioner's party from
' GeneralInfoBO. The derived party values are not saved and must be rebuilt with
' UpdateAllObligors.
Imports ElbeZa.SupportAZ.Common
Imports System.ComponentModel

Public Class SupportModification
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Shared owner of this object: it supplies the dirty flag, the LoadingData switch, the
    ''' general, husband, wife and print business objects, and the XML writer that Save uses.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Every SupportAZCalcAmount must exist before UpdateAllObligors runs, since later steps read
    ''' them through their properties. Each amount is built with the same manager so it shares that
    ''' manager's state.
    ''' </summary>
    Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        CurrSupportAmt_ = New SupportAZCalcAmount(Manager_)
        SposalMaint_Amt_ = New SupportAZCalcAmount(Manager_)
        ChildSupArreInt_ = New SupportAZCalcAmount(Manager_)
        SpousalSupArreInt_ = New SupportAZCalcAmount(Manager_)
        Other_ = New SupportAZCalcAmount(Manager_)
        NewSupporr_Amt_ = New SupportAZCalcAmount(Manager_)
        ' Derives the four obligor party values from the defaults of 1. Each derived value that
        ' differs from its default of 1 is set through its property, so the manager can already be
        ' marked dirty by the time the constructor returns.
        Me.UpdateAllObligors()
    End Sub

    ''' <summary>
    ''' Write-only pass-through, so every setter in this class reports a change to the manager
    ''' rather than keeping its own dirty state.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler _
    Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Only PerChildSupDiff, ChildSupAmtDif and DiffWarningText raise this event, so a bound view
    ''' sees changes to those three values only.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub
#Region " Properties "
    ''' <summary>
    ''' Selector for the case petitioner, compared against 1 in the PIName and DEName tags to decide
    ''' whose name goes where. Any value other than 1 takes the swapped branch.
    ''' </summary>
    Private CasePetitioner_ As Integer = 1
    Public Property CasePetitioner() As Integer
        Get
            Return CasePetitioner_
        End Get
        Set(ByVal Value As Integer)
            If CasePetitioner_ <> Value Then
                MarkDirty = True
                CasePetitioner_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Obligor selector with values 1, 2 or 3. Its setter immediately re-derives ObligorIs, and the
    ''' IsPet_ and IsClient_ print tags test it directly.
    ''' </summary>
    Private Obligor_ As Integer = 1
    Public Property Obligor() As Integer
        Get
            Return Obligor_
        End Get
        Set(ByVal value As Integer)
            If Obligor_ <> value Then
                MarkDirty = True
                Obligor_ = value
                ' Runs only when the value actually changed, so ObligorIs stays stale if
                ' GeneralInfoBO.PetitionerIs changes afterwards, until UpdateAllObligors is
                ' called.
                GetObligorParty()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Enforcement selector. Only 2, 3 and 4 check the chkY, chkN and chkU boxes, so the default of
    ''' 1 prints all three as False.
    ''' </summary>
    Private DESProvEnfo_ As Integer = 1
    Public Property DESProvEnfo() As Integer
        Get
            Return DESProvEnfo_
        End Get
        Set(ByVal value As Integer)
            If DESProvEnfo_ <> value Then
                MarkDirty = True
                DESProvEnfo_ = value

            End If
        End Set
    End Property

    ''' <summary>
    ''' Works like Obligor, for the new order. Its setter re-derives NewObligorIs.
    ''' </summary>
    Private NewObligor_ As Integer = 1
    Public Property NewObligor() As Integer
        Get
            Return NewObligor_
        End Get
        Set(ByVal value As Integer)
            If NewObligor_ <> value Then
                MarkDirty = True
                NewObligor_ = value
                GetNewObligorParty()
            End If
        End Set
    End Property


    ''' <summary>
    ''' Date.MinValue stands for "no order date". The Exists property and the print tag both test
    ''' for it.
    ''' </summary>
    Private ChildSupportOrderDt_ As Date = Date.MinValue
    Public Property ChildSupportOrderDt() As String
        Get
            ' Returns the short date text in the current culture, which is also the text that Save
            ' writes.
            Return ChildSupportOrderDt_.ToShortDateString
        End Get
        Set(ByVal value As String)
            ' Compares on the short date text, so a value that differs only in time of day does
            ' not mark the case dirty. CDate throws on text it cannot parse as a date.
            If ChildSupportOrderDt_.ToShortDateString() _
                    <> CDate(value).ToShortDateString Then
                MarkDirty = True
                ' The round trip through ToShortDateString strips any time part, so the stored
                ' value is always midnight of the given day.
                ChildSupportOrderDt_ = CDate(CDate(value). _
                        ToShortDateString)
            End If
        End Set
    End Property


    ''' <summary>
    ''' The getter ignores this field and derives the answer from whether the date is still
    ''' Date.MinValue. The field only records the last value that was set.
    ''' </summary>
    Private ChildSupportOrderDtExists_ As Boolean = False
    Public Property ChildSupportOrderDtExists() As Boolean
        Get
            ' The dates are compared as text, so any date whose short form matches that of
            ' Date.MinValue reads as not existing.
            Return _
                ChildSupportOrderDt_.ToShortDateString _
                    <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal value As Boolean)
            If ChildSupportOrderDtExists_ <> value Then
                MarkDirty = True
                ChildSupportOrderDtExists_ = value
            End If
            ' Setting False clears the date back to Date.MinValue through the date setter, which
            ' also marks the case dirty if a date was present. Setting True leaves the date
            ' unchanged.
            If Not ChildSupportOrderDtExists_ Then
                Me.ChildSupportOrderDt = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Private EnteredBy_ As String = ""
    Public Property EnteredBy() As String
        Get
            Return EnteredBy_
        End Get
        Set(ByVal value As String)
            If EnteredBy_ <> value Then
                MarkDirty = True
                EnteredBy_ = value
            End If
        End Set
    End Property

    Private County_ As String = ""
    Public Property County() As String
        Get
            Return County_
        End Get
        Set(ByVal value As String)
            If County_ <> value Then
                MarkDirty = True
                County_ = value
            End If
        End Set
    End Property

    Private CaseNumber_ As String = ""
    Public Property CaseNumber() As String
        Get
            Return CaseNumber_
        End Get
        Set(ByVal value As String)
            If CaseNumber_ <> value Then
                MarkDirty = True
                CaseNumber_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The pay period is kept as the name text of a PayPeriodType member, with Monthly as the
    ''' default. The other pay type fields use the same form.
    ''' </summary>
    Private SupportAmtPayPeriod_ As String = _
            PayPeriodType.Monthly.ToString()
    Public Property SupportAmtPayPeriod() As String
        Get
            Return SupportAmtPayPeriod_
        End Get
        Set(ByVal value As String)
            If SupportAmtPayPeriod_ <> value Then
                MarkDirty = True
                SupportAmtPayPeriod_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Free text for the pay day. The default is "1st", and Save and the print tag write it out as
    ''' entered.
    ''' </summary>
    Private SupportAmtPayDay_ As String = "1st"
    Public Property SupportAmtPayDay() As String
        Get
            Return SupportAmtPayDay_
        End Get
        Set(ByVal value As String)
            If SupportAmtPayDay_ <> value Then
                MarkDirty = True
                SupportAmtPayDay_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared WithEvents so OnAmountChanged can react to its TBD and amount changes. It is one of
    ''' the two inputs to the difference calculation.
    ''' </summary>
    Private WithEvents CurrSupportAmt_ As SupportAZCalcAmount
    Public ReadOnly Property CurrSupportAmt() As _
            SupportAZCalcAmount
        Get
            Return CurrSupportAmt_
        End Get
    End Property

    ''' <summary>
    ''' Unlike the current and new support amounts, this one and the other plain amounts are not
    ''' WithEvents, so changing them does not trigger a recompute.
    ''' </summary>
    Private SposalMaint_Amt_ As SupportAZCalcAmount
    Public ReadOnly Property SposalMaint_Amt() As _
            SupportAZCalcAmount
        Get
            Return SposalMaint_Amt_
        End Get
    End Property

    Private ChildSupArreInt_ As SupportAZCalcAmount
    Public ReadOnly Property ChildSupArreInt() As _
            SupportAZCalcAmount
        Get
            Return ChildSupArreInt_
        End Get
    End Property

    Private SpousalSupArreInt_ As SupportAZCalcAmount
    Public ReadOnly Property SpousalSupArreInt() As _
            SupportAZCalcAmount
        Get
            Return SpousalSupArreInt_
        End Get
    End Property

    ''' <summary>
    ''' The new support amount is the second input to the difference. It is also WithEvents and
    ''' feeds OnAmountChanged.
    ''' </summary>
    Private WithEvents NewSupporr_Amt_ As SupportAZCalcAmount
    Public ReadOnly Property NewSupporr_Amt() As _
            SupportAZCalcAmount
        Get
            Return NewSupporr_Amt_
        End Get

    End Property

    Private Other_ As SupportAZCalcAmount
    Public ReadOnly Property Other() As SupportAZCalcAmount
        Get
            Return Other_
        End Get

    End Property

    ''' <summary>
    ''' Pay type for the spousal maintenance amount, stored as PayPeriodType name text. Save writes
    ''' it and the print tag returns it as text.
    ''' </summary>
    Private SposalMaint_PayType_ As String = _
            PayPeriodType.Monthly.ToString()
    Public Property SposalMaint_PayType() As String
        Get
            Return SposalMaint_PayType_
        End Get
        Set(ByVal value As String)
            If SposalMaint_PayType_ <> value Then
                MarkDirty = True
                SposalMaint_PayType_ = value
            End If
        End Set
    End Property

    Private ChildSupArreInt_PayType_ As String = _
            PayPeriodType.Monthly.ToString()
    Public Property ChildSupArreInt_PayType() As String
        Get
            Return ChildSupArreInt_PayType_
        End Get
        Set(ByVal value As String)
            If ChildSupArreInt_PayType_ <> value Then
                MarkDirty = True
                ChildSupArreInt_PayType_ = value
            End If
        End Set
    End Property

    Private SpousalSupArreInt_PayType_ As String = _
            PayPeriodType.Monthly.ToString()
    Public Property SpousalSupArreInt_PayType() As String
        Get
            Return SpousalSupArreInt_PayType_
        End Get
        Set(ByVal value As String)
            If SpousalSupArreInt_PayType_ <> value Then
                MarkDirty = True
                SpousalSupArreInt_PayType_ = value
            End If
        End Set
    End Property

    Private Other_PayType_ As String = _
            PayPeriodType.Monthly.ToString()
    Public Property Other_PayType() As String
        Get
            Return Other_PayType_
        End Get
        Set(ByVal value As String)
            If Other_PayType_ <> value Then
                MarkDirty = True
                Other_PayType_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The nine mother, father and neither flags for medical, dental and vision are independent
    ''' Booleans. Nothing here keeps them mutually exclusive, and each prints as "True" or "False".
    ''' </summary>
    Private IsMedical_MO_ As Boolean = False
    Public Property IsMedical_MO() As Boolean
        Get
            Return IsMedical_MO_
        End Get
        Set(ByVal value As Boolean)
            If IsMedical_MO_ <> value Then
                MarkDirty = True
                IsMedical_MO_ = value
            End If
        End Set
    End Property

    Private IsMedical_FA_ As Boolean = False
    Public Property IsMedical_FA() As Boolean
        Get
            Return IsMedical_FA_
        End Get
        Set(ByVal value As Boolean)
            If IsMedical_FA_ <> value Then
                MarkDirty = True
                IsMedical_FA_ = value
            End If
        End Set
    End Property

    Private IsMedical_NE_ As Boolean = False
    Public Property IsMedical_NE() As Boolean
        Get
            Return IsMedical_NE_
        End Get
        Set(ByVal value As Boolean)
            If IsMedical_NE_ <> value Then
                MarkDirty = True
                IsMedical_NE_ = value
            End If
        End Set
    End Property

    Private IsDental_MO_ As Boolean = False
    Public Property IsDental_MO() As Boolean
        Get
            Return IsDental_MO_
        End Get
        Set(ByVal value As Boolean)
            If IsDental_MO_ <> value Then
                MarkDirty = True
                IsDental_MO_ = value
            End If
        End Set
    End Property

    Private IsDental_FA_ As Boolean = False
    Public Property IsDental_FA() As Boolean
        Get
            Return IsDental_FA_
        End Get
        Set(ByVal value As Boolean)
            If IsDental_FA_ <> value Then
                MarkDirty = True
                IsDental_FA_ = value
            End If
        End Set
    End Property

    Private IsDental_NE_ As Boolean = False
    Public Property IsDental_NE() As Boolean
        Get
            Return IsDental_NE_
        End Get
        Set(ByVal value As Boolean)
            If IsDental_NE_ <> value Then
                MarkDirty = True
                IsDental_NE_ = value
            End If
        End Set
    End Property

    Private IsVision_MO_ As Boolean = False
    Public Property IsVision_MO() As Boolean
        Get
            Return IsVision_MO_
        End Get
        Set(ByVal value As Boolean)
            If IsVision_MO_ <> value Then
                MarkDirty = True
                IsVision_MO_ = value
            End If
        End Set
    End Property

    Private IsVision_FA_ As Boolean = False
    Public Property IsVision_FA() As Boolean
        Get
            Return IsVision_FA_
        End Get
        Set(ByVal value As Boolean)
            If IsVision_FA_ <> value Then
                MarkDirty = True
                IsVision_FA_ = value
            End If
        End Set
    End Property

    Private IsVision_NE_ As Boolean = False
    Public Property IsVision_NE() As Boolean
        Get
            Return IsVision_NE_
        End Get
        Set(ByVal value As Boolean)
            If IsVision_NE_ <> value Then
                MarkDirty = True
                IsVision_NE_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Flags for insurance 1 and 2 and the coverage types under each. They are saved and printed as
    ''' "True" or "False" text.
    ''' </summary>
    Private IsIns1_ As Boolean = False
    Public Property IsIns1() As Boolean
        Get
            Return IsIns1_
        End Get
        Set(ByVal value As Boolean)
            If IsIns1_ <> value Then
                MarkDirty = True
                IsIns1_ = value
            End If
        End Set
    End Property

    Private IsIns2_ As Boolean = False
    Public Property IsIns2() As Boolean
        Get
            Return IsIns2_
        End Get
        Set(ByVal value As Boolean)
            If IsIns2_ <> value Then
                MarkDirty = True
                IsIns2_ = value
            End If
        End Set
    End Property

    Private IsMedical1_ As Boolean = False
    Public Property IsMedical1() As Boolean
        Get
            Return IsMedical1_
        End Get
        Set(ByVal value As Boolean)
            If IsMedical1_ <> value Then
                MarkDirty = True
                IsMedical1_ = value
            End If
        End Set
    End Property

    Private IsMedical2_ As Boolean = False
    Public Property IsMedical2() As Boolean
        Get
            Return IsMedical2_
        End Get
        Set(ByVal value As Boolean)
            If IsMedical2_ <> value Then
                MarkDirty = True
                IsMedical2_ = value
            End If
        End Set
    End Property

    Private IsDental1_ As Boolean = False
    Public Property IsDental1() As Boolean
        Get
            Return IsDental1_
        End Get
        Set(ByVal value As Boolean)
            If IsDental1_ <> value Then
                MarkDirty = True
                IsDental1_ = value
            End If
        End Set
    End Property

    Private IsDental2_ As Boolean = False
    Public Property IsDental2() As Boolean
        Get
            Return IsDental2_
        End Get
        Set(ByVal value As Boolean)
            If IsDental2_ <> value Then
                MarkDirty = True
                IsDental2_ = value
            End If
        End Set
    End Property

    Private IsVision1_ As Boolean = False
    Public Property IsVision1() As Boolean
        Get
            Return IsVision1_
        End Get
        Set(ByVal value As Boolean)
            If IsVision1_ <> value Then
                MarkDirty = True
                IsVision1_ = value
            End If
        End Set
    End Property

    Private IsVision2_ As Boolean = False
    Public Property IsVision2() As Boolean
        Get
            Return IsVision2_
        End Get
        Set(ByVal value As Boolean)
            If IsVision2_ <> value Then
                MarkDirty = True
                IsVision2_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Petitioner's share of uninsured costs. The UninsShared_M and UninsShared_F tags route it by
    ''' the petitioner's party.
    ''' </summary>
    Private UninsShared_Pet_ As Double = 0.0
    Public Property UninsShared_Pet() As Double
        Get
            Return UninsShared_Pet_
        End Get
        Set(ByVal value As Double)
            If UninsShared_Pet_ <> value Then
                MarkDirty = True
                UninsShared_Pet_ = value
            End If

        End Set
    End Property

    Private UninsShared_Res_ As Double = 0.0
    Public Property UninsShared_Res() As Double
        Get
            Return UninsShared_Res_
        End Get
        Set(ByVal value As Double)
            If UninsShared_Res_ <> value Then
                UninsShared_Res_ = value
                MarkDirty = True
            End If

        End Set
    End Property

    ''' <summary>
    ''' Obligor selector for insurance 1, with the same 1, 2 or 3 meaning as Obligor. Its setter
    ''' re-derives Ins1_ObligorIs.
    ''' </summary>
    Private Ins1_Obligor_ As Integer = 1
    Public Property Ins1_Obligor() As Integer
        Get
            Return Ins1_Obligor_
        End Get
        Set(ByVal value As Integer)
            If Ins1_Obligor_ <> value Then
                MarkDirty = True
                Ins1_Obligor_ = value
                GetIns1_ObligorParty()
            End If

        End Set
    End Property

    Private Ins2_Obligor_ As Integer = 1
    Public Property Ins2_Obligor() As Integer
        Get
            Return Ins2_Obligor_
        End Get
        Set(ByVal value As Integer)
            If Ins2_Obligor_ <> value Then
                MarkDirty = True
                Ins2_Obligor_ = value
                GetIns2_ObligorParty()
            End If
        End Set
    End Property

    Private Notes_ As String = ""
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            If Notes_ <> value Then
                MarkDirty = True
                Notes_ = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Percentage difference rounded to two decimals by CalcPercentage. A value of 15 or more
    ''' switches on the warning text.
    ''' </summary>
    Private PerChildSupDiff_ As Double = 0
    Public Property PerChildSupDiff() As Double
        Get
            Return Me.PerChildSupDiff_
        End Get
        Set(ByVal value As Double)
            If Me.PerChildSupDiff_ <> value Then
                Me.PerChildSupDiff_ = value
                Me.MarkDirty = True
                ' Event raising is suppressed while the manager loads data, so loading a file does
                ' not push change notices. The dirty flag is still set.
                If Not Me.Manager_.LoadingData Then
                    NotifyPropertyChanged("PerChildSupDiff")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The backing field is Integer while the property is Double, so the stored difference keeps
    ''' whole units only.
    ''' </summary>
    Private ChildSupAmtDif_ As Integer = 0
    Public Property ChildSupAmtDif() As Double
        Get
            Return Me.ChildSupAmtDif_
        End Get
        Set(ByVal value As Double)
            If Me.ChildSupAmtDif_ <> value Then
                ' CInt rounds to the nearest whole number, with halves going to the even
                ' neighbour. For example, 150.5 is stored as 150 and 151.5 as 152. The comparison
                ' above uses the unrounded value, so a later equal value can still pass it.
                Me.ChildSupAmtDif_ = CInt(value)
                Me.MarkDirty = True
                If Not Me.Manager_.LoadingData Then
                    NotifyPropertyChanged("ChildSupAmtDif")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Holds the warning text, or an empty string when the difference is under 15 percent.
    ''' </summary>
    Private DiffWarningText_ As String = ""
    Public Property DiffWarningText() As String
        Get
            Return Me.DiffWarningText_
        End Get
        Set(ByVal value As String)
            If DiffWarningText_ <> value Then
                Me.DiffWarningText_ = value
                Me.MarkDirty = True
                ' Unlike the two difference properties, this one raises its event even while the
                ' manager loads data.
                NotifyPropertyChanged("DiffWarningText")
            End If


        End Set
    End Property

    ''' <summary>
    ''' Derived party for insurance 1, compared against 1 and 2 to print "Father" or "Mother". Any
    ''' other value prints blank.
    ''' </summary>
    Private Ins1_ObligorIs_ As Integer = 1
    Public Property Ins1_ObligorIs() As Integer
        Get
            Return Ins1_ObligorIs_
        End Get
        Set(ByVal value As Integer)
            If Ins1_ObligorIs_ <> value Then
                MarkDirty = True
                Ins1_ObligorIs_ = value
            End If
        End Set
    End Property

    Private Ins2_ObligorIs_ As Integer = 1
    Public Property Ins2_ObligorIs() As Integer
        Get
            Return Ins2_ObligorIs_
        End Get
        Set(ByVal value As Integer)
            If Ins2_ObligorIs_ <> value Then
                MarkDirty = True
                Ins2_ObligorIs_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Derived party for the current obligor, set only by GetObligorParty. It is not saved, so it
    ''' must be rebuilt after loading.
    ''' </summary>
    Private ObligorIs_ As Integer = 1
    Public Property ObligorIs() As Integer
        Get
            Return ObligorIs_
        End Get
        Set(ByVal value As Integer)
            If ObligorIs_ <> value Then
                MarkDirty = True
                ObligorIs_ = value
            End If
        End Set
    End Property

    Private NewObligorIs_ As Integer = 1
    Public Property NewObligorIs() As Integer
        Get
            Return NewObligorIs_
        End Get
        Set(ByVal value As Integer)
            If NewObligorIs_ <> value Then
                MarkDirty = True
                NewObligorIs_ = value
            End If
        End Set
    End Property


#End Region


#Region "Methods"
    ''' <summary>
    ''' Rebuilds all four derived party values from their selectors and the current petitioner
    ''' party. Callers need this after the petitioner party changes or after loading, because the
    ''' setters only re-derive a value when their own selector changes.
    ''' </summary>
    Public Sub UpdateAllObligors()
        Me.GetObligorParty()
        Me.GetNewObligorParty()
        Me.GetIns1_ObligorParty()
        Me.GetIns2_ObligorParty()
    End Sub
    ''' <summary>
    ''' The difference is current minus new. For example, current 1000 and new 850 give 150, and new
    ''' 1100 gives -100.
    ''' </summary>
    Private Sub CalChildSupAmtDifference()

        ' If either amount is still marked TBD, the difference is forced to 0, which then yields a
        ' 0 percent difference and no warning.
        If CurrSupportAmt.TBD Or NewSupporr_Amt.TBD = True Then
            Me.ChildSupAmtDif = 0.0
        Else
            ' The Double result passes through the ChildSupAmtDif setter, which rounds it to whole
            ' units.
            Me.ChildSupAmtDif = CurrSupportAmt.GetAmount - _
                                  NewSupporr_Amt.GetAmount
        End If
        ' The percentage must run after the dollar difference is stored, because it reads
        ' ChildSupAmtDif back.
        Me.CalPerChildSuppDifference()
    End Sub

    ''' <summary>
    ''' The percentage is the difference relative to the current amount. For example, 150 against
    ''' 1000 gives 15.00, which reaches the threshold. A negative difference gives a negative
    ''' percentage, so it never warns.
    ''' </summary>
    Private Sub CalPerChildSuppDifference()

        ' Both inputs are cut to Integer first, so cents in the current amount are rounded away
        ' before dividing.
        Me.PerChildSupDiff = Me.CalcPercentage( _
                                CInt(Me.ChildSupAmtDif), _
                                CInt(Me.CurrSupportAmt.GetAmount))
        ' The threshold is inclusive, so exactly 15.00 sets the warning.
        If Me.PerChildSupDiff >= 15.0 Then
            Me.DiffWarningText = "Difference is 15% or more"
        Else
            Me.DiffWarningText = ""
        End If

    End Sub

    ''' <summary>
    ''' Public entry point for running the full difference chain, for example after loading, when
    ''' OnAmountChanged skips recalculation.
    ''' </summary>
    Public Sub UpdateCalculations()
        Me.CalChildSupAmtDifference()
    End Sub
    ''' <summary>
    ''' Returns OneValue as a percentage of CombinedValue, rounded to two decimals. A CombinedValue
    ''' of 0 returns 0 instead of dividing, so a current amount of 0 never warns.
    ''' </summary>
    Private Function CalcPercentage( _
     ByVal OneValue As Integer, _
     ByVal CombinedValue As Integer) _
           As Double


        Dim Value As Double = 0
        If CombinedValue <> 0 Then
            ' Format rounds to two places as text and CDbl parses it back, both in the current
            ' culture. For example, 1 / 3 * 100 gives 33.33.
            Value = CDbl(Format(OneValue / CombinedValue * 100, "0.00"))
        End If
        Return Value
    End Function
    ''' <summary>
    ''' Handles TBD and amount changes from the current and new support amounts only, and re-runs
    ''' the difference chain.
    ''' </summary>
    Private Sub OnAmountChanged(ByVal sender As Object, _
               ByVal e As EventArgs) Handles CurrSupportAmt_.TBDChanged, _
               CurrSupportAmt_.AmountChanged, _
               NewSupporr_Amt_.TBDChanged, _
               NewSupporr_Amt_.AmountChanged
        ' Skipped during loading so that half-loaded amounts do not produce a difference.
        ' UpdateCalculations can be called once loading ends.
        If Not Manager_.LoadingData Then
            CalChildSupAmtDifference()
        End If
    End Sub


    ''' <summary>
    ''' Maps the Obligor selector onto a party. Choices 1 and 3 give the party opposite the
    ''' petitioner, and 2 gives the petitioner's own party. Any other Obligor value leaves ObligorIs
    ''' unchanged.
    ''' </summary>
    Private Sub GetObligorParty()
        ' A petitioner party that is not Wife falls to the Else branch, so any non-Wife value is
        ' treated as Husband here.
        Select Case Me.Obligor
            Case 1
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.ObligorIs = PetitionerPartyType.Husband

                Else
                    Me.ObligorIs = PetitionerPartyType.Wife
                End If
            ' Choice 2 is the case where the petitioner is the obligor. The IsPet_Obgiler tag
            ' tests the same value.
            Case 2
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.ObligorIs = PetitionerPartyType.Wife
                Else
                    Me.ObligorIs = PetitionerPartyType.Husband
                End If
            ' Choice 3 maps the same way as choice 1.
            Case 3
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.ObligorIs = PetitionerPartyType.Husband

                Else
                    Me.ObligorIs = PetitionerPartyType.Wife
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as GetObligorParty, applied to NewObligor and NewObligorIs.
    ''' </summary>
    Private Sub GetNewObligorParty()
        Select Case Me.NewObligor
            Case 1
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.NewObligorIs = PetitionerPartyType.Husband

                Else
                    Me.NewObligorIs = PetitionerPartyType.Wife
                End If
            Case 2
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.NewObligorIs = PetitionerPartyType.Wife
                Else
                    Me.NewObligorIs = PetitionerPartyType.Husband
                End If
            Case 3
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.NewObligorIs = PetitionerPartyType.Husband

                Else
                    Me.NewObligorIs = PetitionerPartyType.Wife
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as GetObligorParty, applied to Ins1_Obligor and Ins1_ObligorIs.
    ''' </summary>
    Private Sub GetIns1_ObligorParty()
        Select Case Me.Ins1_Obligor
            Case 1
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.Ins1_ObligorIs = PetitionerPartyType.Husband

                Else
                    Me.Ins1_ObligorIs = PetitionerPartyType.Wife
                End If
            Case 2
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.Ins1_ObligorIs = PetitionerPartyType.Wife
                Else
                    Me.Ins1_ObligorIs = PetitionerPartyType.Husband
                End If
            Case 3
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.Ins1_ObligorIs = PetitionerPartyType.Husband

                Else
                    Me.Ins1_ObligorIs = PetitionerPartyType.Wife
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as GetObligorParty, applied to Ins2_Obligor and Ins2_ObligorIs.
    ''' </summary>
    Private Sub GetIns2_ObligorParty()
        Select Case Me.Ins2_Obligor
            Case 1
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.Ins2_ObligorIs = PetitionerPartyType.Husband

                Else
                    Me.Ins2_ObligorIs = PetitionerPartyType.Wife
                End If
            Case 2
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.Ins2_ObligorIs = PetitionerPartyType.Wife
                Else
                    Me.Ins2_ObligorIs = PetitionerPartyType.Husband
                End If
            Case 3
                If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                    Me.Ins2_ObligorIs = PetitionerPartyType.Husband

                Else
                    Me.Ins2_ObligorIs = PetitionerPartyType.Wife
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Default indexer that returns the print text for a field tag. Booleans come back as "True" or
    ''' "False" from CStr, and amounts come from GetPrintAmount. Value starts as Nothing, so any
    ''' path that leaves it unset ends in the exception below.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData( _
        ByVal SubObjName1 As String, _
        ByVal SubObjName2 As String, _
        ByVal FieldName As String) As String
        Get
            Dim Value As String = Nothing
            ' Tags are matched by exact, case-sensitive text, and several differ from the property
            ' names, for example "IsMedicalMO" for IsMedical_MO.
            Select Case FieldName
                Case "ChildSupportOrderDt"
                    ' Prints blank when no order date is set, rather than the short date text of
                    ' Date.MinValue.
                    Value = ""
                    If Me.ChildSupportOrderDtExists Then
                        Value = ChildSupportOrderDt
                    End If
                Case "EnteredBy"
                    Value = Me.EnteredBy
                Case "County"
                    Value = Me.County
                Case "IsMedicalMO"
                    Value = CStr(Me.IsMedical_MO)
                Case "IsDentalMO"
                    Value = CStr(Me.IsDental_MO)
                Case "IsVisionMO"
                    Value = CStr(Me.IsVision_MO)
                Case "IsMedicalFA"
                    Value = CStr(Me.IsMedical_FA)
                Case "IsDentalFA"
                    Value = CStr(Me.IsDental_FA)
                Case "IsVisionFA"
                    Value = CStr(Me.IsVision_FA)
                Case "IsMedicalNE"
                    Value = CStr(Me.IsMedical_NE)
                Case "IsDentalNE"
                    Value = CStr(Me.IsDental_NE)
                Case "IsVisionNE"
                    Value = CStr(Me.IsVision_NE)
                ' These two boxes test the derived ObligorIs, as chkNewOBGR_H and chkNewOBGR_W
                ' test the derived NewObligorIs.
                Case "chkOBGR_H"
                    ' Compared against the enum member here, while the new-obligor boxes further
                    ' down compare NewObligorIs against the numbers 1 and 2.
                    If ObligorIs = PetitionerPartyType.Husband Then
                        Value = CStr(True)
                    Else
                        Value = CStr(False)
                    End If
                Case "chkOBGR_W"


                    If ObligorIs = PetitionerPartyType.Wife Then
                        Value = CStr(True)
                    Else
                        Value = CStr(False)
                    End If
                ' Uses the amount object's print form, not GetAmount, so the output follows that
                ' class's own formatting.
                Case "CurrSupportAmt"
                    Value = Me.CurrSupportAmt.GetPrintAmount
                Case "SupportAmtPayPeriod"
                    Value = Me.SupportAmtPayPeriod
                Case "SupportAmtPayDay"
                    Value = Me.SupportAmtPayDay
                Case "NewSupporrAmt"
                    Value = Me.NewSupporr_Amt.GetPrintAmount
                Case "ChildSupAmtDif"
                    Value = Me.ChildSupAmtDif.ToString
                Case "PerChildSupDiff"
                    Value = Me.PerChildSupDiff.ToString
                ' The three enforcement boxes read the same selector, so at most one of them
                ' prints True.
                Case "chkY"
                    If DESProvEnfo = 2 Then
                        Value = CStr(True)
                    Else
                        Value = CStr(False)
                    End If
                Case "chkN"
                    If DESProvEnfo = 3 Then
                        Value = CStr(True)
                    Else
                        Value = CStr(False)
                    End If
                Case "chkU"
                    If DESProvEnfo = 4 Then
                        Value = CStr(True)
                    Else
                        Value = CStr(False)
                    End If
                Case "SposalMaintAmt"
                    Value = Me.SposalMaint_Amt.GetPrintAmount
                Case "SposalMaintPayType"
                    Value = Me.SposalMaint_PayType
                Case "ChildSupArreInt"
                    Value = Me.ChildSupArreInt.GetPrintAmount
                Case "ChildSupArreIntPayType"
                    Value = ChildSupArreInt_PayType
                Case "SpousalSupArreInt"
                    Value = Me.SpousalSupArreInt.GetPrintAmount
                Case "SpousalSupArreIntPayType"
                    Value = Me.SpousalSupArreInt_PayType
                Case "Other"
                    Value = Me.Other.GetPrintAmount
                Case "OtherPayType"
                    Value = Me.Other_PayType


                Case "NewSupporrAmt"
                    Value = NewSupporr_Amt.GetPrintAmount
                Case "chkNewOBGR_H"
                    ' Checks NewObligorIs against 1 for the H box and 2 for the W box. Any other
                    ' value leaves both False.
                    If NewObligorIs = 1 Then
                        Value = CStr(True)
                    Else
                        Value = CStr(False)
                    End If
                Case "chkNewOBGR_W"

                    If NewObligorIs = 2 Then
                        Value = CStr(True)
                    Else
                        Value = CStr(False)
                    End If
                ' Routes the two shares by the petitioner's party. A Wife petitioner puts the
                ' petitioner share under _M and the respondent share under _F, and a Husband
                ' petitioner swaps them. Any other party prints both blank.
                Case "UninsShared_M"
                    If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                        Value = CStr(Me.UninsShared_Pet)
                    ElseIf Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Husband Then
                        Value = CStr(Me.UninsShared_Res)
                    Else
                        Value = ""
                    End If
                Case "UninsShared_F"
                    If Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Wife Then
                        Value = CStr(Me.UninsShared_Res)
                    ElseIf Me.Manager_.GeneralInfoBO.PetitionerIs = PetitionerPartyType.Husband Then
                        Value = CStr(Me.UninsShared_Pet)
                    Else
                        Value = ""
                    End If
                Case "IsIns1"
                    Value = CStr(Me.IsIns1)
                Case "IsIns2"
                    Value = CStr(Me.IsIns2)
                ' Turns the derived party number into a word: 1 prints "Father", 2 prints
                ' "Mother", and anything else prints blank.
                Case "Ins1Obligor"
                    If Ins1_ObligorIs = 1 Then
                        Value = "Father"
                    ElseIf Ins1_ObligorIs = 2 Then
                        Value = "Mother"
                    Else
                        Value = ""
                    End If
                Case "Ins2Obligor"
                    If Ins2_ObligorIs = 1 Then
                        Value = "Father"
                    ElseIf Ins2_ObligorIs = 2 Then
                        Value = "Mother"
                    Else
                        Value = ""
                    End If
                Case "IsMedical1"
                    Value = CStr(IsMedical1)
                Case "IsMedical2"
                    Value = CStr(IsMedical2)
                Case "IsDental1"
                    Value = CStr(IsDental1)
                Case "IsDental2"
                    Value = CStr(IsDental2)
                Case "IsVision1"
                    Value = CStr(IsVision1)
                Case "IsVision2"
                    Value = CStr(IsVision2)


                ' True only when Obligor is 2, the choice that GetObligorParty maps to the
                ' petitioner's own party.
                Case "IsPet_Obgiler"
                    If Obligor = 2 Then
                        Value = CStr(True)
                    Else
                        Value = CStr(False)
                    End If
                ' The inverse of IsPet_Obgiler. Any Obligor other than 2, including values outside
                ' 1 to 3, prints True.
                Case "IsPet_Obgliee"


                    If Obligor = 2 Then
                        Value = CStr(False)
                    Else
                        Value = CStr(True)
                    End If
                ' If Obligor is outside 1 to 3 while AttorneyFor is 1, no branch assigns Value,
                ' and the tag ends in the invalid field exception.
                Case "IsClient_Obgiler"
                    ' AttorneyFor 1 gives True or False from Obligor 1, 2 or 3. Any other
                    ' AttorneyFor prints blank.
                    Select Case Manager_.GeneralInfoBO.AttorneyFor
                        Case 1
                            ' Mirrors IsPet_Obgiler when the attorney represents the case selected
                            ' by AttorneyFor 1.
                            If Obligor = 2 Then
                                Value = CStr(True)
                            ElseIf Obligor = 1 OrElse Obligor = 3 Then
                                Value = CStr(False)
                            End If
                        Case Else
                            Value = ""
                    End Select

                Case "IsClient_Obgliee"

                    Select Case Manager_.GeneralInfoBO.AttorneyFor
                        Case 1
                            If Obligor = 2 Then
                                Value = CStr(False)
                            ElseIf Obligor = 1 OrElse Obligor = 3 Then
                                Value = CStr(True)
                            End If
                        Case Else
                            Value = ""
                    End Select

                ' Prints the member name of Plaint_IS for the obligor's party. If ObligorIs is
                ' neither Wife nor Husband, Value stays Nothing and the tag throws.
                Case "Obgiler_MOrF"
                    If ObligorIs = PetitionerPartyType.Wife Then
                        Value = Plaint_IS.Mother.ToString
                    ElseIf ObligorIs = PetitionerPartyType.Husband Then
                        Value = Plaint_IS.Father.ToString
                    End If
                ' Chooses whose name to print from CasePetitioner and the petitioner's party
                ' number. CasePetitioner 1 with party 1 uses the husband record and with party 2
                ' the wife record. Any other CasePetitioner swaps the two, and any other party
                ' prints blank.
                Case "PIName"
                    If Me.CasePetitioner = 1 Then
                        Select Case Manager_.GeneralInfoBO.PetitionerIs
                            Case 1
                                With Manager_.HusbandInfoBO
                                    Value = Manager_.PrintBO.GetFullName( _
                                          .Name1, _
                                          .MiddleInitial, _
                                          .Name2)
                                End With
                            Case 2
                                With Manager_.WifeInfoBO
                                    Value = Manager_.PrintBO.GetFullName( _
                                          .Name1, _
                                          .MiddleInitial, _
                                          .Name2)
                                End With
                            Case Else
                                Value = ""
                        End Select
                    Else
                        ' Swapped branch, for any CasePetitioner other than 1.
                        Select Case Manager_.GeneralInfoBO.PetitionerIs
                            Case 1
                                With Manager_.WifeInfoBO
                                    Value = Manager_.PrintBO.GetFullName( _
                                          .Name1, _
                                          .MiddleInitial, _
                                          .Name2)
                                End With
                            Case 2
                                With Manager_.HusbandInfoBO
                                    Value = Manager_.PrintBO.GetFullName( _
                                          .Name1, _
                                          .MiddleInitial, _
                                          .Name2)
                                End With
                            Case Else
                                Value = ""
                        End Select
                    End If
                ' The mirror of PIName. Every branch picks the other spouse's record, so PIName
                ' and DEName never print the same person for parties 1 and 2.
                Case "DEName"
                    If CasePetitioner = 1 Then
                        Select Case Manager_.GeneralInfoBO.PetitionerIs
                            Case 1
                                With Manager_.WifeInfoBO
                                    Value = Manager_.PrintBO.GetFullName( _
                                          .Name1, _
                                          .MiddleInitial, _
                                          .Name2)
                                End With
                            Case 2
                                With Manager_.HusbandInfoBO
                                    Value = Manager_.PrintBO.GetFullName( _
                                          .Name1, _
                                          .MiddleInitial, _
                                          .Name2)
                                End With
                            Case Else
                                Value = ""
                        End Select
                    Else
                        Select Case Manager_.GeneralInfoBO.PetitionerIs
                            Case 1
                                With Manager_.HusbandInfoBO
                                    Value = Manager_.PrintBO.GetFullName( _
                                          .Name1, _
                                          .MiddleInitial, _
                                          .Name2)
                                End With
                            Case 2
                                With Manager_.WifeInfoBO
                                    Value = Manager_.PrintBO.GetFullName( _
                                          .Name1, _
                                          .MiddleInitial, _
                                          .Name2)
                                End With
                            Case Else
                                Value = ""
                        End Select
                    End If

                ' Unknown tags leave Value as Nothing, which the check below turns into an
                ' exception naming the tag.
                Case Else

            End Select

            ' Empty text is a valid result, so only Nothing counts as an unknown or unresolved
            ' tag.
            If Value Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If

            Return Value


        End Get
    End Property


    ''' <summary>
    ''' Writes this object as one support_modification element on the manager's shared writer. The
    ''' caller must have the writer open at the right parent. Derived values such as ObligorIs, the
    ''' differences and the warning text are not written.
    ''' </summary>
    Friend Sub Save()
        With Manager_.TextWriter
            ' The attribute names and their spelling make up the saved format, so renaming any of
            ' them changes what existing files contain.
            .WriteStartElement("support_modification")
            ' Only the selectors are stored. The derived parties are rebuilt from them and the
            ' petitioner party through UpdateAllObligors.
            .WriteAttributeString("obligor", CStr(Obligor))
            ' Writes the short date text even when no date is set, so an empty date is saved as
            ' the text of Date.MinValue.
            .WriteAttributeString("CHILD_SUPPORT_ORDER_DATE", _
                              ChildSupportOrderDt)
            .WriteAttributeString("ENTEREDBY", EnteredBy)
            .WriteAttributeString("LOCATED_IN_COUNTY", County)
            .WriteAttributeString("CaseNo", CaseNumber)
            .WriteAttributeString("SUPPORT_AMT_PAY_PERIOD", _
                                  SupportAmtPayPeriod)
            .WriteAttributeString("SUPPORT_AMT_PAY_DAY", _
                                  SupportAmtPayDay)
            .WriteAttributeString("SPOUSAL_MAINTENANCE_PAYTYPE", _
                                  SposalMaint_PayType)
            .WriteAttributeString("CHILD_SUPPORT_ARREARAGES_INTEREST_PAYTYPE", _
                                  ChildSupArreInt_PayType)
            .WriteAttributeString("SPOUSAL_MAINTENANCE_ARREARAGES_INTEREST_PAYYTPE", _
                                  SpousalSupArreInt_PayType)
            .WriteAttributeString("OTHER_PAYTYPE", Other_PayType)


            ' The new obligor and insurance obligor selectors are saved as numbers, and the
            ' Boolean flags as "True" or "False".
            .WriteAttributeString("NEWOBLIGOR", CStr(NewObligor))
            .WriteAttributeString("INS1_OBLIGOR", CStr(Ins1_Obligor))
            .WriteAttributeString("INS2_OBLIGOR", CStr(Ins2_Obligor))
            .WriteAttributeString("INSURANCE_1", CStr(IsIns1))
            .WriteAttributeString("INSURANCE_2", CStr(IsIns2))
            .WriteAttributeString("MEDIAL_INSURANCE_1", CStr(IsMedical1))
            .WriteAttributeString("MEDIAL_INSURANCE_2", CStr(IsMedical2))
            .WriteAttributeString("DENTAL_INSURANCE_1", CStr(IsDental1))
            .WriteAttributeString("DENTAL_INSURANCE_2", CStr(IsDental2))
            .WriteAttributeString("VISION_INSURANCE_1", CStr(IsVision1))
            .WriteAttributeString("VISION_INSURANCE_2", CStr(IsVision2))
            .WriteAttributeString("UNINSURENSESHARE_PETITIONER", CStr(UninsShared_Pet))
            .WriteAttributeString("UNINSURENSESHARE_RESPONDENT", CStr(UninsShared_Res))

            .WriteAttributeString("MEDICAL_MOTHER", CStr(IsMedical_MO))
            .WriteAttributeString("MEDICAL_FATHER", CStr(IsMedical_FA))
            .WriteAttributeString("MEDICAL_NEITHER", CStr(IsMedical_NE))
            .WriteAttributeString("VISION_MOTHER", CStr(IsVision_MO))
            .WriteAttributeString("VISION_FATHER", CStr(IsVision_FA))
            .WriteAttributeString("VISION_NEITHER", CStr(IsVision_NE))
            .WriteAttributeString("DENTAL_MOTHER", CStr(IsDental_MO))
            .WriteAttributeString("DENTAL_FATHER", CStr(IsDental_FA))
            .WriteAttributeString("DENTAL_NEITHER", CStr(IsDental_NE))


            .WriteAttributeString("CASE_PETITIONER", CStr(CasePetitioner))

            .WriteAttributeString("DES_PROVIDE_CS_ENF", CStr(DESProvEnfo))
            .WriteAttributeString("Notes", Notes)
            ' All attribute writes must come before these calls, because an XML writer accepts
            ' attributes only before any child content is written.
            Me.CurrSupportAmt.SaveCompElement("SUPPORT_AMT")
            Me.SposalMaint_Amt.SaveCompElement("SPOUSAL_MAINTENANCE_AMT")
            Me.ChildSupArreInt.SaveCompElement("CHILD_SUPPORT_ARREARAGES_INTEREST")
            Me.SpousalSupArreInt.SaveCompElement("SPOUSAL_MAINTENANCE_ARREARAGES_INTEREST")

            Me.Other.SaveCompElement("other")
            Me.NewSupporr_Amt.SaveCompElement("NEWSUPPORT_AMT")
            ' Closes support_modification after the amount elements, so those amounts are nested
            ' inside it.
            .WriteEndElement()

        End With
    End Sub
#End Region
End Class
