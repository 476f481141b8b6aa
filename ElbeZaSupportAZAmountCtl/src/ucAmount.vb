Imports ElbeZa.SupportAZ.BO
Imports Infragistics.Win.UltraWinEditors

''' <summary>
''' An amount editor bound to one SupportAZAmount (an amount with a TBD flag, no per-period parts).
''' </summary>
Public Class ucAmount
    Inherits System.Windows.Forms.UserControl

#Region " Fields "
    Private ShowCalc_ As Boolean = False
    Private ShowHelp_ As Boolean = True
    Friend WithEvents uneAmount As New UltraNumericEditor
    Friend WithEvents chkTBD As New CheckBox
#End Region

    Public Sub New()
        ' Nullable lets a missing Amount show as empty rather than zero, and the NullText set in
        ' chkTBD_CheckedChanged fills that empty display.
        uneAmount.Nullable = True
        uneAmount.FormatString = "#,##0"
        ' The mask takes an optional minus sign and up to ten digits, so only whole amounts can be
        ' typed.
        uneAmount.MaskInput = "-nnnnnnnnnn"
        uneAmount.Dock = DockStyle.Fill
        ' Hidden, so TBD changes only through its binding, yet its CheckedChanged still switches
        ' the editor.
        chkTBD.Visible = False
        Controls.AddRange(New Control() {uneAmount, chkTBD})
        Size = New Size(103, 21)
    End Sub

    ''' <summary>An amount without per-period parts has no calculator; the setting is only kept.</summary>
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
    ''' Clearing first lets the control be rebound to another amount without stacking bindings. TBD
    ''' writes back on every change, while Amount uses the default update mode.
    ''' </summary>
    Public Sub MapScreenControls(ByVal objAmt As SupportAZAmount)
        With uneAmount
            .DataBindings.Clear()
            .DataBindings.Add("Value", objAmt, "Amount")
        End With
        With chkTBD
            .DataBindings.Clear()
            .DataBindings.Add("Checked", objAmt, "TBD", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    ''' <summary>
    ''' With TBD checked, the editor is disabled and a null amount shows Unknown.
    ''' </summary>
    Private Sub chkTBD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkTBD.CheckedChanged
        uneAmount.Enabled = Not chkTBD.Checked
        uneAmount.NullText = If(chkTBD.Checked, "Unknown", "")
    End Sub

    ''' <summary>
    ''' Runs on GotFocus, so typing replaces the whole amount.
    ''' </summary>
    Private Sub uneAmount_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles uneAmount.GotFocus
        uneAmount.SelectAll()
    End Sub
End Class
