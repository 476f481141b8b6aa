' Shows the analysis start date, end date and month count of the current case's lifestyle analyzer
' in three text boxes. Load, RefreshControl and the analyzer's date-change event all lead to one
' routine, which fetches the analyzer and rebinds the boxes to its properties.
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.BO.LifeStyleAnalyzer
Imports ElbeZa.CDF.Data
Imports ElbeZa.Registrar

Public Class ucStatementsInfo

    Implements ICDFControl

    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

    ''' <summary>
    ''' WithEvents lets the date-change handler below react to whichever analyzer was bound last.
    ''' </summary>
    Private WithEvents LifeStyleAnalyzerBO_ As LifeStyleAnalyzer

    Public Sub RefreshControl() Implements ICDFControl.RefreshControl

        Call MapScreenControls()

    End Sub

    Private Sub ucStatementsInfo_Load(sender As Object, e As EventArgs) Handles Me.Load

        Call MapScreenControls()

    End Sub

    ''' <summary>
    ''' The provider is resolved on the first use (a refresh can come before Load, as when the tab is clicked).
    ''' </summary>
    Private Sub MapScreenControls()

        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider"), IDataProvider)
        End If

        LifeStyleAnalyzerBO_ = moDataProvider_.CaseManager.LifeStyleAnalyzerBO

        ' Each binding is cleared before it is added, because WinForms rejects a second binding to
        ' the same Text property on a repeated call.
        txtAnlyStartDt.DataBindings.Clear()
        txtAnlyStartDt.DataBindings.Add("Text", LifeStyleAnalyzerBO_, "StatBeginDt", True, DataSourceUpdateMode.OnPropertyChanged)
        txtAnlyEndDt.DataBindings.Clear()
        txtAnlyEndDt.DataBindings.Add("Text", LifeStyleAnalyzerBO_, "StatEndDt", True, DataSourceUpdateMode.OnPropertyChanged)
        txtTotalMonths.DataBindings.Clear()
        ' Formatting is enabled for the two date boxes but not for the month count.
        txtTotalMonths.DataBindings.Add("Text", LifeStyleAnalyzerBO_, "TotalStatMonths", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub

    ''' <summary>
    ''' Rebinding after a date change makes the boxes read the analyzer's values again.
    ''' </summary>
    Private Sub LifeStyleAnalyzerBO__OnStatDateChange() Handles LifeStyleAnalyzerBO_.OnStatDateChange
        Call MapScreenControls()
    End Sub
End Class
