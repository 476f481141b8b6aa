' Provides an amount entry control bound to a CISCalcAmount business object: a numeric editor for
' Amount, a TBD check box and a calculator button. MapScreenControls must run first, since it
' stores the object, binds both editors and sets the button image from the object's Total. The
' calculator button opens a modal frmAmountCalc on that same object and then refreshes the image.
' When the object raises ApplyChangesToParent, the control rebinds everything through
' MapScreenControls. Pressing Enter in the amount editor commits the typed value to the object.
Imports Infragistics.Win.UltraWinEditors

Public Class ucCalcAmount

#Region "Members"
    Private ShowHelp_ As Boolean = True
    ''' <summary>
    ''' WithEvents lets this control handle ApplyChangesToParent. The field stays Nothing until
    ''' MapScreenControls assigns it, so the calculator button and the image logic need that call
    ''' first.
    ''' </summary>
    Private WithEvents CISCalAmtBO_ As ElbeZa.CIS.BO.CISCalcAmount
#End Region

#Region "Properties"
    ''' <summary>
    ''' Has no backing field: it reads and writes the button's Visible flag directly.
    ''' </summary>
    Public Property ShowCalc() As Boolean
        Get
            Return btnCalc.Visible
        End Get
        Set(ByVal Value As Boolean)
            btnCalc.Visible = Value
        End Set
    End Property

    Public Property ShowHelp() As Boolean
        Get
            Return ShowHelp_
        End Get
        Set(ByVal Value As Boolean)
            If ShowHelp_ = Value Then
                Exit Property
            End If

            ShowHelp_ = Value
        End Set
    End Property
#End Region

#Region "Class Events"
    Private Sub uneAmount_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneAmount.AfterEnterEditMode
    End Sub

    Private Sub uneAmount_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneAmount.AfterExitEditMode
    End Sub
#End Region

#Region "Methods"
    '-------------------------------------------------------------------
    ' Name: MapScreenControls
    ' Abstract: This method associate the CalcAmount Textbox with objCISCalcAmt.Amount
    '-------------------------------------------------------------------
    Public Sub MapScreenControls(ByVal objCISCalcAmt As ElbeZa.CIS.BO.CISCalcAmount)
        ' Stored before SetCalcButtonImage runs at the end of this method, because that method
        ' reads Total from this field.
        CISCalAmtBO_ = objCISCalcAmt

        With uneAmount
            ' Clearing first lets this method run again, as the ApplyChangesToParent handler does,
            ' without adding a second binding for the same property. WinForms rejects a duplicate
            ' binding with an exception.
            .DataBindings.Clear()
            .DataBindings.Add("Value", objCISCalcAmt, "Amount")
        End With

        With chkTBD
            .DataBindings.Clear()
            ' OnPropertyChanged writes TBD to the object as soon as the box toggles. Amount uses
            ' the default mode, so its value reaches the object only on validation or when Enter
            ' forces EndCurrentEdit.
            .DataBindings.Add("Checked", objCISCalcAmt, "TBD", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        SetCalcButtonImage()
    End Sub

    '----------------------------------------------------------------------------
    'Name: SetControlDisableColor
    'Abstract: This method sets the disabled background and forecolor of control
    '----------------------------------------------------------------------------
    Public Sub SetControlDisableColor(ByVal BackColor As Color, ByVal ForeColor As Color)
        With uneAmount.Appearance
            .BackColorDisabled = BackColor
            .ForeColorDisabled = ForeColor
        End With
    End Sub

    '----------------------------------------------------------------------------
    'Name: SetControlColor
    'Abstract: This method Sets control's background and forecolor
    '----------------------------------------------------------------------------
    Public Sub SetControlColor(ByVal BackColor As Color, ByVal ForeColor As Color)
        With uneAmount.Appearance
            .BackColor = BackColor
            .ForeColor = ForeColor
        End With
    End Sub

    Public Sub SetReadOnly(ByVal bReadOnly As Boolean)
        uneAmount.ReadOnly = bReadOnly
        btnCalc.Enabled = Not bReadOnly
        chkTBD.Enabled = Not bReadOnly
        uneAmount.TabStop = Not bReadOnly
        ' Disabling the whole control also makes its child controls unusable, whatever their own
        ' Enabled values are.
        Me.Enabled = Not bReadOnly
    End Sub

    '--------------------------------------------------------
    ' Change the Calculator coin image:
    ' - A blank coin indicate no detals entered (original image).
    ' - The partially filled coin indicate at least 1 detail filled in (new image).
    '--------------------------------------------------------
    Private Sub SetCalcButtonImage()
        ' A Total of 0 shows the blank coin. Any other value, such as 12.5 or a negative amount,
        ' shows imgOpen2.
        If CISCalAmtBO_.Total = 0 Then
            btnCalc.Image = My.Resources.Main.imgBlank
        Else
            btnCalc.Image = My.Resources.Main.imgOpen2
        End If
    End Sub

#End Region

#Region "Class Events"
    Private Sub chkTBD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTBD.CheckedChanged
        ' While TBD is checked, the amount editor is disabled and shows "Unknown" whenever its
        ' value is null.
        uneAmount.Enabled = Not chkTBD.Checked

        If chkTBD.Checked Then
            uneAmount.NullText = "Unknown"
        Else
            uneAmount.NullText = ""
        End If
    End Sub

    Private Sub uneAmount_Enter( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) _
        Handles uneAmount.GotFocus
        ' Wired to GotFocus, despite the handler's name. Selecting all the text means typing
        ' replaces the old amount.
        uneAmount.SelectAll()
    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        Try
            'Calc Amount window doesn't refresh if no detail is added

            Using objfrmAmountCalc As New frmAmountCalc(CISCalAmtBO_)
                ' The dialog is modal and works on the same business object, so its edits are
                ' already in CISCalAmtBO_ when it closes. Using disposes the form afterwards.
                objfrmAmountCalc.ShowDialog()
            End Using
            ' Total may have changed in the dialog. This line runs only if creating or showing the
            ' dialog did not throw.
            SetCalcButtonImage()

        Catch ex As Exception
            ' Any exception from the dialog is shown to the user, and the image refresh is
            ' skipped.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CISCalAmtBO__ApplyChangesToParent( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) _
        Handles CISCalAmtBO_.ApplyChangesToParent
        ' Rebinding makes the editors show the object's new values and also updates the button
        ' image.
        MapScreenControls(CISCalAmtBO_)
    End Sub

#End Region

    Private Sub uneAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uneAmount.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim dbind As Binding = Nothing
                ' Item returns Nothing when no Value binding exists, for example before
                ' MapScreenControls has run.
                dbind = uneAmount.DataBindings.Item("Value")
                If Not (dbind Is Nothing) Then
                    ' EndCurrentEdit pushes the editor's current value into Amount without the
                    ' user leaving the field.
                    dbind.BindingManagerBase.EndCurrentEdit()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
End Class
