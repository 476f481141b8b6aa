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
        ' Each of the two New clicks opens a line dialog that the next Line answer fills; OK then
        ' keeps both lines.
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
                                          ' The current cell is put on the row of the line added
                                          ' first, so Edit must open that line and not the one
                                          ' just added.
                                          Grid.CurrentCell = Grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "Survey credit").Cells(0)
                                          Dialogs.ClickItem(Items("Edit"))
                                          Dialogs.Find(Of Button)(f, "btnOK").PerformClick()
                                      End Sub
        ' Opened reads the description in the line dialog that Edit opens, then closes it without
        ' clicking OK.
        Dim Opened As Action(Of Form) = Sub(f)
                                            Edited = Dialogs.Find(Of TextBox)(f, "txtDesc").Text
                                            f.Close()
                                        End Sub
        Using Answers As New Dialogs(More, Line("Survey credit", 150), Line("HOA credit", 250), Opened)
            Dialogs.Find(Of Button)(Page(), "btn200More").PerformClick()
        End Using
        Assert.Equal("Survey credit", Edited)
    End Sub

    ''' <summary>Section 200's More: Cancel after an add drops the line without asking to save it.</summary>
    <Fact>
    Public Sub MoreLinesOfSection200_CancelAfterAnAdd_DropsTheLineWithoutAsking()
        Dim Bo As Purchase = NewPurchase()
        Dim More As Action(Of Form) = Sub(f)
                                          Dialogs.ClickItem(Dialogs.AllControls(f).OfType(Of ToolStrip)().First().Items("New"))
                                          Dialogs.Find(Of Button)(f, "btnCancel").PerformClick()
                                      End Sub
        ' "Yes" is queued in case a save prompt appears; the assertion then checks that no Save
        ' Changes prompt was seen.
        Using Answers As New Dialogs(More, Line("Repair credit", 1500), "Yes")
            Dialogs.Find(Of Button)(Page(), "btn200More").PerformClick()
            Assert.DoesNotContain("Save Changes", Answers.Text)
        End Using
        Assert.Equal(0.0, Bo.Group200.Line20Amount)
    End Sub

    ''' <summary>Section 1000's More: a description typed past the 80 characters the dialog allows is cut to 80.</summary>
    <Fact>
    Public Sub MoreLinesOfSection1000_LongDescriptionIsCutToItsLimit()
        NewPurchase()
        Dim Typed As Integer = -1
        Dim More As Action(Of Form) = Sub(f)
                                          Dialogs.ClickItem(Dialogs.AllControls(f).OfType(Of ToolStrip)().First().Items("New"))
                                          f.Close()
                                      End Sub
        Dim Detail As Action(Of Form) = Sub(f)
                                            Dim Box As TextBox = Dialogs.Find(Of TextBox)(f, "txtDescription")
                                            Box.Text = New String("x"c, 100)
                                            ' OnKeyUp is protected, so it is invoked through
                                            ' reflection to run the key-up handling that cuts the
                                            ' text; setting Text alone raises no KeyUp.
                                            GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.X)})
                                            Typed = Box.Text.Length
                                            f.Close()
                                        End Sub
        ' The second page of tabMain is selected before btn1000More is clicked.
        Dim Tabs As TabControl = Dialogs.Find(Of TabControl)(Page(), "tabMain")
        Tabs.SelectedTab = Tabs.TabPages(ElbeZa.HUD.Constants.HudTabs.Page2.ToString)
        ' The two "No" answers take the prompts raised after the detail and More dialogs are
        ' closed.
        Using Answers As New Dialogs(More, Detail, "No", "No")
            Dialogs.Find(Of Button)(Page(), "btn1000More").PerformClick()
        End Using
        Assert.Equal(80, Typed)
    End Sub

    ''' <summary>The answer to a More dialog's line dialog: the description and amount typed, then OK.</summary>
    Private Shared Function Line(ByVal Description As String, ByVal Amount As Double) As Action(Of Form)
        ' The amount is set through the currency editor's Value rather than its text.
        Return Sub(f)
                   Dialogs.Find(Of TextBox)(f, "txtDesc").Text = Description
                   Dialogs.Find(Of Infragistics.Win.UltraWinEditors.UltraCurrencyEditor)(f, "uceAmt").Value = Amount
                   Dialogs.Find(Of Button)(f, "btnOK").PerformClick()
               End Sub
    End Function

End Class
