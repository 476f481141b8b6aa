' Keeps an in-memory table of asset or liability rows for a case and recalculates summary totals
' and defendant/plaintiff distribution figures whenever a tracked column changes. The constructor
' builds a DataSet that links the subclass's group category list to the row table through a
' GroupID relation. Edits raise ColumnChanged, and its handler routes most columns to
' OnDataChanged. OnDataChanged recomputes totals, debt service sums and distribution amounts in
' that order, commits the table and raises OnTotalsChanged. Amounts are stored as untyped objects
' and read through GetAmount, which treats blank or non-numeric values as zero, and in one
' overload also abandoned or dissipated rows. Subclasses supply deletion, group lists and printed
' amount formats, and the default indexer GetFieldData turns rows into display strings.
Imports System.Data
Imports System.Data.SqlClient

Imports ElbeZa.CDF.Enum

Public MustInherit Class AssetLiabilityBase
#Region " Fields "
    ''' <summary>
    ''' Tells the subclass GetPrintAmount and GetSaveAmount overloads which amount column they are
    ''' formatting.
    ''' </summary>
    Friend Enum AmountType
        CurrentValue = 1
        TotalOwed = 2
    End Enum

    ''' <summary>
    ''' Holds both the group category table and the row table, so the relation between them can be
    ''' enforced.
    ''' </summary>
    Private dSet_ As DataSet = Nothing

    Private dtGroup_ As DataTable = Nothing

#Region " Public "
    Public MustOverride Sub Delete(ByVal ID As Guid, ByVal CompleteGroup As Boolean)
    Public MustOverride Sub UpdateDisturabtion(ByVal ID As Guid)
    Friend MustOverride Function GetPrintAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AmountType) As String
    Friend MustOverride Function GetSaveAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AmountType) As String
    Friend MustOverride Function GetPrintAmount(ByVal objAmount As Object, ByVal type As Common.DistributionType) As String
    Friend MustOverride Function GetGroupCategoryList() As DataTable
#End Region

#Region " Totals "
    ''' <summary>
    ''' Running totals are fully rebuilt from the rows on every recalculation, never adjusted
    ''' incrementally, so each update method zeroes its own fields first.
    ''' </summary>
    Private TotalCurrentValue_ As Long = 0
    Private TotalExemptValue_ As Long = 0
    Private TotalOwedValue_ As Long = 0
    Private TotalSubToDisValue_ As Long = 0

    Private TotalDefendantLiabilities_ As Long = 0
    Private TotalPlaintiffLiabilities_ As Long = 0
    Private TotalJointLiabilities_ As Long = 0
    'for unFound
    Private EquitableDistributionAmttoDefendant_ As Long = 0
    Private EffDisAmttoDefendant_ As Long = 0
    Private EffDisPertoDefendant_ As Double = 0
    'for Debt Service
    Private DebtMonthlyPmtDefendant_ As Double = 0
    Private DebtMonthlyPmtPlaintiff_ As Double = 0
    Private PrevCurrentValue_ As Long = 0
    Private PrevTotalOwed_ As Long = 0

#End Region

    ''' <summary>
    ''' Set only while AddNewRow runs, so OnDataChanged skips recalculation for the column writes
    ''' made during row creation.
    ''' </summary>
    Private mbNewRec As Boolean
    ''' <summary>
    ''' One-shot permission read by the RowDeleting handler, which clears it after each permitted
    ''' deletion.
    ''' </summary>
    Private Deleting As Boolean
    Private CaseManager_ As CaseManager
    Private mbNeedStatusRefresh As Boolean = False
    ''' <summary>
    ''' Raised with Nothing for both sender and arguments, so handlers must read the totals from
    ''' this object rather than from the event arguments.
    ''' </summary>
    Public Event OnTotalsChanged As EventHandler

#End Region

#Region " Table Properties "
    ''' <summary>
    ''' Declared WithEvents so the ColumnChanged, RowDeleting and TableNewRow handlers below stay
    ''' attached to whatever table is assigned here.
    ''' </summary>
    Protected WithEvents table_ As DataTable

    Public ReadOnly Property TotalCurrentValue() As Long
        Get
            Return TotalCurrentValue_
        End Get
    End Property
    Public ReadOnly Property TotalExemptValue() As Long
        Get
            Return TotalExemptValue_
        End Get
    End Property
    Public ReadOnly Property TotalOwedValue() As Long
        Get
            Return TotalOwedValue_
        End Get
    End Property
    Public ReadOnly Property TotalSubToDisValue() As Long
        Get
            Return TotalSubToDisValue_
        End Get
    End Property
    Public ReadOnly Property TotalDefendantLiabilities() As Long
        Get
            Return TotalDefendantLiabilities_
        End Get
    End Property
    Public ReadOnly Property TotalPlaintiffLiabilities() As Long
        Get
            Return TotalPlaintiffLiabilities_
        End Get
    End Property
    Public ReadOnly Property EquitableDistributionAmttoDefendant() As Long
        Get
            Return EquitableDistributionAmttoDefendant_
        End Get
    End Property
    Public ReadOnly Property EffDisAmttoDefendant() As Long
        Get
            Return EffDisAmttoDefendant_
        End Get
    End Property

    Public ReadOnly Property EffDisPertoDefendant() As Double
        Get
            Return EffDisPertoDefendant_
        End Get
    End Property
    Public ReadOnly Property DebtMonthlyPmtDefendant() As Long
        Get
            Return CType(DebtMonthlyPmtDefendant_, Long)
        End Get
    End Property
    Public ReadOnly Property DebtMonthlyPmtPlaintiff() As Double
        Get
            Return DebtMonthlyPmtPlaintiff_
        End Get
    End Property

    Public ReadOnly Property TotalJointLiabilities() As Long
        Get
            Return TotalJointLiabilities_
        End Get
    End Property
#End Region

#Region " Constructor "
    ''' <summary>
    ''' InitDS calls the overridable GetGroupCategoryList before any derived constructor body runs,
    ''' so an override must not depend on fields the subclass sets in its own constructor.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)
        CaseManager_ = Parent
        InitDS()
    End Sub
    ''' <summary>
    ''' The group table must be keyed and added before the relation is created. Adding the relation
    ''' also creates a foreign key constraint, so a row whose GroupID is not in the group list is
    ''' rejected, while a null GroupID is allowed.
    ''' </summary>
    Private Sub InitDS()
        dSet_ = New DataSet
        dtGroup_ = GetGroupCategoryList()
        Dim parentColumns(0) As DataColumn
        parentColumns(0) = dtGroup_.Columns("GroupID")
        dtGroup_.PrimaryKey = parentColumns
        dSet_.Tables.Add(dtGroup_)
        InitAssetLiabTable()
        dSet_.Tables.Add(table_)
        dSet_.Relations.Add("RelateID", dtGroup_.Columns("GroupID"), table_.Columns("GroupID"))
    End Sub
    ''' <summary>
    ''' Amount columns are typed Object so they can hold blank or text input as typed; every
    ''' calculation converts them through GetAmount. DC(0) captures the AssetLiabilityID column so
    ''' it becomes the primary key.
    ''' </summary>
    Private Sub InitAssetLiabTable()
        Dim DC(0) As DataColumn
        'Setup Table
        table_ = New DataTable("AssetLiability")
        With table_.Columns
            DC(0) = .Add("AssetLiabilityID", Type.GetType("System.Guid"))
            .Add("GroupID", Type.GetType("System.Int32"))
            .Add("Description", Type.GetType("System.String"))
            .Add("Details", Type.GetType("System.String"))
            .Add("TitleID", Type.GetType("System.Int32"))
            .Add("Exempt", Type.GetType("System.Boolean"))
            .Add("NonMatrialExempt", Type.GetType("System.Boolean"))
            .Add("CurrentValue", Type.GetType("System.Object"))
            .Add("TotalOwed", Type.GetType("System.Object"))
            .Add("SubToDisAmt", Type.GetType("System.Object"))
            .Add("StatusID", Type.GetType("System.Int32"))
            .Add("EvalDate", Type.GetType("System.String"))
            .Add("DistributionOptionID", Type.GetType("System.Int32"))
            .Add("DistribPer_D", Type.GetType("System.Int32"))
            .Add("DistribPer_P", Type.GetType("System.Int32"))
            .Add("DistribAmt_D", Type.GetType("System.Object"))
            .Add("DistribAmt_P", Type.GetType("System.Int32"))
            .Add("DistribDebtMthlyAmt_D", Type.GetType("System.Object"))
            .Add("DistribDebtMthlyAmt_P", Type.GetType("System.Object"))
            .Add("Notes", Type.GetType("System.String"))
        End With
        table_.PrimaryKey = DC
    End Sub
#End Region

#Region " public Functions "
    ''' <summary>
    ''' Returns the shared DataSet that holds both tables and their relation, not a copy.
    ''' </summary>
    Public Function DSet() As DataSet
        Return dSet_
    End Function
    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return Me.table_
        End Get
    End Property
#End Region

#Region " Friend Functions "
    ''' <summary>
    ''' Helper for subclasses building small lookup tables: the caller supplies the table, the name
    ''' of its ID column and the row's values.
    ''' </summary>
    Protected Sub AddDataRow(ByVal DT As DataTable, ByVal IDName As String, ByVal ID As Integer, ByVal Description As String)
        Dim row As DataRow = DT.NewRow()
        row(IDName) = ID
        row("Description") = Description
        DT.Rows.Add(row)
    End Sub
    ''' <summary>
    ''' NewRow raises TableNewRow, which fills defaults and a new key, and the distribution defaults
    ''' are then written again before the row is added. The Finally block clears mbNewRec even when
    ''' Rows.Add throws, for example on a duplicate key or an unknown GroupID.
    ''' </summary>
    Protected Function AddNewRow() As DataRow
        Dim row As DataRow = Nothing
        Try
            mbNewRec = True
            row = DataTable.NewRow
            row("DistribPer_D") = 50
            row("DistribPer_P") = 50
            row("DistributionOptionID") = Common.DistributionType.Equally ' 2
            row("DistribAmt_D") = 50
            row("DistribAmt_P") = 50
            DataTable.Rows.Add(row)
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try
        Return row
    End Function

    ''' <summary>
    ''' Must be set to True immediately before each row removal; otherwise the RowDeleting handler
    ''' throws.
    ''' </summary>
    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property
    ''' <summary>
    ''' bOneTime is a one-shot skip flag: when it is True, the next call only clears it and returns.
    ''' </summary>
    Protected Sub OnDataChanged()
#Region "Restrict the data to fire twice"
        Static bOneTime As Boolean = False
        If bOneTime = True Then
            bOneTime = False
            Exit Sub
        End If
#End Region

        If mbNewRec Then Exit Sub
        ' Order matters: base totals first, then party liability sums, then distribution amounts.
        ' The last of these writes plaintiff values into rows before summing them. AcceptChanges
        ' then resets every row to Unchanged, so row states do not record these edits.
        ' UpdateDebtMonthlyPmt is not part of this sequence and must be called separately.
        UpdateTotals()
        UpdateDebtServiceTotal()
        CalculateDistributionAmounts()
        DataTable.AcceptChanges()
        RaiseEvent OnTotalsChanged(Nothing, Nothing)
    End Sub
#End Region

#Region " Private Functions "
    ''' <summary>
    ''' Used for totals that should ignore abandoned, wasted or dissipated items: those statuses
    ''' give 0 whatever the stored amount. The CType conversion rounds fractional text, so "12.6"
    ''' gives 13.
    ''' </summary>
    Friend Function GetAmount(ByVal objAmount As Object, ByVal StatusID As Integer) As Long
        If StatusID = Common.ALStatusType.Abandon_or_Waste Or StatusID = Common.ALStatusType.Dissipate Then 'Abandon or Waste dont consider the Amount
            Return 0
        End If
        If objAmount Is DBNull.Value Then Return 0
        If Not IsNumeric(objAmount) Then Return 0
        Return CType(objAmount, Long)
    End Function

    ''' <summary>
    ''' Status-blind overload; distribution and monthly payment sums use it so dissipated amounts
    ''' still count.
    ''' </summary>
    Friend Function GetAmount(ByVal objAmount As Object) As Long
        'Here need not to check the statusID, because for Dissipated many amounts 
        'are included to the gross income.
        'For other totals its better to filer out the amounts related to the 
        'abbandoned or wasted Status.
        If objAmount Is DBNull.Value Then Return 0
        If Not IsNumeric(objAmount) Then Return 0
        Return CType(objAmount, Long)
    End Function
    ''' <summary>
    ''' Example: an exempt asset row with CurrentValue 1000 and an ordinary status adds 1000 to both
    ''' TotalExemptValue and TotalCurrentValue. On a Liability, its TotalOwed is added to the exempt
    ''' total as well. Abandoned or dissipated rows add nothing to these three totals, but their
    ''' SubToDisAmt is still summed.
    ''' </summary>
    Private Sub UpdateTotals()
        TotalCurrentValue_ = 0
        TotalOwedValue_ = 0
        TotalExemptValue_ = 0
        TotalSubToDisValue_ = 0

        'Calculate the CurrentValue Total and TotalOwedValue
        For Each row As DataRow In DataTable.Rows
            'Exempt Total
            If row("Exempt") = True Then
                TotalExemptValue_ += GetAmount(row("CurrentValue"), row("StatusID"))
                If TypeOf Me Is Liability Then
                    TotalExemptValue_ += GetAmount(row("TotalOwed"), row("StatusID"))
                End If
            End If

            TotalCurrentValue_ += GetAmount(row("CurrentValue"), row("StatusID"))

            If CInt(row("GroupID")) <> Common.LibilityGroup.IncomeDeduction Then 'Discard the Income Deductions which is not an asset
                TotalOwedValue_ += GetAmount(row("TotalOwed"), row("StatusID"))
            End If

            TotalSubToDisValue_ += GetAmount(row("SubToDisAmt")) 'Here sending zero or negative line amount creates Totals wrong way
        Next
    End Sub

    ''' <summary>
    ''' Sums CurrentValue by party (Defendant, Plaintiff, Joint) for rows in the five listed
    ''' liability groups that are not marked NonMatrialExempt. Rows whose TitleID is any other party
    ''' add to no total.
    ''' </summary>
    Private Sub UpdateDebtServiceTotal()
        Dim g As Common.LibilityGroup
        Dim pt As Common.ALPartyType

        TotalDefendantLiabilities_ = 0
        TotalPlaintiffLiabilities_ = 0
        TotalJointLiabilities_ = 0

        For Each row As DataRow In DataTable.Rows
            g = CType(row("GroupID"), Common.LibilityGroup)
            If (g = Common.LibilityGroup.IncomeDeduction) Or (g = Common.LibilityGroup.LongTermDebt) Or (g = Common.LibilityGroup.Property) Or (g = Common.LibilityGroup.ShortTermDebt) Or (g = Common.LibilityGroup.Personal) Then

                pt = CType(row("TitleID"), Common.ALPartyType)
                If (Not row("NonMatrialExempt")) Then
                    If pt = Common.ALPartyType.Defendant Then TotalDefendantLiabilities_ += GetAmount(row("CurrentValue"), row("StatusID"))
                    If pt = Common.ALPartyType.Plaintiff Then TotalPlaintiffLiabilities_ += GetAmount(row("CurrentValue"), row("StatusID"))
                    If pt = Common.ALPartyType.Joint Then TotalJointLiabilities_ += GetAmount(row("CurrentValue"), row("StatusID"))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sums the per-party monthly debt amounts of non-exempt rows. Each value goes through
    ''' GetAmount first, so fractions are rounded to whole numbers before being added to the Double
    ''' totals.
    ''' </summary>
    Public Sub UpdateDebtMonthlyPmt()
        DebtMonthlyPmtDefendant_ = 0
        DebtMonthlyPmtPlaintiff_ = 0

        For Each row As DataRow In DataTable.Rows
            If Not row("Exempt") Then '32968
                Dim FHold As Long = 0
                DebtMonthlyPmtDefendant_ += GetAmount(row("DistribDebtMthlyAmt_D"))
                DebtMonthlyPmtPlaintiff_ += GetAmount(row("DistribDebtMthlyAmt_P"))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Defendant share per row is SubToDisAmt times DistribPer_D over 100. For example, 10000 at 60
    ''' gives 6000. CLng rounds halves to even, so 333 at 50 gives 166.5, which becomes 166. Exempt
    ''' rows are skipped.
    ''' </summary>
    Public Sub UpdateEquitableDistribution()
        EquitableDistributionAmttoDefendant_ = 0

        For Each row As DataRow In DataTable.Rows
            If Not row("Exempt") Then
                Dim FHold As Long = 0
                Dim D As Long = 0
                FHold = GetAmount(row("SubToDisAmt"))
                D = CLng(FHold * GetAmount(row("DistribPer_D")) / 100)
                EquitableDistributionAmttoDefendant_ += D
            End If
        Next
    End Sub

    ''' <summary>
    ''' The row count is read once before the loop, and index 0 is removed each time as the
    ''' remaining rows shift down. DeleteRow is set again on every pass because the deletion handler
    ''' clears it after each row.
    ''' </summary>
    Friend Sub ClearDataTable()
        For i As Integer = 0 To DataTable.Rows.Count - 1
            DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' Each column case consults the same static one-shot skip flag before acting. Writes made from
    ''' inside this handler to DistribPer_P or DistribAmt_P fall through the Select without a
    ''' matching case, so they do not start another recalculation.
    ''' </summary>
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles table_.ColumnChanged
        Const ASSET_LIABILITY_COLUMN_TITLEID As String = "TitleID"
        Const ASSET_LIABILITY_COLUMN_NONMATRIALEXEMPT As String = "NonMatrialExempt"
        Const ASSET_LIABILITY_COLUMN_CURRENTVALUE As String = "CurrentValue"
        Const ASSET_LIABILITY_COLUMN_TOTALOWED As String = "TotalOwed"
        Const ASSET_LIABILITY_COLUMN_SUBTODISAMT As String = "SubToDisAmt"
        Const ASSET_LIABILITY_COLUMN_DISTRIBUTIONOPTIONID As String = "DistributionOptionID"
        Const ASSET_LIABILITY_COLUMN_DISTRIBPER_D As String = "DistribPer_D"
        Const ASSET_LIABILITY_COLUMN_DISTRIBAMT_D As String = "DistribAmt_D"

        Static bOneTime As Boolean = False

        Select Case e.Column.ColumnName

            Case ASSET_LIABILITY_COLUMN_TITLEID, ASSET_LIABILITY_COLUMN_NONMATRIALEXEMPT
                If bOneTime = True Then
                    bOneTime = False
                    Exit Sub
                Else
                    Me.OnDataChanged()
                    CaseManager_.MarkDirty = True
                End If

            Case ASSET_LIABILITY_COLUMN_CURRENTVALUE, ASSET_LIABILITY_COLUMN_TOTALOWED

                If bOneTime = True Then
                    bOneTime = False
                    Exit Sub
                Else
                    Me.OnDataChanged()
                    CaseManager_.MarkDirty = True
                End If
            ' After totals are rebuilt, SetSubToDisAmt zeroes the amount subject to distribution
            ' on every exempt row and recomputes the distribution figures.
            Case "Exempt"
                If bOneTime = True Then
                    bOneTime = False
                    Exit Sub
                Else
                    Me.OnDataChanged()
                    CaseManager_.MarkDirty = True
                End If

                Me.SetSubToDisAmt()

            Case ASSET_LIABILITY_COLUMN_SUBTODISAMT, ASSET_LIABILITY_COLUMN_DISTRIBUTIONOPTIONID
                If bOneTime = True Then
                    bOneTime = False
                    Exit Sub
                Else
                    Me.OnDataChanged()
                    CaseManager_.MarkDirty = True
                End If

            ' Only the plaintiff percentage on this row is derived here; totals are not
            ' recalculated for a percentage edit.
            Case ASSET_LIABILITY_COLUMN_DISTRIBPER_D
                'Update the plaintiffs distribution %

                If bOneTime = True Then
                    bOneTime = False
                    Exit Sub
                Else
                    Me.CalDisPerForPlaintiff(e.Row)
                    CaseManager_.MarkDirty = True
                End If

            ' Recomputes the plaintiff amount for the edited row, then for all rows, and then
            ' commits and notifies, without rebuilding the base totals.
            Case ASSET_LIABILITY_COLUMN_DISTRIBAMT_D

                If bOneTime = True Then
                    bOneTime = False
                    Exit Sub
                Else
                    CaseManager_.MarkDirty = True
                End If

                Me.calDisAmtForPlaintiff(e.Row)
                Me.CalculateDistributionAmounts()
                DataTable.AcceptChanges()
                RaiseEvent OnTotalsChanged(Nothing, Nothing)

            ' Text-only columns affect no total, so they only mark the case as changed.
            Case "Description", "Details", "EvalDate"
                CaseManager_.MarkDirty = True
            ' Status changes can move a row's amounts in or out of the totals, since GetAmount
            ' returns 0 for abandoned or dissipated statuses.
            Case "StatusID"
                Me.OnDataChanged()
                CaseManager_.MarkDirty = True
            Case "DistribAmt_D"
                Me.CalculateDistributionAmounts()
                DataTable.AcceptChanges()
                RaiseEvent OnTotalsChanged(Nothing, Nothing)
        End Select

    End Sub

    Private Sub UpdateDisAmount()

    End Sub

    ''' <summary>
    ''' Sets the plaintiff percentage to 100 minus the defendant percentage only when the result is
    ''' not negative. 70 gives 30, while 120 leaves DistribPer_P unchanged.
    ''' </summary>
    Private Sub CalDisPerForPlaintiff(ByVal row As DataRow)

        Dim FDefPercentage As Integer = CInt(GetAmount(row("DistribPer_D")))

        If (100 - FDefPercentage) >= 0 Then row("DistribPer_P") = 100 - FDefPercentage

    End Sub

    ''' <summary>
    ''' For AmountPer, the plaintiff amount is SubToDisAmt minus the defendant amount: 8000 minus
    ''' 3000 gives 5000. For Equally, both values are treated as percentages, so 50 gives 50. For
    ''' any other option DistribAmt_P is left as it is.
    ''' </summary>
    Private Sub calDisAmtForPlaintiff(ByVal row As DataRow)
        Dim FDefAmt As Integer = 0
        Dim type As Common.DistributionType = row("DistributionOptionID")
        If GetAmount(row("DistribAmt_D")).ToString.Trim.Length = 0 Then 'That means I am changing the  distribAmt_D to ""

            FDefAmt = 0
            row("DistribAmt_D") = 0
        Else
            FDefAmt = GetAmount(row("DistribAmt_D"))
        End If

        Select Case type
            Case Common.DistributionType.AmountPer
                row("DistribAmt_P") = GetAmount(row("SubToDisAmt")) - FDefAmt
            Case Common.DistributionType.Equally
                row("DistribAmt_P") = 100 - FDefAmt
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Writes the derived plaintiff values into every row first, then rebuilds the equitable and
    ''' effectuation totals from the updated rows.
    ''' </summary>
    Public Sub CalculateDistributionAmounts()

        For Each row As DataRow In DataTable.Rows
            calDisAmtForPlaintiff(row)
        Next
        UpdateEquitableDistribution()
        UpdateEffectuationDistribution()
    End Sub

    ''' <summary>
    ''' Exempt rows must carry a zero distributable amount before the distribution totals are
    ''' recomputed.
    ''' </summary>
    Public Sub SetSubToDisAmt()
        For Each row As DataRow In DataTable.Rows
            If CBool(row("Exempt")) Then
                row("SubToDisAmt") = 0
            End If
        Next
        CalculateDistributionAmounts()
        UpdateEquitableDistribution()
        UpdateEffectuationDistribution()
    End Sub

    'Update for effectuation 
    Public Sub UpdateEffectuationDistribution()
        EffDisAmttoDefendant_ = 0
        EffDisPertoDefendant_ = 0
        Dim TotalL As Long = 0

        For Each row As DataRow In DataTable.Rows
            If Not row("Exempt") Then
                Dim L As Long = 0
                Dim D As Long = 0
                Dim F As Double = 0
                Dim M As Integer = 0

                M = row("DistributionOptionID")
                L = GetAmount(row("SubToDisAmt"))

                Select Case M
                    Case Common.DistributionType.Amount
                        D = GetAmount(row("DistribAmt_D"))
                        F = CDbl(D) / CDbl(L) * 100
                    Case Common.DistributionType.Percent
                        F = GetAmount(row("DistribAmt_D"))
                        D = CLng(L * F / 100)
                End Select

                EffDisAmttoDefendant_ += D
                TotalL += L

            End If

        Next

        ' When there is no distributable base, the percentage stays 0 instead of dividing by zero.
        If TotalL <> 0 Then EffDisPertoDefendant_ = CDbl(EffDisAmttoDefendant_) / CDbl(TotalL) * 100

    End Sub

    ''' <summary>
    ''' Cancelling the edit and throwing aborts any deletion that was not armed through DeleteRow. A
    ''' permitted deletion marks the case changed and disarms the flag for the next row.
    ''' </summary>
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a Asset/Liability call Delete method.")
        End If
        CaseManager_.MarkDirty = True
        Deleting = False
    End Sub

    ''' <summary>
    ''' Runs on every NewRow call, even if the row is never added, so the case is marked changed at
    ''' creation. Each row gets a fresh Guid key, and the Boolean columns convert 0 to False.
    ''' </summary>
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        With e.Row
            .Item("AssetLiabilityID") = Guid.NewGuid
            .Item("TitleID") = Common.ALPartyType.None ' 0
            .Item("StatusID") = Common.ALStatusType.None ' 0
            .Item("Exempt") = 0 ' False
            .Item("NonMatrialExempt") = 0 ' False
            .Item("Description") = ""
            .Item("Details") = ""
            .Item("EvalDate") = ""
            .Item("DistribPer_D") = 50
            .Item("DistribPer_P") = 50
            .Item("DistributionOptionID") = Common.DistributionType.Equally '2
            .Item("DistribAmt_D") = 50
            .Item("DistribAmt_P") = 50

            .Item("Notes") = ""
        End With
        CaseManager_.MarkDirty = True

    End Sub
#End Region

#Region " Public Functions "
    ''' <summary>
    ''' Default indexer that turns a row into display text for a named field tag. Blank rows always
    ''' give "". An unknown tag leaves str as Nothing and throws. For every non-blank row, the
    ''' distribution tags give "" on exempt rows.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim str As String = Nothing
            Dim RowDescription As String = ""
            If Not RowView.Row.IsNull("Description") Then RowDescription = RowView("Description").ToString
            If Not (Me.IsBlankRow(RowView.Row)) Then

                Dim DistAmt As Long = 0
                Dim RemAmt As Long = 0
                Dim DistType As Integer

                Dim SubToDisAmt As Long = 0
                DistType = 0
                Select Case ColName
                    Case "Description"
                        str = RowDescription

                    Case "Details"
                        str = RowView("Details").ToString

                    Case "TitleID"
                        Dim PT As Common.ALPartyType = CType(RowView("TitleID"), Common.ALPartyType)
                        Select Case PT
                            Case Common.ALPartyType.None
                                str = ""
                            Case Else
                                str = PT.ToString
                        End Select

                    Case "StatusID"
                        str = CStr(RowView("StatusID"))

                    ' A pseudo-column that shows the marker "est" when the row's status is
                    ' Estimate.
                    Case "est"
                        Dim StatusID As Object = RowView("StatusID")
                        If StatusID = Common.ALStatusType.Estimate Then
                            str = "est"
                        Else
                            str = ""
                        End If

                    Case "Exempt"
                        If CBool(RowView("Exempt")) Then
                            str = "*"
                        Else
                            str = ""
                        End If

                    Case "EvalDate"
                        str = RowView("EvalDate").ToString

                    Case "CurrentValue"
                        str = Me.GetPrintAmount(RowView("CurrentValue"), RowView("StatusID"), AmountType.CurrentValue)

                    Case "TotalOwed"
                        str = Me.GetPrintAmount(RowView("TotalOwed"), RowView("StatusID"), AmountType.TotalOwed)

                    Case "SubToDisAmt"
                        str = Me.GetPrintAmount(RowView("SubToDisAmt"), Common.DistributionType.AmountPer)

                    Case "DistribPer_D", "DistribPer_P", "ALDistribAmt_D", "ALDistribAmt_P", "ALDistribPer_D", "ALDistribPer_P"

                        If CBool(RowView("Exempt")) Then
                            str = ""
                        Else
                            Select Case ColName

                                Case "DistribPer_D"
                                    str = RowView("DistribPer_D").ToString & " %"

                                Case "DistribPer_P"
                                    str = RowView("DistribPer_P").ToString & " %"

                                ' For Amount rows, DistribAmt_D is money: 2500 of 10000 gives
                                ' $2,500, 25 %, $7,500 and 75 %. For all other options it is read
                                ' as a percentage, so 30 of 10000 gives $3,000, 30 %, $7,000 and
                                ' 70 %.
                                Case "ALDistribAmt_D", "ALDistribAmt_P", "ALDistribPer_D", "ALDistribPer_P"
                                    SubToDisAmt = GetAmount(RowView("SubToDisAmt"))
                                    DistAmt = GetAmount(RowView("DistribAmt_D"))
                                    RemAmt = SubToDisAmt - DistAmt

                                    ''This is done as the amount to Plaintiff = subtodisamt - amounttodefedant or 
                                    ''Percentage to defendant = 100 - percentageTo Plaintiff '
                                    DistType = CType(RowView("DistributionOptionID"), Common.DistributionType)

                                    If DistType = Common.DistributionType.Amount Then
                                        Select Case ColName

                                            Case "ALDistribAmt_D"
                                                str = Format(DistAmt, "$#,##0;($-#,##0)")

                                            Case "ALDistribPer_D"
                                                If SubToDisAmt <> 0 Then
                                                    str = CStr(CInt(DistAmt / SubToDisAmt * 100)) & " %"
                                                Else
                                                    str = ""
                                                End If

                                            Case "ALDistribAmt_P"
                                                str = Format(RemAmt, "$#,##0;($-#,##0)")

                                            Case "ALDistribPer_P"
                                                If SubToDisAmt <> 0 Then
                                                    str = CStr(100 - CInt(DistAmt / SubToDisAmt * 100)) & " %"
                                                Else
                                                    str = ""
                                                End If
                                        End Select
                                    Else
                                        Select Case ColName

                                            Case "ALDistribAmt_D"
                                                str = Format((SubToDisAmt * DistAmt) / 100, "$#,##0;($-#,##0)")

                                            Case "ALDistribPer_D"
                                                str = DistAmt.ToString & " %"

                                            Case "ALDistribAmt_P"
                                                str = Format(SubToDisAmt - ((SubToDisAmt * DistAmt) / 100), "$#,##0;($-#,##0)")

                                            Case "ALDistribPer_P"
                                                str = (100 - DistAmt).ToString & " %"

                                        End Select
                                    End If

                            End Select

                        End If
                End Select

                If str Is Nothing Then Throw New System.Exception(ColName & " Not a valid field tag.")

                Return str
            End If

            Return ""
        End Get
    End Property

    ''' <summary>
    ''' A row counts as blank only when every user field is empty, zero or False and no end note
    ''' exists for its ID. New rows get DistributionOptionID Equally, so they are reported blank
    ''' only if that option's value is zero. Amounts on abandoned or dissipated rows count as zero
    ''' here.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean ' As String
        Get

            Dim RowDescription As String = ""
            Dim retval As Boolean = False
            If Not Row.IsNull("Description") Then RowDescription = Row("Description").ToString

            If RowDescription.Trim.Length > 0 Or (CInt(Row("TitleID")) <> 0) _
                Or (Me.GetAmount(Row("CurrentValue"), Row("StatusID")) <> 0) Or (Me.GetAmount(Row("TotalOwed"), Row("StatusID")) <> 0) Or (Row("EvalDate").ToString.Trim.Length > 0) _
                Or (Row("Details").ToString.Trim.Length > 0) Or (Row("Notes").ToString.Trim.Length > 0) _
                Or (CInt(Row("StatusID")) <> 0) Or (CInt(Row("DistributionOptionID")) <> 0) _
                Or (CType(CaseManager_.EndNotes.GetNote(Row("AssetLiabilityID").ToString), String).Trim.Length > 0) _
                Or (CBool(Row("Exempt"))) _
                Or (CBool(Row("NonMatrialExempt"))) Then

                retval = False
            Else
                retval = True
            End If

            Return retval
        End Get

    End Property

    ''' <summary>
    ''' True only when Description exactly matches the carry-over text, case included; a null
    ''' Description counts as empty.
    ''' </summary>
    Public ReadOnly Property IsRowCarryOverFromAttachment(ByVal Row As DataRow) As Boolean ' As String
        Get

            Dim RowDescription As String = ""
            Dim retval As Boolean = False
            If Not Row.IsNull("Description") Then RowDescription = Row("Description").ToString
            If RowDescription.Trim.Length > 0 And RowDescription = "Carry over from Attachment" Then
                retval = True
            Else
                retval = False
            End If

            Return retval
        End Get

    End Property

#End Region
End Class
