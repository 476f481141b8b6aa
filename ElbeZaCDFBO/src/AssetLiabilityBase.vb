' Keeps a table of asset or liability rows and, as input columns change, recalculates each row's
' husband and wife shares and the totals across all rows. Rows must be created through AddNewRow
' and removed only right after DeleteRow is set, because the table's own new-row and row-deleting
' handlers reject anything else. Column edits flow from the ColumnChanged handler into
' OnDataChanged, then into the distribution updates and finally UpdateEquiEffectTotal. Static
' flags plus mbNewRec and LoadingData suppress the nested change events raised by the code's own
' writes.
Imports ElbeZa.CDF.Enum.CDFEnum

Public MustInherit Class AssetLiabilityBase

#Region " Enums "

#End Region

#Region " DataSource Constants "

    Public Const ColAssetLiabilityID As String = "AssetLiabilityID"
    Public Const colGroupID As String = "GroupID"
    Public Const colDescription As String = "Description"
    Public Const colTitleID As String = "TitleID"
    Public Const colExempt As String = "Exempt"
    Public Const colCurrentValue As String = "CurrentValue"
    Public Const colEvalDate As String = "EvalDate"
    Public Const colAmtSubjectToDisburse As String = "AmtSubjectToDisburse"
    Public Const colEquitableDistributionValue As String = "EquitableDistributionValue"
    Public Const colEquitableDistributionTypeID As String = "EquitableDistributionTypeID"
    Public Const colEffectuatingDistributionValue As String = "EffectuatingDistributionValue"
    Public Const colEffectuatingDistributionTypeID As String = "EffectuatingDistributionTypeID"
    Public Const colHusbandEquiDistribAmt As String = "HusbandEquiDistribAmt"
    Public Const colWifeEquiDistribAmt As String = "WifeEquiDistribAmt"
    Public Const colHusbandEffectDistribAmt As String = "HusbandEffectDistribAmt"
    Public Const colWifeEffectDistribAmt As String = "WifeEffectDistribAmt"

#End Region

#Region " Class Member Declarations "

    Protected WithEvents table_ As DataTable
    ''' <summary>
    ''' Cached totals, refreshed only by UpdateEquiEffectTotal, so changes made while LoadingData is
    ''' set are not reflected until it runs.
    ''' </summary>
    Private TotalCurrentValue_ As Double = 0
    Private TotalSubjectToDistributeAmount_ As Double = 0
    Private TotalHusbandEquiDistribAmt_ As Double = 0
    Private TotalWifeEquiDistribAmt_ As Double = 0
    Private TotalHusbandEffectDistribAmt_ As Double = 0
    Private TotalWifeEffectDistribAmt_ As Double = 0
    Private mbLoadingData As Boolean
    ''' <summary>
    ''' True only inside AddNewRow; TableNewRow refuses to build a row otherwise, and OnDataChanged
    ''' ignores changes while it is set.
    ''' </summary>
    Private mbNewRec As Boolean
    ''' <summary>
    ''' One-shot permission for the next row deletion; RowDeleting clears it after allowing one
    ''' removal.
    ''' </summary>
    Private Deleting As Boolean
    Private CaseManager_ As CaseManager

#End Region

#Region " Abstract, virtual and overridden Methods "

    Public MustOverride Sub Delete(ByVal ID As System.Guid)
    Friend MustOverride Sub CompleteAllGroupRows()

#End Region

#Region " public read only Properites "

    Public ReadOnly Property TotalCurrentValue() As Double
        Get
            Return TotalCurrentValue_
        End Get
    End Property

    Public ReadOnly Property TotalAmountSubjectToDistribute() As Double
        Get
            Return TotalSubjectToDistributeAmount_
        End Get
    End Property

    Public ReadOnly Property HusbandNetEquitableDistributableAmount() As Double
        Get
            Return TotalHusbandEquiDistribAmt_
        End Get
    End Property

    Public ReadOnly Property WifeNetEquitableDistributableAmount() As Double
        Get
            Return TotalWifeEquiDistribAmt_
        End Get
    End Property

    Public ReadOnly Property HusbandNetEffectuatingDistributableAmount() As Double
        Get
            Return TotalHusbandEffectDistribAmt_
        End Get
    End Property

    Public ReadOnly Property WifeNetEffectuatingDistributableAmount() As Double
        Get
            Return TotalWifeEffectDistribAmt_
        End Get
    End Property

#End Region

#Region " Formatted Private Properties "

    Friend ReadOnly Property CaseManager() As CaseManager
        Get
            Return CaseManager_
        End Get
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Only the schema is built here, with AssetLiabilityID as the single-column primary key so
    ''' Rows.Find can locate a row by its Guid.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)

        Dim ParentKeyColumns(0) As DataColumn

        CaseManager_ = Parent
        table_ = New DataTable("AssetLiability")
        With table_.Columns
            ParentKeyColumns(0) = .Add(ColAssetLiabilityID, System.Type.GetType("System.Guid"))
            .Add(colGroupID, System.Type.GetType("System.Int16"))
            .Add(colDescription, System.Type.GetType("System.String"))
            .Add(colTitleID, System.Type.GetType("System.Int16"))
            .Add(colExempt, System.Type.GetType("System.Boolean"))
            .Add(colCurrentValue, System.Type.GetType("System.Double"))
            .Add(colEvalDate, System.Type.GetType("System.DateTime"))
            .Add(colAmtSubjectToDisburse, System.Type.GetType("System.Double"))
            .Add(colEquitableDistributionValue, System.Type.GetType("System.Double"))
            .Add(colEquitableDistributionTypeID, System.Type.GetType("System.Int16"))
            .Add(colEffectuatingDistributionValue, System.Type.GetType("System.Double"))
            .Add(colEffectuatingDistributionTypeID, System.Type.GetType("System.Int16"))
            .Add(colHusbandEquiDistribAmt, System.Type.GetType("System.Double"))
            .Add(colWifeEquiDistribAmt, System.Type.GetType("System.Double"))
            .Add(colHusbandEffectDistribAmt, System.Type.GetType("System.Double"))
            .Add(colWifeEffectDistribAmt, System.Type.GetType("System.Double"))
        End With
        table_.PrimaryKey = ParentKeyColumns

    End Sub

#End Region

#Region " Form Level Property Stuff "

    ''' <summary>
    ''' While True, the ColumnChanged handler ignores every change, so bulk loads neither
    ''' recalculate nor mark the case dirty.
    ''' </summary>
    Protected Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData = Value
        End Set
    End Property

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

#End Region

#Region " Other Methods "

    ''' <summary>
    ''' The flag lets TableNewRow fill defaults instead of throwing, and Finally resets it even if
    ''' the add fails. The returned row is already attached to the table.
    ''' </summary>
    Protected Function AddNewRow() As DataRow

        Dim dr As DataRow = Nothing

        Try
            mbNewRec = True
            dr = DataTable.NewRow()
            DataTable.Rows.Add(dr)
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try

        Return dr

    End Function

    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property

#Region " OnDataChanged "

    Private Sub OnDataChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
        ' Set just before a clamping write below; the nested event that write raises finds it set,
        ' clears it and returns, so the clamp is not processed twice.
        Static ChangingDataInDataChanged As Boolean = False

        If ChangingDataInDataChanged Then
            ChangingDataInDataChanged = False
            Exit Sub
        End If

        If mbNewRec Then Exit Sub

        Select Case e.Column.ColumnName
            Case colExempt
                ' Marking an entry exempt zeroes the distributable amount and both distribution
                ' values, and each write raises its own event that recomputes the shares. Clearing
                ' the flag restores the full current value as distributable.
                If e.Row(colExempt) Then
                    If e.Row(colAmtSubjectToDisburse) <> 0 Then e.Row(colAmtSubjectToDisburse) = 0
                    If e.Row(colEquitableDistributionValue) <> 0 Then e.Row(colEquitableDistributionValue) = 0
                    If e.Row(colEffectuatingDistributionValue) <> 0 Then e.Row(colEffectuatingDistributionValue) = 0
                Else
                    e.Row(colAmtSubjectToDisburse) = e.Row(colCurrentValue)
                End If
            Case colCurrentValue
                ' Proposed exists only while the row is being edited, when Current still holds the
                ' old value. The distributable amount follows only if it equalled the old value or
                ' was zero: current 500 and distributable 500, edited to 800, moves distributable
                ' to 800, but a distributable of 300 stays.
                If e.Row.HasVersion(DataRowVersion.Proposed) Then
                    If Not e.Row(colExempt) AndAlso (e.Row(colCurrentValue, DataRowVersion.Current) = e.Row(colAmtSubjectToDisburse, DataRowVersion.Current) Or e.Row(colAmtSubjectToDisburse) = 0) Then
                        e.Row(colAmtSubjectToDisburse) = e.Row(colCurrentValue)
                    End If
                End If
                UpdateEquiEffectTotal()

            Case colAmtSubjectToDisburse
                UpdateEquitableDistribution(e)
                UpdateEffectuatingDistribution(e)
            Case colEquitableDistributionValue, colEquitableDistributionTypeID
                ' A percentage above 100 is capped, e.g. 120 becomes 100, before the shares are
                ' recomputed; Amount values are never capped.
                If CInt(e.Row(colEquitableDistributionTypeID)) = DistributionType.Percentage And e.Row(colEquitableDistributionValue) > 100 Then
                    ChangingDataInDataChanged = True
                    e.Row(colEquitableDistributionValue) = 100
                End If
                UpdateEquitableDistribution(e)

            Case colEffectuatingDistributionValue, colEffectuatingDistributionTypeID
                If CInt(e.Row(colEffectuatingDistributionTypeID)) = DistributionType.Percentage And e.Row(colEffectuatingDistributionValue) > 100 Then
                    ChangingDataInDataChanged = True
                    e.Row(colEffectuatingDistributionValue) = 100
                End If
                UpdateEffectuatingDistribution(e)
        End Select

        ' Commits every row in the table, so no original row versions are kept after each handled
        ' change.
        DataTable.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Gives the husband his equitable share and the wife the remainder. With 1000 distributable,
    ''' 37.5 percent gives 375.00 and 625, and an Amount of 200 gives 200 and 800. A zero
    ''' distributable amount always sets the husband share to 0.
    ''' </summary>
    Private Sub UpdateEquitableDistribution(ByVal e As System.Data.DataColumnChangeEventArgs)

        Dim AmountSubjectToDistribute As Double = e.Row(colAmtSubjectToDisburse)

        If AmountSubjectToDistribute = 0 Then
            e.Row(colHusbandEquiDistribAmt) = 0
        Else
            If CInt(e.Row(colEquitableDistributionTypeID)) = DistributionType.Amount Then
                e.Row(colHusbandEquiDistribAmt) = e.Row(colEquitableDistributionValue)
            Else
                ' Format rounds the share to two decimals as text, which the Double column
                ' converts back to a number.
                e.Row(colHusbandEquiDistribAmt) = Format(AmountSubjectToDistribute * e.Row(colEquitableDistributionValue) / 100, "0.00")
            End If
        End If
        e.Row(colWifeEquiDistribAmt) = AmountSubjectToDistribute - e.Row(colHusbandEquiDistribAmt)

        UpdateEquiEffectTotal()

    End Sub

    ''' <summary>
    ''' Same split for the effectuating columns, but with no zero branch: an Amount value is copied
    ''' even when nothing is distributable, so the wife's share becomes e.g. 0 - 200 = -200.
    ''' </summary>
    Private Sub UpdateEffectuatingDistribution(ByVal e As System.Data.DataColumnChangeEventArgs)

        Dim AmountSubjectToDistribute As Double = e.Row(colAmtSubjectToDisburse)

        If CInt(e.Row(colEffectuatingDistributionTypeID)) = DistributionType.Amount Then
            e.Row(colHusbandEffectDistribAmt) = e.Row(colEffectuatingDistributionValue)
        Else
            e.Row(colHusbandEffectDistribAmt) = Format(AmountSubjectToDistribute * e.Row(colEffectuatingDistributionValue) / 100, "0.00")
        End If

        e.Row(colWifeEffectDistribAmt) = AmountSubjectToDistribute - e.Row(colHusbandEffectDistribAmt)
        UpdateEquiEffectTotal()

    End Sub

    ''' <summary>
    ''' Re-sums current value, distributable amount and both husband shares over every row. Wife
    ''' totals are derived as total distributable minus husband total, not summed from the wife
    ''' columns. Summed cells must be non-null, which the new-row defaults and the null-to-zero step
    ''' in ColumnChanged provide.
    ''' </summary>
    Protected Sub UpdateEquiEffectTotal()

        Dim dr As DataRow

        Dim TotalCurrentValue As Double = 0
        Dim TotalAmtDistribute As Double = 0
        Dim TotalHusbandEquiAmount As Double = 0
        Dim TotalHusbandEffectAmount As Double = 0

        For Each dr In DataTable.Rows
            TotalCurrentValue += dr(colCurrentValue)
            TotalAmtDistribute += dr(colAmtSubjectToDisburse)
            TotalHusbandEquiAmount += dr(colHusbandEquiDistribAmt)
            TotalHusbandEffectAmount += dr(colHusbandEffectDistribAmt)
        Next dr

        TotalCurrentValue_ = TotalCurrentValue
        TotalSubjectToDistributeAmount_ = TotalAmtDistribute
        TotalHusbandEquiDistribAmt_ = TotalHusbandEquiAmount
        TotalHusbandEffectDistribAmt_ = TotalHusbandEffectAmount
        TotalWifeEquiDistribAmt_ = TotalSubjectToDistributeAmount_ - TotalHusbandEquiDistribAmt_
        TotalWifeEffectDistribAmt_ = TotalSubjectToDistributeAmount_ - TotalHusbandEffectDistribAmt_

    End Sub

#End Region

    Friend Sub ClearDataTable()

        Dim Index As Integer

        ' The bound is read once, from the starting row count; DeleteRow is set again before each
        ' RemoveAt because RowDeleting consumes it each time.
        For Index = 0 To DataTable.Rows.Count - 1
            DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next

    End Sub

#End Region

#Region "DataTable Events Handlers "

    ''' <summary>
    ''' Input columns go through OnDataChanged and mark the case dirty, descriptive columns only
    ''' mark it dirty, and the share columns and GroupID are ignored, so the Update methods' own
    ''' writes do not recurse.
    ''' </summary>
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        Static RaiseDataChanged As Boolean = False

        If LoadingData Then Exit Sub

        Select Case e.Column.ColumnName
            Case colExempt, colCurrentValue, colAmtSubjectToDisburse, colEquitableDistributionValue, colEquitableDistributionTypeID, colEffectuatingDistributionValue, colEffectuatingDistributionTypeID
                ' A null input becomes 0. The flag makes the nested event from that write clear it
                ' and skip recalculation, so this outer call then recalculates once with the zero.
                If e.Row.IsNull(e.Column.ColumnName) Then
                    RaiseDataChanged = True
                    e.Row(e.Column.ColumnName) = 0
                End If
                If RaiseDataChanged Then
                    RaiseDataChanged = False
                Else
                    OnDataChanged(e)
                    CaseManager_.MarkDirty = True
                End If
            Case colDescription, colTitleID, colEvalDate
                CaseManager_.MarkDirty = True
        End Select

    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting

        ' Blocks removal unless DeleteRow was set just before; the exception reaches whoever
        ' called Remove.
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a Asset/Liability call Delete method.")
        Else
            Deleting = False
        End If

    End Sub

    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow

        ' Rows made with NewRow directly are rejected. The defaults leave no summed column null;
        ' group, description and evaluation date stay unset.
        If Not mbNewRec Then
            Throw New Exception("Call Add New Function")
        End If

        With e.Row
            .Item(ColAssetLiabilityID) = Guid.NewGuid
            .Item(colTitleID) = ALPartyType.NONE
            .Item(colExempt) = 0
            .Item(colCurrentValue) = 0
            .Item(colAmtSubjectToDisburse) = 0
            .Item(colEquitableDistributionValue) = 0
            .Item(colEquitableDistributionTypeID) = DistributionType.Percentage
            .Item(colEffectuatingDistributionValue) = 0
            .Item(colEffectuatingDistributionTypeID) = DistributionType.Amount
            .Item(colHusbandEquiDistribAmt) = 0
            .Item(colWifeEquiDistribAmt) = 0
            .Item(colHusbandEffectDistribAmt) = 0
            .Item(colWifeEffectDistribAmt) = 0
        End With

    End Sub

#End Region

End Class
