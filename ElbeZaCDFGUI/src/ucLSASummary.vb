' Shows a read-only summary grid of totals and averages from the current case's lifestyle
' analyzer. The constructor builds and docks the grid once. Each RefreshControl call then fetches
' the analyzer from the data provider and rebinds its summary view through a shared BindingSource.
' Binding fires the grid's InitializeLayout, which hides every column and then shows and formats
' the description column, the seven currency columns and one added blank column.
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.BO.LifeStyleAnalyzer
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.Enum
Imports ElbeZa.Utility
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.Registrar


Public Class ucLSASummary
    Implements ICDFControl
    ''' <summary>
    ''' Nothing until the first refresh, so the constructor never touches the registrar and the
    ''' provider is looked up only when data is first needed.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

#Region "Property Declarations"

    ''' <summary>
    ''' Replaced on every refresh with whatever analyzer the provider's CaseManager returns at that
    ''' moment.
    ''' </summary>
    Private WithEvents LifeStyleAnalyzerBO_ As LifeStyleAnalyzer

    Private WithEvents grdLSASummary_ As UltraGrid
    ''' <summary>
    ''' Created once, together with the provider, and reused by every refresh, so later refreshes
    ''' swap its contents rather than the grid's data source object.
    ''' </summary>
    Private WithEvents SummaryDataBinder_ As BindingSource

#End Region

#Region "Constructor"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Call InitSummaryGrid()

    End Sub

#End Region

    Public Sub RefreshControl() Implements ICDFControl.RefreshControl

        Call RefreshSummaryGrid()

    End Sub

    Private Sub InitSummaryGrid()

        ' Removes any earlier grid so a repeated call does not leave two grids in the control.
        If Me.Controls.Contains(grdLSASummary_) Then Me.Controls.Remove(grdLSASummary_)

        grdLSASummary_ = New UltraGrid

        Call InitGrid(grdLSASummary_)

        Me.Controls.Add(grdLSASummary_)

        With grdLSASummary_
            .DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect
            .Dock = DockStyle.Fill
            ' Fill docking plus the front of the z-order makes the grid take the space left over
            ' by any other docked children.
            .BringToFront()
        End With

    End Sub

    Private Sub RefreshSummaryGrid()

        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider"), IDataProvider)
            SummaryDataBinder_ = New BindingSource()
            CaseManager_ = moDataProvider_.CaseManager()
        End If

        ' Read through the provider on each call rather than cached, so a different case or
        ' analyzer is picked up on the next refresh.
        LifeStyleAnalyzerBO_ = moDataProvider_.CaseManager.LifeStyleAnalyzerBO

        BindView(SummaryDataBinder_, LifeStyleAnalyzerBO_.GetSummaryView())
        ' Assigning the data source makes the grid raise InitializeLayout, where the columns are
        ' shaped.
        grdLSASummary_.DataSource = SummaryDataBinder_

    End Sub

    ''' <summary>
    ''' Hides all bound columns first, so any column the summary view adds stays invisible unless it
    ''' is listed here; the listed keys must match the view's column names.
    ''' </summary>
    Private Sub grdSummary__InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdLSASummary_.InitializeLayout

        Dim oColumns As Infragistics.Win.UltraWinGrid.ColumnsCollection = e.Layout.Bands(0).Columns

        For Each oCol As Infragistics.Win.UltraWinGrid.UltraGridColumn In oColumns
            oCol.Hidden = True
        Next

        ' The description column has no header text, comes first and is wider (300) than the
        ' 90-wide figures.
        With oColumns("SummaryDesc")
            .Header.Caption = ""
            .Header.VisiblePosition = 0
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 300
            .CellAppearance.ForeColorDisabled = Color.Black
        End With

        With oColumns("BankTotal")
            .Header.Caption = "Bank Total"
            .Style = ColumnStyle.Currency
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            ' Positive values use thousands separators and two decimals, so 1234.5 shows as
            ' 1,234.50, and negatives go in brackets, so -1234.5 shows as (1,234.50).
            .Format = "#,##0.00;(#,##0.00)"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 90
            .Hidden = False
        End With

        With oColumns("BankExempt")
            .Header.Caption = "Bank Exempt"
            .Style = ColumnStyle.Currency
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 90
            .Hidden = False
        End With

        With oColumns("CCTotal")
            .Header.Caption = "CC Total"
            .Style = ColumnStyle.Currency
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 90
            .Hidden = False
        End With

        With oColumns("CCExempt")
            .Header.Caption = "CC Exempt"
            .Style = ColumnStyle.Currency
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 90
            .Hidden = False
        End With

        With oColumns("AdjustedTotal")
            .Header.Caption = "Adjusted Total"
            .Style = ColumnStyle.Currency
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .Header.VisiblePosition = 5
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 90
            .Hidden = False
        End With

        With oColumns("AverageAnnual")
            .Header.Caption = "Average Annual"
            .Style = ColumnStyle.Currency
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .Header.VisiblePosition = 6
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 90
            .Hidden = False
        End With

        With oColumns("AverageMonthly")
            .Header.Caption = "Average Monthly"
            .Header.VisiblePosition = 7
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Style = ColumnStyle.Currency
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .Width = 90
        End With

        ' Adds an unbound column with an empty key after the eight data columns, at position 8,
        ' with a blank header and a width of 115.
        With oColumns.Insert(8, "")
            .Header.Caption = ""
            .Header.VisiblePosition = 8
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Width = 115
        End With

    End Sub

End Class
