' Supplies a host plugin framework with the data that a support-calculation front end reads: small
' lookup tables built in memory, plus a few queries run through a database server that the host
' injects. Assigning DbServer wires everything up. The setter stores the server and builds a fresh
' CaseManager on it, so CaseManager and the queries all depend on that assignment happening first.
' Each Int32 list method builds a new two-column DataTable per call, an integer ID plus a
' Description, adding rows in the order a consumer will enumerate them; several of these share the
' AddDataRow helper. The navigation-data methods differ: they return named tables whose ID column
' is a String holding an enum member name.
Imports ElbeZa.Plugin
Imports ElbeZa.Data
Imports ElbeZa.SupportAZ.Common
Imports ElbeZa.SupportAZ.BO

''' <summary>
''' Gets its lifecycle from Plugin and exposes its data through IDataProvider. Every public member
''' apart from the three lifecycle overrides implements an interface member.
''' </summary>
Public Class DataProvider
    Inherits Plugin
    Implements IDataProvider

    ''' <summary>
    ''' Only the DbServer setter assigns this, and all database access below goes through it. It
    ''' stays Nothing until the host assigns a server.
    ''' </summary>
    Private Server_ As IDataServer
    ''' <summary>
    ''' Replaced on every DbServer assignment. A reference a caller obtained earlier from
    ''' CaseManager() keeps pointing at the object that was built on the previous server.
    ''' </summary>
    Private CaseManagerBO_ As CaseManager

    ''' <summary>
    ''' Starts False and is changed only when a caller writes UserChangedData. No logic in this
    ''' class reads it.
    ''' </summary>
    Private mbUserChangedData As Boolean = False
    ''' <summary>
    ''' Starts False and is changed only by writes to IsAppActive. Like the flag above, it is held
    ''' for callers and not consulted here.
    ''' </summary>
    Private mbAppActive As Boolean = False

    ''' <summary>
    ''' All three lifecycle hooks ignore their argument and return 0 without doing any work. The
    ''' provider's real setup happens in the DbServer setter instead.
    ''' </summary>
    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        Return 0
    End Function

    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        Return 0
    End Function

    ''' <summary>
    ''' Stopping does not clear Server_ or the case manager. Both stay referenced until DbServer is
    ''' assigned again.
    ''' </summary>
    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
        Return 0
    End Function

    ''' <summary>
    ''' Setting this property is the initialisation step for the whole provider. Reading it returns
    ''' whatever server was last assigned, or Nothing if none was.
    ''' </summary>
    Property DbServer() As IDataServer Implements IDataProvider.DbServer
        Get
            Return Server_
        End Get
        Set(ByVal value As IDataServer)
            ' Stored first, so the case manager constructed next receives the same server that
            ' later queries use.
            Server_ = value
            '************************************************
            '**** create all instances here 
            '************************************************
            CaseManagerBO_ = New CaseManager(Server_)
            ' CreateNew runs immediately after construction. The object that CaseManager() hands
            ' out has therefore already been through it by the time the setter returns.
            CaseManagerBO_.CreateNew()
        End Set
    End Property

    Public Property UserChangedData() As Boolean Implements IDataProvider.UserChangedData
        Get
            Return mbUserChangedData
        End Get
        Set(ByVal value As Boolean)
            mbUserChangedData = value
        End Set
    End Property

    Public Property IsAppActive() As Boolean Implements IDataProvider.IsAppActive
        Get
            Return mbAppActive
        End Get
        Set(ByVal value As Boolean)
            mbAppActive = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing until DbServer has been assigned, because the field is only created in that
    ''' setter.
    ''' </summary>
    Public Function CaseManager() As CaseManager Implements IDataProvider.CaseManager
        Return CaseManagerBO_
    End Function

    ''' <summary>
    ''' Reads the schema version number from the DatabaseVersion table so callers can compare it
    ''' with the version they expect.
    ''' </summary>
    Public Function GetDbVersion() As Integer Implements IDataProvider.GetDbVersion
        '*************** Get Db Versions ...
        Dim DT As DataTable
        Dim sql As String = "select Version From DatabaseVersion"
        Dim DS As DataSet
        ' DbServer must be assigned before this call. Unlike the document-field queries further
        ' down, this method has no Nothing check around the server.
        DS = Server_.ExecuteQuery(sql)
        DT = DS.Tables(0)
        ' Exactly one row is accepted. An empty table and a table with several rows both fall
        ' through to -1, so -1 means no single version could be read.
        If DT.Rows.Count = 1 Then
            ' CInt converts whichever numeric type the provider returns for the column. A DBNull
            ' value makes CInt throw rather than produce -1.
            Return CInt(DT.Rows(0)("Version"))
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Attorney roles in the order petitioner, respondent, mediator. There is no blank row, so
    ''' every entry names a real role.
    ''' </summary>
    Public Function GetAttorneyForList() As DataTable Implements IDataProvider.GetAttorneyForList
        Dim retDT As DataTable = New DataTable
        ' The columns are typed explicitly so the enum values assigned below are stored as Int32
        ' numbers rather than as enum objects.
        With retDT
            .Columns.Add("AttorneyForID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        Dim newRow As DataRow
        newRow = retDT.NewRow()
        ' Assigning an enum member to the Int32 column stores its underlying number, the value a
        ' bound integer property receives.
        newRow("AttorneyForID") = AttForType.Petitioner
        newRow("Description") = "Petitioner"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("AttorneyForID") = AttForType.Respondent
        newRow("Description") = "Respondent"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("AttorneyForID") = AttForType.Mediator
        newRow("Description") = "Mediator"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    Public Function GetObligorList() As DataTable Implements IDataProvider.GetObligorList
        '*** ObligorID,	Description
        '*** 1	 , 		
        '*** 2	 , Petitioner	-Default
        '*** 3	 , Respondent	
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("ObligorID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        Dim newRow As DataRow
        newRow = retDT.NewRow()
        ' The None member leads with an empty description, giving an unselected choice ahead of
        ' the two parties.
        newRow("ObligorID") = ObligorType.None
        newRow("Description") = ""
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("ObligorID") = ObligorType.Petitioner
        newRow("Description") = "Petitioner"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("ObligorID") = ObligorType.Respondent
        newRow("Description") = "Respondent"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    ''' <summary>
    ''' County IDs are literals rather than enum members, and 3 is not used, so a row's ID is not
    ''' its position. Cochise carries ID 4 but is the third row. Look rows up by CountyID, not by
    ''' index.
    ''' </summary>
    Public Function GetCountyList() As DataTable Implements IDataProvider.GetCountyList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("CountyID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        ' ID 1 with no text is the blank choice at the top of the list.
        AddDataRow(retDT, "CountyID", 1, "")
        AddDataRow(retDT, "CountyID", 2, "Apache")
        AddDataRow(retDT, "CountyID", 4, "Cochise")
        AddDataRow(retDT, "CountyID", 5, "Coconino")
        AddDataRow(retDT, "CountyID", 6, "Gila")
        AddDataRow(retDT, "CountyID", 7, "Graham")
        AddDataRow(retDT, "CountyID", 8, "Greenlee")
        AddDataRow(retDT, "CountyID", 9, "La Paz")
        AddDataRow(retDT, "CountyID", 10, "Maricopa")
        AddDataRow(retDT, "CountyID", 11, "Mohave")
        AddDataRow(retDT, "CountyID", 12, "Navajo")
        AddDataRow(retDT, "CountyID", 13, "Pima")
        AddDataRow(retDT, "CountyID", 14, "Pinal")
        AddDataRow(retDT, "CountyID", 15, "Santa Cruz")
        AddDataRow(retDT, "CountyID", 16, "Yavapai")
        AddDataRow(retDT, "CountyID", 17, "Yuma")
        Return retDT
    End Function

    ''' <summary>
    ''' ID 1 is the blank row, followed by states and territories alphabetically. IDs run without
    ''' gaps from 2 to 57, so each named entry's ID is its 1-based position among the names plus
    ''' one: Alabama is 1st and ID 2, Wyoming is 56th and ID 57.
    ''' </summary>
    Public Function GetStateList() As DataTable Implements IDataProvider.GetStateList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("StateID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(retDT, "StateID", 1, "")
        AddDataRow(retDT, "StateID", 2, "Alabama")
        AddDataRow(retDT, "StateID", 3, "Alaska")
        AddDataRow(retDT, "StateID", 4, "American Samoa")
        AddDataRow(retDT, "StateID", 5, "Arizona")
        AddDataRow(retDT, "StateID", 6, "Arkansas")
        AddDataRow(retDT, "StateID", 7, "California")
        AddDataRow(retDT, "StateID", 8, "Colorado")
        AddDataRow(retDT, "StateID", 9, "Connecticut")
        AddDataRow(retDT, "StateID", 10, "Delaware")
        AddDataRow(retDT, "StateID", 11, "District Of Columbia")
        AddDataRow(retDT, "StateID", 12, "Florida")
        AddDataRow(retDT, "StateID", 13, "Georgia")
        AddDataRow(retDT, "StateID", 14, "Guam")
        AddDataRow(retDT, "StateID", 15, "Hawaii")
        AddDataRow(retDT, "StateID", 16, "Idaho")
        AddDataRow(retDT, "StateID", 17, "Illinois")
        AddDataRow(retDT, "StateID", 18, "Indiana")
        AddDataRow(retDT, "StateID", 19, "Iowa")
        AddDataRow(retDT, "StateID", 20, "Kansas")
        AddDataRow(retDT, "StateID", 21, "Kentucky")
        AddDataRow(retDT, "StateID", 22, "Louisiana")
        AddDataRow(retDT, "StateID", 23, "Maine")
        AddDataRow(retDT, "StateID", 24, "Maryland")
        AddDataRow(retDT, "StateID", 25, "Massachusetts")
        AddDataRow(retDT, "StateID", 26, "Michigan")
        AddDataRow(retDT, "StateID", 27, "Minnesota")
        AddDataRow(retDT, "StateID", 28, "Mississippi")
        AddDataRow(retDT, "StateID", 29, "Missouri")
        AddDataRow(retDT, "StateID", 30, "Montana")
        AddDataRow(retDT, "StateID", 31, "Nebraska")
        AddDataRow(retDT, "StateID", 32, "Nevada")
        AddDataRow(retDT, "StateID", 33, "New Hampshire")
        AddDataRow(retDT, "StateID", 34, "New Jersey")
        AddDataRow(retDT, "StateID", 35, "New Mexico")
        AddDataRow(retDT, "StateID", 36, "New York")
        AddDataRow(retDT, "StateID", 37, "North Carolina")
        AddDataRow(retDT, "StateID", 38, "North Dakota")
        ' This description ends with a space. An exact string comparison against it must include
        ' that trailing space.
        AddDataRow(retDT, "StateID", 39, "Northern Marianas Islands ")
        AddDataRow(retDT, "StateID", 40, "Ohio")
        AddDataRow(retDT, "StateID", 41, "Oklahoma")
        AddDataRow(retDT, "StateID", 42, "Oregon")
        AddDataRow(retDT, "StateID", 43, "Pennsylvania")
        AddDataRow(retDT, "StateID", 44, "Puerto Rico")
        AddDataRow(retDT, "StateID", 45, "Rhode Island")
        AddDataRow(retDT, "StateID", 46, "South Carolina")
        AddDataRow(retDT, "StateID", 47, "South Dakota")
        AddDataRow(retDT, "StateID", 48, "Tennessee")
        AddDataRow(retDT, "StateID", 49, "Texas")
        AddDataRow(retDT, "StateID", 50, "Utah")
        AddDataRow(retDT, "StateID", 51, "Vermont")
        AddDataRow(retDT, "StateID", 52, "Virginia")
        AddDataRow(retDT, "StateID", 53, "Virgin Islands")
        AddDataRow(retDT, "StateID", 54, "Washington")
        AddDataRow(retDT, "StateID", 55, "West Virginia")
        AddDataRow(retDT, "StateID", 56, "Wisconsin")
        AddDataRow(retDT, "StateID", 57, "Wyoming")
        Return retDT
    End Function

    ''' <summary>
    ''' The descriptions come from Enum.ToString, so the text is exactly the member names "No" and
    ''' "Yes". Renaming a member changes what is displayed, and No is listed before Yes.
    ''' </summary>
    Public Function GetYesNoList() As DataTable Implements IDataProvider.GetYesNoList
        '*** ID, Description
        '*** 0, No
        '*** 1, Yes
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("ID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        Dim newRow As DataRow
        newRow = retDT.NewRow()
        newRow("ID") = YesNoType.No
        newRow("Description") = YesNoType.No.ToString()
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("ID") = YesNoType.Yes
        newRow("Description") = YesNoType.Yes.ToString()
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    Public Function GetYesNoUnknownNAType() As DataTable Implements IDataProvider.GetYesNoUnknownNAType
        '*** ID, Description
        '*** 1, -
        '*** 2, No
        '*** 3, Unknown
        '*** 4, N/A
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("ID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        Dim newRow As DataRow
        newRow = retDT.NewRow()
        ' Empty leads the list with no text, serving as the unselected choice before the three
        ' answers.
        newRow("ID") = YesNoUnknownNAType.Empty
        newRow("Description") = ""
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("ID") = YesNoUnknownNAType.No
        newRow("Description") = YesNoType.Yes.ToString()
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("ID") = YesNoUnknownNAType.Unknown
        ' ToString yields the member name, so this row reads "Unknown".
        newRow("Description") = YesNoUnknownNAType.Unknown.ToString()
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("ID") = YesNoUnknownNAType.NA
        ' The member name "NA" is used as the text, so it appears without a slash.
        newRow("Description") = YesNoUnknownNAType.NA.ToString()
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    ''' <summary>
    ''' Navigation entries for the case-information screens, in display order. The table is named,
    ''' and its ID column holds the CaseInfoSection member name as text, for example
    ''' "WifeMotherInfo". A caller can turn the ID back into a section with [Enum].Parse instead of
    ''' casting an integer.
    ''' </summary>
    Public Function GetCaseInfoNavData() As DataTable Implements IDataProvider.GetCaseInfoNavData
        '*** CaseInfoNavDTID, Description
        '*** General
        '*** Wife/Mother
        '*** Husband/Father
        '*** Children
        '*** Court Info
        '*** Your Firm
        '*** Opposing Attorney
        '*** Misc Parties
        '*** Misc Values
        Dim retDT As DataTable = New DataTable("CaseInfoNavDT")
        Dim newRow As DataRow
        With retDT
            ' The ID column is String, not Int32, because the IDs are enum names. They are
            ' unaffected if the enum's numbers change, but they change if a member is renamed.
            .Columns.Add("CaseInfoNavDTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        newRow = retDT.NewRow()
        ' The stored ID and the displayed description are independent. Here they match, but for
        ' WifeMotherInfo the ID is the member name while the text is "Wife/Mother".
        newRow("CaseInfoNavDTID") = CaseInfoSection.General.ToString()
        newRow("Description") = "General"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("CaseInfoNavDTID") = CaseInfoSection.WifeMotherInfo.ToString()
        newRow("Description") = "Wife/Mother"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("CaseInfoNavDTID") = CaseInfoSection.HusbandFatherInfo.ToString()
        newRow("Description") = "Husband/Father"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("CaseInfoNavDTID") = CaseInfoSection.Children.ToString()
        newRow("Description") = "Children"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("CaseInfoNavDTID") = CaseInfoSection.CourtInfo.ToString()
        newRow("Description") = "Court Info"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("CaseInfoNavDTID") = CaseInfoSection.YourFirm.ToString()
        newRow("Description") = "Your Firm"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("CaseInfoNavDTID") = CaseInfoSection.OpposingAttorney.ToString()
        newRow("Description") = "Opposing Attorney"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("CaseInfoNavDTID") = CaseInfoSection.MiscParties.ToString()
        newRow("Description") = "Misc Parties"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("CaseInfoNavDTID") = CaseInfoSection.MiscValues.ToString()
        newRow("Description") = "Misc Values"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    ''' <summary>
    ''' Seven finance sections, from general information through debts, stored in the same
    ''' name-as-ID form as the case-information navigation.
    ''' </summary>
    Public Function GetFinancesNavData() As DataTable Implements IDataProvider.GetFinancesNavData
        '*** FinancesNavDTID, Description     
        '*** General Info                     
        '*** Employment                       
        '*** Income                            1
        '*** Children's Expenses               2
        '*** Expenses                          3
        '*** Assets                            4
        '*** Debts                             5
        Dim retDT As DataTable = New DataTable("FinancesNavDT")
        Dim newRow As DataRow
        With retDT
            ' Consumers read this table by the FinancesNavDTID column name. The support-orders
            ' table below uses the same name.
            .Columns.Add("FinancesNavDTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        newRow = retDT.NewRow()
        newRow("FinancesNavDTID") = FinancesSection.GeneralInfo.ToString()
        newRow("Description") = "General Info"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("FinancesNavDTID") = FinancesSection.Employment.ToString()
        newRow("Description") = "Employment"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("FinancesNavDTID") = FinancesSection.Income.ToString()
        newRow("Description") = "Income"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("FinancesNavDTID") = FinancesSection.ChildExpenses.ToString()
        newRow("Description") = "Children's Expenses"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("FinancesNavDTID") = FinancesSection.Expenses.ToString()
        newRow("Description") = "Expenses"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("FinancesNavDTID") = FinancesSection.Assets.ToString()
        newRow("Description") = "Assets"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("FinancesNavDTID") = FinancesSection.Debts.ToString()
        newRow("Description") = "Debts"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    ''' <summary>
    ''' The table is named SupportOrdersNavDT but reuses the FinancesNavDTID column name. Code that
    ''' reads rows through that column name therefore works on this table and on the finances table
    ''' alike.
    ''' </summary>
    Public Function GetSupportOrdersNavData() As DataTable Implements IDataProvider.GetSupportOrdersNavData
        '*** FinancesNavDTID, Description     
        '*** Support Order
        '*** Support Modification
        Dim retDT As DataTable = New DataTable("SupportOrdersNavDT")
        Dim newRow As DataRow
        With retDT
            .Columns.Add("FinancesNavDTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        newRow = retDT.NewRow()
        ' The ID is the SupportOrderSection member name. The two rows give the order first and the
        ' modification second.
        newRow("FinancesNavDTID") = SupportOrderSection.SupportOrder.ToString()
        newRow("Description") = "Support Order"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("FinancesNavDTID") = SupportOrderSection.SupportModification.ToString()
        newRow("Description") = "Support Modification"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    ''' <summary>
    ''' Three worksheet steps in the order basic information, income, worksheet. The table is named
    ''' and the IDs are the WorksheetsSection member names as text.
    ''' </summary>
    Public Function GetChildSupportWorksheetsNavData() As DataTable Implements IDataProvider.GetChildSupportWorksheetsNavData
        '*** ChildSupportWorksheetsNavDTID, Description
        '*** Basic Info
        '*** Income      
        '*** Main Worksheet
        Dim retDT As DataTable = New DataTable("ChildSupportWorksheetsNavDT")
        Dim newRow As DataRow
        With retDT
            .Columns.Add("ChildSupportWorksheetsNavDTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        newRow = retDT.NewRow()
        newRow("ChildSupportWorksheetsNavDTID") = WorksheetsSection.BasicInfo.ToString()
        newRow("Description") = "Basic Info"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("ChildSupportWorksheetsNavDTID") = WorksheetsSection.Income.ToString()
        newRow("Description") = "Income"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        ' The ID is the member name "Worksheet" while the text reads "Main Worksheet". Only the ID
        ' should be used to identify the section.
        newRow("ChildSupportWorksheetsNavDTID") = WorksheetsSection.Worksheet.ToString()
        newRow("Description") = "Main Worksheet"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    ''' <summary>
    ''' Locality prefixes with literal IDs 1 to 3. There is no blank row, so one of the three is
    ''' always the value.
    ''' </summary>
    Public Function GetLocalityList() As DataTable Implements IDataProvider.GetLocalityList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("LocalityID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(retDT, "LocalityID", 1, "City of")
        AddDataRow(retDT, "LocalityID", 2, "Town of")
        AddDataRow(retDT, "LocalityID", 3, "Village of")
        Return retDT
    End Function

    ''' <summary>
    ''' Relationship options led by None with no text, followed by eight named relations. All IDs
    ''' are RelationshipType numbers.
    ''' </summary>
    Public Function GetRelationshipList() As DataTable Implements IDataProvider.GetRelationshipList
        Dim retDT As DataTable = New DataTable
        Dim newRow As DataRow
        With retDT
            .Columns.Add("RelationshipID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        newRow = retDT.NewRow()
        newRow("RelationshipID") = RelationshipType.None
        newRow("Description") = ""
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("RelationshipID") = RelationshipType.Self
        newRow("Description") = "Self"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("RelationshipID") = RelationshipType.Spouse
        newRow("Description") = "Spouse"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("RelationshipID") = RelationshipType.Children
        newRow("Description") = "Children"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("RelationshipID") = RelationshipType.Brother
        newRow("Description") = "Brother"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("RelationshipID") = RelationshipType.Sister
        newRow("Description") = "Sister"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("RelationshipID") = RelationshipType.Mother
        newRow("Description") = "Mother"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("RelationshipID") = RelationshipType.Father
        newRow("Description") = "Father"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("RelationshipID") = RelationshipType.Friend
        newRow("Description") = "Friend"
        retDT.Rows.Add(newRow)

        Return retDT
    End Function

    ''' <summary>
    ''' Single-letter ownership titles taken from ALPartyType: none, husband, wife, joint.
    ''' </summary>
    Public Function GetTitleList() As DataTable Implements IDataProvider.GetTitleList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("TitleID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        Dim newRow As DataRow
        newRow = retDT.NewRow()
        newRow("TitleID") = ALPartyType.None
        ' The blank row's text is a single space. GetStatusList and GetYesNoNoneList do the same,
        ' while most other lists here use an empty description.
        newRow("Description") = " "
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("TitleID") = ALPartyType.Husband
        newRow("Description") = "H"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("TitleID") = ALPartyType.Wife
        newRow("Description") = "W"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("TitleID") = ALPartyType.Joint
        newRow("Description") = "J"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    Public Function GetPetitioner_IsList() As DataTable Implements IDataProvider.GetPetitioner_IsList
        ' The ID column name is held in one variable, so the column definition and every row
        ' assignment use the same name.
        Dim str As String = "Petitioner_IsID"
        Dim retDT As DataTable = New DataTable
        Dim newRow As DataRow
        With retDT
            .Columns.Add(str, Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        newRow = retDT.NewRow()
        ' The value is a PetitionerIs number; the descriptions carry both role names, for example
        ' "Husband/Father".
        newRow(str) = PetitionerIs.Husband
        newRow("Description") = "Husband/Father"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow(str) = PetitionerIs.Wife
        newRow("Description") = "Wife/Mother"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow(str) = PetitionerIs.Other
        newRow("Description") = "Other"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    ''' <summary>
    ''' Who a child lives with. The rows offered depend on which party the list is for.
    ''' </summary>
    Public Function GetChildResidesWithList(ByVal party As ChildParty) As DataTable Implements IDataProvider.GetChildResidesWithList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("ChildResidesWithID", Type.GetType("System.Int32"))
            ' This list names its text column in lowercase, as the gender and race lists also do.
            ' Row assignments in this method use the same lowercase name.
            .Columns.Add("description", Type.GetType("System.String"))
        End With
        Dim newRow As DataRow
        ' 1 wife
        newRow = retDT.NewRow()
        newRow("ChildResidesWithID") = ChildResidesWith.Wife
        ' The text is the enum member name, so "Wife" and "Dad" appear exactly as spelled in
        ' ChildResidesWith.
        newRow("description") = ChildResidesWith.Wife.ToString()
        retDT.Rows.Add(newRow)
        ' 2 dad
        newRow = retDT.NewRow()
        newRow("ChildResidesWithID") = ChildResidesWith.Dad
        newRow("description") = ChildResidesWith.Dad.ToString()
        retDT.Rows.Add(newRow)

        ' Only ChildParty.Child gets the Both and Other choices. For any other party value the
        ' table holds just the two parents: two rows instead of four.
        If party = ChildParty.Child Then
            ' 3 both
            newRow = retDT.NewRow()
            newRow("ChildResidesWithID") = ChildResidesWith.Both
            ' This text is a literal rather than Both.ToString(), so the display reads "Both
            ' Parties" and not the member name.
            newRow("description") = "Both Parties"
            retDT.Rows.Add(newRow)
            ' 4 other
            newRow = retDT.NewRow()
            newRow("ChildResidesWithID") = ChildResidesWith.Other
            newRow("description") = ChildResidesWith.Other.ToString()
            retDT.Rows.Add(newRow)
        End If

        Return retDT
    End Function

    ''' <summary>
    ''' Two rows, Male then Female. Each row stores the Gender number and uses the member name as
    ''' its text.
    ''' </summary>
    Public Function GetGenderList() As DataTable Implements IDataProvider.GetGenderList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("GenderID", Type.GetType("System.Int32"))
            .Columns.Add("description", Type.GetType("System.String"))
        End With
        Dim newRow As DataRow
        newRow = retDT.NewRow()
        newRow("GenderID") = Gender.Male
        newRow("description") = Gender.Male.ToString()
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("GenderID") = Gender.Female
        newRow("description") = Gender.Female.ToString()
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    Public Function GetResidenceOccupiedList() As DataTable Implements IDataProvider.GetResidenceOccupiedList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("ResidenceOccupiedID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        ' The IDs here are literal integers 0 to 4, not ResidenceOccupiedType values. The text
        ' comes from the enum's member names, so ByRenter is displayed as "ByRenter" with no
        ' space. ID 0 is the blank row.
        AddDataRow(retDT, "ResidenceOccupiedID", 0, "")
        AddDataRow(retDT, "ResidenceOccupiedID", 1, ResidenceOccupiedType.ByRenter.ToString())
        AddDataRow(retDT, "ResidenceOccupiedID", 2, ResidenceOccupiedType.ByOwner.ToString())
        AddDataRow(retDT, "ResidenceOccupiedID", 3, ResidenceOccupiedType.Vacant.ToString())
        AddDataRow(retDT, "ResidenceOccupiedID", 4, ResidenceOccupiedType.Other.ToString())
        Return retDT
    End Function

    ''' <summary>
    ''' The column is declared as lowercase "description", while AddDataRow writes "Description".
    ''' The write still lands here because DataTable falls back to a case-insensitive column-name
    ''' match.
    ''' </summary>
    Public Function GetRaceList() As DataTable Implements IDataProvider.GetRaceList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("RaceID", Type.GetType("System.Int32"))
            .Columns.Add("description", Type.GetType("System.String"))
        End With

        AddDataRow(retDT, "RaceID", 1, "African American")
        ' Enum.ToString keeps the underscore, so this row reads "American_Indian". Rows 1 and 4
        ' use literal text instead.
        AddDataRow(retDT, "RaceID", 2, RaceType.American_Indian.ToString())
        AddDataRow(retDT, "RaceID", 3, RaceType.Asian.ToString())
        AddDataRow(retDT, "RaceID", 4, "Eastern Indian")
        AddDataRow(retDT, "RaceID", 5, RaceType.Hispanic.ToString())
        Return retDT
    End Function

    ''' <summary>
    ''' Calendar years listed newest first. Each ID is a CalYearType member, and its text is a
    ''' literal typed alongside it, so the two must be kept in step by hand.
    ''' </summary>
    Public Function GetCalYearList() As DataTable Implements IDataProvider.GetCalYearList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("YearID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim newRow As DataRow
        newRow = retDT.NewRow()
        newRow("YearID") = CalYearType.Year2011
        newRow("Description") = "2011"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("YearID") = CalYearType.Year2010
        newRow("Description") = "2010"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("YearID") = CalYearType.Year2009
        newRow("Description") = "2009"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("YearID") = CalYearType.Year2008
        newRow("Description") = "2008"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("YearID") = CalYearType.Year2007
        newRow("Description") = "2007"
        retDT.Rows.Add(newRow)

        Return retDT
    End Function


    ''' <summary>
    ''' Cost kinds led by None with no text, followed by actual, anticipated, estimated and unknown.
    ''' All IDs come from CostTypeList.
    ''' </summary>
    Public Function GetCostType() As DataTable Implements IDataProvider.GetCostType
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("CostID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim newRow As DataRow
        newRow = retDT.NewRow()
        newRow("CostID") = CostTypeList.None
        newRow("Description") = ""
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("CostID") = CostTypeList.Actual
        newRow("Description") = "Actual"
        retDT.Rows.Add(newRow)


        newRow = retDT.NewRow()
        newRow("CostID") = CostTypeList.Anticipated
        newRow("Description") = "Anticipated"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("CostID") = CostTypeList.Estimated
        newRow("Description") = "Estimated"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("CostID") = CostTypeList.Unknown
        newRow("Description") = "Unknown"
        retDT.Rows.Add(newRow)

        Return retDT

    End Function


    ''' <summary>
    ''' Pay-rate periods from shortest to longest. The text is singular ("Hour", "Week") so it can
    ''' follow a rate amount such as "per".
    ''' </summary>
    Public Function GetPayRateType() As DataTable Implements IDataProvider.GetPayRateType
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("PayRateID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim newRow As DataRow
        newRow = retDT.NewRow()
        newRow("PayRateID") = PayRateType.Hours
        newRow("Description") = "Hour"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("PayRateID") = PayRateType.Weeks
        newRow("Description") = "Week"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("PayRateID") = PayRateType.Months
        newRow("Description") = "Month"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("PayRateID") = PayRateType.Years
        newRow("Description") = "Year"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    ''' <summary>
    ''' Month or year as a period choice. There is no blank row, so one of the two is always the
    ''' value.
    ''' </summary>
    Function GetMonthYearType() As DataTable Implements IDataProvider.GetMonthYearType
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("MonthYearID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        Dim newRow As DataRow
        newRow = retDT.NewRow()
        newRow("MonthYearID") = MonthYearType.Month
        newRow("Description") = "Month"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("MonthYearID") = MonthYearType.Year
        newRow("Description") = "Year"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function


    ''' <summary>
    ''' Week or month as a period choice, stored as WeekMonthType numbers, with no blank entry.
    ''' </summary>
    Public Function GetWeekMonthType() As DataTable Implements IDataProvider.GetWeekMonthType
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("WeekMonthID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        Dim newRow As DataRow
        newRow = retDT.NewRow()
        newRow("WeekMonthID") = WeekMonthType.Week
        newRow("Description") = "Week"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow("WeekMonthID") = WeekMonthType.Month
        newRow("Description") = "Month"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function


    ''' <summary>
    ''' Rows appear as None, then Yes, then No. None is shown as a single space, and Yes and No use
    ''' their YesNoBlankType member names as text.
    ''' </summary>
    Public Function GetYesNoNoneList() As DataTable Implements IDataProvider.GetYesNoNoneList
        '*** ColYesNoID, Description
        '*** 3,  
        '*** 1, Yes
        '*** 2, No
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("ColYesNoID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        Dim newRow As DataRow
        newRow = retDT.NewRow()
        newRow("ColYesNoID") = YesNoBlankType.None
        newRow("Description") = " "
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("ColYesNoID") = YesNoBlankType.Yes
        newRow("Description") = YesNoBlankType.Yes.ToString()
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("ColYesNoID") = YesNoBlankType.No
        newRow("Description") = YesNoBlankType.No.ToString()
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    ''' <summary>
    ''' ID -1 is the blank row. It lets a caller tell "not chosen" apart from an actual count of 0.
    ''' Counts stop at 10, so a larger number cannot be selected from this list.
    ''' </summary>
    Function GetNumOfDepList() As DataTable Implements IDataProvider.GetNumOfDepList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("NumOfDepID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(retDT, "NumOfDepID", -1, "")
        AddDataRow(retDT, "NumOfDepID", 0, "0")
        AddDataRow(retDT, "NumOfDepID", 1, "1")
        AddDataRow(retDT, "NumOfDepID", 2, "2")
        AddDataRow(retDT, "NumOfDepID", 3, "3")
        AddDataRow(retDT, "NumOfDepID", 4, "4")
        AddDataRow(retDT, "NumOfDepID", 5, "5")
        AddDataRow(retDT, "NumOfDepID", 6, "6")
        AddDataRow(retDT, "NumOfDepID", 7, "7")
        AddDataRow(retDT, "NumOfDepID", 8, "8")
        AddDataRow(retDT, "NumOfDepID", 9, "9")
        AddDataRow(retDT, "NumOfDepID", 10, "10")

        Return retDT
    End Function


    ''' <summary>
    ''' Same shape as the dependents list, with -1 as the blank row and choices 0 to 10, under the
    ''' column name ChildID.
    ''' </summary>
    Public Function GetNumOfChildrenList() As DataTable Implements IDataProvider.GetNumOfChildrenList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("ChildID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(retDT, "ChildID", -1, "")
        AddDataRow(retDT, "ChildID", 0, "0")
        AddDataRow(retDT, "ChildID", 1, "1")
        AddDataRow(retDT, "ChildID", 2, "2")
        AddDataRow(retDT, "ChildID", 3, "3")
        AddDataRow(retDT, "ChildID", 4, "4")
        AddDataRow(retDT, "ChildID", 5, "5")
        AddDataRow(retDT, "ChildID", 6, "6")
        AddDataRow(retDT, "ChildID", 7, "7")
        AddDataRow(retDT, "ChildID", 8, "8")
        AddDataRow(retDT, "ChildID", 9, "9")
        AddDataRow(retDT, "ChildID", 10, "10")
        Return retDT
    End Function
    ''' <summary>
    ''' Uses the same ChildID column as GetNumOfChildrenList, but has no blank row and stops at 6. A
    ''' value of -1 from the other list has no matching row here.
    ''' </summary>
    Function GetNumOfODDChildrenList() As DataTable Implements IDataProvider.GetNumOfODDChildrenList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("ChildID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(retDT, "ChildID", 0, "0")
        AddDataRow(retDT, "ChildID", 1, "1")
        AddDataRow(retDT, "ChildID", 2, "2")
        AddDataRow(retDT, "ChildID", 3, "3")
        AddDataRow(retDT, "ChildID", 4, "4")
        AddDataRow(retDT, "ChildID", 5, "5")
        AddDataRow(retDT, "ChildID", 6, "6")
        Return retDT
    End Function

    ''' <summary>
    ''' Only the two spouses, Wife/Mother first, as Plaint_IS numbers. There is no Other row, unlike
    ''' GetPlaintiffIsList, which draws on the same enum.
    ''' </summary>
    Public Function GetStatementsForList() As DataTable Implements IDataProvider.GetStatementsForList
        Dim str As String = "StatementsForID"
        Dim retDT As DataTable = New DataTable
        Dim newRow As DataRow
        With retDT
            .Columns.Add(str, Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        newRow = retDT.NewRow()
        newRow(str) = Plaint_IS.Wife
        newRow("Description") = "Wife/Mother"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow(str) = Plaint_IS.Husband
        newRow("Description") = "Husband/Father"
        retDT.Rows.Add(newRow)

        Return retDT
    End Function

    ''' <summary>
    ''' Asset groups with literal IDs 1 to 9 in presentation order. The text here is what is
    ''' displayed, whatever the wording in the comment above.
    ''' </summary>
    Public Function GetAssetCategoryList() As DataTable Implements IDataProvider.GetAssetCategoryList
        '*** GroupID, Description
        '*** 1, Cash,    Savings,    Checking,    Certificate of Deposit
        '*** 2, Investments
        '*** 3, Life Insurance
        '*** 4, Retirement Plans
        '*** 5, Real Property
        '*** 6, Business Interests
        '*** 7, Vehicles:
        '*** 8, Other Personal Property over $100 in Value
        '*** 9, Miscellaneous Assets
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("GroupID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(retDT, "GroupID", 1, "Cash and Financial Institution Accounts")
        AddDataRow(retDT, "GroupID", 2, "Investments")
        AddDataRow(retDT, "GroupID", 3, "Life Insurance")
        AddDataRow(retDT, "GroupID", 4, "Retirement Plans")
        AddDataRow(retDT, "GroupID", 5, "Real Property")
        AddDataRow(retDT, "GroupID", 6, "Business Interests")
        AddDataRow(retDT, "GroupID", 7, "Vehicles")
        AddDataRow(retDT, "GroupID", 8, "Personal Property over $100 in Value")
        AddDataRow(retDT, "GroupID", 9, "Miscellaneous Assets")
        Return retDT
    End Function

    ''' <summary>
    ''' Returns one row, ID 1 with no text, so the table has the usual two columns but offers no
    ''' named debt group.
    ''' </summary>
    Public Function GetDebtCategoryList() As DataTable Implements IDataProvider.GetDebtCategoryList
        '*** GroupID, Description

        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("GroupID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(retDT, "GroupID", 1, "")
        Return retDT
    End Function

    ''' <summary>
    ''' Rows are added as None, Estimated, Unknown, TBD, and that is the order a consumer sees. None
    ''' displays as a single space.
    ''' </summary>
    Public Function GetStatusList() As DataTable Implements IDataProvider.GetStatusList
        '*** StatusID, Description
        '*** 0, -
        '*** 1, Estimated
        '*** 2, TBD
        '*** 3, Unknown

        Dim retDT As DataTable = New DataTable
        Dim newRow As DataRow
        With retDT
            .Columns.Add("StatusID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        newRow = retDT.NewRow()
        newRow("StatusID") = ALStatusType.None
        newRow("Description") = " "
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("StatusID") = ALStatusType.Estimated
        newRow("Description") = "Estimated"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("StatusID") = ALStatusType.Unknown
        newRow("Description") = "Unknown"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("StatusID") = ALStatusType.TBD
        newRow("Description") = "TBD"
        retDT.Rows.Add(newRow)

        Return retDT
    End Function
    ''' <summary>
    ''' Two ways to express a distribution, by amount or by percent, as DistributionType numbers
    ''' with no blank row.
    ''' </summary>
    Public Function GetDistributionOptionList() As DataTable Implements IDataProvider.GetDistributionOptionList
        '*** DistributionOptionID, Description
        '*** 1, Amount
        '*** 2, Percent
        Dim retDT As DataTable = New DataTable
        Dim newRow As DataRow
        With retDT
            .Columns.Add("DistributionOptionID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        newRow = retDT.NewRow()
        newRow("DistributionOptionID") = DistributionType.Amount
        newRow("Description") = "Amount"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow("DistributionOptionID") = DistributionType.Percent
        newRow("Description") = "Percent"
        retDT.Rows.Add(newRow)
        Return retDT
    End Function

    ''' <summary>
    ''' Husband first, then Wife, as PlaintiffIs numbers. The text omits the "/Father" and "/Mother"
    ''' suffixes used elsewhere.
    ''' </summary>
    Public Function GetPlaintiff_IsList() As DataTable Implements IDataProvider.GetPlaintiff_IsList
        Dim str As String = "Plaintiff_IsID"
        Dim retDT As DataTable = New DataTable
        Dim newRow As DataRow
        With retDT
            .Columns.Add(str, Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        newRow = retDT.NewRow()
        newRow(str) = PlaintiffIs.Husband
        newRow("Description") = "Husband"
        retDT.Rows.Add(newRow)

        newRow = retDT.NewRow()
        newRow(str) = PlaintiffIs.Wife
        newRow("Description") = "Wife"
        retDT.Rows.Add(newRow)

        Return retDT
    End Function


    ''' <summary>
    ''' ID 0 is the blank row. IDs 1 to 6 run from the most frequent pay period, weekly, to the
    ''' least frequent, annually.
    ''' </summary>
    Public Function GetPayPeriodList() As DataTable Implements IDataProvider.GetPayPeriodList
        Dim retDT As DataTable = New DataTable
        With retDT
            .Columns.Add("PayPeriodID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        AddDataRow(retDT, "PayPeriodID", 0, "")
        AddDataRow(retDT, "PayPeriodID", 1, "Weekly")
        AddDataRow(retDT, "PayPeriodID", 2, "Bi-weekly")
        AddDataRow(retDT, "PayPeriodID", 3, "Semi-monthly")
        AddDataRow(retDT, "PayPeriodID", 4, "Monthly")
        AddDataRow(retDT, "PayPeriodID", 5, "Quarterly")
        AddDataRow(retDT, "PayPeriodID", 6, "Annually")
        Return retDT
    End Function


    Public Function GetPlaintiffIsList() As DataTable Implements IDataProvider.GetPlaintiffIsList

        ' This is the same column name as in GetPlaintiff_IsList, but the rows come from Plaint_IS
        ' in a different order and include Other. The two tables cannot stand in for each other
        ' just because their ID columns share a name.
        Dim str As String = "Plaintiff_IsID"

        Dim retDT As DataTable = New DataTable

        Dim newRow As DataRow

        With retDT
            .Columns.Add(str, Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        newRow = retDT.NewRow()
        newRow(str) = Plaint_IS.Wife
        newRow("Description") = "Wife/Mother"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow(str) = Plaint_IS.Husband
        newRow("Description") = "Husband/Father"
        retDT.Rows.Add(newRow)
        newRow = retDT.NewRow()
        newRow(str) = Plaint_IS.Other
        newRow("Description") = "Other"
        retDT.Rows.Add(newRow)
        Return retDT

    End Function

    '*** Template documet doc section
    Public Function GetDocFieldGroupList() As DataTable Implements IDataProvider.GetDocFieldGroupList
        ' Returns every field-group row sorted by SortID, so groups come back in their stored
        ' display order.
        Dim sql As String = "Select * from FldGroup ORDER BY SortID"
        ' When no server has been assigned, this returns Nothing instead of querying, so callers
        ' must handle a missing table.
        If Not Server_ Is Nothing Then
            Dim DS As DataSet = Server_.ExecuteQuery(sql)
            ' Tables(0) assumes ExecuteQuery produced at least one result table. Only that first
            ' table is returned.
            Return DS.Tables(0)
        End If
        Return Nothing
    End Function

    '*** Template documet doc section
    Public Function GetDocFieldList(ByVal FldGroupID As Guid) As DataTable Implements IDataProvider.GetDocFieldList
        ' Guid.ToString uses the default format of 32 hex digits in hyphenated groups. Placed
        ' inside quotes, that string is compared with FldGroupID. Results are sorted by SortID, so
        ' fields keep their stored order within the group.
        Dim sql As String = "Select * from TemplateFld WHERE FldGroupID = '" & FldGroupID.ToString() & "' ORDER BY SortID"
        ' Like the group query, this returns Nothing when DbServer has not been set.
        If Not Server_ Is Nothing Then
            Dim DS As DataSet = Server_.ExecuteQuery(sql)
            Return DS.Tables(0)
        End If
        Return Nothing
    End Function

#Region " Private methods "
    ' Private methods
    Private Sub AddDataRow(ByVal DT As DataTable, ByVal IDName As String, ByVal ID As Integer, ByVal Description As String)
        ' Appends one row to DT, writing ID into the column named by IDName and the text into the
        ' Description column. Both columns must already exist, because the DataRow indexer throws
        ' for an unknown name. No key is defined, so adding an ID twice gives two rows.
        Dim row As DataRow
        row = DT.NewRow()
        ' The ID columns are Int32, the type of the properties the lists are bound to.
        row(IDName) = ID
        ' Column names are matched case-insensitively when there is no exact match. Tables that
        ' declare "description" in lowercase therefore still receive the text.
        row("Description") = Description
        ' Rows are appended in call order, and that order is the order consumers enumerate them.
        DT.Rows.Add(row)
    End Sub
#End Region

End Class
