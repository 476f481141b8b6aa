' Shows the tentative self-calculated minimum tax data items for the payor and the receiver in a
' grid that fills the control. The constructor builds the grid. Each RefreshControl call binds the
' items returned by the case manager's TentativeSelfCalculatedMinimumTax through a BindingSource;
' the data provider and case manager are fetched on the first call only. No footer summaries are
' built. Grid events set the provider's UserChangedData flag, re-raise AfterCellUpdate, choose for
' each row which amount cells accept edits, and forward key presses to shared handlers.
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Enum

Namespace Controls
Public Class ucAMTSelfCalculated
    Implements ICDFControl

#Region " Events "

    ''' <summary>
    ''' Re-raised without arguments whenever the grid reports AfterCellUpdate, so the host can react
    ''' to edits without wiring grid events itself.
    ''' </summary>
    Public Event AfterCellUpdate()

#End Region

#Region " Control Level Variables "
    ''' <summary>
    ''' Set on the first refresh and then reused; the CellChange and AfterExitEditMode handlers
    ''' write to it, so RefreshControl has to run before the user edits.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
#End Region

#Region " Control/Form Objects "

    ''' <summary>
    ''' Built in code; WithEvents lets the Handles clauses track the instance currently assigned
    ''' here.
    ''' </summary>
    Dim WithEvents grdTentativeSelfCalc_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents TentativeSelfCalcDataBinder_ As BindingSource

#End Region

#Region " Initialization "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitTentativeSelfCalcGrid()

    End Sub
#End Region

#Region " Form Event Handlers/Properties "
    ''' <summary>
    ''' Only rebinds; there are no summaries to rebuild.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        RefreshTentativeSelfCalcGrid()
    End Sub

#End Region

#Region " Private Methods "

    Private Sub InitTentativeSelfCalcGrid()

        ' Drops any previous grid so that only one grid is ever in Controls; on the first call the
        ' field is Nothing and nothing is removed.
        If Me.Controls.Contains(grdTentativeSelfCalc_) Then Me.Controls.Remove(grdTentativeSelfCalc_)

        grdTentativeSelfCalc_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        InitGrid(grdTentativeSelfCalc_)

        Me.Controls.Add(grdTentativeSelfCalc_)
        ' Fills the control and sits above any children placed by the designer.
        With grdTentativeSelfCalc_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub
    Private Sub RefreshTentativeSelfCalcGrid()
        ' The provider, binding source and case manager are created only here, on the first
        ' refresh, and later calls reuse them.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")

            TentativeSelfCalcDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager()
        End If

        ' Each refresh rebinds the current tentative minimum tax items through the same
        ' BindingSource.
        BindView(TentativeSelfCalcDataBinder_, CaseManager_.DataItemsObject.TentativeSelfCalculatedMinimumTax())
        grdTentativeSelfCalc_.DataSource = TentativeSelfCalcDataBinder_
    End Sub
#End Region

#Region " Control and Grid Events "

    Private Sub grdTentativeSelfCalc__AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdTentativeSelfCalc_.AfterCellUpdate
        RaiseEvent AfterCellUpdate()
    End Sub


    Private Sub grdTentativeSelfCalc__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTentativeSelfCalc_.AfterExitEditMode
        ' Resets the flag that CellChange raised, so it stays True only while a changed cell is
        ' still in edit mode.
        moDataProvider_.UserChangedData = False
    End Sub

    Private Sub grdTentativeSelfCalc__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdTentativeSelfCalc_.CellChange
        ' Fires as text changes in the cell, before the edit is committed.
        moDataProvider_.UserChangedData = True
    End Sub

    Private Sub grdTentativeSelfCalc__InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTentativeSelfCalc_.InitializeLayout
        With e.Layout.Bands(0).Columns
            ' Hiding all columns first means only Description, Payor, Receiver and Notes, at
            ' positions 0 to 3, are visible, whatever else the bound items expose.
            For Each oCol As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(0).Columns
                oCol.Hidden = True
            Next

            '***Description column***
            With .Item("DataItemDesc")
                .Header.Caption = "Description"
                .Header.VisiblePosition = 0
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 300
                .CellAppearance.ForeColorDisabled = Color.Black

                ' Description cells cannot be edited.
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With


            '***Payor Amount column***
            With .Item("PayorValue")
                .Header.Caption = "Payor"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 100
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                ' For example, 5678.5 displays as 5,679 (rounded) and -5678 as (5,678).
                .Format = "#,##0;(#,##0)" 'Format does not apply to DateTime columns

                'The following is used to initialize the Input Mask
                .MaskInput = "{LOC}nnnnnnnnnn"
                ' Ten n positions with {LOC}; both prompts and literals show while editing,
                ' clipboard text keeps only literals, and the MinValue prompt leaves empty
                ' positions blank.
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth

                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals

                .PromptChar = Char.MinValue
            End With


            '***Receiver Amount column***
            With .Item("ReceiverValue")
                ' Matches the Payor column's width, alignment, format and mask.
                .Header.Caption = "Receiver"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 100
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .Format = "#,##0;(#,##0)"

                'The following is used to initialize the Input Mask
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth

                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals

                .PromptChar = Char.MinValue
            End With

            ' Notes uses the grid's default width and activation.
            With .Item("Notes")
                .Header.Caption = "Notes"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
            End With

        End With


    End Sub

    Private Sub grdTentativeSelfCalc__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdTentativeSelfCalc_.InitializeRow
        Dim oBand As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim bActivateCells As Boolean

        oBand = grdTentativeSelfCalc_.DisplayLayout.Bands(0)
        bActivateCells = False
        ' Runs once per row; a reinitialized row keeps the activation set the first time.
        If e.ReInitialize = False Then
            'only load once
            If e.Row.Band Is oBand Then
                'only check if the current band is the first band
                e.Row.Cells("PayorValue").Activation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                ' Both amounts are locked by default and unlocked only by the checks that follow.
                e.Row.Cells("ReceiverValue").Activation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

                ' The flag cells' text is converted to Boolean. A row whose DisableFlag is not
                ' False stays locked. If AMTFlag is True, both amounts open; if it is False, each
                ' amount opens only when its state cell is not DBNull. For example, with AMTFlag
                ' False, PayorState DBNull and ReceiverState set, only ReceiverValue can be
                ' edited.
                If e.Row.Cells("DisableFlag").Text = False Then
                    bActivateCells = e.Row.Cells("AMTFlag").Text
                    If bActivateCells = True Then
                        e.Row.Cells("PayorValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                        e.Row.Cells("ReceiverValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Else
                        If e.Row.Cells("PayorState").Value IsNot DBNull.Value Then
                            e.Row.Cells("PayorValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                        End If
                        If e.Row.Cells("ReceiverState").Value IsNot DBNull.Value Then
                            e.Row.Cells("ReceiverValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                        End If
                    End If
                End If
            End If

        End If

    End Sub
    Private Sub grdTentativeSelfCalc__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdTentativeSelfCalc_.KeyDown
        ' Delegates to the shared key routines, passing this grid so they can act on it.
        Call GridKeyDown(grdTentativeSelfCalc_, sender, e)
    End Sub
    Private Sub grdTentativeSelfCalc__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdTentativeSelfCalc_.KeyUp
        Call GridKeyUp(grdTentativeSelfCalc_, sender, e)
    End Sub

#End Region

End Class
End Namespace
