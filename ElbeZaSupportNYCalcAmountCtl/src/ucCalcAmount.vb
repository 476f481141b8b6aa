' A user control that edits an amount and a to-be-determined flag, both data-bound to a
' SupportNYCalcAmount business object, and offers a button that opens a calculation dialog on that
' same object. MapScreenControls must be called before the calculate button is used, because it
' stores the object that the dialog and the button-image logic read. When the object raises
' ApplyChangesToParent, the control rebinds itself, so values entered in the dialog reach the
' screen.
Imports System.Windows.Forms

Public Class ucCalcAmount
    Private ShowHelp_ As Boolean = True

    ''' <summary>
    ''' Declared WithEvents so the ApplyChangesToParent handler below fires for whichever object
    ''' MapScreenControls last assigned.
    ''' </summary>
    Private WithEvents CalAmtBO_ As ElbeZa.SupportNY.BO.SupportNYCalcAmount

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
            If ShowHelp_ <> Value Then
                ShowHelp_ = Value
            End If
        End Set
    End Property

    Private Sub uneAmount_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneAmount.AfterEnterEditMode

    End Sub
    Private Sub uneAmount_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneAmount.AfterExitEditMode

    End Sub

    Public Sub MapScreenControls(ByVal objCalcAmt As ElbeZa.SupportNY.BO.SupportNYCalcAmount)
        CalAmtBO_ = objCalcAmt

        ' Clearing existing bindings first lets this method run repeatedly, including from the
        ' ApplyChangesToParent handler, without adding a second binding to the same property.
        With uneAmount
            .DataBindings.Clear()
            .DataBindings.Add("Value", objCalcAmt, "Amount")
        End With
        With chkTBD
            .DataBindings.Clear()
            ' OnPropertyChanged pushes a tick straight into TBD, whereas the amount binding writes
            ' back only under the default update mode.
            .DataBindings.Add("Checked", objCalcAmt, "TBD", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        SetCalcButtonImage()
    End Sub
   
    Public Sub SetControlDisableColor(ByVal BackColor As Color, ByVal ForeColor As Color)
        With uneAmount.Appearance
            .BackColorDisabled = BackColor
            .ForeColorDisabled = ForeColor
        End With
    End Sub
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
        ' Disabling the whole control also disables every child, whatever the individual settings
        ' above.
        Me.Enabled = Not bReadOnly
    End Sub
    Public Sub ClearAmout()
        uneAmount.Value = 0
    End Sub

    Private Sub chkTBD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTBD.CheckedChanged
        ' While TBD is ticked the amount cannot be edited, and an empty value displays as
        ' "Unknown".
        uneAmount.Enabled = Not chkTBD.Checked
        If chkTBD.Checked Then
            uneAmount.NullText = "Unknown"
        Else
            uneAmount.NullText = ""
        End If
    End Sub

    Private Sub uneAmount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneAmount.GotFocus
        ' Selecting all text on focus means typing replaces the old amount instead of appending to
        ' it.
        uneAmount.SelectAll()
    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        Dim Dialog As frmCalcAmount = Nothing
        Try
            Dialog = New frmCalcAmount(CalAmtBO_)

            With Dialog
                .ShowDialog()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Dialog IsNot Nothing Then
                ' Disposal happens here because a form shown with ShowDialog is not disposed when
                ' it closes.
                Dialog.Dispose()
            End If
        End Try
    End Sub

   
    Private Sub CISCalAmtBO__ApplyChangesToParent(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalAmtBO_.ApplyChangesToParent
        MapScreenControls(CalAmtBO_)
    End Sub

    Private Sub SetCalcButtonImage()
        ' A zero Total shows a blank image and any other Total shows the open image.
        If CalAmtBO_.Total = 0 Then
            btnCalc.Image = My.Resources.Main.imgBlank
        Else
            btnCalc.Image = My.Resources.Main.imgOpen2
        End If
    End Sub

    Private Sub ucCalcAmount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
