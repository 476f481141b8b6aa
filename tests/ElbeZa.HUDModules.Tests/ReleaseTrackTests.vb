Imports System.IO
Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Xunit

''' <summary>
''' Release tracking (077 over 038's ReleaseTrack) against the release-tracking stand-in.
''' </summary>
Public Class ReleaseTrackTests

    ''' <summary>A filer with a federal employer ID, as the filer dialog fills it.</summary>
    Friend Shared Sub FillFiler(ByVal Filer As ReleaseFiler, ByVal taxID As String)
        ' Fills every field of the filer dialog, with an employer ID as the tax ID type.
        With Filer
            .Company = "Title Firm"
            .ContactName = "Jane Agent"
            .Phone = "555-0100"
            .Email = "jane@title.example"
            .Address.StreetAddress = "1 Main St"
            .Address.City = "Newark"
            .Address.State = "NJ"
            .Address.Zip = "07102"
            .FedIDType = Constants.TaxIdType.EIN
            .FedID = taxID
        End With
    End Sub

    ''' <summary>A saved purchase with its imported order, a filer and one lien.</summary>
    Private Shared Function NewOrder(ByVal t As HudTestCase, ByVal taxID As String) As BO.ReleaseTrack
        With t.Manager
            .CreateNew(Constants.FileType.Purchase)
            ' A borrower name, so the imported order has a buyer.
            .PurchaseBO.Borrower.Name1 = "John Buyer"
            .PurchaseBO.ReCreateReleaseTrack()
            ' Saving gives the file a name, which the order needs before it can be submitted.
            .SaveFile(Path.Combine(t.Folder, "Order.hud"), False, False)
        End With
        Dim rt As BO.ReleaseTrack = t.Manager.PurchaseBO.ReleaseTrackBO
        FillFiler(rt.FilerBO, taxID)
        ' Only the first lien gets a payoff company, a loan number and dates.
        With rt.TracksList(0)
            .PayoffEntity = "First Bank"
            .LoanNum = "L-1"
            .LienDate = Today.AddYears(-5).ToShortDateString
            .PayoffDate = Today.ToShortDateString
        End With
        Return rt
    End Function

    <Fact>
    Public Sub SubmittedOrderGetsOrderAndLienNumbersAndEditRemovesIt()
        Services.Start()
        Using t As New HudTestCase
            Dim taxID As String = Services.NewTaxID()
            Dim rt As BO.ReleaseTrack = NewOrder(t, taxID)
            Assert.Equal("Release Track account created.", rt.FilerBO.CreateAccount("secret1", "secret1"))

            rt.SubmitOrder("secret1")
            ' Stores the filer password with the remember flag set. The password form for editing
            ' then reads both back.
            Call New BO.DefaultRTSettings().SaveFilerIdKey("<FILER_ID_KEY>", "secret1", True)
            Dim pwd As New frmFilerPwd(rt, frmFilerPwd.PwdFor.Edit)
            Assert.Equal("secret1", pwd.FilerPasswrod)
            Assert.True(pwd.RememberMe)
            Assert.True(rt.IsReleaseTrackSubmitted)
            Assert.StartsWith(rt.OrderInfo.ConfirmationID & "-", rt.TracksList(0).ConfirmationID)

            Dim status As DataTable = rt.GetOrderStatus(taxID, "secret1")
            Assert.Equal("First Bank", status.Rows(0)("PayoffEntity"))
            Assert.Equal("Title Firm", status.Rows(0)("FirmName"))
            ' A range from today to today includes the order that was just submitted.
            Assert.Equal(Of Integer)(1, rt.GetFilerOrders(taxID, "secret1", Today, Today).Rows.Count)
            ' A reversed date range throws, and the exception message says why.
            Assert.Equal("From date must not be later than To date.", Assert.ThrowsAny(Of Exception)(Function() rt.GetFilerOrders(taxID, "secret1", Today, Today.AddDays(-1))).Message)

            ' A wrong password throws and leaves the order submitted.
            Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() rt.OpenForEditing("wrong99"))
            Assert.Contains("Invalid filer tax ID, password or order number", ex.Message)
            Assert.True(rt.IsReleaseTrackSubmitted)

            ' With the right password, the order is withdrawn: its confirmation number is cleared
            ' and no orders are listed any more.
            rt.OpenForEditing("secret1")
            Assert.False(rt.IsReleaseTrackSubmitted)
            Assert.Equal("", rt.OrderInfo.ConfirmationID)
            Assert.Equal(Of Integer)(0, rt.GetFilerOrders(taxID, "secret1", Today, Today).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub LiensGetNumberedTabsUpToFourAndDeleteRenumbersThem()
        Using t As New HudTestCase, answers As New Dialogs
            Dim rt As BO.ReleaseTrack = NewOrder(t, Services.NewTaxID())
            Dim host As New Form
            Dim liens As New ucTracksList(t.Manager.PurchaseBO)
            host.Controls.Add(liens)
            host.Show()
            Dim tabs As TabControl = Dialogs.Find(Of TabControl)(liens, "tabMain_")
            Dim items As ToolStripItemCollection = Dialogs.AllControls(liens).OfType(Of ToolStrip)().First().Items
            Dim names = Function() tabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray()
            ' Three Adds on top of the single lien make four, and at four Add is disabled.
            For i As Integer = 1 To 3
                Dialogs.ClickItem(items("Add"))
            Next
            Assert.Equal({"Lien 1", "Lien 2", "Lien 3", "Lien 4"}, names())
            Assert.False(items("Add").Enabled)

            ' Deletes the third tab after the queued Yes. The remaining tabs are numbered again
            ' from 1, and Add is enabled again below four.
            tabs.SelectedIndex = 2
            answers.Enqueue("Yes")
            Dialogs.ClickItem(items("Delete"))
            Assert.Equal({"Lien 1", "Lien 2", "Lien 3"}, names())
            Assert.Equal(3, rt.TracksList.Count)
            Assert.True(items("Add").Enabled)
            host.Close()
        End Using
    End Sub

End Class
