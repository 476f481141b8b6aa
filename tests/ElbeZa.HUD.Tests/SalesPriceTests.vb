Imports System.Windows.Forms
Imports ElbeZa.HUD
Imports Xunit

''' <summary>
''' The contract sales price and personal property of section 100 on the seller's side of the
''' purchase HUD-1 page: lines 401/402, the gross amount due to the seller and its cash.
''' </summary>
Public Class SalesPriceTests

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
    ''' 101 and 102 typed in: 401 and 402 follow, and so do 420, 601 and the cash to the seller
    ''' (603); the cash lines show their whole text; the price also becomes the assessed value and
    ''' the brokerage sale price.
    ''' </summary>
    <Fact>
    Public Sub SalesPriceAndPersonalPropertyReachTheSellersSide()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider), host As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(1200, 900)}, answers As New Dialogs
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim screen = PartyContactsTests.ShowPurchaseScreen(host)
            Dim shown As Func(Of String, String) = Function(name) Dialogs.Find(Of Control)(screen, name).Text
            Type(Dialogs.Find(Of Control)(screen, "uce101Amt"), "250000")
            Type(Dialogs.Find(Of Control)(screen, "uce102Amt"), "")
            Assert.Equal("$250,000.00", shown("uce420Amt"))
            Type(Dialogs.Find(Of Control)(screen, "uce102Amt"), "2000")
            Type(Dialogs.Find(Of Control)(screen, "txt104Desc"), "")
            Assert.Contains("Sales price has changed", answers.Text)
            Assert.Equal("$250,000.00", shown("uce401Amt"))
            Assert.Equal("$2,000.00", shown("uce402Amt"))
            Assert.Equal("$252,000.00", shown("uce420Amt"))
            Assert.Equal("$252,000.00", shown("uce601Amt"))
            Assert.Equal("$252,000.00", shown("uce603Amt"))
            Assert.Equal("603. Cash To Seller", shown("lbl603"))
            Dim cash As Label = Dialogs.Find(Of Label)(screen, "lbl303")
            Assert.Equal("303. Cash From Borrower", cash.Text)
            Assert.InRange(cash.PreferredWidth, 1, cash.Width)
            Assert.Equal(250000.0, t.Manager.PurchaseBO.PropertyLocation.AssessedValue)
            Assert.Equal(250000.0, t.Manager.PurchaseBO.Group700.SalePrice)
        End Using
    End Sub

End Class
