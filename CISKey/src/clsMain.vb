' Checks, stores and renews a product license kept as XML in a machine-wide data file, and uses
' that license to decide whether update web services may be queried. GetLicInfo reads the product
' ID, licensee, dash-separated serial, key value and checksum from the file's CIS root. It handles
' both an older flat layout and per-version child elements. SaveToFile and AppendOrReplaceNode
' write the data back under the current version element. IsKeyValid checks the key through the
' external registration library, and IsPracticeValid adds term, expiry, last-run-date and
' per-module checks on top of it. The update and renewal methods call IsPracticeValid first and
' report results through the two events.
Imports System.IO
Imports System.Web.Services.Protocols
Imports System.Xml

Public Class clsMain

    Private Const ws_User As String = "<RENEWAL_SERVICE_USER>"
    Private Const ws_Pwd As String = "<RENEWAL_SERVICE_PASSWORD>"
    Private Const wsProdUpd_User As String = "<PRODUCT_UPDATE_SERVICE_USER>"
    Private Const wsProdUpd_Pwd As String = "<PRODUCT_UPDATE_SERVICE_PASSWORD>"
    ''' <summary>
    ''' GenerateKey does nothing unless the Creator property has first been set to exactly this
    ''' value.
    ''' </summary>
    Private Const C_CREATOR As String = "<CREATOR_CODE>"

    ''' <summary>
    ''' Revision number sent with the application code when asking the update service for the latest
    ''' update.
    ''' </summary>
    Public Const cCURRENT_REVISION_NUM As Integer = 5

    ''' <summary>
    ''' Joined with FILE_EXT by GetCISLicFileName to name the license file inside the common
    ''' application data folder.
    ''' </summary>
    Private Const FILE_NAME As String = "e@5ycis"
    Private Const FILE_EXT As String = ".dat"
    ''' <summary>
    ''' Name of the root element that every read and write of the license file goes through.
    ''' </summary>
    Private Const CIS_SECTION As String = "CIS"

    Private msCreator As String

    ''' <summary>
    ''' The three aliases pick the element names in the license file: CurrentVersion is written and
    ''' read first, PreviousVersion is the read fallback, and NextVersion is probed by
    ''' GetRenewalCode. CurrentVersion is also what IsValidVersion compares against serial part 2,
    ''' so moving an alias changes both where data is stored and which keys pass.
    ''' </summary>
    Private Enum CISVersion
        C200 = 200
        C210 = 210
        C220 = 220
        C300 = 300
        PreviousVersion = CISVersion.C210
        CurrentVersion = CISVersion.C220
        NextVersion = CISVersion.C300
    End Enum

    ''' <summary>
    ''' Nonzero values are 1-based positions into the module bit string that IsPracticeValid takes
    ''' from serial part 1. Demo is 0 and is rejected before any position is read. The alias names
    ''' reuse the same positions.
    ''' </summary>
    Public Enum CISModules
        Demo = 0
        GE = 1
        CIS = 2
        Lite = 3
        WorksheetMagic = 4
        FSImport = 5
        FamilyDocs = 6
        LastPractice = 6
        CaseManager = CIS
        TimeWorksheet = WorksheetMagic
        CISModule_SP = FSImport
        MODULE_LETTERWRITING = FamilyDocs
    End Enum

    Public Event OnUpdatePathFound(ByVal Message As String, ByVal Path As String)
    Public Event OnHardUpdateKey(ByVal Path As String)

    Public WriteOnly Property Creator() As String
        Set(ByVal Value As String)
            msCreator = Value
        End Set
    End Property

    ''' <summary>
    ''' The three serial parts are joined without dashes, in the same form IsKeyValid later passes
    ''' to IsKeyOK. Nothing is returned when the Creator check fails.
    ''' </summary>
    Public Function GenerateKey(ByVal Licensee As String, ByVal SerialPart1 As String, ByVal SerialPart2 As String, _
                                ByVal SerialPart3 As String) As String

        If msCreator <> C_CREATOR Then
            Return Nothing
        End If
        Dim oRegistration As ESKeyLib.cOwnerRegistration = New ESKeyLib.cOwnerRegistration
        Dim strSerial As String = SerialPart1 + SerialPart2 + SerialPart3
        GenerateKey = oRegistration.GenerateKey(Licensee, strSerial)

    End Function

    ''' <summary>
    ''' Splits the first 16 characters into four groups of 4, so "ABCD1234EFGH5678" gives "ABCD",
    ''' "1234", "EFGH" and "5678". When the trimmed value is shorter than 16, the ByRef outputs keep
    ''' whatever the caller passed in.
    ''' </summary>
    Public Sub ParseKey(ByVal KeyValue As String, ByRef KeyPart1 As String, ByRef KeyPart2 As String, _
                               ByRef KeyPart3 As String, ByRef KeyPart4 As String)
        If Len(Trim(KeyValue)) < 16 Then
            Exit Sub
        End If

        KeyPart1 = Left(KeyValue, 4)
        KeyPart2 = Mid(KeyValue, 5, 4)
        KeyPart3 = Mid(KeyValue, 9, 4)
        KeyPart4 = Mid(KeyValue, 13, 4)

    End Sub

    ''' <summary>
    ''' Reads the stored license and lets the registration library judge the key against the owner
    ''' and the dashless serial. A term bit of "1" additionally requires serial part 2 to carry the
    ''' current version, while "0" marks a one-year license in the display text. ErrMsg is only
    ''' assigned on failure, and only when some license data exists, so a missing file quietly gives
    ''' demo mode.
    ''' </summary>
    Public Function IsKeyValid(ByRef DisplayText As String, ByRef ErrMsg As String) As Boolean
        Dim bIsKeyOK As Boolean
        Dim bIsCISKeyOK As Boolean = True
        Dim oCIS As ESKeyLib.cOwnerRegistration
        Dim strCISLicTerm As String = ""
        Dim strESProdID As String
        Dim strOwner As String
        Dim strSerialNum As String
        Dim strCISKeyValue As String
        Dim strSerialPart1 As String
        Dim strSerialPart2 As String
        Dim strSerialPart3 As String

        strESProdID = ""
        strOwner = ""
        strSerialNum = ""
        strCISKeyValue = ""
        strSerialPart1 = ""
        strSerialPart2 = ""
        strSerialPart3 = ""

        GetCISSetupCodeInfo(strESProdID, strOwner, strSerialNum, strCISKeyValue)
        ParseCISSerial(strSerialNum, strSerialPart1, strSerialPart2, strSerialPart3)

        oCIS = New ESKeyLib.cOwnerRegistration()
        bIsKeyOK = oCIS.IsKeyOK(strCISKeyValue, strOwner, strSerialPart1 + strSerialPart2 + strSerialPart3, "<PRODUCT_KEY_CODE>")

        ' The term bit is taken from serial part 1 and is independent of the IsKeyOK result; both
        ' checks must pass below.
        strCISLicTerm = GetCISLicenseTermBit(strSerialPart1)
        If strCISLicTerm = "1" Then
            bIsCISKeyOK = IsValidVersion(strSerialPart2)
        End If

        If bIsKeyOK Then
            If bIsCISKeyOK Then
                DisplayText = "Licensed To: " & strOwner
                If strCISLicTerm = "0" Then
                    DisplayText += " for 1 year"
                End If
                DisplayText += "."
                Return True
            End If
        End If

        DisplayText = "Demo Version."
        ' Example: no file means owner, serial and key are all blank, so only "Demo Version." is
        ' set and ErrMsg is left untouched.
        If Len(Trim(strCISKeyValue)) > 0 Or Len(Trim(strOwner)) > 0 Or Len(Trim(strSerialNum)) > 0 Then 'InValid Key
            ErrMsg = "Invalid setup code. Application will run in demo mode."
        End If
        Return False

    End Function

    ''' <summary>
    ''' Converts hex serial part 2 to an unsigned decimal string and compares its first three digits
    ''' with CurrentVersion. A part whose decimal form starts with "220" therefore passes, and one
    ''' starting with "210" does not.
    ''' </summary>
    Private Function IsValidVersion(ByVal SerialNumber2 As String) As Boolean
        Dim BinHex As ESKeyLib.clsBinHexConverter = New ESKeyLib.clsBinHexConverter()
        Dim strBin2 As Object = BinHex.Hex2UnsignedDec(SerialNumber2)
        IsValidVersion = (Left(strBin2, 3) = CInt(clsMain.CISVersion.CurrentVersion))
        BinHex = Nothing
    End Function

    ''' <summary>
    ''' Runs IsKeyValid first and returns its texts unchanged on failure. For a "0" term, it next
    ''' checks the stored last-run date and the one-year expiry taken from serial part 3. On success
    ''' it writes today back as the new checksum, so each passing annual check rewrites the file. It
    ''' finishes by reading the module's flag. LicExpiredOrExpiring is set for both the 30-day
    ''' warning and actual expiry.
    ''' </summary>
    Public Function IsPracticeValid(ByVal CISMod As CISModules, ByRef DisplayText As String, ByRef ErrMsg As String, ByRef LicExpiredOrExpiring As Boolean) As Boolean

        Dim strESProdID As String = ""
        Dim strOwner As String = ""
        Dim strSerialNum As String = ""
        Dim strCISKeyValue As String = ""
        Dim strDisplayText, strErrMsg As String
        Dim strCISLicTerm, strLastDate, strExpDate, strModuleBit, strSysDate, strPracSerial, strModuleFlag As String
        Dim lngNumOfDays As Long
        Dim oBinHex As ESKeyLib.clsBinHexConverter
        Dim strSerialPart1, strSerialPart2 As String
        Dim strSerialPart3 As String
        Dim strSetupCheckSum As String

        strESProdID = ""
        strOwner = ""
        strSerialNum = ""
        strCISKeyValue = ""
        strCISLicTerm = ""
        strSerialPart1 = ""
        strSerialPart2 = ""
        strSerialPart3 = ""
        strDisplayText = ""
        strErrMsg = ""
        LicExpiredOrExpiring = False

        If Not IsKeyValid(strDisplayText, strErrMsg) Then
            DisplayText = strDisplayText
            ErrMsg = strErrMsg
            Return False
        Else
            DisplayText = strDisplayText
            ErrMsg = strErrMsg
        End If

        ' The license is read a second time because IsKeyValid does not hand its parsed values
        ' back.
        GetCISSetupCodeInfo(strESProdID, strOwner, strSerialNum, strCISKeyValue)
        ParseCISSerial(strSerialNum, strSerialPart1, strSerialPart2, strSerialPart3)

        oBinHex = New ESKeyLib.clsBinHexConverter()
        ' Hex part 1 goes to decimal and then to binary. Its first 12 binary digits hold one flag
        ' per module position, while the last digit is the term bit read below.
        Dim strBin1 As Object = oBinHex.Dec2Bin(oBinHex.Hex2UnsignedDec(strSerialPart1))
        strModuleBit = Left(strBin1, 12)

        strCISLicTerm = GetCISLicenseTermBit(strSerialPart1)

        If strCISLicTerm = "0" Then
            strExpDate = oBinHex.Hex2UnsignedDec(strSerialPart3)
            ' Part 3 decodes to yyyyMMdd digits, which are rearranged to MM/dd/yyyy before IsDate
            ' and date arithmetic.
            strPracSerial = Mid(strExpDate, 5, 2) & "/" & Right(strExpDate, 2) & "/" & Left(strExpDate, 4)
            If IsDate(strPracSerial) = False Then
                ErrMsg = "Invalid Serial number."
                DisplayText = "Demo Version."
                Return False
            End If

            ' The stored checksum holds the last run date in the same hex-encoded yyyyMMdd form
            ' that CreateCheckSum produces.
            strLastDate = oBinHex.Hex2UnsignedDec(GetCISSetupCheckSum())
            strSysDate = Mid(strLastDate, 5, 2) & "/" & Right(strLastDate, 2) & "/" & Left(strLastDate, 4)
            If Not IsDate(strSysDate) Then
                ErrMsg = "Invalid setup check."
                DisplayText = "Demo Version."
                Return False
            End If

            ' The result is positive when the stored last-run date lies after today, and that case
            ' is treated as an expired license.
            lngNumOfDays = DateDiff(DateInterval.Day, Today, DateAdd("d", 0, strSysDate))
            If lngNumOfDays > 0 Then
                ErrMsg = "CIS License has been expired." & vbCrLf & "Please call ValdaLor at 800-555-0199 to renew your license."
                DisplayText = "Demo Version."
                Return False
            End If

            ' Days from today until one year after the serial date. For example, 20 days left
            ' gives a warning but continues, while 0 or fewer days returns as expired.
            lngNumOfDays = DateDiff(DateInterval.Day, Today, DateAdd("yyyy", 1, strPracSerial))
            If lngNumOfDays <= 30 Then
                If lngNumOfDays <= 30 And lngNumOfDays > 0 Then
                    LicExpiredOrExpiring = True
                    ErrMsg = "CIS License will expire in " & lngNumOfDays & " day(s)." & vbCrLf & "Please call ValdaLor at 800-555-0199 to renew your license."
                Else
                    LicExpiredOrExpiring = True
                    ErrMsg = "CIS License has been expired." & vbCrLf & "Please call ValdaLor at 800-555-0199 to renew your license."
                    DisplayText = "Demo Version."
                    Return False
                End If
            End If
            ' Records today as the new last-run date for the next call's comparison above.
            strSetupCheckSum = CreateCheckSum(Date.Today)
            SaveToFile(strESProdID, strOwner, strSerialNum, strCISKeyValue, strSetupCheckSum)
        End If

        If CISMod = CISModules.Demo Then
            DisplayText = "Practice in Demo mode."
            ErrMsg = "Current practice not licensed. CIS will run in Demo mode."
            Return False
        End If
        ' Reads the flag at the module's position. CIS is 2, so the second binary digit decides,
        ' and "0" means that module is unlicensed.
        strModuleFlag = Mid(strModuleBit, CInt(CISMod), 1)
        If strModuleFlag = "0" Then
            DisplayText = "Practice in Demo mode."
            ErrMsg = "Current practice not licensed. CIS will run in Demo mode."
            Return False
        End If

        oBinHex = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Returns the last binary digit of part 1's value, which is its lowest bit: odd values give
    ''' "1" and even values give "0".
    ''' </summary>
    Private Function GetCISLicenseTermBit(ByVal SerialNumber1 As String) As String

        Dim BinHex As ESKeyLib.clsBinHexConverter = New ESKeyLib.clsBinHexConverter()
        Dim strLicTerm As Object = BinHex.Dec2Bin(BinHex.Hex2UnsignedDec(SerialNumber1))
        BinHex = Nothing
        Return Right(strLicTerm, 1)

    End Function

    ''' <summary>
    ''' The event is raised even when the returned path is empty. Any exception from the lookup is
    ''' swallowed, in which case no event is raised.
    ''' </summary>
    Public Sub SetHardUpdateKeyIfExsits()
        Try
            Dim strRecommendPath As String = GetProductUpdatePath()
            RaiseEvent OnHardUpdateKey(strRecommendPath)
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Only proceeds when IsAllowedToGetUpdatePath approves the CIS module, and returns an empty
    ''' string otherwise. Annual licenses first ask for an upgrade. When none is found, the latest
    ''' update for the current revision is requested, and annual or perpetual fields are chosen by
    ''' the license type. The event fires when either the message or the path is non-blank.
    ''' </summary>
    Public Function GetProductUpdatePath() As String
        Dim bIsAllowedToGetUpdatePath As Boolean = False
        Dim strPath As String = ""
        Dim bAnnualLic As Boolean = False
        bIsAllowedToGetUpdatePath = IsAllowedToGetUpdatePath(CISModules.CIS, bAnnualLic)
        If bIsAllowedToGetUpdatePath Then
            Try
                Dim strMsg As String = ""
                Dim strUPDPath As String = ""
                If Not IsUpgradeAvailable(bAnnualLic, strMsg, strUPDPath) Then
                    Dim wsPU As wsProductUpdate.ProductUpdate
                    Dim oVersionInfo As wsProductUpdate.VersionStructure

                    wsPU = New wsProductUpdate.ProductUpdate()
                    oVersionInfo = wsPU.GetLatestUpdate(wsProductUpdate.ValdaLorAppCode.CIS220, cCURRENT_REVISION_NUM)

                    If oVersionInfo.NewVersionAvailable Then
                        If bAnnualLic Then
                            strMsg = oVersionInfo.ALClientMsg
                            strUPDPath = oVersionInfo.ALUpdatePath
                        Else
                            strMsg = oVersionInfo.PLClientMsg
                            strUPDPath = oVersionInfo.PLUpdatePath
                        End If

                    End If
                End If

                If strMsg.Trim.Length > 0 Or strUPDPath.Trim.Length > 0 Then
                    RaiseEvent OnUpdatePathFound(strMsg, strUPDPath)
                    strPath = strUPDPath
                End If
            Catch ex As Exception
                Throw
            End Try
        End If
        Return strPath
    End Function

    ''' <summary>
    ''' Perpetual licenses return False without contacting the service, so GetProductUpdatePath
    ''' falls through to the latest-update query.
    ''' </summary>
    Private Function IsUpgradeAvailable(ByVal AnnualLic As Boolean, ByRef MSG As String, ByRef Path As String) As Boolean
        Dim bIsUpgradeAvailable = False

        If AnnualLic Then

            Dim wsPU As wsProductUpdate.ProductUpdate = New wsProductUpdate.ProductUpdate()
            Dim oUpgradePath As wsProductUpdate.VersionStructure = wsPU.GetUpgradeInfo(wsProductUpdate.ValdaLorAppCode.CIS220)
            If oUpgradePath.NewVersionAvailable Then
                MSG = oUpgradePath.ALClientMsg
                Path = oUpgradePath.ALUpdatePath
                bIsUpgradeAvailable = True
            End If
        End If
        Return bIsUpgradeAvailable

    End Function

    ''' <summary>
    ''' Requires the FamilyDocs module to pass IsAllowedToGetUpdatePath, and returns Nothing when it
    ''' does not. Unlike GetProductUpdatePath, this request carries an authentication header. It
    ''' returns the "REDocsVersions" table from the returned data set.
    ''' </summary>
    Public Function GetFamilyDocsAvailableVersions() As DataTable
        Dim bIsAllowedToGetUpdatePath As Boolean = False
        Dim ds As DataSet = Nothing
        Dim dt As DataTable = Nothing
        Dim bAnnualLic As Boolean = False
        bIsAllowedToGetUpdatePath = IsAllowedToGetUpdatePath(CISModules.FamilyDocs, bAnnualLic)
        If bIsAllowedToGetUpdatePath Then
            Dim wsPU As wsProductUpdate.ProductUpdate = Nothing
            Dim ath As wsProductUpdate.AuthHeader = Nothing
            Try
                ath = New wsProductUpdate.AuthHeader()
                ath.UserName = wsProdUpd_User
                ath.Pwd = wsProdUpd_Pwd
                wsPU = New wsProductUpdate.ProductUpdate()
                wsPU.AuthHeaderValue = ath
                ds = wsPU.GetREDocsLatestVersions(wsProductUpdate.ValdaLorAppCode.CIS220)
                dt = ds.Tables("REDocsVersions")

            Catch soapEx As SoapException
                ' Rethrows using only the SOAP fault detail text, or its message when it has no detail.
                Throw New System.Exception(If(soapEx.Detail Is Nothing, soapEx.Message, soapEx.Detail.InnerText))
            Catch ex As Exception
                Throw
            End Try
        End If
        Return dt
    End Function


    ''' <summary>
    ''' The literal arguments passed to IsPracticeValid's ByRef parameters become temporaries, so
    ''' its texts and expiry flag are discarded. A "0" term is allowed at once and sets AnnualCode.
    ''' Other licenses are allowed only while one year after the serial part 3 date is still in the
    ''' future. AnnualCode is never reset to False here, so callers initialize it themselves.
    ''' </summary>
    Private Function IsAllowedToGetUpdatePath(ByVal CISMod As CISModules, ByRef AnnualCode As Boolean) As Boolean
        Dim bIsAllowedToGetUpdatePath As Boolean = False
        Dim strESProdID As String = ""
        Dim strOwner As String = ""
        Dim strSerialNum As String = ""
        Dim strCISKeyValue As String = ""
        Dim strCISLicTerm As String = ""
        Dim strLastDate, strExpDate As String
        Dim lngNumOfDays As Long
        Dim oBinHex As ESKeyLib.clsBinHexConverter
        Dim strSerialPart1, strSerialPart2 As String
        Dim strSerialPart3 As String

        strESProdID = ""
        strOwner = ""
        strSerialNum = ""
        strCISKeyValue = ""
        strCISLicTerm = ""
        strSerialPart1 = ""
        strSerialPart2 = ""
        strSerialPart3 = ""

        If IsPracticeValid(CISMod, "", "", False) Then

            GetCISSetupCodeInfo(strESProdID, strOwner, strSerialNum, strCISKeyValue)
            ParseCISSerial(strSerialNum, strSerialPart1, strSerialPart2, strSerialPart3)
            strCISLicTerm = GetCISLicenseTermBit(strSerialPart1)

            If strCISLicTerm = "0" Then
                AnnualCode = True
                Return True
            End If

            oBinHex = New ESKeyLib.clsBinHexConverter()

            strExpDate = oBinHex.Hex2UnsignedDec(strSerialPart3)
            strLastDate = Mid(strExpDate, 5, 2) & "/" & Right(strExpDate, 2) & "/" & Left(strExpDate, 4)
            If IsDate(strLastDate) Then
                lngNumOfDays = DateDiff(DateInterval.Day, Today, DateAdd("yyyy", 1, strLastDate))
                If lngNumOfDays > 0 Then
                    Return True
                End If
            End If
        End If

        Return bIsAllowedToGetUpdatePath
    End Function

    ''' <summary>
    ''' The flag passed as the last argument to IsPracticeValid is its expired-or-expiring output,
    ''' so a renewal code is only requested when that check flagged the license. If the file already
    ''' holds a NextVersion element, no request is made and NextVersionNodeExist is set instead.
    ''' Every exception is swallowed, leaving an empty result.
    ''' </summary>
    Public Function GetRenewalCode(ByRef NextVersionNodeExist As Boolean) As String
        Dim strCode As String = ""
        Dim bIsAnnualLic As Boolean = False
        Dim bIsPracticeValid As Boolean
        Try
            NextVersionNodeExist = False
            bIsPracticeValid = IsPracticeValid(CISModules.CIS, "", "", bIsAnnualLic)
            If bIsAnnualLic Then
                Dim odocroot As XmlNode = GetFileRootNode()
                If Not odocroot Is Nothing Then
                    Dim oNode As XmlNode = odocroot.SelectSingleNode("Ver" & CISVersion.NextVersion)
                    If oNode Is Nothing Then
                        Dim strESPROductID As String = ""
                        Dim strOwner As String = ""
                        Dim strSerialNum As String = ""
                        Dim strCIKKeyValue As String = ""
                        Dim strCheckSum As String = ""
                        Call GetLicInfo(strESPROductID, strOwner, strSerialNum, strCIKKeyValue, strCheckSum)
                        ' A renewal code is requested only when a product ID was found in the file
                        ' or obtained from the service.
                        If strESPROductID.Trim.Length > 0 Then
                            Dim oPCA As wsPCA.ActivateCode = New wsPCA.ActivateCode()
                            Dim ath As wsPCA.AuthHeader = New wsPCA.AuthHeader()
                            ath.UserName = ws_User
                            ath.Pwd = ws_Pwd
                            oPCA.AuthHeaderValue = ath
                            strCode = oPCA.GetRenewalCode(strESPROductID, wsPCA.ValdaLorProductLine.CIS)
                        End If
                    Else
                        NextVersionNodeExist = True
                    End If
                End If
            End If
        Catch soapEx As SoapException

        Catch ex As Exception

        End Try
        Return strCode
    End Function

    ''' <summary>
    ''' Forwards to the five-argument overload with a throwaway checksum.
    ''' </summary>
    Friend Sub GetCISSetupCodeInfo(ByRef ProdID As String, Optional ByRef Owner As String = "", _
                             Optional ByRef Serialnum As String = "", Optional ByRef KeyValue As String = "")
        Call GetCISSetupCodeInfo(ProdID, Owner, Serialnum, KeyValue, "")
    End Sub

    Private Sub GetCISSetupCodeInfo(ByRef ProdID As String, ByRef Owner As String, _
                             ByRef Serialnum As String, ByRef KeyValue As String, ByRef CheckSum As String)
        GetLicInfo(ProdID, Owner, Serialnum, KeyValue, CheckSum)
    End Sub

    ''' <summary>
    ''' An old-layout file is detected by a Licensee element directly under the root, and its
    ''' product ID is then fetched from the web service through GetProdID. The newer layout reads
    ''' the current version element, falling back to the previous one. When there is no file or no
    ''' matching element, every output keeps its incoming value.
    ''' </summary>
    Private Sub GetLicInfo(ByRef ProdID As String, ByRef Owner As String, _
                             ByRef Serialnum As String, ByRef KeyValue As String, ByRef CheckSum As String)
        Dim oCISSetupRoot As XmlNode = GetFileRootNode()
        If Not oCISSetupRoot Is Nothing Then
            If IsOldFileStructure(oCISSetupRoot) Then
                Owner = busDeclare.GetNodeValue(oCISSetupRoot, "Licensee")
                Serialnum = busDeclare.GetNodeValue(oCISSetupRoot, "SerialNum")
                KeyValue = busDeclare.GetNodeValue(oCISSetupRoot, "KeyValue")
                CheckSum = busDeclare.GetNodeValue(oCISSetupRoot, "CheckSum")
                ProdID = GetProdID(Owner, Serialnum, KeyValue)
            Else
                Dim orNode As XmlNode = oCISSetupRoot.SelectSingleNode("Ver" & CISVersion.CurrentVersion)
                If orNode Is Nothing Then
                    orNode = oCISSetupRoot.SelectSingleNode("Ver" & CISVersion.PreviousVersion)
                End If

                If Not orNode Is Nothing Then
                    ProdID = busDeclare.GetNodeValue(orNode, "ProdID")
                    Owner = busDeclare.GetNodeValue(orNode, "Licensee")
                    Serialnum = busDeclare.GetNodeValue(orNode, "SerialNum")
                    KeyValue = busDeclare.GetNodeValue(orNode, "KeyValue")
                    CheckSum = busDeclare.GetNodeValue(orNode, "CheckSum")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any failure of the service call, including network errors, yields an empty string instead of
    ''' an exception.
    ''' </summary>
    Public Function GetProdID(ByVal Owner As String, ByVal Serialnum As String, ByVal KeyValue As String) As String
        Dim strESProdID As String = ""
        Try

            Dim oPCA As wsPCA.ActivateCode = New wsPCA.ActivateCode()
            strESProdID = oPCA.GetClientID(Owner, Serialnum, KeyValue, wsPCA.ValdaLorProductLine.CIS)

        Catch ex As System.Exception
        End Try

        Return strESProdID
    End Function

    ''' <summary>
    ''' Reads the file's first node through a reader with external resolution disabled and loads
    ''' that XML into a fresh document. It returns the CIS element, or Nothing when the file is
    ''' absent or its first node is not CIS. Parse errors propagate, and the reader is closed in
    ''' Finally either way.
    ''' </summary>
    Private Function GetFileRootNode() As XmlNode
        Dim strFileName As String = GetCISLicFileName()
        Dim oXMLdoc As XmlDocument = Nothing
        Dim oReader As XmlTextReader
        Dim retNode As XmlNode = Nothing

        If File.Exists(strFileName) Then
            oReader = New XmlTextReader(strFileName)
            oReader.XmlResolver = Nothing
            Try
                oReader.Read()
                Dim strRootContent As String = oReader.ReadOuterXml()
                oXMLdoc = New XmlDocument()
                oXMLdoc.LoadXml(strRootContent)
                retNode = oXMLdoc.SelectSingleNode(CIS_SECTION)

            Catch ex As System.Exception
                Throw
            Finally
                oReader.Close()
            End Try
        End If
        Return retNode

    End Function

    ''' <summary>
    ''' The older layout kept Licensee directly under the root, whereas the newer one nests it
    ''' inside a version element.
    ''' </summary>
    Private Function IsOldFileStructure(ByVal CisNode As XmlNode) As Boolean
        IsOldFileStructure = False
        Dim oNode As XmlNode = CisNode.SelectSingleNode("Licensee")
        If Not oNode Is Nothing Then
            IsOldFileStructure = True
        End If
    End Function

    ''' <summary>
    ''' Literals fill the unneeded ByRef slots, so only the checksum comes back.
    ''' </summary>
    Private Function GetCISSetupCheckSum() As String
        Dim strCheckSum As String = ""
        Call GetCISSetupCodeInfo("", "", "", "", strCheckSum)
        Return strCheckSum
    End Function

    Private Function GetCISKeyValue() As String
        Dim strKeyValue As String = ""
        Call GetCISSetupCodeInfo("", "", "", strKeyValue)
        Return strKeyValue
    End Function

    ''' <summary>
    ''' The checksum is chosen in order of preference. An explicit SysDate wins. Otherwise, with a
    ''' serial present, it is the last-run date from GetLastDate. With neither, an empty checksum is
    ''' saved. For a "1" term with ValidateDate on, serial part 3 must equal today's checksum, so
    ''' such a setup code is accepted only on the day it encodes.
    ''' </summary>
    Friend Sub SaveSetupCode(ByVal ProdID As String, ByVal Owner As String, _
                             ByVal Serialnum As String, ByVal KeyValue As String, _
                             Optional ByVal SysDate As String = "", _
                             Optional ByVal ValidateDate As Boolean = True)

        Dim strCode As String = ""
        Dim strCheckSum As String = ""
        Dim strSerialPart1 As String = ""
        Dim strSerialPart2 As String = ""
        Dim strSerialPart3 As String = ""

        If Len(Trim(SysDate)) > 0 Then
            strCheckSum = CreateCheckSum(SysDate)
        ElseIf Serialnum.Trim.Length > 0 Then
            ParseCISSerial(Serialnum, strSerialPart1, strSerialPart2, strSerialPart3)
            If ValidateDate Then
                If GetCISLicenseTermBit(strSerialPart1) = "1" Then
                    If strSerialPart3 <> CreateCheckSum(Date.Today) Then
                        Throw New Exception("Invalid setup Code entered.")
                    End If
                End If
            End If
            strCheckSum = CreateCheckSum(GetLastDate(KeyValue))
        End If
        Call SaveToFile(ProdID, Owner, Serialnum, KeyValue, strCheckSum)

    End Sub

    ''' <summary>
    ''' Formats the date as year followed by zero-padded month and day, then hex-encodes that
    ''' number. For instance, month 3 and day 5 give year digits followed by "0305". Non-date input
    ''' or any conversion failure yields an empty string.
    ''' </summary>
    Private Function CreateCheckSum(ByVal Value As String) As String

        Dim strCheckSum As String = ""
        Dim oKeyHash As ESKeyLib.clsBinHexConverter
        Dim dt As Date

        Try
            If IsDate(Value) Then
                oKeyHash = New ESKeyLib.clsBinHexConverter()
                dt = CType(Value, Date)
                strCheckSum = oKeyHash.Dec2Hex(dt.Year.ToString & dt.Month.ToString.PadLeft(2, "0"c) & _
                                                            dt.Day.ToString.PadLeft(2, "0"c))
            End If
        Catch ex As Exception
            'just return an empty string if checksum can't be created.
            CreateCheckSum = ""
            Exit Function
        Finally
            oKeyHash = Nothing
        End Try

        Return strCheckSum

    End Function

    ''' <summary>
    ''' Keeps the stored last-run date, decoded back to MM/dd/yyyy, when the key being saved matches
    ''' the stored key. A changed key, or a file with no checksum yet, restarts from today.
    ''' </summary>
    Private Function GetLastDate(ByVal NewKeyVal As String) As String
        Dim oKeyHash As ESKeyLib.clsBinHexConverter
        Dim strLastDate As String = GetCISKeyValue()
        Dim strSetupchecksum As String = GetCISSetupCheckSum()

        If Len(strSetupchecksum) = 0 Then
            GetLastDate = Today
            Exit Function
        End If

        If NewKeyVal = strLastDate Then 'KeyValue not changed.
            oKeyHash = New ESKeyLib.clsBinHexConverter()
            strLastDate = oKeyHash.Hex2UnsignedDec(strSetupchecksum)
            GetLastDate = Mid(strLastDate, 5, 2) & "/" & Right(strLastDate, 2) & "/" & Left(strLastDate, 4)
        Else
            GetLastDate = Today
        End If

    End Function

    ''' <summary>
    ''' Splits at the first two dashes, and the third part takes everything after the second dash,
    ''' so "AB-CD-EF" gives "AB", "CD" and "EF". The serial is expected to contain at least two
    ''' dashes. A blank serial leaves all outputs unchanged.
    ''' </summary>
    Public Sub ParseCISSerial(ByVal Serialnum As String, _
                             ByRef SerialPart1 As String, ByRef SerialPart2 As String, _
                             ByRef SerialPart3 As String)
        Dim lEnd As Integer
        Dim lStart As Integer

        If Len(Trim(Serialnum)) > 0 Then
            lStart = 1
            lEnd = InStr(lStart, Serialnum, "-")
            SerialPart1 = Mid(Serialnum, lStart, lEnd - lStart)

            lStart = lEnd + 1
            lEnd = InStr(lStart, Serialnum, "-")
            SerialPart2 = Mid(Serialnum, lStart, lEnd - lStart)

            lStart = lEnd + 1
            lEnd = InStr(lStart, Serialnum, "-")
            SerialPart3 = Mid(Serialnum, lStart, Len(Serialnum))
        End If

    End Sub

    ''' <summary>
    ''' Builds a single version element in memory, parses it back into a document, and passes that
    ''' element on for merging into the file.
    ''' </summary>
    Private Sub SaveToFile(ByVal ProdID As String, ByVal Owner As String, _
                             ByVal Serialnum As String, ByVal KeyValue As String, _
                             ByVal CheckSum As String)

        Dim strOutput As TextWriter = New StringWriter()
        Dim ows As XmlTextWriter = New XmlTextWriter(strOutput)
        With ows
            .Formatting = Formatting.Indented
            .WriteStartDocument()
            .WriteStartElement("Ver" & CISVersion.CurrentVersion)
            .WriteElementString("ProdID", ProdID)
            .WriteElementString("Licensee", Owner)
            .WriteElementString("SerialNum", Serialnum)
            .WriteElementString("KeyValue", KeyValue)
            .WriteElementString("CheckSum", CheckSum)

            .WriteFullEndElement()

            .WriteEndDocument()
            .Close()

        End With

        Dim oDoc As XmlDocument = New XmlDocument()
        oDoc.LoadXml(strOutput.ToString())
        Dim oNode As XmlNode = Nothing
        oNode = oDoc.GetElementsByTagName("Ver" & CISVersion.CurrentVersion).Item(0)
        AppendOrReplaceNode(oNode, "Ver" & CISVersion.CurrentVersion)
    End Sub

    ''' <summary>
    ''' Loads the existing file with external resolution disabled, imports the node into that
    ''' document, and makes sure a CIS root exists. An old-layout root is emptied first, so its flat
    ''' children are replaced. A same-named version element anywhere in the document is replaced,
    ''' and otherwise the node is appended. Other version elements stay in place, and the whole
    ''' document is saved back.
    ''' </summary>
    Friend Sub AppendOrReplaceNode(ByVal node As XmlNode, ByVal VersionNodeName As String)
        Dim oDocRoot As XmlNode = Nothing
        Dim oImportNode As XmlNode = Nothing
        Dim strFileName As String
        Dim xmlDoc As XmlDocument = Nothing

        If node Is Nothing Then Exit Sub

        strFileName = GetCISLicFileName()
        xmlDoc = New XmlDocument()
        xmlDoc.XmlResolver = Nothing

        If File.Exists(strFileName) Then xmlDoc.Load(strFileName)
        With xmlDoc

            oImportNode = .ImportNode(node, True)
            oDocRoot = .GetElementsByTagName(CIS_SECTION).Item(0)
            If oDocRoot Is Nothing Then
                oDocRoot = .CreateElement(CIS_SECTION)
                .AppendChild(oDocRoot)
            ElseIf IsOldFileStructure(oDocRoot) Then
                oDocRoot.RemoveAll()

            End If

            Dim oVerNode As XmlNode = .GetElementsByTagName(VersionNodeName).Item(0)

            If oVerNode Is Nothing Then
                oDocRoot.AppendChild(oImportNode)
            Else
                oDocRoot.ReplaceChild(oImportNode, oVerNode)
            End If

        End With

        xmlDoc.Save(strFileName)
    End Sub

    ''' <summary>
    ''' Uses a fixed subfolder of the common application data folder, so every user on the machine
    ''' shares one license file. The folder is created through busDeclare.MakeSureFolderExists
    ''' before the path is returned.
    ''' </summary>
    Private Function GetCISLicFileName() As String
        Dim sName As String = ""
        Dim sDir As String

        sDir = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
        If sDir.EndsWith("\") Then
            sDir += "ValdaLor"
        Else
            sDir += "\ValdaLor"
        End If
        busDeclare.MakeSureFolderExists(sDir)

        sName = sDir & "\" & FILE_NAME & FILE_EXT

        Return sName
    End Function

End Class
