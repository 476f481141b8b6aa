' Shows a pay amount in several periods (annual down to hourly) plus hours, notes and a total, all
' bound to one CISCalcAmount object passed to the constructor. Each period user control is bound
' to the matching sub-object, and the text boxes are bound to the object's properties. When the
' object raises AnnualAmountChanged or TotalChanged, only the affected binding is rebuilt. OK
' calls ApplyChanges before closing, and the year-to-date button opens a modal calculator on the
' same object.
Imports ElbeZa.CIS.BO

Public Class frmAmountCalc

    ''' <summary>
    ''' WithEvents lets the Handles clauses below react to events raised by the bound object.
    ''' </summary>
    Dim WithEvents CalcAmtBO_ As CISCalcAmount

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' ApplyChanges is called only here, so closing the form any other way skips it.
        CalcAmtBO_.ApplyChanges()
        Me.Close()
    End Sub

    Public Sub New(ByVal CalcAmtBO As CISCalcAmount)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CalcAmtBO_ = CalcAmtBO
        ' The field must be assigned before mapping, because every binding reads from it.
        MapScreenControls()
        MapTotalControl()
        ' The label changes only for Monthly; otherwise the designer text stays.
        If CalcAmtBO_.ConvertType = CISCalcAmount.CalcAmtConvertTypes.Monthly Then
            lblTotal.Text = "Total (monthly)"
        End If

    End Sub

    Private Sub MapScreenControls()
        MapAnnualControl()
        ucnSemiAnnually.MapScreenControls(CalcAmtBO_.SemiAnnually)
        ucnQuarterly.MapScreenControls(CalcAmtBO_.Quarterly)
        ucnMonthly.MapScreenControls(CalcAmtBO_.Monthly)
        ucnSemiMonthly.MapScreenControls(CalcAmtBO_.SemiMonthly)
        ucnBiWeekly.MapScreenControls(CalcAmtBO_.BiWeekly)
        ucnWeekly.MapScreenControls(CalcAmtBO_.Weekly)
        ucnHourly.MapScreenControls(CalcAmtBO_.Hourly)

        With uneNumOfHours
            ' Clearing first stops a rebind from adding a second Text binding, which would throw.
            .DataBindings.Clear()
            .DataBindings.Add(New System.Windows.Forms.Binding("Text", CalcAmtBO_, "NumOfHours"))
        End With

        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add(New System.Windows.Forms.Binding("Text", CalcAmtBO_, "Notes"))
        End With
    End Sub

    Private Sub MapTotalControl()
        With uneTotal
            .DataBindings.Clear()
            .DataBindings.Add(New System.Windows.Forms.Binding("Text", CalcAmtBO_, "Total"))
        End With
    End Sub

    Private Sub MapAnnualControl()
        ' The annual control has its own method so the annual-change handler can rebind just this
        ' control.
        ucnAnnually.MapScreenControls(CalcAmtBO_.Annually)
    End Sub

    Private Sub CalcAmtBO__AnnualAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalcAmtBO_.AnnualAmountChanged
        MapAnnualControl()
    End Sub

    Private Sub CalcAmtBO__RefreshTotal(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalcAmtBO_.TotalChanged
        MapTotalControl()
    End Sub

    Private Sub uneNumOfHours_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneNumOfHours.GotFocus
        uneNumOfHours.SelectAll()
    End Sub

    Private Sub btnYTDCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYTDCalc.Click
        Try
            ' The dialog works on the same object, and Using disposes it after it closes. Any
            ' error appears in a message box and leaves this form open.
            Using YTDCalc As New frmYearToDateCalc(CalcAmtBO_)
                YTDCalc.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
