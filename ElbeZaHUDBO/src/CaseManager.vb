Option Explicit On
Imports ElbeZa.FileSecurity
Imports System.Xml
Imports ElbeZa.Data
Imports System.IO
Imports ElbeZa.HUD.BO.Constants

''' <summary>
''' Holds one case at a time. CreateNew builds an empty Purchase. LoadFile and NewBasedOnTemplate
''' fill a new Purchase through the HudRefReader. SaveFile writes the case to XML, secures the file
''' and reopens it under an exclusive lock. The extension and filter functions all follow
''' LoadedFileType, which only CreateNew sets.
''' </summary>
Public Class CaseManager
    'Private key used to secure files
    Dim Securekey_ As String = "YOUR_FILE_SECURITY_KEY"
    ''' <summary>
    ''' Each read of DefaultSettingsBO assigns a new instance to this field.
    ''' </summary>
    Private WithEvents DefaultSettingsBO_ As DefaultSettings
    Private iData_ As IDataServer
    ''' <summary>
    ''' Passed to GetMasterTasks by CreateNew. A value assigned through UserDataServer is used from
    ''' the next CreateNew onward.
    ''' </summary>
    Private userDataServer_ As IDataServer
    ''' <summary>
    ''' Created once in the constructor with this manager passed in, and reused for every file or
    ''' template read.
    ''' </summary>
    Private HudRefReaderBO_ As HudRefReader
    'An FileStream to get exclusive ReadWrite access to the Loaded File
    Private fs_ As FileStream
    ''' <summary>
    ''' An empty path means no file is held open. ReleaseFile uses the trimmed length of this path
    ''' to decide whether to close fs_.
    ''' </summary>
    Private LoadedFile_ As String = ""
    ''' <summary>
    ''' Assigned only in CreateNew, which LoadFile and NewBasedOnTemplate both call before reading.
    ''' </summary>
    Private LoadedFileType_ As FileType
    ''' <summary>
    ''' Stays Purchase unless the settings name Refinance. A failed load rebuilds an empty case of
    ''' this type.
    ''' </summary>
    Private DefaultFileType_ As FileType = FileType.Purchase
    Private FileVersion_ As String
    'Dirty flag
    Private mbDataChanged As Boolean = False
    ''' <summary>
    ''' True while a case is being built or read. The setter also pushes the flag into the
    ''' Purchase's tax proration and state charges cache.
    ''' </summary>
    Private mbLoadingData As Boolean = False

    ' Purchase Object
    Private PurchaseBO_ As Purchase

    'Local xml writer for current task.
    Private textWriter_ As XmlTextWriter
    ''' <summary>
    ''' Created once in the constructor and never replaced by this class.
    ''' </summary>
    Private TemplateFields_ As DocFields = Nothing

    ''' <summary>
    ''' PurchaseBO stays Nothing until CreateNew, LoadFile or NewBasedOnTemplate runs, so one of
    ''' them must be called before SaveFile.
    ''' </summary>
    Public Sub New(ByVal server As IDataServer, ByVal userDataServer As IDataServer)
        iData_ = server
        userDataServer_ = userDataServer
        HudRefReaderBO_ = New HudRefReader(Me)
        TemplateFields_ = New DocFields
        SetDefaultFileType()
    End Sub
    Private ReadOnly Property FileReader() As HudRefReader
        Get
            Return HudRefReaderBO_
        End Get
    End Property
    Public ReadOnly Property DataServer() As IDataServer
        Get
            Return iData_
        End Get
    End Property
    Public Property UserDataServer() As IDataServer
        Get
            Return userDataServer_
        End Get
        Set(ByVal Value As IDataServer)
            userDataServer_ = Value
        End Set
    End Property
    Public ReadOnly Property TemplateFields() As DocFields
        Get
            Return TemplateFields_
        End Get
    End Property
    ''' <summary>
    ''' Friend so that objects in the same assembly can flag edits. IsDirty is the public read side.
    ''' </summary>
    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            mbDataChanged = Value
        End Set
    End Property
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return mbDataChanged
        End Get
    End Property
    Public ReadOnly Property DefaultFileType() As FileType
        Get
            Return DefaultFileType_
        End Get
    End Property
    Private Sub SetDefaultFileType()
        ' Reading DefaultSettingsBO constructs fresh settings, so the default type reflects the
        ' settings as they stand when the manager is built.
        Dim myDefault As DefaultSettings = Me.DefaultSettingsBO
        ' Compares the stored text with the enum name. A stored "Refinance" switches the default,
        ' and any other text leaves Purchase.
        If myDefault.DefaultFileType = FileType.Refinance.ToString Then
            DefaultFileType_ = FileType.Refinance
        End If
    End Sub
    Friend Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData = Value
            ' The flag can change before any Purchase exists. In CreateNew the True value is set
            ' before the new Purchase is built, so it reaches the previous Purchase. The False
            ' value set in the Finally block reaches the new one.
            If Not PurchaseBO_ Is Nothing Then
                PurchaseBO_.TaxProration.LoadingData = Value
                PurchaseBO_.StateChargesMainCache.LoadingData = Value
            End If
        End Set
    End Property
    Public ReadOnly Property DefaultSettingsBO() As DefaultSettings
        Get
            ' Each access builds a new DefaultSettings, so changes made to a previously returned
            ' instance are not seen by the next caller.
            DefaultSettingsBO_ = New DefaultSettings
            Return DefaultSettingsBO_
        End Get
    End Property
    Public Property FileVersion() As String
        Get
            Return FileVersion_
        End Get
        Set(ByVal Value As String)
            FileVersion_ = Value
        End Set
    End Property

    Public ReadOnly Property PurchaseBO() As Purchase
        Get
            Return PurchaseBO_
        End Get
    End Property
    Public ReadOnly Property TextWriter() As XmlTextWriter
        Get
            Return textWriter_
        End Get
    End Property
    '****************************************************************************************************
    'Property    : LoadedFileName
    'Purpose     : Returns current file path loaded
    'Parameters  : 
    'Returns     : File Path
    'Date        : 06/23/2009
    '****************************************************************************************************/
    Public ReadOnly Property LoadedFileName() As String
        Get
            Return LoadedFile_
        End Get
    End Property
    '****************************************************************************************************
    'Property    : LoadedFileType
    'Purpose     : Returns current file type loaded
    'Parameters  : 
    'Returns     : FileType.Refinance or FileType.Purchase
    'Date        : 06/23/2009
    '****************************************************************************************************/
    Public ReadOnly Property LoadedFileType() As FileType
        Get
            Return LoadedFileType_
        End Get
    End Property
    '****************************************************************************************************
    'Method      : GetTemplateExt
    'Purpose     : Returns template File extension
    'Parameters  : 
    'Returns     : file extension
    'Date        : 06/25/2009
    '****************************************************************************************************/
    Public Function GetTemplateExt() As String
        ' The result depends on the loaded case type, not on a file name. For example, after
        ' CreateNew(FileType.Refinance) this returns "reft". It returns an empty string for any
        ' other type.
        Dim TFile As String = ""
        Select Case LoadedFileType
            Case FileType.Purchase
                TFile = "hudt"
            Case FileType.Refinance
                TFile = "reft"
        End Select
        Return TFile
    End Function
    '****************************************************************************************************
    'Method      : GetTemplateFilter
    'Purpose     : Returns template File Filter
    'Parameters  : 
    'Returns     : File Filter
    'Date        : 06/25/2009
    '****************************************************************************************************/
    Public Function GetTemplateFilter() As String
        Dim sFilter As String = ""
        Select Case LoadedFileType
            Case FileType.Purchase
                ' Uses the "description|pattern" format that the .NET file dialog Filter property
                ' expects.
                sFilter = "Purchase Template (*.hudt)|*.hudt"
            Case FileType.Refinance
                sFilter = "Refinance Template (*.reft)|*.reft"
        End Select
        Return sFilter
    End Function
    '****************************************************************************************************
    'Method      : SaveAsFileExt
    'Purpose     : Returns current file extension
    'Parameters  : 
    'Returns     : file extension
    'Date        : 06/25/2009
    '****************************************************************************************************/
    Public Function SaveAsFileExt() As String
        ' The extension is returned without its leading dot, unlike the patterns in
        ' SaveAsFileFilter.
        Dim Ext As String = ""
        Select Case LoadedFileType
            Case FileType.Purchase
                Ext = "hud"
            Case FileType.Refinance
                Ext = "ref"
        End Select
        Return Ext
    End Function
    Public Function SaveAsFileFilter() As String
        Dim FileFilter As String = ""
        Select Case LoadedFileType
            Case FileType.Purchase
                FileFilter = "Purchase files (*.hud)|*.hud"
            Case FileType.Refinance
                FileFilter = "Refinance files (*.ref)|*.ref"
        End Select
        Return FileFilter
    End Function
    '****************************************************************************************************
    'Method    : CreateNew
    'Purpose     : Creates a new Refinance or Purchase file
    'Parameters  : FileType(Purchase or Refinance)
    'Returns     : 
    'Date        : 06/23/2009
    '****************************************************************************************************/
    Public Sub CreateNew(ByVal Type As FileType)
        Try
            ' Raised before anything is reset. The Finally block lowers it even when an error is
            ' rethrown.
            LoadingData = True
            ' Passing an empty path closes any held file and clears LoadedFileName, so a new case
            ' is never tied to the previous file.
            ChangeLoadedFile("")
            LoadedFileType_ = Type

            If Not PurchaseBO_ Is Nothing Then
                PurchaseBO_ = Nothing
            End If
            PurchaseBO_ = New Purchase(Me)
            ' Cleared once the Purchase exists, so a fresh case reports no unsaved changes.
            MarkDirty = False
            If Not PurchaseBO_.GroupTasks Is Nothing Then
                ' Loads the master tasks for the chosen type from the user data server, not from
                ' DataServer.
                PurchaseBO_.GroupTasks.GetMasterTasks(userDataServer_, Type)
            End If

        Catch ex As Exception
            ' A bare Throw keeps the original exception and stack trace.
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub
    '****************************************************************************************************
    'Method    : NewBasedOnTemplate
    'Purpose     : Creates a Refinance or Purchase file base on Template
    'Parameters  : Complete file path of Template
    'Returns     : 
    'Date        : 06/26/2009
    '****************************************************************************************************/
    Public Sub NewBasedOnTemplate(ByVal TemplateName As String)
        Try
            ' Read the file type from extension.
            CreateNew(GetTemplateTypeType(TemplateName))
            LoadingData = True
            ' The template is read with the same key used for saved files. ChangeLoadedFile is not
            ' called here, so the template is not locked and LoadedFileName stays empty until the
            ' first save names a path.
            FileReader.LoadFile(TemplateName, Securekey_)
            MarkDirty = False
        Catch ex As Exception
            ' Cleared first because CreateNew sets and clears the flag again. The half-read case
            ' is replaced with an empty default case before the error is rethrown.
            LoadingData = False
            CreateNew(DefaultFileType_)
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub
    '****************************************************************************************************
    'Method    : LoadFile
    'Purpose     : Open a file(Refinance or Purchase) and load it to memory.
    'Parameters  : Complete path of file to open
    'Returns     : 
    'Date        : 06/23/2009
    '****************************************************************************************************/
    Public Sub LoadFile(ByVal FileName As String)
        Try
            ' Read the file type from extension.
            CreateNew(GetFileType(FileName))

            LoadingData = True
            FileReader.LoadFile(FileName, Securekey_)
            ' The lock is taken only after a successful read. If the file cannot be opened
            ' exclusively, the catch block discards the loaded data as well.
            ChangeLoadedFile(FileName)
            MarkDirty = False
        Catch ex As Exception
            LoadingData = False
            CreateNew(DefaultFileType_)
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub
    '****************************************************************************************************
    'Method    : GetTemplateTypeType
    'Purpose     : Get file type from the Template file extension
    'Parameters  : file name
    'Returns     : file type
    'Date        : 06/25/2009
    '****************************************************************************************************
    Private Function GetTemplateTypeType(ByVal TemplateName As String) As FileType
        Dim pos As Integer
        Dim Ext As String
        Dim Ret As FileType = FileType.Purchase
        ' LastIndexOf makes only the final extension count: "a.b.reft" gives "reft". A name with
        ' no dot throws.
        pos = TemplateName.LastIndexOf(".")
        If pos < 0 Then
            Throw New Exception(TemplateName + " is not a valid Template Name.")
        End If
        ' A name ending in a dot yields an empty extension, which falls through to the Else branch
        ' and throws.
        Ext = TemplateName.Substring(TemplateName.LastIndexOf(".") + 1)
        If Ext.Equals("hudt", StringComparison.CurrentCultureIgnoreCase) Then
            Ret = FileType.Purchase
        ElseIf Ext.Equals("reft", StringComparison.CurrentCultureIgnoreCase) Then
            Ret = FileType.Refinance
        Else
            Throw New Exception(TemplateName + " is not a valid Template Name.")
        End If
        Return Ret
    End Function
    '****************************************************************************************************
    'Method    : GetFileType
    'Purpose     : Get file type from the file extension
    'Parameters  : file name
    'Returns     : file type
    'Date        : 06/25/2009
    '****************************************************************************************************
    Private Function GetFileType(ByVal FileName As String) As FileType
        Dim pos As Integer
        Dim Ext As String
        Dim Ret As FileType = FileType.Purchase
        pos = FileName.LastIndexOf(".")
        If pos < 0 Then
            Throw New Exception(FileName + " is not a valid File Name.")
        End If
        Ext = FileName.Substring(FileName.LastIndexOf(".") + 1)
        ' Only saved-file extensions are accepted here. A template name such as "x.hudt" throws.
        If Ext.Equals("hud", StringComparison.CurrentCultureIgnoreCase) Then
            Ret = FileType.Purchase
        ElseIf Ext.Equals("ref", StringComparison.CurrentCultureIgnoreCase) Then
            Ret = FileType.Refinance
        Else
            Throw New Exception(FileName + " is not a valid File Name.")
        End If
        Return Ret
    End Function
    '****************************************************************************************************
    'Method    : ReleaseFile
    'Purpose     : Release the current file fs_
    'Parameters  : 
    'Returns     : 
    'Date        : 06/23/2009
    '****************************************************************************************************/
    Private Sub ReleaseFile()
        ' Decides from the stored path rather than from fs_. This relies on ChangeLoadedFile
        ' opening fs_ whenever it records a non-empty path.
        If LoadedFileName.Trim.Length > 0 Then
            fs_.Close()
        End If
    End Sub
    '****************************************************************************************************
    'Method    : ChangeLoadedFile
    'Purpose     : Set fs_ for the new path.
    'Parameters  : new file path(Template file or Saved file)
    'Returns     : 
    'Date        : 06/23/2009
    '****************************************************************************************************/
    Private Sub ChangeLoadedFile(ByVal FileName As String)
        Try
            ' The old handle is closed first so that reopening the same path, as SaveFile does,
            ' does not clash with this object's own FileShare.None handle.
            ReleaseFile()
            If FileName.Trim.Length > 0 Then
                Dim objFileInfo As FileInfo
                objFileInfo = New FileInfo(FileName)
                ' FileShare.None blocks every other open of the file until the next ReleaseFile.
                ' The handle is kept only to hold that lock.
                fs_ = objFileInfo.Open(FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            End If
            ' The path is recorded only after the open succeeds.
            LoadedFile_ = FileName
        Catch ex As Exception
            ' A failed open leaves no path recorded, so LoadedFileName reads as empty.
            LoadedFile_ = ""
            Throw
        End Try
    End Sub
    '****************************************************************************************************
    'Method    : SaveFile
    'Purpose     : Saved the file
    'Parameters  : FileName => file path. Validate1099sBeforeSave => True, if need to validate 1099 Tax Payer Codes before saving. ValidateRelTrackBeforeSave => True, if need to validate ReleaseTrack fields before saving
    'Returns     : 
    'Date        : 06/23/2009
    '****************************************************************************************************/
    Public Sub SaveFile(ByVal FileName As String, ByVal Validate1099sBeforeSave As Boolean, ByVal ValidateRelTrackBeforeSave As Boolean)
        Dim myXMLdoc As XmlDocument
        Dim textStringWriter As System.IO.TextWriter
        ' Validation runs first, so a validation exception leaves the file on disk untouched.
        ValidateData(Validate1099sBeforeSave, ValidateRelTrackBeforeSave)

        textStringWriter = New StringWriter
        ' The XML is built in memory. Purchase.Save runs between the root start and end elements
        ' while this writer is reachable through the TextWriter property.
        textWriter_ = New XmlTextWriter(textStringWriter)
        textWriter_.WriteStartDocument()
        textWriter_.WriteStartElement("valdalor")
        PurchaseBO_.Save()
        textWriter_.WriteEndElement()
        textWriter_.WriteEndDocument()
        textWriter_.Close()

        myXMLdoc = New System.Xml.XmlDocument
        ' Parsing the text back means malformed output throws here, before the target file is
        ' released or overwritten.
        myXMLdoc.LoadXml(textStringWriter.ToString)

        ' The exclusive handle must be closed before overwriting, because it was opened with
        ' FileShare.None.
        ReleaseFile()
        myXMLdoc.Save(FileName)
        ' The written file is passed to secureWrite with the same key that LoadFile reads with.
        ' Only then is the lock taken again.
        SecureFile(FileName)
        ' Saving under a new name moves both the lock and LoadedFileName to that path.
        ChangeLoadedFile(FileName)
        MarkDirty = False
    End Sub
    Private Sub SecureFile(ByVal FileName As String)
        Dim sec As ElbeZa.FileSecurity.Security = Nothing
        sec = New ElbeZa.FileSecurity.Security

        sec.secureWrite(FileName.Trim, Securekey_)
    End Sub
    Private Sub ValidateData(ByVal Validate1099sBeforeSave As Boolean, ByVal ValidateRelTrackBeforeSave As Boolean)
        ' Each check runs only when the caller asks for it and the matching section exists in the
        ' Purchase. A validator exception propagates out of SaveFile before any output is built.
        If (Validate1099sBeforeSave = True) AndAlso (PurchaseBO_.Is1099Exist) Then
            PurchaseBO_._1099sBO.ValidateSavingData()
        End If
        If (ValidateRelTrackBeforeSave = True) AndAlso (PurchaseBO_.IsReleaseTrackExist) Then
            PurchaseBO_.ReleaseTrackBO.ValidateSavingData()
        End If
    End Sub
End Class
