' Keeps one firm's default settings as key/value rows in a DataTable that BaseObject's Init loads,
' and carries the database upgrade steps that run alongside those settings. Each private Add
' helper builds one row: a new guid, FirmID_, an app type, a DefaultOptions KeyID, a description,
' a sort order and a starting KeyValue. It appends that row to Me.DataTable, and nothing reaches
' the database until Update or BaseUpdate saves the table. The UpgradeTo methods send schema and
' lookup-data SQL through DataUtils with the idata handle, and check INFORMATION_SCHEMA or the
' target row first for most of their steps, so that objects already present are skipped. They add
' a missing setting only when a KeyID filter on the loaded table finds no row, and each method
' records NewDbVersion as its last step. CopyData copies every DefaultSettings row from one server
' into a new firm on another.
Imports System.data
Imports ElbeZa.Data
Imports Microsoft.VisualBasic
Imports ElbeZa.ETB.Common
Imports ElbeZa.Data.ETB.Helper

''' <summary>
''' Rows are partitioned by AppTypeID. Each constructor decides which partition is loaded, and every
''' Add helper stamps its row with a fixed partition, so whether a setting is visible depends on
''' both.
''' </summary>
Public Class DefaultSettings
    Inherits BaseObject

    ''' <summary>
    ''' Billing is 1 and Escrow takes the next value, 2. The public constructor loads rows of the
    ''' chosen value plus AllAppType_.
    ''' </summary>
    Public Enum AppTypeID
        Billing = 1
        Escrow
    End Enum 'AppTypeID
    ''' <summary>
    ''' Rows stored with 99 belong to both apps. Because the public constructor's IN list always
    ''' includes 99, these rows are loaded whichever AppTypeID is passed.
    ''' </summary>
    Private Const AllAppType_ As Integer = 99

    ''' <summary>
    ''' AddHUDFileLocation reads this registry subkey, under the value name DEFAULT_FILE_FOLDER, to
    ''' seed the DefaultHUDFileLocation setting.
    ''' </summary>
    Private Const HUDsubkey As String = "Software\ValdaLor\HUD\Preference"
    Private Const DEFAULT_FILE_FOLDER As String = "DefaultHUDFilesFolder"

    ''' <summary>
    ''' BackupCountFrom and BackupCountTo are public bounds for the BackupFilesPerFolder value. The
    ''' seed in AddBackupPerFolder is the literal 3, which lies inside 2 to 10 and equals
    ''' BackupCountdefault, but it is not read from that constant.
    ''' </summary>
    Public Const BackupCountFrom As Integer = 2
    Public Const BackupCountTo As Integer = 10
    Private Const BackupCountdefault As Integer = 3

    ''' <summary>
    ''' BackupRemPostDescText begins with a space so that it can follow a number directly.
    ''' BackupRemCountFrom and BackupRemCountTo bound the BackupReminder value. AddBackupReminder
    ''' seeds the literal 4, which equals BackupRemCountdefault but is not taken from it.
    ''' </summary>
    Public Const BackupRemPostDescText As String = " times"
    Public Const BackupRemCountFrom As Integer = 0
    Public Const BackupRemCountTo As Integer = 10
    Private Const BackupRemCountdefault As Integer = 4

    ''' <summary>
    ''' Set by both constructors. It is written into the FirmID column of every row the Add helpers
    ''' create, and it is also embedded in the public constructor's query and in UpgradeTo310's
    ''' FirmSettings SQL.
    ''' </summary>
    Private FirmID_ As Guid
    ''' <summary>
    ''' Stays 0, which matches no AppTypeID member, when the Friend constructor is used. Only the
    ''' public constructor assigns it.
    ''' </summary>
    Private AppType_ As AppTypeID = 0

    ''' <summary>
    ''' These are the column names of the Client address, phone and fax fields. MoveClientData and
    ''' IsAddressEmpty read them from Client rows, and UpgradeTo304 copies that data out before it
    ''' drops the same columns.
    ''' </summary>
    Public Const c_Address1 As String = "Address1"
    Public Const c_Address2 As String = "Address2"
    Public Const c_City As String = "City"
    Public Const c_StateID As String = "StateID"
    Public Const c_Zip As String = "Zip"
    Public Const c_Phone As String = "Phone"
    Public Const c_Fax As String = "Fax"

    ''' <summary>
    ''' Billing and shared keys are numbered 1 to 13 (there is no 3), and escrow keys 101 to 109.
    ''' The AppTypeID stored with a row, not this number, decides which constructor loads it. For
    ''' example, Memo2Stub2 is 109 but is stored under AllAppType_. The upgrade filters compare
    ''' KeyID with a member's name from ToString, so renaming a member stops those filters from
    ''' matching rows stored under the old name.
    ''' </summary>
    Public Enum DefaultOptions
        DefaultBillingCheckType = 1
        DefaultBillingBank = 2
        PrintBillingClientInfoOrAddress = 4
        BackupFilesPerFolder = 5
        BackupReminder = 6
        DefaultBillingCheckToPrint = 7
        BankStatementEndDateType = 8
        DefaultEscrowDebitPayTo = 9
        UTBMSCodes = 10
        DisplayClientNameAs = 11
        PrintClientNameAs = 12
        DefaultTimeKeeper = 13

        DefaultEscrowCheckType = 101
        DefaultEscrowBank = 102
        EscrowFutureDateWarning = 103
        PrintEscrowClientInfoOrAddress = 104
        SubAcctLoc = 105
        DefaultAttorney = 106
        DefaultEscrowCheckToPrint = 107
        DefaultHUDFileLocation = 108
        Memo2Stub2 = 109
    End Enum 'DefaultOptions

    ''' <summary>
    ''' After either constructor runs, this field refers to the same DataTable object as
    ''' Me.DataTable. The WithEvents declaration lets handlers attach to that table's events.
    ''' </summary>
    Private WithEvents table As DataTable

    ''' <summary>
    ''' QueryMaker is given only a FirmID parameter and no AppTypeID filter. CopyData uses this
    ''' constructor to create the firm's settings object on the new server before it adds the copied
    ''' rows.
    ''' </summary>
    Friend Sub New(ByVal server As IDataServer, ByVal FirmID As Guid, ByVal user As DataTable)
        MyBase.New(server, "DefaultSettings", user)
        ' The query is built before FirmID_ is assigned, but the parameter takes FirmID_ only
        ' after the assignment below, so it receives the passed FirmID.
        Dim query As QueryMaker = New QueryMaker("DefaultSettings")
        FirmID_ = FirmID
        query.AddParameter("FirmID", FirmID_)
        Init(query.ToString)
        table = Me.DataTable
    End Sub 'New

    ''' <summary>
    ''' Loads the firm's rows for one application plus the rows shared by all applications, sorted
    ''' by SortOrder. The upgrade methods' KeyID filters and the Add helpers work against the table
    ''' loaded here.
    ''' </summary>
    Public Sub New(ByVal server As IDataServer, ByVal FirmID As Guid, ByVal AppType As AppTypeID, ByVal user As DataTable)
        MyBase.New(server, "DefaultSettings", user)

        FirmID_ = FirmID
        AppType_ = AppType


        ' The enum is widened to its integer so that the number, not the member name, goes into
        ' the SQL text. For example, Escrow gives 2 and Billing gives 1.
        Dim IntAppType As Integer = AppType
        Dim strQuery As String = ""
        ' For Billing this produces "...Where FirmID = '<guid>' AND AppTypeID IN (1, 99) Order By
        ' SortOrder". Billing and escrow sort orders both start at 1, so rows of the two sets
        ' interleave.
        strQuery = "Select * from DefaultSettings Where FirmID = '" & FirmID_.ToString & "' AND AppTypeID IN (" & IntAppType & ", " & AllAppType_ & ") Order By SortOrder "

        ' Init loads the query into the base object's DataTable. table is assigned only
        ' afterwards, so it refers to the table Init produced.
        Init(strQuery)
        table = Me.DataTable
    End Sub 'New

    ''' <summary>
    ''' Returns True for any row content. This class adds no validation of its own to BaseObject's
    ''' check.
    ''' </summary>
    Public Overrides Function IsDataValid() As Boolean
        Return True
    End Function 'IsDataValid

    ''' <summary>
    ''' Shadows hides BaseObject's Update by name. A call through a DefaultSettings reference comes
    ''' here, a call through a BaseObject reference goes straight to the base, and both end in
    ''' MyBase.Update.
    ''' </summary>
    Public Shadows Sub Update()
        MyBase.Update()
    End Sub

    ''' <summary>
    ''' The billing rows are added first, then the escrow rows, into the in-memory table only, so
    ''' the caller must call Update to save them. Neither helper looks for existing KeyIDs, so
    ''' running this on a table that already holds them adds a second row per key.
    ''' </summary>
    Friend Sub CreateDefaultSettings()
        CreateDefaultBillingSettings()
        CreateDefaultEscrowSettings()
    End Sub 'CreateDefaultSettings

    ''' <summary>
    ''' Each structural step checks first whether its object exists, so a rerun skips what is
    ''' already done. The Client DisplayName back-fill and its NOT NULL change run every time. Any
    ''' exception goes back to the caller before UpdateDBVersion is reached, so the version stays
    ''' unchanged.
    ''' </summary>
    Public Sub UpgradeTo301(ByVal NewDbVersion As Integer)
        Dim strQuery As String = ""

        Dim dt As DataTable, dt1 As DataTable, dr As DataRow
        dt = Nothing

        Dim i As Integer
        Dim sFilterString As String
        Try
            ' Looks for the constraint by name. Adding UNIQUE(Description) only succeeds if no two
            ' Category rows share a Description; if two do, the ALTER raises an error and the
            ' upgrade stops.
            strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE TABLE_Name = 'Category' AND CONSTRAINT_NAME = 'ukCategoryDesc'"
            dt = DataUtils.ExecuteQuery(idata, strQuery)
            If dt.Rows.Count = 0 Then
                strQuery = "ALTER TABLE Category Add Constraint ukCategoryDesc UNIQUE(Description)"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            End If

            ' Both Matter columns are NOT NULL with DEFAULT 0, so existing Matter rows receive 0
            ' when the column is added.
            strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'Matter' AND COLUMN_NAME = 'FixedRateFlag'"
            dt = DataUtils.ExecuteQuery(idata, strQuery)
            If dt.Rows.Count = 0 Then
                strQuery = "ALTER TABLE Matter Add FixedRateFlag bit NOT NULL DEFAULT 0"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            End If
            strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'Matter' AND COLUMN_NAME = 'FixedRate'"
            dt = DataUtils.ExecuteQuery(idata, strQuery)
            If dt.Rows.Count = 0 Then
                strQuery = "ALTER TABLE Matter Add FixedRate money NOT NULL DEFAULT 0"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            End If

            dt1 = Nothing
            ' Client is read before DisplayName may be added. The column check therefore looks at
            ' the columns of this result set, and the loop below works on rows fetched at this
            ' moment.
            strQuery = "Select * From Client Order By ClientName"
            dt1 = DataUtils.ExecuteQuery(idata, strQuery)

            If dt1.Columns.Contains("DisplayName") = False Then
                strQuery = "ALTER TABLE Client ADD DisplayName nvarchar(60)"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            End If

            Dim strDisplayName As String = ""
            ' Overwrites DisplayName for every client with its trimmed ClientName, passed through
            ' FixSQLStrVariable before it is placed inside the quoted literal. For example, "
            ' Acme Co " becomes 'Acme Co'. A NULL ClientName gives "" from ToString, so the column
            ' receives an empty string rather than NULL.
            For Each dr In dt1.Rows
                strDisplayName = dr("ClientName").ToString.Trim()
                strDisplayName = DataUtils.FixSQLStrVariable(strDisplayName)
                strQuery = "update Client set DisplayName = '" & strDisplayName & "' where ClientID = '" & dr("ClientID").ToString & "'"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            Next

            ' Runs only after the loop has given every client a value, because existing NULLs
            ' would make the change to NOT NULL fail.
            strQuery = "ALTER TABLE Client ALTER COLUMN DisplayName nvarchar(60) NOT NULL"

            DataUtils.ExecuteDMLQuery(idata, strQuery)

            ' The unique constraint needs distinct trimmed names. Two clients "Acme" and "Acme "
            ' both become "Acme" above, and the ALTER then raises an error. UpgradeTo304 later
            ' replaces this constraint with one that also includes ContactTypeID.
            strQuery = "SELECT *  FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE TABLE_Name = 'Client' AND CONSTRAINT_NAME = 'ukDisplayName'"
            dt = DataUtils.ExecuteQuery(idata, strQuery)

            If dt.Rows.Count = 0 Then
                strQuery = "ALTER TABLE Client Add Constraint ukDisplayName UNIQUE(DisplayName)"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            End If

            ' Reports 23 and 24 are inserted with category 4, BillingFlag 1, TrustFlag 0, and
            ' SortOrder equal to their ID. Each is inserted only when its ReportsID is absent, so
            ' a rerun does not duplicate them.
            strQuery = "SELECT * FROM Reports Where ReportsID = 23"
            dt = DataUtils.ExecuteQuery(idata, strQuery)

            If dt.Rows.Count = 0 Then
                strQuery = "insert into Reports(ReportsID, ReportCategoryID, Description, BillingFlag, TrustFlag, SortOrder) Values(23, 4, 'Client Billing Balance', 1, 0, 23)"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            End If

            strQuery = "SELECT * FROM Reports Where ReportsID = 24"
            dt = DataUtils.ExecuteQuery(idata, strQuery)

            If dt.Rows.Count = 0 Then
                strQuery = "insert into Reports(ReportsID, ReportCategoryID, Description, BillingFlag, TrustFlag, SortOrder) Values(24, 4, 'Billing Balance By Matter Name', 1, 0, 24)"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            End If


            ' The filter reads "KeyID = 'DisplayClientNameAs'". Select returns an empty array when
            ' nothing matches, and GetUpperBound(0) of an empty array is -1, so i < 0 means the
            ' setting is missing. The row is stored under AllAppType_, so whichever app type
            ' loaded the table can see it.
            sFilterString = "KeyID = '" & DefaultOptions.DisplayClientNameAs.ToString & "'"
            i = Me.DataTable.Select(sFilterString).GetUpperBound(0)
            If i < 0 Then
                ' Sort 14 is the same position CreateDefaultBillingSettings gives this key. Update
                ' saves the new row immediately, before the remaining SQL runs.
                AddDisplayClientNameAs(14)
                Update()
            End If

            ' The lookup and the DELETE have no FirmID condition, so rows with this KeyID are
            ' removed for every firm in the database. Rows already loaded into Me.DataTable stay
            ' in memory.
            strQuery = "SELECT * FROM DefaultSettings WHERE KeyID = 'DefaultEBank'"
            dt = DataUtils.ExecuteQuery(idata, strQuery)

            If dt.Rows.Count > 0 Then
                strQuery = "DELETE FROM DefaultSettings WHERE KeyID = 'DefaultEBank'"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            End If

            ' This is reached only when every step above succeeded, which marks the database as
            ' being at NewDbVersion.
            DataUtils.UpdateDBVersion(idata, NewDbVersion)

        Catch exp As Exception
            ' A bare Throw rethrows the same exception with its stack trace intact, so the caller
            ' sees the original failure.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds a composite index on Transactions (MatterID, BankID) when no index by that name exists,
    ''' then records the version. There is no Try block, so a failure propagates before the version
    ''' changes.
    ''' </summary>
    Public Sub UpgradeTo302(ByVal NewDbVersion As Integer)
        Dim strQuery As String = ""

        Dim dt As DataTable
        dt = Nothing

        ' Checks by index name only. An index on the same columns under another name would not be
        ' detected, and a second index would be created.
        strQuery = "SELECT * FROM INFORMATION_SCHEMA.INDEXES WHERE TABLE_Name = 'Transactions' AND INDEX_NAME = 'ik_MatterID_BankID'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "CREATE INDEX ik_MatterID_BankID ON Transactions (MatterID, BankID)"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        DataUtils.UpdateDBVersion(idata, NewDbVersion)
    End Sub

    ''' <summary>
    ''' Adds matter rate columns, the per-timekeeper rate table, a rate level link on time cards,
    ''' six AppUser flag columns, the PrintClientNameAs setting and seven State rows. Each step is
    ''' skipped when its object or row already exists.
    ''' </summary>
    Public Sub UpgradeTo303(ByVal NewDbVersion As Integer)
        Dim strQuery As String = ""

        Dim dt As DataTable, sFilterString As String, i As Integer
        dt = Nothing

        ' The copy from FixedRateFlag sits inside the same guard as the ALTER, so it runs once,
        ' when the column is first added. For example, a matter with FixedRateFlag 1 gets
        ' LocalizedRateFlag 1, and all others keep the default 0. This step needs FixedRateFlag,
        ' which UpgradeTo301 adds.
        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'Matter' AND COLUMN_NAME = 'LocalizedRateFlag'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "ALTER TABLE Matter Add LocalizedRateFlag bit NOT NULL DEFAULT 0"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "Update Matter Set LocalizedRateFlag = FixedRateFlag Where FixedRateFlag = 1"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'MatterTimeKeeperRate' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' One rate row per matter and timekeeper pair is enforced by ukMatter_TimeKeeper. The
            ' foreign keys require the TimeKeeper and Matter tables to exist.
            strQuery = "CREATE TABLE MatterTimeKeeperRate (MatterTimeKeeperRateID uniqueidentifier NOT NULL, MatterID             uniqueidentifier NOT NULL, TimeKeeperID         uniqueidentifier NOT NULL, Rate                 money NOT NULL DEFAULT 0, CONSTRAINT XPKMatterTimeKeeperRate PRIMARY KEY (MatterTimeKeeperRateID ), CONSTRAINT TimeKeeper_MatterTimeKeeperRate FOREIGN KEY (TimeKeeperID) REFERENCES TimeKeeper  (TimeKeeperID) ON DELETE NO ACTION ON UPDATE NO ACTION, CONSTRAINT Matter_MatterTimeKeeperRate FOREIGN KEY (MatterID) REFERENCES Matter  (MatterID) ON DELETE NO ACTION ON UPDATE NO ACTION, CONSTRAINT ukMatter_TimeKeeper UNIQUE (MatterID ,TimeKeeperID) )"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'TimeExpenseCard' AND COLUMN_NAME = 'RateLevelID'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' The column is nullable, so existing time cards get NULL and satisfy the foreign key.
            ' The constraint is added only after the column, and both statements sit under the one
            ' column check, so neither runs again once the column exists.
            strQuery = "ALTER TABLE TimeExpenseCard Add RateLevelID int NULL"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "ALTER TABLE TimeExpenseCard Add Constraint RateLevel_TimeExpCard FOREIGN KEY (RateLevelID) REFERENCES RateLevel  (RateLevelID) ON DELETE NO ACTION ON UPDATE NO ACTION"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        ' The AppUser flag columns are each checked by name and added as NOT NULL DEFAULT 0, which
        ' sets them to 0 for every existing user.
        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'AppUser' AND COLUMN_NAME = 'BillingLiteFlag'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "ALTER TABLE AppUser Add BillingLiteFlag bit NOT NULL DEFAULT 0"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'AppUser' AND COLUMN_NAME = 'AddEditMattersFlag'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "ALTER TABLE AppUser Add AddEditMattersFlag bit NOT NULL DEFAULT 0"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'AppUser' AND COLUMN_NAME = 'ShowBillingRetBalFlag'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "ALTER TABLE AppUser Add ShowBillingRetBalFlag bit NOT NULL DEFAULT 0"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'AppUser' AND COLUMN_NAME = 'AddEditInvoicesFlag'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "ALTER TABLE AppUser Add AddEditInvoicesFlag bit NOT NULL DEFAULT 0"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'AppUser' AND COLUMN_NAME = 'ShowDetailedBillingFlag'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "ALTER TABLE AppUser Add ShowDetailedBillingFlag bit NOT NULL DEFAULT 0"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'AppUser' AND COLUMN_NAME = 'TrustLiteFlag '"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "ALTER TABLE AppUser Add TrustLiteFlag bit NOT NULL DEFAULT 0"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If


        ' The same absence test as DisplayClientNameAs. It seeds PrintClientNameAs at sort 15,
        ' matching CreateDefaultBillingSettings, and saves at once through Update.
        sFilterString = "KeyID = '" & DefaultOptions.PrintClientNameAs.ToString & "'"
        i = Me.DataTable.Select(sFilterString).GetUpperBound(0)
        If i < 0 Then
            AddPrintClientNameAs(15)
            Update()
        End If
       

        ' Each of the seven two-letter codes is inserted only if its StateID is not already
        ' present, so codes that exist keep their current Description.
        strQuery = "SELECT * FROM State Where StateID = 'AS'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        If dt.Rows.Count = 0 Then
            strQuery = "insert into State(StateID, Description) Values('AS', 'AMERICAN SAMOA')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM State Where StateID = 'FM'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        If dt.Rows.Count = 0 Then
            strQuery = "insert into State(StateID, Description) Values('FM', 'FEDERATED STATES OF MICRONESIA')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If
        strQuery = "SELECT * FROM State Where StateID = 'GU'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        If dt.Rows.Count = 0 Then
            strQuery = "insert into State(StateID, Description) Values('GU', 'GUAM')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If
        strQuery = "SELECT * FROM State Where StateID = 'MH'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        If dt.Rows.Count = 0 Then
            strQuery = "insert into State(StateID, Description) Values('MH', 'MARSHALL ISLANDS')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If
        strQuery = "SELECT * FROM State Where StateID = 'MP'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        If dt.Rows.Count = 0 Then
            strQuery = "insert into State(StateID, Description) Values('MP', 'NORTHERN MARIANA ISLANDS')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If
        strQuery = "SELECT * FROM State Where StateID = 'PR'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        If dt.Rows.Count = 0 Then
            strQuery = "insert into State(StateID, Description) Values('PR', 'PUERTO RICO')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If
        strQuery = "SELECT * FROM State Where StateID = 'VI'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        If dt.Rows.Count = 0 Then
            strQuery = "insert into State(StateID, Description) Values('VI', 'VIRGIN ISLANDS')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        DataUtils.UpdateDBVersion(idata, NewDbVersion)
    End Sub

    ''' <summary>
    ''' Moves client address, phone and fax data out of Client into new Address and PhoneNumber
    ''' tables, then drops the old Client columns. It also adds contact, relation, custom-field,
    ''' flag and link tables, renumbers and adds reports, and seeds Memo2Stub2. The order matters:
    ''' lookup tables come before the tables that reference them, and MoveClientData runs after
    ''' every target table exists and before the columns it reads are dropped.
    ''' </summary>
    Public Sub UpgradeTo304(ByVal NewDbVersion As Integer)
        Dim strQuery As String = ""

        Dim dt As DataTable, sFilterString As String, i As Integer
        dt = Nothing

        ' The seed rows are inserted only when the table is created here, so an existing
        ' ContactType table keeps whatever rows it has.
        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'ContactType' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "CREATE TABLE ContactType (ContactTypeID int NOT NULL,Description nvarchar(60) NOT NULL,Constraint XPKContactType PRIMARY KEY(ContactTypeID))"
            DataUtils.ExecuteDMLQuery(idata, strQuery)

            strQuery = "insert into ContactType(ContactTypeID, Description) Values(1,  'Adversary')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into ContactType(ContactTypeID, Description) Values(2,  'Client')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into ContactType(ContactTypeID, Description) Values(3,  'Colleague')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into ContactType(ContactTypeID, Description) Values(4,  'Employee')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into ContactType(ContactTypeID, Description) Values(5,  'Expert Witness')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into ContactType(ContactTypeID, Description) Values(6,  'Friend')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into ContactType(ContactTypeID, Description) Values(7,  'Key Contact')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into ContactType(ContactTypeID, Description) Values(8,  'Opposing Counsel')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into ContactType(ContactTypeID, Description) Values(9,  'Personal')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into ContactType(ContactTypeID, Description) Values(10,  'Supplier')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into ContactType(ContactTypeID, Description) Values(11,  'Vendor')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)

        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'Client' AND COLUMN_NAME = 'ContactTypeID'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' The DEFAULT 2 makes every existing client ContactType 2, seeded above as 'Client'.
            ' The foreign key added next needs the ContactType table and that row to be present.
            strQuery = "ALTER TABLE Client Add ContactTypeID int Not NULL DEFAULT 2"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "ALTER TABLE Client Add Title nvarchar(40) NULL"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "ALTER TABLE Client Add Company nvarchar(60) NULL"
            DataUtils.ExecuteDMLQuery(idata, strQuery)

            strQuery = "ALTER TABLE Client Add Constraint ContactType_Contact FOREIGN KEY (ContactTypeID)REFERENCES ContactType(ContactTypeID)ON DELETE NO ACTION ON UPDATE NO ACTION"
            DataUtils.ExecuteDMLQuery(idata, strQuery)

        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'AddressType' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' Seeds address types 1 to 5. MoveClientData writes AddressTypeID 1, 'Primary', for
            ' each copied client address.
            strQuery = "CREATE TABLE AddressType(AddressTypeID int NOT NULL, Description nvarchar(60) NOT NULL, Constraint XPKAddressType PRIMARY KEY(AddressTypeID))"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into AddressType(AddressTypeID, Description) Values(1,  'Primary')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into AddressType(AddressTypeID, Description) Values(2,  'Secondary')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into AddressType(AddressTypeID, Description) Values(3,  'Work')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into AddressType(AddressTypeID, Description) Values(4,  'Home')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into AddressType(AddressTypeID, Description) Values(5,  'Shipping')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)

        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Address' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' ukAddressType allows one address per type per client. StateID references State, so
            ' copied StateID values must exist there.
            strQuery = "CREATE TABLE Address (AddressID uniqueidentifier NOT NULL, Address1 nvarchar(60) NULL, Address2 nvarchar(60) NULL, City nvarchar(30) NULL, Zip nvarchar(10) NULL, StateID nchar(2) NULL, ClientID uniqueidentifier NOT NULL, AddressTypeID int NOT NULL, CONSTRAINT XPKAddress PRIMARY KEY (AddressID ), CONSTRAINT AddressType_Address FOREIGN KEY (AddressTypeID) REFERENCES AddressType (AddressTypeID) ON DELETE NO ACTION ON UPDATE NO ACTION, CONSTRAINT Contact_ContactAddress FOREIGN KEY (ClientID) REFERENCES Client (ClientID) ON DELETE NO ACTION ON UPDATE NO ACTION, CONSTRAINT State_Address FOREIGN KEY (StateID) REFERENCES State (StateID) ON DELETE NO ACTION ON UPDATE NO ACTION,CONSTRAINT ukAddressType UNIQUE (AddressTypeID, ClientID))"
            DataUtils.ExecuteDMLQuery(idata, strQuery)

        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'PhoneType' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' Seeds phone types 1 to 4. MoveClientData stores Client.Phone as type 1 ('Work') and
            ' Client.Fax as type 4 ('Fax').
            strQuery = "CREATE TABLE PhoneType( PhoneTypeID int NOT NULL, Description nvarchar(60) NOT NULL, Constraint XPKPhoneType PRIMARY KEY(PhoneTypeID))"
            DataUtils.ExecuteDMLQuery(idata, strQuery)

            strQuery = "insert into PhoneType(PhoneTypeID, Description) Values(1,  'Work')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into PhoneType(PhoneTypeID, Description) Values(2,  'Home')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into PhoneType(PhoneTypeID, Description) Values(3,  'Mobile')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into PhoneType(PhoneTypeID, Description) Values(4,  'Fax')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'PhoneNumber' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' ukPhoneNumber allows one number per type per client. Phone is nvarchar(20) NOT NULL,
            ' so copied values must be non-null and fit within 20 characters.
            strQuery = "CREATE TABLE PhoneNumber (PhoneNumberID uniqueidentifier NOT NULL, Phone nvarchar(20) NOT NULL, PhoneTypeID int NOT NULL, ClientID uniqueidentifier NOT NULL, Constraint XPKPhoneNumber PRIMARY KEY (PhoneNumberID ), Constraint Contact_PhoneNumber FOREIGN KEY (ClientID) REFERENCES Client (ClientID) ON DELETE NO ACTION ON UPDATE NO ACTION, Constraint PhoneType_PhoneNumber FOREIGN KEY (PhoneTypeID) REFERENCES PhoneType (PhoneTypeID) ON DELETE NO ACTION ON UPDATE NO ACTION, Constraint ukPhoneNumber UNIQUE (PhoneTypeID ,ClientID) )"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'RelationType' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' Relation type keys are generated by NewID() on insert, so their guids differ between
            ' databases. The Code values, such as 'AD' and 'WMP', all fit within nvarchar(5).
            strQuery = "CREATE TABLE RelationType (RelationTypeID uniqueidentifier NOT NULL, Description nvarchar(60) NOT NULL, Code nvarchar(5) NULL, Constraint XPKRelationType PRIMARY KEY(RelationTypeID))"
            DataUtils.ExecuteDMLQuery(idata, strQuery)

            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Adversary', 'AD')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Board of Directors', 'BD')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Client', 'CT')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Spouse', 'SP')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Employee', 'EM')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Employer', 'ER')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Friend', 'FR')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Opposing Counsel', 'OC')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Relative', 'RL')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Vendor', 'VR')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Witness - My Party', 'WMP')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into RelationType(RelationTypeID, Description, Code) Values(NewID(),  'Witness - Opposing Party', 'WOP')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'ContactRelation' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' Both contact columns reference Client. The unique constraint allows one row per
            ' primary contact, linked contact and relation type.
            strQuery = "CREATE TABLE ContactRelation (ContactRelationID uniqueidentifier NOT NULL, PrimaryContactID uniqueidentifier NOT NULL, LinkedContactID uniqueidentifier NOT NULL, RelationTypeID uniqueidentifier NOT NULL, Constraint XPKContactRelation PRIMARY KEY (ContactRelationID ), Constraint RelationType_ContactRelation FOREIGN KEY(RelationTypeID) REFERENCES RelationType(RelationTypeID) ON DELETE NO ACTION ON UPDATE NO ACTION, Constraint Contact_ContactRelationLinked FOREIGN KEY(LinkedContactID) REFERENCES Client(ClientID) ON DELETE NO ACTION ON UPDATE NO ACTION, Constraint Contact_ContactRelationPrimary FOREIGN KEY(PrimaryContactID) REFERENCES Client(ClientID) ON DELETE NO ACTION ON UPDATE NO ACTION,Constraint ikContactRelation UNIQUE (PrimaryContactID ,LinkedContactID ,RelationTypeID))"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'CustomFieldDescription' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' Twenty rows, Field1 to Field20, are seeded with FieldIDs 1 to 20. MoveClientData
            ' gives every client one CustomFields row for each description present when it runs.
            strQuery = "CREATE TABLE CustomFieldDescription (FieldID int NOT NULL, Description nvarchar(60) NOT NULL, Constraint XPKCustomFieldDescription PRIMARY KEY(FieldID))"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(1,  'Field1')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(2,  'Field2')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(3,  'Field3')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(4,  'Field4')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(5,  'Field5')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(6,  'Field6')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(7,  'Field7')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(8,  'Field8')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(9,  'Field9')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(10,  'Field10')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(11,  'Field11')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(12,  'Field12')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(13,  'Field13')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(14,  'Field14')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(15,  'Field15')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(16,  'Field16')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(17,  'Field17')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(18,  'Field18')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(19,  'Field19')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into CustomFieldDescription(FieldID, Description) Values(20,  'Field20')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'CustomFields' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' ukCustomField allows one value per client and field. MoveClientData clears the table
            ' before refilling it so that a rerun does not violate this constraint.
            strQuery = "CREATE TABLE CustomFields (CustomFieldsID uniqueidentifier NOT NULL, ClientID uniqueidentifier NOT NULL, FieldID int NOT NULL, Value nvarchar(100) NULL, Constraint XPKCustomFields PRIMARY KEY (CustomFieldsID ), Constraint CustomFieldDesc_CustomFields FOREIGN KEY(FieldID)REFERENCES CustomFieldDescription (FieldID)ON DELETE NO ACTION ON UPDATE NO ACTION, Constraint Contact_CustomField FOREIGN KEY(ClientID) REFERENCES Client(ClientID) ON DELETE NO ACTION ON UPDATE NO ACTION, Constraint ukCustomField UNIQUE(ClientID, FieldID))"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        ' Must come after Address, PhoneNumber and CustomFields are created, and before the DROP
        ' COLUMN statements below, because it reads the Client columns those statements remove.
        MoveClientData()

        ' Unlike the guarded steps above, these drops have no existence check, so they require the
        ' columns to be present. Once they run, address and phone data for clients exists only in
        ' Address and PhoneNumber.
        strQuery = "ALTER TABLE Client DROP COLUMN Address1"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "ALTER TABLE Client DROP COLUMN Address2"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "ALTER TABLE Client DROP COLUMN City"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "ALTER TABLE Client DROP COLUMN Zip"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "ALTER TABLE Client DROP COLUMN Phone"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "ALTER TABLE Client DROP COLUMN Fax"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        ' The State_Client foreign key must be dropped before its StateID column, because a column
        ' referenced by a constraint cannot be dropped.
        strQuery = "ALTER TABLE Client Drop Constraint State_Client"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "ALTER TABLE Client DROP COLUMN StateID"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        ' Firm, Bank and Payee Phone and Fax columns are set to nvarchar(20) NULL, the same width
        ' PhoneNumber.Phone uses.
        strQuery = "ALTER TABLE Firm ALTER COLUMN Phone nvarchar(20) NULL"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "ALTER TABLE Firm ALTER COLUMN Fax nvarchar(20) NULL"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        strQuery = "ALTER TABLE Bank ALTER COLUMN Phone nvarchar(20) NULL"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "ALTER TABLE Bank ALTER COLUMN Fax nvarchar(20) NULL"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        strQuery = "ALTER TABLE Payee ALTER COLUMN Phone nvarchar(20) NULL"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "ALTER TABLE Payee ALTER COLUMN Fax nvarchar(20) NULL"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        ' The name uniqueness constraints are recreated to include ContactTypeID, which is added
        ' above. For example, 'Smith' can now exist once as a client (2) and once as a vendor
        ' (11).
        strQuery = "ALTER TABLE Client Drop Constraint ukClientName"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "ALTER TABLE Client Add Constraint ukClientName UNIQUE(ClientName, ContactTypeID)"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        strQuery = "ALTER TABLE Client Drop Constraint ukDisplayName"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "ALTER TABLE Client Add Constraint ukDisplayName UNIQUE(DisplayName, ContactTypeID)"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'FlagType' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' Seeds flag types 1 to 3. The DEFAULT 2 on TimeExpenseCard.FlagTypeID below marks
            ' every existing card 'Normal'.
            strQuery = "CREATE TABLE FlagType (FlagTypeID int NOT NULL, Description nvarchar(60) NOT NULL, Constraint XPKFlagType PRIMARY KEY(FlagTypeID))"
            DataUtils.ExecuteDMLQuery(idata, strQuery)

            strQuery = "insert into FlagType(FlagTypeID, Description) Values(1, 'Low Priority')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into FlagType(FlagTypeID, Description) Values(2, 'Normal')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "insert into FlagType(FlagTypeID, Description) Values(3, 'Critical')"
            DataUtils.ExecuteDMLQuery(idata, strQuery)

        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'TimeExpenseCard' AND COLUMN_NAME = 'InternalNotes'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "ALTER TABLE TimeExpenseCard Add InternalNotes nvarchar(1000) NULL"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'TimeExpenseCard' AND COLUMN_NAME = 'FlagTypeID'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' The foreign key is added after the column, and only in the same run that adds it,
            ' because both statements share one column check.
            strQuery = "ALTER TABLE TimeExpenseCard Add FlagTypeID int NOT NULL DEFAULT 2"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
            strQuery = "ALTER TABLE TimeExpenseCard Add Constraint FlagType_TimeExpenseCard FOREIGN KEY (FlagTypeID)REFERENCES FlagType(FlagTypeID)ON DELETE NO ACTION ON UPDATE NO ACTION"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Trans_ExpCard' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' Links Transactions rows to TimeExpenseCard rows. Both foreign keys use NO ACTION, so
            ' deleting a linked transaction or card is refused while a link row remains.
            strQuery = "CREATE TABLE Trans_ExpCard (Trans_ExpCardID uniqueidentifier NOT NULL, TransactionsID uniqueidentifier NOT NULL, TimeExpenseCardID uniqueidentifier NOT NULL, CONSTRAINT XPKTrans_ExpCard PRIMARY KEY (Trans_ExpCardID), CONSTRAINT ExpCard_TransLink FOREIGN KEY (TimeExpenseCardID) REFERENCES TimeExpenseCard (TimeExpenseCardID) ON DELETE NO ACTION ON UPDATE NO ACTION, CONSTRAINT Trans_ExpCardLink FOREIGN KEY (TransactionsID) REFERENCES Transactions (TransactionsID) ON DELETE NO ACTION ON UPDATE NO ACTION )"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        ' Reports 2 to 14 shift to sorts 3 to 15, reports 15 to 22 to sorts 18 to 25, and reports
        ' 23 and 24 to 26 and 27. This frees sort 2 for report 26 and sorts 16 and 17 for reports
        ' 27 and 28, while report 25 takes 28.
        strQuery = "update Reports set SortOrder = 3 Where ReportsID = 2"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 4 Where ReportsID = 3"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 4 Where ReportsID = 3"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 5 Where ReportsID = 4"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 6 Where ReportsID = 5"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 7 Where ReportsID = 6"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 8 Where ReportsID = 7"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 9 Where ReportsID = 8"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 10 Where ReportsID = 9"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 11 Where ReportsID = 10"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 12 Where ReportsID = 11"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 13 Where ReportsID = 12"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 14 Where ReportsID = 13"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 15 Where ReportsID = 14"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        strQuery = "update Reports set SortOrder = 18 Where ReportsID = 15"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 19 Where ReportsID = 16"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 20 Where ReportsID = 17"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 21 Where ReportsID = 18"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 22 Where ReportsID = 19"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 23 Where ReportsID = 20"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 24 Where ReportsID = 21"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 25 Where ReportsID = 22"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        strQuery = "update Reports set SortOrder = 26 Where ReportsID = 23"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 27 Where ReportsID = 24"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        ' Each report is inserted only if its ReportsID is absent, so an existing row keeps its
        ' own SortOrder rather than the value listed here.
        strQuery = "SELECT * FROM Reports Where ReportsID = 25"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        If dt.Rows.Count = 0 Then
            strQuery = "insert into Reports(ReportsID, ReportCategoryID, Description, BillingFlag, TrustFlag, SortOrder) Values(25, 4, 'Matter Billing Rates', 1, 0, 28)"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM Reports Where ReportsID = 26"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        If dt.Rows.Count = 0 Then
            strQuery = "insert into Reports(ReportsID, ReportCategoryID, Description, BillingFlag, TrustFlag, SortOrder) Values(26, 1, 'Client Transactions', 1, 0, 2)"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM Reports Where ReportsID = 27"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        If dt.Rows.Count = 0 Then
            ' The doubled quote inside the literal stores one apostrophe, giving "TimeKeeper's
            ' Expense Report".
            strQuery = "insert into Reports(ReportsID, ReportCategoryID, Description, BillingFlag, TrustFlag, SortOrder) Values(27, 4, 'TimeKeeper''s Expense Report', 1, 0, 16)"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM Reports Where ReportsID = 28"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        If dt.Rows.Count = 0 Then
            strQuery = "insert into Reports(ReportsID, ReportCategoryID, Description, BillingFlag, TrustFlag, SortOrder) Values(28, 4, 'TimeKeeper Weekly Summary Report', 1, 0, 17)"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        ' Memo2Stub2 is stored under AllAppType_, so the absence test works whichever app type
        ' loaded the table. It is seeded at sort 11, the same position CreateDefaultEscrowSettings
        ' uses, and saved at once.
        sFilterString = "KeyID = '" & DefaultOptions.Memo2Stub2.ToString & "'"
        i = Me.DataTable.Select(sFilterString).GetUpperBound(0)
        If i < 0 Then
            AddPrintMemo2onStub2(11)
            Update()
        End If

        DataUtils.UpdateDBVersion(idata, NewDbVersion)
    End Sub
    ''' <summary>
    ''' Adds the Shorthand table, renumbers and adds reports, adds two Matter invoice columns, seeds
    ''' DefaultTimeKeeper, and inserts two FirmSettings rows for FirmID_. It then records
    ''' NewDbVersion.
    ''' </summary>
    Public Sub UpgradeTo310(ByVal NewDbVersion As Integer)
        Dim strQuery As String = ""

        Dim dt As DataTable, sFilterString As String, i As Integer
        dt = Nothing

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Shorthand' "
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' Shorthand rows are per firm through the foreign key to Firm. Code allows up to five
            ' characters and may be NULL.
            strQuery = "CREATE TABLE Shorthand (ShorthandID uniqueidentifier NOT NULL, FirmID uniqueidentifier NOT NULL, Description nvarchar(60) NOT NULL, Code nvarchar(5) NULL, Constraint XPKShorthand PRIMARY KEY (ShorthandID ), CONSTRAINT Firm_Shorthand FOREIGN KEY (FirmID) REFERENCES Firm(FirmID) ON DELETE NO ACTION ON UPDATE NO ACTION )"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        ' This renumbering starts from the sort values UpgradeTo304 left. Together with the
        ' inserts of reports 29, 30 and 31 below, reports 2 to 31 end up using each sort value
        ' from 2 to 31 exactly once. For example, report 30 fills 6 and report 31 fills 20.
        strQuery = "update Reports set SortOrder = 7 Where ReportsID = 5"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 8 Where ReportsID = 6"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 9 Where ReportsID = 7"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 10 Where ReportsID = 8"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 11 Where ReportsID = 9"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 12 Where ReportsID = 10"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 13 Where ReportsID = 11"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 14 Where ReportsID = 12"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 15 Where ReportsID = 13"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 16 Where ReportsID = 14"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        strQuery = "update Reports set SortOrder = 19 Where ReportsID = 15"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 21 Where ReportsID = 16"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 26 Where ReportsID = 17"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 27 Where ReportsID = 18"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 28 Where ReportsID = 19"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 29 Where ReportsID = 20"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 30 Where ReportsID = 21"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 31 Where ReportsID = 22"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        strQuery = "update Reports set SortOrder = 22 Where ReportsID = 23"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 23 Where ReportsID = 24"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 24 Where ReportsID = 25"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 17 Where ReportsID = 27"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        strQuery = "update Reports set SortOrder = 18 Where ReportsID = 28"
        DataUtils.ExecuteDMLQuery(idata, strQuery)
        ' If report 31 does not exist yet, this update matches no row. The insert below then
        ' creates it with SortOrder 20, so both paths end at 20.
        strQuery = "update Reports set SortOrder = 20 Where ReportsID = 31"
        DataUtils.ExecuteDMLQuery(idata, strQuery)

        strQuery = "SELECT * FROM Reports Where ReportsID = 29"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "insert into Reports(ReportsID, ReportCategoryID, Description, BillingFlag, TrustFlag, SortOrder) Values(29, 4, 'Time/Expense Flag Report', 1, 0, 25)"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM Reports Where ReportsID = 30"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "insert into Reports(ReportsID, ReportCategoryID, Description, BillingFlag, TrustFlag, SortOrder) Values(30, 1, 'Matters with Receivable & Retainer Balance', 1, 0, 6)"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM Reports Where ReportsID = 31"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "insert into Reports(ReportsID, ReportCategoryID, Description, BillingFlag, TrustFlag, SortOrder) Values(31, 4, 'Fixed Fee Billing Reconciliation', 1, 0, 20)"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'Matter' AND COLUMN_NAME = 'CustomInvoiceSettingsFlag'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "ALTER TABLE Matter Add CustomInvoiceSettingsFlag bit NOT NULL DEFAULT 0"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_Name = 'Matter' AND COLUMN_NAME = 'InvTemplateKeyVal'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "ALTER TABLE Matter Add InvTemplateKeyVal nvarchar(200) NULL"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If


        ' Seeds DefaultTimeKeeper under Billing at sort 2 when no row with that KeyID is loaded.
        ' Because the row is Billing-only, a table loaded for Escrow never contains it and gets a
        ' Billing row added here.
        sFilterString = "KeyID = '" & DefaultOptions.DefaultTimeKeeper.ToString & "'"
        i = Me.DataTable.Select(sFilterString).GetUpperBound(0)
        If i < 0 Then
            AddDefaultTimeKeeper(2)
            Update()
        End If

        ' FirmSettings rows are checked and inserted only for FirmID_, the firm this object was
        ' built for. Other firms in the same database get no row from this step. KeyID is the enum
        ' member's name.
        strQuery = "SELECT * FROM FirmSettings Where KeyID = '" & FirmSettings.FirmSettingsOptions.PrintFundsRecd.ToString & "' AND FirmID = '" & FirmID_.ToString & "'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            ' Print Funds Received starts with KeyValue 1 at sort 25. The next insert gives Print
            ' Task Description Option KeyValue 3 at sort 26.
            strQuery = "insert into FirmSettings(FirmSettingsID, FirmID, KeyID, Description, KeyValue, SortOrder) Values(NewID(), '" & FirmID_.ToString & "','" & FirmSettings.FirmSettingsOptions.PrintFundsRecd.ToString & "', 'Print Funds Received', 1, 25)"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        strQuery = "SELECT * FROM FirmSettings Where KeyID = '" & FirmSettings.FirmSettingsOptions.PrintTaskDescOption.ToString & "' AND FirmID = '" & FirmID_.ToString & "'"
        dt = DataUtils.ExecuteQuery(idata, strQuery)
        If dt.Rows.Count = 0 Then
            strQuery = "insert into FirmSettings(FirmSettingsID, FirmID, KeyID, Description, KeyValue, SortOrder) Values(NewID(), '" & FirmID_.ToString & "','" & FirmSettings.FirmSettingsOptions.PrintTaskDescOption.ToString & "', 'Print Task Description Option', 3, 26)"
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If

        DataUtils.UpdateDBVersion(idata, NewDbVersion)
    End Sub

    ''' <summary>
    ''' Copies each Client row's address into Address, its phone and fax into PhoneNumber, and one
    ''' empty CustomFields row per field description into CustomFields. It reads the Client columns
    ''' named by the c_ constants, so it needs them to be present.
    ''' </summary>
    Private Sub MoveClientData()
        Dim dt As DataTable = Nothing, strQuery As String = ""

        strQuery = "Select * From Client Order By ClientName"
        dt = DataUtils.ExecuteQuery(idata, strQuery)

        ' Clearing all three tables lets a rerun, made while the Client columns still exist, start
        ' from empty instead of colliding with the unique constraints on rows a previous attempt
        ' inserted. The DELETE statements have no ClientID condition and remove every row.
        If dt.Columns.Contains(c_Address1) = True Then
            'first check if the address data has already been moved.
            strQuery = "DELETE FROM Address "
            DataUtils.ExecuteDMLQuery(idata, strQuery)

            strQuery = "DELETE FROM PhoneNumber "
            DataUtils.ExecuteDMLQuery(idata, strQuery)

            strQuery = "DELETE FROM CustomFields "
            DataUtils.ExecuteDMLQuery(idata, strQuery)
        End If


        Dim dr As DataRow, dt1 As DataTable, dr1 As DataRow
        For Each dr In dt.Rows
            ' An address row is written only when at least one of the five fields holds a
            ' non-blank value. A field that is present but blank is still inserted as its string
            ' rather than as NULL.
            If IsAddressEmpty(dr) = False Then
                ' The value order is ClientID, type 1, then Address1, Address2, City, StateID and
                ' Zip, matching the column list. A client whose only filled field is City gives
                ' Values(NewID(), '<id>', 1, NULL, NULL, '<city>', NULL, NULL).
                strQuery = "insert into Address(AddressID, ClientID, AddressTypeID, Address1, Address2, City, StateID, Zip) Values(NewID(), '" & dr("ClientID").ToString & "', " & 1 & ", "
                If dr.IsNull(c_Address1) Then
                    strQuery = strQuery & "NULL, "
                Else
                    strQuery = strQuery & "'" & DataUtils.FixSQLStrVariable(dr(c_Address1).ToString) & "', "
                End If

                If dr.IsNull(c_Address2) Then
                    strQuery = strQuery & "NULL, "
                Else
                    strQuery = strQuery & "'" & DataUtils.FixSQLStrVariable(dr(c_Address2).ToString) & "', "
                End If

                If dr.IsNull(c_City) Then
                    strQuery = strQuery & "NULL, "
                Else
                    strQuery = strQuery & "'" & DataUtils.FixSQLStrVariable(dr(c_City).ToString) & "', "
                End If

                If dr.IsNull(c_StateID) Then
                    strQuery = strQuery & "NULL, "
                Else
                    strQuery = strQuery & "'" & DataUtils.FixSQLStrVariable(dr(c_StateID).ToString) & "', "
                End If

                ' Zip is the last value, so its branch closes the VALUES list with ")" instead of
                ' adding ", ".
                If dr.IsNull(c_Zip) Then
                    strQuery = strQuery & "NULL)"
                Else
                    strQuery = strQuery & "'" & DataUtils.FixSQLStrVariable(dr(c_Zip).ToString) & "')"
                End If

                DataUtils.ExecuteDMLQuery(idata, strQuery)
            End If

            ' A Phone value that is NULL or only whitespace is skipped. Any other value is
            ' inserted untrimmed as phone type 1. Fax follows the same rule as type 4, so a client
            ' can gain up to two PhoneNumber rows.
            If dr.IsNull(c_Phone) = False AndAlso dr(c_Phone).ToString.Trim.Length > 0 Then
                strQuery = "insert into PhoneNumber(PhoneNumberID, ClientID, PhoneTypeID, Phone) Values(NewID(), '" & dr("ClientID").ToString & "', " & 1 & ", '" & DataUtils.FixSQLStrVariable(dr(c_Phone).ToString) & "')"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            End If

            If dr.IsNull(c_Fax) = False AndAlso dr(c_Fax).ToString.Trim.Length > 0 Then
                strQuery = "insert into PhoneNumber(PhoneNumberID, ClientID, PhoneTypeID, Phone) Values(NewID(), '" & dr("ClientID").ToString & "', " & 4 & ", '" & DataUtils.FixSQLStrVariable(dr(c_Fax).ToString) & "')"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            End If

            ' The description table is queried again for every client. Each client gets one row
            ' per FieldID with a NULL Value, so 50 clients and 20 descriptions give 1000 rows.
            strQuery = "Select * From CustomFieldDescription"
            dt1 = DataUtils.ExecuteQuery(idata, strQuery)

            For Each dr1 In dt1.Rows
                strQuery = "insert into CustomFields(CustomFieldsID, ClientID, FieldID, Value) Values(NewID(), '" & dr("ClientID").ToString & "', '" & dr1("FieldID").ToString & "', NULL)"
                DataUtils.ExecuteDMLQuery(idata, strQuery)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns False as soon as any of Address1, Address2, City, StateID or Zip is non-null with
    ''' non-whitespace text, and True only when all five are null or blank. For example, Zip "   "
    ''' with everything else NULL counts as empty.
    ''' </summary>
    Private Function IsAddressEmpty(ByVal row As DataRow) As Boolean
        If row.IsNull(c_Address1) = False AndAlso row(c_Address1).ToString.Trim.Length > 0 Then Return False
        If row.IsNull(c_Address2) = False AndAlso row(c_Address2).ToString.Trim.Length > 0 Then Return False
        If row.IsNull(c_City) = False AndAlso row(c_City).ToString.Trim.Length > 0 Then Return False
        If row.IsNull(c_StateID) = False AndAlso row(c_StateID).ToString.Trim.Length > 0 Then Return False
        If row.IsNull(c_Zip) = False AndAlso row(c_Zip).ToString.Trim.Length > 0 Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Escrow sort values are 1 to 6, then 9, 10 and 11. Memo2Stub2 at 11 is stored under
    ''' AllAppType_, and the other eight rows are stored under Escrow.
    ''' </summary>
    Private Sub CreateDefaultEscrowSettings()
        AddDefaultEscrowBank(1)
        AddDefaultAttorney(2)
        AddDefaultFutureDateWarning(3)
        AddDefaultEscrowPrintCheckType(4)
        AddEscrowClientInfoOrAddress(5)
        AddSubAcctLoc(6)
        AddEscrowCheckToPrintOption(9)
        AddHUDFileLocation(10)
        AddPrintMemo2onStub2(11)
    End Sub 'CreateDefaultEscrowSettings

    ''' <summary>
    ''' Seeds the escrow check style with KeyValue 1, stored under Escrow, so that only Escrow or
    ''' Friend-constructor loads see it.
    ''' </summary>
    Private Sub AddDefaultEscrowPrintCheckType(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Escrow
            .Item("KeyID") = DefaultOptions.DefaultEscrowCheckType
            .Item("Description") = "Default Check Style"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = 1
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddDefaultEscrowPrintCheckType


    ''' <summary>
    ''' Starts with an empty KeyValue, so no escrow bank is chosen until a value is saved into this
    ''' row.
    ''' </summary>
    Private Sub AddDefaultEscrowBank(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Escrow
            .Item("KeyID") = DefaultOptions.DefaultEscrowBank
            .Item("Description") = "Default Escrow Bank"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = ""
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddDefaultEscrowBank

    ''' <summary>
    ''' The warning setting starts as the text "Yes".
    ''' </summary>
    Private Sub AddDefaultFutureDateWarning(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Escrow
            .Item("KeyID") = DefaultOptions.EscrowFutureDateWarning
            .Item("Description") = "Future Dated Transaction Warning"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = "Yes"
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddDefaultFutureDateWarning


    ''' <summary>
    ''' Seeds escrow check additional information with KeyValue 1 under the Escrow app type.
    ''' </summary>
    Private Sub AddEscrowClientInfoOrAddress(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Escrow
            .Item("KeyID") = DefaultOptions.PrintEscrowClientInfoOrAddress
            .Item("Description") = "Checks: Print Additional Information"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = 1
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddEscrowClientInfoOrAddress

    ''' <summary>
    ''' Seeds the escrow sub-account location setting with KeyValue 1 under the Escrow app type.
    ''' </summary>
    Private Sub AddSubAcctLoc(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Escrow
            .Item("KeyID") = DefaultOptions.SubAcctLoc
            .Item("Description") = "Checks: Print Sub-Account Location"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = 1
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddSubAcctLoc


    ''' <summary>
    ''' Stored under the DefaultAttorney key with an empty KeyValue, so no escrow agent is selected
    ''' at first.
    ''' </summary>
    Private Sub AddDefaultAttorney(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Escrow
            .Item("KeyID") = DefaultOptions.DefaultAttorney
            .Item("Description") = "Default Escrow Agent"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = ""
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddDefaultAttorney


    ''' <summary>
    ''' Seeds the escrow check print option with KeyValue 1.
    ''' </summary>
    Private Sub AddEscrowCheckToPrintOption(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Escrow
            .Item("KeyID") = DefaultOptions.DefaultEscrowCheckToPrint
            .Item("Description") = "Default Check Print"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = 1
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddEscrowCheckToPrintOption

    ''' <summary>
    ''' KeyValue comes from the registry value named DEFAULT_FILE_FOLDER under HUDsubkey, with an
    ''' empty default.
    ''' </summary>
    Private Sub AddHUDFileLocation(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Escrow
            .Item("KeyID") = DefaultOptions.DefaultHUDFileLocation
            .Item("Description") = "Default Easy HUD file Location"
            .Item("SortOrder") = SortVal

            Dim str As String = GetRegistryValue(HUDsubkey, DEFAULT_FILE_FOLDER, "")
            ' When the registry value is missing or empty, KeyValue is not assigned and keeps
            ' whatever NewRow gave that column.
            If String.IsNullOrEmpty(str) = False Then .Item("KeyValue") = str
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddHUDFileLocation

    ''' <summary>
    ''' Stored under AllAppType_ with KeyValue "Yes". CreateDefaultEscrowSettings and UpgradeTo304
    ''' both call this helper with sort 11.
    ''' </summary>
    Private Sub AddPrintMemo2onStub2(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AllAppType_
            .Item("KeyID") = DefaultOptions.Memo2Stub2
            .Item("Description") = "Checks: Print Memo2 on Stub2"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = "Yes"
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub

#Region "Billing Defaults"
    ''' <summary>
    ''' Billing sort values are 1, 2, 3, 4, 7, 8, 9 and 11 to 15. BackupFilesPerFolder,
    ''' BackupReminder, BankStatementEndDateType, DisplayClientNameAs and PrintClientNameAs are
    ''' stored under AllAppType_, so escrow loads see them too.
    ''' </summary>
    Private Sub CreateDefaultBillingSettings()
        AddDefaultBillingBank(1)
        AddDefaultTimeKeeper(2)
        AddDefaultBillingPrintCheckType(3)
        AddBillingClientInfoOrAddress(4)
        AddBackupPerFolder(7)
        AddBackupReminder(8)
        AddBillingCheckToPrintOption(9)
        AddBankStatementEndDateType(11)
        AddEscrowDebitPayTo(12)
        AddDefaultUseUTBMSCode(13)

        AddDisplayClientNameAs(14)
        AddPrintClientNameAs(15)
    End Sub 'CreateDefaultBillingSettings

    ''' <summary>
    ''' Seeds the billing check style with KeyValue 1 under the Billing app type.
    ''' </summary>
    Private Sub AddDefaultBillingPrintCheckType(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Billing
            .Item("KeyID") = DefaultOptions.DefaultBillingCheckType
            .Item("Description") = "Default Check Style"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = 1
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddDefaultBillingPrintCheckType


    ''' <summary>
    ''' Starts with an empty KeyValue, so no operating bank is chosen until one is saved.
    ''' </summary>
    Private Sub AddDefaultBillingBank(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Billing
            .Item("KeyID") = DefaultOptions.DefaultBillingBank
            .Item("Description") = "Default Operating Bank"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = ""
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddDefaultBillingBank

    ''' <summary>
    ''' Starts with an empty KeyValue. UpgradeTo310 also calls this helper, at sort 2, when the key
    ''' is missing.
    ''' </summary>
    Private Sub AddDefaultTimeKeeper(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Billing
            .Item("KeyID") = DefaultOptions.DefaultTimeKeeper
            .Item("Description") = "Default TimeKeeper"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = ""
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Seeds billing check additional information with KeyValue 1 under the Billing app type.
    ''' </summary>
    Private Sub AddBillingClientInfoOrAddress(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Billing
            .Item("KeyID") = DefaultOptions.PrintBillingClientInfoOrAddress
            .Item("Description") = "Checks: Print Additional Information"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = 1
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddBillingClientInfoOrAddress


    ''' <summary>
    ''' The seed 3 lies within BackupCountFrom to BackupCountTo, 2 to 10. It is stored under
    ''' AllAppType_, so both apps read the same count.
    ''' </summary>
    Private Sub AddBackupPerFolder(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AllAppType_
            .Item("KeyID") = DefaultOptions.BackupFilesPerFolder
            .Item("Description") = "Number of firm database backup copies per folder"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = 3
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddBackupPerFolder


    ''' <summary>
    ''' The seed 4 lies within BackupRemCountFrom to BackupRemCountTo, 0 to 10. It is stored under
    ''' AllAppType_.
    ''' </summary>
    Private Sub AddBackupReminder(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AllAppType_
            .Item("KeyID") = DefaultOptions.BackupReminder
            .Item("Description") = "Backup reminder when I close my firm file every"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = 4
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddBackupReminder

    ''' <summary>
    ''' Seeds the billing check print option with KeyValue 1.
    ''' </summary>
    Private Sub AddBillingCheckToPrintOption(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Billing
            .Item("KeyID") = DefaultOptions.DefaultBillingCheckToPrint
            .Item("Description") = "Default Check Print"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = 1
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddBillingCheckToPrintOption


    ''' <summary>
    ''' Stored under AllAppType_, so both apps share the bank statement end date setting.
    ''' </summary>
    Private Sub AddBankStatementEndDateType(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AllAppType_
            .Item("KeyID") = DefaultOptions.BankStatementEndDateType
            .Item("Description") = "Default Bank Statement End Date"
            .Item("SortOrder") = SortVal
            Dim a As Integer = 1
            ' The integer a converts to the string "1", which is never empty, so KeyValue is
            ' always set to 1.
            If String.IsNullOrEmpty(a) = False Then .Item("KeyValue") = a
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddBankStatementEndDateType


    ''' <summary>
    ''' Stored under the Billing app type, so an escrow load does not include it. Starts with an
    ''' empty payee.
    ''' </summary>
    Private Sub AddEscrowDebitPayTo(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Billing
            .Item("KeyID") = DefaultOptions.DefaultEscrowDebitPayTo
            .Item("Description") = "Trust Retainer Debit Payable To"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = ""
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddEscrowDebitPayTo

    ''' <summary>
    ''' Starts as the text "No".
    ''' </summary>
    Private Sub AddDefaultUseUTBMSCode(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AppTypeID.Billing
            .Item("KeyID") = DefaultOptions.UTBMSCodes
            .Item("Description") = "Use UTBMS Codes"
            .Item("SortOrder") = SortVal
            .Item("KeyValue") = "No"
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub 'AddDefaultUseUTBMSCode

    ''' <summary>
    ''' Stored under AllAppType_. UpgradeTo301 also seeds it at sort 14 when it is absent.
    ''' </summary>
    Private Sub AddDisplayClientNameAs(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AllAppType_
            .Item("KeyID") = DefaultOptions.DisplayClientNameAs
            .Item("Description") = "Use client name"
            .Item("SortOrder") = SortVal
            Dim a As Integer = 2
            ' As in AddBankStatementEndDateType, the integer 2 converts to the non-empty "2", so
            ' KeyValue is always 2.
            If String.IsNullOrEmpty(a) = False Then .Item("KeyValue") = a
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Stored under AllAppType_. UpgradeTo303 also seeds it at sort 15 when it is absent.
    ''' </summary>
    Private Sub AddPrintClientNameAs(ByVal SortVal As Integer)
        Dim dr As DataRow = Me.DataTable.NewRow
        With dr
            .Item("DefaultSettingsID") = Guid.NewGuid
            .Item("FirmID") = FirmID_
            .Item("AppTypeID") = AllAppType_
            .Item("KeyID") = DefaultOptions.PrintClientNameAs
            .Item("Description") = "Print client name"
            .Item("SortOrder") = SortVal
            Dim a As Integer = 2
            ' The integer 2 converts to "2", which is never empty, so KeyValue is always 2.
            If String.IsNullOrEmpty(a) = False Then .Item("KeyValue") = a
        End With 'dr
        Me.DataTable.Rows.Add(dr)
    End Sub

#End Region


    ''' <summary>
    ''' Reads every DefaultSettings row on the old server, with no firm filter, and appends a copy
    ''' of each to a new object for NewFirmID on the new server. It then saves all copies in one
    ''' BaseUpdate. If the source table is empty, no object is created and nothing is written.
    ''' </summary>
    Public Shared Sub CopyData(ByVal OldDbServer As IDataServer, ByVal NewDbServer As IDataServer, ByVal currentUser As DataTable, ByVal NewFirmID As Guid)
        Dim dt As DataTable
        Dim sQuery As String = ""

        sQuery = "Select * from DefaultSettings"
        dt = OldDbServer.ExecuteQuery(sQuery).Tables(0)

        If dt.Rows.Count > 0 Then
            Dim s As DefaultSettings = Nothing
            ' Uses the Friend constructor, whose query has no AppTypeID filter. Load runs before
            ' any rows are added, and the copies are appended to the table it leaves.
            s = New DefaultSettings(NewDbServer, NewFirmID, currentUser)
            s.Load()

            Dim dr As DataRow = Nothing, drOld As DataRow
            For Each drOld In dt.Rows
                dr = s.DataTable.NewRow
                ' CopyRowData receives each old row, the new row and NewFirmID. The new row is
                ' added only after that call returns.
                CopyRowData(drOld, dr, NewFirmID)
                s.DataTable.Rows.Add(dr)
            Next
            s.BaseUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Reaches MyBase.Update directly. CopyData, being Shared, calls it on the instance it created,
    ''' and the result is the same save that the public Update performs.
    ''' </summary>
    Private Sub BaseUpdate()
        MyBase.Update()
    End Sub
End Class 'DefaultSettings
