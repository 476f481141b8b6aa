' Holds one whole support case in memory and moves it to and from disk. CaseManager owns one
' instance of each business object (parties, children, court, attorneys, orders, finances,
' worksheets, notes and misc fields); each takes the manager in its constructor and reaches the
' others through its read-only properties. Loading first rebuilds every object blank through
' CreateNew, lets the reader fill them with LoadingData set so no change marks the case dirty,
' then recomputes derived totals. Saving writes every object through one shared XmlTextWriter into
' a string, merges the resulting "cis" node into the reader's document, writes that to disk and
' secures it. While a file is loaded it is held open exclusively, released only around the save.
Option Explicit On 

Imports ElbeZa.Data
Imports ElbeZa.FileSecurity
Imports System.Xml
Imports System.IO
Imports System.Threading

''' <summary>
''' Husband party: answers the petitioner and defendant field tags from the case's PetitionerIs
''' setting and leaves every other tag to MainParty.
''' </summary>
Public Class HusbandInfo
    Inherits MainParty
    ''' <summary>
    ''' Label returned by GetNotesLblValue for this party's end notes.
    ''' </summary>
    Private Const HusbandNotesLblValue As String = "Husband Info"
    Public Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub

    ''' <summary>
    ''' Saves under the tag "HI"; WifeInfo uses "WI", so the two parties stay apart in the file.
    ''' </summary>
    Friend Overrides Sub Save()
        MyBase.Save("HI")
    End Sub
    'Set additional attributes if any for individual CaseMember child classes
    Friend Overrides Sub SaveAdditionalAttribs()

    End Sub

    ''' <summary>
    ''' Turns a field tag into display text. Example: with PetitionerIs = Wife, "PorD" yields
    ''' Defendant.ToString() and "chkPetitioner" yields "False"; any other tag goes to the base
    ''' lookup, and a Nothing result becomes an exception.
    ''' </summary>
    Friend Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim FieldValue As String = Nothing
            Select Case FieldName
                Case "PorD"
                    ' Starts as "" rather than Nothing, so a case with no petitioner chosen
                    ' returns an empty string instead of hitting the invalid-tag exception below.
                    FieldValue = ""
                    If Manager_.GeneralInfoBO.PetitionerIs = Common.ConstIATP.Husband Then
                        FieldValue = Common.AttForType.Petitioner.ToString
                    ElseIf Manager_.GeneralInfoBO.PetitionerIs = Common.ConstIATP.Wife Then
                        FieldValue = Common.AttForType.Defendant.ToString
                    End If
                Case "chkPetitioner"
                    ' The Boolean comparison is implicitly converted to the string "True" or
                    ' "False".
                    FieldValue = (Manager_.GeneralInfoBO.PetitionerIs = Common.ConstIATP.Husband)
                Case Else
                    FieldValue = MyBase.GetFieldData(SubObjName1, FieldName)
            End Select
            ' A Nothing result is treated as an unrecognised tag and raised, not returned to the
            ' caller.
            If FieldValue Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            Else : Return FieldValue
            End If
        End Get
    End Property

    'Lable Value to be saved in Endnotes
    Protected Overrides ReadOnly Property GetNotesLblValue() As String
        Get
            Return HusbandNotesLblValue
        End Get
    End Property
End Class

''' <summary>
''' Wife party: mirrors HusbandInfo with the roles reversed and adds a maiden name that is saved as
''' an extra attribute.
''' </summary>
Public Class WifeInfo
    Inherits MainParty
    Private Const WifeNotesLblValue As String = "Wife Info"
    ''' <summary>
    ''' Starts as "" so a new case still writes an empty maidenname attribute.
    ''' </summary>
    Private MaidenName_ As String = ""
    Public Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub

    Public Property MaidenName() As String
        Get
            Return MaidenName_
        End Get
        Set(ByVal value As String)
            ' Only a real change marks the case dirty, and MarkDirty ignores even that while a
            ' file is loading.
            If MaidenName_ <> value Then
                MarkDirty = True
                MaidenName_ = value
            End If
        End Set
    End Property


    Friend Overrides Sub Save()
        MyBase.Save("WI")
    End Sub

    ''' <summary>
    ''' Writes on the manager's shared writer, so it must run while this party's start element is
    ''' still open; an attribute cannot be written after a child element has begun.
    ''' </summary>
    Friend Overrides Sub SaveAdditionalAttribs()
        With Manager_.TextWriter
            .WriteAttributeString("maidenname", MaidenName)
        End With
    End Sub

    Friend Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim FieldValue As String = Nothing
            Select Case FieldName
                ' The tag matches the attribute name written in SaveAdditionalAttribs.
                Case "maidenname"
                    FieldValue = MaidenName
                Case "PorD"
                    FieldValue = ""
                    ' Mirror of HusbandInfo: the wife is the petitioner only when PetitionerIs is
                    ' Wife, and "" results when it is neither.
                    If Manager_.GeneralInfoBO.PetitionerIs = Common.ConstIATP.Wife Then
                        FieldValue = Common.AttForType.Petitioner.ToString
                    ElseIf Manager_.GeneralInfoBO.PetitionerIs = Common.ConstIATP.Husband Then
                        FieldValue = Common.AttForType.Defendant.ToString
                    End If
                Case "chkPetitioner"
                    FieldValue = (Manager_.GeneralInfoBO.PetitionerIs = Common.ConstIATP.Wife)
                Case Else
                    FieldValue = MyBase.GetFieldData(SubObjName1, FieldName)
            End Select
            If FieldValue Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            Else : Return FieldValue
            End If
        End Get
    End Property
    'Lable Value to be saved in Endnotes
    Protected Overrides ReadOnly Property GetNotesLblValue() As String
        Get
            Return WifeNotesLblValue
        End Get
    End Property
End Class

''' <summary>
''' Until CreateNew or LoadFile runs ResetBaseData, every business-object property returns Nothing;
''' only the reader and data provider exist after construction.
''' </summary>
Public Class CaseManager
    ''' <summary>
    ''' The same key is passed to the reader on load and to Security on save, so files written here
    ''' can be read back.
    ''' </summary>
    Private Const Securekey_ As String = "<FILE_SECURITY_KEY>"
    ''' <summary>
    ''' Raised only when DefaultWSSupportOrderChanged is set to True.
    ''' </summary>
    Public Event OnDefaultWSSupportOrderChanged()
    Private iData_ As ElbeZa.Data.IDataServer

    Private GeneralInfoBO_ As GeneralInfo
    Private WifeInfoBO_ As WifeInfo
    Private HusbandInfoBO_ As HusbandInfo

    Private ChildrenBO_ As CaseChildren

    Private CourtInfoBO_ As CourtInfo

    Private AttorneyInfoBO_ As AttorneyInfo

    Private OtherAttorneyBO_ As AttorneyInfo

    Private TimerBO_ As Timer
    Private SupportOrderBO_ As SupportOrder
    Private SupportModificationBO_ As SupportModification
    Private Fin_GeneralInfoBO_ As FinancesGeneralInfo
    Private Fin_HouseholdIncomeBO_ As HouseholdIncome
    Private FIn_HealthInsMembersBO_ As HealthInsInfo
    Private FIn_DentalInsMembersBO_ As DentalIns
    Private Fin_Child_Care_Cost_MembersBO_ As ChildCareCostMembers
    Private Fin_Court_Odered_Support_MemberBO_ As CortOrderSupportMembers
    Private Fin_SupContribuForOtherBO_ As SupportContributionToOther
    Private FinancesEmployment_ As FinancesEmployment
    Private FinancesIncome_ As FinancesIncome
    Private AssetDebt_ As AssetDebt
    Private FinancesExpense_ As FinancesExpense
    Private FinancesChildrensExpense_ As FinanceChildrenExpenses
    Private WithEvents ChildSupportWorksheetsBO_ As ChildSupportWorksheets

    Private WithEvents DefaultSettingsBO_ As DefaultSettings

    Private OtherDocs_ As Documents

    Private MiscParty1_ As OtherParty
    Private MiscParty2_ As OtherParty
    Private MiscParty3_ As OtherParty

    Private MiscTextFlds_ As MiscTextFlds
    Private MiscNumFlds_ As MiscNumberFlds
    Private MiscDateFlds_ As MiscDateFlds

    ''' <summary>
    ''' Path of the file held open in fs_; "" means none, and ReleaseFile relies on that.
    ''' </summary>
    Private LoadedFile_ As String = ""
    Private mbDataChanged As Boolean = False
    ''' <summary>
    ''' While True, MarkDirty drops any request to set the dirty flag.
    ''' </summary>
    Private mbLoadingData As Boolean = False
    ''' <summary>
    ''' Created anew by each SaveFile; business objects write through the TextWriter property, which
    ''' is Nothing before the first save.
    ''' </summary>
    Private textWriter_ As XmlTextWriter
    ''' <summary>
    ''' Opened with FileShare.None while a file is loaded, so no other process can open it
    ''' meanwhile.
    ''' </summary>
    Private fs_ As FileStream
    Private FileReaderBO_ As SupportAzReader
    Private DataProvider_ As VersionDataProvider
    Private EndNotes_ As EndNotes
    Private PrintBO_ As Print
    Private Const Yr As String = "Yr"
    ''' <summary>
    ''' Only the reader and data provider are built here, and the provider loads its data at once;
    ''' case objects come from CreateNew.
    ''' </summary>
    Public Sub New(ByVal Server As ElbeZa.Data.IDataServer)
        iData_ = Server
        FileReaderBO_ = New SupportAzReader(Me)
        DataProvider_ = New VersionDataProvider(iData_, 400)
        DataProvider_.LoadData()
    End Sub

    ''' <summary>
    ''' Replaces every business object with a fresh one bound to this manager, discarding all
    ''' previous case data at once.
    ''' </summary>
    Private Sub ResetBaseData()

        GeneralInfoBO_ = New GeneralInfo(Me)

        OtherDocs_ = New Documents(Me)

        WifeInfoBO_ = New WifeInfo(Me)
        HusbandInfoBO_ = New HusbandInfo(Me)
        ChildrenBO_ = New CaseChildren(Me)
        CourtInfoBO_ = New CourtInfo(Me)
        AttorneyInfoBO_ = New AttorneyInfo(Me)
        ' Only the case's own attorney gets default values, so a new case saves them; the other
        ' attorney starts blank.
        AttorneyInfoBO_.SetDefaultValues()
        OtherAttorneyBO_ = New AttorneyInfo(Me)
        TimerBO_ = New Timer(Me)
        SupportOrderBO_ = New SupportOrder(Me)
        SupportModificationBO_ = New SupportModification(Me)

        Fin_GeneralInfoBO_ = New FinancesGeneralInfo(Me)
        Fin_HouseholdIncomeBO_ = New HouseholdIncome(Me)
        FIn_HealthInsMembersBO_ = New HealthInsInfo(Me)
        FIn_DentalInsMembersBO_ = New DentalIns(Me)
        Fin_Child_Care_Cost_MembersBO_ = New ChildCareCostMembers(Me)
        Fin_Court_Odered_Support_MemberBO_ = New CortOrderSupportMembers(Me)
        Fin_SupContribuForOtherBO_ = New SupportContributionToOther(Me)
        FinancesEmployment_ = New FinancesEmployment(Me)
        FinancesIncome_ = New FinancesIncome(Me)
        FinancesExpense_ = New FinancesExpense(Me)
        FinancesChildrensExpense_ = New FinanceChildrenExpenses(Me)
        AssetDebt_ = New AssetDebt(Me)
        ChildSupportWorksheetsBO_ = New ChildSupportWorksheets(Me)

        EndNotes_ = New EndNotes(Me)
        PrintBO_ = New Print(Me)

        MiscParty1_ = New OtherParty(Me)
        MiscParty2_ = New OtherParty(Me)
        MiscParty3_ = New OtherParty(Me)

        MiscTextFlds_ = New MiscTextFlds(Me)
        MiscNumFlds_ = New MiscNumberFlds(Me)
        MiscDateFlds_ = New MiscDateFlds(Me)

    End Sub

    Friend ReadOnly Property DataProvider() As VersionDataProvider
        Get
            Return DataProvider_
        End Get
    End Property
    Public ReadOnly Property FileReader() As SupportAzReader
        Get
            Return FileReaderBO_
        End Get
    End Property

    ''' <summary>
    ''' Setting True is ignored while LoadingData is set, so setters fired by the reader or by
    ''' object creation do not flag the case; setting False always applies.
    ''' </summary>
    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Value And LoadingData Then Exit Property
            mbDataChanged = Value
        End Set
    End Property

    ''' <summary>
    ''' True when any change has been made since the last CreateNew, LoadFile or SaveFile.
    ''' </summary>
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return mbDataChanged
        End Get
    End Property

    Friend Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal IsLoading As Boolean)
            mbLoadingData = IsLoading
        End Set
    End Property

    Public ReadOnly Property LoadedFileName() As String
        Get
            Return LoadedFile_
        End Get
    End Property
    Public ReadOnly Property TextWriter() As XmlTextWriter
        Get
            Return textWriter_
        End Get
    End Property

    Public ReadOnly Property EndNotes() As EndNotes
        Get
            Return EndNotes_
        End Get
    End Property

    Public ReadOnly Property PrintBO() As Print
        Get
            Return PrintBO_
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new DefaultSettings and stores it in the WithEvents field, so event
    ''' handling follows the latest instance; callers needing one instance should keep the returned
    ''' reference.
    ''' </summary>
    Public ReadOnly Property DefaultSettingsBO() As DefaultSettings
        Get
            DefaultSettingsBO_ = New DefaultSettings()
            Return DefaultSettingsBO_
        End Get
    End Property

    Public ReadOnly Property GeneralInfoBO() As GeneralInfo
        Get
            Return GeneralInfoBO_
        End Get
    End Property

    Public ReadOnly Property WifeInfoBO() As WifeInfo
        Get
            Return WifeInfoBO_
        End Get
    End Property

    Public ReadOnly Property HusbandInfoBO() As HusbandInfo
        Get
            Return HusbandInfoBO_
        End Get
    End Property

    Public ReadOnly Property ChildrenBO() As CaseChildren
        Get
            Return ChildrenBO_
        End Get
    End Property

    Public ReadOnly Property CourtInfoBO() As CourtInfo
        Get
            Return CourtInfoBO_
        End Get
    End Property

    Public ReadOnly Property AttorneyInfoBO() As AttorneyInfo
        Get
            Return AttorneyInfoBO_
        End Get
    End Property

    Public ReadOnly Property OtherAttorneyBO() As AttorneyInfo
        Get
            Return OtherAttorneyBO_
        End Get
    End Property

    Public ReadOnly Property SupportOrderBO() As SupportOrder
        Get
            Return SupportOrderBO_
        End Get
    End Property

    Public ReadOnly Property SupportModificationBO() As SupportModification
        Get
            Return SupportModificationBO_
        End Get
    End Property
    Public ReadOnly Property FinancesGeneralInfo() As FinancesGeneralInfo
        Get
            Return Fin_GeneralInfoBO_
        End Get
    End Property


    Public ReadOnly Property FinanceHoudholdIncomeBO() As HouseholdIncome
        Get
            Return Fin_HouseholdIncomeBO_
        End Get
    End Property

    Public ReadOnly Property HealthInsMembersBO() As HealthInsInfo
        Get
            Return FIn_HealthInsMembersBO_
        End Get
    End Property
    Public ReadOnly Property DentalInsMembersBO() As DentalIns
        Get
            Return FIn_DentalInsMembersBO_
        End Get
    End Property
    Public ReadOnly Property Child_Care_Cost_MembersBO() As ChildCareCostMembers
        Get
            Return Fin_Child_Care_Cost_MembersBO_
        End Get
    End Property
    Public ReadOnly Property Court_Odered_Support_MemberBO() As CortOrderSupportMembers
        Get
            Return Fin_Court_Odered_Support_MemberBO_
        End Get
    End Property
    Public ReadOnly Property Fin_SupportContrbuForOtherBO() As SupportContributionToOther
        Get
            Return Fin_SupContribuForOtherBO_
        End Get
    End Property
    Public ReadOnly Property FinancesEmployment() As FinancesEmployment
        Get
            Return FinancesEmployment_
        End Get
    End Property
    Public ReadOnly Property FinancesIncome() As FinancesIncome
        Get
            Return FinancesIncome_
        End Get
    End Property
    Public ReadOnly Property AssetDebt() As AssetDebt
        Get
            Return AssetDebt_
        End Get
    End Property
    Public ReadOnly Property FinancesExpense() As FinancesExpense
        Get
            Return FinancesExpense_
        End Get
    End Property
    Public ReadOnly Property FinancesChildrensExpense() As FinanceChildrenExpenses
        Get
            Return FinancesChildrensExpense_
        End Get
    End Property

    Public ReadOnly Property TimerBO() As Timer
        Get
            Return TimerBO_
        End Get
    End Property

    Public ReadOnly Property ChildSupportWorksheets() As ChildSupportWorksheets
        Get
            Return ChildSupportWorksheetsBO_

        End Get
    End Property
    Public ReadOnly Property Documents() As Documents
        Get
            Return OtherDocs_
        End Get
    End Property

    Public ReadOnly Property MiscParty1() As OtherParty
        Get
            Return MiscParty1_

        End Get
    End Property

    Public ReadOnly Property MiscParty2() As OtherParty
        Get
            Return MiscParty2_
        End Get
    End Property

    Public ReadOnly Property MiscParty3() As OtherParty
        Get
            Return MiscParty3_
        End Get
    End Property

    Public ReadOnly Property MiscTexts() As MiscTextFlds
        Get
            Return MiscTextFlds_
        End Get
    End Property

    Public ReadOnly Property MiscNumbers() As MiscNumberFlds
        Get
            Return MiscNumFlds_
        End Get
    End Property

    Public ReadOnly Property MiscDates() As MiscDateFlds
        Get
            Return MiscDateFlds_
        End Get
    End Property

    ''' <summary>
    ''' Sum of the children's expense total and the general expense total; "TotalFinExp" in
    ''' GetFieldData formats this value for printing.
    ''' </summary>
    Public ReadOnly Property FinExpTotal() As Integer
        Get
            Return FinancesChildrensExpense.TotalChildExpenses + FinancesExpense.TotalExpenses
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when the worksheets object or its list does not exist, for example before
    ''' CreateNew has run.
    ''' </summary>
    Public ReadOnly Property DefaultWorkSheet() As Worksheet
        Get
            Dim RetVal As Worksheet = Nothing
            If ChildSupportWorksheets IsNot Nothing Then
                If ChildSupportWorksheets.WorksheetsList IsNot Nothing Then
                    RetVal = ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet()
                End If
            End If

            Return RetVal
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds a blank case. LoadingData is set first so creating the objects cannot mark the case
    ''' dirty, and Finally clears it even when the error is rethrown.
    ''' </summary>
    Public Sub CreateNew()
        Try
            LoadingData = True
            ' Closes any held file and clears the loaded name before the reader and objects are
            ' reset.
            ChangeLoadedFile("")
            FileReader.CreateNew()
            ResetBaseData()
            MarkDirty = False
        Catch ex As Exception
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' Loads a case over a freshly reset one, so fields missing from the file keep their defaults.
    ''' </summary>
    Public Sub LoadFile(ByVal FileName As String)
        Try
            'Assign default values to all fields prior to loading file
            CreateNew()
            ' CreateNew's Finally leaves LoadingData False, so it is set again before the reader
            ' fills the objects.
            LoadingData = True
            FileReader.LoadFile(FileName, Securekey_)
            ' The lock is taken only after the reader has succeeded; a failed read never leaves a
            ' file held.
            ChangeLoadedFile(FileName)
            ' Derived totals are recomputed from the loaded values, still with LoadingData set so
            ' they cannot mark the case dirty.
            FinancesIncome.UpdateCalculations()
            FinancesChildrensExpense.CalculateUEExpTotal()
            'Calculate Expense Total for FinancesExpense...This cannot be done in the Fincance expense class b/z expense
            'cases will call CalculateUEExpTotal in FinacesIncome class when no Income is present in FinancesIncome class.
            'Hence, need to call CalculateUEExpTotal during load of each file. Similar logic has been used for Page 108 instead
            'of calculating the total in 108 class. The total here is collected from respective pages and stored in helper 
            FinancesExpense.UpdateCalculations()
            ' Leaves the just-loaded case clean.
            MarkDirty = False
        Catch ex As Exception
            ' On failure the partly loaded data is discarded by a fresh CreateNew, which also
            ' releases any held file, and the original exception is rethrown.
            LoadingData = False
            CreateNew()
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' Closes the held stream only when a file name is recorded; this relies on ChangeLoadedFile
    ''' setting LoadedFile_ and fs_ together.
    ''' </summary>
    Private Sub ReleaseFile()
        If LoadedFileName.Trim().Length > 0 Then
            fs_.Close()
        End If
    End Sub

    ''' <summary>
    ''' Switches the held file: the old one is always released first, an empty name leaves nothing
    ''' held, and a failed open clears LoadedFile_ and rethrows, so the old file stays released.
    ''' </summary>
    Private Sub ChangeLoadedFile(ByVal FileName As String)
        Dim f As FileInfo
        Try
            ReleaseFile()
            If FileName.Trim().Length > 0 Then
                f = New FileInfo(FileName)
                ' FileMode.Open requires the file to exist; ReadWrite with FileShare.None is what
                ' keeps other processes out.
                fs_ = f.Open(FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            End If
            LoadedFile_ = FileName
        Catch ex As Exception
            LoadedFile_ = ""
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the file.
    ''' </summary>
    ''' <returns>Returns 0 upon success.</returns>
    Public Function SaveFile(ByVal FileName As String) As Integer
        ' Never changed, so success always returns 0 and any failure surfaces as an exception.
        Dim RetVal As Integer = 0
        ' The XML is built in memory first so it can be parsed and merged into the reader's
        ' document rather than written straight to disk.
        Dim stWriter As System.IO.TextWriter = New StringWriter()
        textWriter_ = New Xml.XmlTextWriter(stWriter)
        'Enlcose the whole structure between the outermost element like speedboat or valdalor
        With textWriter_
            .WriteStartDocument()
            ' Temporary wrapper only; just its "cis" child is kept.
            .WriteStartElement("valdalor")
            Save()
            .WriteEndElement()
            .WriteEndDocument()
            .Close()
        End With
        'Load the xml file direct from string
        Dim objDoc As New XmlDocument
        objDoc.LoadXml(stWriter.ToString())

        Dim NewSupportAZ As XmlNode = Nothing
        ' Picks the first "cis" element, the one Save wrote.
        NewSupportAZ = objDoc.GetElementsByTagName("cis")(0)

        ' The new node is merged into the reader's current document, and that whole document is
        ' what reaches disk, so content outside "cis" is carried over.
        Dim v As BaseEzSuppAZFile = FileReader.FileVer
        v.AppendOrReplaceNode(NewSupportAZ, "cis")

        ' The file must be released first: it was opened with FileShare.None, so saving to the
        ' same path would fail while it is held.
        ReleaseFile()
        v.xmlDoc.Save(FileName)
        v = Nothing

        ' The file is secured with the same key LoadFile uses, then reopened and locked; saving
        ' under a new name makes that the loaded file.
        SecureFile(FileName, Securekey_)
        ChangeLoadedFile(FileName)
        MarkDirty = False
        Return RetVal

    End Function

    ''' <summary>
    ''' Hands the trimmed path and key to Security, which rewrites the saved file in place.
    ''' </summary>
    Private Sub SecureFile(ByVal FileName As String, ByVal KeyValue As String)
        Dim SecFile As Security = Nothing
        SecFile = New Security
        SecFile.secureWrite(FileName.Trim(), KeyValue)

    End Sub


    ''' <summary>
    ''' Writes the complete "cis" element through textWriter_, so SaveFile must create the writer
    ''' first. The call order fixes the element order in the file, and the explicit start/end pairs
    ''' must stay balanced.
    ''' </summary>
    Private Sub Save()
        'This function outputs all data by using various saveXXX functions - When a new case is created
        'or if there is a need to save an empty file, this function calls the saveXXX function such as Save
        'for the attorney info page to save the default value which is (pro per). Otherwise all default
        'values will be saved as empty strings
        With textWriter_
            .WriteStartElement("cis")
            .WriteAttributeString("document_type", "EzSupport")
            ' Stored as the numeric value of the version enum.
            .WriteAttributeString("docVersion", CStr(EzSuppFileVersion.Version2100))
            .WriteAttributeString("ezsupportstate", "AZ")

            GeneralInfoBO_.Save()
            WifeInfoBO_.Save()

            HusbandInfoBO_.Save()

            ChildrenBO_.Save()

            CourtInfoBO_.Save()

            AttorneyInfoBO_.Save("AI")
            OtherAttorneyBO_.Save("OtherAttInfo")

            TimerBO_.Save()

            ' Order and modification share one parent element.
            .WriteStartElement("supportorder_and_modification")
            SupportOrderBO_.Save()
            SupportModificationBO_.Save()
            .WriteEndElement()
            
            ' Opens "finance"; the financial sections and "asset_debt" are nested inside it until
            ' the matching end below.
            .WriteStartElement("finance")
            Fin_GeneralInfoBO_.SaveData()

            FinancesEmployment_.SaveData()
            FinancesIncome_.SaveData()
            FinancesChildrensExpense_.SaveData()
            FinancesExpense.SaveData()

            ' Assets and debts are written as two children of one "asset_debt" element.
            .WriteStartElement("asset_debt")
            CreateAssetsDebtsItems(Common.AssetDebt.Assets)
            CreateAssetsDebtsItems(Common.AssetDebt.Debts)
            .WriteEndElement()

            ' Closes "finance".
            .WriteEndElement()

            ChildSupportWorksheetsBO_.SaveData()
            EndNotes_.Save()

            OtherDocs_.Save()

            MiscParty1_.Save("MiscParty1")
            MiscParty2_.Save("MiscParty2")
            MiscParty3_.Save("MiscParty3")

            MiscTextFlds_.Save()
            MiscNumFlds_.Save()
            MiscDateFlds_.Save()

            ' Closes "cis".
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' LoadingData is set around the add so creating the worksheet does not mark the case dirty.
    ''' </summary>
    Public Function AddNewWorkSheet() As Worksheet
        Dim ws As Worksheet
        LoadingData = True
        ws = ChildSupportWorksheets.WorksheetsList.Add()
        LoadingData = False
        Return ws
    End Function
    ''' <summary>
    ''' Write-only trigger: True raises OnDefaultWSSupportOrderChanged, False does nothing.
    ''' </summary>
    Friend WriteOnly Property DefaultWSSupportOrderChanged() As Boolean
        Set(ByVal value As Boolean)
            If value Then
                RaiseEvent OnDefaultWSSupportOrderChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes an "assets" or "debts" element carrying its notes as an attribute, with a child for
    ''' each table row that holds any data.
    ''' </summary>
    Friend Sub CreateAssetsDebtsItems(ByVal NodeType As Common.AssetDebt)
        Dim valueText As String = ""
        Dim dt As DataTable = Nothing
        Dim EndNotesText As String = ""

        Select Case NodeType
            Case Common.AssetDebt.Assets
                valueText = "assets"
                dt = AssetDebt.Assets.DataTable
                EndNotesText = AssetDebt.AssetsNotes
            Case Common.AssetDebt.Debts
                valueText = "debts"
                dt = AssetDebt.Debts.DataTable
                EndNotesText = AssetDebt.DebtsNotes
        End Select

        Dim rowNum As Integer
        With textWriter_
            .WriteStartElement(valueText)
            .WriteAttributeString("Notes", EndNotesText)
            ' The table row index is passed on so element names follow table positions.
            For rowNum = 0 To dt.Rows.Count - 1
                AddAssetLiabilityRowItem(dt.Rows(rowNum), rowNum, NodeType)
            Next
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Writes a row only if some field differs from its blank value or it has an end note, so
    ''' untouched rows are left out of the file.
    ''' </summary>
    Private Sub AddAssetLiabilityRowItem(ByVal row As DataRow, ByVal RowNum As Integer, ByVal NodeType As Common.AssetDebt)
        Dim desc As String = ""
        If Not row.IsNull("Description") Then
            desc = row("Description").ToString()
        End If
        If desc.Trim().Length > 0 Or CInt(row("TitleID")) <> 0 Or CBool(row("Exempt")) <> False _
            Or AssetDebt.Assets.GetAmount(row("CurrentValue"), row("StatusID")) <> 0 Or AssetDebt.Assets.GetAmount(row("TotalOwed"), row("StatusID")) <> 0 _
            Or row("EvalDate").ToString().Trim().Length > 0 Or row("Details").ToString().Trim().Length > 0 _
            Or CInt(row("StatusID")) <> 0 Or AssetDebt.Assets.GetAmount(row("NetValue")) <> 0 Or AssetDebt.Assets.GetAmount(row("DistribAmt_H")) <> 0 _
            Or CInt(row("DistributionOptionID")) <> 0 Or row("Reason").ToString().Trim().Length > 0 Or row("NameOfOwners").ToString().Trim().Length > 0 _
            Or row("LastPaymentDate").ToString().Trim().Length > 0 Or row("Notes").ToString().Trim().Length > 0 Or EndNotes.GetNote(row("AssetDebtID").ToString).Trim.Length > 0 Then
            ' Named from the table index, so skipped rows leave gaps: if only rows 0 and 2 hold
            ' data, the elements are n0 and n2.
            Dim NodeName As String = "n" & RowNum.ToString()
            With textWriter_
                .WriteStartElement(NodeName)
                .WriteAttributeString("AssetDebtID", row("AssetDebtID").ToString())
                .WriteAttributeString("GroupID", row("GroupID"))
                .WriteAttributeString("Description", row("Description").ToString())
                .WriteAttributeString("Details", row("Details").ToString())
                .WriteAttributeString("TitleID", row("TitleID"))
                .WriteAttributeString("Exempt", row("Exempt"))
                .WriteAttributeString("Reason", row("Reason"))
                .WriteAttributeString("LastPaymentDate", row("LastPaymentDate"))
                .WriteAttributeString("NameOfOwners", row("NameOfOwners"))
                .WriteAttributeString("Notes", row("Notes"))

                .WriteAttributeString("DistribPer_H", row("DistribPer_H"))
                .WriteAttributeString("DistribPer_W", row("DistribPer_W"))
                .WriteAttributeString("DistributionOptionID", row("DistributionOptionID"))

                ' Amounts are written through GetSaveAmount; CurrentValue and TotalOwed also pass
                ' StatusID and the amount type.
                If NodeType = Common.AssetDebt.Assets Then
                    .WriteAttributeString("CurrentValue", AssetDebt.Assets.GetSaveAmount(row("CurrentValue"), row("StatusID"), AssetDebtBase.AmountType.CurrentValue))
                    .WriteAttributeString("TotalOwed", AssetDebt.Assets.GetSaveAmount(row("TotalOwed"), row("StatusID"), AssetDebtBase.AmountType.TotalOwed))
                    .WriteAttributeString("NetValue", AssetDebt.Assets.GetSaveAmount(row("NetValue")))
                    .WriteAttributeString("DistribAmt_H", AssetDebt.Assets.GetSaveAmount(row("DistribAmt_H")))
                    .WriteAttributeString("MonthlyPayments_H", AssetDebt.Debts.GetSaveAmount(row("MonthlyPayments_H")))
                    .WriteAttributeString("MonthlyPayments_W", AssetDebt.Debts.GetSaveAmount(row("MonthlyPayments_W")))
                End If

                If NodeType = Common.AssetDebt.Debts Then
                    .WriteAttributeString("CurrentValue", AssetDebt.Debts.GetSaveAmount(row("CurrentValue"), row("StatusID"), AssetDebtBase.AmountType.CurrentValue))
                    .WriteAttributeString("TotalOwed", AssetDebt.Debts.GetSaveAmount(row("TotalOwed"), row("StatusID"), AssetDebtBase.AmountType.TotalOwed))
                    .WriteAttributeString("NetValue", AssetDebt.Debts.GetSaveAmount(row("NetValue")))
                    .WriteAttributeString("DistribAmt_H", AssetDebt.Debts.GetSaveAmount(row("DistribAmt_H")))
                    .WriteAttributeString("MonthlyPayments_H", AssetDebt.Debts.GetSaveAmount(row("MonthlyPayments_H")))
                    .WriteAttributeString("MonthlyPayments_W", AssetDebt.Debts.GetSaveAmount(row("MonthlyPayments_W")))
                End If
                ' StatusID and EvalDate come after the amounts, for both assets and debts.
                .WriteAttributeString("StatusID", row("StatusID"))
                .WriteAttributeString("EvalDate", row("EvalDate").ToString())
                .WriteEndElement()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unknown names return Nothing here, unlike the party lookups, which throw; the caller must
    ''' handle that.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim FieldValue As String = Nothing
            Select Case FieldName
                Case Yr
                    FieldValue = "Effective January 1,2011"
                Case "TotalFinExp"
                    ' Formats the combined expense total from FinExpTotal through PrintBO for
                    ' printing.
                    FieldValue = PrintBO.GetPrintAmount(FinExpTotal)
            End Select
            Return FieldValue
        End Get
    End Property
End Class
