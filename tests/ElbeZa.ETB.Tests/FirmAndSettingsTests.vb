''' <summary>
''' Firm list, firm defaults, database upgrades and copying.
''' </summary>
Public Class FirmAndSettingsTests

    ''' <summary>
    ''' Returns the DbListID the saved row holds, not the Guid given to the list's constructor.
    ''' </summary>
    Private Shared Function AddFirm(ByVal server As IDataServer, ByVal name As String) As Guid
        Dim id As Guid = Guid.NewGuid()
        Dim list As New ETBFirmList(server, id)
        Dim row As DataRow = list.DataTable.NewRow()
        row("FirmName") = name
        list.DataTable.Rows.Add(row)
        list.Update()
        Return CType(row("DbListID"), Guid)
    End Function

    <Fact>
    Public Sub FirmListStoresListsAndDeletesFirms()
        Dim server As IDataServer = EtbDb.Fresh()
        Dim first As Guid = AddFirm(server, "Smith & Lee")
        ' The pause gives the two saves distinct times, so the order asserted below does not rest
        ' on a tie.
        Threading.Thread.Sleep(20)
        AddFirm(server, "Main Street Law")
        Dim firms As DataTable = New ETBFirmsVw(server).DataTable
        Assert.Equal(New String() {"Main Street Law", "Smith & Lee"}, firms.AsEnumerable().Select(Function(r) r("FirmName").ToString()).ToArray())
        ' The older firm, Smith & Lee, must have its DataProvider set to the SqlClient mode.
        Assert.Equal(CInt(Credential.DBModes.SqlClient), CInt(firms.Rows(1)("DataProvider")))

        Dim one As New ETBFirmList(server, first)
        ' Deleting the row directly is refused with a message pointing to the list's Delete
        ' method.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() one.DataTable.Rows(0).Delete())
        Assert.Contains("call Delete method", ex.Message)
        one.Delete()
        Assert.Equal(1, New ETBFirmsVw(server).DataTable.Rows.Count)
        ' Once the firm is deleted, saving a list opened on its key fails.
        Assert.ThrowsAny(Of Exception)(Sub() Call New ETBFirmList(server, first).Update())
    End Sub

    <Fact>
    Public Sub OldFirmListLoadsOnceIntoAnEmptyList()
        Dim server As IDataServer = EtbDb.Fresh()
        Dim old As New DataTable("Firm")
        old.Columns.Add("FirmName")
        old.Columns.Add("Location")
        old.Rows.Add("Old Firm A", "C:\A")
        old.Rows.Add("Old Firm B", "C:\B")
        Dim file As String = IO.Path.GetTempFileName()
        old.WriteXml(file, XmlWriteMode.WriteSchema)

        ' LoadFirmList reads the XML with the schema WriteXml stored, and it keeps both FirmName
        ' and Location.
        Call New ETBFirmList(server, Guid.NewGuid()).LoadFirmList(file)
        Dim firms As DataTable = New ETBFirmsVw(server).DataTable
        Assert.Equal(2, firms.Rows.Count)
        Assert.Equal(1, Rows(firms, "FirmName = 'Old Firm B' AND Location = 'C:\B'"))

        Dim loaded As New ETBFirmList(server, CType(firms.Rows(0)("DbListID"), Guid))
        ' A second load into a list that already has firms is refused.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() loaded.LoadFirmList(file))
        Assert.StartsWith("Firm List table already have data", ex.Message)
    End Sub

    <Fact>
    Public Sub DefaultsLoadPerAppTypeInOrderAndSave()
        Dim server As IDataServer = EtbDb.Fresh()
        Dim billing As New DefaultSettings(server, EtbDb.Firm, DefaultSettings.AppTypeID.Billing, Nothing)
        Dim escrow As New DefaultSettings(server, EtbDb.Firm, DefaultSettings.AppTypeID.Escrow, Nothing)
        Assert.Equal(9, billing.DataTable.Rows.Count)
        Assert.Equal(11, escrow.DataTable.Rows.Count)
        ' Each app type gets its own rows: the 9 billing settings include none of type 2, while
        ' the 11 escrow settings include 3 rows of type 99.
        Assert.Equal(0, Rows(billing.DataTable, "AppTypeID = 2"))
        Assert.Equal(3, Rows(escrow.DataTable, "AppTypeID = 99"))
        Dim sorts = billing.DataTable.AsEnumerable().Select(Function(r) CInt(r("SortOrder"))).ToArray()
        ' Rows arrive in ascending SortOrder.
        Assert.Equal(sorts.OrderBy(Function(x) x).ToArray(), sorts)

        billing.DataTable.Select("KeyID = 'UTBMSCodes'")(0)("KeyValue") = "Yes"
        billing.Update()
        ' The change is read back with plain SQL, which shows Update wrote it to the database.
        Assert.Equal("Yes", Scalar(server, "Select KeyValue from DefaultSettings Where KeyID = 'UTBMSCodes'"))
    End Sub

    <Fact>
    Public Sub UpgradesTakeTheDatabaseFrom300To310()
        Dim server As IDataServer = EtbDb.Upgraded()
        Assert.Equal(310, CInt(Scalar(server, "Select Version from DatabaseVersion")))
        Assert.Equal(9, CInt(Scalar(server, "Select count(*) from Reports Where ReportsID BETWEEN 23 AND 31")))
        ' Upgrading fills DisplayName from the name with its outer spaces trimmed.
        Assert.Equal("Baker, Ann", Scalar(server, "Select DisplayName from Client Where ClientCode = 'BA'"))
        Assert.Equal("Albany", Scalar(server, "Select City from Address"))
        Assert.Equal(2, CInt(Scalar(server, "Select count(*) from PhoneNumber")))
        Assert.Equal(60, CInt(Scalar(server, "Select count(*) from CustomFields")))
        ' After the move to Address, Client no longer has its Address1 column.
        Assert.False(server.ExecuteQuery("Select * from Client").Tables(0).Columns.Contains("Address1"))
        Assert.Equal(2, CInt(Scalar(server, "Select count(*) from FirmSettings")))
        Dim billing As New DefaultSettings(server, EtbDb.Firm, DefaultSettings.AppTypeID.Billing, Nothing)
        For Each key As String In New String() {"DisplayClientNameAs", "PrintClientNameAs", "Memo2Stub2", "DefaultTimeKeeper"}
            Assert.Equal(1, Rows(billing.DataTable, "KeyID = '" & key & "'"))
        Next
    End Sub

    <Fact>
    Public Sub Upgrade301RefusesClientsWithEqualTrimmedNames()
        Dim server As IDataServer = EtbDb.WithData()
        ' "Acme Corp " trims to the same name as an existing client, which makes upgrade 301
        ' refuse to run.
        EtbDb.AddRow(server, "Client", "ClientID", Guid.NewGuid(), "ClientName", "Acme Corp ")
        Dim settings As New DefaultSettings(server, EtbDb.Firm, DefaultSettings.AppTypeID.Billing, Nothing)
        Assert.ThrowsAny(Of Exception)(Sub() settings.UpgradeTo301(301))
        ' A refused upgrade leaves the version at 300 and keeps all four clients: the three from
        ' WithData plus the one just added.
        Assert.Equal(300, CInt(Scalar(server, "Select Version from DatabaseVersion")))
        Assert.Equal(4, CInt(Scalar(server, "Select count(*) from Client")))
    End Sub

    <Fact>
    Public Sub Upgrades301To303RunAgainWithoutChange()
        Dim server As IDataServer = EtbDb.WithData()
        Dim settings As New DefaultSettings(server, EtbDb.Firm, DefaultSettings.AppTypeID.Billing, Nothing)
        ' A second pass must change nothing: the counts below find each report, setting and state
        ' exactly once.
        For pass As Integer = 1 To 2
            settings.UpgradeTo301(301)
            settings.UpgradeTo302(302)
            settings.UpgradeTo303(303)
        Next
        Assert.Equal(303, CInt(Scalar(server, "Select Version from DatabaseVersion")))
        Assert.Equal(2, CInt(Scalar(server, "Select count(*) from Reports Where ReportsID IN (23, 24)")))
        Assert.Equal(1, CInt(Scalar(server, "Select count(*) from DefaultSettings Where KeyID = 'PrintClientNameAs'")))
        Assert.Equal(7, CInt(Scalar(server, "Select count(*) from State Where StateID IN ('AS', 'FM', 'GU', 'MH', 'MP', 'PR', 'VI')")))
    End Sub

    <Fact>
    Public Sub CopyDataMovesAllDefaultsUnderTheNewFirm()
        Dim source As IDataServer = EtbDb.Fresh(), target As IDataServer = EtbDb.Fresh()
        Dim newFirm As Guid = Guid.NewGuid()
        ' The target starts with no defaults, and its Firm row gives the new firm's key something
        ' to refer to.
        target.ExecuteDMLQuery("Delete from DefaultSettings")
        EtbDb.AddRow(target, "Firm", "FirmID", newFirm, "FirmName", "New Firm")
        DefaultSettings.CopyData(source, target, Nothing, newFirm)
        ' All 17 copied rows are stored under the new firm's key, and there are no others.
        Assert.Equal(17, CInt(Scalar(target, "Select count(*) from DefaultSettings Where FirmID = '" & newFirm.ToString() & "'")))
        Assert.Equal(17, CInt(Scalar(target, "Select count(*) from DefaultSettings")))

        Dim empty As IDataServer = EtbDb.Fresh()
        empty.ExecuteDMLQuery("Delete from DefaultSettings")
        ' Copying from a source with no defaults adds nothing and removes nothing from the target.
        DefaultSettings.CopyData(empty, target, Nothing, newFirm)
        Assert.Equal(17, CInt(Scalar(target, "Select count(*) from DefaultSettings")))
    End Sub

End Class
