Imports Infragistics.Win.UltraWinEditors

''' <summary>
''' An amount editor bound to one SupportNYNumericAmount (a per-period part of an amount, or a
''' worksheet line).
''' </summary>
Public Class ucNumericAmtCtl
    Inherits System.Windows.Forms.UserControl

#Region " Fields "
    Private WithEvents uneAmount As New UltraNumericEditor
#End Region

    Public Sub New()
        uneAmount.Dock = DockStyle.Fill
        uneAmount.Nullable = True
        ' Shown with thousands separators and no decimals; the mask allows a leading minus and up
        ' to ten digits, and Nullable lets the editor stay empty.
        uneAmount.FormatString = "#,##0"
        uneAmount.MaskInput = "-nnnnnnnnnn"
        Controls.Add(uneAmount)
        Size = New Size(87, 21)
    End Sub

    Public Sub MapScreenControls(ByVal objNumAmt As ElbeZa.SupportNY.BO.SupportNYNumericAmount)
        With uneAmount
            ' Clearing first lets MapScreenControls be called again to rebind to another amount,
            ' because adding a second binding on Value would throw.
            .DataBindings.Clear()
            .DataBindings.Add("Value", objNumAmt, "Amount")
        End With
    End Sub

    Public Sub SetControlDisableColor(ByVal BackColor As Color, ByVal ForeColor As Color)
        With uneAmount.Appearance
            .BackColorDisabled = BackColor
            .ForeColorDisabled = ForeColor
        End With
    End Sub

    Public Sub SetControlSize(ByVal Width As Integer, ByVal Height As Integer)
        Me.Size = New Size(Width, Height)
    End Sub

    Private Sub uneAmount_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles uneAmount.GotFocus
        ' Selecting everything on focus makes typing replace the amount rather than insert into
        ' it.
        uneAmount.SelectAll()
    End Sub
End Class
