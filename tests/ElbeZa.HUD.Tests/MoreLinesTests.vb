Imports ElbeZa.HUD.BO
Imports Xunit

''' <summary>
''' A "More" button of the HUD-1 page: the lines entered in its dialog are carried into the
''' section's total and the cash at settlement.
''' </summary>
Public Class MoreLinesTests

    <Fact>
    Public Sub MoreLinesOfSection200AreCarriedIntoItsTotalAndTheCash()
        Dim Bo As Purchase = NewPurchase()
        Bo.Group100.Line1Amount = 300000
        Dim More As Action(Of Form) = Sub(f)
                                          Dim Items As ToolStripItemCollection = Dialogs.AllControls(f).OfType(Of ToolStrip)().First().Items
                                          Dialogs.ClickItem(Items("New"))
                                          Dialogs.ClickItem(Items("New"))
                                          Dialogs.Find(Of Button)(f, "btnOK").PerformClick()
                                      End Sub
        Using Answers As New Dialogs(More, Line("Repair credit", 1500), Line("Tax credit", 250.5))
            Dialogs.Find(Of Button)(Page(), "btn200More").PerformClick()
        End Using
        Assert.Equal(1750.5, Bo.Group200.Line20Amount)
        Assert.Equal(298249.5, Bo.Group300.Line303Amount)
    End Sub

    ''' <summary>Section 200's More: right after an add, a click on the line added before it makes that line the one Edit opens.</summary>
    <Fact>
    Public Sub MoreLinesOfSection200_ClickAfterAnAdd_EditsTheLineClicked()
        NewPurchase()
        Dim Edited As String = Nothing
        Dim More As Action(Of Form) = Sub(f)
                                          Dim Items As ToolStripItemCollection = Dialogs.AllControls(f).OfType(Of ToolStrip)().First().Items
                                          Dialogs.ClickItem(Items("New"))
                                          Dialogs.ClickItem(Items("New"))
                                          Dim Grid As DataGridView = Dialogs.AllControls(f).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().First()
                                          Grid.CurrentCell = Grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "Survey credit").Cells(0)
                                          Dialogs.ClickItem(Items("Edit"))
                                          Dialogs.Find(Of Button)(f, "btnOK").PerformClick()
                                      End Sub
        Dim Opened As Action(Of Form) = Sub(f)
                                            Edited = Dialogs.Find(Of TextBox)(f, "txtDesc").Text
                                            f.Close()
                                        End Sub
        Using Answers As New Dialogs(More, Line("Survey credit", 150), Line("HOA credit", 250), Opened)
            Dialogs.Find(Of Button)(Page(), "btn200More").PerformClick()
        End Using
        Assert.Equal("Survey credit", Edited)
    End Sub

    ''' <summary>The answer to a More dialog's line dialog: the description and amount typed, then OK.</summary>
    Private Shared Function Line(ByVal Description As String, ByVal Amount As Double) As Action(Of Form)
        Return Sub(f)
                   Dialogs.Find(Of TextBox)(f, "txtDesc").Text = Description
                   Dialogs.Find(Of Infragistics.Win.UltraWinEditors.UltraCurrencyEditor)(f, "uceAmt").Value = Amount
                   Dialogs.Find(Of Button)(f, "btnOK").PerformClick()
               End Sub
    End Function

End Class
