' Shows the case's asset and liability summary in a docked grid, with fixed footer rows of totals,
' net worth, percentage split and equitable-versus-effectuating differences. The constructor only
' builds an empty grid. Each ICDFControl.RefreshControl call binds the data first and then
' rebuilds the footer, and that order is required. The binding step sets CaseManager_, which every
' custom footer calculator receives. It also makes the grid create its band and columns and raise
' InitializeLayout, and the footer code then looks those columns up by name. The layout handler
' hides every column and then shows six of them.
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Data
Imports Infragistics.Win.UltraWinGrid

Namespace Controls
Public Class ucALSummary

    Implements ICDFControl
    ''' <summary>
    ''' Stays Nothing until the first refresh and doubles as the flag that makes the provider
    ''' lookup, binder creation and CaseManager_ caching happen only once.
    ''' </summary>
    Dim moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Passed into every ALSummary calculator built by the Add*Summary methods, so it must already
    ''' be set by RefreshSummaryGrid before AddGridSummary runs.
    ''' </summary>
    Dim CaseManager_ As CaseManager

    ''' <summary>
    ''' Declared WithEvents so the InitializeLayout handler below follows the field; when
    ''' InitSummaryGrid assigns a new UltraGrid, VB moves the handler to the new instance.
    ''' </summary>
    Private WithEvents grdSummary_ As UltraGrid
    Private WithEvents SummaryDataBinder_ As BindingSource

#Region " Constructors "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent so the grid is added on top of whatever the designer
        ' placed, and BringToFront keeps it above those controls.
        InitSummaryGrid()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

#End Region

#Region "Interface Members"

    ''' <summary>
    ''' Binding has to come before the footer is rebuilt. Binding creates the band's columns and
    ''' sets CaseManager_, and AddGridSummary depends on both. Every call rebinds and rebuilds the
    ''' whole footer.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        RefreshSummaryGrid()
        AddGridSummary()

    End Sub


#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Creates the single summary grid, replacing any earlier one so repeated calls never leave two
    ''' grids on the control.
    ''' </summary>
    Private Sub InitSummaryGrid()
        If Me.Controls.Contains(grdSummary_) Then
            Me.Controls.Remove(grdSummary_)
        End If

        grdSummary_ = New UltraGrid
        ' The layout settings below are applied after InitGrid, so they take precedence over any
        ' of the same settings it makes.
        InitGrid(grdSummary_)
        Me.Controls.Add(grdSummary_)
        With grdSummary_
            ' All columns are scaled to fill the grid's width, and headers wrap because captions
            ' such as "Effectuating Distribution Amt (H)" are longer than the amount columns are
            ' wide.
            .DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True

            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds every footer row from scratch on each refresh. Each group puts one caption under
    ''' Description and one figure under each amount column it covers, so the order of the calls
    ''' below is the top-to-bottom order of the footer rows.
    ''' </summary>
    Private Sub AddGridSummary()
        Dim oBand As UltraGridBand = grdSummary_.DisplayLayout.Bands(0)

        ' Without this clear, each refresh would add a second copy of every summary row to the
        ' band.
        If oBand.Summaries.Count > 0 Then oBand.Summaries.Clear()

        ' The band-level footer caption is blanked and hidden because each row carries its own
        ' caption summary under the Description column instead. BottomFixed keeps the totals
        ' pinned under the rows while they scroll.
        oBand.SummaryFooterCaption = ""
        With grdSummary_.DisplayLayout.Override
            .SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            .SummaryDisplayArea = SummaryDisplayAreas.BottomFixed
        End With

        ' The first three groups fill all six visible columns, while the percent and difference
        ' groups fill only some. Keeping those two groups last stops their gaps from shifting any
        ' row above them.
        AddTotalAssetSummary(oBand)
        AddTotalLiabilitySummary(oBand)
        AddNetWorthSummary(oBand)
        AddPercentDistributionSummary(oBand)
        AddEquiVsEffectDistributionSummary(oBand)

    End Sub

    ''' <summary>
    ''' Adds the "Total Assets" row: one caption plus six figures, one under each visible amount
    ''' column. Each ALSummary is given CaseManager_ and a type value that selects which asset total
    ''' it produces.
    ''' </summary>
    Private Sub AddTotalAssetSummary(ByVal band As UltraGridBand)


        Dim totAssetCaption, totAsseCurVal, totAssetSubjToDistrib, totHisEquiDistribTotAsset, totWifEquiDistribTotAsset, totHisEffectDistribTotAsset, totWifEffectDistribTotAsset As SummarySettings
        ' The caption is a custom summary whose DisplayFormat holds no {0} placeholder. Formatting
        ' therefore yields the literal text whatever value GridSummaryCaption returns. The same
        ' column is both the source column and the position column, so the caption sits under
        ' Description.
        totAssetCaption = band.Summaries.Add("TotalAssetCaption", SummaryType.Custom, New GridSummaryCaption, band.Columns("Description"), SummaryPosition.UseSummaryPositionColumn, band.Columns("Description"))
        With totAssetCaption
            .DisplayFormat = "Total Assets: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White

            End With
        End With

        totAsseCurVal = band.Summaries.Add("TotalAssetCurrVal", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.CurrValAssets), band.Columns("CurrentValue"), SummaryPosition.UseSummaryPositionColumn, band.Columns("CurrentValue"))
        With totAsseCurVal
            ' Two-section numeric format: the first section handles positives and zero, the second
            ' handles negatives. For example, 1234567.4 shows as "1,234,567" and -1500 shows as
            ' "(1,500)", with no decimals and no minus sign.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totAssetSubjToDistrib = band.Summaries.Add("TotalSubToDistribAsset", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.SubjectToDistribAssets), band.Columns("AmtSubjectToDisburse"), SummaryPosition.UseSummaryPositionColumn, band.Columns("AmtSubjectToDisburse"))
        With totAssetSubjToDistrib
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        ' The four husband and wife figures follow one pattern. The summary key, the calculator
        ' type and the target column change together, so a new pair needs all three kept
        ' consistent.
        totHisEquiDistribTotAsset = band.Summaries.Add("HisEquiDistTotAsset", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.HusbandEquiDistribAssets), band.Columns("HusbandEquiDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("HusbandEquiDistribAmt"))
        With totHisEquiDistribTotAsset
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totWifEquiDistribTotAsset = band.Summaries.Add("HerEquiDistTotAsset", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.WifeEquiDistribAssets), band.Columns("WifeEquiDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("WifeEquiDistribAmt"))
        With totWifEquiDistribTotAsset
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totHisEffectDistribTotAsset = band.Summaries.Add("HisEffectDistTotAsset", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.HusbandEffectDistribAssets), band.Columns("HusbandEffectDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("HusbandEffectDistribAmt"))
        With totHisEffectDistribTotAsset
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totWifEffectDistribTotAsset = band.Summaries.Add("HerEffectDistTotAsset", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.WifeEffectDistribAssets), band.Columns("WifeEffectDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("WifeEffectDistribAmt"))
        With totWifEffectDistribTotAsset
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With


    End Sub


    ''' <summary>
    ''' Adds the "Total Liabilities" row with the same seven-summary layout as the asset row, but
    ''' with liability-typed calculators. Its keys must differ from the asset keys because both
    ''' groups go into the same band Summaries collection.
    ''' </summary>
    Private Sub AddTotalLiabilitySummary(ByVal band As UltraGridBand)


        Dim totLiabilityCaption, totLiabCurVal, totLiabilitySubjToDistrib, totHisEquiDistribTotLiab, totWifEquiDistribTotLiab, totHisEffectDistribTotLiab, totWifEffectDistribTotLiab As SummarySettings
        totLiabilityCaption = band.Summaries.Add("TotalLiabilityCaption", SummaryType.Custom, New GridSummaryCaption, band.Columns("Description"), SummaryPosition.UseSummaryPositionColumn, band.Columns("Description"))
        With totLiabilityCaption
            .DisplayFormat = "Total Liabilities: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White

            End With
        End With
        ' Lands in the CurrentValue column directly beneath the asset current-value total, because
        ' summaries in one column stack in the order they were added.
        totLiabCurVal = band.Summaries.Add("TotalLiabilityCurrVal", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.CurrValLiability), band.Columns("CurrentValue"), SummaryPosition.UseSummaryPositionColumn, band.Columns("CurrentValue"))
        With totLiabCurVal
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totLiabilitySubjToDistrib = band.Summaries.Add("TotalSubToDistribLiability", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.SubjectToDistribLiabilities), band.Columns("AmtSubjectToDisburse"), SummaryPosition.UseSummaryPositionColumn, band.Columns("AmtSubjectToDisburse"))
        With totLiabilitySubjToDistrib
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totHisEquiDistribTotLiab = band.Summaries.Add("HisEquiDistTotLiab", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.HusbandEquiDistribLiabilities), band.Columns("HusbandEquiDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("HusbandEquiDistribAmt"))
        With totHisEquiDistribTotLiab
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totWifEquiDistribTotLiab = band.Summaries.Add("HerEquiDistTotLiab", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.WifeEquiDistribLiabilities), band.Columns("WifeEquiDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("WifeEquiDistribAmt"))
        With totWifEquiDistribTotLiab
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totHisEffectDistribTotLiab = band.Summaries.Add("HisEffectDistTotLiab", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.HusbandEffectDistribLiabilities), band.Columns("HusbandEffectDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("HusbandEffectDistribAmt"))
        With totHisEffectDistribTotLiab
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totWifEffectDistribTotLiab = band.Summaries.Add("HerEffectDistTotLiab", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.WifeEffectDistribLiabilities), band.Columns("WifeEffectDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("WifeEffectDistribAmt"))
        With totWifEffectDistribTotLiab
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With


    End Sub

    ''' <summary>
    ''' Adds the "Net Worth" row across all six amount columns. Each figure comes from an ALSummary
    ''' net-worth type computed from CaseManager_, not from the grid's own column values.
    ''' </summary>
    Private Sub AddNetWorthSummary(ByVal band As UltraGridBand)


        Dim totNetWorthCaption, totNetWorthCurVal, totNetWorthSubjToDistrib, totHisEquiDistribNetWorth, totWifEquiDistribNetWorth, totHisEffectDistribNetWorth, totWifEffectDistribNetWorth As SummarySettings
        totNetWorthCaption = band.Summaries.Add("NetWorthCaption", SummaryType.Custom, New GridSummaryCaption, band.Columns("Description"), SummaryPosition.UseSummaryPositionColumn, band.Columns("Description"))
        With totNetWorthCaption
            .DisplayFormat = "Net Worth: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White

            End With
        End With
        ' Uses the same whole-number format as the rows above, so a negative net worth such as
        ' -25000 shows as "(25,000)".
        totNetWorthCurVal = band.Summaries.Add("CurrValNetWorth", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.CurrValNetWorth), band.Columns("CurrentValue"), SummaryPosition.UseSummaryPositionColumn, band.Columns("CurrentValue"))
        With totNetWorthCurVal
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With
        totNetWorthSubjToDistrib = band.Summaries.Add("TotalSubToDistribNetWorth", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.SubjectToDistribNetWorth), band.Columns("AmtSubjectToDisburse"), SummaryPosition.UseSummaryPositionColumn, band.Columns("AmtSubjectToDisburse"))
        With totNetWorthSubjToDistrib
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totHisEquiDistribNetWorth = band.Summaries.Add("HusbandEquiDistribAmtNetWorth", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.HusbandEquiDistribAmtNetWorth), band.Columns("HusbandEquiDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("HusbandEquiDistribAmt"))
        With totHisEquiDistribNetWorth
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totWifEquiDistribNetWorth = band.Summaries.Add("WifeEquiDistribAmtNetWorth", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.WifeEquiDistribAmtNetWorth), band.Columns("WifeEquiDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("WifeEquiDistribAmt"))
        With totWifEquiDistribNetWorth
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totHisEffectDistribNetWorth = band.Summaries.Add("HusbandEffectDistribAmtNetWorth", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.HusbandEffectDistribAmtNetWorth), band.Columns("HusbandEffectDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("HusbandEffectDistribAmt"))
        With totHisEffectDistribNetWorth
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totWifEffectDistribNetWorth = band.Summaries.Add("WifeEffectDistribAmtNetWorth", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.WifeEffectDistribAmtNetWorth), band.Columns("WifeEffectDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("WifeEffectDistribAmt"))
        With totWifEffectDistribNetWorth
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

    End Sub

    ''' <summary>
    ''' Adds the "% Distribution" row only under the four husband and wife distribution columns,
    ''' leaving Current Value and Amt Subjected to Distribution without a figure on this row.
    ''' </summary>
    Private Sub AddPercentDistributionSummary(ByVal band As UltraGridBand)

        Dim totDistributionCaption, totHisPercentEquiDist, totWifPercentEquiDist, totHisPercentEffectDist, totWifPercentEffectDist As SummarySettings

        totDistributionCaption = band.Summaries.Add("PercentDistributionCaption", SummaryType.Custom, New GridSummaryCaption, band.Columns("Description"), SummaryPosition.UseSummaryPositionColumn, band.Columns("Description"))
        With totDistributionCaption
            .DisplayFormat = "% Distribution: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White

            End With
        End With

        totHisPercentEquiDist = band.Summaries.Add("HusbandEquiPercentDistribution", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.HusbandPercentEquiDistribution), band.Columns("HusbandEquiDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("HusbandEquiDistribAmt"))
        With totHisPercentEquiDist
            ' The percent sign sits outside the {0} placeholder, so it is literal text and the
            ' value is not multiplied by 100. The calculator must return percentage points: 52.5
            ' shows as "52.50%" and -3.25 shows as "(3.25)%".
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}%"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totWifPercentEquiDist = band.Summaries.Add("WifeEquiPercentDistribution", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.WifePercentEquiDistribution), band.Columns("WifeEquiDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("WifeEquiDistribAmt"))
        With totWifPercentEquiDist
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}%"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totHisPercentEffectDist = band.Summaries.Add("HusbandEffectPercentDistribution", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.HusbandPercentEffectDistribution), band.Columns("HusbandEffectDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("HusbandEffectDistribAmt"))
        With totHisPercentEffectDist
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}%"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totWifPercentEffectDist = band.Summaries.Add("WifeEffectPercentDistribution", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.WifePercentEffectDistribution), band.Columns("WifeEffectDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("WifeEffectDistribAmt"))
        With totWifPercentEffectDist
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}%"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

    End Sub

    ''' <summary>
    ''' Adds the final footer row, placing the husband and wife equitable-versus-effectuating
    ''' differences under the two effectuating amount columns only.
    ''' </summary>
    Private Sub AddEquiVsEffectDistributionSummary(ByVal band As UltraGridBand)

        Dim totEquiVsEffectCaption, totHisEquiVsEffect, totWifEquiVsEffect As SummarySettings

        totEquiVsEffectCaption = band.Summaries.Add("EquiVsEffectCaption", SummaryType.Custom, New GridSummaryCaption, band.Columns("Description"), SummaryPosition.UseSummaryPositionColumn, band.Columns("Description"))
        With totEquiVsEffectCaption
            .DisplayFormat = "Equitable vs Effectuating Difference: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White

            End With
        End With

        ' Positioned under HusbandEffectDistribAmt rather than an equitable column, so the
        ' difference appears beside the effectuating figures it is compared with.
        totHisEquiVsEffect = band.Summaries.Add("HusbandEquiVsEffect", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.HusbandEquitableVsEffectuatingDifference), band.Columns("HusbandEffectDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("HusbandEffectDistribAmt"))
        With totHisEquiVsEffect
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        totWifEquiVsEffect = band.Summaries.Add("WifeEquiVsEffect", SummaryType.Custom, New ALSummary(CaseManager_, ALSummary.ALSummaryType.WifeEquitableVsEffectuatingDifference), band.Columns("WifeEffectDistribAmt"), SummaryPosition.UseSummaryPositionColumn, band.Columns("WifeEffectDistribAmt"))
        With totWifEquiVsEffect
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

    End Sub


    ''' <summary>
    ''' The first call resolves the data provider from Registrar by its plugin name, creates the
    ''' binder and caches the provider's CaseManager. Later calls reuse all three and only rebind
    ''' the summary view.
    ''' </summary>
    Private Sub RefreshSummaryGrid()
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")
            SummaryDataBinder_ = New BindingSource()
            CaseManager_ = moDataProvider_.CaseManager
        End If

        ' Refresh Main Summary
        BindView(SummaryDataBinder_, CaseManager_.Assets.SummaryDataView)
        ' Assigning DataSource makes the grid build band 0 from the bound view and raise
        ' InitializeLayout. This is what gives AddGridSummary named columns to attach its
        ' summaries to.
        grdSummary_.DataSource = SummaryDataBinder_

    End Sub

    ''' <summary>
    ''' Hides every column the summary view supplies and then reveals only the six configured below.
    ''' Any extra column the view gains therefore stays hidden unless it is added here.
    ''' </summary>
    Private Sub grdSummary__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdSummary_.InitializeLayout
        Dim cols As ColumnsCollection = e.Layout.Bands(0).Columns
        Dim colEnum As ColumnEnumerator = cols.GetEnumerator

        ' Every column is hidden first so that only the explicit list below decides what is
        ' visible.
        While colEnum.MoveNext
            With colEnum.Current
                .Hidden = True
            End With
        End While

        With cols("Description")
            .Header.Caption = "Description"
            ' The VisiblePosition values (1, 4, 5, 8, 9, 12, 13) leave gaps. Only their relative
            ' order matters, giving Description, the two value columns, the equitable pair and
            ' then the effectuating pair.
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            ' With ResizeAllColumns these widths are starting sizes that get scaled to fit.
            ' Description therefore stays about three times as wide as each 100-wide amount
            ' column.
            .Width = 300
        End With

        With cols("CurrentValue")
            .Header.Caption = "Current Value"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            ' Same format as the footer figures, so a cell of -1500 and a total of -1500 both read
            ' "(1,500)".
            .Format = "#,##0;(#,##0)"
            ' The mask takes up to ten digits with locale-specific symbols. An empty prompt
            ' character means unfilled positions show nothing instead of placeholder marks.
            .MaskInput = "{LOC}nnnnnnnnnn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
            .PromptChar = ""
        End With

        With cols("AmtSubjectToDisburse")
            .Header.Caption = "Amt Subjected to Distribution"
            .Header.VisiblePosition = 5
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0;(#,##0)"
            .MaskInput = "{LOC}nnnnnnnnnn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
            .PromptChar = ""
        End With

        With cols("HusbandEquiDistribAmt")
            .Header.Caption = "Equitable Distribution Amt (H)"
            .Header.VisiblePosition = 8
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0;(#,##0)"
            ' TabStop is off on all four distribution columns, so keyboard tabbing moves only
            ' through the two value columns.
            .TabStop = False
        End With

        With cols("WifeEquiDistribAmt")
            .Header.Caption = "Equitable Distribution Amt (W)"
            .Header.VisiblePosition = 9
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0;(#,##0)"
            .TabStop = False
        End With

        With cols("HusbandEffectDistribAmt")
            .Header.Caption = "Effectuating Distribution Amt (H)"
            .Header.VisiblePosition = 12
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0;(#,##0)"
            .TabStop = False
        End With

        With cols("WifeEffectDistribAmt")
            .Header.Caption = "Effectuating Distribution Amt (W)"
            .Header.VisiblePosition = 13
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0;(#,##0)"
            .TabStop = False
        End With

    End Sub


#End Region


End Class
End Namespace
