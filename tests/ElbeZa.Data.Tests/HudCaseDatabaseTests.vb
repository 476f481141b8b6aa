Imports System.IO
Imports Microsoft.Win32
Imports Elbeza.Data.HUD
Imports Xunit

''' <summary>
''' The HUD case database through the first commit's own data code: 075's DataProvider finds the
''' database where the registry points, 009's business objects and views fill and save through
''' ElbeZa.Data. Each test works on its own copy of the database the build made from the script.
''' </summary>
Public Class HudCaseDatabaseTests
    Implements IDisposable

    ''' <summary>
    ''' Registry key under the current user whose DefaultHUDDbLocation value the constructor points
    ''' at this instance's folder and Dispose puts back, so the provider looks for its database in a
    ''' place no other test uses.
    ''' </summary>
    Private Const PREF_KEY As String = "Software\ValdaLor\HUD\Preference"
    ''' <summary>
    ''' Each instance gets its own temp folder named by a GUID without hyphens; xUnit builds a new
    ''' instance for every test, so no two tests share a database file.
    ''' </summary>
    Private folder_ As String = Path.Combine(Path.GetTempPath(), "ezdata" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Value found before the constructor overwrote it; Nothing means there was none, and Dispose
    ''' then deletes the value instead of restoring it.
    ''' </summary>
    Private oldLocation_ As Object

    Public Sub New()
        Directory.CreateDirectory(folder_)
        ' CreateSubKey opens the key or creates it when missing, so setup also works on a machine
        ' that has never had these preferences.
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(PREF_KEY)
            ' Read before SetValue, or the value to restore would already be the temp folder.
            oldLocation_ = key.GetValue("DefaultHUDDbLocation")
            key.SetValue("DefaultHUDDbLocation", folder_)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(PREF_KEY)
            ' DeleteValue with False does not throw when the value is already gone.
            If oldLocation_ Is Nothing Then key.DeleteValue("DefaultHUDDbLocation", False) Else key.SetValue("DefaultHUDDbLocation", oldLocation_)
        End Using
        ' Recursive delete also removes the database and any file a test wrote, such as the fake
        ' file in ProviderWithoutDatabaseFileIsNotAvailable.
        Directory.Delete(folder_, True)
    End Sub

    ''' <summary>
    ''' The database in the chosen folder, made as the HUD settings make it.
    ''' </summary>
    Private Function ConnectedProvider() As DataProvider
        ' Builds EasyHUDData.ehd in the folder the registry now names, so the DataProvider made
        ' next finds it; 0 is the success code.
        Assert.Equal(0, New ElbeZa.Data.SqlCeServer().createDatabase(Nothing, folder_, "EasyHUDData.ehd", ""))
        Dim provider As New DataProvider
        ' Stops the test here if setup failed, so later failures point at the data code and not at
        ' the database file.
        Assert.True(provider.IsServerAvailable)
        Return provider
    End Function

    <Fact>
    Public Sub ProviderReadsTheReferenceTablesOfTheScript()
        Dim provider As DataProvider = ConnectedProvider()
        Dim states As DataTable = provider.GetAllStatesView().DataTable
        Assert.Equal(51, states.Rows.Count)
        Assert.Equal("Alabama", states.Rows(0)("Description"))
        Dim caseTypes As CaseTypeView = provider.GetCaseTypeView()
        ' GetCaseTypeDescription maps the enum member to its text; REF must come out as Refinance.
        Assert.Equal("Refinance", caseTypes.GetCaseTypeDescription(CaseLog.CaseType.REF))
        ' The overload that takes a case type narrows the view to that one type, hence exactly one
        ' row.
        Assert.Equal(1, provider.GetCaseTypeView(CaseLog.CaseType.HUD).DataTable.Rows.Count)
    End Sub

    <Fact>
    Public Sub ProviderWithoutDatabaseFileIsNotAvailable()
        Dim provider As New DataProvider
        ' Nothing was created in the fresh folder, so the provider finds no file.
        Assert.False(provider.IsServerAvailable)
        ' A file with the right name but no database in it must also read as unavailable, so
        ' availability takes more than the file existing.
        File.WriteAllText(Path.Combine(folder_, "EasyHUDData.ehd"), "not a database")
        Assert.False(provider.IsServerAvailable)
    End Sub

    <Fact>
    Public Sub CategoriesAndContactsAreSavedAndReadBack()
        Dim provider As DataProvider = ConnectedProvider()
        Dim categories As Category = provider.GetCategoryBO()
        Dim cat As DataRow = categories.DataTable.NewRow()
        cat("Description") = "Lenders"
        categories.DataTable.Rows.Add(cat)
        categories.Update()

        Dim contacts As Contact = provider.GetContactBO(Guid.Empty)
        Dim person As DataRow = contacts.DataTable.NewRow()
        person("ContactName") = "O'Neil"
        ' The contact's CategoryID is read from the category row after its Update, so the two rows
        ' share that key.
        person("CategoryID") = cat("CategoryID")
        contacts.DataTable.Rows.Add(person)
        ' Contact.Update takes a ContactID; here it is the new row's own key.
        contacts.Update(CType(person("ContactID"), Guid))

        ' Loading by category returns only that category's contacts; exactly one is expected.
        Dim byCategory As Contact = provider.GetContactBO(CType(cat("CategoryID"), Guid))
        Assert.Equal(1, byCategory.DataTable.Rows.Count)
        ' Rows.Find works only on a table with a primary key, so the business object must set one
        ' on ContactID.
        Dim found As DataRow = byCategory.DataTable.Rows.Find(person("ContactID"))
        found("City") = "Albany"
        byCategory.Update(CType(found("ContactID"), Guid))
        ' Reloading after the edit must still give one row: the change updated the contact and did
        ' not add a copy.
        byCategory.Load()
        Assert.Equal(1, byCategory.DataTable.Rows.Count)
        Assert.Equal("Albany", provider.GetAllContactView().DataTable.Rows(0)("City"))
        ' The view is asked with the upper-case ID, while the description is looked up with the
        ' lower-case form Guid.ToString gives, so both lookups must accept either case.
        Assert.Equal("Lenders", provider.GetCategoryView(cat("CategoryID").ToString().ToUpper()).GetCategoryDescription(cat("CategoryID").ToString()))

        found.Delete()
        ' Delete only marks the row; this Update writes the deletion, which leaves the all-contact
        ' view empty.
        byCategory.Update(CType(person("ContactID"), Guid))
        Assert.Equal(0, provider.GetAllContactView().DataTable.Rows.Count)
    End Sub

    <Fact>
    Public Sub CategoryInUseIsNotDeleted()
        Dim provider As DataProvider = ConnectedProvider()
        Dim categories As Category = provider.GetCategoryBO()
        Dim cat As DataRow = categories.DataTable.NewRow()
        cat("Description") = "Title companies"
        categories.DataTable.Rows.Add(cat)
        categories.Update()
        Dim contacts As Contact = provider.GetContactBO(Guid.Empty)
        Dim person As DataRow = contacts.DataTable.NewRow()
        person("CompanyName") = "Any Title"
        person("CategoryID") = cat("CategoryID")
        contacts.DataTable.Rows.Add(person)
        contacts.Update(CType(person("ContactID"), Guid))

        cat.Delete()
        ' A category still used by a contact must be refused with a message naming the contacts.
        Dim ex As Exception = Assert.Throws(Of Exception)(Sub() categories.Update())
        Assert.Contains("One or more Contact", ex.Message)
        ' After the refusal the row is Unchanged, not Deleted, so the table was rolled back as
        ' well as the database.
        Assert.Equal(DataRowState.Unchanged, cat.RowState)
        ' The category count is the same as before the failed delete.
        Assert.Equal(3, provider.GetCategoryView().DataTable.Rows.Count)
    End Sub

    <Fact>
    Public Sub CaseLogFiltersOnTheInactiveFlag()
        Dim provider As DataProvider = ConnectedProvider()
        ' The All filter keeps every new row, active or not, in the table being saved.
        Dim cases As CaseLog = provider.GetCaseLogBO(ActiveFilterOptions.All)
        ' Two active cases and one inactive, which give the 2, 1 and 3 counts asserted below.
        For Each inactive As Boolean In {False, True, False}
            Dim row As DataRow = cases.DataTable.NewRow()
            row("CaseTypeID") = CInt(CaseLog.CaseType.HUD)
            row("InactiveFlag") = inactive
            row("LedgerFlag") = False
            row("DualHUDFlag") = False
            row("S1099Flag") = False
            row("insDate") = DateTime.Now
            cases.DataTable.Rows.Add(row)
        Next
        cases.Update()
        ' A second save after editing a row that was just inserted must update it and add nothing,
        ' as the All count of 3 confirms.
        cases.DataTable.Rows(0)("BuyerName1") = "Smith"
        cases.Update()

        Assert.Equal(2, provider.GetCaseLogBO(ActiveFilterOptions.Active).DataTable.Rows.Count)
        Assert.Equal(1, provider.GetCaseLogBO(ActiveFilterOptions.InActive).DataTable.Rows.Count)
        Assert.Equal(3, provider.GetCaseLogBO(ActiveFilterOptions.All).DataTable.Rows.Count)
    End Sub

    <Fact>
    Public Sub RowChangedByAnotherUserIsAConcurrencyConflict()
        Dim provider As DataProvider = ConnectedProvider()
        Dim mine As Category = provider.GetCategoryBO()
        Dim cat As DataRow = mine.DataTable.NewRow()
        cat("Description") = "Surveyors"
        mine.DataTable.Rows.Add(cat)
        mine.Update()

        ' A second business object loads the same category row on its own, the way another user's
        ' copy would.
        Dim theirs As Category = provider.GetCategoryBO()
        theirs.DataTable.Rows.Find(cat("CategoryID"))("Description") = "Land surveyors"
        ' Their save goes first, so the original values the first object still holds no longer
        ' match the database.
        theirs.Update()
        cat("Description") = "Appraisers"
        ' The stale save must raise DBConcurrencyException and leave the other copy's value in
        ' place, as the next line reads back.
        Assert.Throws(Of DBConcurrencyException)(Sub() mine.Update())
        Assert.Equal("Land surveyors", provider.GetCategoryView().GetCategoryDescription(cat("CategoryID").ToString()))
    End Sub

    <Fact>
    Public Sub RepairKeepsTheData()
        Dim provider As DataProvider = ConnectedProvider()
        ' Repair on a healthy database must keep every row; the 51 states are the check.
        provider.RepairDB()
        Assert.Equal(51, provider.GetAllStatesView().DataTable.Rows.Count)
    End Sub

    <Fact>
    Public Sub RepairMendsADatabaseThatFailedItsCheck()
        Dim server As New ElbeZa.Data.SqlCeServer()
        Assert.Equal(0, server.createDatabase(Nothing, folder_, "EasyHUDData.ehd", ""))
        ' The index is made first so it holds entries for the State rows.
        server.ExecuteDMLQuery("CREATE INDEX IX_State ON State (StateID)")
        ' Rewriting the stored definition in SQLite's schema table makes the index claim a column
        ' other than the one its entries came from, so the database no longer passes its check.
        server.ExecuteDMLQuery("PRAGMA writable_schema = ON; UPDATE sqlite_master SET sql = 'CREATE INDEX IX_State ON State (Description)' WHERE name = 'IX_State'")
        Dim provider As New DataProvider
        ' Availability covers that check, so the damaged database reads as unavailable until
        ' RepairDB mends it.
        Assert.False(provider.IsServerAvailable)
        provider.RepairDB()
        Assert.True(provider.IsServerAvailable)
    End Sub

End Class
