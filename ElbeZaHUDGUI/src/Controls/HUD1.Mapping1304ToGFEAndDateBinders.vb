Imports Infragistics.Win
Imports ElbeZa.HUD.BO

Namespace Controls
    Partial Public Class HUD1
        Inherits System.Windows.Forms.UserControl
#Region " Map Screen Control "

#Region " Map Grp 1304 To 1308 screen control "
        Private Sub Map1304To1308ScreenControls()
            lbl1304DollarSign.Visible = grp1300BO_.Line4.Include
            lbl1305DollarSign.Visible = grp1300BO_.Line5.Include
            lbl1306DollarSign.Visible = grp1300BO_.Line6.Include
            lbl1307DollarSign.Visible = grp1300BO_.Line7.Include

            With txt1304Desc
                ' Clear comes before Add because adding a second binding for the same property of
                ' a control throws. Clearing also lets this method run again when the control is
                ' pointed at a different BO.
                .DataBindings.Clear()
                ' With formattingEnabled False the value passes through without format conversion.
                ' OnPropertyChanged writes each edit back to the BO right away, instead of waiting
                ' for the control to validate.
                .DataBindings.Add("Text", grp1300BO_.Line4, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1304Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line4, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1304Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line4, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1304Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line4, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1304Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line4, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1304Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line4, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1305Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line5, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1305Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line5, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1305Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line5, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1305Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line5, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1305Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line5, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1305Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line5, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1306Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line6, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1306Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line6, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1306Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line6, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1306Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line6, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1306Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line6, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1306Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line6, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1307Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line7, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1307Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line7, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1307Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line7, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1307Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line7, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1307Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line7, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1307Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line7, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1308Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line8, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1308Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line8, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1308Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line8, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1308Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line8, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1308Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line8, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub
        Private Sub Set1300LastLine()
            Dim isAdding As Boolean = grp1300BO_.More.DataView.Count = 0
            With txt1308Desc
                .ReadOnly = Not isAdding
                If isAdding Then
                    .BackColor = System.Drawing.Color.Blue
                Else
                    .BackColor = System.Drawing.Color.Red
                End If
            End With
            With txt1308Payor
                .ReadOnly = Not isAdding
                If isAdding Then
                    .BackColor = System.Drawing.Color.Blue
                Else
                    .BackColor = System.Drawing.Color.Red
                End If
            End With
            ' These uce controls are disabled rather than set read only, which also keeps focus
            ' off them while the line is locked.
            uce1308Amt_B.Enabled = isAdding
            uce1308Amt_S.Enabled = isAdding
            chk1308Net.Enabled = isAdding
        End Sub
#End Region

#Region " Map Grp 1400 screen controls to BO "
        ''' <summary>
        ''' Rebinds the 1400 amounts, the party names, the certificate print flag and the
        ''' closing-date check box to Group1400. Each control is cleared before its binding is
        ''' added, so the method can run again when a new case is loaded.
        ''' </summary>
        Private Sub MapGrp1400ScreenControls()
            ' Group1400 is fetched again on every call, so the bindings below follow whatever
            ' PurchaseBO the case manager holds now, not an earlier one.
            grp1400BO_ = CaseManager_.PurchaseBO.Group1400
            ' uce103Amt and uce1400Amt_B both bind BorrowerAmt, and uce502Amt and uce1400Amt_S
            ' both bind SellerAmt, so each amount shows in two places. This overload uses the
            ' default update mode, so a value entered here reaches the BO only when the control
            ' validates.
            With uce103Amt
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1400BO_, "BorrowerAmt")
            End With
            With uce1400Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1400BO_, "BorrowerAmt")
            End With
            With uce502Amt
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1400BO_, "SellerAmt")
            End With
            With uce1400Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1400BO_, "SellerAmt")
            End With
            ' The names and the settlement agent use OnPropertyChanged, unlike the amounts above,
            ' so each keystroke is written to the BO at once.
            With txtSeller1
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1400BO_, "SellerName1", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With txtSeller2
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1400BO_, "SellerName2", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With txtBorrower1
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1400BO_, "BorrowerName1", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With txtBorrower2
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1400BO_, "BorrowerName2", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With txtSellerAgent
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1400BO_, "SettlementAgent", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            ' The data member string is looked up on the BO by name at run time. It has to match
            ' the BO's property name exactly as spelled there.
            With chk1400Print
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1400BO_, "PrintCertficate", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With dtpClosingDate
                .DataBindings.Clear()
                ' Only Checked is bound, to ClosingDateExists. The binding is kept in a field,
                ' like the date range binders below, so its Format and Parse events can be
                ' handled.
                dtClosingDtCheckBinder = New Binding("Checked", grp1400BO_, "ClosingDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
                ' The field is overwritten on every call, so it refers only to the latest Binding.
                ' The previous one was taken off the picker by the Clear above.
                .DataBindings.Add(dtClosingDtCheckBinder)
            End With
        End Sub
#End Region

#Region " Map GFE screen controls to BO "
        ''' <summary>
        ''' Refreshes the GFE controls from GroupGFE. It sets the manual-GFE box from AutoGFEPrint,
        ''' resets the GFE tabs and rebinds ManualCompare. grpGFEBO_ is reassigned first, so the
        ''' later steps see the current case's group and not the previous one.
        ''' </summary>
        Private Sub MapGFEScreenControl()
            grpGFEBO_ = CaseManager_.PurchaseBO.GroupGFE

            ' chkManualGfe_ is set directly, not bound. Later changes to AutoGFEPrint do not show
            ' until this method runs again. The box is visible and checked only when automatic GFE
            ' printing is off.
            Dim chkMGfe As Boolean = Not grpGFEBO_.AutoGFEPrint
            ' With AutoGFEPrint True, chkMGfe is False, so the box is unchecked and hidden. With
            ' AutoGFEPrint False, the box is checked and shown.
            With chkManualGfe_
                .Checked = chkMGfe
                .Visible = chkMGfe
            End With

            ' Runs after grpGFEBO_ and the manual-GFE box have been set, and before ManualCompare
            ' is rebound.
            ResetGfeTabs()

            ' ManualCompare is bound with OnPropertyChanged, so toggling the box updates the BO at
            ' once.
            With chkManualCompare
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grpGFEBO_, "ManualCompare", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub

#End Region

#End Region

#Region " 1. Date Range From/To Checkbox Binder Events "

        ''' <summary>
        ''' These handlers pair a picker's check box with a date held as text on the BO line. Format
        ''' runs when the bound value is pushed to the control. It sets the picker's Value as a side
        ''' effect and leaves e.Value untouched, so the checked state itself still flows through the
        ''' binding.
        ''' </summary>
        Private Sub dt106FromCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt106FromCheckBinder.Format
            ' The existence flag, not the date text, decides the branch. FromDate is parsed only
            ' when FromDateExists is True, so text left by an unchecked picker is not read while
            ' the flag is False. Either way only the picker's Value changes here.
            If grp100BO_.Line6.FromDateExists Then
                ' CDate parses with the current culture. The stored text must be readable in that
                ' culture, which holds as long as it was written by the matching Parse handler
                ' under the same culture.
                dtp106From.Value = CDate(grp100BO_.Line6.FromDate)
            Else
                ' When no date exists, the picker shows today at midnight instead of the stored
                ' minimum date. A DateTimePicker rejects values earlier than its MinDate, and
                ' DateTime.MinValue lies well below it. Going through ToShortDateString drops the
                ' time of day.
                dtp106From.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' Parse runs when the check box value is pushed back to the BO. The date text is written
        ''' here, and e.Value is left for the binding to store as the checked state.
        ''' </summary>
        Private Sub dt106FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt106FromCheckBinder.Parse
            ' Reads the picker's own Checked property directly. The date text is written to the
            ' line before the binding stores the checked state itself.
            If dtp106From.Checked Then
                ' ToShortDateString keeps only the date. A picker value of today at 14:30 is saved
                ' as today's date with no time. It is also in the current culture's short format,
                ' the same format Format later parses with CDate.
                grp100BO_.Line6.FromDate = dtp106From.Value.ToShortDateString
            Else
                ' An unchecked picker stores the short date text of DateTime.MinValue. This is how
                ' an empty date is kept.
                grp100BO_.Line6.FromDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        ''' <summary>
        ''' The To date follows the same rules as the From date above. It reads ToDateExists and
        ''' ToDate of the same line, and only its own picker is touched.
        ''' </summary>
        Private Sub dt106ToCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt106ToCheckBinder.Format
            If grp100BO_.Line6.ToDateExists Then
                ' Same culture rule as the From date: CDate must be able to read the ToDate text,
                ' which the matching Parse writes in the current short date format.
                dtp106To.Value = CDate(grp100BO_.Line6.ToDate)
            Else
                dtp106To.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        Private Sub dt106ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt106ToCheckBinder.Parse
            If dtp106To.Checked Then
                grp100BO_.Line6.ToDate = dtp106To.Value.ToShortDateString
            Else
                grp100BO_.Line6.ToDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt107FromCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt107FromCheckBinder.Format
            If grp100BO_.Line7.FromDateExists Then
                dtp107From.Value = CDate(grp100BO_.Line7.FromDate)
            Else
                dtp107From.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' A checked picker stores its date without the time. An unchecked one stores the minimum
        ''' date text, which is how this line keeps an empty From date.
        ''' </summary>
        Private Sub dt107FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt107FromCheckBinder.Parse
            If dtp107From.Checked Then
                grp100BO_.Line7.FromDate = dtp107From.Value.ToShortDateString
            Else
                grp100BO_.Line7.FromDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        ''' <summary>
        ''' If ToDateExists is False, the picker shows today at midnight, whatever ToDate holds.
        ''' </summary>
        Private Sub dt107ToCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt107ToCheckBinder.Format
            If grp100BO_.Line7.ToDateExists Then
                dtp107To.Value = CDate(grp100BO_.Line7.ToDate)
            Else
                dtp107To.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        Private Sub dt107ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt107ToCheckBinder.Parse
            If dtp107To.Checked Then
                grp100BO_.Line7.ToDate = dtp107To.Value.ToShortDateString
            Else
                grp100BO_.Line7.ToDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt108FromCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt108FromCheckBinder.Format
            If grp100BO_.Line8.FromDateExists Then
                dtp108From.Value = CDate(grp100BO_.Line8.FromDate)
            Else
                dtp108From.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' Checking the box on a picker that still shows the fallback date stores today's date as
        ''' Line8.FromDate.
        ''' </summary>
        Private Sub dt108FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt108FromCheckBinder.Parse
            If dtp108From.Checked Then
                grp100BO_.Line8.FromDate = dtp108From.Value.ToShortDateString
            Else
                grp100BO_.Line8.FromDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt108ToCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt108ToCheckBinder.Format
            If grp100BO_.Line8.ToDateExists Then
                dtp108To.Value = CDate(grp100BO_.Line8.ToDate)
            Else
                dtp108To.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' An unchecked To picker writes the minimum date text, so the date stored for the line is
        ''' cleared, not kept.
        ''' </summary>
        Private Sub dt108ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt108ToCheckBinder.Parse
            If dtp108To.Checked Then
                grp100BO_.Line8.ToDate = dtp108To.Value.ToShortDateString
            Else
                grp100BO_.Line8.ToDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        ''' <summary>
        ''' Group 200 covers Line10 to Line12 of grp200BO_. That BO must be assigned before these
        ''' bindings format, because the handlers dereference it with no check for Nothing.
        ''' </summary>
        Private Sub dt210FromCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt210FromCheckBinder.Format
            If grp200BO_.Line10.FromDateExists Then
                dtp210From.Value = CDate(grp200BO_.Line10.FromDate)
            Else
                dtp210From.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' As with group 100, an unchecked picker writes the minimum date text. A checked picker
        ''' writes its date without the time.
        ''' </summary>
        Private Sub dt210FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt210FromCheckBinder.Parse
            If dtp210From.Checked Then
                grp200BO_.Line10.FromDate = dtp210From.Value.ToShortDateString
            Else
                grp200BO_.Line10.FromDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt210ToCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt210ToCheckBinder.Format
            If grp200BO_.Line10.ToDateExists Then
                dtp210To.Value = CDate(grp200BO_.Line10.ToDate)
            Else
                dtp210To.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' Writes Line10.ToDate as short date text when checked, and as the minimum date text when
        ''' unchecked.
        ''' </summary>
        Private Sub dt210ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt210ToCheckBinder.Parse
            If dtp210To.Checked Then
                grp200BO_.Line10.ToDate = dtp210To.Value.ToShortDateString
            Else
                grp200BO_.Line10.ToDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt211FromCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt211FromCheckBinder.Format
            If grp200BO_.Line11.FromDateExists Then
                dtp211From.Value = CDate(grp200BO_.Line11.FromDate)
            Else
                dtp211From.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' Checked and unchecked cases write Line11.FromDate exactly as the 210 handlers write
        ''' Line10.
        ''' </summary>
        Private Sub dt211FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt211FromCheckBinder.Parse
            If dtp211From.Checked Then
                grp200BO_.Line11.FromDate = dtp211From.Value.ToShortDateString
            Else
                grp200BO_.Line11.FromDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt211ToCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt211ToCheckBinder.Format
            If grp200BO_.Line11.ToDateExists Then
                dtp211To.Value = CDate(grp200BO_.Line11.ToDate)
            Else
                dtp211To.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        Private Sub dt211ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt211ToCheckBinder.Parse
            If dtp211To.Checked Then
                grp200BO_.Line11.ToDate = dtp211To.Value.ToShortDateString
            Else
                grp200BO_.Line11.ToDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt212FromCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt212FromCheckBinder.Format
            If grp200BO_.Line12.FromDateExists Then
                dtp212From.Value = CDate(grp200BO_.Line12.FromDate)
            Else
                dtp212From.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' Writes Line12.FromDate. Only the picker's own Checked and Value are read.
        ''' </summary>
        Private Sub dt212FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt212FromCheckBinder.Parse
            If dtp212From.Checked Then
                grp200BO_.Line12.FromDate = dtp212From.Value.ToShortDateString
            Else
                grp200BO_.Line12.FromDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt212ToCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt212ToCheckBinder.Format
            If grp200BO_.Line12.ToDateExists Then
                dtp212To.Value = CDate(grp200BO_.Line12.ToDate)
            Else
                dtp212To.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' Completes group 200. Each of its six pickers has a Format and Parse pair bound to its
        ''' own line and field.
        ''' </summary>
        Private Sub dt212ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt212ToCheckBinder.Parse
            If dtp212To.Checked Then
                grp200BO_.Line12.ToDate = dtp212To.Value.ToShortDateString
            Else
                grp200BO_.Line12.ToDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        ''' <summary>
        ''' Group 400 reads and writes grp400BO_. This BO has to be assigned before these bindings
        ''' format, because the handlers dereference it with no check for Nothing.
        ''' </summary>
        Private Sub dt406FromCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt406FromCheckBinder.Format
            If grp400BO_.Line6.FromDateExists Then
                dtp406From.Value = CDate(grp400BO_.Line6.FromDate)
            Else
                dtp406From.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        Private Sub dt406FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt406FromCheckBinder.Parse
            If dtp406From.Checked Then
                grp400BO_.Line6.FromDate = dtp406From.Value.ToShortDateString
            Else
                grp400BO_.Line6.FromDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt406ToCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt406ToCheckBinder.Format
            If grp400BO_.Line6.ToDateExists Then
                dtp406To.Value = CDate(grp400BO_.Line6.ToDate)
            Else
                dtp406To.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' An unchecked picker clears Line6.ToDate to the minimum date text.
        ''' </summary>
        Private Sub dt406ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt406ToCheckBinder.Parse
            If dtp406To.Checked Then
                grp400BO_.Line6.ToDate = dtp406To.Value.ToShortDateString
            Else
                grp400BO_.Line6.ToDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt407FromCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt407FromCheckBinder.Format
            If grp400BO_.Line7.FromDateExists Then
                dtp407From.Value = CDate(grp400BO_.Line7.FromDate)
            Else
                dtp407From.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' Writes Line7.FromDate from the picker's checked state and date.
        ''' </summary>
        Private Sub dt407FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt407FromCheckBinder.Parse
            If dtp407From.Checked Then
                grp400BO_.Line7.FromDate = dtp407From.Value.ToShortDateString
            Else
                grp400BO_.Line7.FromDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt407ToCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt407ToCheckBinder.Format
            If grp400BO_.Line7.ToDateExists Then
                dtp407To.Value = CDate(grp400BO_.Line7.ToDate)
            Else
                dtp407To.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        Private Sub dt407ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt407ToCheckBinder.Parse
            If dtp407To.Checked Then
                grp400BO_.Line7.ToDate = dtp407To.Value.ToShortDateString
            Else
                grp400BO_.Line7.ToDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt408FromCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt408FromCheckBinder.Format
            If grp400BO_.Line8.FromDateExists Then
                dtp408From.Value = CDate(grp400BO_.Line8.FromDate)
            Else
                dtp408From.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        Private Sub dt408FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt408FromCheckBinder.Parse
            If dtp408From.Checked Then
                grp400BO_.Line8.FromDate = dtp408From.Value.ToShortDateString
            Else
                grp400BO_.Line8.FromDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt408ToCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt408ToCheckBinder.Format
            If grp400BO_.Line8.ToDateExists Then
                dtp408To.Value = CDate(grp400BO_.Line8.ToDate)
            Else
                dtp408To.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
        ''' <summary>
        ''' An unchecked picker clears Line8.ToDate to the minimum date text.
        ''' </summary>
        Private Sub dt408ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt408ToCheckBinder.Parse
            If dtp408To.Checked Then
                grp400BO_.Line8.ToDate = dtp408To.Value.ToShortDateString
            Else
                grp400BO_.Line8.ToDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Sub
        Private Sub dt510FromCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt510FromCheckBinder.Format
            If grp500BO_.Line10.FromDateExists Then
                dtp510From.Value = CDate(grp500BO_.Line10.FromDate)
            Else
                dtp510From.Value = CDate(System.DateTime.Today.ToShortDateString)
            End If
        End Sub
#End Region

    End Class
End Namespace
