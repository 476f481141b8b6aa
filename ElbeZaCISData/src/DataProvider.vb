' Supplies lookup data to the CIS forms. Most methods build a fresh two-column DataTable in
' memory: an ID column plus a Description column, ready to bind to a combo box or a navigation
' list. Three methods instead read the database through the IDataServer kept in Server_. Assigning
' DbServer also creates and initialises the CaseManager business object that CaseManager returns.
' DbServer must therefore be set before CaseManager, GetDbVersion or the two document field
' queries can return anything useful. The two Boolean properties only store flags that no method
' here reads, and the plugin lifecycle overrides do no work.
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO

''' <summary>
''' Takes its lifecycle from Plugin and exposes its lists through IDataProvider. Every in-memory
''' list method creates a new table on each call, so a caller may sort, edit or rebind what it gets
''' without affecting other callers or later calls.
''' </summary>
Public Class DataProvider
    Inherits Plugin
    Implements IDataProvider

#Region "Private members"

    ''' <summary>
    ''' The database connection used by GetDbVersion, GetDocFieldGroupList and GetDocFieldList. It
    ''' stays Nothing until the DbServer setter runs, and while it is Nothing the two document field
    ''' queries return Nothing.
    ''' </summary>
    Private Server_ As ElbeZa.Data.IDataServer
    ''' <summary>
    ''' Replaced by a new CaseManager on every DbServer assignment. A reference obtained from
    ''' CaseManager before a later assignment still points at the old object, which was built with
    ''' the old server.
    ''' </summary>
    Private CaseManagerBO_ As ElbeZa.CIS.BO.CaseManager
    ''' <summary>
    ''' Backing field for UserChangedData. It starts False and changes only through the property
    ''' setter.
    ''' </summary>
    Private mbUserChangedData As Boolean = False
    ''' <summary>
    ''' Backing field for IsAppActive. It starts False and changes only through the property setter.
    ''' </summary>
    Private mbAppActive As Boolean = False

#End Region

    ''' <summary>
    ''' Returns 0 and does nothing else. All state in this class is set up by the DbServer setter,
    ''' which is a separate step from this call.
    ''' </summary>
    Overrides Function InitPlugin(ByVal data As Object) As Integer
        Return 0
    End Function

    ''' <summary>
    ''' Returns 0 without any work; nothing is started or opened here.
    ''' </summary>
    Overrides Function StartPlugin(ByVal data As Object) As Integer
        Return 0
    End Function

    ''' <summary>
    ''' Returns 0 without any work. Server_ and the CaseManager are left as they are, so they are
    ''' not released when the plugin stops.
    ''' </summary>
    Overrides Function StopPlugin(ByVal data As Object) As Integer
        Return 0
    End Function


#Region "BO Classes"


    '------------------------------------------------------------------------------------------------
    '  Gets the dbServer to be used for this DataProvider
    '------------------------------------------------------------------------------------------------
    Property DbServer() As ElbeZa.Data.IDataServer Implements IDataProvider.DbServer
        Get
            Return Server_
        End Get
        Set(ByVal Value As ElbeZa.Data.IDataServer)
            Server_ = Value
            ' A new CaseManager bound to the server just stored takes the place of the previous
            ' one. The old instance is no longer reachable through CaseManager, even if the same
            ' server is assigned again.
            CaseManagerBO_ = New ElbeZa.CIS.BO.CaseManager(Server_)
            ' CreateNew runs right after construction, so every CaseManager this provider hands
            ' out has already had CreateNew called on it. Callers do not need to make that call
            ' before first use.
            CaseManagerBO_.CreateNew()

        End Set
    End Property
    '------------------------------------------------------------------------------------------------
    '  When true the user has changed the data in any of the forms and is aware that he may
    '  not be able to save the data to the database.
    '------------------------------------------------------------------------------------------------
    Property UserChangedData() As Boolean Implements IDataProvider.UserChangedData
        Get
            Return mbUserChangedData
        End Get
        Set(ByVal Value As Boolean)
            ' Only stores the flag. No event is raised and no other state changes, so any reaction
            ' to a change is up to the code that sets it.
            mbUserChangedData = Value
        End Set
    End Property
    '------------------------------------------------------------------------------------------------
    '  When true the application is active.
    '------------------------------------------------------------------------------------------------
    Property IsAppActive() As Boolean Implements IDataProvider.IsAppActive
        Get
            Return mbAppActive
        End Get
        Set(ByVal Value As Boolean)
            ' A plain store with no side effects; no method of this class reads this flag.
            mbAppActive = Value
        End Set
    End Property


    '------------------------------------------------------------------------------------------------
    '  Gets a reference to the CaseManager BO 
    '------------------------------------------------------------------------------------------------
    Function CaseManager() As ElbeZa.CIS.BO.CaseManager Implements IDataProvider.CaseManager
        ' Returns Nothing until DbServer has been assigned, because the field is set only in that
        ' setter.
        Return CaseManagerBO_
    End Function

#End Region

#Region "Version data provider methods "
    '------------------------------------------------------------------------------------------------
    '  Gets the database version
    '------------------------------------------------------------------------------------------------
    Function GetDbVersion() As Int32 Implements IDataProvider.GetDbVersion
        ' -1 is the result whenever the query does not give exactly one row. A table with no rows,
        ' or with several, therefore yields -1 rather than a version number.
        Dim nVersion As Int32 = -1
        Dim dt As DataTable
        Dim selStmt As String
        selStmt = "select Version From DatabaseVersion"

        ' The query runs through VersionDataProvider, which takes the server as an argument and
        ' returns a DataTable directly. The document field methods below instead get a DataSet
        ' back from Server_.ExecuteQuery.
        dt = BO.VersionDataProvider.ExecuteQuery(Server_, selStmt)
        ' Exactly one row is required. If the single row holds Version 7, the result is 7; with
        ' zero rows or two rows the result stays -1.
        If dt.Rows.Count = 1 Then
            ' CInt converts the boxed column value to Int32 whatever numeric type the column
            ' holds.
            nVersion = CInt(dt.Rows(0).Item("Version"))
        End If

        Return nVersion

    End Function
#End Region

#Region "List Data Methods"

    '------------------------------------------------------------------------------------------------
    '  Gets a list of options for Yes and No
    '------------------------------------------------------------------------------------------------
    Function GetYesNoList() As DataTable Implements IDataProvider.GetYesNoList
        ' Builds a new two-row table on each call. The No row is added first, so it is listed
        ' above Yes.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow

        With dt
            ' The enum value is stored in this Int32 column, the type of the properties the combos
            ' are bound to, so that a bound value finds its row.
            .Columns.Add("ID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        ' NewRow creates a row with dt's columns but does not add it to the table. Each row is
        ' filled first and joins the table only at Rows.Add, and this pattern repeats for every
        ' row in the class.
        dr = dt.NewRow
        dr.Item("ID") = YesNoType.No
        ' ToString on an enum member gives the member's name. The text shown is therefore "No" and
        ' stays in step with the enum if the member is renamed, while the stored ID keeps the
        ' numeric value.
        dr.Item("Description") = YesNoType.No.ToString
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("ID") = YesNoType.Yes
        dr.Item("Description") = YesNoType.Yes.ToString
        dt.Rows.Add(dr)

        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    '  Gets a list of States
    '------------------------------------------------------------------------------------------------
    Function GetStateList() As DataTable Implements IDataProvider.GetStateList
        ' Adds one row per entry, in the order of the Add calls rather than by StateList value.
        ' There are 51 rows for the states and the District of Columbia, which sits between
        ' Connecticut and Delaware. These are followed by 7 territories whose names are written in
        ' upper case.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow

        With dt
            ' StateID holds the StateList value and Description the display text. A bound combo
            ' selects by StateID, so a stored value finds its row however the rows are ordered.
            .Columns.Add("StateID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("StateID") = StateList.ALABAMA
        dr.Item("Description") = "Alabama"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.ALASKA
        dr.Item("Description") = "Alaska"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.ARIZONA
        dr.Item("Description") = "Arizona"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.ARKANSAS
        dr.Item("Description") = "Arkansas"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.CALIFORNIA
        dr.Item("Description") = "California"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.COLORADO
        dr.Item("Description") = "Colorado"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.CONNECTICUT
        dr.Item("Description") = "Connecticut"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.DISTRICT_OF_COLUMBIA
        dr.Item("Description") = "District of Columbia"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.DELAWARE
        dr.Item("Description") = "Delaware"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.FLORIDA
        dr.Item("Description") = "Florida"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.GEORGIA
        dr.Item("Description") = "Georgia"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.HAWAII
        dr.Item("Description") = "Hawaii"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.IDAHO
        dr.Item("Description") = "Idaho"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.ILLINOIS
        dr.Item("Description") = "Illinois"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.INDIANA
        dr.Item("Description") = "Indiana"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.IOWA
        dr.Item("Description") = "Iowa"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.KANSAS
        dr.Item("Description") = "Kansas"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.KENTUCKY
        dr.Item("Description") = "Kentucky"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.LOUISIANA
        dr.Item("Description") = "Louisiana"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.MAINE
        dr.Item("Description") = "Maine"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.MARYLAND
        dr.Item("Description") = "Maryland"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.MASSACHUSETTS
        dr.Item("Description") = "Massachusetts"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.MICHIGAN
        dr.Item("Description") = "Michigan"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.MINNESOTA
        dr.Item("Description") = "Minnesota"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.MISSISSIPPI
        dr.Item("Description") = "Mississippi"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.MISSOURI
        dr.Item("Description") = "Missouri"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.MONTANA
        dr.Item("Description") = "Montana"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.NEBRASKA
        dr.Item("Description") = "Nebraska"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.NEVADA
        dr.Item("Description") = "Nevada"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.NEW_HAMPSHIRE
        ' ChrW(160) appends a non-breaking space. This Description is therefore one character
        ' longer than "New Hampshire" and does not equal that plain string in an ordinal
        ' comparison.
        dr.Item("Description") = "New Hampshire" + ChrW(160)
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.NEW_JERSEY
        dr.Item("Description") = "New Jersey"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.NEW_MEXICO
        dr.Item("Description") = "New Mexico"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.NEW_YORK
        dr.Item("Description") = "New York"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.NORTH_CAROLINA
        dr.Item("Description") = "North Carolina"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.NORTH_DAKOTA
        dr.Item("Description") = "North Dakota"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.OHIO
        dr.Item("Description") = "Ohio"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.OKLAHOMA
        dr.Item("Description") = "Oklahoma"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.OREGON
        dr.Item("Description") = "Oregon"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.PENNSYLVANIA
        dr.Item("Description") = "Pennsylvania"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.RHODE_ISLAND
        dr.Item("Description") = "Rhode Island"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.SOUTH_CAROLINA
        dr.Item("Description") = "South Carolina"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.SOUTH_DAKOTA
        dr.Item("Description") = "South Dakota"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.TENNESSEE
        dr.Item("Description") = "Tennessee"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.TEXAS
        dr.Item("Description") = "Texas"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.UTAH
        dr.Item("Description") = "Utah"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.VERMONT
        dr.Item("Description") = "Vermont"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.VIRGINIA
        dr.Item("Description") = "Virginia"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.WASHINGTON
        dr.Item("Description") = "Washington"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.WEST_VIRGINIA
        dr.Item("Description") = "West Virginia"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.WISCONSIN
        dr.Item("Description") = "Wisconsin"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.WYOMING
        dr.Item("Description") = "Wyoming"
        dt.Rows.Add(dr)

        ' From here on the names are upper case, unlike the mixed-case state names above. Any code
        ' that matches on Description must use the exact text as written here.
        dr = dt.NewRow
        dr.Item("StateID") = StateList.AMERICAN_SAMOA
        dr.Item("Description") = "AMERICAN SAMOA"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.FEDERATED_STATES_OF_MICRONESIA
        dr.Item("Description") = "FEDERATED STATES OF MICRONESIA"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.GUAM
        dr.Item("Description") = "GUAM"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.MARSHALL_ISLANDS
        dr.Item("Description") = "MARSHALL ISLANDS"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.NORTHERN_MARIANA_ISLANDS
        dr.Item("Description") = "NORTHERN MARIANA ISLANDS"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.PUERTO_RICO
        dr.Item("Description") = "PUERTO RICO"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StateID") = StateList.VIRGIN_ISLANDS
        dr.Item("Description") = "VIRGINISLANDS"
        dt.Rows.Add(dr)

        Return dt

    End Function


    '------------------------------------------------------------------------------------------------
    ' Gets a list of distribution options. Used for the Monthly Income, Distribution of Net income
    ' Combo box
    '------------------------------------------------------------------------------------------------
    Function GetDistributionOptionList() As DataTable Implements IDataProvider.GetDistributionOptionList
        ' Two rows, Amount then Percent, keyed by DistributionType values. There is no blank
        ' entry, so the user can pick only one of these two options.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow

        With dt
            .Columns.Add("DistributionOptionID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("DistributionOptionID") = DistributionType.Amount
        dr.Item("Description") = "Amount"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("DistributionOptionID") = DistributionType.Percent
        dr.Item("Description") = "Percent"
        dt.Rows.Add(dr)

        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    '   Gets the List of DocFieldGroups
    '------------------------------------------------------------------------------------------------
    Function GetDocFieldGroupList() As DataTable Implements IDataProvider.GetDocFieldGroupList
        Dim dsDocFieldGroups As DataSet
        Dim selStmt As String

        ' Returns every column of FldGroup sorted by SortID. The columns of the result follow the
        ' table's schema rather than a fixed layout built in code.
        selStmt = "Select * from FldGroup ORDER BY SortID"

        ' Without a server the method returns Nothing instead of an empty table, so callers have
        ' to test for Nothing before reading rows.
        If Not Server_ Is Nothing Then
            dsDocFieldGroups = Server_.ExecuteQuery(selStmt)
            ' Only the first table of the returned DataSet is used, which is the single result set
            ' this query produces.
            Return dsDocFieldGroups.Tables(0)
        End If

        Return Nothing
    End Function

    '------------------------------------------------------------------------------------------------
    ' Gets a list of DocFields for a given GroupID
    '------------------------------------------------------------------------------------------------
    Function GetDocFieldList(ByVal FldGroupID As System.Guid) As DataTable Implements IDataProvider.GetDocFieldList
        Dim dsDocFields As DataSet
        Dim selStmt As String

        ' FldGroupID.ToString gives the 36-character hyphenated Guid form. The single quotes
        ' around it make it a SQL string literal in the WHERE clause, and rows come back in SortID
        ' order.
        selStmt = "Select * from TemplateFld WHERE FldGroupID = '" + FldGroupID.ToString + "' ORDER BY SortID"

        ' Same rule as GetDocFieldGroupList: with no server the result is Nothing, not an empty
        ' table.
        If Not Server_ Is Nothing Then
            dsDocFields = Server_.ExecuteQuery(selStmt)
            Return dsDocFields.Tables(0)
        End If

        Return Nothing

    End Function
    '------------------------------------------------------------------------------------------------
    ' Gets a list of CISPages Nav Data
    '------------------------------------------------------------------------------------------------
    Function GetCISPagesNavData() As DataTable Implements IDataProvider.GetCISPagesNavData
        ' Unlike the combo lists, this table is named. Its ID column holds enum member names as
        ' strings, not numbers.
        Dim dt As DataTable = New DataTable("CisPagesNavDT")
        Dim dr As DataRow

        With dt
            .Columns.Add("CisPagesNavDTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        ' CISPagesSection.Page1.ToString yields "Page1", so the IDs run Page1 to Page9. A consumer
        ' that needs the enum back has to parse the name, for example [Enum].Parse on "Page3".
        dr.Item("CisPagesNavDTID") = CISPagesSection.Page1.ToString
        dr.Item("Description") = "Part A (Case Info)"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CisPagesNavDTID") = CISPagesSection.Page2.ToString
        dr.Item("Description") = "Part B (Misc Info)"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CisPagesNavDTID") = CISPagesSection.Page3.ToString
        ' The nine rows are listed in Add order, which is the order the navigation list shows
        ' them, independent of the enum's numeric values.
        dr.Item("Description") = "Part C, 1-4 (Income Info)"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CisPagesNavDTID") = CISPagesSection.Page4.ToString
        dr.Item("Description") = "Part C, 5 (Additional Info)"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CisPagesNavDTID") = CISPagesSection.Page5.ToString
        dr.Item("Description") = "Part D, A-B (Mo Exp)"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CisPagesNavDTID") = CISPagesSection.Page6.ToString
        dr.Item("Description") = "Part D, C (Mo Exp)"
        dt.Rows.Add(dr)


        dr = dt.NewRow
        dr.Item("CisPagesNavDTID") = CISPagesSection.Page7.ToString
        dr.Item("Description") = "Part E - Assets"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CisPagesNavDTID") = CISPagesSection.Page8.ToString
        dr.Item("Description") = "Part E - Liabilities"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CisPagesNavDTID") = CISPagesSection.Page9.ToString
        dr.Item("Description") = "Part F"
        dt.Rows.Add(dr)

        Return dt

    End Function

    '------------------------------------------------------------------------------------------------
    ' Gets a list of CaseInfo Nav Data
    '------------------------------------------------------------------------------------------------
    Function GetCaseInfoNavData() As DataTable Implements IDataProvider.GetCaseInfoNavData
        ' Nine sections from General to Misc Values, in a table named CaseInfoNavDT. The IDs are
        ' CaseInfoSection member names such as "sGeneral", leading s included, while the
        ' Description leaves the s out.
        Dim dt As DataTable = New DataTable("CaseInfoNavDT")
        Dim dr As DataRow

        With dt
            .Columns.Add("CaseInfoNavDTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("CaseInfoNavDTID") = CaseInfoSection.sGeneral.ToString
        dr.Item("Description") = "General"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CaseInfoNavDTID") = CaseInfoSection.sPlaintiff.ToString
        dr.Item("Description") = "Plaintiff"
        dt.Rows.Add(dr)


        dr = dt.NewRow
        dr.Item("CaseInfoNavDTID") = CaseInfoSection.sDefendant.ToString
        dr.Item("Description") = "Defendant"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CaseInfoNavDTID") = CaseInfoSection.sChildren.ToString
        dr.Item("Description") = "Children"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CaseInfoNavDTID") = CaseInfoSection.sCourtInfo.ToString
        dr.Item("Description") = "Court Info"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CaseInfoNavDTID") = CaseInfoSection.sYourFirm.ToString
        dr.Item("Description") = "Your Firm"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        ' The member is sOppositionAttorney but the text shown is "Opposing Attorney". Lookups by
        ' ID must use the member name, not the shown text.
        dr.Item("CaseInfoNavDTID") = CaseInfoSection.sOppositionAttorney.ToString
        dr.Item("Description") = "Opposing Attorney"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CaseInfoNavDTID") = CaseInfoSection.sMiscParties.ToString
        dr.Item("Description") = "Misc Parties"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CaseInfoNavDTID") = CaseInfoSection.sMiscValues.ToString
        dr.Item("Description") = "Misc Values"
        dt.Rows.Add(dr)


        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    ' Gets a list of CISAttachements Nav Data
    '------------------------------------------------------------------------------------------------
    Function GetCISAttachmentsNavData() As DataTable Implements IDataProvider.GetCISAttachmentsNavData
        ' IDs are the CISAttachmentsSection names that the attachments plugin looks up, in display order.
        Dim dt As DataTable = New DataTable("CisAttachmentsNavDT")
        Dim dr As DataRow

        With dt
            .Columns.Add("CisAttachmentsNavDTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("CisAttachmentsNavDTID") = CISAttachmentsSection.Litigant.ToString
        dr.Item("Description") = "Confidential Litigant Sheet"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CisAttachmentsNavDTID") = CISAttachmentsSection.Insurance.ToString
        dr.Item("Description") = "Insurance Certification"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CisAttachmentsNavDTID") = CISAttachmentsSection.PriorAction.ToString
        dr.Item("Description") = "Prior/Pending Family Actions"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("CisAttachmentsNavDTID") = CISAttachmentsSection.EmpBenefits.ToString
        dr.Item("Description") = "Employment Benefit Summary"
        dt.Rows.Add(dr)


        dr = dt.NewRow
        ' The ID is the member name Commisions exactly as the enum spells it. Code matching on
        ' this ID must use that same text, not the Description.
        dr.Item("CisAttachmentsNavDTID") = CISAttachmentsSection.Commisions.ToString
        dr.Item("Description") = "Commissions/Bonuses Not Included"
        dt.Rows.Add(dr)

        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    ' Gets a list of ChildSupportWorksheets Nav Data
    '------------------------------------------------------------------------------------------------
    Function GetChildSupportWorksheetsNavData() As DataTable Implements IDataProvider.GetChildSupportWorksheetsNavData
        ' Four worksheet sections in a table named ChildSupportWorksheetsNavDT. The IDs are
        ' WorksheetsSection member names in string form, so the ID of the third row is "Sole".
        Dim dt As DataTable = New DataTable("ChildSupportWorksheetsNavDT")
        Dim dr As DataRow

        With dt
            .Columns.Add("ChildSupportWorksheetsNavDTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("ChildSupportWorksheetsNavDTID") = WorksheetsSection.CaseInfo.ToString
        dr.Item("Description") = "Case Info"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("ChildSupportWorksheetsNavDTID") = WorksheetsSection.Income.ToString
        dr.Item("Description") = "Income"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("ChildSupportWorksheetsNavDTID") = WorksheetsSection.Sole.ToString
        dr.Item("Description") = "Sole"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        ' ToString of this member gives "Shared", the ID string a consumer has to match.
        dr.Item("ChildSupportWorksheetsNavDTID") = WorksheetsSection.Shared.ToString
        dr.Item("Description") = "Shared"
        dt.Rows.Add(dr)

        Return dt

    End Function


#Region "Attorney List"
    '------------------------------------------------------------------------------------------------
    ' Gets a list of titles that are to be used
    '------------------------------------------------------------------------------------------------
    Function GetTitleList(ByVal pSuffix As String, ByVal dSuffix As String) As DataTable Implements IDataProvider.GetTitleList
        ' Returns four rows in the fixed order blank, P, D, J. pSuffix and dSuffix are trimmed,
        ' and each is shown in brackets only when something is left after trimming.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow
        Dim Title As String = ""

        With dt
            .Columns.Add("TitleID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("TitleID") = ALPartyType.empty
        ' The blank entry uses a single space as text and ALPartyType.empty as ID, so a combo can
        ' show an entry that reads as empty.
        dr.Item("Description") = " "
        dt.Rows.Add(dr)

        Title = "P"
        ' Trim is applied before the length test, so a suffix of spaces alone counts as empty. For
        ' example, pSuffix "   " gives "P", while " Wife " gives "P (Wife)".
        If pSuffix.Trim.Length > 0 Then
            Title = Title & " (" & pSuffix.Trim & ")"
        End If
        dr = dt.NewRow
        dr.Item("TitleID") = ALPartyType.Plaintiff
        dr.Item("Description") = Title
        dt.Rows.Add(dr)

        Title = "D"
        ' Same rule for the D row: dSuffix "H" gives "D (H)", and an empty or all-space dSuffix
        ' leaves plain "D".
        If dSuffix.Trim.Length > 0 Then
            Title = Title & " (" & dSuffix.Trim & ")"
        End If
        dr = dt.NewRow
        dr.Item("TitleID") = ALPartyType.Defendant
        dr.Item("Description") = Title
        dt.Rows.Add(dr)

        dr = dt.NewRow
        ' The joint row is always "J" and takes no suffix.
        dr.Item("TitleID") = ALPartyType.Judge
        dr.Item("Description") = "J"
        dt.Rows.Add(dr)

        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    ' Gets a list of ALStatusType
    '------------------------------------------------------------------------------------------------
    Function GetStatusList() As DataTable Implements IDataProvider.GetStatusList
        ' A blank row first, then Estimated, Unknown and TBD, each keyed by its ALStatusType
        ' value.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow

        With dt
            .Columns.Add("StatusID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("StatusID") = ALStatusType.Empty
        ' The blank text here is a single space, not an empty string, as in GetTitleList and
        ' GetGenderListWithBlank.
        dr.Item("Description") = " "
        dt.Rows.Add(dr)


        dr = dt.NewRow
        dr.Item("StatusID") = ALStatusType.Estimated
        dr.Item("Description") = "Estimated"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StatusID") = ALStatusType.Unknown
        dr.Item("Description") = "Unknown"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("StatusID") = ALStatusType.TBD
        dr.Item("Description") = "TBD"
        dt.Rows.Add(dr)

        Return dt

    End Function
#End Region

#End Region

#Region "CIS Document Part A - Family Navigator Case Info "
    '------------------------------------------------------------------------------------------------
    ' Gets a list of Plaintiff_Is options for Husband / Wife
    '------------------------------------------------------------------------------------------------
    Function GetPlaintiff_IsList() As DataTable Implements IDataProvider.GetPlaintiff_IsList
        ' The ID column name is kept in fldName, so the column definition and both row writes are
        ' sure to use the same text.
        Dim fldName As String = "Plaintiff_IsID"
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow

        With dt
            .Columns.Add(fldName, Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        ' Husband is added before Wife, and there is no blank entry, so one of the two is always a
        ' valid choice.
        dr.Item(fldName) = PlaintiffIs.Husband
        dr.Item("Description") = "Husband"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item(fldName) = PlaintiffIs.Wife
        dr.Item("Description") = "Wife"
        dt.Rows.Add(dr)

        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    '  Gets Marriage Types
    '------------------------------------------------------------------------------------------------
    Function GetMarriageType() As DataTable Implements IDataProvider.GetMarriageType

        ' The IDs here are the literal integers 0 to 2, not MarriageType values. Only row 1 takes
        ' its text from the enum, as the member name R.
        Dim dtMarType As DataTable = New DataTable

        With dtMarType
            .Columns.Add("ID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        ' Row 0 with empty text is the blank choice, so a bound value of 0 selects this empty-text
        ' row.
        AddDataRow(dtMarType, "ID", 0, "")
        AddDataRow(dtMarType, "ID", 1, MarriageType.R.ToString)
        AddDataRow(dtMarType, "ID", 2, "Civil Ceremony")

        Return dtMarType

    End Function

#End Region


#Region "CIS Document Part B - Residence and Venue Info "
    '------------------------------------------------------------------------------------------------
    ' Gets a list of ResidenceOccupiedType options for Town/City, County, State combo box
    '------------------------------------------------------------------------------------------------
    Function GetResidenceOccupiedList() As DataTable Implements IDataProvider.GetResidenceOccupiedList
        ' IDs 0 to 4 are literal integers. The texts for 1 to 4 are ResidenceOccupiedType member
        ' names, so renaming a member changes the shown text but not the ID that is stored.
        Dim dt As DataTable = New DataTable

        With dt
            .Columns.Add("ResidenceOccupiedID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        ' ID 0 with empty text is the blank entry, placed first so it is listed at the top.
        AddDataRow(dt, "ResidenceOccupiedID", 0, "")
        AddDataRow(dt, "ResidenceOccupiedID", 1, ResidenceOccupiedType.City.ToString)
        AddDataRow(dt, "ResidenceOccupiedID", 2, ResidenceOccupiedType.County.ToString)
        AddDataRow(dt, "ResidenceOccupiedID", 3, ResidenceOccupiedType.Parish.ToString)
        AddDataRow(dt, "ResidenceOccupiedID", 4, ResidenceOccupiedType.Borough.ToString)

        Return dt

    End Function

    '------------------------------------------------------------------------------------------------
    ' Gets a list of CaseVenue options 
    '------------------------------------------------------------------------------------------------
    Function GetCaseVenueList() As DataTable Implements IDataProvider.GetCaseVenueList
        ' Three rows: blank 0, then 1 and 2 for the two address choices. In this method the IDs
        ' are plain integers with no enum behind them.
        Dim dt As DataTable = New DataTable

        With dt
            .Columns.Add("ID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "ID", 0, "")
        AddDataRow(dt, "ID", 1, "Plaintiff's Address")
        AddDataRow(dt, "ID", 2, "Defendant's Address")

        Return dt

    End Function

    '------------------------------------------------------------------------------------------------
    ' Gets a list of AttorneyForType options 
    '------------------------------------------------------------------------------------------------
    Function GetAttorneyForList() As DataTable Implements IDataProvider.GetAttorneyForList
        ' Four AttForType choices with text written out in code. Unlike the Part B lists built
        ' with AddDataRow, this list has no blank row.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow

        With dt
            .Columns.Add("AttorneyForID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("AttorneyForID") = AttForType.Plaintiff
        dr.Item("Description") = "Plaintiff"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("AttorneyForID") = AttForType.Defendant
        dr.Item("Description") = "Defendant"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("AttorneyForID") = AttForType.MedForPlaintiff
        dr.Item("Description") = "Mediator (CIS for Plaintiff)"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("AttorneyForID") = AttForType.MedForDefendant
        dr.Item("Description") = "Mediator (CIS for Defendant)"
        dt.Rows.Add(dr)

        Return dt

    End Function
#End Region


#Region "CIS Child Support Worksheet form"

    '------------------------------------------------------------------------------------------------
    ' Gets a list of ChildResidesWith options for the Residential Situation combo box
    '------------------------------------------------------------------------------------------------
    Function GetChildResidesWithList(ByVal party As ElbeZa.CIS.Common.ChildParty) As DataTable Implements IDataProvider.GetChildResidesWithList
        ' Any party value other than PartyB gets two rows, Mother and Father. Only PartyB also
        ' gets the Both and Other rows, making four.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow


        With dt
            .Columns.Add("ChildResidesWithID", Type.GetType("System.Int32"))
            ' The text column is named in lower-case "description" here, and the row writes below
            ' use that same spelling.
            .Columns.Add("description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("ChildResidesWithID") = ChildResidesWith.Mother
        dr.Item("description") = ChildResidesWith.Mother.ToString
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("ChildResidesWithID") = ChildResidesWith.Father
        dr.Item("description") = ChildResidesWith.Father.ToString
        dt.Rows.Add(dr)

        ' For PartyB the rows are Mother, Father, Both parties, Other, in that order. The Both row
        ' shows "Both parties" rather than its member name.
        If party = ChildParty.PartyB Then
            dr = dt.NewRow
            dr.Item("ChildResidesWithID") = ChildResidesWith.Both
            dr.Item("description") = "Both parties"
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr.Item("ChildResidesWithID") = ChildResidesWith.Other
            dr.Item("description") = ChildResidesWith.Other.ToString
            dt.Rows.Add(dr)
        End If


        Return dt
    End Function

    '------------------------------------------------------------------------------------------------
    ' Gets a list of gender options for the children combo boxes
    '------------------------------------------------------------------------------------------------
    Function GetGenderList() As DataTable Implements IDataProvider.GetGenderList
        ' Two rows, Male then Female, with the enum member names as text and no blank row.
        ' GetGenderListWithBlank is the variant that has one.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow


        With dt
            .Columns.Add("GenderID", Type.GetType("System.Int32"))
            .Columns.Add("description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("GenderID") = Gender.Male
        dr.Item("description") = Gender.Male.ToString
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("GenderID") = Gender.Female
        dr.Item("description") = Gender.Female.ToString
        dt.Rows.Add(dr)

        Return dt
    End Function

    ''' <summary>
    ''' Same as GetGenderList plus a leading Gender.Empty row whose text is a single space, giving
    ''' three rows in all.
    ''' </summary>
    Function GetGenderListWithBlank() As DataTable Implements IDataProvider.GetGenderListWithBlank
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow


        With dt
            .Columns.Add("GenderID", Type.GetType("System.Int32"))
            .Columns.Add("description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("GenderID") = Gender.Empty
        dr.Item("description") = " "
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("GenderID") = Gender.Male
        dr.Item("description") = Gender.Male.ToString
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("GenderID") = Gender.Female
        dr.Item("description") = Gender.Female.ToString
        dt.Rows.Add(dr)

        Return dt
    End Function


    '------------------------------------------------------------------------------------------------
    '   DataProvider list HairColor
    '------------------------------------------------------------------------------------------------
    Function GetHairColorList() As DataTable Implements IDataProvider.GetHairColorList
        ' IDs 1 to 8 are literal integers, not HairColorType values, and there is no blank row.
        ' Most texts are member names, while ID 5 is written out as "Dirty Blonde".
        Dim dt As DataTable = New DataTable

        With dt
            .Columns.Add("HairColorID", Type.GetType("System.Int32"))
            ' AddDataRow writes to "Description" while this column is "description". DataTable's
            ' column lookup by name falls back to a case-insensitive match when no exact name
            ' exists, so the text still lands in this column.
            .Columns.Add("description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "HairColorID", 1, HairColorType.Black.ToString)
        AddDataRow(dt, "HairColorID", 2, HairColorType.Blonde.ToString)
        AddDataRow(dt, "HairColorID", 3, HairColorType.Brown.ToString)
        AddDataRow(dt, "HairColorID", 4, HairColorType.Red.ToString)
        AddDataRow(dt, "HairColorID", 5, "Dirty Blonde")
        AddDataRow(dt, "HairColorID", 6, HairColorType.Bald.ToString)
        AddDataRow(dt, "HairColorID", 7, HairColorType.Blue.ToString)
        AddDataRow(dt, "HairColorID", 8, HairColorType.Green.ToString)

        Return dt
    End Function
    '------------------------------------------------------------------------------------------------
    '   DataProvider list EyeColor
    '------------------------------------------------------------------------------------------------
    Function GetEyeColorList() As DataTable Implements IDataProvider.GetEyeColorList
        ' Six rows, IDs 1 to 6 as literal integers, each paired with an EyeColorType member name.
        ' As in the hair list, there is no blank row and the text column name is lower case.
        Dim dt As DataTable = New DataTable

        With dt
            .Columns.Add("EyeColorID", Type.GetType("System.Int32"))
            .Columns.Add("description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "EyeColorID", 1, EyeColorType.Black.ToString)
        AddDataRow(dt, "EyeColorID", 2, EyeColorType.Blue.ToString)
        AddDataRow(dt, "EyeColorID", 3, EyeColorType.Brown.ToString)
        AddDataRow(dt, "EyeColorID", 4, EyeColorType.Green.ToString)
        AddDataRow(dt, "EyeColorID", 5, EyeColorType.Grey.ToString)
        AddDataRow(dt, "EyeColorID", 6, EyeColorType.Hazel.ToString)

        Return dt
    End Function

    '------------------------------------------------------------------------------------------------
    '   DataProvider list RacetList 
    '------------------------------------------------------------------------------------------------
    Function GetRaceList() As DataTable Implements IDataProvider.GetRaceList
        ' IDs 1 to 5 with no blank row. Rows 1 and 4 carry literal two-word text, while the others
        ' use RaceType member names.
        Dim dt As DataTable = New DataTable

        With dt
            .Columns.Add("RaceID", Type.GetType("System.Int32"))
            .Columns.Add("description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "RaceID", 1, "African American")
        AddDataRow(dt, "RaceID", 2, RaceType.Asian.ToString)
        AddDataRow(dt, "RaceID", 3, RaceType.Caucasian.ToString)
        AddDataRow(dt, "RaceID", 4, "Eastern Indian")
        AddDataRow(dt, "RaceID", 5, RaceType.Hispanic.ToString)

        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    ' Gets a list of year options for the car year combo boxes
    '------------------------------------------------------------------------------------------------
    Function GetCalYearList() As DataTable Implements IDataProvider.GetCalYearList
        ' Six rows whose Description texts are year strings fixed in code, so the listed years do
        ' not move with the system date. Each row's ID is a CalYearType member.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow

        With dt
            .Columns.Add("YearID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("YearID") = CalYearType.LastYear_2
        dr.Item("Description") = "2006"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("YearID") = CalYearType.LastYear_2
        dr.Item("Description") = "2007"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("YearID") = CalYearType.LastYear_1
        dr.Item("Description") = "2008"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("YearID") = CalYearType.CurrentYear
        dr.Item("Description") = "2009"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("YearID") = CalYearType.NextYear_1
        dr.Item("Description") = "2010"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("YearID") = CalYearType.NextYear_1
        dr.Item("Description") = "2011"
        dt.Rows.Add(dr)

        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    ' Gets a list of use options for the use of vehicle combo box
    '------------------------------------------------------------------------------------------------
    Function GetUseOfVehicleList() As DataTable Implements IDataProvider.GetUseOfVehicleList
        ' The blank row, with UseOfVehicleType.Blank and single-space text, is added last. It
        ' therefore appears at the bottom of this list rather than at the top as in most other
        ' lists here.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow

        With dt
            .Columns.Add("UseOfVehicleID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("UseOfVehicleID") = UseOfVehicleType.Personal
        dr.Item("Description") = "Personal"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("UseOfVehicleID") = UseOfVehicleType.Business
        dr.Item("Description") = "Business"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("UseOfVehicleID") = UseOfVehicleType.PersonalAndBusiness
        dr.Item("Description") = "Personal and Business"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("UseOfVehicleID") = UseOfVehicleType.Blank
        dr.Item("Description") = " "
        dt.Rows.Add(dr)

        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    ' Gets a list of YesNoNone options
    '------------------------------------------------------------------------------------------------
    Function GetYesNoNoneList() As DataTable Implements IDataProvider.GetYesNoNoneList
        ' The order is No, Yes, then None. The None row has an empty string as text, unlike the
        ' single-space blanks used elsewhere.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow

        With dt
            ' The ID column is named ColYesNoID, not ID as in GetYesNoList, so bindings to the two
            ' lists use different value members.
            .Columns.Add("ColYesNoID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("ColYesNoID") = YesNoBlankType.No
        dr.Item("Description") = YesNoBlankType.No.ToString
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("ColYesNoID") = YesNoBlankType.Yes
        dr.Item("Description") = YesNoBlankType.Yes.ToString
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("ColYesNoID") = YesNoBlankType.None
        dr.Item("Description") = ""
        dt.Rows.Add(dr)

        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    ' Gets a list of insurance type options
    '------------------------------------------------------------------------------------------------
    Function GetMiscInsTypeList() As DataTable Implements IDataProvider.GetMiscInsTypeList
        ' Two rows, Health then Life, with MiscInsType values as IDs and their member names as
        ' text.
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow

        With dt
            ' The ID column is spelled MisInsTypeID, and any binding or row lookup must use that
            ' exact name.
            .Columns.Add("MisInsTypeID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr.Item("MisInsTypeID") = MiscInsType.Health
        dr.Item("Description") = MiscInsType.Health.ToString
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("MisInsTypeID") = MiscInsType.Life
        dr.Item("Description") = MiscInsType.Life.ToString
        dt.Rows.Add(dr)

        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    ' Gets a list of number0f Dep 
    '------------------------------------------------------------------------------------------------
    Function GetNumOfDepList() As DataTable Implements IDataProvider.GetNumOfDepList
        ' Twelve rows: -1 with empty text as the blank entry, then 0 to 10 whose text is the
        ' number itself. In every numbered row the ID and the text agree; for example, ID 4 shows
        ' "4".
        Dim dt As DataTable = New DataTable

        With dt
            .Columns.Add("NumOfDepID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        ' -1 rather than 0 marks the blank, because 0 is a real answer in this list.
        AddDataRow(dt, "NumOfDepID", -1, "")
        AddDataRow(dt, "NumOfDepID", 0, "0")
        AddDataRow(dt, "NumOfDepID", 1, "1")
        AddDataRow(dt, "NumOfDepID", 2, "2")
        AddDataRow(dt, "NumOfDepID", 3, "3")
        AddDataRow(dt, "NumOfDepID", 4, "4")
        AddDataRow(dt, "NumOfDepID", 5, "5")
        AddDataRow(dt, "NumOfDepID", 6, "6")
        AddDataRow(dt, "NumOfDepID", 7, "7")
        AddDataRow(dt, "NumOfDepID", 8, "8")
        AddDataRow(dt, "NumOfDepID", 9, "9")
        AddDataRow(dt, "NumOfDepID", 10, "10")

        Return dt

    End Function

    '------------------------------------------------------------------------------------------------
    ' Gets a list of number of children 
    '------------------------------------------------------------------------------------------------
    Function GetNumOfChildrenList() As DataTable Implements IDataProvider.GetNumOfChildrenList
        ' Same layout as GetNumOfDepList under the column name ChildID: -1 for the blank, then 0
        ' to 10 shown as their own numbers.
        Dim dt As DataTable = New DataTable

        With dt
            .Columns.Add("ChildID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "ChildID", -1, "")
        AddDataRow(dt, "ChildID", 0, "0")
        AddDataRow(dt, "ChildID", 1, "1")
        AddDataRow(dt, "ChildID", 2, "2")
        AddDataRow(dt, "ChildID", 3, "3")
        AddDataRow(dt, "ChildID", 4, "4")
        AddDataRow(dt, "ChildID", 5, "5")
        AddDataRow(dt, "ChildID", 6, "6")
        AddDataRow(dt, "ChildID", 7, "7")
        AddDataRow(dt, "ChildID", 8, "8")
        AddDataRow(dt, "ChildID", 9, "9")
        AddDataRow(dt, "ChildID", 10, "10")

        Return dt

    End Function

    '------------------------------------------------------------------------------------------------
    ' Gets a list of number of children less 3 year olders
    '------------------------------------------------------------------------------------------------
    Function GetNumOfODDChildrenList() As DataTable Implements IDataProvider.GetNumOfODDChildrenList
        ' Seven rows, 0 to 6, with no blank entry. Unlike GetNumOfChildrenList, a bound value of
        ' -1 finds no row here.
        Dim dt As DataTable = New DataTable

        With dt
            .Columns.Add("ChildID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "ChildID", 0, "0")
        AddDataRow(dt, "ChildID", 1, "1")
        AddDataRow(dt, "ChildID", 2, "2")
        AddDataRow(dt, "ChildID", 3, "3")
        AddDataRow(dt, "ChildID", 4, "4")
        AddDataRow(dt, "ChildID", 5, "5")
        AddDataRow(dt, "ChildID", 6, "6")

        Return dt

    End Function

    '------------------------------------------------------------------------------------------------
    ' Gets a list of od counties in new jersy
    '------------------------------------------------------------------------------------------------
    Function GetCountyList() As DataTable Implements IDataProvider.GetCountyList
        ' Here the blank row takes ID 1 and the 21 county names take 2 to 22. The IDs are thus one
        ' above each name's position in the list; ATLANTIC, the first name, is ID 2.
        Dim dt As DataTable = New DataTable

        With dt
            .Columns.Add("CountyID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "CountyID", 1, "")
        AddDataRow(dt, "CountyID", 2, "ATLANTIC")
        AddDataRow(dt, "CountyID", 3, "BERGEN")
        AddDataRow(dt, "CountyID", 4, "BURLINGTON")
        AddDataRow(dt, "CountyID", 5, "CAMDEN")
        AddDataRow(dt, "CountyID", 6, "CAPE MAY")
        AddDataRow(dt, "CountyID", 7, "CUMBERLAND")
        AddDataRow(dt, "CountyID", 8, "ESSEX")
        AddDataRow(dt, "CountyID", 9, "GLOUCESTER")
        AddDataRow(dt, "CountyID", 10, "HUDSON")
        AddDataRow(dt, "CountyID", 11, "HUNTERDON")
        AddDataRow(dt, "CountyID", 12, "MERCER")
        AddDataRow(dt, "CountyID", 13, "MIDDLESEX")
        AddDataRow(dt, "CountyID", 14, "MONMOUTH")
        AddDataRow(dt, "CountyID", 15, "MORRIS")
        AddDataRow(dt, "CountyID", 16, "OCEAN")
        AddDataRow(dt, "CountyID", 17, "PASSAIC")
        AddDataRow(dt, "CountyID", 18, "SALEM")
        AddDataRow(dt, "CountyID", 19, "SOMERSET")
        AddDataRow(dt, "CountyID", 20, "SUSSEX")
        AddDataRow(dt, "CountyID", 21, "UNION")
        AddDataRow(dt, "CountyID", 22, "WARREN")


        Return dt

    End Function

    '------------------------------------------------------------------------------------------------
    ' Gets a list of locality options
    '------------------------------------------------------------------------------------------------
    Function GetLocalityList() As DataTable Implements IDataProvider.GetLocalityList
        ' A blank entry with ID 0, then four lower-case phrases ending in "of" with IDs 1 to 4,
        ' such as "borough of".
        Dim dt As DataTable = New DataTable

        With dt
            .Columns.Add("LocalityID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "LocalityID", 0, "")
        AddDataRow(dt, "LocalityID", 1, "city of")
        AddDataRow(dt, "LocalityID", 2, "town of")
        AddDataRow(dt, "LocalityID", 3, "borough of")
        AddDataRow(dt, "LocalityID", 4, "municipality of")

        Return dt

    End Function

    '------------------------------------------------------------------------------------------------
    '   DataProvider list of RoleType for Accountant / Expert.
    '------------------------------------------------------------------------------------------------
    Function GetRoleType() As DataTable Implements IDataProvider.GetRoleType
        ' Blank 0, Accountant 1 and Expert 2, all as literal integers with no enum behind them.
        Dim dtRoleType As DataTable = New DataTable

        With dtRoleType
            .Columns.Add("ID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dtRoleType, "ID", 0, "")
        AddDataRow(dtRoleType, "ID", 1, "Accountant")
        AddDataRow(dtRoleType, "ID", 2, "Expert")

        Return dtRoleType

    End Function

    '------------------------------------------------------------------------------------------------
    ' Gets a list of marital filing status options
    '------------------------------------------------------------------------------------------------
    Function GetMaritalFilingList() As DataTable Implements IDataProvider.GetMaritalFilingList
        ' Three rows, 1 to 3, with no blank entry, so a bound value of 0 matches no row.
        Dim dt As DataTable = New DataTable

        With dt
            .Columns.Add("MaritalFilingID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "MaritalFilingID", 1, "Single")
        AddDataRow(dt, "MaritalFilingID", 2, "Married")
        AddDataRow(dt, "MaritalFilingID", 3, "Head Of Household")

        Return dt

    End Function

    '------------------------------------------------------------------------------------------------
    ' Gets a list of AssetCategoryType options
    '------------------------------------------------------------------------------------------------
    Function GetAssetCategoryList() As DataTable Implements IDataProvider.GetAssetCategoryList
        ' Eleven groups keyed 1 to 11 in the GroupID column. Some texts contain typographic
        ' apostrophes (’) rather than ASCII ones, which matters to any code that compares
        ' Description text.
        Dim dt As DataTable = New DataTable
        With dt
            .Columns.Add("GroupID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "GroupID", 1, "Real Property")
        AddDataRow(dt, "GroupID", 2, "Bank Accounts,CD’s")
        AddDataRow(dt, "GroupID", 3, "Vehicles")
        AddDataRow(dt, "GroupID", 4, "Tangible Personal Property")
        AddDataRow(dt, "GroupID", 5, "Stocks and Bonds")
        AddDataRow(dt, "GroupID", 6, "Pensions, Profit Sharing, Retirement Plan(s), 401k’s, etc.")
        AddDataRow(dt, "GroupID", 7, "IRAs")
        AddDataRow(dt, "GroupID", 8, "Businesses, Partnerships, Professional Practices")
        AddDataRow(dt, "GroupID", 9, "Life Insurance (cash surrender value")
        AddDataRow(dt, "GroupID", 10, "Loan Receivables")
        AddDataRow(dt, "GroupID", 11, "Other (specify)")

        Return dt

    End Function
    '------------------------------------------------------------------------------------------------
    ' Gets a list of LiabilitieCategoryType options
    '------------------------------------------------------------------------------------------------
    Function GetLiabilitieCategoryList() As DataTable Implements IDataProvider.GetLiabilitieCategoryList
        ' Five groups, 1 to 5, in a column that is also called GroupID. The asset and liability
        ' tables share a column layout, but the same ID means different groups in each.
        Dim dt As DataTable = New DataTable


        With dt
            .Columns.Add("GroupID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "GroupID", 1, "Mortgages")
        AddDataRow(dt, "GroupID", 2, "Other Long Term Debts")
        AddDataRow(dt, "GroupID", 3, "Revolving Charges")
        AddDataRow(dt, "GroupID", 4, "Other Short Term Debts")
        AddDataRow(dt, "GroupID", 5, "Contingent Liabilities")

        Return dt

    End Function

    ''' <summary>
    ''' Appends one row to DT, writing ID to the column named IDName and Description to
    ''' "Description", so call order is display order. ID is an Integer, as is every caller's ID
    ''' column. No primary
    ''' key is set on these tables, so duplicate IDs are accepted without error.
    ''' </summary>
    Private Sub AddDataRow(ByVal DT As DataTable, ByVal IDName As String, ByVal ID As Integer, ByVal Description As String)
        Dim DR As DataRow
        DR = DT.NewRow
        ' IDName must name an existing column of DT or the assignment throws. The lookup falls
        ' back to a case-insensitive match when no exact name exists.
        DR.Item(IDName) = ID
        DR.Item("Description") = Description
        ' Rows.Add accepts only a row created from this same table, which is why the row comes
        ' from DT.NewRow above and is filled before it is added.
        DT.Rows.Add(DR)
    End Sub

#End Region

End Class
