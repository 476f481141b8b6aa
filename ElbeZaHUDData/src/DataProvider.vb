Imports ElbeZa.Data
Imports ElbeZa.HUD.BO
Imports Microsoft.Win32

''' <summary>
''' The HUD data provider plugin: the case manager over the state-charges database (EHSC.ehd) and the
''' user database (EasyHUDData.ehd in the DefaultDbLocation folder), the fixed pick lists, and the
''' case-database objects and views.
''' </summary>
Public Class DataProvider : Inherits ElbeZa.Plugin : Implements IDataProvider
#Region " Fields "
    ''' <summary>
    ''' Holds the state-charges server. It is set only through the StateChargeDataServer setter, and
    ''' every list method that queries it needs that setter to have run first.
    ''' </summary>
    Private StateServer_ As IDataServer
    ''' <summary>
    ''' Stays Nothing until StateChargeDataServer is set. A new manager replaces it on every later
    ''' set.
    ''' </summary>
    Private CaseManager_ As CaseManager
    Private AppActive_ As Boolean = False
#End Region

#Region " Plugin "
    ''' <summary>
    ''' These three bodies are empty, so each call returns 0, the default Integer value.
    ''' </summary>
    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
    End Function
    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
    End Function
    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
    End Function
#End Region

#Region " Properties "
    ''' <summary>
    ''' Returns Nothing until StateChargeDataServer has been set. While the manager's UserDataServer
    ''' is still Nothing, every call tries to open the user database again, and a failed open just
    ''' leaves it Nothing for the next try.
    ''' </summary>
    Public Function CaseManager() As CaseManager Implements IDataProvider.CaseManager
        ' A user database made after start (first-start Default Settings) joins the manager, so New gets its master tasks.
        If CaseManager_ IsNot Nothing AndAlso CaseManager_.UserDataServer Is Nothing Then CaseManager_.UserDataServer = UserServer()
        Return CaseManager_
    End Function

    ''' <summary>
    ''' Setting the state-charges server builds the case manager over it and the user database,
    ''' and starts a new case of the default file type.
    ''' </summary>
    Public Property StateChargeDataServer() As IDataServer Implements IDataProvider.StateChargeDataServer
        Get
            Return StateServer_
        End Get
        Set(ByVal Value As IDataServer)
            ' The server is stored before the manager is built so that the manager and later list
            ' queries see the same server.
            StateServer_ = Value
            ' UserServer() may give Nothing here, for example on a first start with no folder
            ' setting. The CaseManager method fills it in later.
            CaseManager_ = New CaseManager(StateServer_, UserServer())
            ' The new manager starts with a fresh case of its own default file type each time the
            ' server is set.
            CaseManager_.CreateNew(CaseManager_.DefaultFileType)
        End Set
    End Property

    Public Property IsAppActive() As Boolean Implements IDataProvider.IsAppActive
        Get
            Return AppActive_
        End Get
        Set(ByVal Value As Boolean)
            AppActive_ = Value
        End Set
    End Property

    ''' <summary>
    ''' Each read opens a new SqlCeServer on the user database just to test it. The result is True
    ''' only when the folder setting is non-empty and startServer returns 0.
    ''' </summary>
    Public ReadOnly Property IsUserServerAvailable() As Boolean Implements IDataProvider.IsUserServerAvailable
        Get
            Return UserServer() IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' With no folder setting, DbLocation gives "", and IO.Path.Combine("", DB_NAME) gives just
    ''' DB_NAME, a bare relative name.
    ''' </summary>
    Public ReadOnly Property ConnectedDataBase() As String Implements IDataProvider.ConnectedDataBase
        Get
            Return IO.Path.Combine(DbLocation(), Constants.DB_NAME)
        End Get
    End Property

    ''' <summary>
    ''' Reads the database folder from the preferences key on every call. When the key or the value
    ''' is missing, the result is "".
    ''' </summary>
    Private Shared Function DbLocation() As String
        Dim Key As RegistryKey = Common.GetRegKey(Constants.PrefSubKey, False)
        Dim Location As String = If(Key Is Nothing, "", CStr(Key.GetValue(Constants.DB_LOCATION, "")))
        ' The key is closed once the value has been copied out, so no registry handle is held
        ' between calls.
        If Key IsNot Nothing Then Key.Close()
        Return Location
    End Function

    ''' <summary>
    ''' The user database of the folder the settings name, or Nothing when it does not open.
    ''' </summary>
    Private Shared Function UserServer() As IDataServer
        Dim Server As New SqlCeServer
        ' OrElse means startServer is never called with an empty folder. The folder is read from
        ' the registry twice, and any non-zero start result gives Nothing.
        If DbLocation().Length = 0 OrElse Server.startServer(DbLocation(), Constants.DB_NAME, "", False) <> 0 Then Return Nothing
        Return Server
    End Function

    ''' <summary>
    ''' Used by the business-object getters that cannot work without the user database. A failed
    ''' open becomes an exception instead of a Nothing result.
    ''' </summary>
    Private Function UserServerOrFail() As IDataServer
        Dim Server As IDataServer = UserServer()
        ' The message reads ConnectedDataBase, which looks up the registry again, so it shows the
        ' path that was tried, or only DB_NAME when no folder is set.
        If Server Is Nothing Then Throw New Exception("The case database " & ConnectedDataBase & " is not available.")
        Return Server
    End Function
#End Region

#Region " Lists "
    ''' <summary>
    ''' A two-column list: IDColumn and Description, from pairs of id and description.
    ''' </summary>
    Private Shared Function NewList(ByVal IDColumn As String, ByVal IDType As Type, ByVal ParamArray Items() As Object) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add(IDColumn, IDType)
        dt.Columns.Add("Description", GetType(String))
        For I As Integer = 0 To Items.Length - 2 Step 2
            dt.Rows.Add(Items(I), Items(I + 1))
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Tolerance lists of the GFE grids: None only when asked for.
    ''' </summary>
    Private Shared Function ToleranceList(ByVal IncludeNone As Boolean, ByVal ParamArray Items() As Object) As DataTable
        ' The Items array is passed on as the ParamArray itself, so the pairs reach NewList
        ' unchanged.
        Dim dt As DataTable = NewList("TID", GetType(Integer), Items)
        ' In a single-line If, all three colon-separated statements belong to the If. The blank
        ' row is inserted at index 0 and filled afterwards, so None is the first row and the other
        ' tolerances follow in their given order.
        If IncludeNone Then dt.Rows.InsertAt(dt.NewRow, 0) : dt.Rows(0)("TID") = grpGFE.ToleranceType.None : dt.Rows(0)("Description") = "None"
        Return dt
    End Function

    Public Function GetToleranceCompleteList(ByVal IncludeNone As Boolean) As DataTable Implements IDataProvider.GetToleranceCompleteList
        ' This gives three rows, or four with None, in the order 0%, 10%, No Tolerance.
        Return ToleranceList(IncludeNone, grpGFE.ToleranceType.ZeroPercent, "0% Tolerance", grpGFE.ToleranceType.TenPercent, "10% Tolerance", grpGFE.ToleranceType.NoTolerance, "No Tolerance")
    End Function

    ''' <summary>
    ''' This list and the basic non-zero list hold the same two rows, 10% and No Tolerance.
    ''' </summary>
    Public Function GetTolerance900GrpList(ByVal IncludeNone As Boolean) As DataTable Implements IDataProvider.GetTolerance900GrpList
        Return ToleranceList(IncludeNone, grpGFE.ToleranceType.TenPercent, "10% Tolerance", grpGFE.ToleranceType.NoTolerance, "No Tolerance")
    End Function

    Public Function GetToleranceBasicNonZeroList(ByVal IncludeNone As Boolean) As DataTable Implements IDataProvider.GetToleranceBasicNonZeroList
        Return ToleranceList(IncludeNone, grpGFE.ToleranceType.TenPercent, "10% Tolerance", grpGFE.ToleranceType.NoTolerance, "No Tolerance")
    End Function

    Public Function GetProration901List() As DataTable Implements IDataProvider.GetProration901List
        ' The ids here are the enum's integer values written as text, so they are digits.
        ' GetREDocsStateList and others use the member names instead.
        Return NewList("Pror901ID", GetType(String), CInt(Constants.Proration901.FirstDayAfterSettlementMonth).ToString, "First day after settlement month", CInt(Constants.Proration901.LastDayOfSettlementMonth).ToString, "Last day of settlement month")
    End Function

    Public Function GetStateJurisdictionList() As DataTable Implements IDataProvider.GetStateJurisdictionList
        ' Needs StateServer_ to be set. The rows are ordered by SortID, and Description breaks
        ' ties.
        Return StateServer_.ExecuteQuery("SELECT HUDStateID, Code, Description FROM HUDState ORDER BY SortID, Description").Tables(0)
    End Function

    Public Function GetREDocsStateList() As DataTable Implements IDataProvider.GetREDocsStateList
        ' Enum ToString gives the member name, so the ids are NJ and NY, not numbers.
        Return NewList("StateID", GetType(String), Constants.REDocsStates.NJ.ToString, "New Jersey", Constants.REDocsStates.NY.ToString, "New York")
    End Function

    Public Function GetDocFieldGroupList() As DataTable Implements IDataProvider.GetDocFieldGroupList
        Return StateServer_.ExecuteQuery("SELECT FldGroupID, Description FROM FldGroup ORDER BY SortID").Tables(0)
    End Function

    Public Function GetDocFieldList(ByVal FldGroupID As Guid) As DataTable Implements IDataProvider.GetDocFieldList
        ' The filter is built by QueryMaker, and only the sort order is appended here as text.
        Dim Query As New QueryMaker("TemplateFld")
        Query.AddParameter("FldGroupID", FldGroupID)
        Return StateServer_.ExecuteQuery(Query.ToString & " ORDER BY SortID").Tables(0)
    End Function

    Public Function GetLoanTypePeriodLsit() As DataTable Implements IDataProvider.GetLoanTypePeriodLsit
        ' The Integer id column takes the enum values as their numbers.
        Return NewList("PeriodTypeID", GetType(Integer), grpLTInterest.PeriodType.Month, "Month", grpLTInterest.PeriodType.Year, "Year")
    End Function

    Public Function GetCheckTypeList() As DataTable Implements IDataProvider.GetCheckTypeList
        Return NewList("CheckTypeID", GetType(String), Constants.PrintCheckType.ChkChkChk.ToString, "Check, check, check (three a sheet)", Constants.PrintCheckType.ChkStubStub.ToString, "Check, stub, stub (one a sheet)")
    End Function

    Public Function GetCheckAddInfoList() As DataTable Implements IDataProvider.GetCheckAddInfoList
        Return NewList("CheckAddInfoID", GetType(String), Constants.CheckAdditionalInfo.Default_Yes.ToString, "Yes", Constants.CheckAdditionalInfo.Default_No.ToString, "No", Constants.CheckAdditionalInfo.Ask.ToString, "Ask")
    End Function

    Public Function GetTaxPeriodTypeList() As DataTable Implements IDataProvider.GetTaxPeriodTypeList
        Return NewList("TaxPeriodTypeID", GetType(Integer), Constants.TaxPeriodType.Annual, "Annual", Constants.TaxPeriodType.Semi_Annual, "Semi-annual", Constants.TaxPeriodType.Quarterly, "Quarterly", Constants.TaxPeriodType.Monthly, "Monthly")
    End Function

    Public Function GetDefaultFileTypeList() As DataTable Implements IDataProvider.GetDefaultFileTypeList
        Return NewList("DefaultFileTypeID", GetType(String), Constants.FileType.Purchase.ToString, "Purchase", Constants.FileType.Refinance.ToString, "Refinance")
    End Function

    Public Function GetTaxProExpList() As DataTable Implements IDataProvider.GetTaxProExpList
        Return NewList("TaxProExpID", GetType(String), CInt(Constants.TaxProExp.IncludeClosingDate).ToString, "Include closing date", CInt(Constants.TaxProExp.ClosingDateExcluded).ToString, "Closing date excluded")
    End Function

    Public Function GetRefDisclosureList() As DataTable Implements IDataProvider.GetRefDisclosureList
        Return NewList("DisclosureOptID", GetType(String), Constants.RefDisclosureOption.Option1.ToString, "Standard (HUD-1A)", Constants.RefDisclosureOption.Option2.ToString, "Refinance HUD-1A")
    End Function

    Public Function GetOffSetPartyList() As DataTable Implements IDataProvider.GetOffSetPartyList
        ' The None party comes first with an empty description, so a picker shows a blank choice.
        Return NewList("OSID", GetType(Integer), SetOffs.PartyID.None, "", SetOffs.PartyID.Buyer, "Buyer", SetOffs.PartyID.Seller, "Seller", SetOffs.PartyID.Lender, "Lender")
    End Function

    Public Function GetStatusList() As DataTable Implements IDataProvider.GetStatusList
        Return NewList("StatusID", GetType(Integer), Constants.StatusType.Preliminary, "Preliminary", Constants.StatusType.Draft, "Draft", Constants.StatusType.ForReview, "For Review", Constants.StatusType.Final, "Final", Constants.StatusType.Amended, "Amended")
    End Function

    Public Function GetGfeHudNegativeDiffPrintList() As DataTable Implements IDataProvider.GetGfeHudNegativeDiffPrintList
        Return NewList("PrintID", GetType(Integer), Constants.GfeHudNegativeDiffPrintOption.PrintAsIs, "Print", Constants.GfeHudNegativeDiffPrintOption.DonotPrint, "Do not print", Constants.GfeHudNegativeDiffPrintOption.PrintZero, "Print zero")
    End Function

    Public Function GetCaseTransTypeList() As DataTable Implements IDataProvider.GetCaseTransTypeList
        Return NewList("CaseTransTypeID", GetType(Integer), Constants.CaseTransType.Sale, "Sale", Constants.CaseTransType.Purchase, "Purchase", Constants.CaseTransType.Refinance, "Refinance")
    End Function

    Public Function GetRepresentTypeList() As DataTable Implements IDataProvider.GetRepresentTypeList
        ' Here None is described as Both, not left blank as in the tax-id, marital and entity
        ' lists.
        Return NewList("ID", GetType(Integer), Constants.CaseRepresentType.None, "Both", Constants.CaseRepresentType.Buyer, "Buyer", Constants.CaseRepresentType.Seller, "Seller")
    End Function

    Public Function GetTaskPriorityTypeList() As DataTable Implements IDataProvider.GetTaskPriorityTypeList
        Return NewList("TaskPriorityTypeID", GetType(Integer), Constants.TaskPriorityType.Low, "Low", Constants.TaskPriorityType.Mid, "Medium", Constants.TaskPriorityType.High, "High")
    End Function

    Public Function GetTaxIDTypeList() As DataTable Implements IDataProvider.GetTaxIDTypeList
        ' Each of these three lists starts with None and an empty description as a blank choice.
        Return NewList("ID", GetType(Integer), Constants.TaxIdType.None, "", Constants.TaxIdType.SSN, "SSN", Constants.TaxIdType.EIN, "EIN")
    End Function

    Public Function GetMaritalStatusList() As DataTable Implements IDataProvider.GetMaritalStatusList
        Return NewList("ID", GetType(Integer), Constants.MaritalStatus.None, "", Constants.MaritalStatus.Single, "Single", Constants.MaritalStatus.Married, "Married", Constants.MaritalStatus.CivilUnion, "Civil Union", Constants.MaritalStatus.Unmarried, "Unmarried", Constants.MaritalStatus.Widow, "Widow")
    End Function

    Public Function GetEntityTypeList() As DataTable Implements IDataProvider.GetEntityTypeList
        Return NewList("ID", GetType(Integer), Constants.EntityType.None, "", Constants.EntityType.Corporation, "Corporation", Constants.EntityType.LLC, "LLC", Constants.EntityType.Partnership, "Partnership", Constants.EntityType.LP, "LP", Constants.EntityType.Trust, "Trust")
    End Function

    Public Function GetPropUseTypeList() As DataTable Implements IDataProvider.GetPropUseTypeList
        Return NewList("ID", GetType(Integer), Constants.PropUseType.Family1, "1 Family", Constants.PropUseType.Family2, "2 Family", Constants.PropUseType.MultiUnitApartments, "Multi-unit apartments", Constants.PropUseType.Commercial, "Commercial")
    End Function

    Public Function GetYesNoList() As DataTable Implements IDataProvider.GetYesNoList
        Return NewList("YesNoID", GetType(String), Constants.YesNo.Yes.ToString, "Yes", Constants.YesNo.No.ToString, "No")
    End Function

    Public Function GetTitleTypeList() As DataTable Implements IDataProvider.GetTitleTypeList
        Return NewList("ID", GetType(Integer), Constants.TitleType.President, "President", Constants.TitleType.VicePresident, "Vice President", Constants.TitleType.Secretary, "Secretary", Constants.TitleType.ManagingMember, "Managing Member", Constants.TitleType.Member, "Member", Constants.TitleType.Partner, "Partner")
    End Function

    ''' <summary>
    ''' The list is built afresh and scanned on every call. A value that matches no row gives "".
    ''' </summary>
    Public Function GetTaskPriorityTypeDesc(ByVal Type As Constants.TaskPriorityType) As String Implements IDataProvider.GetTaskPriorityTypeDesc
        For Each Row As DataRow In GetTaskPriorityTypeList().Rows
            ' The Integer id is compared with the enum's numeric value.
            If CInt(Row("TaskPriorityTypeID")) = Type Then Return CStr(Row("Description"))
        Next
        Return ""
    End Function

    Public Function GetDbVersion() As Integer Implements IDataProvider.GetDbVersion
        ' Takes the first column of the first row, so an empty DatabaseVersion table makes the
        ' Rows(0) access throw.
        Return CInt(StateServer_.ExecuteQuery("SELECT Version FROM DatabaseVersion").Tables(0).Rows(0)(0))
    End Function
#End Region

#Region " Business Objects and Views "
    Public Function GetCaseLogBO(ByVal Filter As ActiveFilterOptions) As CaseLog Implements IDataProvider.GetCaseLogBO
        ' Every getter below opens its own user-database server through UserServerOrFail, so
        ' separate objects never share a connection object.
        Return New CaseLog(UserServerOrFail(), Filter)
    End Function

    Public Function GetCaseLogBO(ByVal CaseLogID As Guid) As CaseLog Implements IDataProvider.GetCaseLogBO
        Return New CaseLog(UserServerOrFail(), CaseLogID)
    End Function

    ''' <summary>
    ''' Unlike its neighbours, this getter returns Nothing instead of throwing when the user
    ''' database does not open, so callers must check the result.
    ''' </summary>
    Public Function GetCaseLogTaskListBO(ByVal CaseLogID As Guid) As CaseLogTaskList Implements IDataProvider.GetCaseLogTaskListBO
        Dim Server As IDataServer = UserServer()
        If Server Is Nothing Then Return Nothing
        Return New CaseLogTaskList(Server, CaseLogID)
    End Function

    Public Function GetMasterTaskBO(ByVal CaseType As Constants.CaseType) As MasterTask Implements IDataProvider.GetMasterTaskBO
        Return New MasterTask(UserServerOrFail(), CaseType)
    End Function

    Public Function GetCaseTypeView() As CaseTypeView Implements IDataProvider.GetCaseTypeView
        ' The view is given its table name as text, and the overloads below also take an id to
        ' narrow it.
        Return New CaseTypeView(UserServerOrFail(), "CaseType")
    End Function

    Public Function GetCaseTypeView(ByVal CaseTypeID As Constants.CaseType) As CaseTypeView Implements IDataProvider.GetCaseTypeView
        Return New CaseTypeView(UserServerOrFail(), CaseTypeID, "CaseType")
    End Function

    Public Function GetTaskPriorityTypeView() As TaskPriorityView Implements IDataProvider.GetTaskPriorityTypeView
        Return New TaskPriorityView(UserServerOrFail(), "TaskPriorityType")
    End Function

    Public Function GetTaskPriorityTypeView(ByVal TaskPriorityTypeID As Constants.TaskPriorityType) As TaskPriorityView Implements IDataProvider.GetTaskPriorityTypeView
        Return New TaskPriorityView(UserServerOrFail(), TaskPriorityTypeID, "TaskPriorityType")
    End Function

    Public Function GetCategoryView() As CategoryView Implements IDataProvider.GetCategoryView
        Return New CategoryView(UserServerOrFail(), "Category")
    End Function

    Public Function GetCategoryView(ByVal CategoryID As String) As CategoryView Implements IDataProvider.GetCategoryView
        Return New CategoryView(UserServerOrFail(), CategoryID, "Category")
    End Function

    Public Function GetAllContactView() As ContactView Implements IDataProvider.GetAllContactView
        Return New ContactView(UserServerOrFail())
    End Function

    Public Function GetAllStatesView() As StateView Implements IDataProvider.GetAllStatesView
        Return New StateView(UserServerOrFail(), "State")
    End Function

    Public Function GetCategoryBO() As Category Implements IDataProvider.GetCategoryBO
        Return New Category(UserServerOrFail())
    End Function

    Public Function GetContactBO(ByVal CategoryID As Guid) As Contact Implements IDataProvider.GetContactBO
        Return New Contact(UserServerOrFail(), CategoryID)
    End Function

    ''' <summary>
    ''' The case log row of a case file, found by its path; Guid.Empty when there is none.
    ''' </summary>
    Public Function GetCaseLogID(ByVal CurrentFileName As String) As Guid Implements IDataProvider.GetCaseLogID
        ' A missing user database is treated the same as a file with no log row.
        Dim Server As IDataServer = UserServer()
        If Server Is Nothing Then Return Guid.Empty
        Dim Query As New QueryMaker("CaseLog")
        ' The match is on the stored path text, so the same file reached through a differently
        ' written path finds nothing.
        Query.AddParameter("FilePath", CurrentFileName)
        Dim Rows As DataRowCollection = Server.ExecuteQuery(Query.ToString).Tables(0).Rows
        ' When several rows share the path, only the first one returned is used.
        If Rows.Count = 0 Then Return Guid.Empty
        ' The id column is read as text and parsed, so its string form must be a valid Guid.
        Return New Guid(Rows(0)("CaseLogID").ToString)
    End Function

    ''' <summary>
    ''' One label a contact: its name, company and address, each on its own line.
    ''' </summary>
    Public Function GetClientAddressLabelData(ByVal dt As DataTable) As DataTable Implements IDataProvider.GetClientAddressLabelData
        ' The result has one Label column and one row per contact row that is not deleted.
        Dim Labels As New DataTable
        Labels.Columns.Add("Label", GetType(String))
        For Each Row As DataRow In dt.Rows
            ' Deleted rows are skipped because reading the current values of a deleted DataRow
            ' throws.
            If Row.RowState = DataRowState.Deleted Then Continue For
            ' The contact and company names are joined first, and that joined name becomes the
            ' opening part of the label text.
            Dim Name As String = Common.GetNames(Row("ContactName").ToString, Row("CompanyName").ToString, Common.NameSeperator.Entered)
            ' The address is built with AddressCombinedType.None, and the whole label goes into a
            ' single cell.
            Labels.Rows.Add(Common.GetClientInfo(Name, Row("Address1").ToString, Row("Address2").ToString, Row("City").ToString, Row("StateID").ToString, Row("Zip").ToString, Constants.AddressCombinedType.None))
        Next
        Return Labels
    End Function
#End Region

End Class
