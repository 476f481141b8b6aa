' Binds this control's note, payor and net-income fields to a spousal worksheet and to its
' plaintiff and defendant. The worksheet comes in through the constructor. Nothing is bound until
' RefreshControl runs MapScreenControls, and each refresh rebuilds every binding.
Option Strict On
Option Explicit On

Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.GUI.MDIParent

Namespace Controls
Public Class ucWsFinancials
    Implements ISupportNYControl

#Region " Properties "

    Private WithEvents WorkSheetBO_ As SpousalWS
    Private PlaintiffBO_, DefendantBO_ As Party

#End Region
#Region " Constructors "

    ''' <summary>
    ''' Only stores the worksheet, so the fields stay unbound until RefreshControl is called.
    ''' </summary>
    Public Sub New(ByVal WorksheetBO As SpousalWS)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.WorkSheetBO_ = WorksheetBO
    End Sub

#End Region
#Region " Overridable Methods "

#End Region
#Region " ISupportNYControl Interface Implementation "

    Public Sub RefreshControl() Implements ISupportNYControl.RefreshControl
        Me.MapScreenControls()
    End Sub

#End Region
#Region " Private Methods "

    Private Sub MapScreenControls()

        ' The parties are read again on each refresh, so the bindings follow whatever party
        ' objects the worksheet holds at that moment.
        PlaintiffBO_ = WorkSheetBO_.Plaintiff
        DefendantBO_ = WorkSheetBO_.Defendant

        With Me.txtNotes            ' Notes
            ' Clearing first is needed because WinForms rejects a second binding on the same
            ' "Text" property when the control is refreshed again.
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorkSheetBO_, "Notes")
        End With

        With Me.txtTempPayor        ' Temp. Maintenance Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorkSheetBO_, "TempMaintenancePayor")
        End With

        With Me.uneIncome_Total_F   ' Net Income - Plaintiff
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffBO_, "NetIncome")
        End With

        With Me.uneIncome_Total_M   ' Net Income - Defendant
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantBO_, "NetIncome")
        End With

    End Sub

#End Region
End Class
End Namespace
