' Keeps one case in memory as a set of section objects, each built with a reference back to this
' manager, and handles opening, creating and saving its file. LoadFile checks the file version,
' resets to a blank case, lets the reader fill the sections, and then locks the file. SaveFile has
' every section write into one shared XmlTextWriter, copies the resulting nodes into the reader's
' document, saves and secures the file, and locks it again. The LoadingData flag is shared state:
' while it is set, MarkDirty ignores attempts to mark the case changed. The section properties
' return Nothing until CreateNew or LoadFile has run ResetBaseData.
Imports ElbeZa.CIS.Common.Common
Imports ElbeZa.CDF.Enum
Imports System.Xml
Imports System.Windows.Forms

''' <summary>
''' The main manager class for the whole CIS object space.
''' An object of this class should be created whenever a case
''' is needed in memory.
''' </summary>
Public Class CaseManager
	Inherits System.Object

       ''' <summary>
       ''' The same constant is passed to the reader when a file is checked and loaded, and to
       ''' SecureFile when it is saved, so the reading and writing sides always use one matching
       ''' key.
       ''' </summary>
       Private Const Securekey_ As String = "<file-security-key>"

	''' <summary>
	''' Used only to build DataProvider_ in the constructor.
	''' </summary>
	Private iData_ As ElbeZa.Data.IDataServer
	''' <summary>
	''' These three names are the merge fields recognised by the default GetFieldData property. Any
	''' other name yields Nothing there.
	''' </summary>
	Private Const Yr As String = "Yr"
	Private Const PovertyGuidlineAmt As String = "PGAmt"
	Private Const PovertyGuidlineYear As String = "PGYear"
	Private grpAttorney_ As grpAttorney
	Private PartA_ As PartA
	Private PartB_ As PartB
	Private PartC_ As PartC
	Private PartD_ As PartD
	Private PartE_ As PartE
	Private PartF_ As PartF
	Private PartG_ As PartG
	Private GeneralInfoBO_ As GeneralInfo
       Private PlaintiffInfoBO_ As PlaintiffInfo
	Private DefendantInfoBO_ As DefendantInfo
	Private CourtInfoBO_ As CourtInfo
	Private AttorneyInfoBO_ As AttorneyInfo
       Private OtherAttorneyBO_ As AttorneyInfo
	Private CorrespondentBO_ As Correspondent
       Private CorrespondentLFBO_ As Correspondent
       Private OtherDocs_ As Documents
	Private MiscParty1_ As OtherParty
       Private MiscParty2_ As OtherParty
       Private MiscParty3_ As OtherParty
       Private MiscTextFlds_ As MiscTextFlds
       Private MiscNumFlds_ As MiscNumberFlds
       Private MiscDateFlds_ As MiscDateFlds
       Private ConfLitigantSheet_ As ConfidentialLitigantSheet
	Private InsuranceCertification_ As InsuranceCertification
	Private PriorPendingActionsSummary_ As PriorPendingActionsSummary
	Private EmploymentBenefitsSummary_ As EmploymentBenefitsSummary
	Private CommissionSummary_ As CommissionSummary
	Private ChildSupportWorksheets_ As ChildSupportWorksheets
	''' <summary>
	''' The DefaultSettingsBO property puts a new instance in this field on every read.
	''' </summary>
	Private WithEvents DefaultSettingsBO_ As DefaultSettings
	Private OtherTemplates_ As OtherTemplates
	Private TimerBO_ As Timer
	Private EndNotes_ As EndNotes

	''' <summary>
	''' Path of the file currently held open through fs_. It is empty when no file is held, and
	''' ReleaseFile relies on that to decide whether fs_ needs closing.
	''' </summary>
	Private LoadedFile_ As String = ""
	''' <summary>
	''' Changed only through MarkDirty, so a True that arrives during a load is dropped.
	''' </summary>
	Private mbDataChanged As Boolean = False
	''' <summary>
	''' True while a load or reset is running. It tells MarkDirty to ignore changes that come from
	''' filling in data rather than from the user.
	''' </summary>
	Private mbLoadingData As Boolean = False
	''' <summary>
	''' Created anew by each SaveFile and exposed through TextWriter, so each section's Save writes
	''' into the same XML stream in the order Save calls them.
	''' </summary>
	Private textWriter_ As XmlTextWriter
	''' <summary>
	''' Opened with FileShare.None in ChangeLoadedFile, so the loaded file stays locked against
	''' other processes until it is released or replaced.
	''' </summary>
	Private fs_ As System.IO.FileStream
       Private CISReaderBO_ As CISReader
       Private CISLiteReaderBO_ As CISLiteReader
	' Handles export to other
	Private ExportIncomeToDFS_ As ExportIncomeToDFS
	''' <summary>
	''' ExportALToDFS_ writes its data through ExportAssetsLiabilitiesItems on this class, using the
	''' shared textWriter_.
	''' </summary>
	Private ExportALToDFS_ As ExportAssetLiabilityToDFS
	Private PrintBO_ As Print
	Private DataProvider_ As VersionDataProvider

#Region "New Methods"

	''' <summary>
	''' Only the readers and the version data are set up here. No section objects exist yet, so a
	''' caller must run CreateNew or LoadFile before using PartA, GeneralInfoBO or the other section
	''' properties.
	''' </summary>
	Public Sub New(ByVal server As ElbeZa.Data.IDataServer)
		iData_ = server
           CISReaderBO_ = New CISReader(Me)
           CISLiteReaderBO_ = New CISLiteReader(Me)
		DataProvider_ = New VersionDataProvider(iData_, 400)
		DataProvider_.LoadData()
	End Sub

#Region "Initialize base(A,B..,G Part data)"

	''' <summary>
	''' Replaces every section object with a new one bound to this manager, which drops all data of
	''' the previous case. Both callers reach it through CreateNew with LoadingData set, so changes
	''' made by constructors do not count as user edits.
	''' </summary>
	Private Sub ResetBaseData()

		PartA_ = New PartA(Me)
		grpAttorney_ = New grpAttorney(Me)
		PartB_ = New PartB(Me)
		PartC_ = New PartC(Me)
		PartD_ = New PartD(Me)
		PartE_ = New PartE(Me)
		PartF_ = New PartF(Me)
		PartG_ = New PartG(Me)
		GeneralInfoBO_ = New GeneralInfo(Me)
		OtherDocs_ = New Documents(Me)
           PlaintiffInfoBO_ = New PlaintiffInfo(Me)
		DefendantInfoBO_ = New DefendantInfo(Me)
		CourtInfoBO_ = New CourtInfo(Me)
		AttorneyInfoBO_ = New AttorneyInfo(Me)
		' AttorneyInfo and Correspondent each get two instances. Save tells them apart by the
		' element name it passes to each one.
		OtherAttorneyBO_ = New AttorneyInfo(Me)
		CorrespondentBO_ = New Correspondent(Me)
           CorrespondentLFBO_ = New Correspondent(Me)

           ' Runs after the attorney object is constructed. When reached from CreateNew,
           ' LoadingData is True, so any MarkDirty(True) raised by these defaults is ignored.
           AttorneyInfoBO_.SetDefaultValues()
		ConfLitigantSheet_ = New ConfidentialLitigantSheet(Me)
		InsuranceCertification_ = New InsuranceCertification(Me)
		PriorPendingActionsSummary_ = New PriorPendingActionsSummary(Me)
		EmploymentBenefitsSummary_ = New EmploymentBenefitsSummary(Me)
		CommissionSummary_ = New CommissionSummary(Me)
           ChildSupportWorksheets_ = New ChildSupportWorksheets(Me)
		OtherTemplates_ = New OtherTemplates(Me)
		TimerBO_ = New Timer(Me)
		PrintBO_ = New Print(Me)
		ExportIncomeToDFS_ = New ExportIncomeToDFS(Me)
		ExportALToDFS_ = New ExportAssetLiabilityToDFS(Me)
		EndNotes_ = New EndNotes(Me)
		grpAttorney_.UpdatePreparerStatus()
		MiscParty1_ = New OtherParty(Me)
           MiscParty2_ = New OtherParty(Me)
           MiscParty3_ = New OtherParty(Me)
           MiscTextFlds_ = New MiscTextFlds(Me)
           MiscNumFlds_ = New MiscNumberFlds(Me)
           MiscDateFlds_ = New MiscDateFlds(Me)
       End Sub

#End Region

#End Region

	''' <summary>
	''' Used by various child objects to access
	''' the Data server.
	''' </summary>

	Friend ReadOnly Property DataProvider() As VersionDataProvider
		Get
			Return DataProvider_
		End Get
	End Property

	Public ReadOnly Property FileReader() As CISReader
		Get
               Return CISReaderBO_
		End Get
	End Property

       Private ReadOnly Property CISFileReader() As CISLiteReader
           Get
               Return CISLiteReaderBO_
           End Get
       End Property


       ''' <summary>
	''' Sets the data changed status for the 
	''' Parent object
	''' </summary>
	Friend WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			' A True that arrives while loading is dropped, but False is always accepted. For
			' example, a setter raising True during LoadFile leaves the flag unchanged, and the
			' MarkDirty = False at the end of the load then clears it.
			If Value = True And Me.LoadingData = True Then
				' while loading data the change
				' should not cause dirty.
				Exit Property
			End If
			mbDataChanged = Value
		End Set
	End Property

	Public ReadOnly Property IsDirty() As Boolean
		Get
			Return mbDataChanged
		End Get
	End Property

	Friend Property LoadingData() As Boolean
		Get
			Return mbLoadingData
		End Get
		Set(ByVal Value As Boolean)
			mbLoadingData = Value
		End Set
	End Property

	''' <summary>
	''' Specifies the curret file name of the loaded case
	''' </summary>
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

	Public ReadOnly Property CurrentPovertyGuidelineAmount() As Integer
		Get
			' The fixed value is converted with CInt, so a value that is missing or not numeric
			' raises an exception to the caller.
			Return CInt(DataProvider.GetFixedValue(VersionDataProvider.FixedValCol.POVERTY_AMT.ToString))
		End Get
	End Property

	Public ReadOnly Property CurrentPovertyGuidelineYear() As Integer
		Get
               ' The guideline year is read from the Tax_Year fixed value, not from a column named
               ' for the guideline.
               Return CInt(DataProvider.GetFixedValue(VersionDataProvider.FixedValCol.Tax_Year.ToString))
		End Get
	End Property

	Public ReadOnly Property DefaultSettingsBO() As DefaultSettings
		Get
			' Each read builds a fresh DefaultSettings, so two reads return different objects, and
			' settings changed on one are not seen through a later read.
			DefaultSettingsBO_ = New DefaultSettings
			Return DefaultSettingsBO_
		End Get
	End Property

	Public ReadOnly Property GroupAttorney() As grpAttorney
		Get
			Return grpAttorney_
		End Get
	End Property

	Public ReadOnly Property PartA() As PartA
		Get
			Return PartA_
		End Get
	End Property

	Public ReadOnly Property PartB() As PartB
		Get
			Return PartB_
		End Get
	End Property

	Public ReadOnly Property PartC() As PartC
		Get
			Return PartC_
		End Get
	End Property


	Public ReadOnly Property PartD() As PartD
		Get
			Return PartD_
		End Get
	End Property

	Public ReadOnly Property PartE() As PartE
		Get
			Return PartE_
		End Get
	End Property

	Public ReadOnly Property PartF() As PartF
		Get
			Return PartF_
		End Get
	End Property

	Public ReadOnly Property PartG() As PartG
		Get
			Return PartG_
		End Get
	End Property
	Public ReadOnly Property GeneralInfoBO() As GeneralInfo
		Get
			Return GeneralInfoBO_
		End Get
	End Property

	Public ReadOnly Property PlaintiffInfoBO() As PlaintiffInfo
		Get
			Return PlaintiffInfoBO_
		End Get
	End Property
	Public ReadOnly Property DefendantInfoBO() As DefendantInfo
		Get
			Return DefendantInfoBO_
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
	Public ReadOnly Property CorrespondentBO() As Correspondent
		Get
			Return CorrespondentBO_
		End Get
       End Property
       Public ReadOnly Property CorrespondentLFBO() As Correspondent
           Get
               Return CorrespondentLFBO_
           End Get
       End Property
       Public ReadOnly Property ConfidentialLitigantSheet() As ConfidentialLitigantSheet
		Get
			Return ConfLitigantSheet_
		End Get
	End Property

	Public ReadOnly Property InsuranceCertification() As InsuranceCertification
		Get
			Return InsuranceCertification_
		End Get
	End Property
	Public ReadOnly Property PriorPendingActionsSummary() As PriorPendingActionsSummary
		Get
			Return PriorPendingActionsSummary_
		End Get
	End Property

	Public ReadOnly Property EmploymentBenefitsSummary() As EmploymentBenefitsSummary
		Get
			Return EmploymentBenefitsSummary_
		End Get
	End Property

	Public ReadOnly Property CommissionSummary() As CommissionSummary
		Get
			Return CommissionSummary_
		End Get
	End Property

	Public ReadOnly Property ChildSupportWorksheets() As ChildSupportWorksheets
		Get
			Return ChildSupportWorksheets_
		End Get
	End Property

	Public ReadOnly Property OtherTemplates() As OtherTemplates
		Get
			Return OtherTemplates_
		End Get
	End Property
	Public ReadOnly Property TimerBO() As Timer
		Get
			Return TimerBO_
		End Get
	End Property

	Public ReadOnly Property PrintBO() As Print
		Get
			Return PrintBO_
		End Get
	End Property
	Public ReadOnly Property ExportIncomeToDFS() As ExportIncomeToDFS
		Get
			Return ExportIncomeToDFS_
		End Get
	End Property
	Public ReadOnly Property ExportALToDFS() As ExportAssetLiabilityToDFS
		Get
			Return ExportALToDFS_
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
       Public ReadOnly Property DefaultWorkSheet() As Worksheet
           Get
               ' Returns Nothing when the worksheets object or its list does not exist yet, for
               ' example before CreateNew has run.
               Dim retV As Worksheet = Nothing
               If Not Me.ChildSupportWorksheets Is Nothing AndAlso _
                   Not Me.ChildSupportWorksheets.WorksheetsList Is Nothing Then
                   retV = Me.ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet()
               End If
               Return retV
           End Get
       End Property
       Public ReadOnly Property EndNotes() As EndNotes
           Get
               Return EndNotes_
           End Get
       End Property

#Region "File Related Methods"
       ''' <summary>
       ''' Create a new blank case.
       ''' </summary>
       Public Sub CreateNew()
           ' LoadingData is set before anything is rebuilt so that the new sections do not mark
           ' the case dirty. ChangeLoadedFile("") closes any lock on the previous file. The reader
           ' is reset before the sections, and the Finally clears the flag even when an exception
           ' is rethrown.
           Try
               LoadingData = True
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
       ''' Opens a xml file and loads it
       ''' </summary>
       ''' <param name="FileName">Name of the file to be opened</param>
       ''' <remarks>
       ''' This gets the version of the file from the file itself
       ''' and then loads the file with the file reader.
       ''' </remarks>
       Public Sub LoadFile(ByVal FileName As String)
           Try
               ' Any exception from the version check or the load lands in the Catch, which resets
               ' to a blank case before rethrowing. A file that fails here therefore replaces the
               ' current case with an empty one.
               Dim esFileVer As CISFileVersion = CISFileVersion.CIS2_800
               esFileVer = FileReader.GetFileVersion(FileName, Securekey_)

               CreateNew()
               ' Set again because CreateNew's Finally has just cleared it, and the reader's work
               ' below must not mark the case dirty.
               LoadingData = True

               FileReader.LoadFile(FileName, Securekey_)

               ' The lock is taken only after the reader has finished with the file. Opening it
               ' earlier with FileShare.None could block the reader's own access.
               ChangeLoadedFile(FileName)
               ' Totals are recalculated while LoadingData is still True, so the recalculation
               ' leaves the case clean.
               PartD.UpdateAllTotalFromABC()
               MarkDirty = False

           Catch ex As Exception
               ' The flag is cleared before CreateNew, which sets and clears it again. The result
               ' is a blank case, no file locked and an empty LoadedFileName, and then the
               ' original exception is rethrown.
               LoadingData = False
               CreateNew()
               Throw
           Finally
               LoadingData = False
           End Try
       End Sub

       ''' <summary>
       ''' Asks the user to confirm converting an older-format file, with No as the default button.
       ''' It returns True only when the user answers Yes and CreateBackup succeeds. A No leaves
       ''' bBackup False.
       ''' </summary>
       Private Function LoadCIS10_4File(ByVal FileName As String) As Boolean
           Dim bBackup As Boolean = False
           Try
               Dim msg As String = _
                    "Your file will be saved in a new CIS 2.0 file format. While every attempt is made to preserve " + vbCrLf + _
                    "the earlier format data, some information may be presented differently or lost in the conversion. " + vbCrLf + _
                    "A backup file of imported data will be created automatically. Carefully review data imported to " + vbCrLf + _
                    "the CIS 2.0 file, and make needed corrections. Continue ? "
               Dim result As DialogResult = _
                                   MessageBox.Show(msg, "Convert", MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
               If result = DialogResult.Yes Then
                   ' The backup is a copy of the file on disk before conversion. Its result
                   ' becomes the return value.
                   bBackup = CreateBackup(FileName)
               End If
           Catch ex As Exception
               Throw
           Finally

           End Try
           Return bBackup
       End Function

       ''' <summary>
       ''' Returns True only when a license for the required module exists and the user then answers
       ''' Yes to the conversion warning. Without a license it shows a message and returns False
       ''' before asking anything.
       ''' </summary>
       Private Function LoadFamilySoftFile(ByVal FileName As String) As Boolean
           Dim bConvert As Boolean = False
           Try
               Dim lIsValidLicKeyExists As Boolean = False
               Dim VersionRecd As New CISKey.clsMain
               Dim sMsg As String
               Try
                   ' The license check runs first, so an unlicensed user never sees the conversion
                   ' prompt.
                   lIsValidLicKeyExists = VersionRecd.IsPracticeValid(CISKey.clsMain.CISModules.CISModule_SP, _
                                                       "", "", False)
                   If lIsValidLicKeyExists = False Then
                       MessageBox.Show("Your CIS is not licensed to read FamilySoft converted files." + vbCrLf + _
                                       "Please contact Brightline Systems.")
                       Return False
                   End If

                   sMsg = "This is a FamilySoft converted CIS data file. While every attempt is made to preserve " + vbCrLf + _
                    "the FamilySoft format data, some information may be presented differently or lost in the " + vbCrLf + _
                    "conversion. You must carefully review all screens, printouts, check support worksheet " + vbCrLf + _
                    "calculations and make needed corrections. Continue ? "
                   Dim result As DialogResult = _
                                       MessageBox.Show(sMsg, "Convert", MessageBoxButtons.YesNo, _
                                       MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                   If result = DialogResult.Yes Then
                       bConvert = True
                   End If
               Catch ex As Exception
                   Throw
               End Try

           Finally
           End Try
           Return bConvert
       End Function


       ''' <summary>
       ''' Copies the file into a Backup subfolder beside it, creating the folder if needed. The
       ''' backup name is the original name without its extension, plus the date, the time and a
       ''' .cib extension. It returns False for an empty path, a missing file or a path with no
       ''' backslash, and True once the copy is made. File.Copy overwrites an existing backup of the
       ''' same name.
       ''' </summary>
       Private Function CreateBackup(ByVal FilePath As String) As Boolean
           Dim sFileName As String = ""
           Dim sPreFix As String = ""
           Dim sBackupName As String = ""
           Dim sFileNameWePressExt As String

           If FilePath.Trim.Length = 0 Then
               Return False
           End If
           Try
               If Not System.IO.File.Exists(FilePath) Then
                   Return False
               End If

               ' For a UNC path, the search skips the first character. The resulting ix is
               ' relative to that shortened string, so ix + 1 is the position of the last
               ' backslash in the full path, and the two Substring calls use that offset.
               If FilePath.StartsWith("\\") Then
                   Dim ix As Integer = FilePath.Trim.Substring(1).LastIndexOfAny("\")
                   If ix > 0 Then
                       sPreFix = FilePath.Substring(0, ix + 1)
                       sPreFix = sPreFix & "\Backup"
                       sFileName = FilePath.Substring(ix + 1, FilePath.Length - ix - 1)
                       Common.MakeSureFolderExists(sPreFix)

                   End If
               Else
                   ' For a local path, the folder is everything before the last backslash. A
                   ' backslash at position 0, or none at all, leaves sFileName empty, and the
                   ' function returns False below.
                   Dim ix As Integer = FilePath.Trim.LastIndexOfAny("\")
                   If ix > 0 Then
                       sPreFix = FilePath.Trim.Substring(0, ix)
                       sPreFix = sPreFix & "\Backup"
                       sFileName = FilePath.Substring(ix, FilePath.Length - ix)
                       Common.MakeSureFolderExists(sPreFix)
                   End If
               End If

               If sFileName.Trim.Length = 0 Then
                   Return False
               End If
               Dim iLenFileNameWithoutPath As Integer = 0
               ' If the name has no dot, LastIndexOf returns -1 and Substring throws. The Catch
               ' rethrows that exception to the caller.
               iLenFileNameWithoutPath = sFileName.LastIndexOf(".")
               sFileNameWePressExt = sFileName.Substring(0, iLenFileNameWithoutPath)
               ' The format gives the full month name, then the day, a comma and the year.
               Dim sDate As String = String.Format("{0:MMMM dd, yyyy}", Convert.ToDateTime(System.DateTime.Now.Date))
               Dim sTime As String = System.DateTime.Now.ToShortTimeString()
               ' Colons from the short time are replaced with spaces because Windows file names
               ' cannot contain a colon.
               sTime = sTime.Replace(":", " ")
               sBackupName = sPreFix & "\" & sFileNameWePressExt & "_" & sDate & "_" & sTime & ".cib"
               System.IO.File.Copy(FilePath, sBackupName, True)

           Catch ex As Exception
               Throw
           End Try

           Return True
       End Function

       ''' <summary>
       ''' Closes fs_ only when a file name is recorded. This depends on LoadedFile_ being non-empty
       ''' exactly while fs_ is open, which ChangeLoadedFile maintains.
       ''' </summary>
       Private Sub ReleaseFile()
           If LoadedFileName.Trim.Length > 0 Then
               fs_.Close()
           End If
       End Sub
       ''' <summary>
       ''' Releases the previous lock, then opens the new file for read/write with no sharing. An
       ''' empty name just leaves nothing locked. If the open fails, the old stream is already
       ''' closed, so the name is cleared to keep ReleaseFile from closing it again, and the
       ''' exception is rethrown.
       ''' </summary>
       Private Sub ChangeLoadedFile(ByVal FileName As String)
           Try
               ReleaseFile()
               If FileName.Trim.Length > 0 Then
                   Dim fNew As New System.IO.FileInfo(FileName)
                   fs_ = fNew.Open(System.IO.FileMode.Open, System.IO.FileAccess.ReadWrite, IO.FileShare.None)
               End If
               LoadedFile_ = FileName
           Catch ex As Exception
               LoadedFile_ = ""
               Throw
           End Try
       End Sub
       ''' <summary>
       ''' Reads the lighter format into the sections that already exist, without calling CreateNew
       ''' first and without changing LoadedFileName or the file lock. A failure resets to a blank
       ''' case and rethrows.
       ''' </summary>
       Public Sub LoadCISLite(ByVal FileName As String)
           Try
               LoadingData = True
               CISLiteReaderBO_.LoadFile(FileName)
               ' LoadingData must be cleared before MarkDirty = True, because the setter ignores
               ' True while loading. The case is left marked as changed after the import.
               LoadingData = False
               MarkDirty = True
           Catch ex As Exception
               LoadingData = False
               CreateNew()
               Throw
           Finally
               LoadingData = False

           End Try
       End Sub

       ''' <summary>
       ''' Builds the whole case as XML in memory, copies the cis, export and template nodes into
       ''' the reader's document, and saves that document to FileName. It then secures the file and
       ''' locks it as the loaded file, so a save under a new name also changes LoadedFileName.
       ''' </summary>
       Public Function SaveFile(ByVal FileName As String) As Integer
           Dim ErrDuplicate As Integer = 0
		Dim txtWriter As System.IO.TextWriter = New System.IO.StringWriter()
           textWriter_ = New XmlTextWriter(txtWriter)
		With textWriter_
               .WriteStartDocument()
               ' The temporary wrapper root lets the cis section and the two export sections sit
               ' side by side in one well-formed document, which is parsed below.
               .WriteStartElement("valdalor")

			Save()
               ' The two export sections are written only when either export has been invoked, and
               ' then both are written together.
               If Me.ExportIncomeToDFS.Invoked = True Or Me.ExportALToDFS.Invoked = True Then
                   Me.ExportIncomeToDFS.Save()
                   Me.ExportALToDFS.Save()
               End If
			.WriteEndElement()
               .WriteEndDocument()

               .Close()
		End With

		Dim XmlDoc As New Xml.XmlDocument
		' The XML is first built in memory under a temporary "valdalor" root and then parsed,
		' so single sections can be taken from it by tag name.
		XmlDoc.LoadXml(txtWriter.ToString)
		' Item(0) on an empty XmlNodeList returns Nothing, so the two export nodes are Nothing
		' when no export was written above.
		Dim cisNode As Xml.XmlNode = XmlDoc.GetElementsByTagName("cis")(0)
           Dim ExportIncomeNode As Xml.XmlNode = XmlDoc.GetElementsByTagName("ExportIncome")(0)
           Dim ExportALNode As Xml.XmlNode = XmlDoc.GetElementsByTagName("ExportAL")(0)
		' use above to share the version info.
           Dim refFile As BaseCISFile = FileReader.FileVer
		refFile.AppendOrReplaceNode(cisNode, "cis")
           refFile.AppendOrReplaceNode(ExportIncomeNode, "ExportIncome")
           refFile.AppendOrReplaceNode(ExportALNode, "ExportAL")
           refFile.AppendOrReplaceNode(OtherTemplates_.DataNode, "CISOtherTemplates")
           ' The case's own FileShare.None stream would stop xmlDoc.Save from writing the file, so
           ' the lock is dropped first and taken again after securing.
           ReleaseFile()
		refFile.xmlDoc.Save(FileName)
		refFile = Nothing

		' Securing runs on the finished XML file before it is locked again, and it uses the same
		' key that LoadFile passes to the reader.
		SecureFile(FileName, Securekey_)
		ChangeLoadedFile(FileName)

		' The flag is cleared only after every write step above has succeeded. An exception
		' earlier leaves the case marked dirty.
		MarkDirty = False
           Return ErrDuplicate
	End Function

	Private Sub SecureFile(ByVal FileName As String, ByVal KeyValue As String)
		Dim fs As ElbeZa.FileSecurity.Security = Nothing
		fs = New ElbeZa.FileSecurity.Security
		fs.secureWrite(FileName.Trim, KeyValue)
	End Sub

	''' <summary>
	''' Writes the cis element. The order of the calls sets the order of child elements, and every
	''' section writes into textWriter_, so SaveFile must create the writer before calling this.
	''' Part E is not saved by PartE_ itself; its asset and liability tables are written here
	''' through CreateAssetsLiabilitiesItems.
	''' </summary>
	Private Sub Save()
		With textWriter_
			.WriteStartElement("cis")
			.WriteAttributeString("document_type", "CIS")
			' The version attribute holds the numeric value of the enum member, not its name.
			.WriteAttributeString("docVersion", CStr(CISFileVersion.CIS2_800))

			.WriteAttributeString("CIS_STATE", "NJ")
			grpAttorney_.Save()
			PartA_.Save()
			PartB_.Save()
			PartC_.Save()
               PartD_.Save()

			.WriteStartElement("part_e")
               CreateAssetsLiabilitiesItems(AssetLiability.Assets)
               CreateAssetsLiabilitiesItems(AssetLiability.Liabilities)
			.WriteEndElement()

			PartF_.Save()
			PartG_.Save()
			ConfLitigantSheet_.Save()
			InsuranceCertification_.Save()
			PriorPendingActionsSummary_.Save()
			EmploymentBenefitsSummary_.Save()
			CommissionSummary_.Save()
			ChildSupportWorksheets_.SaveData()
			GeneralInfoBO_.Save()
               PlaintiffInfoBO_.Save()
			DefendantInfoBO_.Save()
			CourtInfoBO_.Save()


			AttorneyInfoBO_.Save("AI")
			OtherAttorneyBO_.Save("OtherAttInfo")

               CorrespondentBO_.Save("Correspondent")
               CorrespondentLFBO_.Save("CorrespondentLF")

			TimerBO.Save()
               Me.EndNotes.Save()
               OtherDocs_.Save()
               MiscParty1_.Save("MiscParty1")
               MiscParty2_.Save("MiscParty2")
               MiscParty3_.Save("MiscParty3")
               MiscTextFlds_.Save()
               MiscNumFlds_.Save()
               MiscDateFlds_.Save()
               .WriteEndElement()
           End With
	End Sub

       ''' <summary>
       ''' Picks the assets or liabilities table and its notes, writes one wrapper element, and
       ''' passes each row with its table index. Only the liabilities element gets the
       ''' includeassetexempt attribute.
       ''' </summary>
       Friend Sub CreateAssetsLiabilitiesItems(ByVal NodeType As AssetLiability)
           Dim sNodeName As String = ""
           Dim config As DataTable = Nothing
           Dim sNotes As String = ""
           Select Case NodeType
               Case AssetLiability.Assets
                   sNodeName = "assets"
                   config = PartE_.Assets.DataTable
                   sNotes = PartE_.AssetsNotes

               Case AssetLiability.Liabilities
                   sNodeName = "liabilities"
                   config = PartE_.Liabilities.DataTable
                   sNotes = PartE_.LiabilitiesNotes
           End Select
           With textWriter_
               .WriteStartElement(sNodeName)
               .WriteAttributeString("notes", sNotes)
               If NodeType = AssetLiability.Liabilities Then
                   .WriteAttributeString("includeassetexempt", PartE_.IncludeAssetExempt)
               End If
               Dim i As Integer
               For i = 0 To config.Rows.Count - 1
                   ' The table index, not a count of written rows, becomes the element name.
                   ' Skipped rows leave gaps, so rows 0 and 2 being kept gives n0 and n2.
                   AddAssetLiabilityRowItem(config.Rows(i), i, NodeType)
               Next
               .WriteEndElement()
           End With
       End Sub

       ''' <summary>
       ''' A row is written only if something in it is set: a description, details, a title, the
       ''' exempt flag, a nonzero amount, an evaluation date, or a status other than Add. A blank
       ''' row still in Add status is skipped.
       ''' </summary>
       Private Sub AddAssetLiabilityRowItem(ByVal row As DataRow, ByVal RowNum As Integer, ByVal NodeType As AssetLiability)
           Dim sDescription As String = ""

		If row.IsNull("Description") = False Then
			sDescription = row("Description").ToString()

		End If
		If sDescription.Trim.Length > 0 Or CInt(row("TitleID")) <> 0 Or CBool(row("Exempt")) = True Or _
			PartE.Assets.GetAmount(row("CurrentValue"), CType(row("StatusID"), Common.PPStatus)) <> 0 Or PartE.Assets.GetAmount(row("TotalOwed"), CType(row("StatusID"), Common.PPStatus)) <> 0 Or _
			row("EvalDate").ToString.Trim.Length > 0 Or _
			row("Details").ToString().Trim.Length > 0 Or _
			CInt(row("StatusID")) <> Common.PPStatus.Add Then

			Dim sName As String = "n" & RowNum.ToString
			With textWriter_
				.WriteStartElement(sName)
				.WriteAttributeString("AssetLiabilityID", row("AssetLiabilityID").ToString())
				.WriteAttributeString("GroupID", CStr(row("GroupID")))
				.WriteAttributeString("Description", row("Description").ToString())
				.WriteAttributeString("Details", row("Details").ToString())
				.WriteAttributeString("TitleID", CStr(row("TitleID")))
				.WriteAttributeString("Exempt", CStr(row("Exempt")))
				.WriteAttributeString("NonMatrialExempt", CStr(row("NonMatrialExempt")))
				.WriteAttributeString("DistributionOptionID", CStr(row("DistributionOptionID")))
                   .WriteAttributeString("DistribPer_D", CStr(GetAmount(row("DistribPer_D"))))
                   .WriteAttributeString("DistribPer_P", CStr(GetAmount(row("DistribPer_P"))))
				.WriteAttributeString("DistribAmt_D", CStr(GetAmount(row("DistribAmt_D"))))
				.WriteAttributeString("DistribDebtMthlyAmt_D", row("DistribDebtMthlyAmt_D").ToString())
				.WriteAttributeString("DistribDebtMthlyAmt_P", row("DistribDebtMthlyAmt_P").ToString())
				.WriteAttributeString("Notes", row("Notes").ToString())
                   If NodeType = AssetLiability.Assets Then
                       ' Amounts go through GetSaveAmount with the row's status and the amount
                       ' type, rather than being copied as raw column values.
                       .WriteAttributeString("CurrentValue", PartE.Assets.GetSaveAmount(row("CurrentValue"), CType(row("StatusID"), Common.PPStatus), AssetLiabilityBase.AmountType.CurrentValue))
                       .WriteAttributeString("TotalOwed", PartE.Assets.GetSaveAmount(row("TotalOwed"), CType(row("StatusID"), Common.PPStatus), AssetLiabilityBase.AmountType.TotalOwed))
                   End If
                   If NodeType = AssetLiability.Liabilities Then
                       .WriteAttributeString("CurrentValue", PartE.Liabilities.GetSaveAmount(row("CurrentValue"), CType(row("StatusID"), Common.PPStatus), AssetLiabilityBase.AmountType.CurrentValue))
                       .WriteAttributeString("TotalOwed", PartE.Liabilities.GetSaveAmount(row("TotalOwed"), CType(row("StatusID"), Common.PPStatus), AssetLiabilityBase.AmountType.TotalOwed))
                   End If
                   .WriteAttributeString("SubToDisAmt", row("SubToDisAmt").ToString())
				.WriteAttributeString("StatusID", CStr(row("StatusID")))
				.WriteAttributeString("EvalDate", row("EvalDate").ToString())
				.WriteEndElement()
			End With
		End If
	End Sub

       ''' <summary>
       ''' Works like CreateAssetsLiabilitiesItems for the export file, but writes no notes
       ''' attributes. Liability rows in the ChildSupport_Arrears group are left out entirely.
       ''' </summary>
       Friend Sub ExportAssetsLiabilitiesItems(ByVal NodeType As AssetLiability)
           Dim sNodeName As String = ""
           Dim config As DataTable = Nothing
           Dim sNotes As String = ""
           Dim i As Integer
           Dim row As DataRow
           Select Case NodeType
               Case AssetLiability.Assets
                   sNodeName = "assets"
                   config = PartE_.Assets.DataTable
                   sNotes = PartE_.AssetsNotes

               Case AssetLiability.Liabilities
                   sNodeName = "liabilities"
                   config = PartE_.Liabilities.DataTable
                   sNotes = PartE_.LiabilitiesNotes
           End Select

           With textWriter_
               .WriteStartElement(sNodeName)

               For i = 0 To config.Rows.Count - 1
                   row = config.Rows(i)
                   If NodeType = AssetLiability.Assets Then
                       ExportAssetLiabilityRowItem(config.Rows(i), i, NodeType)
                   End If
                   If NodeType = AssetLiability.Liabilities Then
                       If CInt(row("GroupID")) <> AssetLibCatg.ChildSupport_Arrears Then
                           ExportAssetLiabilityRowItem(config.Rows(i), i, NodeType)
                       End If
                   End If

               Next
               .WriteEndElement()
           End With
       End Sub
       ''' <summary>
       ''' Writes a row for the export, which expects values from the husband's side. The plaintiff
       ''' and defendant columns are mapped to that side according to which party the plaintiff is.
       ''' The same test as AddAssetLiabilityRowItem decides whether the row is written at all.
       ''' </summary>
       Private Sub ExportAssetLiabilityRowItem(ByVal row As DataRow, ByVal RowNum As Integer, ByVal NodeType As AssetLiability)
           Dim sDescription As String = ""
           Dim sSubToDisAmt As Double
           Dim eDisOpt As Common.DistributionType
           Dim iDistribAmt_P As Integer
           If row.IsNull("Description") = False Then
               sDescription = row("Description").ToString()
           End If
           If sDescription.Trim.Length > 0 Or CInt(row("TitleID")) <> 0 Or CBool(row("Exempt")) = True Or _
               PartE.Assets.GetAmount(row("CurrentValue"), CType(row("StatusID"), Common.PPStatus)) <> 0 Or PartE.Assets.GetAmount(row("TotalOwed"), CType(row("StatusID"), Common.PPStatus)) <> 0 Or _
               row("EvalDate").ToString.Trim.Length > 0 Or _
               row("Details").ToString().Trim.Length > 0 Or _
               CInt(row("StatusID")) <> Common.PPStatus.Add Then

               Dim sName As String = "n" & RowNum.ToString
               With textWriter_
                   .WriteStartElement(sName)
                   .WriteAttributeString("Description", row("Description").ToString())
				.WriteAttributeString("AssetLiabilityID", row("AssetLiabilityID").ToString())
				.WriteAttributeString("GroupID", CStr(row("GroupID")))
                   ' The party title is converted by ConverPDPartyTypeToHW using the current
                   ' plaintiff setting. The same stored title can therefore be exported
                   ' differently depending on GroupAttorney.PlaintiffIs.
                   .WriteAttributeString("TitleID", CStr(ConverPDPartyTypeToHW(CType(Me.GroupAttorney.PlaintiffIs, Common.PlaintiffIs), CType(row("TitleID"), Common.ALPartyType))))
                   .WriteAttributeString("Exempt", CStr(row("Exempt")))

                   sSubToDisAmt = GetAmount(row("SubToDisAmt"))
				.WriteAttributeString("SubToDisAmt", CStr(sSubToDisAmt))
				eDisOpt = CType(row("DistributionOptionID"), Common.DistributionType)
				.WriteAttributeString("DistributionOptionID", CStr(CInt(eDisOpt)))
                   ' The husband's percentage comes from the plaintiff column when the plaintiff
                   ' is the husband, and from the defendant column otherwise.
                   If Me.GroupAttorney.PlaintiffIs = Common.PlaintiffIs.Husband Then
                       .WriteAttributeString("DistribPer_H", CStr(GetAmount(row("DistribPer_P"))))
                   Else
                       .WriteAttributeString("DistribPer_H", CStr(GetAmount(row("DistribPer_D"))))
                   End If

                   ' Read into an Integer, so a fractional stored amount is converted to a whole
                   ' number before it is written or subtracted.
                   iDistribAmt_P = GetAmount(row("DistribAmt_D"))
                   ' When the plaintiff is the husband, the stored share belongs to the other
                   ' side, so its complement is written: a 40 percent share becomes 60, and 4000
                   ' of a 10000 amount subject to distribution becomes 6000.
                   If Me.GroupAttorney.PlaintiffIs = Common.PlaintiffIs.Husband Then
                       If eDisOpt = Common.DistributionType.Percent Then
                           .WriteAttributeString("DistribAmt_H", CStr(100 - iDistribAmt_P))
                       Else
                           .WriteAttributeString("DistribAmt_H", CStr(sSubToDisAmt - iDistribAmt_P))
                       End If
                   Else
                       ' When the plaintiff is not the husband, the defendant's stored value is
                       ' written unchanged.
                       .WriteAttributeString("DistribAmt_H", CStr(iDistribAmt_P))
                   End If
                   If NodeType = AssetLiability.Assets Then
                       .WriteAttributeString("CurrentValue", PartE.Assets.GetSaveAmount(row("CurrentValue"), CType(row("StatusID"), Common.PPStatus), AssetLiabilityBase.AmountType.CurrentValue))
                       .WriteAttributeString("TotalOwed", PartE.Assets.GetSaveAmount(row("TotalOwed"), CType(row("StatusID"), Common.PPStatus), AssetLiabilityBase.AmountType.TotalOwed))
                   End If
                   If NodeType = AssetLiability.Liabilities Then
                       .WriteAttributeString("CurrentValue", PartE.Liabilities.GetSaveAmount(row("CurrentValue"), CType(row("StatusID"), Common.PPStatus), AssetLiabilityBase.AmountType.CurrentValue))
                       .WriteAttributeString("TotalOwed", PartE.Liabilities.GetSaveAmount(row("TotalOwed"), CType(row("StatusID"), Common.PPStatus), AssetLiabilityBase.AmountType.TotalOwed))
                   End If
                   .WriteAttributeString("EvalDate", row("EvalDate").ToString())

                   .WriteEndElement()
               End With
		End If
	End Sub
	''' <summary>
	''' The new worksheet is added while LoadingData is set, so adding it does not by itself mark
	''' the case as changed.
	''' </summary>
	Public Function AddNewWorkSheet() As Worksheet
		LoadingData = True
		Dim NewWrkSheet As Worksheet = Me.ChildSupportWorksheets.WorksheetsList.Add()
		LoadingData = False
		Return NewWrkSheet
       End Function
       ''' <summary>
       ''' Returns merge field data for Yr, PGAmt and PGYear.
       ''' </summary>
       Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
           Get
               ' Unknown field names leave sValue as Nothing, and that is what the caller
               ' receives.
               Dim sValue As String = Nothing
               Select Case FieldName
                   Case CaseManager.Yr
                       ' The Yr field is filled from the data provider's footer merge text, not
                       ' from a year value held here.
                       sValue = DataProvider.GetFooterMerge()
                   Case CaseManager.PovertyGuidlineAmt
                       sValue = CStr(CurrentPovertyGuidelineAmount)
                   Case CaseManager.PovertyGuidlineYear
                       sValue = CStr(CurrentPovertyGuidelineYear)
               End Select
               Return sValue
           End Get
       End Property
#End Region

   End Class 'CaseManager
