' Supplies a plug-in's data to its screens: a case manager built over a database server, template
' field groups and fields read by SQL, the database version, and many fixed pick lists. Assigning
' DbServer is the step that enables the database-backed members. It stores the server, builds a
' fresh CaseManager over it and calls CreateNew on it, so CaseManager() returns Nothing until
' then. The document queries return Nothing while no server is set, but GetDbVersion does not
' check. Every pick-list builder creates and returns a new DataTable on each call and reads no
' shared state, so callers can edit or bind the result freely. UserChangedData and IsAppActive are
' plain stored flags.
Imports System.Data.SqlClient
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.Data

''' <summary>
''' Supplies the case manager, template field groups and every fixed pick list to the screens. Each
''' list is a two-column DataTable holding an Int32 (asset and debt categories: Int16, as the asset
''' rows' GroupID) or String ID and a description, and rows appear in the order they are added.
''' </summary>
Public Class DataProvider : Inherits ElbeZa.Plugin : Implements IDataProvider
#Region " Fields "
    ''' <summary>
    ''' Holds the only database server reference; it is set only through the DbServer setter and
    ''' read by the two document queries and GetDbVersion.
    ''' </summary>
    Private Server_ As IDataServer
    ''' <summary>
    ''' Replaced on every DbServer assignment, so a reference a caller got earlier from
    ''' CaseManager() keeps pointing at the previous instance.
    ''' </summary>
    Private CaseManagerBO_ As CaseManager
#End Region
#Region " Constructor "
    ''' <summary>
    ''' Builds nothing: both fields stay Nothing until DbServer is assigned.
    ''' </summary>
    Public Sub New()
    End Sub
#End Region
#Region " Methods "
    ''' <summary>
    ''' This body and the next two contain no Return, so each returns Integer's default value of 0.
    ''' </summary>
    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
    End Function
    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
    End Function
    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
    End Function
#End Region
#Region " Interface IDataProvider "
    ''' <summary>
    ''' The setter runs side effects, so assigning even the same server again discards the current
    ''' case manager and builds a new one.
    ''' </summary>
    Public Property DbServer() As IDataServer Implements IDataProvider.DbServer
        Get
            Return Server_
        End Get
        Set(ByVal Value As IDataServer)
            Server_ = Value
            ' The case manager is built over the server just stored, so the two fields always
            ' refer to the same server after an assignment.
            CaseManagerBO_ = New CaseManager(Server_)
            ' Runs before the setter returns, so anything that later calls CaseManager() gets an
            ' object on which CreateNew has already run.
            CaseManagerBO_.CreateNew()
        End Set
    End Property
#End Region
#Region " Flag for App "
    ''' <summary>
    ''' Only stored and returned here; nothing in this class sets or clears it, so its meaning comes
    ''' entirely from callers.
    ''' </summary>
    Public Property UserChangedData() As Boolean Implements IDataProvider.UserChangedData
        Get
            Return mbUserChangedData
        End Get
        Set(ByVal Value As Boolean)
            mbUserChangedData = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts False, so a new provider reports that no change has been made.
    ''' </summary>
    Private mbUserChangedData As Boolean = False
    ''' <summary>
    ''' Like UserChangedData, a plain flag that no code in this class reads or changes.
    ''' </summary>
    Public Property IsAppActive() As Boolean Implements IDataProvider.IsAppActive
        Get
            Return mbAppActive
        End Get
        Set(ByVal Value As Boolean)
            mbAppActive = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts False until a caller sets it.
    ''' </summary>
    Private mbAppActive As Boolean = False
#End Region
#Region "CASE MANAGER"
    ''' <summary>
    ''' Returns Nothing until DbServer has been assigned, and after each assignment it returns the
    ''' case manager that assignment built.
    ''' </summary>
    Public Function CaseManager() As CaseManager Implements IDataProvider.CaseManager
        Return CaseManagerBO_
    End Function
#End Region
#Region "DOCUMENTS"
    ''' <summary>
    ''' Returns every column of FldGroup ordered by SortID, taken from the first table of the result
    ''' set. It returns Nothing rather than an empty table when no server is set, so callers must
    ''' check before binding.
    ''' </summary>
    Public Function GetDocFieldGroupList() As DataTable Implements IDataProvider.GetDocFieldGroupList
        Dim sql As String = "Select * from FldGroup ORDER BY SortID"
        Dim ds As DataSet

        If Server_ Is Nothing Then
            Return Nothing
        Else
            ' The query is a single SELECT, so the rows are in the first table of the returned
            ' DataSet.
            ds = Server_.ExecuteQuery(sql)
            Return ds.Tables(0)
        End If
    End Function
    ''' <summary>
    ''' Returns the TemplateFld rows of one field group, ordered by SortID. Like
    ''' GetDocFieldGroupList, it returns Nothing when no server has been assigned.
    ''' </summary>
    Public Function GetDocFieldList(ByVal FldGroupID As System.Guid) As DataTable Implements IDataProvider.GetDocFieldList

        ' The Guid is written as a quoted literal in its default hyphenated text form, so the
        ' comparison depends on FldGroupID accepting that text form.
        Dim sql As String = "Select * from TemplateFld WHERE FldGroupID = '" & FldGroupID.ToString & "' ORDER BY SortID"
        Dim ds As DataSet

        If Server_ Is Nothing Then
            Return Nothing
        Else
            ds = Server_.ExecuteQuery(sql)
            Return ds.Tables(0)
        End If
    End Function
#End Region
#Region "DbVersion"
    ''' <summary>
    ''' Unlike the document queries it uses Server_ directly, so DbServer must be assigned before
    ''' calling.
    ''' </summary>
    Public Function GetDbVersion() As Integer Implements IDataProvider.GetDbVersion
        ' The result has exactly one row in the expected case.
        Dim dt As DataTable
        Dim sql As String = "select Version From DatabaseVersion"

        ' Reads the first table of the result directly, so this line throws when the query returns
        ' no table.
        dt = Server_.ExecuteQuery(sql).Tables(0)

        ' Exactly one row is required. Zero rows or several rows both give -1, so a caller cannot
        ' tell a missing version from a duplicated one.
        If dt.Rows.Count = 1 Then
            ' CType converts the stored value to Integer. A DBNull in Version cannot be converted
            ' and throws InvalidCastException rather than returning -1.
            Return CType(dt.Rows(0).Item("Version"), Integer)
        Else
            Return -1
        End If
    End Function
#End Region
#Region " Data For Combo Lookups"
    ''' <summary>
    ''' Builds three rows with no blank entry, so the list offers no "nothing chosen" choice.
    ''' </summary>
    Public Function GetAttorneyForList() As DataTable Implements IDataProvider.GetAttorneyForList
        Dim dt As New DataTable
        With dt
            .Columns.Add("AttorneyForID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim row As DataRow

        row = dt.NewRow
        ' Enum members are stored by their underlying number in the Int32 column. The description
        ' is the member name, so renaming a member changes the visible text.
        row("AttorneyForID") = AttForType.Petitioner
        row("Description") = AttForType.Petitioner.ToString
        dt.Rows.Add(row)

        row = dt.NewRow
        row("AttorneyForID") = AttForType.Respondent
        row("Description") = AttForType.Respondent.ToString
        dt.Rows.Add(row)

        row = dt.NewRow
        row("AttorneyForID") = AttForType.InfantChild
        row("Description") = AttForType.InfantChild.ToString
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Builds 63 rows with literal IDs 1 to 63 in alphabetical order. The IDs come from these
    ''' literals and not from the County enum's values, so the stored ID for a county depends only
    ''' on its position here. For example, Albany is 2 and Yates is 63. Inserting a county would
    ''' shift every later ID and change the meaning of IDs already saved.
    ''' </summary>
    Public Function GetCountyList() As DataTable Implements IDataProvider.GetCountyList
        Dim dt As New DataTable
        With dt
            .Columns.Add("CountyID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        ' The blank entry takes ID 1, not 0 as in most other lists, so real counties start at 2.
        AddDataRow(dt, "CountyID", 1, "")
        AddDataRow(dt, "CountyID", 2, County.Albany.ToString)
        AddDataRow(dt, "CountyID", 3, County.Allegany.ToString)
        AddDataRow(dt, "CountyID", 4, County.Bronx.ToString)
        AddDataRow(dt, "CountyID", 5, County.Broome.ToString)
        AddDataRow(dt, "CountyID", 6, County.Cattaraugus.ToString)
        AddDataRow(dt, "CountyID", 7, County.Cayuga.ToString)
        AddDataRow(dt, "CountyID", 8, County.Chautauqua.ToString)
        AddDataRow(dt, "CountyID", 9, County.Chemung.ToString)
        AddDataRow(dt, "CountyID", 10, County.Chenango.ToString)
        AddDataRow(dt, "CountyID", 11, County.Clinton.ToString)
        AddDataRow(dt, "CountyID", 12, County.Columbia.ToString)
        AddDataRow(dt, "CountyID", 13, County.Cortland.ToString)
        AddDataRow(dt, "CountyID", 14, County.Delaware.ToString)
        AddDataRow(dt, "CountyID", 15, County.Dutchess.ToString)
        AddDataRow(dt, "CountyID", 16, County.Erie.ToString)
        AddDataRow(dt, "CountyID", 17, County.Essex.ToString)
        AddDataRow(dt, "CountyID", 18, County.Franklin.ToString)
        AddDataRow(dt, "CountyID", 19, County.Fulton.ToString)
        AddDataRow(dt, "CountyID", 20, County.Genesee.ToString)
        AddDataRow(dt, "CountyID", 21, County.Greene.ToString)
        AddDataRow(dt, "CountyID", 22, County.Hamilton.ToString)
        AddDataRow(dt, "CountyID", 23, County.Herkimer.ToString)
        AddDataRow(dt, "CountyID", 24, County.Jefferson.ToString)
        ' Written as literal text instead of an enum name, so renaming the matching County member
        ' leaves this text unchanged. The same holds for rows 32, 44 and 46.
        AddDataRow(dt, "CountyID", 25, "Kings (Brooklyn)")
        AddDataRow(dt, "CountyID", 26, County.Lewis.ToString)
        AddDataRow(dt, "CountyID", 27, County.Livingston.ToString)
        AddDataRow(dt, "CountyID", 28, County.Madison.ToString)
        AddDataRow(dt, "CountyID", 29, County.Monroe.ToString)
        AddDataRow(dt, "CountyID", 30, County.Montgomery.ToString)
        AddDataRow(dt, "CountyID", 31, County.Nassau.ToString)
        AddDataRow(dt, "CountyID", 32, "New York (Manhattan)")
        AddDataRow(dt, "CountyID", 33, County.Niagara.ToString)
        AddDataRow(dt, "CountyID", 34, County.Oneida.ToString)
        AddDataRow(dt, "CountyID", 35, County.Onondaga.ToString)
        AddDataRow(dt, "CountyID", 36, County.Ontario.ToString)
        AddDataRow(dt, "CountyID", 37, County.Orange.ToString)
        AddDataRow(dt, "CountyID", 38, County.Orleans.ToString)
        AddDataRow(dt, "CountyID", 39, County.Oswego.ToString)
        AddDataRow(dt, "CountyID", 40, County.Otsego.ToString)
        AddDataRow(dt, "CountyID", 41, County.Putnam.ToString)
        AddDataRow(dt, "CountyID", 42, County.Queens.ToString)
        AddDataRow(dt, "CountyID", 43, County.Rensselaer.ToString)
        AddDataRow(dt, "CountyID", 44, "Richmond (Staten Island)")
        AddDataRow(dt, "CountyID", 45, County.Rockland.ToString)
        ' Spelled out as literal text, so it does not follow the County enum's spelling.
        AddDataRow(dt, "CountyID", 46, "Saint Lawrence")
        AddDataRow(dt, "CountyID", 47, County.Saratoga.ToString)
        AddDataRow(dt, "CountyID", 48, County.Schenectady.ToString)
        AddDataRow(dt, "CountyID", 49, County.Schoharie.ToString)
        AddDataRow(dt, "CountyID", 50, County.Schuyler.ToString)
        AddDataRow(dt, "CountyID", 51, County.Seneca.ToString)
        AddDataRow(dt, "CountyID", 52, County.Steuben.ToString)
        AddDataRow(dt, "CountyID", 53, County.Suffolk.ToString)
        AddDataRow(dt, "CountyID", 54, County.Sullivan.ToString)
        AddDataRow(dt, "CountyID", 55, County.Tioga.ToString)
        AddDataRow(dt, "CountyID", 56, County.Tompkins.ToString)
        AddDataRow(dt, "CountyID", 57, County.Ulster.ToString)
        AddDataRow(dt, "CountyID", 58, County.Warren.ToString)
        AddDataRow(dt, "CountyID", 59, County.Washington.ToString)
        AddDataRow(dt, "CountyID", 60, County.Wayne.ToString)
        AddDataRow(dt, "CountyID", 61, County.Westchester.ToString)
        AddDataRow(dt, "CountyID", 62, County.Wyoming.ToString)
        AddDataRow(dt, "CountyID", 63, County.Yates.ToString)

        Return dt
    End Function
    ''' <summary>
    ''' Builds four rows with literal IDs 0 to 3, where 0 is the blank entry.
    ''' </summary>
    Public Function GetBasisVenueList() As DataTable Implements IDataProvider.GetBasisVenueList

        Dim dt As New DataTable
        With dt
            .Columns.Add("BasisVenueID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(dt, "BasisVenueID", 0, "")
        ' This text and the next use a typographic apostrophe (’), so a comparison against text
        ' with a straight apostrophe will not match.
        AddDataRow(dt, "BasisVenueID", 1, "Plaintiff’s residence")
        AddDataRow(dt, "BasisVenueID", 2, "Defendant’s residence")
        ' Only this row takes its text from an enum, so it shows the member name exactly as the
        ' enum spells it.
        AddDataRow(dt, "BasisVenueID", 3, BasisVenue.LastNaturalParentChild.ToString)

        Return dt
    End Function
    ''' <summary>
    ''' Builds a blank entry at 0, then four enum member names with literal IDs 1 to 4. The stored
    ''' ID comes from these literals, not from the ResidenceOccupiedType values.
    ''' </summary>
    Public Function GetResidenceOccupiedList() As DataTable Implements IDataProvider.GetResidenceOccupiedList

        Dim dt As New DataTable
        With dt
            .Columns.Add("ResidenceOccupiedID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(dt, "ResidenceOccupiedID", 0, "")
        AddDataRow(dt, "ResidenceOccupiedID", 1, ResidenceOccupiedType.Audio.ToString)
        AddDataRow(dt, "ResidenceOccupiedID", 2, ResidenceOccupiedType.Video.ToString)
        AddDataRow(dt, "ResidenceOccupiedID", 3, ResidenceOccupiedType.Both.ToString)
        AddDataRow(dt, "ResidenceOccupiedID", 4, ResidenceOccupiedType.Neither.ToString)

        Return dt
    End Function
    ''' <summary>
    ''' The caller chooses whether a blank row comes first. With BlankEntry True the list is 0
    ''' blank, 1 Supreme Court, 2 Family Court. With False it has only the two courts, so a bound
    ''' control cannot show "nothing chosen".
    ''' </summary>
    Public Function GetCourtList(ByVal BlankEntry As Boolean) As DataTable Implements IDataProvider.GetCourtList

        Dim dt As New DataTable
        With dt
            .Columns.Add("CourtID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        ' The blank row, when added, is inserted before the courts so that it appears at the top
        ' of the list.
        If BlankEntry Then
            AddDataRow(dt, "CourtID", 0, "")
        End If
        AddDataRow(dt, "CourtID", 1, "Supreme Court")
        AddDataRow(dt, "CourtID", 2, "Family Court")

        Return dt
    End Function
    ''' <summary>
    ''' Same pattern as the prior-financials list: 0 is blank, then 1 and 2. The two lists share
    ''' these IDs but word them in present and past tense.
    ''' </summary>
    Public Function GetFinancialsTypeList() As DataTable Implements IDataProvider.GetFinancialsTypeList

        Dim dt As New DataTable
        With dt
            .Columns.Add("FinancialsTypeID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "FinancialsTypeID", 0, "")
        AddDataRow(dt, "FinancialsTypeID", 1, "Paying")
        AddDataRow(dt, "FinancialsTypeID", 2, "Receiving")

        Return dt
    End Function
    Public Function GetPriorFinancialsTypeList() As DataTable Implements IDataProvider.GetPriorFinancialsTypeList

        Dim dt As New DataTable
        With dt
            .Columns.Add("PriorFinancialsTypeID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "PriorFinancialsTypeID", 0, "")
        AddDataRow(dt, "PriorFinancialsTypeID", 1, "Paid")
        AddDataRow(dt, "PriorFinancialsTypeID", 2, "Received")

        Return dt
    End Function
    ''' <summary>
    ''' 0 is blank, 1 is Week and 2 is Month. This list's numbering matches the display-expenses
    ''' list only for Week and Month, which have no blank entry there.
    ''' </summary>
    Public Function GetFinancialsStPayPeriodTypeList() As DataTable Implements IDataProvider.GetFinancialsStPayPeriodTypeList

        Dim dt As New DataTable
        With dt
            .Columns.Add("FinancialsStPayPeriodTypeID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(dt, "FinancialsStPayPeriodTypeID", 0, "")
        AddDataRow(dt, "FinancialsStPayPeriodTypeID", 1, "Week")
        AddDataRow(dt, "FinancialsStPayPeriodTypeID", 2, "Month")

        Return dt
    End Function
    ''' <summary>
    ''' Descriptions are lower case, unlike the other lists here.
    ''' </summary>
    Public Function GetPaymentMadeTypeList() As DataTable Implements IDataProvider.GetPaymentMadeTypeList

        Dim dt As New DataTable
        With dt
            .Columns.Add("PaymentMadeTypeID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "PaymentMadeTypeID", 0, "")
        AddDataRow(dt, "PaymentMadeTypeID", 1, "pursuant to court order or judgment")
        AddDataRow(dt, "PaymentMadeTypeID", 2, "pursuant to separation agreement")

        Return dt
    End Function
    ''' <summary>
    ''' Builds no blank row, so one of the two IDs, 1 or 2, is always chosen once the list is bound.
    ''' </summary>
    Public Function GetDisplayExpensesAsList() As DataTable Implements IDataProvider.GetDisplayExpensesAsList

        Dim dt As New DataTable
        With dt
            .Columns.Add("DisplayExpAsID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(dt, "DisplayExpAsID", 1, "Weekly")
        AddDataRow(dt, "DisplayExpAsID", 2, "Monthly")
        Return dt
    End Function
    ''' <summary>
    ''' Both the ID and the text come from YesNoType, with No before Yes. The stored numbers
    ''' therefore follow the enum, unlike the literal numbering in GetYesNoNAList.
    ''' </summary>
    Public Function GetYesNoList() As DataTable Implements IDataProvider.GetYesNoList
        Dim dt As New DataTable
        With dt
            .Columns.Add("ID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim row As DataRow

        row = dt.NewRow
        row("ID") = YesNoType.No
        row("Description") = YesNoType.No.ToString
        dt.Rows.Add(row)

        row = dt.NewRow
        row("ID") = YesNoType.Yes
        row("Description") = YesNoType.Yes.ToString
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Builds a navigation list in which the ID column is a String holding enum member names, not
    ''' numbers. Callers match a row by name, so renaming a CaseInfoSection member changes the ID it
    ''' must be compared with. The table is named so it can be told apart from the other navigation
    ''' tables. Each description is screen text chosen independently of the member name, for example
    ''' Att is shown as "Your Firm".
    ''' </summary>
    Public Function GetCaseInfoNavData() As DataTable Implements IDataProvider.GetCaseInfoNavData

        Dim dt As New DataTable("CaseInfoNavDT")
        With dt
            .Columns.Add("CaseInfoNavDTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim row As DataRow
        row = dt.NewRow
        row("CaseInfoNavDTID") = CaseInfoSection.CaseInfo.ToString
        row("Description") = "General"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("CaseInfoNavDTID") = CaseInfoSection.Mother.ToString
        row("Description") = "Wife/Mother"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("CaseInfoNavDTID") = CaseInfoSection.Father.ToString
        row("Description") = "Husband/Father"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("CaseInfoNavDTID") = CaseInfoSection.Children.ToString
        row("Description") = "Children"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("CaseInfoNavDTID") = CaseInfoSection.Court.ToString
        row("Description") = "Court Info"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("CaseInfoNavDTID") = CaseInfoSection.Att.ToString
        row("Description") = "Your Firm"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("CaseInfoNavDTID") = CaseInfoSection.OppAtt.ToString
        row("Description") = "Opposing Attorney"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("CaseInfoNavDTID") = CaseInfoSection.Misc.ToString
        row("Description") = "Misc Parties"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("CaseInfoNavDTID") = CaseInfoSection.MiscValues.ToString
        row("Description") = "Misc Values"
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Same design as the case-info navigation list: the String IDs are FinancesSection member
    ''' names, seven rows in screen order. For example, Exps1 and Exps2 are shown as "Expense1" and
    ''' "Expense2".
    ''' </summary>
    Public Function GetFinancesNavData() As DataTable Implements IDataProvider.GetFinancesNavData

        Dim dt As New DataTable("FinancesNavDT")
        With dt
            .Columns.Add("FinancesNavDTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim row As DataRow
        row = dt.NewRow
        row("FinancesNavDTID") = FinancesSection.BasicInfo.ToString
        row("Description") = "Basic Info"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("FinancesNavDTID") = FinancesSection.Exps1.ToString
        row("Description") = "Expense1"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("FinancesNavDTID") = FinancesSection.Exps2.ToString
        row("Description") = "Expense2"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("FinancesNavDTID") = FinancesSection.Income.ToString
        row("Description") = "Gross Income"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("FinancesNavDTID") = FinancesSection.Assets.ToString
        row("Description") = "Assets"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("FinancesNavDTID") = FinancesSection.Debts.ToString
        row("Description") = "Debts"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("FinancesNavDTID") = FinancesSection.Statements.ToString
        row("Description") = "Statements"
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Five rows whose String IDs are WorksheetsSection member names and whose descriptions are
    ''' separate screen text.
    ''' </summary>
    Public Function GetChildSupportWorksheetsNavData() As DataTable Implements IDataProvider.GetChildSupportWorksheetsNavData

        Dim dt As New DataTable("ChildSupportWorksheetsNavDT")
        With dt
            .Columns.Add("ChildSupportWorksheetsNavDTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim row As DataRow
        row = dt.NewRow
        row("ChildSupportWorksheetsNavDTID") = WorksheetsSection.BasicInfo.ToString
        row("Description") = "Basic Info"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("ChildSupportWorksheetsNavDTID") = WorksheetsSection.Income.ToString
        row("Description") = "Income"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("ChildSupportWorksheetsNavDTID") = WorksheetsSection.Deductions.ToString
        row("Description") = "Deductions"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("ChildSupportWorksheetsNavDTID") = WorksheetsSection.ChildSuppWorksheet.ToString
        row("Description") = "Child(ren) Worksheet"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("ChildSupportWorksheetsNavDTID") = WorksheetsSection.SpousalWorksheet.ToString
        row("Description") = "Spousal Worksheet"
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Uses ALPartyType values as IDs. The "nothing chosen" row shows a single space, not an empty
    ''' string, and the parties show only one letter each.
    ''' </summary>
    Public Function GetTitleList() As DataTable Implements IDataProvider.GetTitleList

        Dim dt As New DataTable
        With dt
            .Columns.Add("TitleID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        Dim row As DataRow

        row = dt.NewRow
        row("TitleID") = ALPartyType.NONE_CHOSEN
        ' A single space, unlike the empty text that InsProvidedBy.NONE_CHOSEN gets in
        ' GetInsProvidedByList.
        row("Description") = " "
        dt.Rows.Add(row)

        row = dt.NewRow
        row("TitleID") = ALPartyType.Husband
        row("Description") = "H"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("TitleID") = ALPartyType.Wife
        row("Description") = "W"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("TitleID") = ALPartyType.Juvenile
        row("Description") = "J"
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Uses the PlaintiffIs enum for its IDs, with Husband first and no blank entry.
    ''' GetStatementsForList uses the same enum in the opposite order.
    ''' </summary>
    Public Function GetPetitioner_IsList() As DataTable Implements IDataProvider.GetPetitioner_IsList
        Dim cnst As String = "Petitioner_IsID"
        Dim dt As New DataTable
        With dt
            .Columns.Add(cnst, Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim row As DataRow
        row = dt.NewRow
        row(cnst) = PlaintiffIs.Husband
        row("Description") = "Husband/Father"
        dt.Rows.Add(row)

        row = dt.NewRow
        row(cnst) = PlaintiffIs.Wife
        row("Description") = "Wife/Mother"
        dt.Rows.Add(row)

        row = dt.NewRow
        row(cnst) = PlaintiffIs.Other
        row("Description") = "Other"
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Four rows from InsProvidedBy. The NONE_CHOSEN row comes first with empty text, so a bound
    ''' list can show "nothing chosen" at the top.
    ''' </summary>
    Public Function GetInsProvidedByList() As DataTable Implements IDataProvider.GetInsProvidedByList
        Dim cnst As String = "InsProID"
        Dim dt As New DataTable
        With dt
            .Columns.Add(cnst, Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim row As DataRow
        row = dt.NewRow
        row(cnst) = InsProvidedBy.NONE_CHOSEN
        row("Description") = ""
        dt.Rows.Add(row)

        row = dt.NewRow
        row(cnst) = InsProvidedBy.Husband
        row("Description") = "Husband/Father"
        dt.Rows.Add(row)

        row = dt.NewRow
        row(cnst) = InsProvidedBy.Wife
        row("Description") = "Wife/Mother"
        dt.Rows.Add(row)

        row = dt.NewRow
        row(cnst) = InsProvidedBy.Other
        row("Description") = "Other"
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Returns two rows for any party, and four when party is ChildParty.Atty. For example, Atty
    ''' gives Attorney, Other, Both and Other_All, in that order. The description column is spelled
    ''' in lower case here, as in the gender and race lists, so code that matches column names
    ''' case-sensitively must use that spelling.
    ''' </summary>
    Public Function GetChildResidesWithList(ByVal party As ChildParty) As DataTable Implements IDataProvider.GetChildResidesWithList

        Dim dt As New DataTable
        With dt
            .Columns.Add("ChildResidesWithID", Type.GetType("System.Int32"))
            .Columns.Add("description", Type.GetType("System.String"))
        End With
        Dim row As DataRow
        row = dt.NewRow
        row("ChildResidesWithID") = ChildResidesWith.Attorney
        row("description") = ChildResidesWith.Attorney.ToString
        dt.Rows.Add(row)

        row = dt.NewRow
        row("ChildResidesWithID") = ChildResidesWith.Other
        row("description") = ChildResidesWith.Other.ToString
        dt.Rows.Add(row)

        ' Only this value of party adds the extra rows; every other ChildParty value gets just the
        ' first two.
        If party = ChildParty.Atty Then
            row = dt.NewRow
            row("ChildResidesWithID") = ChildResidesWith.Both
            ' Literal text, so this row alone does not show the member name Both.
            row("description") = "Both parties"
            dt.Rows.Add(row)

            row = dt.NewRow
            row("ChildResidesWithID") = ChildResidesWith.Other_All
            row("description") = ChildResidesWith.Other_All.ToString
            dt.Rows.Add(row)
        End If

        Return dt
    End Function
    ''' <summary>
    ''' Two rows from the Gender enum with no blank entry. The column is named in lower case, as in
    ''' GetChildResidesWithList.
    ''' </summary>
    Public Function GetGenderList() As DataTable Implements IDataProvider.GetGenderList

        Dim dt As New DataTable
        With dt
            .Columns.Add("GenderID", Type.GetType("System.Int32"))
            .Columns.Add("description", Type.GetType("System.String"))
        End With
        Dim row As DataRow
        row = dt.NewRow
        row("GenderID") = Gender.Male
        row("description") = Gender.Male.ToString
        dt.Rows.Add(row)

        row = dt.NewRow
        row("GenderID") = Gender.Female
        row("description") = Gender.Female.ToString
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Literal IDs 1 to 5. Rows 1 and 4 use literal text, and the rest use RaceType member names,
    ''' so the stored ID does not depend on RaceType's numbers.
    ''' </summary>
    Public Function GetRaceList() As DataTable Implements IDataProvider.GetRaceList

        Dim dt As New DataTable
        With dt
            .Columns.Add("RaceID", Type.GetType("System.Int32"))
            .Columns.Add("description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "RaceID", 1, "African American")
        AddDataRow(dt, "RaceID", 2, RaceType.Caucasian.ToString)
        AddDataRow(dt, "RaceID", 3, RaceType.Asian.ToString)
        AddDataRow(dt, "RaceID", 4, "Eastern Indian")
        AddDataRow(dt, "RaceID", 5, RaceType.Other.ToString)

        Return dt
    End Function
    ''' <summary>
    ''' IDs and text come from YesNoBlankType. The Blank row comes last and shows empty text, so it
    ''' appears at the bottom rather than the top.
    ''' </summary>
    Public Function GetYesNoNoneList() As DataTable Implements IDataProvider.GetYesNoNoneList

        Dim dt As New DataTable
        With dt
            .Columns.Add("ColYesNoID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim row As DataRow
        row = dt.NewRow
        row("ColYesNoID") = YesNoBlankType.Yes
        row("Description") = YesNoBlankType.Yes.ToString
        dt.Rows.Add(row)

        row = dt.NewRow
        row("ColYesNoID") = YesNoBlankType.No
        row("Description") = YesNoBlankType.No.ToString
        dt.Rows.Add(row)

        row = dt.NewRow
        row("ColYesNoID") = YesNoBlankType.Blank
        row("Description") = ""
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Builds 12 rows. The blank row takes -1 so that 0 remains a real choice meaning none. Every
    ''' other row's text is its own number, for example ID 3 shows "3", so the range is 0 to 10.
    ''' </summary>
    Public Function GetNumOfDepList() As DataTable Implements IDataProvider.GetNumOfDepList

        Dim dt As New DataTable
        With dt
            .Columns.Add("NumOfDepID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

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
    ''' <summary>
    ''' Same layout as GetNumOfDepList, -1 blank then 0 to 10, but its ID column is named ChildID.
    ''' </summary>
    Public Function GetNumOfChildrenList() As DataTable Implements IDataProvider.GetNumOfChildrenList

        Dim dt As New DataTable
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
    ''' <summary>
    ''' Seven rows, 0 to 6, with no -1 blank row. It shares the ChildID column name with
    ''' GetNumOfChildrenList, so the same ID means the same count in both lists.
    ''' </summary>
    Public Function GetNumOfODDChildrenList() As DataTable Implements IDataProvider.GetNumOfODDChildrenList

        Dim dt As New DataTable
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
    ''' <summary>
    ''' Uses the same PlaintiffIs values as GetPetitioner_IsList, but Wife comes first and there is
    ''' no Other row, so only the two parties can be chosen.
    ''' </summary>
    Public Function GetStatementsForList() As DataTable Implements IDataProvider.GetStatementsForList
        Dim cnst As String = "StatementsForID"
        Dim dt As New DataTable
        With dt
            .Columns.Add(cnst, Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim row As DataRow
        row = dt.NewRow
        row(cnst) = PlaintiffIs.Wife
        row("Description") = "Wife/Mother"
        dt.Rows.Add(row)

        row = dt.NewRow
        row(cnst) = PlaintiffIs.Husband
        row("Description") = "Husband/Father"
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' The ID column is Int16, and each ID from AddDataRow is converted on assignment. There are 18
    ''' rows, and ID n carries the nth letter prefix, for example 10 is "(j)". The descriptions of
    ''' IDs 8 and 15 have a tab after the letter, not a space, which matters for any code that
    ''' matches or splits this text.
    ''' </summary>
    Public Function GetAssetCategoryList() As DataTable Implements IDataProvider.GetAssetCategoryList

        Dim dt As New DataTable
        With dt
            .Columns.Add("GroupID", Type.GetType("System.Int16"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "GroupID", 1, "(a) Cash")
        AddDataRow(dt, "GroupID", 2, "(b) Checking Accounts")
        AddDataRow(dt, "GroupID", 3, "(c) Savings Accounts")
        AddDataRow(dt, "GroupID", 4, "(d) Security Deposits/Earnest Money, etc.")
        AddDataRow(dt, "GroupID", 5, "(e) Other cash type accounts")
        AddDataRow(dt, "GroupID", 6, "(f) Securities – Bonds, Notes, Mortgages")
        AddDataRow(dt, "GroupID", 7, "(g) Securities – Stocks, Options and Commodity Contracts, Other")
        AddDataRow(dt, "GroupID", 8, "(h)	Securities – Broker’s Margin Accounts")
        AddDataRow(dt, "GroupID", 9, "(i) Loans to Others, Acct Receivables")
        AddDataRow(dt, "GroupID", 10, "(j) Value of Interest In Any Business")
        AddDataRow(dt, "GroupID", 11, "(k) Cash Surrender Value of Life Insurance")
        AddDataRow(dt, "GroupID", 12, "(l) Vehicles (auto, boat, plane, truck, camper, etc.")
        AddDataRow(dt, "GroupID", 13, "(m) Real Estate (real property, leaseholds, life estates, etc.")
        AddDataRow(dt, "GroupID", 14, "(n) Vested Interests in Trusts (pensions, profit sharing, legacies, etc.")
        AddDataRow(dt, "GroupID", 15, "(o)	Contingent Interests (stock options, interests subject to life estates, prospective inheritances, etc.")
        AddDataRow(dt, "GroupID", 16, "(p) Household Furnishings")
        AddDataRow(dt, "GroupID", 17, "(q) Jewelry, Art, Antiques, Precious Metals (if valued > $500)")
        AddDataRow(dt, "GroupID", 18, "(r) Other (tax shelter investments, collections, hobbies, judgments, causes of action, patents, trade marks, copyrights, items not itemized above)")

        Return dt
    End Function
    ''' <summary>
    ''' Int16 GroupID, like the asset list, with nine rows (a) to (i) on IDs 1 to 9. The ID 8 text
    ''' also has a tab after its letter. The asset and debt lists reuse the same ID numbers for
    ''' different categories, so a GroupID has meaning only together with the list it came from.
    ''' </summary>
    Public Function GetDebtCategoryList() As DataTable Implements IDataProvider.GetDebtCategoryList

        Dim dt As New DataTable
        With dt
            .Columns.Add("GroupID", Type.GetType("System.Int16"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "GroupID", 1, "(a) Accounts Payable")
        AddDataRow(dt, "GroupID", 2, "(b) Notes Payable")
        AddDataRow(dt, "GroupID", 3, "(c) Installment Accts Payable (security arrangements, chattel mortgages)")
        AddDataRow(dt, "GroupID", 4, "(d) Broker’s Margin Accounts")
        AddDataRow(dt, "GroupID", 5, "(e) Mortgage Payable on Real Estate")
        AddDataRow(dt, "GroupID", 6, "(f) Interest Payable")
        AddDataRow(dt, "GroupID", 7, "(g) Taxes Payable")
        AddDataRow(dt, "GroupID", 8, "(h)	Loan’s on Life Insurance Policies")
        AddDataRow(dt, "GroupID", 9, "(i) Other Liabilities")

        Return dt
    End Function
    ''' <summary>
    ''' Five literal IDs with no blank entry. GetTypeOfSecurity2List numbers its own entries from 1
    ''' as well, so an ID needs to be read with the list it came from.
    ''' </summary>
    Public Function GetTypeOfSecurityList() As DataTable Implements IDataProvider.GetTypeOfSecurityList

        Dim dt As New DataTable
        With dt
            .Columns.Add("TypeOfSecurityID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "TypeOfSecurityID", 1, "Bond")
        AddDataRow(dt, "TypeOfSecurityID", 2, "Note")
        AddDataRow(dt, "TypeOfSecurityID", 3, "CD")
        AddDataRow(dt, "TypeOfSecurityID", 4, "US Savings Bond")
        AddDataRow(dt, "TypeOfSecurityID", 5, "Bond fund")
        Return dt
    End Function
    Public Function GetTypeOfSecurity2List() As DataTable Implements IDataProvider.GetTypeOfSecurity2List

        Dim dt As New DataTable
        With dt
            .Columns.Add("TypeOfSecurity2ID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "TypeOfSecurity2ID", 1, "Stock")
        AddDataRow(dt, "TypeOfSecurity2ID", 2, "Stock Option")
        AddDataRow(dt, "TypeOfSecurity2ID", 3, "Mutual Fund")
        Return dt
    End Function
    ''' <summary>
    ''' Five vehicle kinds numbered 1 to 5, with no blank row.
    ''' </summary>
    Public Function GetTypeOfVehicles() As DataTable Implements IDataProvider.GetTypeOfVehicles

        Dim dt As New DataTable
        With dt
            .Columns.Add("TypeOfVehiclesID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "TypeOfVehiclesID", 1, "Auto")
        AddDataRow(dt, "TypeOfVehiclesID", 2, "Boat")
        AddDataRow(dt, "TypeOfVehiclesID", 3, "Plane")
        AddDataRow(dt, "TypeOfVehiclesID", 4, "Truck")
        AddDataRow(dt, "TypeOfVehiclesID", 5, "Camper")

        Return dt
    End Function
    ''' <summary>
    ''' IDs come from ALStatusType, and the NONE_CHOSEN row shows a single space, as in
    ''' GetTitleList.
    ''' </summary>
    Public Function GetStatusList() As DataTable Implements IDataProvider.GetStatusList

        Dim dt As New DataTable
        With dt
            .Columns.Add("StatusID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        Dim row As DataRow

        row = dt.NewRow
        row("StatusID") = ALStatusType.NONE_CHOSEN
        row("Description") = " "
        dt.Rows.Add(row)

        row = dt.NewRow
        row("StatusID") = ALStatusType.Estimated
        row("Description") = "Estimated"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("StatusID") = ALStatusType.Unknown
        row("Description") = "Unknown"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("StatusID") = ALStatusType.TBD
        row("Description") = "TBD"
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Two rows whose IDs come from DistributionType, so the stored numbers follow that enum.
    ''' </summary>
    Public Function GetDistributionOptionList() As DataTable Implements IDataProvider.GetDistributionOptionList

        Dim dt As New DataTable
        With dt
            .Columns.Add("DistributionOptionID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim row As DataRow

        row = dt.NewRow
        row("DistributionOptionID") = DistributionType.Amount
        row("Description") = "Amount"
        dt.Rows.Add(row)

        row = dt.NewRow
        row("DistributionOptionID") = DistributionType.Percent
        row("Description") = "Percent"
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Literal IDs 1 to 4. "Partnership" and "Other" also appear in GetNatureOfBusinessList under
    ''' different IDs, 1 and 5 there against 2 and 4 here.
    ''' </summary>
    Public Function GetBusinessTypeList() As DataTable Implements IDataProvider.GetBusinessTypeList
        Dim dt As New DataTable
        With dt
            .Columns.Add("BusinessTypeID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "BusinessTypeID", 1, "Corporate")
        AddDataRow(dt, "BusinessTypeID", 2, "Partnership")
        AddDataRow(dt, "BusinessTypeID", 3, "Sole proprietorship")
        AddDataRow(dt, "BusinessTypeID", 4, "Other")

        Return dt
    End Function
    ''' <summary>
    ''' Each row's text is the LocalityType member name followed by " of", for example "City of".
    ''' The IDs are literals and do not come from the enum.
    ''' </summary>
    Public Function GetLocalityList() As DataTable Implements IDataProvider.GetLocalityList
        Dim dt As New DataTable
        With dt
            .Columns.Add("LocalityID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "LocalityID", 1, LocalityType.Village.ToString & " of")
        AddDataRow(dt, "LocalityID", 2, LocalityType.City.ToString & " of")
        AddDataRow(dt, "LocalityID", 3, LocalityType.Town.ToString & " of")

        Return dt
    End Function
    ''' <summary>
    ''' Uses PlaintiffType, which is a different enum from the PlaintiffIs used by the petitioner
    ''' and statements lists, and has only two rows.
    ''' </summary>
    Public Function GetPlaintiff_IsList() As DataTable Implements IDataProvider.GetPlaintiff_IsList
        Dim cnst As String = "Plaintiff_IsID"
        Dim dt As New DataTable
        With dt
            .Columns.Add(cnst, Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim row As DataRow

        row = dt.NewRow
        row(cnst) = PlaintiffType.Husband
        row("Description") = "Husband"
        dt.Rows.Add(row)

        row = dt.NewRow
        row(cnst) = PlaintiffType.Wife
        row("Description") = "Wife"
        dt.Rows.Add(row)

        Return dt
    End Function
    ''' <summary>
    ''' Six pay frequencies numbered 1 to 6 from shortest to longest, with no blank row.
    ''' </summary>
    Public Function GetPayPeriodList() As DataTable Implements IDataProvider.GetPayPeriodList

        Dim dt As New DataTable

        With dt
            .Columns.Add("PayPeriodID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "PayPeriodID", 1, "Weekly")
        AddDataRow(dt, "PayPeriodID", 2, "Bi-weekly")
        AddDataRow(dt, "PayPeriodID", 3, "Semi-monthly")
        AddDataRow(dt, "PayPeriodID", 4, "Monthly")
        AddDataRow(dt, "PayPeriodID", 5, "Quarterly")
        AddDataRow(dt, "PayPeriodID", 6, "Annually")

        Return dt
    End Function
    ''' <summary>
    ''' The blank row with ID 0 is added last, so it appears at the bottom of the list instead of
    ''' the top as in most other lists.
    ''' </summary>
    Public Function GetTaxApplicationTypeList() As DataTable Implements IDataProvider.GetTaxApplicationTypeList
        Dim dt As New DataTable

        With dt
            .Columns.Add("TaxApplicationTypeID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "TaxApplicationTypeID", 1, "Taxable")
        AddDataRow(dt, "TaxApplicationTypeID", 2, "Non-Taxable")
        AddDataRow(dt, "TaxApplicationTypeID", 3, "Mixed")
        AddDataRow(dt, "TaxApplicationTypeID", 0, " ")

        Return dt
    End Function
    ''' <summary>
    ''' The numbering is literal: 0 is Yes, 1 is No and 2 is a single-space blank. It is not taken
    ''' from YesNoType or YesNoBlankType, so an ID from this list should not be assumed to match
    ''' theirs.
    ''' </summary>
    Public Function GetYesNoNAList() As DataTable Implements IDataProvider.GetYesNoNAList
        Dim dt As New DataTable

        With dt
            .Columns.Add("YesNoNAID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(dt, "YesNoNAID", 0, "Yes")
        AddDataRow(dt, "YesNoNAID", 1, "No")
        AddDataRow(dt, "YesNoNAID", 2, " ")

        Return dt
    End Function
    ''' <summary>
    ''' Literal IDs 1 to 5, with no blank row.
    ''' </summary>
    Public Function GetNatureOfBusinessList() As DataTable Implements IDataProvider.GetNatureOfBusinessList
        Dim dt As New DataTable

        With dt
            .Columns.Add("NatureOfBusinessID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(dt, "NatureOfBusinessID", 1, "Partnership")
        AddDataRow(dt, "NatureOfBusinessID", 2, "Joint Venture")
        AddDataRow(dt, "NatureOfBusinessID", 3, "Profession")
        AddDataRow(dt, "NatureOfBusinessID", 4, "Closed Corporation")
        AddDataRow(dt, "NatureOfBusinessID", 5, "Other")

        Return dt
    End Function
    ''' <summary>
    ''' Appends one row holding the given ID and Description to DT. The tables built here have no
    ''' primary key or unique constraint, so a repeated ID is accepted and simply adds another row.
    ''' </summary>
    Private Sub AddDataRow(ByVal DT As DataTable, ByVal IDName As String, ByVal ID As Integer, ByVal Description As String)
        Dim row As DataRow
        ' NewRow only creates a row with the table's columns. The row does not belong to the table
        ' until Rows.Add runs.
        row = DT.NewRow
        ' The ID columns are Integer, as the values the screens bind them to (the categories'
        ' GroupID is Int16: an ID outside -32768 to 32767 fails there on this assignment).
        row(IDName) = ID
        ' The race list's column is named "description", and this assignment still finds it
        ' because DataTable column-name lookup falls back to a case-insensitive match when no
        ' exact match exists.
        row("Description") = Description
        ' Rows.Add appends at the end, which is what keeps each list in the order of the calls.
        DT.Rows.Add(row)
    End Sub
#End Region
End Class
