Imports ElbeZa.HUD.BO


Namespace Controls
Partial Public Class HUD1
    Inherits System.Windows.Forms.UserControl
    Implements IHudRefControl

    ' Properties

#Region " Methods "

    ''' <summary>
    ''' grp500BO_ must already be assigned before this runs, because this method reads it but never
    ''' sets it. The method can run more than once, and each control is cleared and rebound to the
    ''' current Line10 to Line19 objects.
    ''' </summary>
    Private Sub Map510To520ScreenControls()

        ' 510
        With dtp510From
            ' Clearing first is needed on a re-run. Adding a second binding to the same control
            ' property raises an ArgumentException.
            .DataBindings.Clear()
            ' Only the picker's check state is bound, to FromDateExists. The date value itself is
            ' not bound here. OnPropertyChanged writes each change to the line object at once
            ' instead of waiting for validation.
            dt510FromCheckBinder = New Binding("Checked", grp500BO_.Line10, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            ' The Add(Binding) overload is used so the same Binding object also stays in
            ' dt510FromCheckBinder after this method returns. Each run replaces that field with
            ' the new binding.
            .DataBindings.Add(dt510FromCheckBinder)
        End With
        ' The To picker follows the From pattern. Only Checked is bound, here to ToDateExists on
        ' Line10, and the Binding is kept in its own field, dt510ToCheckBinder.
        With dtp510To
            .DataBindings.Clear()
            dt510ToCheckBinder = New Binding("Checked", grp500BO_.Line10, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt510ToCheckBinder)
        End With
        With txt510Desc
            .DataBindings.Clear()
            ' A TextBox raises its text change on every edit, so with this update mode
            ' Line10.Description follows the user keystroke by keystroke.
            .DataBindings.Add("Text", grp500BO_.Line10, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce510Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line10, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' 511
        With dtp511From
            .DataBindings.Clear()
            ' This is the same pattern as 510, but against Line11. Each picker's Binding goes into
            ' its own field, so the 511 binders never overwrite the 510 ones.
            dt511FromCheckBinder = New Binding("Checked", grp500BO_.Line11, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt511FromCheckBinder)
        End With
        With dtp511To
            .DataBindings.Clear()
            dt511ToCheckBinder = New Binding("Checked", grp500BO_.Line11, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt511ToCheckBinder)
        End With
        With txt511Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line11, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce511Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line11, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' 512
        With dtp512From
            .DataBindings.Clear()
            ' Line12 is the last line with date pickers. Only 510, 511 and 512 get the two Checked
            ' bindings and the stored binder fields.
            dt512FromCheckBinder = New Binding("Checked", grp500BO_.Line12, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt512FromCheckBinder)
        End With
        With dtp512To
            .DataBindings.Clear()
            dt512ToCheckBinder = New Binding("Checked", grp500BO_.Line12, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt512ToCheckBinder)
        End With
        With txt512Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line12, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce512Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line12, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' 513
        With txt513Desc
            ' From 513 through 519, each line binds only a description and an amount, so no binder
            ' fields are assigned for these lines.
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line13, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce513Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line13, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' 514
        With txt514Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line14, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce514Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line14, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' 515
        With txt515Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line15, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce515Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line15, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' 516
        With txt516Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line16, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce516Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line16, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' 517
        With txt517Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line17, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce517Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line17, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' 518
        With txt518Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line18, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce518Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line18, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' 519
        With txt519Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line19, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce519Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line19, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' 520
        With uce520Amt
            .DataBindings.Clear()
            ' This uses the default update mode, so a change in this editor is written back to
            ' grp500BO_ only on validation, unlike the line amounts above.
            .DataBindings.Add("Value", grp500BO_, "Line20Amount")
        End With
        ' uce602Amt is bound to the same Line20Amount as uce520Amt, so the two editors show one
        ' value. An edit in either one reaches grp500BO_ on validation, and the other editor
        ' refreshes only if grp500BO_ reports the property change.
        With uce602Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_, "Line20Amount")
        End With
    End Sub

    Private Sub Set500LastLine()
        Dim Line509InUse As Boolean
        ' Zero rows means 509 is the last line in use. Any row in More locks it.
        Line509InUse = grp500BO_.More.DataView.Count = 0
        With txt509Desc
            ' The description is made read-only rather than disabled, so its text can still be
            ' seen. The amount and button are disabled instead.
            .ReadOnly = Not Line509InUse
            ' The back color shows the state: blue while 509 is the last line and editable, red
            ' once rows in More lock it.
            If Line509InUse Then
                .BackColor = System.Drawing.Color.Blue
            Else
                .BackColor = System.Drawing.Color.Red
            End If
        End With
        uce509Amt.Enabled = Line509InUse
        ' The button follows the same flag as the amount editor, so it can be pressed only while
        ' 509 is open for editing.
        btn209To509.Enabled = Line509InUse
    End Sub

    ''' <summary>
    ''' Group300 is fetched again from CaseManager_.PurchaseBO on every call. A re-run after the
    ''' purchase object changes therefore rebinds to the new group. These bindings use the default
    ''' update mode, so edits reach the group only on validation.
    ''' </summary>
    Private Sub MapGrp300ScreenControls()
        ' The group is assigned before the bindings below are made, because they bind to this
        ' field's current object.
        grp300BO_ = Me.CaseManager_.PurchaseBO.Group300

        With uce303Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp300BO_, "Line303Amount")
        End With
        With lbl303
            .DataBindings.Clear()
            ' A label is not edited by the user, so this binding in practice only carries
            ' Line303Text onto the screen.
            .DataBindings.Add("Text", grp300BO_, "Line303Text")
        End With

    End Sub

    Private Sub MapGrp600ScreenControls()
        grp600BO_ = Me.CaseManager_.PurchaseBO.Group600

        With uce603Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp600BO_, "Line603Amount")
        End With
        With lbl603
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp600BO_, "Line603Text")
        End With

    End Sub

    Private Sub MapGrp700ScreenControls()
        ' The group is assigned first, because every binding below reads grp700BO_ or one of its
        ' Line1 to Line4 objects.
        grp700BO_ = Me.CaseManager_.PurchaseBO.Group700

        With uce700Price
            .DataBindings.Clear()
            ' SalePrice is written back on each change of the editor's Value, not on validation.
            .DataBindings.Add("Value", grp700BO_, "SalePrice", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Setting NumericUpDown.Value outside Minimum..Maximum raises ArgumentOutOfRangeException.
        ' So the Rate from grp700BO_ must fall inside the control's range when it is bound.
        With numBrokerageRate
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp700BO_, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce700TotalPrice
            .DataBindings.Clear()
            ' The total is bound two-way with immediate updates, so an entry typed here is written
            ' to TotalBrokerage, and a change the group reports is shown here.
            .DataBindings.Add("Value", grp700BO_, "TotalBrokerage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk700Calculate
            .DataBindings.Clear()
            ' The auto-calculate flag lives on the group, so it is bound to grp700BO_ and not to a
            ' line object.
            .DataBindings.Add("Checked", grp700BO_, "AutoCalcBrokerFee", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce701Pct ' 701 Percentage
            .DataBindings.Clear()
            ' The 701 percentage is a group property, while the 701 payor and amount below bind to
            ' Line1.
            .DataBindings.Add("Value", grp700BO_, "Percentage701", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txt701Payor ' 701 Payor
            .DataBindings.Clear()
            ' For 701 the payor text box binds to Line1's Description property. The payor boxes
            ' for 703 and 704 bind to a Payor property instead.
            .DataBindings.Add("Text", grp700BO_.Line1, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce701Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp700BO_.Line1, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk701Net
            .DataBindings.Clear()
            ' The Net flags for 701 and 702 are properties of the group (Line1Net, Line2Net). The
            ' Net flag for 704 is bound to Line4 itself.
            .DataBindings.Add("Checked", grp700BO_, "Line1Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt702Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp700BO_.Line2, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce702Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp700BO_.Line2, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk702Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp700BO_, "Line2Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt703Payor
            .DataBindings.Clear()
            ' Line3 carries a payor and separate borrower and seller amounts, each with its own
            ' editor. 701 and 702 have a single Amount.
            .DataBindings.Add("Text", grp700BO_.Line3, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce703Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp700BO_.Line3, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce703Amt_S
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp700BO_.Line3, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt704Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp700BO_.Line4, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txt704Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp700BO_.Line4, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce704Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp700BO_.Line4, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce704Amt_S
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp700BO_.Line4, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk704Net
            .DataBindings.Clear()
            ' 704's Net checkbox is bound to the line object, unlike 701 and 702, whose Net flags
            ' are bound to the group.
            .DataBindings.Add("Checked", grp700BO_.Line4, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    ''' <summary>
    ''' Rebinds every 800-section control to the group currently held by CaseManager_.PurchaseBO.
    ''' This method is the one that assigns grp800BO_ for the helpers it calls, so those helpers
    ''' should be reached through it.
    ''' </summary>
    Private Sub MapGrp800ScreenControls()
        ' Assigned first, because the mapping helpers below read grp800BO_ instead of taking it as
        ' a parameter.
        grp800BO_ = Me.CaseManager_.PurchaseBO.Group800
        ' The 801 to 806 bindings are made first, then the 807 to 811 bindings. Both read the
        ' grp800BO_ just assigned.
        Map801To806ScreenControls()
        Map807To811ScreenControls()
        ' Called after the bindings are in place, matching the order used for the 500 section.
        Set800LastLine()
    End Sub

    Private Sub Map801To806ScreenControls()
        ' Line801Note
        With txt801Note
            ' Every 800-line control is cleared before binding, so this method can run again for a
            ' new grp800BO_ without raising a duplicate-binding error.
            .DataBindings.Clear()
            ' The 801 note is a property of the group (Line1Note), not of a line object.
            .DataBindings.Add("Text", grp800BO_, "Line1Note", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Line801Amount
        With uce801Amt
            .DataBindings.Clear()
            ' 801 and 802 each have a single amount on the group, with no borrower/seller split
            ' and no payor.
            .DataBindings.Add("Value", grp800BO_, "Line1Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Line802Amount
        With uce802Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_, "Line2Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Line803Payor
        With txt803Payor
            .DataBindings.Clear()
            ' From 803 on, the payor and amounts come from the line object, so replacing Line3 on
            ' the group after this runs would leave these controls bound to the old object until
            ' the method runs again.
            .DataBindings.Add("Text", grp800BO_.Line3, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce803Amt_B ' Line803BorrowerAmount
            .DataBindings.Clear()
            ' Borrower and seller amounts are separate properties with separate editors, so each
            ' side is written back on its own.
            .DataBindings.Add("Value", grp800BO_.Line3, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce803Amt_S ' Line803SellerAmount
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line3, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk803Net ' Net
            .DataBindings.Clear()
            ' Net for 803 is bound to Line3, so the flag travels with the line object.
            .DataBindings.Add("Checked", grp800BO_.Line3, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk803Calculate ' Auto Calculate
            .DataBindings.Clear()
            ' The auto-calculate flag for 803 is bound to the group's AutoCalcLine3. The Net flag
            ' just above is bound to Line3 itself.
            .DataBindings.Add("Checked", grp800BO_, "AutoCalcLine3", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Line804Payor
        With txt804Payor
            .DataBindings.Clear()
            ' 804 repeats 803's payor, two amounts and Net, against Line4, without an
            ' auto-calculate checkbox.
            .DataBindings.Add("Text", grp800BO_.Line4, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce804Amt_B ' Line804Amount_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line4, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce804Amt_S ' Line804Amount_S
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line4, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk804Net ' Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line4, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Line805Payor
        With txt805Payor
            .DataBindings.Clear()
            ' 805 follows the same four bindings against Line5.
            .DataBindings.Add("Text", grp800BO_.Line5, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce805Amt_B ' Line805Amount_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line5, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce805Amt_S ' Line805Amount_S
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line5, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk805Net ' Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line5, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Line806Payor
        With txt806Payor
            .DataBindings.Clear()
            ' 806 is the last line mapped here, with the same four bindings against Line6.
            .DataBindings.Add("Text", grp800BO_.Line6, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce806Amt_B ' Line806Amount_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line6, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce806Amt_S ' Line806Amount_S
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line6, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk806Net ' Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line6, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

#End Region
End Class
End Namespace
