' A dialog for editing a year-to-date calculation. The constructor stores the calculation object
' and its YearToDate part. Load and every UserNeedRefresh event from that part call
' MapScreenControls, which sets the pay-period buttons and rebinds the date, amount, override and
' weeks controls. The radio-button handlers write the chosen pay period back. OK applies the
' amount and closes the form.
Imports ElbeZa.CIS.BO
Public Class frmYearToDateCalc


    Public Sub New(ByVal CalcAmtBO As CISCalcAmount)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CalcAmtBO_ = CalcAmtBO
        ' Binding, the pay-period handlers and the refresh handler all use this reference read at
        ' construction.
        Me.YTDBO_ = CalcAmtBO.YearToDate

        ''Disabled appearance for Number Of Weeks Editor
        With Me.uneNumOfWeeks.Appearance
            ' These colours show whenever MapScreenControls disables the weeks editor, which
            ' happens when Override is false.
            .BackColorDisabled = Color.Red
            .ForeColorDisabled = Color.White
        End With

    End Sub

    Private WithEvents CalcAmtBO_ As CISCalcAmount
    ''' <summary>
    ''' WithEvents lets YTDBO__UserNeedRefresh handle this object's UserNeedRefresh event.
    ''' </summary>
    Private WithEvents YTDBO_ As CISCalcAmount.YTD


    Private Sub frmYearToDateCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        MapScreenControls()

    End Sub
    Private Sub MapScreenControls()

        Dim oPayPeriodType As CISCalcAmount.PayPeriodType = YTDBO_.PayPeriod

        ' Enabled state is set only here, so it changes only when the controls are mapped again.
        Me.dtFromDt_.Enabled = YTDBO_.Override
        Me.uneNumOfWeeks.Enabled = YTDBO_.Override

        ' Checking a button raises its CheckedChanged handler, which writes the same value back to
        ' PayPeriod. A value outside these four cases leaves the buttons unchanged.
        Select Case oPayPeriodType
            Case CISCalcAmount.PayPeriodType.Weekly
                Me.optWeekly.Checked = True
            Case CISCalcAmount.PayPeriodType.EveryTwoWeeks
                Me.optEveryTwoWeeks.Checked = True
            Case CISCalcAmount.PayPeriodType.TwicePerMonth
                Me.optTwicePerMonth.Checked = True
            Case CISCalcAmount.PayPeriodType.Monthly
                Me.optMonthly.Checked = True
        End Select

        With Me.dtMostRecentDate_
            ' Bindings are cleared before each Add because this method runs again on every
            ' refresh, and binding the same property twice throws.
            .DataBindings.Clear()
            ' OnPropertyChanged writes each edit to the object at once rather than when the
            ' control is validated.
            .DataBindings.Add("Value", Me.YTDBO_, "MostRecentDate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        Me.ucnYTDAmt_.MapScreenControls(YTDBO_.YearToDateAmt)
        With Me.chkOverride_
            .DataBindings.Clear()
            .DataBindings.Add("Checked", Me.YTDBO_, "Override", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.dtFromDt_
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.YTDBO_, "FromDate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uneNumOfWeeks
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.YTDBO_, "NumOfWeeks", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub optWeekly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optWeekly.CheckedChanged

        ' CheckedChanged also fires on the button being unchecked, so only the newly checked
        ' button sets PayPeriod.
        If optWeekly.Checked = True Then
            Me.YTDBO_.PayPeriod = CISCalcAmount.PayPeriodType.Weekly
        End If

    End Sub

    Private Sub optEveryTwoWeeks_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optEveryTwoWeeks.CheckedChanged

        If optEveryTwoWeeks.Checked = True Then
            Me.YTDBO_.PayPeriod = CISCalcAmount.PayPeriodType.EveryTwoWeeks
        End If

    End Sub

    Private Sub optTwicePerMonth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTwicePerMonth.CheckedChanged

        If optTwicePerMonth.Checked = True Then
            Me.YTDBO_.PayPeriod = CISCalcAmount.PayPeriodType.TwicePerMonth
        End If

    End Sub

    Private Sub optMonthly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMonthly.CheckedChanged

        If optMonthly.Checked = True Then
            Me.YTDBO_.PayPeriod = CISCalcAmount.PayPeriodType.Monthly
        End If

    End Sub

    Private Sub YTDBO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles YTDBO_.UserNeedRefresh
        Me.MapScreenControls()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' If ApplyYTDAmount throws, Close is skipped, so the form stays open after the error
            ' message.
            YTDBO_.ApplyYTDAmount()
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
