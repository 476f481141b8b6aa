Imports Infragistics.Win.UltraWinEditors

Namespace Global.CISAmountCtl

    ''' <summary>
    ''' An amount box with a TBD ("unknown") check box, bound to a BO.CISAmount: ucCalcAmount
    ''' without the calculator.
    ''' </summary>
    Public Class ucAmount
        Inherits System.Windows.Forms.UserControl

#Region " Fields "
        Private WithEvents uneAmount As New UltraNumericEditor
        Friend WithEvents chkTBD As New CheckBox
        Private ShowCalc_ As Boolean = False
        Private ShowHelp_ As Boolean = True
#End Region

        ''' <summary>
        ''' The layout is built in code: a nullable amount box that starts empty, so an unset Amount
        ''' shows blank rather than 0. The mask allows a leading minus and up to seven digits, and
        ''' the format shows whole numbers with thousands separators.
        ''' </summary>
        Public Sub New()
            uneAmount.SetBounds(2, 2, 80, 23)
            uneAmount.FormatString = "#,##0;-#,##0"
            uneAmount.MaskInput = "-n,nnn,nnn"
            uneAmount.Nullable = True
            uneAmount.Value = Nothing
            ' The TBD box sits just right of the amount box, and with TabStop off, tabbing moves
            ' past it.
            chkTBD.SetBounds(86, 5, 15, 14)
            chkTBD.TabStop = False
            Controls.Add(uneAmount)
            Controls.Add(chkTBD)
            Size = New Size(105, 27)
        End Sub

        ''' <summary>Kept for the forms that set it; this box has no calculator.</summary>
        Public Property ShowCalc() As Boolean
            Get
                Return ShowCalc_
            End Get
            Set(ByVal Value As Boolean)
                ShowCalc_ = Value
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

        ''' <summary>
        ''' Clearing before Add lets this run again with another object, because a second binding on
        ''' the same property throws. TBD is written as soon as the box is ticked, while Amount uses
        ''' the default mode and is written on validation.
        ''' </summary>
        Public Sub MapScreenControls(ByVal objCISAmt As ElbeZa.CIS.BO.CISAmount)
            uneAmount.DataBindings.Clear()
            uneAmount.DataBindings.Add("Value", objCISAmt, "Amount")
            chkTBD.DataBindings.Clear()
            chkTBD.DataBindings.Add("Checked", objCISAmt, "TBD", False, DataSourceUpdateMode.OnPropertyChanged)
        End Sub

        Public Sub SetControlColor(ByVal BackColor As Color, ByVal ForeColor As Color)
            uneAmount.Appearance.BackColor = BackColor
            uneAmount.Appearance.ForeColor = ForeColor
        End Sub

        ''' <summary>
        ''' While TBD is ticked, the amount box is disabled and shows "Unknown" in place of a
        ''' Nothing value. Unticking enables it again with blank null text.
        ''' </summary>
        Private Sub chkTBD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkTBD.CheckedChanged
            uneAmount.Enabled = Not chkTBD.Checked
            uneAmount.NullText = If(chkTBD.Checked, "Unknown", "")
        End Sub

        ''' <summary>
        ''' Enter commits the typed value to Amount at once. Before MapScreenControls there is no
        ''' Value binding, so nothing happens.
        ''' </summary>
        Private Sub uneAmount_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles uneAmount.KeyDown
            If e.KeyCode = Keys.Enter AndAlso uneAmount.DataBindings("Value") IsNot Nothing Then uneAmount.DataBindings("Value").BindingManagerBase.EndCurrentEdit()
        End Sub

    End Class

End Namespace

Namespace Global.CISNumericAmountCtl

    ''' <summary>
    ''' An amount box bound to a BO.CISNumericAmount (one period of the amount calculator).
    ''' </summary>
    Public Class ucNumericAmount
        Inherits System.Windows.Forms.UserControl

#Region " Fields "
        Private WithEvents uneAmount As New UltraNumericEditor
#End Region

        ''' <summary>
        ''' This is the same editor setup without a TBD box. It sits at the left edge and is wider,
        ''' at 90 pixels.
        ''' </summary>
        Public Sub New()
            uneAmount.SetBounds(0, 2, 90, 23)
            uneAmount.FormatString = "#,##0;-#,##0"
            uneAmount.MaskInput = "-n,nnn,nnn"
            uneAmount.Nullable = True
            uneAmount.Value = Nothing
            Controls.Add(uneAmount)
        End Sub

        ''' <summary>
        ''' Bindings are cleared first so a repeat call does not add a duplicate binding, which
        ''' would throw.
        ''' </summary>
        Public Sub MapScreenControls(ByVal objAmt As ElbeZa.CIS.BO.CISNumericAmount)
            uneAmount.DataBindings.Clear()
            uneAmount.DataBindings.Add("Value", objAmt, "Amount")
        End Sub

        ''' <summary>
        ''' Enter pushes the edit into Amount without waiting for focus to leave. With no binding
        ''' yet, the key is ignored.
        ''' </summary>
        Private Sub uneAmount_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles uneAmount.KeyDown
            If e.KeyCode = Keys.Enter AndAlso uneAmount.DataBindings("Value") IsNot Nothing Then uneAmount.DataBindings("Value").BindingManagerBase.EndCurrentEdit()
        End Sub

    End Class

End Namespace
