'/**
' * CIS Worksheet - Shared Only BO
' */

Public Class Share
    Implements IWorkSheetsXML

    ''' <summary>
    ''' The CaseManager supplies the dirty flag, the XML writer, the loading flag, the worksheet
    ''' collection and the data provider that the computed properties read fixed values and
    ''' thresholds from.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Source of every input amount; the computed properties cache nothing and re-read this
    ''' worksheet's NonCustodial, Custodial and CaseInfo parts on each get, so results follow the
    ''' current inputs.
    ''' </summary>
    Private WorksheetBO_ As Worksheet

    ''' <summary>
    ''' Starts as an empty string, and the setter maps Nothing to "", so Notes never hands back
    ''' Nothing and the Trim calls in GetFieldData have a string to work on.
    ''' </summary>
    Private Notes_ As String = ""

    ''' <summary>
    ''' Raised by OnUserNeedRefresh with a null sender and null event arguments, so handlers cannot
    ''' rely on either.
    ''' </summary>
    Public Event UserNeedRefresh As EventHandler

    ''' <summary>
    ''' Field keys accepted by the default GetFieldData property; each selects one computed amount,
    ''' and a key not handled there yields Nothing.
    ''' </summary>
    Private Const PAR_Fix_Exp As String = "PARFixExp"
    Private Const BCS_Amount As String = "BCS_Amt"
    Private Const SP_BCS_Amount As String = "SP_BCS_Amt"
    Private Const PAR_Adj_SP_BCS_Amount As String = "PAR_Adj_SP_BCS_Amt"
    Private Const Tot_Sup_Exp As String = "TotSupExp"
    Private Const PAR_SH_Tot_Sup_Exp As String = "PAR_sh_TotSupExp"
    Private Const PAR_Tot_Sup_Exp As String = "PAR_TotSupExp"
    Private Const PAR_Net_Sup_Exp As String = "PAR_NetSupExp"
    Private Const PAR_NetChildSupOblig As String = "PAR_NetCSOb"
    Private Const PAR_CSObligWithODD As String = "PAR_CSObWODD"
    Private Const PAR_CSObligWithoutODD As String = "PAR_CSObWoODD"
    Private Const AdjustedPAR_CSOblig As String = "AdjPAR_CSOb"

    ''' <summary>
    ''' Keys for the reserve test, maximum obligation, order and household income rows; apart from
    ''' the two reserve tests these map to Object-valued properties that may hold DBNull.
    ''' </summary>
    Private Const PPR_SelfSupReserveTest As String = "PPR_SSRTest"
    Private Const PAR_SelfSupReserveTest As String = "PAR_SSRTest"
    Private Const PPR_MaxChildSupOblig As String = "PPR_MaxCSOb"
    Private Const PAR_MaxChildSupOblig As String = "PAR_MaxCSOb"
    Private Const PPR_ChildSupOrder As String = "PPR_CSO"
    Private Const PAR_ChildSupOrder As String = "PAR_CSO"
    Private Const PPR_HouseIncomeTest As String = "PPR_HouseIncomeTest"

    ''' <summary>
    ''' Both references are kept for the object's lifetime and every computed property dereferences
    ''' them, so neither may be Nothing.
    ''' </summary>
    Public Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet)
        Manager_ = Manager
        WorksheetBO_ = WorksheetBO
    End Sub

    ''' <summary>
    ''' Write-only relay to the manager's dirty flag, so an edit made here marks the whole case as
    ''' changed.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing like "", so assigning Nothing while Notes_ is
            ' empty neither marks dirty nor changes state; any real change marks dirty before the
            ' value is stored.
            If Notes_ <> value Then
                MarkDirty = True
                Notes_ = If(value, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Scales the basic amount by the overnight percentage and the version factor, doubles it, then
    ''' rounds through Format "0" and converts the string back to Integer; e.g. a basic amount of
    ''' 200 at 40% overnights gives 200 × 0.40 × 2 = 160 times the factor before rounding.
    ''' </summary>
    Public ReadOnly Property PARSharedParentingFixedExp() As Integer
        Get
            PARSharedParentingFixedExp = 0

            Dim PARoveRNightsPrcnt As Double = 0.0
            With WorksheetBO_.NonCustodial
                PARoveRNightsPrcnt = .OverNightsPercentage
                PARSharedParentingFixedExp = Format(CDbl(.BasicChildSupportAmount * (PARoveRNightsPrcnt / 100) * VersionDataProvider.Shared_Parenting_Fixed_Exp_Factor * 2), "0")
            End With

            Return PARSharedParentingFixedExp
        End Get
    End Property

    ''' <summary>
    ''' Adds the fixed expense from PARSharedParentingFixedExp to the basic amount and subtracts the
    ''' government health care benefit; the fixed expense is recomputed on each read.
    ''' </summary>
    Public ReadOnly Property SharedParentingChildSupAmt() As Integer
        Get
            SharedParentingChildSupAmt = 0

            With WorksheetBO_.NonCustodial
                SharedParentingChildSupAmt = Format(.BasicChildSupportAmount + PARSharedParentingFixedExp - .GovtHealthCareBenift, "0")
            End With

            Return SharedParentingChildSupAmt
        End Get
    End Property

    ''' <summary>
    ''' PAR's percentage share of SharedParentingChildSupAmt; IncomePercentageWithMain is read as a
    ''' 0–100 value, hence the division by 100, e.g. 60% of 500 gives 300.
    ''' </summary>
    Public ReadOnly Property PARShareOfSPChildSupAmt() As Integer
        Get
            PARShareOfSPChildSupAmt = 0

            Dim ParIncomePercntWithMain As Double = 0.0
            With WorksheetBO_.NonCustodial
                ParIncomePercntWithMain = .IncomePercentageWithMain
                PARShareOfSPChildSupAmt = Format((ParIncomePercntWithMain / 100) * SharedParentingChildSupAmt, "0")
            End With

            Return PARShareOfSPChildSupAmt
        End Get
    End Property

    ''' <summary>
    ''' Removes the fixed expense and the parenting time expense from PAR's share; the result can go
    ''' negative, and its sign later decides which side the order falls on.
    ''' </summary>
    Public ReadOnly Property PARAdjustedSPChildSupAmt() As Integer
        Get
            PARAdjustedSPChildSupAmt = 0

            With WorksheetBO_.NonCustodial
                PARAdjustedSPChildSupAmt = Format(PARShareOfSPChildSupAmt - PARSharedParentingFixedExp - .ParentingTimeExp, "0")
            End With

            Return PARAdjustedSPChildSupAmt
        End Get
    End Property

    ''' <summary>
    ''' Combined supplemental expenses for the case, rounded to whole units; PARTotalSupplementalExp
    ''' sums only the amounts PAR pays.
    ''' </summary>
    Public ReadOnly Property TotalSupplementalExp() As Integer
        Get
            TotalSupplementalExp = 0

            With WorksheetBO_.NonCustodial
                TotalSupplementalExp = Format(.CombinedChildCareCost + .CombinedHealthCarePremium + .UnreimbursedHealthCareExp + .CourtHealthCareExp, "0")
            End With

            Return TotalSupplementalExp
        End Get
    End Property

    ''' <summary>
    ''' Same percentage split as PARShareOfSPChildSupAmt, applied to TotalSupplementalExp.
    ''' </summary>
    Public ReadOnly Property PARShareOfTotalSupplementalExp() As Integer
        Get
            PARShareOfTotalSupplementalExp = 0

            Dim ParIncomePercntWithMain As Double = 0.0
            With WorksheetBO_.NonCustodial
                ParIncomePercntWithMain = .IncomePercentageWithMain
                PARShareOfTotalSupplementalExp = Format((ParIncomePercntWithMain / 100) * TotalSupplementalExp, "0")
            End With

            Return PARShareOfTotalSupplementalExp
        End Get
    End Property

    ''' <summary>
    ''' What PAR already pays: net weekly child care cost, the child's share of the insurance
    ''' premium, and unreimbursed and court-approved health care expenses.
    ''' </summary>
    Public ReadOnly Property PARTotalSupplementalExp() As Integer
        Get
            PARTotalSupplementalExp = 0

            With WorksheetBO_.NonCustodial
                PARTotalSupplementalExp = Format(.ChildCareMain.NetWeeklyCareCost + .HealthCareMain.ChildsShareInsPremium.GetAmount + .HealthCareMain.UnreimbursedHealthCareExp.GetAmount + .HealthCareMain.CourtApprovedExp.GetAmount, "0")
            End With

            Return PARTotalSupplementalExp
        End Get
    End Property

    ''' <summary>
    ''' PAR's share of the expenses minus what PAR already pays; e.g. a share of 120 against 200
    ''' paid gives -80, which lowers the net obligation.
    ''' </summary>
    Public ReadOnly Property PARNetSupplementalExp() As Integer
        Get
            PARNetSupplementalExp = 0

            With WorksheetBO_.NonCustodial
                PARNetSupplementalExp = Format(PARShareOfTotalSupplementalExp - PARTotalSupplementalExp, "0")
            End With

            Return PARNetSupplementalExp
        End Get
    End Property

    ''' <summary>
    ''' Sum of the adjusted shared-parenting amount and the net supplemental expense, e.g. 210 +
    ''' (-80) = 130; none of its inputs touch the ODD variants, so the clone in
    ''' PARChildSupportObligationWithoutODD can read it without recursing.
    ''' </summary>
    Public ReadOnly Property PARNetChildSupportObligation() As Integer
        Get
            PARNetChildSupportObligation = 0

            With WorksheetBO_.NonCustodial
                PARNetChildSupportObligation = PARAdjustedSPChildSupAmt + PARNetSupplementalExp
            End With

            Return PARNetChildSupportObligation
        End Get
    End Property

    ''' <summary>
    ''' Returns DBNull unless the worksheet's IsODDTrue is set, so the field printer can blank the
    ''' row; otherwise the plain net obligation.
    ''' </summary>
    Public ReadOnly Property PARNetChildSupportObligationWithODD() As Object
        Get
            PARNetChildSupportObligationWithODD = DBNull.Value
            With WorksheetBO_
                If .IsODDTrue Then
                    PARNetChildSupportObligationWithODD = PARNetChildSupportObligation
                End If
            End With

            Return PARNetChildSupportObligationWithODD
        End Get
    End Property

    ''' <summary>
    ''' Recomputes the obligation on a copy of the worksheet with every other-dependent child count
    ''' set to zero, then reads the copy's own Share result; each read builds a new copy.
    ''' </summary>
    Public ReadOnly Property PARChildSupportObligationWithoutODD() As Object
        Get
            PARChildSupportObligationWithoutODD = DBNull.Value
            With WorksheetBO_
                If .IsODDTrue Then
                    Dim WkSheetWithoutODD As Worksheet = Nothing
                    Try
                        ' LoadingData stays raised while the copy is built and edited, and the
                        ' Finally block lowers it even when copying throws, so the manager is not
                        ' left in a loading state.
                        Manager_.LoadingData = True
                        WkSheetWithoutODD = New Worksheet("SharedCloned", Manager_.ChildSupportWorksheets, Manager_)
                        WkSheetWithoutODD.CopyCurrentWorkSheetData(WorksheetBO_)
                        With WkSheetWithoutODD
                            With .NonCustodial
                                ' Both parties get the same two changes: override flag cleared and
                                ' other-dependent child count set to zero.
                                .OverrideCSAmt = False
                                .OtherDependent.Group.NumOfChildren.Amount = 0
                            End With
                            With .Custodial
                                .OverrideCSAmt = False
                                .OtherDependent.Group.NumOfChildren.Amount = 0
                            End With
                            PARChildSupportObligationWithoutODD = .Share.PARNetChildSupportObligation
                        End With
                        If WkSheetWithoutODD IsNot Nothing Then
                            WkSheetWithoutODD = Nothing
                        End If
                    Catch Exp As Exception
                        Throw
                    Finally
                        Manager_.LoadingData = False
                        WkSheetWithoutODD = Nothing 'destroy
                    End Try
                End If
            End With

            Return PARChildSupportObligationWithoutODD
        End Get
    End Property

    ''' <summary>
    ''' Averages the with- and without-ODD obligations, e.g. (400 + 300) / 2 = 350; the Object
    ''' operand adds late-bound because it holds an Integer in this branch, and DBNull is returned
    ''' when IsODDTrue is not set.
    ''' </summary>
    Public ReadOnly Property AdjustedPARChildSupportObligationWithODD() As Object
        Get
            AdjustedPARChildSupportObligationWithODD = DBNull.Value

            With WorksheetBO_
                If .IsODDTrue Then
                    AdjustedPARChildSupportObligationWithODD = Format((PARNetChildSupportObligation + PARChildSupportObligationWithoutODD) / 2, "0")
                End If
            End With

            Return AdjustedPARChildSupportObligationWithODD
        End Get
    End Property

    ''' <summary>
    ''' Integer form used by the reserve and order calculations: the averaged value when IsODDTrue
    ''' is set, otherwise the plain net obligation; under ODD every read builds a worksheet copy.
    ''' </summary>
    Private ReadOnly Property AdjustedPARChildSupportObligation() As Integer
        Get
            AdjustedPARChildSupportObligation = 0
            With WorksheetBO_
                If .IsODDTrue Then
                    AdjustedPARChildSupportObligation = Format((PARNetChildSupportObligation + PARChildSupportObligationWithoutODD) / 2, "0")
                Else
                    AdjustedPARChildSupportObligation = PARNetChildSupportObligation
                End If
            End With

            Return AdjustedPARChildSupportObligation
        End Get
    End Property

    ''' <summary>
    ''' The PPR reserve is the custodial net income alone, with no obligation subtracted.
    ''' </summary>
    Public ReadOnly Property SelfSupportReservePPR() As Integer
        Get
            SelfSupportReservePPR = 0

            SelfSupportReservePPR = WorksheetBO_.Custodial.NetIncome

            Return SelfSupportReservePPR
        End Get
    End Property

    ''' <summary>
    ''' PAR's net income left after the adjusted obligation, e.g. 1200 − 300 = 900.
    ''' </summary>
    Public ReadOnly Property SelfSupportReservePAR() As Integer
        Get
            SelfSupportReservePAR = 0
            SelfSupportReservePAR = WorksheetBO_.NonCustodial.NetIncome - AdjustedPARChildSupportObligation
            Return SelfSupportReservePAR
        End Get
    End Property

    ''' <summary>
    ''' The non-short-circuit And evaluates both reserve getters on every read; when PPR's reserve
    ''' exceeds the POVERTY_105_AMT fixed value and PAR's falls below it, returns custodial net
    ''' income minus that value, else DBNull.
    ''' </summary>
    Public ReadOnly Property ObligorMaxSupportPPR() As Object
        Get
            ObligorMaxSupportPPR = DBNull.Value
            Dim Pov105 As Integer = Manager_.DataProvider.GetFixedValue(VersionDataProvider.FixedValCol.POVERTY_105_AMT.ToString)
            If (SelfSupportReservePPR > Pov105 And SelfSupportReservePAR < Pov105) Then
                ObligorMaxSupportPPR = WorksheetBO_.Custodial.NetIncome - Pov105
            End If

            Return ObligorMaxSupportPPR
        End Get
    End Property

    ''' <summary>
    ''' Same test as ObligorMaxSupportPPR; e.g. with a fixed value of 1000, a PPR reserve of 1500
    ''' and a PAR reserve of 900 the test passes, and a PAR net income of 1200 gives a cap of 200.
    ''' </summary>
    Public ReadOnly Property ObligorMaxSupportPAR() As Object
        Get
            ObligorMaxSupportPAR = DBNull.Value
            Dim Pov105 As Integer = Manager_.DataProvider.GetFixedValue(VersionDataProvider.FixedValCol.POVERTY_105_AMT.ToString)
            If (SelfSupportReservePPR > Pov105 And SelfSupportReservePAR < Pov105) Then
                ObligorMaxSupportPAR = WorksheetBO_.NonCustodial.NetIncome - Pov105
            End If

            Return ObligorMaxSupportPAR
        End Get
    End Property

    ''' <summary>
    ''' Order amount without regard to side: a negative adjusted obligation means PPR pays its
    ''' absolute value, otherwise PAR pays the amount from GetPARSupportAmt.
    ''' </summary>
    Friend ReadOnly Property ChildSupportOrder() As Integer
        Get
            ChildSupportOrder = 0

            Dim AdjustedPARoblig As Integer = AdjustedPARChildSupportObligation
            If AdjustedPARoblig < 0 Then
                ChildSupportOrder = Math.Abs(AdjustedPARoblig)
            Else
                ChildSupportOrder = GetPARSupportAmt
            End If

            Return ChildSupportOrder
        End Get
    End Property

    ''' <summary>
    ''' Exactly one of ChildSupportOrderPPR and ChildSupportOrderPAR is non-null, split on the sign
    ''' of the adjusted obligation; e.g. -150 gives PPR 150 and PAR DBNull, and zero goes to PAR.
    ''' </summary>
    Public ReadOnly Property ChildSupportOrderPPR() As Object
        Get
            ChildSupportOrderPPR = DBNull.Value
            Dim AdjustedPARoblig As Integer = AdjustedPARChildSupportObligation
            If AdjustedPARoblig < 0 Then
                ChildSupportOrderPPR = Math.Abs(AdjustedPARoblig)
            End If

            Return ChildSupportOrderPPR
        End Get
    End Property

    Public ReadOnly Property ChildSupportOrderPAR() As Object
        Get
            ChildSupportOrderPAR = DBNull.Value
            Dim AdjustedPARoblig As Integer = AdjustedPARChildSupportObligation
            If AdjustedPARoblig >= 0 Then
                ChildSupportOrderPAR = GetPARSupportAmt
            End If

            Return ChildSupportOrderPAR
        End Get
    End Property

    ''' <summary>
    ''' Uses the same poverty test as ObligorMaxSupportPAR; when it passes, the capped amount
    ''' replaces the adjusted obligation, e.g. 200 instead of 300.
    ''' </summary>
    Private ReadOnly Property GetPARSupportAmt() As Integer
        Get
            GetPARSupportAmt = 0

            Dim Pov105 As Integer = Manager_.DataProvider.GetFixedValue(VersionDataProvider.FixedValCol.POVERTY_105_AMT.ToString)
            If (SelfSupportReservePPR > Pov105 And SelfSupportReservePAR < Pov105) Then
                GetPARSupportAmt = WorksheetBO_.NonCustodial.NetIncome - Pov105
            Else
                GetPARSupportAmt = AdjustedPARChildSupportObligation
            End If
            Return GetPARSupportAmt
        End Get
    End Property

    ''' <summary>
    ''' Computed only when PAR's order exceeds PPR's, with DBNull orders counted as 0; sums
    ''' custodial net income, NetIncomeOfOthers and the PAR order, e.g. 1500 + 400 + 200 = 2100.
    ''' </summary>
    Public ReadOnly Property PPRHouseHoldIncomeTest() As Object
        Get
            PPRHouseHoldIncomeTest = DBNull.Value

            Dim PPROrderAmt As Integer = 0
            Dim PAROrderAmt As Integer = 0

            If ChildSupportOrderPPR IsNot DBNull.Value Then
                PPROrderAmt = ChildSupportOrderPPR
            End If
            If ChildSupportOrderPAR IsNot DBNull.Value Then
                PAROrderAmt = ChildSupportOrderPAR
            End If
            If PAROrderAmt > PPROrderAmt Then
                With WorksheetBO_.Custodial
                    PPRHouseHoldIncomeTest = .NetIncome + WorksheetBO_.CaseInfo.NetIncomeOfOthers.GetAmount + PAROrderAmt
                End With
            End If

            Return PPRHouseHoldIncomeTest
        End Get
    End Property

    ''' <summary>
    ''' Uses the same PAR-over-PPR condition as PPRHouseHoldIncomeTest, so the test value and its
    ''' threshold are both present or both DBNull; the threshold is looked up by NumOfPPR_Persons.
    ''' </summary>
    Public ReadOnly Property PPRHouseHoldIncomeThreshold() As Object
        Get
            PPRHouseHoldIncomeThreshold = DBNull.Value

            Dim Pov105 As Integer = Manager_.DataProvider.GetFixedValue(VersionDataProvider.FixedValCol.POVERTY_105_AMT.ToString)

            Dim PPROrderAmt As Integer = 0
            Dim PAROrderAmt As Integer = 0
            If ChildSupportOrderPPR IsNot DBNull.Value Then
                PPROrderAmt = ChildSupportOrderPPR
            End If
            If ChildSupportOrderPAR IsNot DBNull.Value Then
                PAROrderAmt = ChildSupportOrderPAR
            End If
            If PAROrderAmt > PPROrderAmt Then
                PPRHouseHoldIncomeThreshold = Manager_.DataProvider.GetPPRThresholdIncome(WorksheetBO_.CaseInfo.NumOfPPR_Persons.GetAmount)
            End If

            Return PPRHouseHoldIncomeThreshold
        End Get
    End Property

    Friend Sub OnUserNeedRefresh()
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Copies only Notes, and does it through the setter, so importing different notes marks the
    ''' case dirty.
    ''' </summary>
    Public Sub ImportData(ByVal ShareBO As Share)
        With ShareBO
            Notes = .Notes
        End With
    End Sub

    'Save data to XML
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        ' Writes one empty "shared_only" element with a notes attribute at the writer's current
        ' position, so the caller decides which open element it lands in.
        With Manager_.TextWriter
            .WriteStartElement("shared_only")
            .WriteAttributeString("notes", Notes)
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Default indexed property that turns a field key into display text; amounts use a two-section
    ''' currency pattern that shows negatives in parentheses, Object values that may be DBNull go
    ''' through NullObjectOrZeroValueToBlank, and an unmatched key returns Nothing.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim Field_Data As String = Nothing
            With Me
                Select Case FieldName
                    Case PAR_Fix_Exp
                        Field_Data = ZeroAmountToBlank(.PARSharedParentingFixedExp, "$#,##0;($-#,##0)")

                    Case BCS_Amount
                        Field_Data = ZeroAmountToBlank(.SharedParentingChildSupAmt, "$#,##0;($-#,##0)")

                    Case SP_BCS_Amount
                        Field_Data = ZeroAmountToBlank(.PARShareOfSPChildSupAmt, "$#,##0;($-#,##0)")

                    Case PAR_Adj_SP_BCS_Amount
                        Field_Data = ZeroAmountToBlank(.PARAdjustedSPChildSupAmt, "$#,##0;($-#,##0)")

                    Case Tot_Sup_Exp
                        Field_Data = ZeroAmountToBlank(.TotalSupplementalExp, "$#,##0;($-#,##0)")

                    Case PAR_SH_Tot_Sup_Exp
                        Field_Data = ZeroAmountToBlank(.PARShareOfTotalSupplementalExp, "$#,##0;($-#,##0)")

                    Case PAR_Tot_Sup_Exp
                        Field_Data = ZeroAmountToBlank(.PARTotalSupplementalExp, "$#,##0;($-#,##0)")

                    Case PAR_Net_Sup_Exp
                        Field_Data = ZeroAmountToBlank(.PARNetSupplementalExp, "$#,##0;($-#,##0)")

                    Case PAR_NetChildSupOblig
                        Field_Data = ZeroAmountToBlank(.PARNetChildSupportObligation, "$#,##0;($-#,##0)")

                    Case PAR_CSObligWithODD
                        Field_Data = NullObjectOrZeroValueToBlank(.PARNetChildSupportObligationWithODD, "$#,##0;($-#,##0)")

                    Case PAR_CSObligWithoutODD
                        Field_Data = NullObjectOrZeroValueToBlank(.PARChildSupportObligationWithoutODD, "$#,##0;($-#,##0)")

                    Case AdjustedPAR_CSOblig
                        Field_Data = NullObjectOrZeroValueToBlank(.AdjustedPARChildSupportObligationWithODD, "$#,##0;($-#,##0)")

                    Case PPR_SelfSupReserveTest
                        Field_Data = ZeroAmountToBlank(.SelfSupportReservePPR, "$#,##0;($-#,##0)")

                    Case PAR_SelfSupReserveTest
                        Field_Data = ZeroAmountToBlank(.SelfSupportReservePAR, "$#,##0;($-#,##0)")

                    Case PPR_MaxChildSupOblig
                        Field_Data = NullObjectOrZeroValueToBlank(.ObligorMaxSupportPPR, "$#,##0;($-#,##0)")

                    Case PAR_MaxChildSupOblig
                        Field_Data = NullObjectOrZeroValueToBlank(.ObligorMaxSupportPAR, "$#,##0;($-#,##0)")

                    Case PPR_ChildSupOrder
                        Field_Data = NullObjectOrZeroValueToBlank(.ChildSupportOrderPPR, "$#,##0;($-#,##0)")

                    Case PAR_ChildSupOrder
                        Field_Data = NullObjectOrZeroValueToBlank(.ChildSupportOrderPAR, "$#,##0;($-#,##0)")

                    Case PPR_HouseIncomeTest
                        Field_Data = NullObjectOrZeroValueToBlank(.PPRHouseHoldIncomeTest, "$#,##0;($-#,##0)")

                        'Notes
                    Case "Notes_Label"
                        ' The label gets the fixed heading and a line break only when the trimmed
                        ' notes are non-empty, so blank notes leave the label empty.
                        If Notes.Trim.Length > 0 Then
                            Field_Data = "CIS WORKSHEET – Shared" & ControlChars.CrLf & Notes.Trim
                        Else
                            Field_Data = ""
                        End If
                    Case "Notes"
                        Field_Data = Notes.Trim
                End Select
            End With
            Return (Field_Data)
        End Get
    End Property

End Class
