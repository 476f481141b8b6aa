''' <summary>
''' Rules the jobs rest on: quoting, row copying, the client name setting, e-mail settings in the
''' registry, and the SQL Server Compact stand-in's table rebuilds and date literals.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub FixSQLStrVariableDoublesQuotes()
        ' Each single quote is doubled for use inside an SQL string literal, and Nothing comes
        ' back as an empty string.
        Assert.Equal("O''Neil''s", DataUtils.FixSQLStrVariable("O'Neil's"))
        Assert.Equal("", DataUtils.FixSQLStrVariable(Nothing))
    End Sub

    <Fact>
    Public Sub CopyRowDataTakesSameNamedValuesAndTheNewFirm()
        ' The source has an extra Only column the target lacks, and its KeyValue is DBNull.
        Dim src As New DataTable(), dst As New DataTable()
        src.Columns.Add("FirmID", GetType(Guid))
        src.Columns.Add("KeyID")
        src.Columns.Add("Only")
        src.Columns.Add("KeyValue")
        dst.Columns.Add("FirmID", GetType(Guid))
        dst.Columns.Add("KeyID")
        dst.Columns.Add("KeyValue")
        Dim firm As Guid = Guid.NewGuid()
        Dim s As DataRow = src.Rows.Add(Guid.NewGuid(), "UTBMSCodes", "x", DBNull.Value)
        Dim d As DataRow = dst.NewRow()
        d("KeyValue") = "kept"
        ' Columns are matched by name, so Only is ignored. FirmID takes the given firm, and the
        ' DBNull source value leaves the target's "kept" untouched.
        CopyRowData(s, d, firm)
        Assert.Equal(firm, d("FirmID"))
        Assert.Equal("UTBMSCodes", d("KeyID"))
        Assert.Equal("kept", d("KeyValue"))
        ' Guid.Empty means no new firm, so the source FirmID is copied as it is.
        CopyRowData(s, d, Guid.Empty)
        Assert.Equal(s("FirmID"), d("FirmID"))
    End Sub

    <Fact>
    Public Sub ClientNameSettingChoosesTheColumn()
        Dim server As IDataServer = EtbDb.Fresh()
        ' A fresh database uses ClientName; after Upgrade the UI uses DisplayName.
        Assert.Equal("c.ClientName", DataUtils.GetUIClientFieldName(server))
        EtbDb.Upgrade(server)
        Assert.Equal("c.DisplayName", DataUtils.GetUIClientFieldName(server))
        ' PrintClientNameAs = '1' switches only the print column back to ClientName; the UI column
        ' keeps DisplayName.
        server.ExecuteDMLQuery("Update DefaultSettings Set KeyValue = '1' Where KeyID = 'PrintClientNameAs'")
        Assert.Equal("c.ClientName", DataUtils.GetPrintClientFieldName(server))
        Assert.Equal("c.DisplayName", DataUtils.GetUIClientFieldName(server))
    End Sub

    <Fact>
    Public Sub EmailSettingsSaveToTheRegistryWithThePasswordEncrypted()
        Const path As String = "Software\ValdaLor\ETB\Preference\Email"
        ' Every value under the email key is deleted first, so the test starts from missing
        ' values. Using closes the key.
        Using old As Microsoft.Win32.RegistryKey = ElbeZa.ETB.Common.GetRegKey(path, True)
            For Each name As String In old.GetValueNames()
                old.DeleteValue(name)
            Next
        End Using
        ' "k3y" is the password encryption key, and the same key must be passed to read the
        ' password back.
        Dim mail As New DefaultEmailSettings("k3y")
        mail.SMTPServer = "smtp.example"
        mail.EmailFrom = "office@example"
        mail.Authenticate = True
        mail.Password = "secret"
        mail.Save()
        Using key As Microsoft.Win32.RegistryKey = ElbeZa.ETB.Common.GetRegKey(path, False)
            Assert.Equal("office@example", key.GetValue("SenderEmail"))
            ' The stored Pwd must differ from the plain text, while a new instance with the same
            ' key reads "secret" again.
            Assert.NotEqual("secret", key.GetValue("Pwd"))
        End Using
        Dim again As New DefaultEmailSettings("k3y")
        Assert.Equal("smtp.example", again.SMTPServer)
        Assert.True(again.Authenticate)
        Assert.Equal("secret", again.Password)

        Using key As Microsoft.Win32.RegistryKey = ElbeZa.ETB.Common.GetRegKey(path, True)
            ' A non-numeric Authenticate value reads as False, and the other values, password
            ' included, still load.
            key.SetValue("Authenticate", "yes")
        End Using
        Dim odd As New DefaultEmailSettings("k3y")
        Assert.False(odd.Authenticate)
        Assert.Equal("office@example", odd.EmailFrom)
        Assert.Equal("secret", odd.Password)
    End Sub

    ''' <summary>Settings opened for a firm read the saved password with the key, and Save keeps it.</summary>
    <Fact>
    Public Sub FirmEmailSettingsDecryptThePasswordWithTheKey()
        Dim mail As New DefaultEmailSettings("k3y")
        mail.Password = "secret"
        mail.Save()
        Dim server As IDataServer = EtbDb.Fresh()
        ' Opened for a firm on a fresh database, the settings read the password saved above and
        ' decrypt it with the key. After this instance saves, a registry-only instance still reads
        ' the same password.
        Dim firm As New DefaultEmailSettings(server, EtbDb.Firm, Nothing, "k3y")
        Assert.Equal("secret", firm.Password)
        firm.Save()
        Assert.Equal("secret", New DefaultEmailSettings("k3y").Password)
    End Sub

    <Fact>
    Public Sub TableRebuildsKeepRowsAndRefuseBrokenConstraints()
        Dim server As IDataServer = EtbDb.WithData()
        ' Altering a column and adding a constraint rebuild the table, and the new constraint must
        ' then be listed.
        server.ExecuteDMLQuery("ALTER TABLE Bank ALTER COLUMN Phone nvarchar(20) NULL")
        server.ExecuteDMLQuery("ALTER TABLE Bank Add Constraint ukBankAccount UNIQUE(AccountName)")
        Assert.Equal(1, server.ExecuteQuery("SELECT * FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE TABLE_NAME = 'Bank' AND CONSTRAINT_NAME = 'ukBankAccount'").Tables(0).Rows.Count)
        ' A unique constraint that the existing rows break is refused, and no constraint is left
        ' behind.
        Assert.ThrowsAny(Of Exception)(Sub() server.ExecuteDMLQuery("ALTER TABLE Bank Add Constraint ukBankName UNIQUE(BankName)"))
        Assert.Equal(0, server.ExecuteQuery("SELECT * FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE TABLE_NAME = 'Bank' AND CONSTRAINT_NAME = 'ukBankName'").Tables(0).Rows.Count)
        server.ExecuteDMLQuery("ALTER TABLE Bank Drop Constraint ukBankAccount")
        server.ExecuteDMLQuery("ALTER TABLE Bank DROP COLUMN Fax")
        Dim banks As DataTable = server.ExecuteQuery("Select * from Bank").Tables(0)
        ' Both bank rows survive the column drop.
        Assert.Equal(2, banks.Rows.Count)
        Assert.False(banks.Columns.Contains("Fax"))
        Assert.Equal(0, server.ExecuteQuery("SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Bank' AND COLUMN_NAME = 'Fax '").Tables(0).Rows.Count)
        Assert.Equal(1, server.ExecuteQuery("SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Bank' AND COLUMN_NAME = 'Phone '").Tables(0).Rows.Count)
        ' Making AttorneyID NOT NULL is refused, and all 3 Matter rows remain.
        Assert.ThrowsAny(Of Exception)(Sub() server.ExecuteDMLQuery("ALTER TABLE Matter ALTER COLUMN AttorneyID uniqueidentifier NOT NULL"))
        Assert.Equal(3, CInt(Scalar(server, "Select count(*) from Matter")))
    End Sub

    <Fact>
    Public Sub CardWithAnUnknownFlagIsRefusedUnderTheFlagsForeignKey()
        Dim server As IDataServer = EtbDb.Upgraded()
        ' FlagTypeID 9 has no FlagType row, so the insert fails under the FlagType_TimeExpenseCard
        ' foreign key, which is named at the end of the message.
        Dim ex = Assert.Throws(Of System.Data.SqlServerCe.SqlCeException)(Sub() AddRow(server, "TimeExpenseCard", "TimeExpenseCardID", Guid.NewGuid(), "ClientID", EtbDb.Acme, "MatterID", EtbDb.AcmeLease,
                                                                                     "TimeKeeperID", EtbDb.Jane, "TimeExpenseDate", #12/12/2026#, "FlagTypeID", 9))
        Assert.EndsWith("[ Foreign key constraint name = FlagType_TimeExpenseCard ]", ex.Message)
    End Sub

    <Fact>
    Public Sub EnglishDateLiteralsCompareAsDates()
        Dim server As IDataServer = EtbDb.WithData()
        ' Month-first literals compare as dates. The 11:59:59 PM bound keeps the whole second day
        ' in range, giving 3 rows.
        Assert.Equal(3, CInt(Scalar(server, "Select count(*) from Transactions Where TransDate BETWEEN '12/9/2026' AND '12/10/2026 11:59:59 PM'")))
        Assert.Equal(1, CInt(Scalar(server, "Select count(*) from Transactions Where TransDate >= '12/11/2026 12:00:00 AM'")))
        ' A bound at the start of the next year counts all 7 earlier rows.
        Assert.Equal(7, CInt(Scalar(server, "Select count(*) from Transactions Where TransDate < '1/1/2027'")))
    End Sub

End Class
