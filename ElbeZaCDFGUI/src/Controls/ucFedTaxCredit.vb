' Displays the federal tax credit items of the current case in an editable grid with Payor and
' Receiver columns and a bottom total row. The constructor builds the grid. RefreshControl first
' fetches the data provider and case manager from the plugin registrar on its first call, binds
' the FedTaxCredit items, and then rebuilds the summary row. Grid handlers turn each row's
' editability on or off from its flag and state cells. They also track the provider's
' UserChangedData flag during edits and pass key and cell-update events on to shared helpers or
' the host.
Imports System.Windows.Forms
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Data
Imports ElbeZa.Plugin
Imports ElbeZa.Registrar
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit

Namespace Controls
Public Class ucFedTaxCredit
    Implements ICDFControl

  ''' <summary>
  ''' Both stay Nothing until the first RefreshControl call sets them, so the edit-flag handlers and
  ''' AddTaxCreditGridSummary rely on that call having run.
  ''' </summary>
  Private moDataProvider_ As IDataProvider
  Private CaseManager_ As CaseManager

  ''' <summary>
  ''' This event carries no parameters and is raised again from the grid's AfterCellUpdate, so a
  ''' host can react to any committed value change without handling grid events.
  ''' </summary>
  Public Event AfterCellUpdate()

  

#Region " Initialization "

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call.
    InitTaxCreditGrid()
  End Sub

  ''' <summary>
  ''' The order matters: the refresh loads the data provider and CaseManager_, which the summary
  ''' step reads, and rebinding first gives the summaries the current columns.
  ''' </summary>
  Public Sub RefreshControl() Implements ICDFControl.RefreshControl
    RefreshTaxCreditGrid()
    AddTaxCreditGridSummary()
  End Sub

  Private Sub InitTaxCreditGrid()

    ' A previous grid is removed before a new one is created, so the control never holds two
    ' docked grids if this runs again.
    If Me.Controls.Contains(grdTaxCredit_) Then Me.Controls.Remove(grdTaxCredit_)

    grdTaxCredit_ = New Infragistics.Win.UltraWinGrid.UltraGrid
    InitGrid(grdTaxCredit_)

    Me.Controls.Add(grdTaxCredit_)
    With grdTaxCredit_
      .Dock = DockStyle.Fill
      ' Bringing the Fill-docked grid to the front makes it dock last, so it takes whatever space
      ' other docked controls leave.
      .BringToFront()
    End With
  End Sub

  Private Sub AddTaxCreditGridSummary()

    With grdTaxCredit_.DisplayLayout.Bands(0)
      ' The summaries are cleared first so that repeated RefreshControl calls replace the three
      ' summaries instead of stacking another set.
      If .Summaries.Count > 0 Then .Summaries.Clear()
      .SummaryFooterCaption = String.Empty

      With grdTaxCredit_.DisplayLayout.Override
        .SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.True
        .SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed
      End With

      Dim s2 As SummarySettings
      ' The caption is a custom summary computed by GridSummaryCaption and placed under the
      ' description column, and its DisplayFormat text supplies the label.
      s2 = .Summaries.Add("TaxCreditDedCaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GridSummaryCaption, .Columns("DataItemDesc"), SummaryPosition.UseSummaryPositionColumn, .Columns("DataItemDesc"))
      With s2
        .DisplayFormat = "Total Tax Credit: "
        With .Appearance
          .ForeColor = Color.DarkBlue
          .BackColor = Color.White
        End With
      End With

      Dim s3 As SummarySettings
      ' Each total uses FedCategoryTotalSummary for one party over the FedTaxCredit category and
      ' sits under its own value column in the cell format, so 1500 shows as 1,500 and -1500 as
      ' (1,500).
      s3 = .Summaries.Add("PayorTaxCredit", SummaryType.Custom, New FedCategoryTotalSummary(CaseManager_.Payor, ElbeZa.CDF.Enum.CDFEnum.Category.FedTaxCredit), .Columns("PayorValue"), SummaryPosition.UseSummaryPositionColumn, .Columns("PayorValue"))
      With s3
        .DisplayFormat = "{0:#,##0;(#,##0)}"
        .Appearance.TextHAlign = HAlign.Right
      End With

      Dim s4 As SummarySettings
      s4 = .Summaries.Add("ReceiverTaxCredit", SummaryType.Custom, New FedCategoryTotalSummary(CaseManager_.Receiver, ElbeZa.CDF.Enum.CDFEnum.Category.FedTaxCredit), .Columns("ReceiverValue"), SummaryPosition.UseSummaryPositionColumn, .Columns("ReceiverValue"))
      With s4
        .DisplayFormat = "{0:#,##0;(#,##0)}"
        .Appearance.TextHAlign = HAlign.Right
      End With

    End With
  End Sub

#End Region

#Region " Grid Functions "

  Private WithEvents grdTaxCredit_ As UltraGrid

  Private WithEvents TaxCreditDataBinder_ As BindingSource

  Private Sub RefreshTaxCreditGrid()
    If moDataProvider_ Is Nothing Then
      moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider"), IDataProvider)
      TaxCreditDataBinder_ = New BindingSource
      CaseManager_ = moDataProvider_.CaseManager
    End If

    ' The grid is rebound on every refresh to the case manager's current FedTaxCredit items, so it
    ' follows the case as it changes.
    BindView(TaxCreditDataBinder_, CaseManager_.DataItemsObject.FedDataItems(CDFEnum.Category.FedTaxCredit))
    grdTaxCredit_.DataSource = TaxCreditDataBinder_
  End Sub

  Private Sub grdTaxCredit__AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdTaxCredit_.AfterCellUpdate
    RaiseEvent AfterCellUpdate()
  End Sub

  ''' <summary>
  ''' Leaving edit mode clears the flag that CellChange set, so it stays True only between the first
  ''' keystroke and the end of that edit.
  ''' </summary>
  Private Sub grdTaxCredit__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTaxCredit_.AfterExitEditMode
    moDataProvider_.UserChangedData = False
  End Sub

  ''' <summary>
  ''' This fires for each change typed into an active cell and marks the provider's data as changed
  ''' by the user while the edit is in progress.
  ''' </summary>
  Private Sub grdTaxCredit__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdTaxCredit_.CellChange
    moDataProvider_.UserChangedData = True
  End Sub

  Private Sub grdTaxCredit__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTaxCredit_.InitializeLayout
    With e.Layout.Bands(0).Columns
      ' Every column starts hidden and only the four set up below are shown, so the flag and state
      ' cells read in InitializeRow stay out of view.
      For Each oColumn As UltraGridColumn In e.Layout.Bands(0).Columns
        oColumn.Hidden = True
      Next

      'Description
      With .Item("DataItemDesc")
        .Header.Caption = "Description"
        .Header.VisiblePosition = 0
        .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        .Hidden = False
        .Width = 300
        .CellAppearance.ForeColorDisabled = Color.Black
        .CellActivation = Activation.NoEdit
      End With

      'PayorValue
      With .Item("PayorValue")
        .Header.Caption = "Payor"
        .Header.VisiblePosition = 1
        .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        .Hidden = False
        .Width = 100
        .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        .Format = "#,##0;(#,##0)"
        ' The mask allows up to ten digit positions, with {LOC} taking separators from the current
        ' culture; the null prompt character leaves empty positions without a visible prompt.
        .MaskInput = "{LOC}nnnnnnnnnn"
        .MaskDisplayMode = MaskMode.IncludeBoth
        .MaskClipMode = MaskMode.IncludeLiterals
        .PromptChar = ControlChars.NullChar
      End With

      'ReceiverValue
      With .Item("ReceiverValue")
        .Header.Caption = "Receiver"
        .Header.VisiblePosition = 2
        .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        .Hidden = False
        .Width = 100
        .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        .Format = "#,##0;(#,##0)"
        .MaskInput = "{LOC}nnnnnnnnnn"
        .MaskDisplayMode = MaskMode.IncludeBoth
        .MaskClipMode = MaskMode.IncludeLiterals
        .PromptChar = ControlChars.NullChar
      End With

      'Notes
      With .Item("Notes")
        .Header.Caption = "Notes"
        .Header.VisiblePosition = 3
        .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        .Hidden = False
      End With

    End With
  End Sub

  Private Sub grdTaxCredit__InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles grdTaxCredit_.InitializeRow
    Dim band As UltraGridBand = grdTaxCredit_.DisplayLayout.Bands(0)
    Dim FedOrFICA As Boolean = False

    ' This runs only on a row's first initialization for band 0, so the editability set here is
    ' not recomputed when a row is reinitialized.
    If Not e.ReInitialize AndAlso e.Row.Band Is band Then
      ' Both values start locked and are unlocked only by the rules below, so a row whose
      ' DisableFlag is true stays fully read-only.
      e.Row.Cells("PayorValue").Activation = Activation.NoEdit
      e.Row.Cells("ReceiverValue").Activation = Activation.NoEdit

      ' The flags are read through their cell text, so each must hold text that CBool can convert,
      ' such as True or False.
      If Not CBool(e.Row.Cells("DisableFlag").Text) Then
        FedOrFICA = CBool(e.Row.Cells("FEDFlag").Text) Or CBool(e.Row.Cells("FICAFlag").Text)
        ' Federal or FICA rows open both sides; other rows open a side only when its state cell is
        ' not DBNull. For example, a set PayorState and a DBNull ReceiverState leave only Payor
        ' editable.
        If FedOrFICA Then
          e.Row.Cells("PayorValue").Activation = Activation.AllowEdit
          e.Row.Cells("ReceiverValue").Activation = Activation.AllowEdit
        Else
          If e.Row.Cells("PayorState").Value IsNot System.DBNull.Value Then
            e.Row.Cells("PayorValue").Activation = Activation.AllowEdit
          End If

          If e.Row.Cells("ReceiverState").Value IsNot System.DBNull.Value Then
            e.Row.Cells("ReceiverValue").Activation = Activation.AllowEdit
          End If
        End If
      End If
    End If
  End Sub

  Private Sub grdTaxCredit__KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdTaxCredit_.KeyDown
    ' Key handling is shared through the GridKeyDown and GridKeyUp helpers, and this grid is
    ' passed along with the event.
    GridKeyDown(grdTaxCredit_, sender, e)
  End Sub

  Private Sub grdTaxCredit__KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdTaxCredit_.KeyUp
    GridKeyUp(grdTaxCredit_, sender, e)
  End Sub

#End Region

End Class
End Namespace
