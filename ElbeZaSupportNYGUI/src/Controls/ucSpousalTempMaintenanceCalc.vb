' A Windows Forms user control that shows the temporary maintenance worksheet by binding its text
' boxes, numeric editors, labels and checkbox to properties of a worksheet object and of the
' spousal support object it holds. The constructor keeps both objects, and MapScreenControls
' rebuilds every binding whenever RefreshControl is called or the support object raises
' SupportSheetNeedRefresh. The agreed amount editor is read-only unless the parties are marked as
' agreed, a rule applied both when bindings are built and whenever the checkbox changes.
Option Explicit On
Option Strict On

Imports ElbeZa.SupportNY.GUI.Utility
Imports ElbeZa.SupportNY.GUI.Reports
Imports ElbeZa.SupportNY.BO

Namespace Controls
Public Class ucSpousalTempMaintenanceCalc
    Implements ISupportNYControl

    ''' <summary>
    ''' Declared WithEvents so the SupportSheetNeedRefresh handler below is wired to whichever
    ''' object this field holds.
    ''' </summary>
    Private WithEvents SpousalSupportBO_ As SpousalSupport

    Private WorksheetBO_ As SpousalWS

    Public Sub New(ByVal WorksheetBO As SpousalWS)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        WorksheetBO_ = WorksheetBO
        ' This field is assigned only here, so a later replacement of the worksheet's
        ' SpousalSupportBO is not picked up by this control.
        SpousalSupportBO_ = WorksheetBO.SpousalSupportBO

    End Sub

    Public Sub RefreshControl() Implements ISupportNYControl.RefreshControl
        MapScreenControls()
    End Sub

    Private Sub MapScreenControls()
        ' With txtTempPayor
        With txtTempPayor
            ' Each block clears first because MapScreenControls runs on every refresh, and
            ' WinForms rejects a second binding on the same control property.
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_, "TempMaintenancePayor")
        End With


        ' With unePayorIncome
        With unePayorIncome
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "PayorIncome")
        End With


        ' With uneReceiverIncome
        With uneReceiverIncome
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "ReceiverIncome")
        End With

        ' With uneL3Amt
        With uneL3Amt
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "L3Value")
        End With

        ' With uneL4Amt
        With uneL4Amt
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "L4Value")
        End With

        ' With uneL5Amt
        With uneL5Amt
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "L5Value")
        End With

        ' With uneTotalIncome
        With uneTotalIncome
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "TotalIncome")
        End With


        ' With uneL7Amt
        With uneL7Amt
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "L7Value")
        End With


        ' With uneL8Amt
        With uneL8Amt
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "L8Value")
        End With


        ' With uneCalcGuideAmtLine9
        With uneCalcGuideAmtLine9
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "CalculatedGuidelineAmount")
        End With

        ' With unePayorIncomeLine10
        With unePayorIncomeLine10
            .DataBindings.Clear()
            ' PayorIncome is shown again here, so this editor and unePayorIncome always display
            ' the same value.
            .DataBindings.Add("Text", SpousalSupportBO_, "PayorIncome")
        End With


        ' With uneCalcGuideAmtLine11
        With uneCalcGuideAmtLine11
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "CalculatedGuidelineAmount")
        End With

        ' With uneL12Amt
        With uneL12Amt
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "L12Value")
        End With


        ' With lblLowIncomeMsg
        With lblLowIncomeMsg
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "LowIncomeAdjustmentApplicable")
        End With


        ' With unePayorIncomeLine13
        With unePayorIncomeLine13
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "LIAdjustedPayorIncome")
        End With


        ' With lblSelfSupportReserveAmt
        With lblSelfSupportReserveAmt
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "SelfSupportReserveAmount")
        End With


        ' With uneLMaxAward
        With uneLMaxAward
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "MaximumAllowedAward")
        End With


        ' With uneTempMaintSuppAmt
        With uneTempMaintSuppAmt
            .DataBindings.Clear()
            .DataBindings.Add("Text", SpousalSupportBO_, "TemporaryMaintenanceSupportAward")
        End With


        ' With txtNotes
        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_, "MaintenanceNote")
        End With


        With chkAgreement
            .DataBindings.Clear()
            ' OnPropertyChanged writes the checkbox back to ArePartiesAgreed as soon as it is
            ' clicked, rather than waiting for validation.
            .DataBindings.Add("Checked", WorksheetBO_, "ArePartiesAgreed", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneAgreedAmt
            .DataBindings.Clear()
            ' The binding targets the AgreedAmount object itself, so if the worksheet swaps in a
            ' new AgreedAmount, the next refresh rebinds to the new object.
            .DataBindings.Add("Text", WorksheetBO_.AgreedAmount, "Amount")
        End With
        ' Sets the starting read-only state from the worksheet, and the CheckedChanged handler
        ' keeps it in step afterwards.
        uneAgreedAmt.ReadOnly = Not WorksheetBO_.ArePartiesAgreed

    End Sub

    Private Sub SpousalSupportBO__SupportSheetNeedRefresh() Handles SpousalSupportBO_.SupportSheetNeedRefresh
        ' Any change the support object reports triggers a full rebind of every control, not just
        ' the affected ones.
        MapScreenControls()
    End Sub

    Private Sub chkAgreement_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAgreement.CheckedChanged
        ' Reads the checkbox directly, so the editor unlocks at once without depending on when the
        ' binding updates the worksheet.
        uneAgreedAmt.ReadOnly = Not chkAgreement.Checked
    End Sub
End Class
End Namespace
