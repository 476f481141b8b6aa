Imports System.IO
Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Xunit

''' <summary>
''' What the screens read from the HUD data provider: jurisdictions and document fields of the
''' state-charges database, the case log of the user database, and the database version check.
''' </summary>
Public Class DataProviderTests

    <Fact>
    Public Sub JurisdictionsDocumentFieldsAndVersionComeFromTheStateChargesDatabase()
        Using t As New HudTestCase
            Dim states As DataTable = t.Provider.GetStateJurisdictionList()
            Assert.Equal(New String() {"None", "NY", "CT"}, states.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Code"))).ToArray())
            Dim groups As DataTable = t.Provider.GetDocFieldGroupList()
            Assert.Equal("Parties", groups.Rows(0)("Description"))
            Dim fields As DataTable = t.Provider.GetDocFieldList(CType(groups.Rows(0)("FldGroupID"), Guid))
            Assert.Equal(3, fields.Rows.Count)
            Assert.Equal("GBorro.Names", fields.Rows(0)("FldName"))
            Assert.Equal(500, t.Provider.GetDbVersion())
        End Using
    End Sub

    ''' <summary>
    ''' A saved case is logged once by its path, and its tasks are found through that log entry.
    ''' </summary>
    <Fact>
    Public Sub CaseLogIsFoundByTheCaseFilePath()
        Using t As New HudTestCase
            Dim file As String = Path.Combine(t.Folder, "Jones.hud")
            Assert.Equal(Guid.Empty, t.Provider.GetCaseLogID(file))
            Dim log As CaseLog = t.Provider.GetCaseLogBO(ActiveFilterOptions.All)
            log.AddEdit(file, Constants.CaseType.HUD, "Mary Jones", "", "Bob Lee", "", "me", "F-1", "", "1 Elm St", "", "Hartford", "CT", "06101")
            log.AddEdit(file, Constants.CaseType.HUD, "Mary Jones", "Tom Jones", "Bob Lee", "", "me", "F-1", "", "1 Elm St", "", "Hartford", "CT", "06101")
            Dim id As Guid = t.Provider.GetCaseLogID(file)
            Assert.NotEqual(Guid.Empty, id)
            Assert.Equal(1, t.Provider.GetCaseLogBO(ActiveFilterOptions.Active).DataTable.Rows.Count)
            Assert.Equal("Tom Jones", t.Provider.GetCaseLogBO(id).DataTable.Rows(0)("BuyerName2"))
            Assert.NotNull(t.Provider.GetCaseLogTaskListBO(id))
        End Using
    End Sub

    <Fact>
    Public Sub WithoutAUserDatabaseTheCaseDatabaseIsUnavailable()
        Using t As New HudTestCase
            File.Delete(Path.Combine(t.Folder, "EasyHUDData.ehd"))
            Assert.False(t.Provider.IsUserServerAvailable)
            Assert.Null(t.Provider.GetCaseLogTaskListBO(Guid.NewGuid()))
            Assert.Equal(Guid.Empty, t.Provider.GetCaseLogID(Path.Combine(t.Folder, "Jones.hud")))
            Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() t.Provider.GetCategoryView())
            Assert.Contains("EasyHUDData.ehd", ex.Message)
        End Using
    End Sub

    ''' <summary>
    ''' Values that settings store by name and read back by name: the list a combo box offers
    ''' holds the same string the settings compare with.
    ''' </summary>
    <Fact>
    Public Sub SettingsListsOfferTheNamesTheSettingsCompare()
        Using t As New HudTestCase
            Dim ids = Function(dt As DataTable, col As String) dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(col))).ToArray()
            Assert.Contains(Constants.PrintCheckType.Blank.ToString, ids(t.Provider.GetCheckTypeList(), "CheckTypeID"))
            Assert.Contains(Constants.CheckAdditionalInfo.Default_Yes.ToString, ids(t.Provider.GetCheckAddInfoList(), "CheckAddInfoID"))
            Assert.Contains(Constants.CheckAdditionalInfo.NamesAndAddresses.ToString, ids(t.Provider.GetCheckAddInfoList(), "CheckAddInfoID"))
            Assert.Contains(Constants.FileType.Refinance.ToString, ids(t.Provider.GetDefaultFileTypeList(), "DefaultFileTypeID"))
            Assert.Equal("Medium", t.Provider.GetTaskPriorityTypeDesc(Constants.TaskPriorityType.Medium))
        End Using
    End Sub

End Class

''' <summary>
''' Tools, Default Settings: saving asks for the settlement agent's name; a new database folder
''' then gets a user database, and the provider reads the case database from there.
''' </summary>
Public Class DefaultSettingsTests

    <Fact>
    Public Sub NewDatabaseFolderGetsAUserDatabaseOnceTheSettlementAgentIsNamed()
        Const AgentKey As String = "Software\ValdaLor\HUD\Preference\SettlementAgent"
        Using t As New HudTestCase
            Dim storedName As Object = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(AgentKey).GetValue("Name")
            Try
                Microsoft.Win32.Registry.CurrentUser.CreateSubKey(AgentKey).DeleteValue("Name", False)
                Dim folder As String = Path.Combine(t.Folder, "Office")
                Dim settings As New DefaultSettings
                settings.DatabaseLocation = folder
                Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() settings.Save())
                Assert.Contains("Settlement Agent name is required", ex.Message)
                settings.SettlementAgent.Name1 = "Ann Agent"
                settings.Save()
                Assert.True(File.Exists(Path.Combine(folder, "EasyHUDData.ehd")))
                Assert.Equal(Path.Combine(folder, "EasyHUDData.ehd"), t.Provider.ConnectedDataBase)
                Assert.Equal(3, t.Provider.GetMasterTaskBO(Constants.CaseType.HUD).DataTable.Rows.Count)
            Finally
                Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(AgentKey)
                    If storedName Is Nothing Then key.DeleteValue("Name", False) Else key.SetValue("Name", storedName)
                End Using
            End Try
        End Using
    End Sub

End Class
