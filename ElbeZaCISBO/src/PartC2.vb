' Holds one case section's weekly income and deductions for a "yours" side and a "spouse" side,
' along with a bonus choice, three comment texts and five tax-type flags, and derives net income
' per side. Change events from Income_ and Deductions_ reach CalculateTotal, which sets NetIncome_
' to income minus deductions for each side and then raises UserNeedRefresh. The two
' IncomeCalculations objects push results back through ApplyChangesToParent, which overwrites
' income and deduction amounts. Setters mark the shared CaseManager dirty only when a value really
' changes. Save writes the section as one XML element, and the default GetFieldData maps field
' tags to display strings.
Option Explicit On
Option Strict On
Imports ElbeZa.CIS.Common


Public Class PartC2

    Private Manager_ As CaseManager
    ''' <summary>
    ''' New instances start as Included, so the "chkBonusIncluded" tag reads True until a caller
    ''' chooses another type.
    ''' </summary>
    Private BonusType_ As BonusType = CIS.Common.BonusType.Included
    Private BonusComments_ As String = ""
    Private DedComments_ As String = ""
    Private NetIncomeComments_ As String = ""

    ''' <summary>
    ''' The setters below mark the case dirty, but the "yours" ApplyChangesToParent handler writes
    ''' these fields directly, so flags copied from the calculator do not mark it dirty.
    ''' </summary>
    Private FederalFlag_ As Boolean = False
    Private FicaFlag_ As Boolean = False
    Private StateFlag_ As Boolean = False
    Private SUIFlag_ As Boolean = False
    Private OtherFlag_ As Boolean = False

    ''' <summary>
    ''' WithEvents lets the Handles clauses on CalculateTotal and the ApplyChangesToParent handlers
    ''' bind. NetIncome_ is declared without it because only CalculateTotal writes it and none of
    ''' its events are handled here.
    ''' </summary>
    Private WithEvents Income_ As YoursAndSpouseAmt
    Private WithEvents Deductions_ As YoursAndSpouseAmt
    Private WithEvents YourIncomeCalc_ As IncomeCalculations
    Private WithEvents SpouseIncomeCalc_ As IncomeCalculations
    Private NetIncome_ As YoursAndSpouseAmt

    Public Event UserNeedRefresh As System.EventHandler

    ''' <summary>
    ''' All five sub-objects are built around this part's manager before any handler can run, so
    ''' CalculateTotal never sees an unset field.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Income_ = New YoursAndSpouseAmt(Manager_)
        Deductions_ = New YoursAndSpouseAmt(Manager_)
        NetIncome_ = New YoursAndSpouseAmt(Manager_)
        YourIncomeCalc_ = New IncomeCalculations(Manager_)
        SpouseIncomeCalc_ = New IncomeCalculations(Manager_)
    End Sub

    ''' <summary>
    ''' Write-only forwarder, so each setter can flag the whole case as changed on the manager in a
    ''' single assignment.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property BonusType() As BonusType
        Get
            Return BonusType_
        End Get
        Set(ByVal Value As BonusType)
            ' Skipping equal values keeps a re-assignment of the current value from marking the
            ' case dirty.
            If BonusType_ <> Value Then
                MarkDirty = True
                BonusType_ = Value
            End If
        End Set
    End Property
    Public Property BonusComments() As String
        Get
            Return BonusComments_

        End Get
        Set(ByVal Value As String)
            ' VB's string <> treats Nothing and "" as equal, so switching between them does not
            ' mark the case dirty.
            If BonusComments_ <> Value Then
                MarkDirty = True
                BonusComments_ = Value
            End If
        End Set
    End Property
    Public Property DedComments() As String
        Get
            Return DedComments_
        End Get
        Set(ByVal Value As String)
            If DedComments_ <> Value Then
                MarkDirty = True
                DedComments_ = Value
            End If
        End Set
    End Property
    Public Property NetIncomeComments() As String
        Get
            Return NetIncomeComments_
        End Get
        Set(ByVal Value As String)
            If NetIncomeComments_ <> Value Then
                MarkDirty = True
                NetIncomeComments_ = Value
            End If
        End Set
    End Property
    Public Property FederalFlag() As Boolean
        Get
            Return FederalFlag_
        End Get
        Set(ByVal Value As Boolean)
            If FederalFlag_ <> Value Then
                MarkDirty = True
                FederalFlag_ = Value
            End If
        End Set
    End Property
    Public Property FicaFlag() As Boolean
        Get
            Return FicaFlag_
        End Get
        Set(ByVal Value As Boolean)
            If FicaFlag_ <> Value Then
                MarkDirty = True
                FicaFlag_ = Value
            End If
        End Set
    End Property
    Public Property StateFlag() As Boolean
        Get
            Return StateFlag_
        End Get
        Set(ByVal Value As Boolean)
            If StateFlag_ <> Value Then
                MarkDirty = True
                StateFlag_ = Value
            End If
        End Set
    End Property
    Public Property SUIFlag() As Boolean
        Get
            Return SUIFlag_
        End Get
        Set(ByVal Value As Boolean)
            If SUIFlag_ <> Value Then
                MarkDirty = True
                SUIFlag_ = Value
            End If
        End Set
    End Property
    Public Property OtherFlag() As Boolean
        Get
            Return OtherFlag_
        End Get
        Set(ByVal Value As Boolean)
            If OtherFlag_ <> Value Then
                MarkDirty = True
                OtherFlag_ = Value
            End If
        End Set
    End Property
    Public ReadOnly Property Income() As YoursAndSpouseAmt
        Get
            Return Income_
        End Get
    End Property
    Public ReadOnly Property Deductions() As YoursAndSpouseAmt
        Get
            Return Deductions_
        End Get
    End Property
    Public ReadOnly Property NetIncome() As YoursAndSpouseAmt
        Get
            Return NetIncome_
        End Get
    End Property
    Public ReadOnly Property YourIncomeCalc() As IncomeCalculations
        Get
            Return YourIncomeCalc_
        End Get
    End Property

    Public ReadOnly Property SpouseIncomeCalc() As IncomeCalculations
        Get
            Return SpouseIncomeCalc_
        End Get
    End Property


    ''' <summary>
    ''' Any of the four events recomputes both sides. For example, yours income 1000 minus
    ''' deductions 250 gives 750. The result goes negative when deductions exceed income.
    ''' </summary>
    Private Sub CalculateTotal(ByVal sender As Object, ByVal e As System.EventArgs) Handles Income_.YoursChanged, Deductions_.YoursChanged, Income_.SpouseChanged, Deductions_.SpouseChanged
        NetIncome_.Yours.Amount = Income_.Yours.GetAmount - Deductions_.Yours.GetAmount
        NetIncome_.Spouse.Amount = Income_.Spouse.GetAmount - Deductions_.Spouse.GetAmount
        ' Sender and arguments are Nothing, so subscribers must refresh without reading them.
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Silently does nothing when the manager has no default worksheet.
    ''' </summary>
    Public Sub ImportIncomeFromWS()
        Dim CurrentWorksheet As Worksheet = Manager_.DefaultWorkSheet
        If CurrentWorksheet Is Nothing Then Exit Sub
        'Initialize data.
        If Manager_.GroupAttorney.Preparer_C_Is = Common.Preparer_C_Is.Custodial Then
            ' For a custodial preparer, "yours" takes the custodial salaries and "spouse" the
            ' non-custodial ones. The next block swaps them for a non-custodial preparer. With
            ' neither role, the amounts stay as they were, but totals are still recomputed.
            Income.Yours.Amount = CurrentWorksheet.Custodial.TaxableIncome.FicaIncome.Salaries.GetAmount
            Income.Spouse.Amount = CurrentWorksheet.NonCustodial.TaxableIncome.FicaIncome.Salaries.GetAmount
        End If
        If Manager_.GroupAttorney.Preparer_C_Is = Common.Preparer_C_Is.NonCustodial Then
            Income.Yours.Amount = CurrentWorksheet.NonCustodial.TaxableIncome.FicaIncome.Salaries.GetAmount
            Income.Spouse.Amount = CurrentWorksheet.Custodial.TaxableIncome.FicaIncome.Salaries.GetAmount
        End If
        'Calculate totals.
        CalculateTotal(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Copies gross and taxes from the "yours" calculator into this part and adopts all five of its
    ''' flags, then recomputes net income.
    ''' </summary>
    Private Sub YourIncomeCalc__ApplyChangesToParent(ByVal sender As Object, ByVal e As System.EventArgs) Handles YourIncomeCalc_.ApplyChangesToParent
        Income_.Yours.Amount = YourIncomeCalc_.ComputeGross
        Deductions.Yours.Amount = YourIncomeCalc_.ComputeTaxes
        FederalFlag_ = YourIncomeCalc_.IsFederal
        FicaFlag_ = YourIncomeCalc_.IsFica
        StateFlag_ = YourIncomeCalc_.IsState
        SUIFlag_ = YourIncomeCalc_.IsSUI
        OtherFlag_ = YourIncomeCalc_.IsOther
        CalculateTotal(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Unlike the "yours" handler, this one copies only gross and taxes, so the spouse calculator's
    ''' flags never reach this part.
    ''' </summary>
    Private Sub SpouseIncomeCalc__ApplyChangesToParent(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpouseIncomeCalc_.ApplyChangesToParent
        Income_.Spouse.Amount = SpouseIncomeCalc_.ComputeGross
        Deductions.Spouse.Amount = SpouseIncomeCalc_.ComputeTaxes
        CalculateTotal(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Attribute writes must come before the child elements below, because the writer cannot add
    ''' attributes to an element once child content has started.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("presentEarnedIncome")
            ' The bonus type is stored as its integer value, so renumbering the enum would change
            ' the meaning of saved data.
            .WriteAttributeString("bonusFlag", CStr(CInt(BonusType)))
            .WriteAttributeString("bonusComments", BonusComments)
            .WriteAttributeString("dedComments", DedComments)
            .WriteAttributeString("netIncomeComments", NetIncomeComments)
            ' Booleans are written with CStr as "True"/"False". Keep the attribute names exactly
            ' as written, including "fedral", because they form the stored format.
            .WriteAttributeString("fedral", CStr(FederalFlag))
            .WriteAttributeString("fica", CStr(FicaFlag))
            .WriteAttributeString("state", CStr(StateFlag))
            .WriteAttributeString("sui", CStr(SUIFlag))
            .WriteAttributeString("other", CStr(OtherFlag))
            Income.SaveCompElement("WeeklyIncome")
            Deductions.SaveCompElement("WeeklyDeduction")
            YourIncomeCalc_.Save("yourIncomeCalc")
            SpouseIncomeCalc_.Save("otherPartyIncomeCalc")
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Default indexer, used as part(sub, field). An empty SubObjName selects this part's own
    ''' fields, while "Income", "Deductions" and "NetIncome" delegate to those objects. An unknown
    ''' tag leaves s as Nothing and throws.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim s As String = Nothing
            Select Case SubObjName
                Case ""
                    Select Case FieldName
                        Case "BonusComments" : s = BonusComments
                        Case "DedComments" : s = DedComments
                        Case "NetIncomeComments" : s = NetIncomeComments
                        Case "chkFedFlag" : s = CStr(FederalFlag)
                        Case "chkStateFlag" : s = CStr(StateFlag)
                        Case "chkFICAFlag" : s = CStr(FicaFlag)
                        Case "chkSUIFlag" : s = CStr(SUIFlag)
                        Case "chkOtherFlag" : s = CStr(OtherFlag)
                        Case "chkBonusIncluded"
                            ' The three bonus check box tags return directly, and exactly one of
                            ' them reads True for each of the three bonus types.
                            If BonusType = CIS.Common.BonusType.Included Then Return CStr(True) Else Return CStr(False)
                        Case "chkBonusNotIncluded"
                            If BonusType = CIS.Common.BonusType.NotIncluded Then Return CStr(True) Else Return CStr(False)
                        Case "chkBonusNotPaid"
                            If BonusType = CIS.Common.BonusType.NotPaidRegularly Then Return CStr(True) Else Return CStr(False)
                    End Select
                Case "Income" : s = Income.GetFieldData(SubObjName, FieldName)
                Case "Deductions" : s = Deductions.GetFieldData(SubObjName, FieldName)
                Case "NetIncome" : s = NetIncome.GetFieldData(SubObjName, FieldName)
            End Select
            If s Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return s
        End Get
    End Property


End Class
