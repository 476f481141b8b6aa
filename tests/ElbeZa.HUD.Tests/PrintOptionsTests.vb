Imports System.Windows.Forms
Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Xunit

''' <summary>
''' Modules > Advanced Printing > Buyer Only, Seller Only and Without Total: the HUD-1 preview with
''' one side's figures or the totals left blank.
''' </summary>
Public Class PrintOptionsTests

    Public Sub New()
        ' The forms in the start-up folder, as PrintTests puts them there.
        Dim forms As New PrintTests
    End Sub

    ''' <summary>The merged text of each amount field of the preview, by its tag.</summary>
    Private Shared Function Figures(ByVal bo As Purchase, ByVal type As Constants.DataType) As Dictionary(Of String, String)
        ' Each call builds its own preview on Letter paper for the given data type, so each
        ' variant is read on its own.
        Dim pv As New Print.ucPreview(bo, PrintBase.PaperType.Letter, type)
        Dim result As New Dictionary(Of String, String)
        Using f As New Form With {.ShowInTaskbar = False}
            f.Controls.Add(pv)
            ' The preview is shown and messages are pumped so that its fields are merged before
            ' they are read.
            f.Show()
            Application.DoEvents()
            For Each fld As TXTextControl.ApplicationField In pv.TxControl.ApplicationFields
                ' Only fields whose first parameter contains "Amt" are kept, keyed by that tag; if
                ' a tag repeats, the last field's text wins.
                If fld.Parameters(0).Contains("Amt") Then result(fld.Parameters(0)) = fld.Text.Trim
            Next
        End Using
        Return result
    End Function

    <Fact>
    Public Sub BuyerOnlySellerOnlyAndWithoutTotalBlankTheirFigures()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            With t.Manager.PurchaseBO
                .Group100.Line1Amount = 300000
                .Group200.Line2Amount = 240000
                .Group500.Line4.Amount = 150000
                .Group800.Line4.BorrowerAmt = 400
                .Group800.Line4.SellerAmt = 300
                .Group1100.Line1.BorrowerAmt = 500
                .Group1100.Line1.SellerAmt = 200
            End With
            Dim borrower As String() = {"G100.L1.Amt", "G200.L2.Amt", "G300.L3.Amt", "G800.L4.BAmt", "G1100.L1.BAmt", "G1400.L0.BAmt"}
            Dim seller As String() = {"G400.L1.Amt", "G500.L4.Amt", "G500.L20.Amt", "G600.L3.Amt", "G800.L4.SAmt", "G1100.L1.SAmt", "G1400.L0.SAmt"}

            Dim buyerOnly = Figures(t.Manager.PurchaseBO, Constants.DataType.BuyerOnly)
            ' G300.L3 is 300,000 + 900 − 240,000 = 60,900, where 900 is the borrower charges 400 +
            ' 500 shown at G1400.L0.BAmt.
            Assert.Equal({"300,000.00", "240,000.00", "60,900.00", "400.00", "500.00", "900.00"}, borrower.Select(Function(k) buyerOnly(k)))
            Assert.All(seller, Sub(k) Assert.Equal("", buyerOnly(k)))

            Dim sellerOnly = Figures(t.Manager.PurchaseBO, Constants.DataType.SellerOnly)
            ' On the seller side, 150,000 plus seller charges of 300 + 200 gives 150,500 at
            ' G500.L20, and 300,000 − 150,500 = 149,500 at G600.L3.
            Assert.Equal({"300,000.00", "150,000.00", "150,500.00", "149,500.00", "300.00", "200.00", "500.00"}, seller.Select(Function(k) sellerOnly(k)))
            Assert.All(borrower, Sub(k) Assert.Equal("", sellerOnly(k)))

            Dim noTotal = Figures(t.Manager.PurchaseBO, Constants.DataType.WithoutTotal)
            ' Without Total blanks the section totals and the cash lines, while the single line
            ' figures keep their values.
            Assert.All({"G100.L20.Amt", "G200.L20.Amt", "G300.L3.Amt", "G400.L20.Amt", "G500.L20.Amt", "G600.L3.Amt"}, Sub(k) Assert.Equal("", noTotal(k)))
            Assert.Equal({"300,000.00", "240,000.00", "300,000.00", "150,000.00", "400.00", "300.00"}, {"G100.L1.Amt", "G200.L2.Amt", "G400.L1.Amt", "G500.L4.Amt", "G800.L4.BAmt", "G800.L4.SAmt"}.Select(Function(k) noTotal(k)))
        End Using
    End Sub

    ''' <summary>The HUD-1A's net settlement (lines 1600-1604) with its figures, and blank without totals.</summary>
    <Fact>
    Public Sub RefinanceWithoutTotalBlanksTheNetSettlement()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Refinance)
            With t.Manager.PurchaseBO
                .Group1600.LoanAmount = 200000
                .Group1600.BorrowerPaidAmount = 5000
                .Group800.Line4.BorrowerAmt = 400
            End With
            Dim netSettlement As String() = {"G1600.L0.LoanAmt", "G1600.L0.AmtFromB", "G1600.L0.AmtToB"}
            Dim all = Figures(t.Manager.PurchaseBO, Constants.DataType.AllData)
            ' The expected 204,600.00 equals 200,000 + 5,000 − 400.
            Assert.Equal({"200,000.00", "5,000.00", "204,600.00"}, netSettlement.Select(Function(k) all(k)))
            Dim noTotal = Figures(t.Manager.PurchaseBO, Constants.DataType.WithoutTotal)
            Assert.All(netSettlement, Sub(k) Assert.Equal("", noTotal(k)))
            ' A charge line outside the net settlement keeps its figure when totals are left out.
            Assert.Equal("400.00", noTotal("G800.L4.BAmt"))
        End Using
    End Sub
End Class
