' A user control that lists the case's federal itemized-deduction data items in an Infragistics
' grid, with Description, Payor, Receiver and Notes columns and two fixed footer rows per party.
' The constructor only builds an empty grid. RefreshControl does the rest: it binds the data and
' then rebuilds the footer summaries, which read the CaseManager_ cached during binding, so
' binding must come first. The grid's edit events keep the provider's UserChangedData flag up to
' date, and every cell update is re-raised as this control's own AfterCellUpdate event.
Imports ElbeZa.CDF.Enum.CDFEnum
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Data
Imports Infragistics.Win.UltraWinGrid

Namespace Controls
Public Class ucFedItemDeduction
    Implements ICDFControl

#Region " CLASS VARIABLES "
    ''' <summary>
    ''' Stays Nothing until the first RefreshControl. The edit handlers below use it without a
    ''' check, so grid edits are expected only after a refresh.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Supplies the Payor and Receiver objects that the footer summary calculators are built from.
    ''' </summary>
    Private CaseManager_ As CaseManager
#End Region


#Region "Controls"
    Private WithEvents grdItemDed_ As UltraGrid
    Private WithEvents ItemDedDataBinder_ As BindingSource
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised with no arguments, so listeners learn only that some cell changed, not which one.
    ''' </summary>
    Public Event AfterCellUpdate()
#End Region

    ''' <summary>
    ''' No data is bound here, so the grid stays empty until RefreshControl runs.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitItemDedGrid()
    End Sub 'New

    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        ' Must run first: on the first call it sets CaseManager_, which the summary calculators
        ' need, and it binds the columns that the summaries look up by key.
        RefreshItemDedGrid()

        AddItemDedGridSummary()
    End Sub 'RefreshControl


    Private Sub InitItemDedGrid()
        ' Removing any earlier grid means calling this again replaces the grid instead of stacking
        ' a second one.
        If Me.Controls.Contains(grdItemDed_) Then Me.Controls.Remove(grdItemDed_)
        grdItemDed_ = New UltraGrid
        InitGrid(grdItemDed_)
        Me.Controls.Add(grdItemDed_)

        With grdItemDed_
            .Dock = DockStyle.Fill
            ' A fill-docked control should sit at the front of the z-order so it takes up the
            ' space the other docked children leave.
            .BringToFront()
        End With
    End Sub 'InitItemDedGrid


    Private Sub AddItemDedGridSummary()
        With grdItemDed_.DisplayLayout.Bands(0)
            ' Clearing first lets each refresh start from an empty set instead of adding a second
            ' copy of every footer row.
            If .Summaries.Count > 0 Then .Summaries.Clear()
            .SummaryFooterCaption = ""
        End With

        With grdItemDed_.DisplayLayout.Override
            .SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.True
            ' BottomFixed keeps the footer rows pinned under the grid while the rows scroll.
            .SummaryDisplayArea = SummaryDisplayAreas.BottomFixed
        End With

        ' Added in this order, so in each column the reduction line comes before the total line.
        AddItemDeductionReductionSummary(grdItemDed_.DisplayLayout.Bands(0))
        AddTotalItemDeductionSummary(grdItemDed_.DisplayLayout.Bands(0))
    End Sub

    ''' <summary>
    ''' Builds one footer line from four summaries, one per visible column: a caption under
    ''' Description, the payor and receiver amounts, and a blank Notes cell.
    ''' </summary>
    Private Sub AddItemDeductionReductionSummary(ByVal band As UltraGridBand)
        Dim summary As SummarySettings

        Dim pyrsummary As SummarySettings
        Dim rcvsummary As SummarySettings

        With band.Summaries.Add("ItemDedReductionCaption", _
                                   SummaryType.Custom, _
                                   New GridSummaryCaption, _
                                   band.Columns("DataItemDesc"), _
                                   SummaryPosition.UseSummaryPositionColumn, _
                                   band.Columns("DataItemDesc"))
            ' The format string has no {0} placeholder, so the cell always shows this fixed text,
            ' whatever the caption calculator returns.
            .DisplayFormat = "Reduction Due to Itemized Deductions Limitation: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' The FedSummary calculator works out the payor's reduction. The format rounds and groups
        ' the result, so 1234.6 shows as "1,235" and -1234 shows as "(1,234)".
        pyrsummary = band.Summaries.Add("PayorItemDedReduction", _
                                   SummaryType.Custom, _
                                   New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.ItemDedReduction), _
                                   band.Columns("PayorValue"), _
                                   SummaryPosition.UseSummaryPositionColumn, _
                                   band.Columns("PayorValue"))
        With pyrsummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        ' Same as the payor amount, but built from the Receiver and placed under ReceiverValue.
        rcvsummary = band.Summaries.Add("ReceiverItemDedReduction", _
                                   SummaryType.Custom, _
                                   New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.ItemDedReduction), _
                                   band.Columns("ReceiverValue"), _
                                   SummaryPosition.UseSummaryPositionColumn, _
                                   band.Columns("ReceiverValue"))
        With rcvsummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        ' A single-space format shows a blank Notes cell that still carries the caption colours.
        summary = band.Summaries.Add("ItemDedReductionNotes", _
                                   SummaryType.Custom, _
                                   New GridSummaryCaption, _
                                   band.Columns("Notes"), _
                                   SummaryPosition.UseSummaryPositionColumn, _
                                   band.Columns("Notes"))
        With summary
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With
    End Sub 'AddItemDeductionReductionSummary

    ''' <summary>
    ''' Same four-column layout as the reduction line, but the amounts come from
    ''' FedCategoryTotalSummary over Category.ItemDed for each party.
    ''' </summary>
    Private Sub AddTotalItemDeductionSummary(ByVal band As UltraGridBand)
        Dim pyrsummary As SummarySettings
        Dim rcvsummary As SummarySettings

        Dim summary As SummarySettings

        With band.Summaries.Add("TotItemDedCaption", _
                                   SummaryType.Custom, _
                                   New GridSummaryCaption, _
                                   band.Columns("DataItemDesc"), _
                                   SummaryPosition.UseSummaryPositionColumn, _
                                   band.Columns("DataItemDesc"))
            .DisplayFormat = "Total Itemized Deductions: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With
        pyrsummary = band.Summaries.Add("PayorItemDed", _
                                   SummaryType.Custom, _
                                   New FedCategoryTotalSummary(CaseManager_.Payor, Category.ItemDed), _
                                   band.Columns("PayorValue"), _
                                   SummaryPosition.UseSummaryPositionColumn, _
                                   band.Columns("PayorValue"))
        With pyrsummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        rcvsummary = band.Summaries.Add("ReceiverItemDed", _
                                   SummaryType.Custom, _
                                   New FedCategoryTotalSummary(CaseManager_.Receiver, Category.ItemDed), _
                                   band.Columns("ReceiverValue"), _
                                   SummaryPosition.UseSummaryPositionColumn, _
                                   band.Columns("ReceiverValue"))
        With rcvsummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        summary = band.Summaries.Add("TotItemDedNotes", _
                                   SummaryType.Custom, _
                                   New GridSummaryCaption, _
                                   band.Columns("Notes"), _
                                   SummaryPosition.UseSummaryPositionColumn, _
                                   band.Columns("Notes"))
        With summary
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With
    End Sub


    Private Sub RefreshItemDedGrid()
        ' Runs only on the first refresh. It finds the provider by plugin name, creates the
        ' binding source and caches CaseManager_, and later refreshes reuse all three.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider"), IDataProvider)
            ItemDedDataBinder_ = New BindingSource()
            CaseManager_ = moDataProvider_.CaseManager
        End If
        ' Rebinding on every refresh makes the grid show the current itemized-deduction items.
        BindView(ItemDedDataBinder_, CaseManager_.DataItemsObject.FedDataItems(Category.ItemDed))
        grdItemDed_.DataSource = ItemDedDataBinder_
    End Sub

    Private Sub grdItemDed__AfterCellUpdate(ByVal sender As Object, ByVal e As CellEventArgs) _
     Handles grdItemDed_.AfterCellUpdate
        RaiseEvent AfterCellUpdate()
    End Sub

    Private Sub grdItemDed__AfterExitEditMode(ByVal sender As Object, ByVal e As EventArgs) _
     Handles grdItemDed_.AfterExitEditMode
        ' Together with CellChange, this keeps UserChangedData True only while a cell edit is in
        ' progress; leaving edit mode sets it back to False.
        moDataProvider_.UserChangedData = False
    End Sub

    Private Sub grdItemDed__CellChange(ByVal sender As Object, ByVal e As CellEventArgs) _
     Handles grdItemDed_.CellChange
        ' Fires on each keystroke or edit in a cell, before the value is committed.
        moDataProvider_.UserChangedData = True
    End Sub

    Private Sub grdItemDed__InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) _
     Handles grdItemDed_.InitializeLayout
        Dim i As UltraGridColumn
        Dim columns As ColumnsCollection = e.Layout.Bands(0).Columns

        ' Hiding every column first means that only the four columns unhidden below appear. Other
        ' columns, such as the flag and state columns used in InitializeRow, stay hidden.
        For Each i In columns
            i.Hidden = True
        Next i

        With columns
            With .Item("DataItemDesc")
                .Header.Caption = "Description"
                .Header.VisiblePosition = 0
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 300
                ' Description can't be edited, and a black disabled colour keeps its text as
                ' readable as the editable columns.
                .CellAppearance.ForeColorDisabled = Color.Black
                .CellActivation = Activation.NoEdit
            End With

            With .Item("PayorValue")
                .Header.Caption = "Payor"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 100

                '---- Format column to hold numeric data's with no two-digit decimal values and separator
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                ' Whole numbers with grouping and negatives in brackets, so -2500 shows as
                ' "(2,500)". The mask allows up to ten digit positions and uses the locale's
                ' number symbols.
                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = Nothing
            End With

            With .Item("ReceiverValue")
                .Header.Caption = "Receiver"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 100

                '---- Format column to hold numeric data's with no two-digit decimal values and separator
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                ' Same numeric display and input rules as the Payor column.
                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = Nothing
            End With

            With .Item("Notes")
                .Header.Caption = "Notes"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
            End With
        End With
    End Sub

    Private Sub grdItemDed__InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) _
     Handles grdItemDed_.InitializeRow
        Dim band As UltraGridBand = grdItemDed_.DisplayLayout.Bands(0)
        Dim bBooleanFlag As Boolean = False

        ' Activation is set only when a row is first initialized, not when it is re-initialized
        ' after a value changes, so the rules below run once per row.
        If Not e.ReInitialize Then
            If e.Row.Band Is band Then
                ' Both amounts start locked and are unlocked only by the flag and state checks
                ' below.
                e.Row.Cells("PayorValue").Activation = Activation.NoEdit
                e.Row.Cells("ReceiverValue").Activation = Activation.NoEdit

                ' CBool on the cell text needs text that converts to Boolean, or it throws.
                ' Example: DisableFlag False with FICAFlag True unlocks both amounts; with both
                ' flags False, PayorState set and ReceiverState DBNull, only Payor is unlocked;
                ' DisableFlag True keeps both locked.
                If CBool(e.Row.Cells("DisableFlag").Text()) = False Then
                    bBooleanFlag = CBool(e.Row.Cells("FEDFlag").Text()) Or _
                                   CBool(e.Row.Cells("FICAFlag").Text())

                    If bBooleanFlag Then
                        e.Row.Cells("PayorValue").Activation = Activation.AllowEdit
                        e.Row.Cells("ReceiverValue").Activation = Activation.AllowEdit
                    Else
                        ' Without either flag, each party's amount can be edited only if that
                        ' party's state column holds a value.
                        If e.Row.Cells("PayorState").Value IsNot DBNull.Value Then _
                             e.Row.Cells("PayorValue").Activation = Activation.AllowEdit

                        If e.Row.Cells("ReceiverState").Value IsNot DBNull.Value Then _
                             e.Row.Cells("ReceiverValue").Activation = Activation.AllowEdit
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub grdItemDed__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles grdItemDed_.KeyDown
        ' Key handling is passed to GridKeyDown, which is given both the grid and the sender.
        GridKeyDown(grdItemDed_, sender, e)
    End Sub

    Private Sub grdItemDed__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles grdItemDed_.KeyUp
        ' Key releases are passed to GridKeyUp in the same way.
        GridKeyUp(grdItemDed_, sender, e)
    End Sub
End Class
End Namespace
