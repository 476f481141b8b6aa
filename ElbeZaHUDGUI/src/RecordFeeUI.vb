''' <summary>
''' A form for editing a recording-fee business object, which it takes from the StateCharges object
''' passed to its constructor. Its controls are bound both ways to the fee object's own fields and
''' to the three fee lines for deed, mortgage and release. Each line has two page rows (page count,
''' amount per page, fixed flag), plus a buyer percentage and a total. When the fee object raises
''' UserNeedRefresh, every binding is rebuilt. Changing a buyer percentage updates the matching
''' seller-percentage label, and the numeric editors select their contents when they get focus.
''' </summary>
Public Class RecordFeeUI

    Private Sub RecordFeeUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on RecFeeBO__UserNeedRefresh attaches to
    ''' whatever object is assigned here.
    ''' </summary>
    Private WithEvents RecFeeBO_ As ElbeZa.HUD.BO.RecordFee

#Region "Constructor"

    Public Sub New(ByVal StateChgarge As ElbeZa.HUD.BO.StateCharges)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' StateChgarge and its RecordFeeBO must not be Nothing. MapScreenControl reads the line
        ' properties from this object and would throw a NullReferenceException.
        RecFeeBO_ = StateChgarge.RecordFeeBO
        ' Binding must come after InitializeComponent, because the controls do not exist before
        ' that call.
        MapScreenControl()

    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Each block clears a control's bindings before adding a new one. This method runs again on
    ''' every UserNeedRefresh, and Windows Forms throws an ArgumentException when the same control
    ''' property is bound twice. OnPropertyChanged writes each change to the object as soon as it
    ''' happens instead of waiting for validation, and formatting is turned off.
    ''' </summary>
    Private Sub MapScreenControl()
        With txtPayee
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecFeeBO_, "Payee", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkFixedAmt
            .DataBindings.Clear()
            .DataBindings.Add("Checked", RecFeeBO_, "FixedAmtFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceFixedAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_, "FixedAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkAutoCalculate
            .DataBindings.Clear()
            .DataBindings.Add("Checked", RecFeeBO_, "AutoCalculate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        ' Deed line, first page row. Each line object is read from RecFeeBO_ at the moment of
        ' binding, so if the object later returns a different line, the controls stay on the old
        ' one until this method runs again.
        With uceNumOfPgsDeed1
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineDeed, "FirstNumOfPages", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceAmtPerPgDeed1
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineDeed, "FirstAmtPerPage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkFixedDeed1
            .DataBindings.Clear()
            .DataBindings.Add("Checked", RecFeeBO_.RecFeeLineDeed, "FirstFixedFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceNumOfPgsDeed2
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineDeed, "SecondNumOfPages", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceAmtPerPgDeed2
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineDeed, "SecondAmtPerPage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkFixedDeed2
            .DataBindings.Clear()
            .DataBindings.Add("Checked", RecFeeBO_.RecFeeLineDeed, "SecondFixedFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceBuyerPerDeed
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineDeed, "BuyerPercentage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' TotalAmount is bound both ways like the inputs, so a value typed here is written back to
        ' the line object as well.
        With uceAmtDeed
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineDeed, "TotalAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        ' The mortgage line uses the same layout as the deed line: two page rows, then the buyer
        ' percentage and the total.
        With uceNumOfPgsMort1
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineMortgage, "FirstNumOfPages", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceAmtPerPgMort1
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineMortgage, "FirstAmtPerPage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkFixedMort1
            .DataBindings.Clear()
            .DataBindings.Add("Checked", RecFeeBO_.RecFeeLineMortgage, "FirstFixedFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceNumOfPgsMort2
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineMortgage, "SecondNumOfPages", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceAmtPerPgMort2
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineMortgage, "SecondAmtPerPage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkFixedMort2
            .DataBindings.Clear()
            .DataBindings.Add("Checked", RecFeeBO_.RecFeeLineMortgage, "SecondFixedFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceBuyerPerMort
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineMortgage, "BuyerPercentage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceAmtMort
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineMortgage, "TotalAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        ' The release line repeats the same layout against RecFeeLineRelease.
        With uceNumOfPgsRelease1
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineRelease, "FirstNumOfPages", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceAmtPerPgRelease1
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineRelease, "FirstAmtPerPage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkFixedRelease1
            .DataBindings.Clear()
            .DataBindings.Add("Checked", RecFeeBO_.RecFeeLineRelease, "FirstFixedFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceNumOfPgsRelease2
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineRelease, "SecondNumOfPages", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceAmtPerPgRelease2
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineRelease, "SecondAmtPerPage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkFixedRelease2
            .DataBindings.Clear()
            .DataBindings.Add("Checked", RecFeeBO_.RecFeeLineRelease, "SecondFixedFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceBuyerPerRelease
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineRelease, "BuyerPercentage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceAmtRelease
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecFeeBO_.RecFeeLineRelease, "TotalAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Rebuilds every binding so the controls pick up the line objects RecFeeBO_ exposes now.
    ''' </summary>
    Private Sub RecFeeBO__UserNeedRefresh() Handles RecFeeBO_.UserNeedRefresh

        MapScreenControl()

    End Sub

    ''' <summary>
    ''' The seller share is whatever remains of 100. For example, a buyer value of 40 shows "60.00"
    ''' and 100 shows "0.00", while a value above 100 gives a negative number. A Value of Nothing
    ''' converts to 0, so the label shows "100.00".
    ''' </summary>
    Private Sub uceBuyerPerDeed_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceBuyerPerDeed.ValueChanged

        Dim SellerPer As Double
        SellerPer = 100 - Convert.ToDouble(Me.uceBuyerPerDeed.Value)

        Me.lblSellerPerDeed.Text = SellerPer.ToString("0.00")

    End Sub

    ''' <summary>
    ''' Same remainder calculation for the mortgage line, for example 25 gives "75.00".
    ''' </summary>
    Private Sub uceBuyerPerMort_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceBuyerPerMort.ValueChanged

        Dim SellerPer As Double
        SellerPer = 100 - Convert.ToDouble(Me.uceBuyerPerMort.Value)

        Me.lblSellerPerMort.Text = SellerPer.ToString("0.00")

    End Sub

    ''' <summary>
    ''' Same remainder calculation for the release line.
    ''' </summary>
    Private Sub uceBuyerPerRelease_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceBuyerPerRelease.ValueChanged

        Dim SellerPer As Double
        SellerPer = 100 - Convert.ToDouble(Me.uceBuyerPerRelease.Value)

        Me.lblSellerPerRelease.Text = SellerPer.ToString("0.00")

    End Sub

    ''' <summary>
    ''' One handler serves all nineteen numeric editors. Because sender is typed as Object,
    ''' SelectAll is resolved at run time, and the empty Catch ignores any failure so that focusing
    ''' a control never raises an error. Selecting the contents lets the next keystroke replace the
    ''' whole value instead of adding to it.
    ''' </summary>
    Private Sub AmountControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceNumOfPgsDeed1.GotFocus, uceAmtPerPgDeed1.GotFocus, uceAmtDeed.GotFocus, uceNumOfPgsMort1.GotFocus, uceAmtPerPgMort1.GotFocus, uceAmtMort.GotFocus, uceNumOfPgsRelease1.GotFocus, uceAmtPerPgRelease1.GotFocus, uceAmtRelease.GotFocus, uceNumOfPgsDeed2.GotFocus, uceAmtPerPgDeed2.GotFocus, uceNumOfPgsMort2.GotFocus, uceAmtPerPgMort2.GotFocus, uceNumOfPgsRelease2.GotFocus, uceAmtPerPgRelease2.GotFocus, uceFixedAmt.GotFocus, uceBuyerPerDeed.GotFocus, uceBuyerPerMort.GotFocus, uceBuyerPerRelease.GotFocus
        Try
            sender.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
