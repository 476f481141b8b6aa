Imports System.Windows.Forms
Imports ElbeZa.HUD
Imports Infragistics.Win.UltraWinEditors
Imports Xunit

''' <summary>
''' What the user types on the purchase HUD-1 page: amounts keystroke by keystroke, with the totals
''' following, and dates kept through save and open.
''' </summary>
Public Class TypedEntryTests

    ''' <summary>Types into the box as the keyboard does: it takes the focus, then one character message a key.</summary>
    Private Shared Sub Type(ByVal box As Control, ByVal keys As String)
        Assert.True(box.Focus())
        Dim wndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        For Each key As Char In keys
            wndProc.Invoke(box, New Object() {Message.Create(box.Handle, &H102, New IntPtr(AscW(key)), IntPtr.Zero)})
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Line 801 rebinds section 800 at each keystroke (line 803 follows it): the typed digits stay
    ''' in order, and the charge reaches line 1400, line 103 and the cash of line 303.
    ''' </summary>
    <Fact>
    Public Sub AmountTypedIntoLine801IsKeptAndCarriedIntoTheTotals()
        Using t As New HudTestCase, host As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(1200, 900)}, answers As New Dialogs
            PartyContactsTests.Register(t.Provider)
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim screen = PartyContactsTests.ShowPurchaseScreen(host)
            Dim shown As Func(Of String, String) = Function(name) Dialogs.Find(Of Control)(screen, name).Text
            Type(Dialogs.Find(Of UltraCurrencyEditor)(screen, "uce801Amt"), "1500")
            Assert.Equal("1500", shown("uce801Amt"))
            Type(Dialogs.Find(Of UltraCurrencyEditor)(screen, "uce802Amt"), "")
            Assert.Equal(1500.0, t.Manager.PurchaseBO.Group800.Line1Amount)
            Assert.Equal("$1,500.00", shown("uce801Amt"))
            Assert.Equal("$1,500.00", shown("uce1400Amt_B"))
            Assert.Equal("$1,500.00", shown("uce103Amt"))
            Assert.Equal("$1,500.00", shown("uce303Amt"))
        End Using
    End Sub
    ''' <summary>
    ''' A proration date ticked and picked on line 510, then left for the next box, is in the case
    ''' saved, and the reopened case shows it.
    ''' </summary>
    <Fact>
    Public Sub DatePickedOnLine510IsSavedAndShownAgain()
        Using t As New HudTestCase, host As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(1200, 900)}, answers As New Dialogs
            PartyContactsTests.Register(t.Provider)
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim screen = PartyContactsTests.ShowPurchaseScreen(host)
            Dim picker As DateTimePicker = Dialogs.Find(Of DateTimePicker)(screen, "dtp510From")
            Assert.True(picker.Focus())
            picker.Checked = True
            picker.Value = New Date(2026, 3, 15)
            Type(Dialogs.Find(Of Control)(screen, "txt510Desc"), "")
            Dim file As String = IO.Path.Combine(t.Folder, "Dates.hud")
            t.Manager.SaveFile(file, False, False)
            t.Manager.CreateNew(Constants.FileType.Purchase)
            screen.RefreshControl()
            Assert.False(picker.Checked)
            t.Manager.LoadFile(file)
            screen.RefreshControl()
            Assert.True(t.Manager.PurchaseBO.Group500.Line10.FromDateExists)
            Assert.True(picker.Checked)
            Assert.Equal(New Date(2026, 3, 15), picker.Value.Date)
        End Using
    End Sub

End Class
