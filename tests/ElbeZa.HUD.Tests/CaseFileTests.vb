Imports System.IO
Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Xunit

''' <summary>
''' New, Save, Open and templates through CaseManager, as the File menu runs them.
''' </summary>
Public Class CaseFileTests

    ''' <summary>
    ''' Checks that CreateNew resets the case for each file type. A new purchase starts with zero
    ''' amounts and three tasks from its master list. Switching to a refinance leaves two tasks, so
    ''' the list is replaced rather than added to, and the manager is not dirty.
    ''' </summary>
    <Fact>
    Public Sub NewPurchaseAndRefinanceStartBlankWithTheirMasterTasks()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Assert.Equal(Constants.FileType.Purchase, t.Manager.LoadedFileType)
            Assert.Equal(0.0, t.Manager.PurchaseBO.Group100.Line1Amount)
            Assert.Equal(3, t.Manager.PurchaseBO.GroupTasks.GetDataView().Count)
            t.Manager.CreateNew(Constants.FileType.Refinance)
            Assert.Equal(Constants.FileType.Refinance, t.Manager.LoadedFileType)
            Assert.Equal(2, t.Manager.PurchaseBO.GroupTasks.GetDataView().Count)
            Assert.False(t.Manager.IsDirty)
        End Using
    End Sub

    ''' <summary>
    ''' Round-trips a purchase through SaveFile and LoadFile. Edits set IsDirty, and saving clears
    ''' it and makes the saved path the loaded file name.
    ''' </summary>
    <Fact>
    Public Sub SavedCaseIsEncryptedAndOpensWithItsValues()
        Using t As New HudTestCase
            Dim file As String = Path.Combine(t.Folder, "Smith.hud")
            With t.Manager
                .CreateNew(Constants.FileType.Purchase)
                .PurchaseBO.Group100.Line1Amount = 450000
                .PurchaseBO.Group100.Line2Amount = 1500.5
                .PurchaseBO.Borrower.Name1 = "John Smith"
                .PurchaseBO.Seller.Name1 = "Ann O'Neil"
                Assert.True(.IsDirty)
                .SaveFile(file, False, False)
                Assert.False(.IsDirty)
                Assert.Equal(file, .LoadedFileName)
            End With
            ' Replacing the case with a new refinance first means the values checked below can
            ' only come from the file, not from the case still in memory.
            t.Manager.CreateNew(Constants.FileType.Refinance)
            ' The borrower name must not appear as plain text in the saved file, which is how the
            ' test judges that the case is stored encrypted.
            Assert.DoesNotContain("John Smith", IO.File.ReadAllText(file))
            t.Manager.LoadFile(file)
            With t.Manager.PurchaseBO
                ' The file type comes back from the file as purchase, although a refinance was the
                ' case just before.
                Assert.Equal(Constants.FileType.Purchase, t.Manager.LoadedFileType)
                Assert.Equal(450000.0, .Group100.Line1Amount)
                Assert.Equal(1500.5, .Group100.Line2Amount)
                Assert.Equal("John Smith", .Borrower.Name1)
                Assert.Equal("Ann O'Neil", .Seller.Name1)
            End With
        End Using
    End Sub

    ''' <summary>
    ''' A text file with the wrong extension and a path that does not exist both make LoadFile
    ''' throw. Neither failure leaves a file name loaded, and a case object is still present
    ''' afterwards.
    ''' </summary>
    <Fact>
    Public Sub OpenReportsABadExtensionOrAMissingFileAndKeepsANewCase()
        Using t As New HudTestCase
            Dim wrongExt As String = Path.Combine(t.Folder, "Smith.txt")
            IO.File.WriteAllText(wrongExt, "text")
            Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() t.Manager.LoadFile(wrongExt))
            ' Only the wrong extension is checked for its message; the missing file just has to
            ' throw.
            Assert.Contains("is not a valid File Name", ex.Message)
            Assert.ThrowsAny(Of Exception)(Sub() t.Manager.LoadFile(Path.Combine(t.Folder, "missing.hud")))
            Assert.Equal("", t.Manager.LoadedFileName)
            Assert.NotNull(t.Manager.PurchaseBO)
        End Using
    End Sub

    ''' <summary>
    ''' A case saved with a template extension and opened through NewBasedOnTemplate gives that
    ''' file's type and values but no loaded file name, whatever type of case was open before.
    ''' </summary>
    <Fact>
    Public Sub TemplateMakesANewUntitledCaseOfItsType()
        Using t As New HudTestCase
            Dim template As String = Path.Combine(t.Folder, "Standard.reft")
            t.Manager.CreateNew(Constants.FileType.Refinance)
            t.Manager.PurchaseBO.Lender.Name1 = "First Bank"
            t.Manager.SaveFile(template, False, False)

            t.Manager.CreateNew(Constants.FileType.Purchase)
            t.Manager.NewBasedOnTemplate(template)
            Assert.Equal(Constants.FileType.Refinance, t.Manager.LoadedFileType)
            Assert.Equal("First Bank", t.Manager.PurchaseBO.Lender.Name1)
            Assert.Equal("", t.Manager.LoadedFileName)
            ' Assert.Throws needs the exact type, so a path with the case extension rather than
            ' the template one must be rejected with a plain Exception, not a subclass.
            Assert.Throws(Of Exception)(Sub() t.Manager.NewBasedOnTemplate(Path.Combine(t.Folder, "Standard.ref")))
        End Using
    End Sub

End Class

''' <summary>
''' The demo save allowance: with no save count stored, all five demo saves count as used, so the
''' Application answers Save with the demo message.
''' </summary>
Public Class DemoSaveTests

    ''' <summary>
    ''' Removes the stored save count for the test and checks that the allowance is then used up and
    ''' that the check writes no count back. Any earlier value is restored in Finally, so the
    ''' current user's setting outlives the test.
    ''' </summary>
    <Fact>
    Public Sub WithoutAStoredSaveCountNoDemoSaveIsLeft()
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference")
            Dim stored As Object = key.GetValue("DFSC")
            ' Passing False makes DeleteValue not throw when the value is already absent.
            key.DeleteValue("DFSC", False)
            Try
                Assert.False(New DefaultSettings().IsAllowedToSaveFile())
                Assert.Null(key.GetValue("DFSC"))
            Finally
                If stored IsNot Nothing Then key.SetValue("DFSC", stored)
            End Try
        End Using
    End Sub

End Class

''' <summary>
''' A case whose 1099-S was prepared keeps it through save and open.
''' </summary>
Public Class Case1099FileTests

    ''' <summary>
    ''' The case starts with no 1099-S although its 1099-S object already exists. ReCreate1099 fills
    ''' it from the case, and one seller entry must survive save and open.
    ''' </summary>
    <Fact>
    Public Sub Prepared1099SIsSavedAndOpensAgain()
        Using t As New HudTestCase
            Dim file As String = Path.Combine(t.Folder, "Brown.hud")
            With t.Manager
                .CreateNew(Constants.FileType.Purchase)
                Assert.False(.PurchaseBO.Is1099Exist)
                Assert.NotNull(.PurchaseBO._1099sBO)
                .PurchaseBO.Seller.Name1 = "Carl Brown"
                .PurchaseBO.Group100.Line1Amount = 380000
                .PurchaseBO.ReCreate1099()
                Assert.True(.PurchaseBO.Is1099Exist)
                .SaveFile(file, False, False)
                .CreateNew(Constants.FileType.Purchase)
                .LoadFile(file)
                Assert.True(.PurchaseBO.Is1099Exist)
                Assert.Equal(1, .PurchaseBO._1099sBO.SellersList.Count)
            End With
        End Using
    End Sub

End Class
