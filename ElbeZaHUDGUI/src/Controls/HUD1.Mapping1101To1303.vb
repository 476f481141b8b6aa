Imports ElbeZa.HUD.BO

Namespace Controls
Partial Public Class HUD1
    Inherits UserControl
    Implements IHudRefControl

#Region " 1100 "

    Private Sub Map1101To1103ScreenControls()

        ' WinForms throws if a second binding is added for the same control property. Each Add is
        ' therefore preceded by Clear, which lets these methods run again when a different case is
        ' loaded.
        uce1100OtherCharges.DataBindings.Clear()
        ' OnPropertyChanged writes to the business object on every edit rather than on validation,
        ' so totals derived from these values update while the user types.
        uce1100OtherCharges.DataBindings.Add("Value", grp1100BO_, "OtherCharges", False, DataSourceUpdateMode.OnPropertyChanged)

        txt1101Payor.DataBindings.Clear()
        txt1101Payor.DataBindings.Add("Text", grp1100BO_.Line1, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1101Amt_B.DataBindings.Clear()
        uce1101Amt_B.DataBindings.Add("Value", grp1100BO_.Line1, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1101Amt_S.DataBindings.Clear()
        uce1101Amt_S.DataBindings.Add("Value", grp1100BO_.Line1, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1101Net.DataBindings.Clear()
        chk1101Net.DataBindings.Add("Checked", grp1100BO_.Line1, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1101Calculate.DataBindings.Clear()
        ' Unlike the other 1101 fields, the Calculate flag binds to the group object and not to
        ' Line1.
        chk1101Calculate.DataBindings.Add("Checked", grp1100BO_, "AutoCalcLine1BorroAmount", False, DataSourceUpdateMode.OnPropertyChanged)

        txt1102Payor.DataBindings.Clear()
        txt1102Payor.DataBindings.Add("Text", grp1100BO_.Line2, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1102Amt_B.DataBindings.Clear()
        uce1102Amt_B.DataBindings.Add("Value", grp1100BO_.Line2, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1102Amt_S.DataBindings.Clear()
        uce1102Amt_S.DataBindings.Add("Value", grp1100BO_.Line2, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1102Net.DataBindings.Clear()
        chk1102Net.DataBindings.Add("Checked", grp1100BO_.Line2, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1102Include.DataBindings.Clear()
        chk1102Include.DataBindings.Add("Checked", grp1100BO_.Line2, "Include", False, DataSourceUpdateMode.OnPropertyChanged)

        txt1103Payor.DataBindings.Clear()
        txt1103Payor.DataBindings.Add("Text", grp1100BO_.Line3, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1103Amt_B.DataBindings.Clear()
        uce1103Amt_B.DataBindings.Add("Value", grp1100BO_.Line3, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1103Amt_S.DataBindings.Clear()
        uce1103Amt_S.DataBindings.Add("Value", grp1100BO_.Line3, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1103Net.DataBindings.Clear()
        chk1103Net.DataBindings.Add("Checked", grp1100BO_.Line3, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Private Sub Map1104To1108ScreenControls()
        txt1104Payor.DataBindings.Clear()
        txt1104Payor.DataBindings.Add("Text", grp1100BO_.Line4, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1104Amt_B.DataBindings.Clear()
        uce1104Amt_B.DataBindings.Add("Value", grp1100BO_.Line4, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1104Amt_S.DataBindings.Clear()
        uce1104Amt_S.DataBindings.Add("Value", grp1100BO_.Line4, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1104Net.DataBindings.Clear()
        chk1104Net.DataBindings.Add("Checked", grp1100BO_.Line4, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1104Include.DataBindings.Clear()
        chk1104Include.DataBindings.Add("Checked", grp1100BO_.Line4, "Include", False, DataSourceUpdateMode.OnPropertyChanged)

        uce1105Amt.DataBindings.Clear()
        uce1105Amt.DataBindings.Add("Value", grp1100BO_, "Line5Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1106Amt.DataBindings.Clear()
        uce1106Amt.DataBindings.Add("Value", grp1100BO_, "Line6Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1107Amt.DataBindings.Clear()
        uce1107Amt.DataBindings.Add("Value", grp1100BO_, "Line7Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1108Amt.DataBindings.Clear()
        uce1108Amt.DataBindings.Add("Value", grp1100BO_, "Line8Amount", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub

    Private Sub Map1109To1111ScreenControls()
        txt1109Desc.DataBindings.Clear()
        txt1109Desc.DataBindings.Add("Text", grp1100BO_.Line9, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        txt1109Payor.DataBindings.Clear()
        txt1109Payor.DataBindings.Add("Text", grp1100BO_.Line9, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1109Amt_B.DataBindings.Clear()
        uce1109Amt_B.DataBindings.Add("Value", grp1100BO_.Line9, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1109Amt_S.DataBindings.Clear()
        uce1109Amt_S.DataBindings.Add("Value", grp1100BO_.Line9, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1109Net.DataBindings.Clear()
        chk1109Net.DataBindings.Add("Checked", grp1100BO_.Line9, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1109Include.DataBindings.Clear()
        chk1109Include.DataBindings.Add("Checked", grp1100BO_.Line9, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
        txt1110Desc.DataBindings.Clear()
        txt1110Desc.DataBindings.Add("Text", grp1100BO_.Line10, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        txt1110Payor.DataBindings.Clear()
        txt1110Payor.DataBindings.Add("Text", grp1100BO_.Line10, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1110Amt_B.DataBindings.Clear()
        uce1110Amt_B.DataBindings.Add("Value", grp1100BO_.Line10, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1110Amt_S.DataBindings.Clear()
        uce1110Amt_S.DataBindings.Add("Value", grp1100BO_.Line10, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1110Net.DataBindings.Clear()
        chk1110Net.DataBindings.Add("Checked", grp1100BO_.Line10, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1110Include.DataBindings.Clear()
        chk1110Include.DataBindings.Add("Checked", grp1100BO_.Line10, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
        txt1111Desc.DataBindings.Clear()
        txt1111Desc.DataBindings.Add("Text", grp1100BO_.Line11, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        txt1111Payor.DataBindings.Clear()
        txt1111Payor.DataBindings.Add("Text", grp1100BO_.Line11, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1111Amt_B.DataBindings.Clear()
        uce1111Amt_B.DataBindings.Add("Value", grp1100BO_.Line11, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1111Amt_S.DataBindings.Clear()
        uce1111Amt_S.DataBindings.Add("Value", grp1100BO_.Line11, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1111Net.DataBindings.Clear()
        chk1111Net.DataBindings.Add("Checked", grp1100BO_.Line11, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1111Include.DataBindings.Clear()
        chk1111Include.DataBindings.Add("Checked", grp1100BO_.Line11, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Private Sub Set1100LastLine()
        Dim Editable As Boolean = (grp1100BO_.More.DataView.Count = 0)
        With txt1111Desc
            .ReadOnly = Not Editable
            ' Blue marks an editable field and Red marks a locked one. Set1200LastLine uses the
            ' same colors, so keep the two in step.
            If Editable Then .BackColor = Color.Blue Else .BackColor = Color.Red
        End With

        With txt1111Payor
            .ReadOnly = Not Editable
            If Editable Then .BackColor = Color.Blue Else .BackColor = Color.Red
        End With

        ' The uce controls are disabled outright rather than made read only, so they cannot take
        ' focus while the line is locked.
        uce1111Amt_B.Enabled = Editable
        uce1111Amt_S.Enabled = Editable
        ' Include is read only at this point. If chk1111Include is toggled later, the Net box does
        ' not re-enable until this method runs again.
        chk1111Net.Enabled = Editable And Not grp1100BO_.Line11.Include

    End Sub

#End Region

#Region " 1200 "

    ''' <summary>
    ''' The group object must be assigned before the Map calls, because every binding below reads
    ''' grp1200BO_. Set1200LastLine comes last so its locking applies to controls that are already
    ''' bound.
    ''' </summary>
    Private Sub MapGrp1200ScreenControls()
        ' Group1200 is read from the current PurchaseBO on every call. Loading a new case and
        ' calling this method again therefore moves every 1200 binding to the new group.
        grp1200BO_ = CaseManager_.PurchaseBO.Group1200

        Map1201To1202ScreenControls()

        Map1203To1205ScreenControls()

        Map1206To1207ScreenControls()

        Set1200LastLine()
    End Sub
    Private Sub Map1201To1202ScreenControls()

        txt1201Payor.DataBindings.Clear()
        txt1201Payor.DataBindings.Add("Text", grp1200BO_.Line1, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1201Amt_B.DataBindings.Clear()
        uce1201Amt_B.DataBindings.Add("Value", grp1200BO_.Line1, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1201Net.DataBindings.Clear()
        chk1201Net.DataBindings.Add("Checked", grp1200BO_.Line1, "Net", False, DataSourceUpdateMode.OnPropertyChanged)

        uce1202Amt_D.DataBindings.Clear()
        ' Deed, mortgage and release amounts for 1202 live on the group, while the seller amount
        ' and Net flag for the same line live on Line2.
        uce1202Amt_D.DataBindings.Add("Value", grp1200BO_, "Deed1202", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1202Amt_M.DataBindings.Clear()
        uce1202Amt_M.DataBindings.Add("Value", grp1200BO_, "Mortgage1202", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1202Amt_R.DataBindings.Clear()
        uce1202Amt_R.DataBindings.Add("Value", grp1200BO_, "Release1202", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1202Amt_S.DataBindings.Clear()
        uce1202Amt_S.DataBindings.Add("Value", grp1200BO_.Line2, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1202Net.DataBindings.Clear()
        chk1202Net.DataBindings.Add("Checked", grp1200BO_.Line2, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub ' Map1201To1202ScreenControls

    Private Sub Map1203To1205ScreenControls()
        txt1203Payor.DataBindings.Clear()
        txt1203Payor.DataBindings.Add("Text", grp1200BO_.Line3, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1203Amt_B.DataBindings.Clear()
        uce1203Amt_B.DataBindings.Add("Value", grp1200BO_.Line3, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1203Net.DataBindings.Clear()
        chk1203Net.DataBindings.Add("Checked", grp1200BO_.Line3, "Net", False, DataSourceUpdateMode.OnPropertyChanged)

        uce1204Amt_D.DataBindings.Clear()
        uce1204Amt_D.DataBindings.Add("Value", grp1200BO_, "Deed1204", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1204Amt_M.DataBindings.Clear()
        uce1204Amt_M.DataBindings.Add("Value", grp1200BO_, "Mortgage1204", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1204Amt_S.DataBindings.Clear()
        uce1204Amt_S.DataBindings.Add("Value", grp1200BO_.Line4, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1204Net.DataBindings.Clear()
        chk1204Net.DataBindings.Add("Checked", grp1200BO_.Line4, "Net", False, DataSourceUpdateMode.OnPropertyChanged)

        uce1205Amt_D.DataBindings.Clear()
        uce1205Amt_D.DataBindings.Add("Value", grp1200BO_, "Deed1205", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1205Amt_M.DataBindings.Clear()
        uce1205Amt_M.DataBindings.Add("Value", grp1200BO_, "Mortgage1205", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1205Amt_S.DataBindings.Clear()
        uce1205Amt_S.DataBindings.Add("Value", grp1200BO_.Line5, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1205Net.DataBindings.Clear()
        chk1205Net.DataBindings.Add("Checked", grp1200BO_.Line5, "Net", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub

    ''' <summary>
    ''' Sets the 1206 and 1207 option buttons from the group, then binds each line's description,
    ''' amounts and Net to Line6 and Line7. The option buttons are not data-bound. A selection
    ''' reaches the group only through the four CheckedChanged handlers below, and the group's value
    ''' reaches the buttons only when this method runs.
    ''' </summary>
    Private Sub Map1206To1207ScreenControls()

        ' Both values are captured before any option is checked. Checking an option runs its
        ' CheckedChanged handler, which writes IncludeTo back to the group.
        Dim lineReferenceIndex6 As grp1200.IncludeToLine = grp1200BO_.L6IncludeTo
        Dim lineReferenceIndex7 As grp1200.IncludeToLine = grp1200BO_.L7IncludeTo

        ' Only line1 and line3 are handled. Any other value changes neither option button, so they
        ' keep whatever state they had from a previous case.
        Select Case lineReferenceIndex6
            Case BO.grp1200.IncludeToLine.Line1
                ' This raises opt1206To1201_CheckedChanged, which stores the same line1 value back
                ' into L6IncludeTo.
                opt1206To1201.Checked = True
            Case BO.grp1200.IncludeToLine.Line3
                ' Checking this option raises opt1206To1203_CheckedChanged, which writes the same
                ' line3 value back, so L6IncludeTo keeps its value.
                opt1206To1203.Checked = True
        End Select
        txt1206Desc.DataBindings.Clear()
        txt1206Desc.DataBindings.Add("Text", grp1200BO_.Line6, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1206Amt_S.DataBindings.Clear()
        uce1206Amt_S.DataBindings.Add("Value", grp1200BO_.Line6, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1206Net.DataBindings.Clear()
        chk1206Net.DataBindings.Add("Checked", grp1200BO_.Line6, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        ' uce1206Amt, which has no suffix, carries the borrower amount. uce1206Amt_S carries the
        ' seller amount.
        uce1206Amt.DataBindings.Clear()
        uce1206Amt.DataBindings.Add("Value", grp1200BO_.Line6, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)

        Select Case lineReferenceIndex7
            Case BO.grp1200.IncludeToLine.Line1
                opt1207To1201.Checked = True
            Case BO.grp1200.IncludeToLine.Line3
                opt1207To1203.Checked = True
        End Select
        txt1207Desc.DataBindings.Clear()
        txt1207Desc.DataBindings.Add("Text", grp1200BO_.Line7, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1207Amt_S.DataBindings.Clear()
        uce1207Amt_S.DataBindings.Add("Value", grp1200BO_.Line7, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1207Net.DataBindings.Clear()
        chk1207Net.DataBindings.Add("Checked", grp1200BO_.Line7, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1207Amt.DataBindings.Clear()
        uce1207Amt.DataBindings.Add("Value", grp1200BO_.Line7, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub ' Map1206To1207ScreenControls

    ''' <summary>
    ''' The handler acts only when the option becomes checked. Unchecking writes nothing, so the
    ''' value always comes from the option that was selected.
    ''' </summary>
    Private Sub opt1206To1201_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1206To1201.CheckedChanged
        If opt1206To1201.Checked Then
            grp1200BO_.L6IncludeTo = BO.grp1200.IncludeToLine.Line1
        End If
    End Sub ' opt1206To1201_CheckedChanged

    ''' <summary>
    ''' Same rule as the handler above, for the 1206 line3 option. Only a newly checked option
    ''' writes, so whichever option of the pair was checked last decides L6IncludeTo.
    ''' </summary>
    Private Sub opt1206To1203_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1206To1203.CheckedChanged
        If opt1206To1203.Checked Then
            grp1200BO_.L6IncludeTo = BO.grp1200.IncludeToLine.Line3
        End If
    End Sub ' opt1206To1203_CheckedChanged

    ''' <summary>
    ''' The 1207 handlers mirror the 1206 pair but write L7IncludeTo, so changing a 1207 option
    ''' never touches the 1206 setting.
    ''' </summary>
    Private Sub opt1207To1201_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1207To1201.CheckedChanged
        If opt1207To1201.Checked Then
            grp1200BO_.L7IncludeTo = BO.grp1200.IncludeToLine.Line1
        End If
    End Sub ' opt1207To1201_CheckedChanged

    Private Sub opt1207To1203_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1207To1203.CheckedChanged
        If opt1207To1203.Checked Then
            grp1200BO_.L7IncludeTo = BO.grp1200.IncludeToLine.Line3
        End If
    End Sub ' opt1207To1203_CheckedChanged
    Private Sub Set1200LastLine()
        Dim Editable As Boolean = (grp1200BO_.More.DataView.Count = 0)
        With txt1207Desc
            .ReadOnly = Not Editable
            If Editable Then .BackColor = Color.Blue Else .BackColor = Color.Red
        End With
        uce1207Amt.Enabled = Editable
        uce1207Amt_S.Enabled = Editable
        chk1207Net.Enabled = Editable
    End Sub

#End Region

#Region " 1300 "

    ''' <summary>
    ''' The group is assigned before mapping for the same reason as in section 1200, and the
    ''' last-line state is set only after all bindings exist.
    ''' </summary>
    Private Sub MapGrp1300ScreenControls()
        ' As in section 1200, the group is fetched from the current PurchaseBO on each call, so
        ' rebinding follows whichever case is loaded.
        grp1300BO_ = CaseManager_.PurchaseBO.Group1300

        Map1301To1303ScreenControls()

        ' Map1304To1308ScreenControls also reads grp1300BO_, so this call has to come after the
        ' assignment above.
        Map1304To1308ScreenControls()

        Set1300LastLine()

    End Sub
    Private Sub Map1301To1303ScreenControls()
        uce1301Amt_B.DataBindings.Clear()
        uce1301Amt_B.DataBindings.Add("Value", grp1300BO_, "Line1BorrowerAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        txt1302Desc.DataBindings.Clear()
        txt1302Desc.DataBindings.Add("Text", grp1300BO_.Line2, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        txt1302Payor.DataBindings.Clear()
        txt1302Payor.DataBindings.Add("Text", grp1300BO_.Line2, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1302Amt_B.DataBindings.Clear()
        uce1302Amt_B.DataBindings.Add("Value", grp1300BO_.Line2, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1302Amt_S.DataBindings.Clear()
        uce1302Amt_S.DataBindings.Add("Value", grp1300BO_.Line2, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1302Net.DataBindings.Clear()
        chk1302Net.DataBindings.Add("Checked", grp1300BO_.Line2, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1302Include.DataBindings.Clear()
        chk1302Include.DataBindings.Add("Checked", grp1300BO_.Line2, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
        txt1303Desc.DataBindings.Clear()
        txt1303Desc.DataBindings.Add("Text", grp1300BO_.Line3, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        txt1303Payor.DataBindings.Clear()
        txt1303Payor.DataBindings.Add("Text", grp1300BO_.Line3, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1303Amt_B.DataBindings.Clear()
        uce1303Amt_B.DataBindings.Add("Value", grp1300BO_.Line3, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        uce1303Amt_S.DataBindings.Clear()
        uce1303Amt_S.DataBindings.Add("Value", grp1300BO_.Line3, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1303Net.DataBindings.Clear()
        chk1303Net.DataBindings.Add("Checked", grp1300BO_.Line3, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        chk1303Include.DataBindings.Clear()
        chk1303Include.DataBindings.Add("Checked", grp1300BO_.Line3, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub


#End Region


End Class ' HUD1
End Namespace
