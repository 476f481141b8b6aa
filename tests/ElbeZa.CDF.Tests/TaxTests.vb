''' <summary>Case Information, Income, Federal and State Tax: the figures the data pages show.</summary>
Public Class TaxTests

    ''' <summary>
    ''' CType on the party's FED member throws InvalidCastException if it holds any type other than
    ''' CalcTypeFed.
    ''' </summary>
    Private Shared Function Fed(ByVal Party As PartyBase) As CalcTypeFed
        Return CType(Party.FED, CalcTypeFed)
    End Function

    ''' <summary>
    ''' Same cast for the state figures, to CalcTypeState.
    ''' </summary>
    Private Shared Function State(ByVal Party As PartyBase) As CalcTypeState
        Return CType(Party.STATE, CalcTypeState)
    End Function

    <Fact>
    Public Sub CaseInformation_PartiesYearStatesStatusesAndChildrenKept()
        ' NewCase gives year 2010 and NJ for both parties. Each setter below is therefore a real
        ' change, and ReceiverStateID stays NJ because only the payor's state is set.
        Dim Manager As CaseManager = NewCase()
        Manager.PayorName = "John Doe"
        Manager.CaseYearID = "2009"
        Manager.PayorStateID = "NY"
        Manager.PayorTaxFillingStatusID = CDFEnum.TaxFilingStatus.HeadOfHousehold
        Manager.NumChildrenBelow12 = 2
        Assert.True(Manager.IsDirty)
        Assert.Equal("John Doe", Manager.PayorName)
        Assert.Equal("2009", Manager.CaseYearID)
        ' The stored state id is turned back into its short name by GetStateShortDesc.
        Assert.Equal("NY", Manager.GetStateShortDesc(Manager.PayorStateID))
        Assert.Equal("NJ", Manager.ReceiverStateID)
        ' The filing status is stored as an Integer, so the enum is converted with CInt for the
        ' comparison.
        Assert.Equal(CInt(CDFEnum.TaxFilingStatus.HeadOfHousehold), Manager.PayorTaxFillingStatusID)
        Assert.Equal(2, Manager.NumChildrenBelow12)
        ' The year's data items are loaded for the new year.
        Assert.NotEmpty(Manager.DataItemsObject.DataTable.Select("DataItemID = 1"))
    End Sub

    <Fact>
    Public Sub CaseInformation_OvernightBoxesShowTheCaseAndTakeThreeDigits()
        Dim Manager As CaseManager = NewCase()
        Dim Screen As Form = ElbeZa.Registrar.Instance().Shell.ContainerForm
        ' Box searches the whole control tree of the container form by name and casts the first
        ' match. A missing name makes the (0) index throw.
        Dim Box As Func(Of String, MaskedTextBox) = Function(Name) CType(Screen.Controls.Find(Name, True)(0), MaskedTextBox)
        Assert.Equal("365", Shown(Box("mskROverNights")))
        Assert.Equal("365", Shown(Box("mskTotOverNights")))
        ' Typing into NCP, as the user does: all three digits reach the box and the case.
        Dim Ncp As MaskedTextBox = Box("mskPOverNights")
        ' TypeInto selects the box's text first, so the three keys replace what was shown instead
        ' of being added to it.
        TypeInto(Ncp, "100")
        Assert.Equal("100", Shown(Ncp))
        Assert.Equal(100, Manager.PayorOverNights)
    End Sub

    <Fact>
    Public Sub CaseInformation_TypedNcpOvernightsShowTheRestInTheCpBox()
        Dim Manager As CaseManager = NewCase()
        Dim Screen As Form = ElbeZa.Registrar.Instance().Shell.ContainerForm
        TypeInto(CType(Screen.Controls.Find("mskPOverNights", True)(0), MaskedTextBox), "100")
        ' The CP nights are the rest of the year: 365 - 100 = 265.
        Assert.Equal(265, Manager.ReceiverOverNights)
        Assert.Equal("265", Shown(CType(Screen.Controls.Find("mskROverNights", True)(0), MaskedTextBox)))
    End Sub

    <Fact>
    Public Sub CaseInformation_ClearedChildrenCountShowsEmptyAndIsNoChildren()
        Dim Manager As CaseManager = NewCase()
        Dim Box As MaskedTextBox = CType(ElbeZa.Registrar.Instance().Shell.ContainerForm.Controls.Find("mskNumChildrenBelow12", True)(0), MaskedTextBox)
        TypeInto(Box, "2")
        Assert.Equal(2, Manager.NumChildrenBelow12)
        ' With the text selected, a backspace clears the box, and an empty box is stored as zero
        ' children.
        TypeInto(Box, ControlChars.Back)
        Assert.Equal("", Shown(Box))
        Assert.Equal(0, Manager.NumChildrenBelow12)
    End Sub

    <Fact>
    Public Sub CaseInformation_ClickedCountBoxTakesTheFocusAfterAnotherPage()
        NewCase()
        Dim Plugin As ElbeZa.Plugin = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.AlimonyVsCS")
        ' ExpBarNav_ is a non-public instance property, so it is read by reflection. If that name
        ' is not found, GetProperty returns Nothing and the GetValue call fails.
        Dim Nav As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar = CType(Plugin.GetType.GetProperty("ExpBarNav_", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Plugin, Nothing), Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)
        ' Page 2 is shown first, so checking item 1 below is a real page change.
        Nav.Groups("Main").Items("2").Checked = True
        ' The clicked navigation button has the focus when the page change rebuilds it away.
        Nav.Controls.OfType(Of CheckBox).First(Function(b) b.Text = "Case Information").Focus()
        Nav.Groups("Main").Items("1").Checked = True
        Dim Box As Control = ElbeZa.Registrar.Instance().Shell.ContainerForm.Controls.Find("mskNumChildrenBelow12", True)(0)
        Dim WndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        ' &H201 and &H202 are the Win32 left-button-down and left-button-up messages, and wParam 1
        ' on the down message marks the left button as pressed. Passed straight to
        ' Control.WndProc, they make a click without a real mouse.
        For Each Msg As Integer In {&H201, &H202}
            WndProc.Invoke(Box, {Message.Create(Box.Handle, Msg, New IntPtr(If(Msg = &H201, 1, 0)), IntPtr.Zero)})
        Next
        ' After the click, the children count box must hold the focus even though the page change
        ' removed the control that had it.
        Assert.True(Box.Focused)
    End Sub

    ''' <summary>Types into a box as the user does (the click that enters it selects its text).</summary>
    Private Shared Sub TypeInto(ByVal Box As MaskedTextBox, ByVal Keys As String)
        Box.SelectAll()
        ' OnKeyPress is protected, so it is invoked by reflection. Invoke dispatches to the
        ' MaskedTextBox override, where the mask takes each character.
        Dim KeyPress As Reflection.MethodInfo = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        For Each Key As Char In Keys
            KeyPress.Invoke(Box, {New KeyPressEventArgs(Key)})
        Next
    End Sub

    ''' <summary>The text a box shows (the text box's own text, not the entries its mask holds).</summary>
    Private Shared Function Shown(ByVal Box As TextBoxBase) As String
        ' The DynamicMethod calls TextBoxBase's Text getter with OpCodes.Call rather than
        ' Callvirt. This skips the MaskedTextBox override of Text and returns the text the box
        ' itself holds.
        Dim Getter As New Reflection.Emit.DynamicMethod("Shown", GetType(String), {GetType(TextBoxBase)}, GetType(TextBoxBase))
        Dim IL As Reflection.Emit.ILGenerator = Getter.GetILGenerator
        IL.Emit(Reflection.Emit.OpCodes.Ldarg_0)
        IL.Emit(Reflection.Emit.OpCodes.Call, GetType(TextBoxBase).GetProperty("Text").GetGetMethod)
        IL.Emit(Reflection.Emit.OpCodes.Ret)
        ' Trim drops surrounding white space, so a box with fewer digits than its mask compares
        ' equal to the bare number.
        Return CStr(Getter.Invoke(Nothing, {Box})).Trim
    End Function

    <Fact>
    Public Sub Income_ItemsPerParty_FederalAndStateGrossTotals()
        Dim Manager As CaseManager = NewCase()
        ' The two amounts are the payor's and the receiver's. The payor's gross is 50000 + 1000 =
        ' 51000, and the receiver's is 30000 + 0.
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 50000, 30000)
        SetItem(Manager, CDFEnum.DataItem.InterestOrdinaryDividends, 1000, 0)
        Assert.Equal(51000, Fed(Manager.Payor).GrossIncome)
        Assert.Equal(30000, Fed(Manager.Receiver).GrossIncome)
        Assert.Equal(51000, State(Manager.Payor).GrossIncome)
        ' Non-taxable income is income of the party but is no taxable income.
        SetItem(Manager, DataItems.DataItem.NonTaxableIncome, 4000, 0)
        Assert.Equal(51000, Fed(Manager.Payor).GrossIncome)
    End Sub

    <Fact>
    Public Sub FederalTax_BracketsStandardDeductionExemptionFICA()
        Dim Manager As CaseManager = NewCase()
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 50000, 30000)
        With Fed(Manager.Payor)
            Assert.Equal(5700, .StandardDeduction)
            Assert.Equal(3650, .AppliedExemptions)
            ' Taxable income is 50000 - 5700 standard deduction - 3650 exemption = 40650.
            Assert.Equal(40650, .TaxableIncome)
            ' 2010 single: 10% to 8,375, 15% to 34,000, 25% above (each bracket rounded).
            Assert.Equal(838 + 3844 + 1663, .FederalTax)
            Assert.Equal(0, .AlternativeMinTax)
        End With
        ' 3825 is 7.65% of the 50000 in wages.
        Assert.Equal(3825, Manager.Payor.FICADeduction)
        ' Married filing jointly has wider brackets and a larger standard deduction.
        Manager.PayorTaxFillingStatusID = CDFEnum.TaxFilingStatus.MarriedFilingJointly
        ' The joint standard deduction of 11400 is twice the single 5700. With the same income,
        ' the tax must fall below the single figure of 6345.
        Assert.Equal(11400, Fed(Manager.Payor).StandardDeduction)
        Assert.True(Fed(Manager.Payor).FederalTax < 6345)
    End Sub

    <Fact>
    Public Sub FederalTax_AdjustmentsAndItemizedDeductions()
        Dim Manager As CaseManager = NewCase()
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 100000, 0)
        SetItem(Manager, DataItems.DataItem.AlimonyPaidPriorMarriage, 10000, 0)
        ' Alimony paid for a prior marriage is taken off as an adjustment: 100000 - 10000 = 90000
        ' AGI.
        Assert.Equal(90000, Manager.Payor.AdjustedGrossIncome)
        ' Charity above the standard deduction is itemized instead.
        SetItem(Manager, DataItems.DataItem.CharityContributions, 9000, 0)
        ' The 9000 in charity exceeds the 5700 standard deduction, so the applied deduction is the
        ' itemized 9000.
        Assert.Equal(9000, Fed(Manager.Payor).AppliedDeductions)
    End Sub

    <Fact>
    Public Sub StateTax_NJBracketsAfterExemption_OtherStateDiffers()
        Dim Manager As CaseManager = NewCase()
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 50000, 50000)
        Assert.Equal(1000, State(Manager.Payor).StateExemptions)
        ' State taxable income is 50000 wages - 1000 exemption = 49000, and 1215 is the NJ tax on
        ' that amount.
        Assert.Equal(49000, State(Manager.Payor).StateTaxableIncome)
        Assert.Equal(1215, State(Manager.Payor).StateTax)
        ' Only the receiver's state changes and both incomes are equal, so the two state taxes can
        ' differ only by state.
        Manager.ReceiverStateID = "NY"
        Assert.NotEqual(State(Manager.Payor).StateTax, State(Manager.Receiver).StateTax)
    End Sub

    <Fact>
    Public Sub AMT_TopGridShowsTheAGILineUnderItsColumns()
        SetItem(NewCase(), CDFEnum.DataItem.SalariesWagesTips, 50000, 20000)
        Dim Top As New ElbeZa.CDF.GUI.Controls.ucAMTTopSummary
        ' RefreshControl fills the control from the current case, set just above by NewCase and
        ' SetItem, without placing it on a screen.
        Top.RefreshControl()
        Dim Grid As DataGridView = Top.Controls.OfType(Of DataGridView).Single
        ' Reading Handle creates the grid's window before its rows and formatted values are read.
        Assert.NotEqual(IntPtr.Zero, Grid.Handle)
        ' There is a single row: the label, the payor and receiver AGI with thousands separators,
        ' and a blank last cell, joined with "|".
        Assert.Equal({"Adjusted Gross Income: |50,000|20,000| "}, Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue)))))
    End Sub

    <Fact>
    Public Sub DisposableIncome_IsGrossIncomeLessAllTaxes_NonTaxableIncomeCounts()
        Dim Manager As CaseManager = NewCase()
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 50000, 0)
        ' Disposable income is 50000 - 6345 federal - 1215 NJ - 3825 FICA = 38615.
        Assert.Equal(50000 - 6345 - 1215 - 3825, Manager.Payor.DisposalIncome)
        SetItem(Manager, DataItems.DataItem.NonTaxableIncome, 5000, 0)
        ' The 5000 non-taxable income adds to disposable income while every tax stays the same.
        Assert.Equal(55000 - 6345 - 1215 - 3825, Manager.Payor.DisposalIncome)
    End Sub
End Class
