Imports ElbeZa.SupportAZ.BO
Imports Infragistics.Win.UltraWinEditors

''' <summary>
''' An amount editor bound to one SupportAZCalcAmount, with a TBD box and a Calc button that opens
''' the per-period calculator (033's ucCalcAmount is the model).
''' </summary>
Public Class ucCalcAmount
    Inherits System.Windows.Forms.UserControl

#Region " Fields "
    Private ShowHelp_ As Boolean = True
    ''' <summary>
    ''' Nothing until MapScreenControls is called. The Calc button and SetCalcButtonImage both use
    ''' it, so a host must map the control first. WithEvents lets ApplyChangesToParent trigger a
    ''' re-map.
    ''' </summary>
    Private WithEvents CalAmtBO_ As SupportAZCalcAmount
    Friend WithEvents uneAmount As New UltraNumericEditor
    Friend WithEvents btnCalc As New Button
    Friend WithEvents chkTBD As New CheckBox
#End Region

    Public Sub New()
        ' The control has its size before its anchored children are placed, so the Calc button
        ' keeps to the right edge.
        Size = New Size(103, 21)
        uneAmount.Nullable = True
        uneAmount.FormatString = "#,##0"
        ' Allows an optional leading minus and up to ten digits, with no decimal places.
        uneAmount.MaskInput = "-nnnnnnnnnn"
        ' 80, plus a 2-pixel gap, plus the 21-pixel button makes 103, the control's width. The
        ' anchors keep that layout when the host resizes the control.
        uneAmount.SetBounds(0, 0, 80, 21)
        uneAmount.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        btnCalc.SetBounds(82, 0, 21, 21)
        btnCalc.Anchor = AnchorStyles.Right Or AnchorStyles.Top
        btnCalc.Image = My.Resources.Main.imgBlank
        ' Kept hidden, yet still bound to TBD in MapScreenControls. Its CheckedChanged handler is
        ' what locks the amount box while TBD is on.
        chkTBD.Visible = False
        Controls.AddRange(New Control() {uneAmount, btnCalc, chkTBD})
    End Sub

    Public Property ShowCalc() As Boolean
        Get
            Return btnCalc.Visible
        End Get
        Set(ByVal Value As Boolean)
            btnCalc.Visible = Value
            ' With Width 103, showing the button gives 103 - 21 - 2 = 80, and hiding it lets the
            ' amount box take all 103.
            uneAmount.Width = If(Value, Width - btnCalc.Width - 2, Width)
        End Set
    End Property

    Public Property ShowHelp() As Boolean
        Get
            Return ShowHelp_
        End Get
        Set(ByVal Value As Boolean)
            ShowHelp_ = Value
        End Set
    End Property

    Public Sub MapScreenControls(ByVal objCalcAmt As SupportAZCalcAmount)
        CalAmtBO_ = objCalcAmt
        With uneAmount
            ' Clearing first lets this run again, as the ApplyChangesToParent handler does. Adding
            ' a second binding to the same property would throw.
            .DataBindings.Clear()
            .DataBindings.Add("Value", objCalcAmt, "Amount")
        End With
        With chkTBD
            .DataBindings.Clear()
            ' OnPropertyChanged writes TBD as soon as the box toggles, instead of waiting for
            ' validation.
            .DataBindings.Add("Checked", objCalcAmt, "TBD", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        SetCalcButtonImage()
    End Sub

    Private Sub chkTBD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkTBD.CheckedChanged
        uneAmount.Enabled = Not chkTBD.Checked
        uneAmount.NullText = If(chkTBD.Checked, "Unknown", "")
    End Sub

    ''' <summary>
    ''' Wired to GotFocus despite the handler's name. Selecting all means typing replaces the whole
    ''' amount.
    ''' </summary>
    Private Sub uneAmount_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles uneAmount.GotFocus
        uneAmount.SelectAll()
    End Sub

    Private Sub btnCalc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCalc.Click
        Try
            ' The dialog result is not read; any refresh of this control comes through the
            ' ApplyChangesToParent handler. Using disposes the form once ShowDialog returns.
            Using Dialog As New frmCalcAmount(CalAmtBO_)
                Dialog.ShowDialog()
            End Using
        Catch ex As Exception
            ' Any exception thrown while building or showing the dialog ends here as a message box
            ' and does not reach the host form.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Re-map so the amount and button image reflect what the dialog applied.</summary>
    Private Sub CalAmtBO__ApplyChangesToParent(ByVal sender As Object, ByVal e As EventArgs) Handles CalAmtBO_.ApplyChangesToParent
        MapScreenControls(CalAmtBO_)
    End Sub

    Private Sub SetCalcButtonImage()
        ' Reads the calculator's Total. A Total of 0 shows the blank image; any other value,
        ' negative included, shows the calculator mark.
        btnCalc.Image = If(CalAmtBO_.Total = 0, My.Resources.Main.imgBlank, My.Resources.Main.imgOpen2)
    End Sub
End Class
