Imports ElbeZa.HUD
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Xunit

''' <summary>
''' The 1099-S amount boxes (masks like "{LOC}n,nnn,nnn,nnn.nn"): the amount shows in the mask's
''' form and an entered amount is the number the case keeps.
''' </summary>
Public Class AmountDisplayTests

    <Fact>
    Public Sub SellerAllocationShowsInItsMaskAndAnEnteredAmountIsKept()
        Using t As New HudTestCase, host As New Form
            t.Manager.CreateNew(Constants.FileType.Purchase)
            t.Manager.PurchaseBO.ReCreate1099()
            Dim seller As BO.Seller = t.Manager.PurchaseBO._1099sBO.SellersList(0)
            seller.GrossAllocation = 1234.5
            Dim page As New ucSeller(seller)
            host.Controls.Add(page)
            host.Show()
            Dim box As UltraMaskedEdit = Dialogs.Find(Of UltraMaskedEdit)(page, "mskGrossAllocation")
            Assert.Equal("1,234.50", box.GetText(MaskMode.IncludeLiterals))
            Assert.Equal("1234.50", box.Text)

            box.Text = "98,765.4"
            Assert.Equal(98765.4, seller.GrossAllocation)
            Assert.Equal("98,765.40", box.GetText(MaskMode.IncludeLiterals))
        End Using
    End Sub

End Class
