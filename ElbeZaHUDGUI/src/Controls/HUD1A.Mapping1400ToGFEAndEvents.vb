' Binds HUD1A's 1400, 1500 and 1600 group controls, plus the GFE manual-print checkboxes, to group
' objects read from CaseManager_.PurchaseBO, and handles the binders that tie each date picker's
' checkbox to a "date exists" flag. Each Map method first stores the group object in a field, then
' clears and re-adds every control's bindings. Because of that, the UserNeedRefresh handlers can
' rerun the same Map method whenever a group asks for it without doubling bindings. The Format and
' Parse handlers keep a date string in the group object in step with the picker. Format shows
' today's date when no date exists, and Parse writes the short-date text of DateTime.MinValue when
' the picker is unchecked. The 1100 handlers move an amount editor between two positions on the
' form, depending on an include checkbox.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports ElbeZa.HUD.BO
Imports Infragistics.Win.UltraWinGrid

Imports ElbeZa.HUD.BO.HUD1And1A
Imports ElbeZa.HUD.Documents
Imports ElbeZa.HUD.Print
Imports ElbeZa.HUD.ExportToQB
Imports ElbeZa.HUD.CheckPrint

Namespace Controls
    Partial Public Class HUD1A
        Inherits System.Windows.Forms.UserControl
        Implements IHudRefControl

#Region " Maping with BO "

#Region " Map Group 1400 Screen Controls "
        Private Sub MapGrp1400ScreenControls()
            ' The field is set before any binding is made because the closing-date Format and
            ' Parse handlers read and write grp1400BO_ directly. If this ran last, those handlers
            ' would use the group object from the previous mapping.
            grp1400BO_ = CaseManager_.PurchaseBO.Group1400

            With uce1400Amt_B
                ' Clearing first matters because this method runs again on every UserNeedRefresh.
                ' WinForms throws an ArgumentException when a second binding targets a property
                ' that is already bound.
                .DataBindings.Clear()
                ' This uses the three-argument Add, so the defaults apply: no formatting, and the
                ' source is updated on validation. The amount is written to BorrowerAmt when the
                ' editor loses focus, not on each keystroke.
                .DataBindings.Add("Value", grp1400BO_, "BorrowerAmt")
            End With

            ' The second editor is bound to the same BorrowerAmt property. Both controls always
            ' show one value, and an edit in either one reaches the other through the shared data
            ' source.
            With uce1602Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1400BO_, "BorrowerAmt")
            End With

            With txtBorrower1
                .DataBindings.Clear()
                ' OnPropertyChanged pushes each change of Text into BorrowerName1 at once. A value
                ' read from the group object right after typing is therefore already current, with
                ' no need to leave the field first.
                .DataBindings.Add("Text", grp1400BO_, "BorrowerName1", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txtBorrower2
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1400BO_, "BorrowerName2", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txtSellerAgent
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1400BO_, _
                    "SettlementAgent", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1400Print
                .DataBindings.Clear()
                ' The Checked state goes straight into the group object's PrintCertficate
                ' property, spelled as it stands. A rename on the object would break this binding
                ' without any compile error, because the member is named by a string.
                .DataBindings.Add("Checked", grp1400BO_, _
                    "PrintCertficate", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With dtpClosingDate
                .DataBindings.Clear()
                ' The binding is kept in a field so that the dtClosingDtCheckBinder_Format and
                ' _Parse handlers attached through Handles apply to it. Each run of this method
                ' builds a new Binding, and assigning it to the field moves those handlers onto
                ' the new instance.
                dtClosingDtCheckBinder = New Binding("Checked", grp1400BO_, "ClosingDateExists", False, _
                DataSourceUpdateMode.OnPropertyChanged)
                ' Only the Checked state is bound to ClosingDateExists. The picker's date is set
                ' as a side effect in the Format handler and sent back in the Parse handler, so
                ' the date value has no binding of its own.
                .DataBindings.Add(dtClosingDtCheckBinder)
            End With

        End Sub

#End Region

#Region " Map Group 1500 Controls "
        Private Sub MapGrp1500ScreenControls()
            ' The field must be assigned before the five helper calls, because each helper reads
            ' grp1500BO_.LineN. Moving this line down would bind the helpers to the previous group
            ' object, or to Nothing on the first run.
            grp1500BO_ = CaseManager_.PurchaseBO.Group1500
            Map1501To1503ScreenControls()
            Map1504To1506ScreenControls()
            Map1507To1509ScreenControls()
            Map1510To1512ScreenControls()
            Map1513To1516ScreenControls()

            ' The same TotalDisbursedAmount is shown in two editors. Both use OnPropertyChanged,
            ' so a change in either one is written to the group object immediately.
            With uce1520Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_, "TotalDisbursedAmount", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1603Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_, "TotalDisbursedAmount", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub

        Private Sub Map1501To1503ScreenControls()
            With txt1501Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line1, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1501Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line1, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' The amount editor writes to the line's BorrowerAmt. Whether that flows into
            ' TotalDisbursedAmount depends on the group object, so this method does not rebind the
            ' total editors.
            With uce1501Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line1, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1501Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line1, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1502Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line2, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1502Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line2, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1502Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line2, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1502Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line2, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1503Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line3, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1503Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line3, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1503Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line3, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1503Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line3, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

        End Sub

        Private Sub Map1504To1506ScreenControls()
            With txt1504Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line4, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1504Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line4, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1504Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line4, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1504Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line4, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1505Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line5, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1505Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line5, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1505Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line5, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1505Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line5, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1506Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line6, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1506Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line6, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1506Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line6, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1506Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line6, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

        End Sub

        Private Sub Map1507To1509ScreenControls()
            With txt1507Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line7, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1507Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line7, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1507Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line7, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1507Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line7, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1508Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line8, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1508Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line8, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1508Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line8, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1508Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line8, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1509Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line9, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1509Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line9, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1509Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line9, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1509Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line9, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

        End Sub

        Private Sub Map1510To1512ScreenControls()
            With txt1510Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line10, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1510Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line10, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1510Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line10, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1510Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line10, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1511Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line11, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1511Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line11, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1511Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line11, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1511Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line11, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1512Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line12, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1512Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line12, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1512Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line12, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1512Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line12, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

        End Sub

        Private Sub Map1513To1516ScreenControls()
            With txt1513Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line13, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1513Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line13, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1513Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line13, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1513Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line13, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1514Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line14, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1514Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line14, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1514Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line14, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1514Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line14, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1515Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line15, "Description", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1515Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1500BO_.Line15, "Payor", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1515Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line15, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1515Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1500BO_.Line15, "Net", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With uce1516To19Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1500BO_.Line16, "BorrowerAmt", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With


        End Sub

#End Region

        ''' <summary>
        ''' Binds the three 1600-group amounts (loan amount, cash paid by the borrower, and amount
        ''' to the borrower), each written back on every property change.
        ''' </summary>
        Private Sub MapGrp1600ScreenControls()
            grp1600BO_ = CaseManager_.PurchaseBO.Group1600

            With uceLoanAmt
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1600BO_, "LoanAmount", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uceChkCashFromBorro
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1600BO_, "BorrowerPaidAmount", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uceAmtTo_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1600BO_, "AmountToBorrower", _
                    False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub

        ''' <summary>
        ''' Unlike the other Map methods, this one sets chkManualGfe_ directly instead of binding
        ''' it. Later clicks on that checkbox are therefore not written back to AutoGFEPrint by this
        ''' method.
        ''' </summary>
        Private Sub MapGFEScreenControl()
            grpGFEBO_ = CaseManager_.PurchaseBO.GroupGFE

            ' GFE
            Dim boolChecked As Boolean = Not grpGFEBO_.AutoGFEPrint

            With chkManualGfe_
                ' The checkbox is both checked and shown only when AutoGFEPrint is False. When
                ' AutoGFEPrint is True, it is hidden and unchecked.
                .Checked = boolChecked
                .Visible = boolChecked
            End With

            ' ResetGfeTabs runs after chkManualGfe_ has been updated. Anything it reads from that
            ' checkbox already reflects the current GFE object.
            ResetGfeTabs()

            With chkManualCompare
                ' ManualCompare is the only GFE property bound here. Clearing first keeps repeated
                ' mapping from binding Checked twice.
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grpGFEBO_, _
                    "ManualCompare", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

        End Sub

        ' On the Settlement Agent screen we must display a date for the Sett & Funding fields
        ' even though no date has yet been entered
        Private Sub dtSettleDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSettleDtCheckBinder.Format
            ' The handler leaves e untouched, so Checked still gets the SettlementDateExists
            ' value. The handler only sets the picker's date as a side effect.
            If grpSettlementBO_.SettlementDateExists Then
                ' SettlementDate holds a date as text, so CDate parses it with the current
                ' culture. Text that does not parse as a date raises InvalidCastException.
                dtpSettlementDate.Value = CDate(grpSettlementBO_.SettlementDate)
            Else
                ' Going through ToShortDateString and CDate drops the time of day, so the picker
                ' shows today at midnight when no settlement date exists yet.
                dtpSettlementDate.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub

        Private Sub dtSettleDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSettleDtCheckBinder.Parse
            ' Parse fires when Checked is pushed back to the group object, and with
            ' OnPropertyChanged that happens on every toggle. The date string is written first,
            ' and then the unchanged e.Value sets SettlementDateExists.
            If dtpSettlementDate.Checked Then
                grpSettlementBO_.SettlementDate = dtpSettlementDate.Value.ToShortDateString
            Else
                ' An unchecked picker stores the short-date text of DateTime.MinValue rather than
                ' an empty string. Code reading SettlementDate must treat that text as "no date",
                ' since it still parses as a valid date.
                grpSettlementBO_.SettlementDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' Works like the settlement-date Format handler, but for the funding date. It shows the
        ''' stored FundingDate when FundingDateExists is set, and today's date otherwise.
        ''' </summary>
        Private Sub dtFundDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtFundDtCheckBinder.Format
            If grpSettlementBO_.FundingDateExists Then
                dtpFundingDate.Value = CDate(grpSettlementBO_.FundingDate)
            Else
                dtpFundingDate.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub

        ''' <summary>
        ''' When checked, the picker's date is written as short-date text in the current culture.
        ''' When unchecked, MinValue's short-date text goes into FundingDate, and the unchanged
        ''' e.Value then updates the funding flag.
        ''' </summary>
        Private Sub dtFundDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtFundDtCheckBinder.Parse
            If dtpFundingDate.Checked Then
                grpSettlementBO_.FundingDate = dtpFundingDate.Value.ToShortDateString
            Else
                grpSettlementBO_.FundingDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' Reads from Line1DatesRate of the 900 group, so grp900BO_ must already be assigned before
        ''' this binder formats. Otherwise the property access fails on Nothing.
        ''' </summary>
        Private Sub dt901FromCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt901FromCheckBinder.Format
            If grp900BO_.Line1DatesRate.FromDateExists Then
                dtp901From.Value = CDate(grp900BO_.Line1DatesRate.FromDate)
            Else
                dtp901From.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub

        ''' <summary>
        ''' Keeps the line-901 start date in step with the picker's checkbox, using the same
        ''' MinValue text as the empty marker as the other date binders.
        ''' </summary>
        Private Sub dt901FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt901FromCheckBinder.Parse
            If dtp901From.Checked Then
                grp900BO_.Line1DatesRate.FromDate = dtp901From.Value.ToShortDateString
            Else
                grp900BO_.Line1DatesRate.FromDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub


        ''' <summary>
        ''' Same pattern for the line-901 end date. If ToDateExists is false, the picker displays
        ''' today but the stored ToDate is left as it is.
        ''' </summary>
        Private Sub dt901ToCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt901ToCheckBinder.Format
            If grp900BO_.Line1DatesRate.ToDateExists Then
                dtp901To.Value = CDate(grp900BO_.Line1DatesRate.ToDate)
            Else
                dtp901To.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub

        ''' <summary>
        ''' When the To picker is unchecked, MinValue's short-date text is written to ToDate.
        ''' Leaving it unchecked therefore overwrites any earlier end date.
        ''' </summary>
        Private Sub dt901ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt901ToCheckBinder.Parse
            If dtp901To.Checked Then
                grp900BO_.Line1DatesRate.ToDate = dtp901To.Value.ToShortDateString
            Else
                grp900BO_.Line1DatesRate.ToDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' Runs whenever ClosingDateExists is pushed into the checkbox, which includes right after
        ''' MapGrp1400ScreenControls adds the binding. The picker then shows the stored closing
        ''' date, or today's date when none exists.
        ''' </summary>
        Private Sub dtClosingDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtClosingDtCheckBinder.Format
            If grp1400BO_.ClosingDateExists Then
                ' ClosingDate is text written by the Parse handler below, so it round-trips
                ' through ToShortDateString and CDate under the same culture. A change of culture
                ' between save and load could make this parse fail.
                dtpClosingDate.Value = CDate(grp1400BO_.ClosingDate)
            Else
                dtpClosingDate.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub

        Private Sub dtClosingDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtClosingDtCheckBinder.Parse
            ' Every toggle of the checkbox writes ClosingDate first. When unchecked, the value
            ' becomes MinValue's short-date text, so unchecking discards the previously entered
            ' date.
            If dtpClosingDate.Checked Then
                grp1400BO_.ClosingDate = dtpClosingDate.Value.ToShortDateString
            Else
                grp1400BO_.ClosingDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' When the purchase object reports that the allowed characters changed, the character
        ''' limits of the controls are reapplied through SetUnlimitedCharAllowed.
        ''' </summary>
        Private Sub PurchaseBO__OnCharAllowedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PurchaseBO_.OnCharAllowedChanged
            SetUnlimitedCharAllowed()
        End Sub

        ''' <summary>
        ''' Each UserNeedRefresh handler below reruns the matching Map method. That method reads the
        ''' group again from PurchaseBO and rebuilds all of its bindings.
        ''' </summary>
        Private Sub grp800BO__UserNeedRefresh() Handles grp800BO_.UserNeedRefresh
            MapGrp800ScreenControls()
        End Sub

        Private Sub grp900BO__UserNeedRefresh() Handles grp900BO_.UserNeedRefresh
            MapGrp900ScreenControls()
        End Sub

        Private Sub grp1000BO__UserNeedRefresh() Handles grp1000BO_.UserNeedRefresh
            MapGrp1000ScreenControls()
        End Sub

        Private Sub grp1100BO__UserNeedRefresh() Handles grp1100BO_.UserNeedRefresh
            MapGrp1100ScreenControls()
        End Sub


        Private Sub grp1200BO__UserNeedRefresh() Handles grp1200BO_.UserNeedRefresh
            MapGrp1200ScreenControls()
        End Sub

        Private Sub grp1300BO__UserNeedRefresh() Handles grp1300BO_.UserNeedRefresh
            MapGrp1300ScreenControls()
        End Sub

        ''' <summary>
        ''' Rerunning MapGrp1400ScreenControls replaces dtClosingDtCheckBinder with a new Binding.
        ''' The closing-date handlers then follow the new binding and the new group object.
        ''' </summary>
        Private Sub grp1400BO__UserNeedRefresh() Handles grp1400BO_.UserNeedRefresh
            MapGrp1400ScreenControls()
        End Sub

        ''' <summary>
        ''' Rerunning the 1500 mapping rebinds all fifteen detailed lines, the line-16 amount and
        ''' both total editors to whatever Group1500 PurchaseBO now returns.
        ''' </summary>
        Private Sub grp1500BO__UserNeedRefresh() Handles grp1500BO_.UserNeedRefresh
            MapGrp1500ScreenControls()
        End Sub

        Private Sub grp1600BO__UserNeedRefresh() Handles grp1600BO_.UserNeedRefresh
            MapGrp1600ScreenControls()
        End Sub


#End Region

#Region "Grp 1100"

        ''' <summary>
        ''' When the include box is checked, the amount editor moves to IncludeXPos, 3 pixels above
        ''' the checkbox's top. For example, a checkbox at Y=120 puts the editor at (IncludeXPos,
        ''' 117). When unchecked, the editor goes back to ActualXPos, 2 pixels above the payor
        ''' textbox.
        ''' </summary>
        Private Sub chk1102Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1102Include.CheckedChanged
            If chk1102Include.Checked Then

                uce1102Amt_B.Location = _
                    New Point(IncludeXPos, chk1102Include.Location.Y - 3)
            Else

                uce1102Amt_B.Location = _
                    New Point(ActualXPos, txt1102Payor.Location.Y - 2)
            End If
            ' The dollar-sign label is shown only while the amount sits in the include position,
            ' so it follows the same Checked value that chose the location.
            lbl1102DollarSign.Visible = chk1102Include.Checked
        End Sub

        Private Sub chk1104Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1104Include.CheckedChanged
            If chk1104Include.Checked Then

                uce1104Amt_B.Location = _
                    New Point(IncludeXPos, chk1104Include.Location.Y - 3)
            Else
                uce1104Amt_B.Location = _
                    New Point(ActualXPos, txt1104Payor.Location.Y - 2)
            End If
            lbl1104DollarSign.Visible = chk1104Include.Checked
        End Sub

#End Region

    End Class

End Namespace
