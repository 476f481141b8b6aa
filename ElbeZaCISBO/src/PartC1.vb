' Holds one case's prior-year income figures (a year, four return-type flags, and earned,
' unearned, total and net amounts split into yours, joint and spouse), and keeps the derived
' amounts in step. Yours and spouse amounts come from user edits, from the Income_TaxCalc or
' TaxAllocation children when they raise ApplyChangesToParent, or from the case's default
' worksheet. Each route ends in CalculateTotal and CalculateJoint, which rewrite joint and net
' amounts and raise UserNeedRefresh. Edits to the year and flags mark the shared CaseManager
' dirty, and Save writes everything as one XML element through the manager's writer.
Imports ElbeZa.CIS.Common
Public Class PartC1

    Private Manager_ As CaseManager

    Private Year_ As String = ""
    Private FedTaxReturnFlag_ As Boolean = False
    Private StateTaxReturnFlag_ As Boolean = False
    Private W2ReturnFlag_ As Boolean = False
    Private OtherFlag_ As Boolean = False
    Private WithEvents EarnedIncome_ As YoursJointAndSpouseAmt
    Private WithEvents UnEarnedIncome_ As YoursJointAndSpouseAmt
    Private WithEvents TotalIncome_ As YoursJointAndSpouseAmt
    ''' <summary>
    ''' NetIncome_ is not declared WithEvents, so CalculateTotal's writes into it never re-enter the
    ''' handlers below.
    ''' </summary>
    Private NetIncome_ As YoursJointAndSpouseAmt

    Private WithEvents IncomeTaxCalc_ As Income_TaxCalc
    Private WithEvents TaxAllocation_ As TaxAllocation

    Public Event UserNeedRefresh As EventHandler

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager

        EarnedIncome_ = New YoursJointAndSpouseAmt(Manager_)
        UnEarnedIncome_ = New YoursJointAndSpouseAmt(Manager_)
        TotalIncome_ = New YoursJointAndSpouseAmt(Manager_)
        NetIncome_ = New YoursJointAndSpouseAmt(Manager_)
        'Temporary Year
        Year_ = (Date.Today.Year - 1).ToString

        IncomeTaxCalc_ = New Income_TaxCalc(Manager_)
        TaxAllocation_ = New TaxAllocation(Manager_)

    End Sub

    ''' <summary>
    ''' Write-only pass-through, so each setter below flags the owning CaseManager rather than
    ''' keeping its own dirty state.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property Year() As String
        Get
            Return Year_
        End Get
        Set(ByVal Value As String)
            ' Marks dirty only on a real change, so assigning the current value leaves the
            ' manager's flag as it was.
            If Year_ <> Value Then
                MarkDirty = True
                Year_ = Value
            End If
        End Set
    End Property
    Public Property FedTaxReturnFlag() As Boolean
        Get
            Return FedTaxReturnFlag_
        End Get
        Set(ByVal Value As Boolean)
            If FedTaxReturnFlag_ <> Value Then
                MarkDirty = True
                FedTaxReturnFlag_ = Value
            End If
        End Set
    End Property

    Public Property StateTaxReturnFlag() As Boolean
        Get
            Return StateTaxReturnFlag_
        End Get
        Set(ByVal Value As Boolean)
            If StateTaxReturnFlag_ <> Value Then
                MarkDirty = True
                StateTaxReturnFlag_ = Value
            End If
        End Set
    End Property

    Public Property W2ReturnFlag() As Boolean
        Get
            Return W2ReturnFlag_
        End Get
        Set(ByVal Value As Boolean)
            If W2ReturnFlag_ <> Value Then
                MarkDirty = True
                W2ReturnFlag_ = Value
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

    Public ReadOnly Property IncomeTaxCalc() As Income_TaxCalc
        Get
            Return IncomeTaxCalc_
        End Get
    End Property
    Public ReadOnly Property TaxAllocation() As TaxAllocation
        Get
            Return TaxAllocation_
        End Get
    End Property


    Public ReadOnly Property EarnedIncome() As YoursJointAndSpouseAmt
        Get
            Return EarnedIncome_
        End Get
    End Property
    Public ReadOnly Property UnEarnedIncome() As YoursJointAndSpouseAmt
        Get
            Return UnEarnedIncome_
        End Get
    End Property
    Public ReadOnly Property TotalIncome() As YoursJointAndSpouseAmt
        Get
            Return TotalIncome_
        End Get
    End Property
    Public ReadOnly Property NetIncome() As YoursJointAndSpouseAmt
        Get
            Return NetIncome_
        End Get
    End Property

    Private Sub CalculateTotal(ByVal sender As Object, ByVal e As System.EventArgs) Handles EarnedIncome_.RefreshTotal, UnEarnedIncome_.RefreshTotal, TotalIncome_.RefreshTotal
        ' Net is earned plus unearned minus the TotalIncome component, per column. For example,
        ' earned 30000 plus unearned 2000 minus total 4000 gives net 28000.
        NetIncome_.Yours.Amount = EarnedIncome_.Yours.GetAmount + UnEarnedIncome_.Yours.GetAmount - TotalIncome_.Yours.GetAmount
        NetIncome_.Joint.Amount = EarnedIncome_.Joint.GetAmount + UnEarnedIncome_.Joint.GetAmount - TotalIncome_.Joint.GetAmount
        NetIncome_.Spouse.Amount = EarnedIncome_.Spouse.GetAmount + UnEarnedIncome_.Spouse.GetAmount - TotalIncome_.Spouse.GetAmount
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
    Private Sub CalculateJoint(ByVal sender As Object, ByVal e As System.EventArgs) Handles EarnedIncome_.YoursChanged, EarnedIncome_.SpouseChanged, UnEarnedIncome_.YoursChanged, UnEarnedIncome_.SpouseChanged, TotalIncome_.YoursChanged, TotalIncome_.SpouseChanged
        ' Skipped while the manager is loading data, so loaded joint values are kept rather than
        ' recomputed from yours and spouse. This gate also applies to the direct calls below.
        If Not Manager_.LoadingData Then
            ' Joint is always recomputed as yours plus spouse. For example, 25000 plus 18000 gives
            ' 43000.
            EarnedIncome_.Joint.Amount = EarnedIncome_.Yours.GetAmount + EarnedIncome.Spouse.GetAmount
            UnEarnedIncome_.Joint.Amount = UnEarnedIncome_.Yours.GetAmount + UnEarnedIncome_.Spouse.GetAmount
            TotalIncome_.Joint.Amount = TotalIncome_.Yours.GetAmount + TotalIncome_.Spouse.GetAmount
            RaiseEvent UserNeedRefresh(Nothing, Nothing)

        End If
    End Sub
    ''' <summary>
    ''' Must run while the manager's writer is positioned inside the parent element. The children's
    ''' own elements are nested between this start and end tag.
    ''' </summary>
    Public Sub Save()

        With Manager_.TextWriter

            .WriteStartElement("lastYearIncome")
            .WriteAttributeString("year", Year)
            ' The Boolean flags convert implicitly to "True" or "False" attribute text.
            .WriteAttributeString("fedTaxReturn", FedTaxReturnFlag)
            .WriteAttributeString("stateTaxReturn", StateTaxReturnFlag)
            .WriteAttributeString("w2", W2ReturnFlag)
            .WriteAttributeString("other", OtherFlag)

            IncomeTaxCalc.Save()
            TaxAllocation.Save()

            EarnedIncome.SaveCompElement("grossEarnedIncome")
            UnEarnedIncome.SaveCompElement("unearnedIncome")
            ' NetIncome is not written, because CalculateTotal can rebuild it from the three saved
            ' components.
            TotalIncome.SaveCompElement("totalIncome")

            .WriteEndElement()
        End With
    End Sub


    Private Sub IncomeTaxCalc_ApplyChangesToParent(ByVal sender As Object, ByVal e As System.EventArgs) Handles IncomeTaxCalc_.ApplyChangesToParent
        ' Earned income for each person is the sum of that person's three W-2 wage amounts. For
        ' example, 20000 plus 5000 plus 0 gives 25000.
        EarnedIncome.Yours.Amount = IncomeTaxCalc.YourW2_1.Wages.GetAmount + IncomeTaxCalc.YourW2_2.Wages.GetAmount + IncomeTaxCalc.YourW2_3.Wages.GetAmount
        EarnedIncome.Spouse.Amount = IncomeTaxCalc.SpouseW2_1.Wages.GetAmount + IncomeTaxCalc.SpouseW2_2.Wages.GetAmount + IncomeTaxCalc.SpouseW2_3.Wages.GetAmount
        TotalIncome.Yours.Amount = IncomeTaxCalc.ComputeYourTotal
        TotalIncome.Spouse.Amount = IncomeTaxCalc.ComputeSpouseTotal
        ' The explicit calls recompute net and joint after the child's figures are copied,
        ' whatever events the Amount setters may raise.
        CalculateTotal(Nothing, Nothing)
        CalculateJoint(Nothing, Nothing)

    End Sub

    Private Sub TaxAllocationBO_ApplyChangesToParent(ByVal sender As Object, ByVal e As System.EventArgs) Handles TaxAllocation_.ApplyChangesToParent
        With Me.TaxAllocation
            EarnedIncome.Yours.Amount = .GrossEarnedIncome_Y
            EarnedIncome.Spouse.Amount = .GrossEarnedIncome_S

            ' Unearned income is whatever part of total income is not gross earned income. For
            ' example, 40000 minus 32000 gives 8000.
            UnEarnedIncome.Yours.Amount = .TotalIncome_Y - .GrossEarnedIncome_Y
            UnEarnedIncome.Spouse.Amount = .TotalIncome_S - .GrossEarnedIncome_S

            ' The TotalIncome component receives the allocation's total income tax figures, which
            ' CalculateTotal then subtracts to get net.
            TotalIncome.Yours.Amount = .TotalIncomeTax_Y
            TotalIncome.Spouse.Amount = .TotalIncomeTax_S
        End With

        CalculateTotal(Nothing, Nothing)
        CalculateJoint(Nothing, Nothing)
    End Sub

    Public Sub ImportIncomeFromWS()
        ' The worksheet is fetched before the With block, but no member is touched until the
        ' Nothing check passes.
        Dim WorkSheet As Worksheet = Manager_.DefaultWorkSheet
        With WorkSheet
            If WorkSheet IsNot Nothing Then

                ' The custodial and non-custodial sides map onto yours and spouse according to
                ' which party prepares Part C. The second branch swaps them.
                If Manager_.GroupAttorney.Preparer_C_Is = Common.Preparer_C_Type.Custodial Then
                    ' Worksheet salaries are scaled by WEEKS_PER_YEAR to annualize them. For
                    ' example, a weekly 500 becomes 500 × WEEKS_PER_YEAR.
                    EarnedIncome.Yours.Amount = .Custodial.TaxableIncome.FicaIncome.Salaries.GetAmount * VersionDataProvider.WEEKS_PER_YEAR
                    EarnedIncome.Spouse.Amount = .NonCustodial.TaxableIncome.FicaIncome.Salaries.GetAmount * VersionDataProvider.WEEKS_PER_YEAR
                End If

                If Manager_.GroupAttorney.Preparer_C_Is = Common.Preparer_C_Type.NonCustodial Then
                    EarnedIncome.Yours.Amount = .NonCustodial.TaxableIncome.FicaIncome.Salaries.GetAmount * VersionDataProvider.WEEKS_PER_YEAR
                    EarnedIncome.Spouse.Amount = .Custodial.TaxableIncome.FicaIncome.Salaries.GetAmount * VersionDataProvider.WEEKS_PER_YEAR
                End If

                ' This recalculation still runs when the preparer type matches neither branch and
                ' no earned amount has changed.
                CalculateTotal(Nothing, Nothing)
                CalculateJoint(Nothing, Nothing)
            End If
        End With
    End Sub

    ''' <summary>
    ''' This is the class's default property, looked up by a sub-object name and a field tag. An
    ''' empty SubObjName selects this object's own year and flags, and any other recognised name
    ''' delegates to that component, passing the same SubObjName on.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing
            Select Case SubObjName
                Case ""
                    Select Case FieldName
                        Case "Year"
                            Result = Year
                        Case "chkFedFlag"
                            Result = FedTaxReturnFlag
                        Case "chkStateFlag"
                            Result = StateTaxReturnFlag
                        Case "chkW2Flag"
                            Result = W2ReturnFlag
                        Case "chkOtherFlag"
                            Result = OtherFlag
                    End Select
                Case "EarnedIncome"
                    Result = EarnedIncome.GetFieldData(SubObjName, FieldName)
                Case "UnEarnedIncome"
                    Result = UnEarnedIncome.GetFieldData(SubObjName, FieldName)
                Case "TotalIncome"
                    Result = TotalIncome.GetFieldData(SubObjName, FieldName)
                Case "NetIncome"
                    Result = NetIncome.GetFieldData(SubObjName, FieldName)
            End Select

            ' An unknown sub-object name, an unknown tag, or a component that returns Nothing all
            ' end up here as an exception, never as a null result.
            If Result Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")

            Return Result
        End Get
    End Property

End Class
