Imports System.IO
Imports System.Windows.Forms
Imports ElbeZa.HUD
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' The Documents tab of the purchase screen: the templates of the user folder, merged with the case
''' and kept with it.
''' </summary>
Public Class DocumentsTabTests

    ''' <summary>
    ''' Points the user-template preference at a fresh folder holding one RTF template, opens a new
    ''' purchase on a hidden host form, and follows that template from the tree through the merged
    ''' viewer to the case's saved documents.
    ''' </summary>
    <Fact>
    Public Sub UserTemplateIsListedByNameMergedWithTheCaseAndSavedWithIt()
        ' The resources are disposed in reverse order, so the Dialogs answerer goes first and the
        ' HudTestCase goes last, which restores DefaultDbLocation and deletes the temporary
        ' folder; answers.Text is what the save message is checked against.
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider), host As New Form With {.ShowInTaskbar = False}, answers As New Dialogs
            Dim userFolder As String = Path.Combine(t.Folder, "HUD Templates")
            Directory.CreateDirectory(userFolder)
            ' The merge field sits inside an RTF field whose result text is "Seller", so finding
            ' the seller's full name in the viewer later proves the merge replaced that
            ' placeholder.
            File.WriteAllText(Path.Combine(userFolder, "Closing Letter.rtf"), "{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\pard Dear {\field{\*\fldinst MERGEFIELD ""es|n:GSeller.Names|t:Txt|""}{\fldrslt Seller}},\par}")
            ' Holds the earlier preference value so the Finally block can put it back; Nothing
            ' means the value did not exist before.
            Dim oldFolder As Object
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference")
                oldFolder = key.GetValue("UserDocsTemplatePath")
                key.SetValue("UserDocsTemplatePath", userFolder)
            End Using
            Try
                t.Manager.CreateNew(Constants.FileType.Purchase)
                ' The seller's name is set before the screen opens, so the merge has a value to
                ' put into the template's field.
                t.Manager.PurchaseBO.Seller.Name1 = "Sam Seller"
                Dim screen = PartyContactsTests.ShowPurchaseScreen(host)
                Dim tabs As TabControl = Dialogs.Find(Of TabControl)(screen, "tabMain")
                ' The tab page is looked up by the enum's name as its key; DoEvents lets the
                ' selection's handlers fill the tree before it is searched.
                tabs.SelectedTab = tabs.TabPages(Constants.HudTabs.DOCUMENTS.ToString)
                Application.DoEvents()

                Dim tree As TreeView = Dialogs.Find(Of TreeView)(screen, "tvDocs_")
                ' The second root branch holds the user folder's templates; Single fails on zero
                ' or several entries, so a stray file in the folder also breaks the test, and the
                ' node text carries no .rtf extension.
                Dim template As TreeNode = tree.Nodes(1).Nodes.Cast(Of TreeNode)().Single()
                Assert.Equal("Closing Letter", template.Text)
                tree.SelectedNode = template
                ' Pumping messages lets the selection load the template into the viewer and merge
                ' it before the viewer's text is read.
                Application.DoEvents()
                Dim viewer As TXTextControl.TextControl = Dialogs.Find(Of TXTextControl.TextControl)(screen, "txViewer_")
                Assert.Contains("Dear Sam Seller,", viewer.Text)

                ' The toolbar is picked as the one strip holding both Save and SpellCheck, which
                ' tells it apart from the screen's other tool strips.
                Dim toolbar As ToolStrip = Dialogs.AllControls(screen).OfType(Of ToolStrip)().First(Function(s) s.Items.ContainsKey("Save") AndAlso s.Items.ContainsKey("SpellCheck"))
                Dialogs.ClickItem(toolbar.Items("Save"))
                Assert.Contains("saved with the case file", answers.Text)
                Assert.Equal({"Closing Letter"}, tree.Nodes(2).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
                Assert.Equal(1, t.Manager.PurchaseBO.Documents.Count())
            Finally
                ' Runs even when an assertion fails, so later tests see the earlier folder;
                ' DeleteValue with False does not throw when the value is absent.
                Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference")
                    If oldFolder Is Nothing Then key.DeleteValue("UserDocsTemplatePath", False) Else key.SetValue("UserDocsTemplatePath", oldFolder)
                End Using
            End Try
        End Using
    End Sub

    ''' <summary>Edit on a template outside the user folder: the designer offers its file name in the user folder and saves it there.</summary>
    <Fact>
    Public Sub DesignerSavesABaseTemplateIntoTheUserFolder()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider)
            Dim userFolder As String = Path.Combine(t.Folder, "HUD Templates"), systemFolder As String = Path.Combine(t.Folder, "Common")
            Directory.CreateDirectory(userFolder)
            Directory.CreateDirectory(systemFolder)
            File.WriteAllText(Path.Combine(systemFolder, "Deed.rtf"), "{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\pard Deed of sale\par}")
            ' The template lies in the system folder rather than the user folder, which is the
            ' case where the designer must offer a new file name inside the user folder.
            Dim designer As New frmTemplateDesigner(Path.Combine(systemFolder, "Deed.rtf"), userFolder)
            ' Runs on the shown designer: it clicks the save item and closes the form so
            ' ShowDialog returns, while Dialogs answers "Save" to the prompt that the click
            ' raises.
            Dim saveAndClose As Action(Of Form) =
                Sub(f)
                    ' The save item is searched across every tool strip of the form, because only
                    ' its name is known, not the strip that holds it.
                    Dialogs.AllControls(f).OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).First(Function(i) i.Name = "tsSave_").PerformClick()
                    f.Close()
                End Sub
            Using answers As New Dialogs(saveAndClose, "Save")
                designer.ShowDialog()
            End Using
            ' GetFullPath normalises NewTemplateName, so an equivalent path written another way
            ' still compares equal.
            Assert.Equal(Path.Combine(userFolder, "Deed.rtf"), Path.GetFullPath(designer.NewTemplateName))
            Assert.Contains("Deed of sale", File.ReadAllText(Path.Combine(userFolder, "Deed.rtf")))
        End Using
    End Sub

    ''' <summary>
    ''' The HUD system templates shipped in Templates\Common: the started program's Documents tab
    ''' lists them under System Templates, Common and merges one with the case.
    ''' </summary>
    <Fact>
    Public Sub SystemTemplatesOfCommonAreListedAndMergedWithTheCase()
        ' Drives the running program from HudProgram rather than a HudTestCase; the borrower's
        ' name is set before the tab opens so the merge can use it.
        NewPurchase().Borrower.Name1 = "Bob Buyer"
        Using answers As New Dialogs
            Dim tabs As TabControl = Dialogs.Find(Of TabControl)(Page(), "tabMain")
            tabs.SelectedTab = tabs.TabPages(Constants.HudTabs.DOCUMENTS.ToString)
            Application.DoEvents()
        End Using
        ' The first child of the first root branch is System Templates, Common.
        Dim common As TreeNode = Dialogs.Find(Of TreeView)(Page(), "tvDocs_").Nodes(0).Nodes(0)
        ' Sorting makes the comparison independent of the order in which the folder lists its
        ' files.
        Assert.Equal({"Closing Letter", "Lender Cover Letter"}, common.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).OrderBy(Function(n) n))
        common.TreeView.SelectedNode = common.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Closing Letter")
        Application.DoEvents()
        Assert.Contains("Dear Bob Buyer,", Dialogs.Find(Of TXTextControl.TextControl)(Page(), "txViewer_").Text)
    End Sub

    ''' <summary>Closing the designer with changes, Yes to save, and the save fails (its folder is gone): the designer stays open, so the edits are not lost.</summary>
    <Fact>
    Public Sub DesignerStaysOpenWhenSavingOnCloseFails()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider)
            Dim userFolder As String = Path.Combine(t.Folder, "HUD Templates")
            Directory.CreateDirectory(userFolder)
            File.WriteAllText(Path.Combine(userFolder, "Deed.rtf"), "{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\pard Deed of sale\par}")
            Dim designer As New frmTemplateDesigner(Path.Combine(userFolder, "Deed.rtf"), userFolder)
            Dim openAfterFailedSave As Boolean
            Dim editAndClose As Action(Of Form) =
                Sub(f)
                    ' Replacing the selection changes the document, which is what makes the first
                    ' Close ask whether to save.
                    Dialogs.Find(Of TXTextControl.TextControl)(f, "txDesigner_").Selection.Text = "Draft "
                    ' With the user folder gone, saving into it fails.
                    Directory.Delete(userFolder, True)
                    ' The answers are used in order: "Yes" to save on this Close, "OK" to the
                    ' failure message, then "No" on the second Close, so that the dialog can end
                    ' and ShowDialog returns.
                    f.Close()
                    openAfterFailedSave = f.Visible
                    f.Close()
                End Sub
            Using answers As New Dialogs(editAndClose, "Yes", "OK", "No")
                designer.ShowDialog()
                ' The failed save's message contains "Invalid".
                Assert.Contains("Invalid", answers.Text)
            End Using
            Assert.True(openAfterFailedSave)
        End Using
    End Sub

    ''' <summary>Check box field properties: a true value with "_" is refused on Ok, and Cancel then leaves the field's text as it was.</summary>
    <Fact>
    Public Sub RefusedCheckBoxValueLeavesTheFieldAsItWasAfterCancel()
        ' A Word-format MERGEFIELD whose single parameter carries the field's encoded properties;
        ' its Text starts as "Owner", which is what must survive the cancel.
        Dim field As New TXTextControl.ApplicationField(TXTextControl.ApplicationFieldFormat.MSWord, "MERGEFIELD", "Owner", {"es|n:Owner|t:Chk|f:Yes_No|"})
        Using properties As New frmMergeTextProperties(field), answers As New Dialogs
            ' Shown modeless so that the test can set the controls itself; DoEvents lets the form
            ' finish loading first.
            properties.Show()
            Application.DoEvents()
            Dialogs.Find(Of TextBox)(properties, "txtFldText").Text = "Owner occupied"
            Dialogs.Find(Of TextBox)(properties, "txtTrueVal").Text = "Y_es"
            ' Ok refuses the "_" in the true value and shows a message that Dialogs answers;
            ' Cancel then closes the form without writing anything back to the field.
            Dialogs.Find(Of Button)(properties, "btnOk").PerformClick()
            Dialogs.Find(Of Button)(properties, "btnCancel").PerformClick()
            Assert.Contains("Merge value can not have _.", answers.Text)
        End Using
        ' Checked after the form is disposed, so nothing pending on it can still change the field.
        Assert.Equal("Owner", field.Text)
    End Sub
End Class
