Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Xunit

''' <summary>
''' The 1099-S tab (056) over the case's 1099-S objects and the filing service stand-in.
''' </summary>
Public Class S1099Tests

    Private Shared Function NewCase(ByVal t As HudTestCase, ByVal filerTaxID As String) As BO._1099s
        t.Manager.CreateNew(Constants.FileType.Purchase)
        t.Manager.PurchaseBO.Seller.Name1 = "Ann Seller"
        t.Manager.PurchaseBO.ReCreate1099()
        Dim s1099 As BO._1099s = t.Manager.PurchaseBO._1099sBO
        With s1099.FilerBO
            .Name1 = "Title Firm"
            .FedIDType = Constants.TaxIdType.EIN
            .FedID = filerTaxID
        End With
        With s1099.TransInfo
            .FileNum = "F-100"
            .ClosingDate = Today.ToShortDateString
            .GrossProceed = 300000
        End With
        With s1099.SellersList(0)
            .Name1 = "Ann Seller"
            .TaxID = "123456789"
            .GrossAllocation = 300000
        End With
        Return s1099
    End Function

    Private Shared Function Submit(ByVal s1099 As BO._1099s, ByVal sellerIndex As Integer, ByVal pwd As String, ByVal signed As Boolean) As frmSubmit1099s
        Dim frm As New frmSubmit1099s(s1099, s1099.SellersList(sellerIndex).TransID)
        frm.Show()
        Dialogs.Find(Of TextBox)(frm, "txtPwd").Text = pwd
        Dialogs.Find(Of CheckBox)(frm, "chkSigned").Checked = signed
        Dialogs.Find(Of Button)(frm, "btnSubmit").PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub SubmitGivesAConfirmationNumberOnlyWhenSignedWithTheFilersPassword()
        Services.Start()
        Using t As New HudTestCase, answers As New Dialogs
            Dim s1099 As BO._1099s = NewCase(t, Services.NewTaxID())
            Dim seller As Seller = s1099.SellersList(0)

            Assert.False(Submit(s1099, 0, "secret1", False).Is1099sSuccessful)
            Assert.Contains("signed by Seller checkbox must be selected", answers.Text)
            Assert.Equal("", seller.ConfirmationID)

            Assert.True(Submit(s1099, 0, "secret1", True).Is1099sSuccessful)
            Assert.NotEqual("", seller.ConfirmationID)

            Dim second As Seller = s1099.SellersList.Add()
            second.Name1 = "Bob Seller" : second.TaxID = "987654321"
            Assert.False(Submit(s1099, 1, "other99", True).Is1099sSuccessful)
            Assert.Contains("Invalid filer tax ID or password", answers.Text)
            Assert.Equal("", second.ConfirmationID)
        End Using
    End Sub

End Class
