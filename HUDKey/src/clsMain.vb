' Reads and writes a per-machine XML license file and uses it to decide whether each product
' module runs as Demo, Educational or Full. License fields flow from the file through GetLicInfo
' into ParseHUDSerial, which splits the serial number into three dash-separated hex parts; these
' are converted to decimal digit strings and read as YYYYMMDD dates or as binary flag strings.
' GetModuleStatus is the central check, and the update-path, version-list and renewal-code methods
' call it before contacting the product-update or activation web services. When an annual key
' passes its checks, the stored checksum is rewritten with today's date, so the file records the
' last day a check succeeded. Events pass found update paths back to the host.
Imports System.IO
Imports System.Xml
Imports HUDKey.wsPCA
Imports HUDKey.wsProductUpdate
Public Class clsMain
    ''' <summary>
    ''' Raised only by GetProductUpdatePath, and only when the message or the path is non-blank.
    ''' </summary>
    Public Event OnUpdatePathFound(ByVal Message As String, ByVal Path As String)
    ''' <summary>
    ''' Raised by SetHardUpdateKeyIfExsits with whatever GetProductUpdatePath returned, which may be
    ''' an empty string.
    ''' </summary>
    Public Event OnHardUpdateKey(ByVal Path As String)

    ''' <summary>
    ''' Put into the activation service's SOAP auth header in GetRenewalCode.
    ''' </summary>
    Private Const ws_User As String = "<PCA_SERVICE_USER>"
    Private Const ws_Pwd As String = "<PCA_SERVICE_PASSWORD>"

    ''' <summary>
    ''' Put into the product-update SOAP auth header, which is attached only in
    ''' GetREDocsAvailableVersions.
    ''' </summary>
    Private Const wsProdUpd_User As String = "<PRODUCT_UPDATE_USER>"
    Private Const wsProdUpd_Pwd As String = "<PRODUCT_UPDATE_PASSWORD>"
    ''' <summary>
    ''' GenerateKey returns Nothing unless the value set through Creator equals this constant.
    ''' </summary>
    Private Const C_CREATOR As String = "<KEY_CREATOR_CODE>"
    ''' <summary>
    ''' Revision number sent to the product-update service when asking for the latest update.
    ''' </summary>
    Public Const cCURRENT_REVISION_NUM As Integer = 3

    ''' <summary>
    ''' Base name only; GetHUDLicFileName appends "300" and FILE_EXT to it.
    ''' </summary>
    Private Const FILE_NAME As String = "e@5yeh"
    Private Const FILE_EXT As String = ".dat"
    ''' <summary>
    ''' Name of the root element; version nodes or old-layout fields sit directly beneath it.
    ''' </summary>
    Private Const HUD_SECTION As String = "HUD"
    Dim MyLockPosition As Integer = 0
    ''' <summary>
    ''' Only three distinct values exist; every other member is an alias for one of them, so a
    ''' comparison with Demo also matches LOCK_DEMO, NotLicensed and the rest, and LICENSED equals
    ''' Full (2).
    ''' </summary>
    Enum HUDModStatus
        Demo = 0
        Educational = 1
        Full = 2
        ''' <summary>The names the callers use for the same three states.</summary>
        Demo_License = Demo : ModDemo = Demo : DemoMode = Demo : ExpiredTrial = Demo : hsNotLicensed = Demo : hdsDemo = Demo
        NotLicensed = Demo : NotInstalled = Demo : Disabled = Demo : UNCERTIFIED = Demo : LOCK_DEMO = Demo
        HUDIsInstalled = Full : Registered = Full : ModFull = Full : LICENSED = Full
        Rpt = Demo : Update = Demo
    End Enum
   
    ''' <summary>
    ''' Set only through the write-only Creator property and read by GenerateKey.
    ''' </summary>
    Private msCreator As String
    'to get product update path and or Product update run if the version is available
    Public Function GetProductUpdatePath() As String
        Dim bAllowed As Boolean = False
        Dim bIsAnnual As Boolean = False
        Dim Message As String = ""
        Dim UpdatePath As String = ""
        GetProductUpdatePath = ""
        bIsAnnual = False
        ' Returns "" without contacting any service unless the GE module is Full or Educational
        ' and its term allows updates; bIsAnnual comes back True for one-year keys.
        bAllowed = IsAllowedToGetUpdatePath(enumHudModule.GE, bIsAnnual)
        If bAllowed Then
            Try
                Message = ""
                UpdatePath = ""
                ' The upgrade query only runs for annual keys; when it finds nothing, or the key
                ' is not annual, the latest update for the current revision is requested instead.
                If IsUpgradeAvailable(bIsAnnual, Message, UpdatePath) = False Then
                    Dim objUp As ProductUpdate = New ProductUpdate
                    Dim objVers As VersionStructure
                    objVers = objUp.GetLatestUpdate(ValdaLorAppCode.HUD500, cCURRENT_REVISION_NUM)
                    If objVers.NewVersionAvailable Then
                        ' Annual keys take the annual-license message and path, and all other keys
                        ' take the other pair.
                        If bIsAnnual Then
                            Message = objVers.ALClientMsg
                            UpdatePath = objVers.ALUpdatePath
                        Else
                            Message = objVers.PLClientMsg
                            UpdatePath = objVers.PLUpdatePath
                        End If
                    End If
                End If

                ' One non-blank value is enough to raise the event and return the path; otherwise
                ' the function returns "".
                If (Message.Trim.Length > 0 Or UpdatePath.Trim.Length > 0) Then
                    RaiseEvent OnUpdatePathFound(Message, UpdatePath)
                    GetProductUpdatePath = UpdatePath
                End If

            Catch ex As Exception
                Throw
            End Try
        End If

    End Function

    ''' <summary>
    ''' Contacts the service only for annual licenses; otherwise it returns False and leaves MSG and
    ''' Path as the caller passed them.
    ''' </summary>
    Private Function IsUpgradeAvailable(ByVal AnnualLic As Boolean, ByRef MSG As String, ByRef Path As String) As Boolean
        Dim result As Boolean = False
        If AnnualLic = True Then
            Dim objUp As ProductUpdate = New ProductUpdate
            Dim objVers As VersionStructure
            objVers = objUp.GetUpgradeInfo(ValdaLorAppCode.HUD500)
            If objVers.NewVersionAvailable Then
                MSG = objVers.ALClientMsg
                Path = objVers.ALUpdatePath
                result = True
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns Nothing when the REDocs module is not allowed; otherwise returns the DataSet table
    ''' named "REDocsVersions", which is Nothing if the service sends no table with that name.
    ''' </summary>
    Public Function GetREDocsAvailableVersions() As DataTable
        Dim bIsAnnual As Boolean
        Dim bAllowed As Boolean
        Dim dsVersions As DataSet = Nothing
        Dim dtVersions As DataTable = Nothing
        bAllowed = False
        bIsAnnual = False
        bAllowed = IsAllowedToGetUpdatePath(enumHudModule.REDocs, bIsAnnual)
        If bAllowed Then
            Dim objAuth As wsProductUpdate.AuthHeader
            Dim objUp As ProductUpdate = Nothing
            objAuth = Nothing
            Try
                objAuth = New wsProductUpdate.AuthHeader
                objAuth.UserName = wsProdUpd_User
                objAuth.Pwd = wsProdUpd_Pwd
                objUp = New ProductUpdate
                objUp.AuthHeaderValue = objAuth
                dsVersions = objUp.GetREDocsLatestVersions(ValdaLorAppCode.HUD500)
                dtVersions = dsVersions.Tables("REDocsVersions")
            Catch ex As Web.Services.Protocols.SoapException
                ' Only the SOAP fault's detail text, or its message when it has no detail, is passed
                ' on, as a plain Exception.
                Throw New Exception(If(ex.Detail Is Nothing, ex.Message, ex.Detail.InnerText))
            Catch ex As Exception
                Throw
            End Try
        End If
        Return dtVersions
    End Function

    ''' <summary>
    ''' Values 1 to 11 double as 1-based character positions in the 12-character module bit string
    ''' read by GetModuleStatus; REDocs = 11, for example, reads the eleventh flag. The members
    ''' after REDocs are aliases for earlier values.
    ''' </summary>
    Enum enumHudModule
        GE = 1
        HUDRef
        Ledger
        s1099
        Mortgage
        Title
        AdvancePrint
        Quickbooks
        DualMortgage
        Export
        REDocs
        LastPractice = 11
        HUDCoreModule = GE : Hud = GE : Ref = HUDRef : HUD_Ledger = Ledger : eLedger = Ledger
        mod1099 = s1099 : _1099S = s1099 : HUD_Trust = Export : eExpToTrust = Export
        modCaseManagement = GE : modClosingStatement = AdvancePrint : UDF = REDocs : modFullHudLine = GE : ItemizeSettlAddCharg = AdvancePrint
    End Enum
    ''' <summary>
    ''' Runs, in order, key validation, annual expiry checks, the per-module flag and the
    ''' educational flag, returning Demo at the first failing step. DisplayText and ErrMsg carry the
    ''' text for the caller to show, and LicExpiredOrExpiring is set when an annual license has 30
    ''' or fewer days left.
    ''' </summary>
    Public Function GetModuleStatus(ByVal HudModule As enumHudModule, ByRef DisplayText As String, ByRef ErrMsg As String, Optional ByRef LicExpiredOrExpiring As Boolean = False) As HUDModStatus
        Dim LicenseExpirationDate As String
        Dim DiffDay As Long
        Dim BinHex As ESKeyLib.clsBinHexConverter
        Dim ModuleBit As String
        Dim ModuleSerie As String = ""
        Dim LicTerm As String = ""
        Dim ProdID As String = ""
        Dim serialnum As String = ""
        Dim Owner As String = ""
        Dim CheckSum As String
        Dim KeyVal As String = ""
        Dim ModuleBits As String = ""
        Dim KeyText As String = ""
        Dim KeyErrMsg As String = ""
        Dim BinValue As Object

        LicExpiredOrExpiring = False

        '***** CHECK IF KEY IS VALID
        If Not IsKeyValid(KeyText, KeyErrMsg) Then
            ' On an invalid key the text produced by IsKeyValid is passed through unchanged.
            DisplayText = KeyText
            ErrMsg = KeyErrMsg
            Return HUDModStatus.Demo
        End If
        DisplayText = KeyText
        ErrMsg = KeyErrMsg
        '***** GET SETUP CODE
        GetHUDSetupCodeInfo(ProdID, Owner, serialnum, KeyVal)

        '***** GET CODES INFO
        ParseHUDSerial(serialnum, ModuleSerie, LicTerm, ModuleBits)

        BinHex = New ESKeyLib.clsBinHexConverter
        With BinHex
            ' The first serial part becomes a binary digit string, and its leftmost twelve
            ' characters are the per-module flags.
            BinValue = .Dec2Bin(.Hex2UnsignedDec(ModuleSerie))
            ModuleBit = Left(BinValue, 12)

            ' A term bit of "0" marks a one-year key, matching the " for 1 year" text IsKeyValid
            ' shows; only these keys get the date checks and the checksum rewrite below.
            If GetHUDLicenseTermBit(ModuleSerie) = "0" Then
                '***** TEST FOR LICENSE EXPIRATION DATE (ONLY IF THE KEY IS NOT FUTURE)

                LicenseExpirationDate = .Hex2UnsignedDec(ModuleBits)
                LicenseExpirationDate = Mid(LicenseExpirationDate, 5, 2) & "/" & Right(LicenseExpirationDate, 2) & "/" & Left(LicenseExpirationDate, 4)

                If Not IsDate(LicenseExpirationDate) Then
                    ErrMsg = "Invalid Serial number."
                    DisplayText = "Demo Version."

                    Return HUDModStatus.Demo
                End If
                ' The stored checksum holds the last date a check passed, encoded the same way as
                ' the expiry date.
                CheckSum = .Hex2UnsignedDec(GetHUDSetupCheckSum)
                CheckSum = Mid(CheckSum, 5, 2) & "/" & Right(CheckSum, 2) & "/" & Left(CheckSum, 4)

                If Not IsDate(CheckSum) Then
                    ErrMsg = "Invalid setup check."
                    DisplayText = "Demo Version."

                    Return HUDModStatus.Demo
                End If

                ' A stored last-check date after today gives a positive difference (two days ahead
                ' gives 2), and the module then runs as Demo.
                If DateDiff(DateInterval.Day, Date.Today(), DateAdd("d", 0, CheckSum)) > 0 Then
                    ErrMsg = "Your Easy HUD License has been expired."
                    DisplayText = "Demo Version."
                    Return HUDModStatus.Demo
                End If


                ' Days left until one year after the license date: 45 sets nothing, 10 sets the
                ' expiring flag and a warning but continues, and 0 or less means expired and Demo.
                DiffDay = DateDiff(DateInterval.Day, Date.Today(), DateAdd("yyyy", 1, LicenseExpirationDate))

                If DiffDay <= 30 Then
                    If DiffDay <= 30 And DiffDay > 0 Then
                        LicExpiredOrExpiring = True
                        ErrMsg = "Your Easy HUD License will expire in " & DiffDay & " day(s)."
                    Else
                        LicExpiredOrExpiring = True
                        ErrMsg = "License expired, Easy HUD will run in Demo mode."
                        DisplayText = "Demo Version."
                        Return HUDModStatus.Demo
                    End If
                End If
                ' After every annual check passes, today's date becomes the new checksum and the
                ' whole record is rewritten with the other fields unchanged.
                CheckSum = CreateCheckSum(Today())
                SaveToFile(ProdID, Owner, serialnum, KeyVal, CheckSum)
            End If

            ' A module value of 0 has no flag position, so it is treated as unlicensed.
            If HudModule = 0 Then
                DisplayText = "Demo Version."
                ErrMsg = "Current module not licensed. Easy HUD will run in Demo mode."
                Return HUDModStatus.Demo
            End If


            ' Mid is 1-based, so GE (1) reads the first flag; the ModuleBits variable is reused
            ' here to hold that single character.
            ModuleBits = Mid(ModuleBit, CInt(HudModule), 1)

            ' ***** CHECK IF THE MODULE IS LICENSED
            If ModuleBits = "0" Then
                DisplayText = "Demo Version."
                ErrMsg = "Current module not licensed. Easy HUD will run in Demo mode."
                Return HUDModStatus.Demo
            End If

        End With
        '' '' CHECK IF SUOSCRIPTION BIT IS ON (RED BOOK)
        BinValue = BinHex.Hex2UnsignedDec(LicTerm)
        If Left(Right(BinValue, 3), 1) = "1" Then
            Return HUDModStatus.Educational
        End If
        Return HUDModStatus.Full

    End Function

    ''' <summary>
    ''' Returns the last character of the binary form of the given hex part, which GetModuleStatus
    ''' and IsKeyValid use as the license-term flag.
    ''' </summary>
    Private Function GetHUDLicenseTermBit(SerialNumber1 As String) As String
        Dim ModuleBits As Object
        Dim BinHex As New ESKeyLib.clsBinHexConverter
        With BinHex
            ModuleBits = .Dec2Bin(.Hex2UnsignedDec(SerialNumber1))
        End With
        BinHex = Nothing
        GetHUDLicenseTermBit = Right(ModuleBits, 1)
    End Function
    ''' <summary>
    ''' Any failure, including web service errors, is swallowed, and the event is then not raised.
    ''' </summary>
    Public Sub SetHardUpdateKeyIfExsits()
        Try
            Dim hardUpdatePath As String = GetProductUpdatePath()
            RaiseEvent OnHardUpdateKey(hardUpdatePath)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns False by default, meaning not allowed. A Full or Educational status is required;
    ''' annual keys are always allowed and set AnnualCode True, while other keys are allowed only
    ''' while one year after their decoded date is still in the future. AnnualCode is never reset to
    ''' False here, so callers initialize it.
    ''' </summary>
    Private Function IsAllowedToGetUpdatePath(ByVal HudModule As enumHudModule, ByRef AnnualCode As Boolean) As Boolean
        Dim BD1 As String
        Dim DiffDay As Long
        Dim rtnCode As HUDModStatus
        Dim LicTerm As String = ""
        Dim ProdID As String = ""
        Dim serialnum As String = ""
        Dim Owner As String = ""
        Dim CheckSum As String = ""
        Dim ModuleBits As String = ""
        Dim ModuleSerie As String = ""

        ' The literal arguments discard the display and error text; only the status is used.
        rtnCode = GetModuleStatus(HudModule, "", "", False)
        Select Case rtnCode
            Case HUDModStatus.Full, HUDModStatus.Educational
                GetHUDSetupCodeInfo(ProdID, Owner, serialnum, CheckSum)
                ParseHUDSerial(serialnum, ModuleSerie, LicTerm, ModuleBits)
                If GetHUDLicenseTermBit(ModuleSerie) = "0" Then
                    AnnualCode = True
                    Return True
                Else
                    With New ESKeyLib.clsBinHexConverter
                        ' For these keys the serial parts are parsed in a different order, so
                        ' LicTerm is reused to hold the decoded third part.
                        LicTerm = .Hex2UnsignedDec(ModuleBits)
                        'exp date
                        BD1 = Mid(LicTerm, 5, 2) & "/" & Right(LicTerm, 2) & "/" & Left(LicTerm, 4)
                        If IsDate(BD1) Then
                            DiffDay = DateDiff(DateInterval.Day, Date.Today(), DateAdd("yyyy", 1, BD1))
                            If DiffDay > 0 Then
                                Return True
                            End If
                            ' A date whose one-year mark is today or earlier ends here with False;
                            ' a value that is not a date also falls through to False.
                            Exit Function
                        End If
                    End With
                End If
        End Select
    End Function
    ''' <summary>
    ''' The fourth argument of GetModuleStatus is the expired-or-expiring flag, so a renewal code is
    ''' requested only within 30 days of expiry or after it. If the file already holds a
    ''' next-version node, no request is made and the flag is set instead. All errors are swallowed
    ''' and give "".
    ''' </summary>
    Public Function GetRenewalCode(ByRef NextVersionNodeExist As Boolean) As String
        GetRenewalCode = ""
        Dim AnnualCode As Boolean = False
        Try
            Dim objMod As HUDModStatus
            NextVersionNodeExist = False
            objMod = GetModuleStatus(enumHudModule.GE, "", "", AnnualCode)
            If AnnualCode = True Then
                Dim rootNode As Xml.XmlNode
                ' With no argument, the default license file path is used.
                rootNode = GetFileRootNode
                If Not rootNode Is Nothing Then
                    Dim verNode As XmlNode
                    ' NextVersion is 600, so the node looked for is "Ver600".
                    verNode = rootNode.SelectSingleNode("Ver" & CStr(HUDVersion.NextVersion))
                    If verNode Is Nothing Then
                        Dim ProdID As String = ""
                        Dim serialnum As String = ""
                        Dim Owner As String = ""
                        Dim CheckSum As String = ""
                        Dim KeyVal As String = ""

                        Call GetLicInfo(ProdID, Owner, serialnum, KeyVal, CheckSum, GetHUDLicFileName)

                        ' An empty ProdID, such as when the file or its version node is missing,
                        ' skips the service call.
                        If ProdID.Trim.Length > 0 Then
                            Dim objPCA As ActivateCode = New wsPCA.ActivateCode
                            Dim AuthHeader As wsPCA.AuthHeader = New wsPCA.AuthHeader
                            AuthHeader.UserName = ws_User
                            AuthHeader.Pwd = ws_Pwd
                            objPCA.AuthHeaderValue = AuthHeader
                            GetRenewalCode = objPCA.GetRenewalCode(ProdID, ValdaLorProductLine.HUD)
                        End If
                    Else
                        NextVersionNodeExist = True
                    End If
                End If
            End If
        Catch ex As Web.Services.Protocols.SoapException
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' The file name stays fixed with "300" in it; the different versions live as child nodes
    ''' inside the one file.
    ''' </summary>
    Private Function GetHUDLicFileName() As String
        Dim FileName As String = ""
        FileName = GetLicFileFolderName() & "\" & FILE_NAME & "300" & FILE_EXT
        Return FileName
    End Function
    Private Function GetLicFileFolderName() As String
        Dim FolderName As String
        FolderName = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        ' The check avoids a doubled separator when the system folder path already ends in a
        ' backslash.
        If FolderName.EndsWith("\") Then
            FolderName = FolderName & "ValdaLor"
        Else
            FolderName = FolderName & "\ValdaLor"
        End If
        MakeSureFolderExists(FolderName)
        Return FolderName
    End Function
    ''' <summary>
    ''' The public overload drops the checksum, which only private callers receive.
    ''' </summary>
    Public Sub GetHUDSetupCodeInfo(ByRef ProdID As String, ByRef Owner As String, ByRef Serialnum As String, ByRef KeyValue As String)
        Call GetHUDSetupCodeInfo(ProdID, Owner, Serialnum, KeyValue, "")
    End Sub
    Private Sub GetHUDSetupCodeInfo(ByRef ProdID As String, ByRef Owner As String, ByRef Serialnum As String, ByRef KeyValue As String, ByRef CheckSum As String)
        Dim LicFileName As String = GetHUDLicFileName()
        GetLicInfo(ProdID, Owner, Serialnum, KeyValue, CheckSum, LicFileName)
    End Sub

    ''' <summary>
    ''' Handles two layouts: the old flat one, where ProdID is not stored and is fetched from the
    ''' activation service, and the versioned one, which tries the Ver500 node and then falls back
    ''' to Ver400. A missing file or node leaves every ByRef argument as the caller passed it.
    ''' </summary>
    Private Sub GetLicInfo(ByRef ProdID As String, ByRef Owner As String, ByRef Serialnum As String, ByRef KeyValue As String, ByRef CheckSum As String, ByVal LicFileName As String)
        Dim rootNode As System.Xml.XmlNode
        Dim verNode As Xml.XmlNode
        rootNode = GetFileRootNode(LicFileName)
        If Not rootNode Is Nothing Then
            If IsOldFileStructure(rootNode) Then

                Owner = GetNodeValue(rootNode, "Licensee")
                Serialnum = GetNodeValue(rootNode, "SerialNum")
                KeyValue = GetNodeValue(rootNode, "KeyValue")
                CheckSum = GetNodeValue(rootNode, "CheckSum")
                ProdID = GetProdID(Owner, Serialnum, KeyValue)
            Else
                verNode = rootNode.SelectSingleNode("Ver" & CStr(HUDVersion.CurrentVersion))
                If verNode Is Nothing Then 'try previous version
                    verNode = rootNode.SelectSingleNode("Ver" & CStr(HUDVersion.PreviousVersion))
                End If
                If Not verNode Is Nothing Then
                    ProdID = GetNodeValue(verNode, "ProdID")
                    Owner = GetNodeValue(verNode, "Licensee")
                    Serialnum = GetNodeValue(verNode, "SerialNum")
                    KeyValue = GetNodeValue(verNode, "KeyValue")
                    CheckSum = GetNodeValue(verNode, "CheckSum")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any service failure is swallowed and yields "".
    ''' </summary>
    Public Function GetProdID(ByVal Owner As String, ByVal Serialnum As String, ByVal KeyValue As String) As String
        Dim ProdID As String = ""
        Try
            Dim objCode As ActivateCode = New ActivateCode
            ProdID = objCode.GetClientID(Owner, Serialnum, KeyValue, ValdaLorProductLine.HUD)
        Catch ex As Exception
        End Try
        Return ProdID
    End Function

    ''' <summary>
    ''' Returns the top-level HUD element of the given file, or of the default license file when the
    ''' name is blank. It returns Nothing when the file does not exist or its top element is not
    ''' HUD, and parse errors propagate.
    ''' </summary>
    Private Function GetFileRootNode(Optional ByVal FileName As String = "") As XmlNode
        Dim FileSpec As String = ""
        If FileName.Trim.Length = 0 Then
            FileSpec = GetHUDLicFileName()
        Else
            FileSpec = FileName
        End If
        Dim oXMLDoc As XmlDocument = Nothing
        Dim rootNote As XmlNode = Nothing
        If File.Exists(FileSpec) Then
            Dim oXmlReader As XmlTextReader = New XmlTextReader(FileSpec)
            ' With no resolver, neither the reader nor the document fetches external DTDs or
            ' entities.
            oXmlReader.XmlResolver = Nothing
            Try
                oXmlReader.Read()
                ' Only the markup of the node the reader stops on first is loaded into the
                ' document.
                Dim xmlStr As String = oXmlReader.ReadOuterXml
                oXMLDoc = New XmlDocument
                oXMLDoc.XmlResolver = Nothing
                oXMLDoc.LoadXml(xmlStr)
                rootNote = oXMLDoc.SelectSingleNode(HUD_SECTION)
            Catch ex As Exception
                Throw
            Finally
                ' The reader is closed in every case, so the file handle is released even when
                ' parsing throws.
                oXmlReader.Close()
            End Try
        End If
        Return rootNote
    End Function
    ''' <summary>
    ''' A Licensee element directly under the root marks the old flat layout; in the newer layout
    ''' that element sits inside a VerNNN node.
    ''' </summary>
    Private Function IsOldFileStructure(ByVal HudNode As XmlNode) As Boolean
        Dim retValue As Boolean = False
        Dim oNode As XmlNode
        oNode = HudNode.SelectSingleNode("Licensee")
        If Not oNode Is Nothing Then
            retValue = True
        End If
        Return retValue
    End Function

    ''' <summary>
    ''' Chooses the checksum in this order: a non-blank SysDate gives the checksum of that date;
    ''' otherwise a serial number gives the checksum of GetLastDate; with both empty, an empty
    ''' checksum is saved.
    ''' </summary>
    Friend Sub SaveSetupCode(ByVal ProdID As String,
                                ByVal Owner As String,
                                ByVal Serialnum As String,
                                ByVal KeyValue As String,
                                Optional ByVal SysDate As String = "",
                                Optional ByVal ValidateDate As Boolean = True)
        'REM "LastSetupDate as MM/DD/YYYY:XXXXXX  X's is checksum for MM/DD/YYYY"
        Dim CheckSum As String = ""
        Dim F1, F2, F3 As String
        F1 = "" : F2 = "" : F3 = ""
        If Len(Trim(SysDate)) > 0 Then
            CheckSum = CreateCheckSum(SysDate)
        ElseIf Serialnum.Trim.Length > 0 Then

            ParseHUDSerial(Serialnum, F1, F2, F3)
            ' For keys whose term bit is "1", the third serial part must equal today's encoded
            ' date, so with validation on such a setup code is accepted only on that day.
            If ValidateDate AndAlso GetHUDLicenseTermBit(F1) = "1" Then
                If F3 <> CreateCheckSum(Date.Today()) Then
                    Throw New Exception("Invalid setup Code entered.")
                End If
            End If

            CheckSum = CreateCheckSum(GetLastDate(KeyValue))
        End If

        SaveToFile(ProdID, Owner, Serialnum, KeyValue, CheckSum)

    End Sub
    ''' <summary>
    ''' Encodes a date as hex of its YYYYMMDD digits, with month and day padded to two digits. This
    ''' is the inverse of the hex-to-decimal-to-MM/DD/YYYY decoding used elsewhere. Non-dates and
    ''' conversion errors give "".
    ''' </summary>
    Private Function CreateCheckSum(ByVal Value As String) As String
        Dim CheckSum As String = ""
        Dim BinHex As ESKeyLib.clsBinHexConverter
        Try
            If IsDate(Value) Then
                BinHex = New ESKeyLib.clsBinHexConverter
                With CDate(Value)
                    CheckSum = BinHex.Dec2Hex(.Year.ToString & .Month.ToString.PadLeft(2, "0"c) & .Day.ToString.PadLeft(2, "0"c))
                End With
            End If
        Catch ex As Exception

            Return ""
        Finally
            ' This Finally block runs even after the Return in the Catch.
            BinHex = Nothing
        End Try

        Return CheckSum
    End Function
    ''' <summary>
    ''' Version node names are "Ver" plus the number: Ver500 is written, Ver400 is the read
    ''' fallback, and Ver600 is checked by GetRenewalCode.
    ''' </summary>
    Private Enum HUDVersion
        v300 = 300
        v400 = 400
        v500 = 500
        v600 = 600
        PreviousVersion = HUDVersion.v400
        CurrentVersion = HUDVersion.v500
        NextVersion = HUDVersion.v600
    End Enum


    ''' <summary>
    ''' Keeps the stored last-check date when the new value equals what GetHUDKeyValue returns,
    ''' which is the stored serial number, so saving the same code again does not reset it. A
    ''' missing checksum or a different value gives today's date.
    ''' </summary>
    Private Function GetLastDate(ByVal NewKeyVal As String) As String
        Dim BinHex As ESKeyLib.clsBinHexConverter
        Dim HUDKeyValue As String
        Dim CheckSum As String
        HUDKeyValue = GetHUDKeyValue()
        CheckSum = GetHUDSetupCheckSum()
        If Len(CheckSum) = 0 Then
            GetLastDate = Date.Today()
        ElseIf NewKeyVal = HUDKeyValue Then
            BinHex = New ESKeyLib.clsBinHexConverter
            CheckSum = BinHex.Hex2UnsignedDec(CheckSum)
            GetLastDate = Mid(CheckSum, 5, 2) & "/" & Right(CheckSum, 2) & "/" & Left(CheckSum, 4)
        Else
            GetLastDate = Date.Today()
        End If

    End Function
    ''' <summary>
    ''' Splits on the first two dashes, and the third part takes the rest. For "AB-CD-EF": the first
    ''' dash at 3 gives "AB", the next at 6 gives "CD", and Mid from 7 gives "EF". A blank serial
    ''' leaves the outputs untouched, and a serial with fewer than two dashes gives Mid a negative
    ''' length, which throws.
    ''' </summary>
    Public Sub ParseHUDSerial(ByVal Serialnum As String, ByRef SerialPart1 As String, ByRef SerialPart2 As String, ByRef SerialPart3 As String)
        If Len(Trim(Serialnum)) > 0 Then
            Dim F1 As Integer = 1
            Dim Ln As Integer = InStr(F1, Serialnum, "-")
            SerialPart1 = Mid(Serialnum, F1, Ln - F1)
            F1 = Ln + 1
            Ln = InStr(F1, Serialnum, "-")
            SerialPart2 = Mid(Serialnum, F1, Ln - F1)
            F1 = Ln + 1
            Ln = InStr(F1, Serialnum, "-")
            SerialPart3 = Mid(Serialnum, F1, Len(Serialnum))
        End If
    End Sub
    ''' <summary>
    ''' Builds a standalone Ver500 element in memory, then lets AppendOrReplaceNode merge it into
    ''' the file on disk.
    ''' </summary>
    Private Sub SaveToFile(ByVal ProdID As String, ByVal Owner As String, ByVal Serialnum As String, ByVal KeyValue As String, ByVal CheckSum As String)
        Dim xmlDoc As Xml.XmlDocument
        Dim swr As System.IO.TextWriter
        Dim xtr As Xml.XmlTextWriter
        swr = New System.IO.StringWriter
        xtr = New Xml.XmlTextWriter(swr)

        With xtr
            .Formatting = System.Xml.Formatting.Indented
            .WriteStartDocument()
            .WriteStartElement("Ver" & CStr(HUDVersion.CurrentVersion))
            .WriteElementString("ProdID", ProdID)
            .WriteElementString("Licensee", Owner)
            .WriteElementString("SerialNum", Serialnum)
            .WriteElementString("KeyValue", KeyValue)
            .WriteElementString("CheckSum", CheckSum)
            .WriteFullEndElement()
            .WriteEndDocument()
            .Close()
        End With
        xmlDoc = New Xml.XmlDocument
        xmlDoc.LoadXml(swr.ToString)
        Dim node As Xml.XmlNode
        node = Nothing
        node = xmlDoc.GetElementsByTagName("Ver" & CStr(HUDVersion.CurrentVersion)).Item(0)
        AppendOrReplaceNode(node, "Ver" & CStr(HUDVersion.CurrentVersion))
    End Sub
    ''' <summary>
    ''' Loads the existing license file or starts an empty document, and imports the node because it
    ''' belongs to another document. It creates the HUD root if none exists and, for the old layout,
    ''' clears the root so flat fields do not remain beside the version node. It then replaces a
    ''' same-named version node or appends one, keeping other versions, and saves.
    ''' </summary>
    Friend Sub AppendOrReplaceNode(ByVal node As XmlNode, ByVal VersionNodeName As String)
        Dim oNode As XmlNode
        Dim oImportNode As XmlNode
        Dim VersionNode As XmlNode
        Dim XmlDoc As XmlDocument = Nothing
        Dim FileName As String
        oNode = Nothing
        oImportNode = Nothing
        If node Is Nothing Then
            Exit Sub
        End If
        FileName = GetHUDLicFileName()
        XmlDoc = New XmlDocument
        XmlDoc.XmlResolver = Nothing
        If File.Exists(FileName) Then
            XmlDoc.Load(FileName)
        End If
        With XmlDoc
            oImportNode = .ImportNode(node, True)
            oNode = .GetElementsByTagName(HUD_SECTION).Item(0)
            If oNode Is Nothing Then
                oNode = .CreateElement(HUD_SECTION)
                .AppendChild(oNode)
            Else
                If IsOldFileStructure(oNode) Then
                    oNode.RemoveAll()
                End If
            End If
            ' GetElementsByTagName searches the whole document, not just the children of the root.
            VersionNode = .GetElementsByTagName(VersionNodeName).Item(0)
            If VersionNode Is Nothing Then
                oNode.AppendChild(oImportNode)
            Else
                oNode.ReplaceChild(oImportNode, VersionNode)
            End If
        End With
        XmlDoc.Save(FileName)
    End Sub
    Public WriteOnly Property Creator() As String
        Set(ByVal Value As String)
            msCreator = Value
        End Set
    End Property
    ''' <summary>
    ''' The three parts are joined without dashes, the same form IsKeyValid passes to the key check.
    ''' </summary>
    Public Function GenerateKey(ByVal Licensee As String, ByVal SerialPart1 As String, ByVal SerialPart2 As String, ByVal SerialPart3 As String) As String
        If msCreator <> C_CREATOR Then
            Return Nothing
        End If
        Dim CreateKey As New ESKeyLib.cOwnerRegistration
        Dim SerialNum As String
        SerialNum = SerialPart1 & SerialPart2 & SerialPart3
        Return CreateKey.GenerateKey(Licensee, SerialNum)
    End Function
    ''' <summary>
    ''' A trimmed key shorter than 16 characters leaves all four outputs untouched; otherwise the
    ''' first 16 characters are split into four groups of 4.
    ''' </summary>
    Public Sub ParseKey(ByVal KeyValue As String, ByRef KeyPart1 As String, ByRef KeyPart2 As String, ByRef KeyPart3 As String, ByRef KeyPart4 As String)
        If Len(Trim(KeyValue)) < 16 Then
            Exit Sub
        End If
        KeyPart1 = Left(KeyValue, 4)
        KeyPart2 = Mid(KeyValue, 5, 4)
        KeyPart3 = Mid(KeyValue, 9, 4)
        KeyPart4 = Mid(KeyValue, 13, 4)
    End Sub
    ''' <summary>
    ''' The named arguments put ProdID into CurrFolder, the licensee into Title and the stored key
    ''' value into Owner. The three serial parts are joined and checked with the external key
    ''' checker, and keys whose term bit is "1" must also pass IsValidVersion.
    ''' </summary>
    Private Function IsKeyValid(ByRef DisplayText As String, ByRef ErrMsg As String) As Boolean
        Dim IsValid As Boolean
        Dim IsValidVer As Boolean = True
        Dim ChkKey As ESKeyLib.cOwnerRegistration
        Dim CurrFolder As String = ""
        Dim Title As String = ""
        Dim Owner As String = ""
        Dim serialnum As String = ""
        Dim ModuleSerie As String = ""
        Dim ModuleBits As String = ""
        Dim LicTerm As String = ""
        Dim KeyTerm As String = ""
        GetHUDSetupCodeInfo(ProdID:=CurrFolder, Owner:=Title, Serialnum:=serialnum, KeyValue:=Owner)
        ParseHUDSerial(serialnum, ModuleSerie, ModuleBits, LicTerm)
        ChkKey = New ESKeyLib.cOwnerRegistration
        IsValid = ChkKey.IsKeyOK(Owner, Title, ModuleSerie & ModuleBits & LicTerm, "<KEY_VALIDATION_CODE>")
        If IsValid Then
            KeyTerm = GetHUDLicenseTermBit(ModuleSerie)

            If KeyTerm = "1" Then
                IsValidVer = IsValidVersion(ModuleBits)
            End If
        End If

        If IsValid Then
            If IsValidVer Then
                DisplayText = "Licensed To: " & Title
                If KeyTerm = "0" Then
                    DisplayText = DisplayText & " for 1 year"
                End If
                DisplayText = DisplayText & "."
                Return True
            End If
        End If

        DisplayText = "Demo Version."

        ' No error text is set when the file is absent or its fields are blank, so a fresh install
        ' shows Demo without an error.
        If Len(Trim(Owner)) > 0 Or Len(Trim(Title)) > 0 Or Len(Trim(serialnum)) > 0 Then
            ErrMsg = "Invalid setup code. Application will run in demo mode."
        End If
        Return False

    End Function
    ''' <summary>
    ''' The first three digits of the decoded part are compared with CurrentVersion (500); VB
    ''' converts between string and number here, so digits starting "500" pass.
    ''' </summary>
    Private Function IsValidVersion(ByVal SerialNumber2 As String) As Boolean
        Dim retVal As Boolean
        Dim BinHex As New ESKeyLib.clsBinHexConverter
        Dim dVersionCode As Object
        dVersionCode = BinHex.Hex2UnsignedDec(SerialNumber2)
        retVal = Left(dVersionCode, 3) = HUDVersion.CurrentVersion
        BinHex = Nothing
        Return retVal
    End Function

    ''' <summary>
    ''' Returns the stored hex checksum, or "" when the file or its fields are missing.
    ''' </summary>
    Private Function GetHUDSetupCheckSum() As String
        Dim ProdID As String = ""
        Dim KeyVal As String = ""
        Dim serialnum As String = ""
        Dim Owner As String = ""
        Dim CheckSum As String = ""
        GetHUDSetupCodeInfo(ProdID:=ProdID, Owner:=Owner, Serialnum:=serialnum, KeyValue:=KeyVal, CheckSum:=CheckSum)
        GetHUDSetupCheckSum = CheckSum
    End Function
    ''' <summary>
    ''' Returns the stored serial number; GetLastDate compares it with the value being saved.
    ''' </summary>
    Private Function GetHUDKeyValue() As String
        Dim ProdID As String = ""
        Dim KeyVal As String = ""
        Dim serialnum As String = ""
        Dim Owner As String = ""

        GetHUDSetupCodeInfo(ProdID:=ProdID, Owner:=Owner, Serialnum:=serialnum, KeyValue:=KeyVal)
        GetHUDKeyValue = serialnum
    End Function
End Class
