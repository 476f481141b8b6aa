' Shared helpers for the program's forms and reports. They build lookup tables for drop-down
' lists, format and check user-entered values such as tax IDs, zip codes, amounts, names and
' addresses, and join address, phone and letterhead text into display strings. They also manage
' per-machine folders under the common application data folder, where RTF templates and the user
' dictionary live. Address text flows from getCombinedAdd1Add2 and GetFormattedZip into
' getFullAddress, and then into GetClientInfo and GetLetterHeadInfo. Folder getters create their
' folders as a side effect through MakeSureFolderExists, so callers never have to create them
' first.
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Class Common

#Region "Constant"
    ''' <summary>
    ''' File name only; GetUserDictionaryFileName places it directly inside the HUD folder.
    ''' </summary>
    Private Const User_Dictionary_File As String = "UserDictionaryFile.txt"
    Private Const VALDALOR_FOLDER As String = "ValdaLor"
    ''' <summary>
    ''' Relative path appended to the common application data folder by GetUserHUDFolderName, so the
    ''' HUD folder sits one level below the base folder.
    ''' </summary>
    Private Const VALDALOR_HUD_FOLDER As String = VALDALOR_FOLDER & "\HUD"
    ''' <summary>
    ''' Subfolder of the HUD folder; the RT template folder sits one level below it.
    ''' </summary>
    Private Const TEMPLATE_FOLDER As String = "Templates"
#End Region

    ''' <summary>
    ''' PDFFile and RTFFile share their values with PDF and RTF, so the Select Case in GetFileName
    ''' treats each alias the same as its base name.
    ''' </summary>
    Public Enum ExternalFileType
        PDF = 1
        RTF = 2
        PDFFile = PDF       'names the print screens use
        RTFFile = RTF
    End Enum

    ''' <summary>
    ''' Returns a one-column table of state and territory codes for binding to lists. When
    ''' BlankValue is True, a row holding a single space is inserted at index 0, so the list can
    ''' show an empty first choice.
    ''' </summary>
    Public Shared Function Get1099sStateList(Optional ByVal BlankValue As Boolean = False) As DataTable
        Dim StateList() As Object = New Object() {"AL", "AK", "AS", "AZ", "AR", "CA", "CO", "CT", "DE", "DC", "FM", "FL", "GA", _
                                                  "GU", "HI", "ID", "IL", "IN", "IA", "KS", "KY", "LA", "ME", "MH", "MD", "MA", _
                                                  "MI", "MN", "MS", "MO", "MT", "NE", "NV", "NH", "NJ", "NM", "NY", "NC", "ND", _
                                                  "MP", "OH", "OK", "OR", "PA", "PR", "RI", "SC", "SD", "TN", "TX", "UT", "VT", _
                                                  "VA", "VI", "WA", "WV", "WI", "WY"}
        Dim NewDataTable As New DataTable
        Dim NewDataRow As DataRow = Nothing

        With NewDataTable
            .Columns.Add("StateID", Type.GetType("System.String"))
        End With

        Dim element As Object

        For Each element In StateList
            NewDataRow = NewDataTable.NewRow
            NewDataRow("StateID") = element
            NewDataTable.Rows.Add(NewDataRow)
        Next

        If BlankValue = True Then
            NewDataRow = NewDataTable.NewRow
            NewDataRow("StateID") = Space(1)
            ' InsertAt rather than Add, so the blank row comes first while the codes keep their
            ' array order.
            NewDataTable.Rows.InsertAt(NewDataRow, 0)
        End If

        Return NewDataTable
    End Function

    ''' <summary>
    ''' Builds a fixed three-row lookup table. ID "0" has an empty description, and "1" and "2" take
    ''' their text from the enum names Check and Wire. IDs are stored as strings, so bound controls
    ''' compare them as text.
    ''' </summary>
    Public Shared Function GetLenderFundTransferTypeList() As DataTable
        Dim NewDataTable As New DataTable
        Dim NewDataRow As DataRow = Nothing

        With NewDataTable
            .Columns.Add("LFTTID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        Dim LFTTID As Integer

        NewDataRow = NewDataTable.NewRow
        LFTTID = 0
        NewDataRow("LFTTID") = LFTTID.ToString
        NewDataRow("Description") = ""
        NewDataTable.Rows.Add(NewDataRow)

        NewDataRow = NewDataTable.NewRow
        LFTTID = 1
        NewDataRow("LFTTID") = LFTTID.ToString
        NewDataRow("Description") = Constants.LenderFundTransferType.Check.ToString
        NewDataTable.Rows.Add(NewDataRow)

        NewDataRow = NewDataTable.NewRow
        LFTTID = 2
        NewDataRow("LFTTID") = LFTTID.ToString
        NewDataRow("Description") = Constants.LenderFundTransferType.Wire.ToString
        NewDataTable.Rows.Add(NewDataRow)

        Return NewDataTable
    End Function

    ''' <summary>
    ''' Returns Value with as few decimals as possible between MaxDecimalPlace and MinDecimalPlace
    ''' without changing its numeric value. For example, 12.5 with max 4 and min 2 formats as
    ''' "12.5000", then "12.500", then "12.50", and stops because the counter drops below 2. With
    ''' min 0, "12.5" is kept because "0" rounds to a whole number that differs. If max is below
    ''' min, the loop never runs and "" is returned.
    ''' </summary>
    Public Shared Function GetFormatCurrencyString(ByVal Value As Double, _
                                                       ByVal MaxDecimalPlace As Integer, _
                                                       ByVal MinDecimalPlace As Integer) As String
        Dim KeptText As String = ""
        Dim ShorterText As String = ""
        Dim FormatString As String = "0."

        Dim DecimalPlaceCounter As Integer = MaxDecimalPlace

        While DecimalPlaceCounter >= MinDecimalPlace
            If DecimalPlaceCounter <= 0 Then
                FormatString = "0"
            Else
                FormatString = "0."
                ' Builds "0." followed by DecimalPlaceCounter zeros; for example, a counter of 3
                ' gives "0.000".
                FormatString = FormatString.PadRight(DecimalPlaceCounter + 2, "0"c)
            End If

            ' Only the first pass seeds KeptText, at the widest precision, so the comparison below
            ' always has a reference value.
            If KeptText.Trim.Length = 0 Then
                KeptText = Format(Value, FormatString)
            End If

            ShorterText = Format(Value, FormatString)

            ' Fewer decimals changed the value, so KeptText, the last format that matched, is
            ' returned.
            If Val(KeptText) <> CDbl(ShorterText) Then
                Exit While
            Else
                KeptText = ShorterText
            End If

            ' Stops after the whole-number format, so a MinDecimalPlace below zero cannot push the
            ' loop into negative counts.
            If DecimalPlaceCounter <= 0 Then
                Exit While
            Else
                DecimalPlaceCounter -= 1
            End If

        End While

        Return KeptText
    End Function

    ''' <summary>
    ''' Blank or whitespace-only input counts as valid. Otherwise the trimmed value must pass three
    ''' checks: its length lies between TAXID_MAX_UNFORMATTED_LENGTH and TAXID_MAX_LEN, it has
    ''' exactly TAXID_MAX_UNFORMATTED_LENGTH digits, and it is unchanged by GetTaxFormatString. That
    ''' last check rejects any character other than a digit or an allowed dash.
    ''' </summary>
    Public Shared Function IsValidTIN_SSN(ByVal Value As String) As Boolean
        Dim ReturnVal As Boolean = True

        If Value.Trim.Length > 0 Then
            If Value.Trim.Length < Constants.TAXID_MAX_UNFORMATTED_LENGTH Or Value.Trim.Length > Constants.TAXID_MAX_LEN Then
                ReturnVal = False
            End If

            If GetNumberString(Value.Trim).Trim.Length <> Constants.TAXID_MAX_UNFORMATTED_LENGTH Then
                ReturnVal = False
            End If

            If Value.Trim <> Common.GetTaxFormatString(Value.Trim) Then
                ReturnVal = False
            End If
        End If

        Return ReturnVal
    End Function

    ''' <summary>
    ''' Keeps each character that IsNumeric accepts on its own and drops the rest; for example,
    ''' "12-3 4" gives "1234".
    ''' </summary>
    Public Shared Function GetNumberString(ByVal Value As String) As String
        Dim Chars() As Char = Value.ToCharArray
        GetNumberString = ""

        For index As Integer = 0 To Chars.Length - 1
            If IsNumeric(Chars(index)) Then
                GetNumberString += Chars(index)
            End If
        Next
    End Function

    ''' <summary>
    ''' Whitespace-only input returns "". Otherwise dashes are removed, the rest must be numeric,
    ''' and its length must be ZIP_MIN_LEN or ZIP_MAX_LEN, or an exception is thrown. For example,
    ''' "123456789" and "12345-6789" both return "12345-6789".
    ''' </summary>
    Public Shared Function GetFormattedZip(ByVal Zip As String) As String
        GetFormattedZip = ""

        If Zip.Trim.Length > 0 Then
            Zip = Zip.Replace("-", "").Trim

            If IsNumeric(Zip) = False Then
                Throw New Exception("Invalid Zip Code.")
            Else
                If Zip.Length <> Constants.ZIP_MIN_LEN AndAlso Zip.Length <> Constants.ZIP_MAX_LEN Then
                    Throw New Exception("Property Zip must be " & Constants.ZIP_MIN_LEN & " or " & Constants.ZIP_MAX_LEN & " characters.")
                Else
                    ' The literal 5 is the split point; a longer zip has a dash inserted after its
                    ' fifth digit.
                    If Zip.Length = 5 Then
                        GetFormattedZip = Zip
                    Else
                        GetFormattedZip = Zip.Substring(0, 5) & "-" & Zip.Substring(5, Zip.Length - 5)
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the HKEY_CURRENT_USER subkey opened with the requested access, creating it first if
    ''' it is missing.
    ''' </summary>
    Public Shared Function GetRegKey(ByVal Name As String, ByVal Writable As Boolean) As Microsoft.Win32.RegistryKey
        Dim rgkey As RegistryKey = Nothing

        ' try to open the named key in the current user area
        rgkey = Registry.CurrentUser.OpenSubKey(Name, Writable)
        ' if that didn't work...
        If rgkey Is Nothing Then
            ' create the key and close it again
            rgkey = Registry.CurrentUser.CreateSubKey(Name)
            ' The key from CreateSubKey is closed and reopened below, so the caller's key always
            ' carries the Writable setting it asked for.
            rgkey.Close()
        End If
        ' open the key for the caller
        rgkey = Registry.CurrentUser.OpenSubKey(Name, Writable)

        ' return the key to the caller or nothing if it couldn't be
        ' opened or wasn't there
        GetRegKey = rgkey

    End Function

    ''' <summary>
    ''' Keeps the digits, up to TAXID_MAX_UNFORMATTED_LENGTH of them, and the dashes, up to
    ''' TAXID_MAX_DASH_ALLOWED, in their original order. Everything else is dropped. IsValidTIN_SSN
    ''' compares this result with its input, so any other character, extra digit or extra dash makes
    ''' the two differ.
    ''' </summary>
    Private Shared Function GetTaxFormatString(ByVal Value As String) As String
        Dim Chars() As Char = Value.ToCharArray
        GetTaxFormatString = ""

        Dim NumberCount As Integer = 0
        Dim DashCount As Integer = 0

        For index As Integer = 0 To Chars.Length - 1
            If IsNumeric(Chars(index)) And NumberCount < Constants.TAXID_MAX_UNFORMATTED_LENGTH Then
                GetTaxFormatString += Chars(index)
                NumberCount += 1
            End If

            If Chars(index) = "-" And DashCount < Constants.TAXID_MAX_DASH_ALLOWED Then
                GetTaxFormatString += Chars(index)
                DashCount += 1
            End If
        Next
    End Function

    ''' <summary>
    ''' FolderName is passed by value, so the stripping below changes only the local copy.
    ''' </summary>
    Public Shared Sub MakeSureFolderExists(ByVal FolderName As String)

        ' Trailing backslashes are stripped first.
        RemoveTrailingSlash(FolderName)

        Dim FI As New DirectoryInfo(FolderName)

        If Not FI.Exists Then
            ' Builds the parent folders first, recursing until a folder that already exists or
            ' the root (whose Parent is Nothing) is reached.
            If FI.Parent IsNot Nothing Then MakeSureFolderExists(FI.Parent.FullName)
            ' By this point the parent chain exists, so folders are created from the top down.
            FI.Create()
        End If
    End Sub

    ''' <summary>
    ''' Trims, then strips trailing backslashes one per recursion until none remain; for example, "
    ''' C:\Data\\ " becomes "C:\Data".
    ''' </summary>
    Private Shared Sub RemoveTrailingSlash(ByRef StringVal As String)
        StringVal = StringVal.Trim

        If StringVal.Length > 0 Then
            If StringVal.EndsWith("\") Then
                StringVal = StringVal.Substring(0, StringVal.Length - 1)
                RemoveTrailingSlash(StringVal)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends NewMsg to ExistingMsg on a new line, so messages from several checks gather into one
    ''' text. A whitespace-only ExistingMsg is replaced rather than extended. An empty NewMsg still
    ''' adds a line break.
    ''' </summary>
    Public Shared Sub CombineMessage(ByRef ExistingMsg As String, ByVal NewMsg As String)
        If ExistingMsg.Trim.Length = 0 Then
            ExistingMsg = NewMsg
        Else
            ExistingMsg += vbCrLf & NewMsg
        End If
    End Sub

    ''' <summary>
    ''' Only String1 is tested, so an empty String2 still gets the separator; for example, ("a", "",
    ''' ", ") gives "a, ".
    ''' </summary>
    Public Shared Function ConcatenateString(ByVal String1 As String, ByVal String2 As String, ByVal ConcatenateWith As String) As String
        Dim ReturnVal As String = ""

        If String1.Trim.Length = 0 Then
            ReturnVal = String2
        Else
            ReturnVal = String1 & ConcatenateWith & String2
        End If

        Return ReturnVal
    End Function

    ''' <summary>
    ''' Returns one character for True and another for everything else. A value CBool cannot
    ''' convert, such as "abc" or an empty string, throws inside the Try and falls back to the
    ''' default character.
    ''' </summary>
    Public Shared ReadOnly Property GetCheckBoxCharacter(ByVal FieldValue As String) As String
        Get
            GetCheckBoxCharacter = "£"

            Try
                If CBool(FieldValue) = True Then
                    GetCheckBoxCharacter = "T"
                End If
            Catch ex As Exception
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Exact match, trailing space included, ignoring case: "From " matches, while "From" and "
    ''' from " do not.
    ''' </summary>
    Public Shared Function IsOnlyFromToText(ByRef Value As String) As Boolean
        Dim ReturnVal As Boolean = False

        If Value.Equals("from ", StringComparison.CurrentCultureIgnoreCase) Or _
            Value.Equals("to ", StringComparison.CurrentCultureIgnoreCase) Then
            ReturnVal = True
        End If

        Return ReturnVal
    End Function

    ''' <summary>
    ''' Both sides are trimmed, so "from", "  TO  " and "from " all match.
    ''' </summary>
    Public Shared Function IsOnlyFromToTrimText(ByRef Value As String) As Boolean
        Dim ReturnVal As Boolean = False

        If Value.Trim.Equals("from ".Trim, StringComparison.CurrentCultureIgnoreCase) Or _
            Value.Trim.Equals("to ".Trim, StringComparison.CurrentCultureIgnoreCase) Then
            ReturnVal = True
        End If

        Return ReturnVal
    End Function

    ''' <summary>
    ''' Returns the payee trimmed, or "" when the trimmed payee matches one of the literals.
    ''' </summary>
    Public Shared Function GetCleanPayeeValue(ByVal Payee As String) As String
        Dim ReturnVal As String = Payee

        If Payee.Trim.Equals("from ", StringComparison.CurrentCultureIgnoreCase) Or _
            Payee.Trim.Equals("to ", StringComparison.CurrentCultureIgnoreCase) Then
            Return ""
        End If

        ' ReturnVal still holds the untrimmed Payee, so this Trim is what removes the outer
        ' whitespace.
        Return ReturnVal.Trim
    End Function

    ''' <summary>
    ''' A part is used only if something remains after removing parentheses and dashes, so a blank
    ''' input mask such as "(   )   -" counts as empty. With both parts present the result is
    ''' "Phone: x Fax: y" on one line.
    ''' </summary>
    Public Shared Function GetCombinedPhoneFax(ByVal Phone As String, ByVal Fax As String) As String
        Dim ReturnVal As String = ""

        If RemovePhoneFormatChar(Phone.Trim).Trim.Length > 0 Then
            ReturnVal = "Phone: " & Phone.Trim
        End If

        If RemovePhoneFormatChar(Fax.Trim).Trim.Length > 0 Then
            If ReturnVal.Trim.Length > 0 Then
                ReturnVal += " "
            End If
            ReturnVal += "Fax: " & Fax.Trim
        End If

        Return ReturnVal
    End Function

    ''' <summary>
    ''' Spaces are kept; callers trim the result before testing its length.
    ''' </summary>
    Private Shared Function RemovePhoneFormatChar(ByVal Value As String) As String
        Dim ReturnVal As String = Value

        ReturnVal = ReturnVal.Replace("(", "")
        ReturnVal = ReturnVal.Replace(")", "")
        ReturnVal = ReturnVal.Replace("-", "")

        Return ReturnVal
    End Function

    ''' <summary>
    ''' Joins the firm name, address, phone and fax line, and website with line breaks, skipping
    ''' empty parts so no blank lines appear. A malformed zip throws from GetFormattedZip through
    ''' getFullAddress.
    ''' </summary>
    Public Shared Function GetLetterHeadInfo(ByVal FirmName As String, _
                                         ByVal Address1 As String, _
                                         ByVal Address2 As String, _
                                         ByVal City As String, _
                                         ByVal State As String, _
                                         ByVal Zip As String, _
                                         ByVal Phone As String, _
                                         ByVal Fax As String, _
                                         ByVal WebSite As String) As String
        Dim ReturnVal As String = ""
        Dim ContactNameAddress As String = ""
        Dim PhoneFaxInfo As String = ""

        If FirmName.Trim.Length > 0 Then
            ReturnVal = FirmName.Trim
        End If

        ' With the None type, street lines and city, state and zip each go on their own lines,
        ' through the Case Else branches in getCombinedAdd1Add2 and getFullAddress.
        ContactNameAddress = Common.getFullAddress(Address1, Address2, City, State, Zip, Constants.AddressCombinedType.None)

        If ContactNameAddress.Trim.Length > 0 Then
            If ReturnVal.Length > 0 Then
                ReturnVal += vbCrLf
            End If
            ReturnVal += ContactNameAddress.Trim
        End If

        PhoneFaxInfo = GetCombinedPhoneFax(Phone, Fax)

        If PhoneFaxInfo.Trim.Length > 0 Then
            If ReturnVal.Length > 0 Then
                ReturnVal += vbCrLf
            End If

            ReturnVal += PhoneFaxInfo.Trim
        End If

        If WebSite.Trim.Length > 0 Then
            If ReturnVal.Length > 0 Then
                ReturnVal += vbCrLf
            End If
            ReturnVal += WebSite.Trim
        End If

        Return ReturnVal
    End Function

    ''' <summary>
    ''' Add1Add2 and All join the two street lines with ", "; every other type uses a line break. If
    ''' Address1 is blank, Address2 is returned alone with no separator.
    ''' </summary>
    Public Shared ReadOnly Property getCombinedAdd1Add2(ByVal Address1 As String, _
                                                       ByVal Address2 As String, _
                                                       ByVal CombinedType As Constants.AddressCombinedType) As String
        Get
            Dim ReturnVal As String = Address1.Trim

            If Address2.Trim.Length > 0 Then
                If ReturnVal.Trim.Length > 0 Then
                    Select Case CombinedType
                        Case Constants.AddressCombinedType.Add1Add2, Constants.AddressCombinedType.All
                            ReturnVal += ", "
                        Case Else
                            ReturnVal += vbCrLf
                    End Select
                End If

                ReturnVal += Address2.Trim
            End If

            Return ReturnVal
        End Get
    End Property

    ''' <summary>
    ''' Puts the trimmed contact name on its own line above the address built by getFullAddress. The
    ''' line break is added only when both parts are present.
    ''' </summary>
    Public Shared Function GetClientInfo(ByVal ContactName As String, _
                                         ByVal Address1 As String, _
                                         ByVal Address2 As String, _
                                         ByVal City As String, _
                                         ByVal State As String, _
                                         ByVal Zip As String, _
                                         ByVal AddressCombinedType As Constants.AddressCombinedType) As String
        Dim ReturnVal As String = ""
        Dim ContactName1 As String = ""
        Dim ContactNameAddress As String = ""

        ContactName1 = ""

        If ContactName.Trim.Length > 0 Then
            ContactName1 = ContactName.Trim
        End If

        ContactNameAddress = Common.getFullAddress(Address1, Address2, City, State, Zip, AddressCombinedType)

        If ContactName1.Trim.Length > 0 And ContactNameAddress.Trim.Length > 0 Then
            ContactName1 += vbCrLf
        End If

        ReturnVal = ContactName1 & ContactNameAddress

        Return ReturnVal
    End Function

    ''' <summary>
    ''' Builds the street part and the city/state/zip part, then returns one of them or both joined.
    ''' For example, City "Springfield" with Zip "12345" and no state gives "Springfield, 12345";
    ''' adding State "IL" gives "Springfield, IL 12345". All joins the parts with ", "; other types
    ''' use a line break.
    ''' </summary>
    Public Shared ReadOnly Property getFullAddress(ByVal Address1 As String, _
                                          ByVal Address2 As String, _
                                          ByVal City As String, _
                                          ByVal State As String, _
                                          ByVal Zip As String, _
                                          ByVal CombinedType As Constants.AddressCombinedType) As String
        Get
            Dim FullAdd1 As String = Common.getCombinedAdd1Add2(Address1, Address2, CombinedType)
            Dim CityStateZip As String = ""

            CityStateZip = City.Trim

            If State.Trim.Length > 0 Then
                If City.Trim.Length > 0 Then
                    CityStateZip += ", "
                End If

                CityStateZip += State.Trim
            End If

            If Zip.Trim.Length > 0 Then
                If State.Trim.Length > 0 Then
                    CityStateZip += " "
                ElseIf City.Trim.Length > 0 Then
                    CityStateZip += ", "
                End If

                ' Runs even for the Street type, so a malformed zip throws before the early return
                ' below.
                CityStateZip += GetFormattedZip(Zip.Trim)
            End If

            Dim ReturnVal As String = ""
            If CombinedType = Constants.AddressCombinedType.Street Then Return FullAdd1
            If CombinedType = Constants.AddressCombinedType.CityStateZip Then Return CityStateZip

            If CityStateZip.Trim.Length > 0 And FullAdd1.Trim.Length > 0 Then
                Select Case CombinedType
                    Case Constants.AddressCombinedType.All
                        FullAdd1 = FullAdd1.Trim & ", "
                    Case Else
                        FullAdd1 = FullAdd1.Trim & vbCrLf
                End Select
            End If

            ReturnVal = FullAdd1 & CityStateZip

            Return ReturnVal
        End Get
    End Property

    ''' <summary>
    ''' Deleting the named file from the given folder is the whole restore. When that folder is the
    ''' user RT folder, GetRTTemplateFullName then falls back to the copy in the application's Forms
    ''' folder.
    ''' </summary>
    Public Shared Sub RestoreTemplate(ByVal TemplatePath As String, ByVal TemplateName As String)
        Dim FullTemplateName As String = ""

        TemplatePath = TemplatePath.Trim

        If TemplatePath.EndsWith("\") = False Then TemplatePath += "\"

        FullTemplateName = TemplatePath & TemplateName

        If File.Exists(FullTemplateName) Then
            File.Delete(FullTemplateName)
        End If
    End Sub

    ''' <summary>
    ''' Moves an existing template aside under a timestamped name instead of deleting it.
    ''' TemplateExt must include its dot, for example ".rtf", because it is both stripped by length
    ''' and appended as is.
    ''' </summary>
    Public Shared Sub RenameTemplate(ByVal TemplatePath As String, _
                                     ByVal TemplateName As String, _
                                     ByVal TemplateExt As String)
        Dim FullTemplateName As String = ""

        TemplatePath = TemplatePath.Trim

        If TemplatePath.EndsWith("\") = False Then TemplatePath += "\"

        FullTemplateName = TemplatePath & TemplateName

        If File.Exists(FullTemplateName) Then
            Dim NewName As String
            Dim TemplateNameWOExt As String = Common.GetTemplateNameWithoutExtension(TemplateName, TemplateExt)
            NewName = TemplatePath & "\" & TemplateNameWOExt & " " & _
                Date.Now.ToString("MMM dd, yyyy hh mm ss") & TemplateExt

            File.Move(FullTemplateName, NewName)
        End If
    End Sub

    ''' <summary>
    ''' Cuts TemplateExt.Length characters from the end without checking that the name really ends
    ''' with that text. Substring throws if the extension is longer than the name.
    ''' </summary>
    Public Shared Function GetTemplateNameWithoutExtension(ByVal TemplateName As String, _
                                                           ByVal TemplateExt As String) As String
        Return TemplateName.Substring(0, TemplateName.Length - TemplateExt.Length)
    End Function

    ''' <summary>
    ''' Reading this creates the HUD folder if needed, but not the dictionary file itself.
    ''' </summary>
    Public Shared ReadOnly Property GetUserDictionaryFileName() As String
        Get
            Dim HUDFolderName As String = GetUserHUDFolderName()

            Return HUDFolderName & "\" & User_Dictionary_File
        End Get
    End Property

    ''' <summary>
    ''' Prefers the user's copy in the RT template folder and otherwise uses the name in the
    ''' application's Forms folder; that fallback path is not checked for existence. An unknown
    ''' TemplateID throws from GetRTTemplateName.
    ''' </summary>
    Public Shared Function GetRTTemplateFullName(ByVal TemplateID As Constants.RTTemplateID) As String
        Dim ReturnVal As String = ""
        Dim TemplateFullName As String = ""
        Dim UserTemplatePath As String = ""
        Dim TemplateName As String = ""

        UserTemplatePath = GetUserRTTemplateFolderPath(True)

        TemplateName = GetRTTemplateName(TemplateID)

        TemplateFullName = UserTemplatePath & TemplateName

        If File.Exists(TemplateFullName) Then
            ReturnVal = TemplateFullName
        Else
            ReturnVal = GetAppTemplateFolderName() & "\" & TemplateName
        End If

        Return ReturnVal
    End Function

    Public Shared Function GetRTTemplateName(ByVal TemplateID As Constants.RTTemplateID) As String
        Dim ReturnVal As String = ""

        Select Case TemplateID
            Case Constants.RTTemplateID.Invoice
                ReturnVal = "Release-Tracking-Invoice.rtf"
            Case Constants.RTTemplateID.Payoff
                ReturnVal = "payoff-letter.rtf"
            Case Else
                Throw New Exception("Template not found.")
        End Select

        Return ReturnVal
    End Function

    ''' <summary>
    ''' "RT" is appended to the Templates path, and MakeSureFolderExists creates any missing level,
    ''' the Templates folder included, on each read.
    ''' </summary>
    Public Shared ReadOnly Property GetUserRTTemplateFolderPath(ByVal EndWithSlash As Boolean) As String
        Get
            Dim UserTemplatePath As String = ""

            UserTemplatePath = GetUserTemplateFolderPath(True) & "RT"

            MakeSureFolderExists(UserTemplatePath)

            If EndWithSlash Then
                UserTemplatePath += "\"
            End If

            Return UserTemplatePath
        End Get
    End Property

    Public Shared ReadOnly Property GetAppTemplateFolderName() As String
        Get
            ' StartupPath is the folder of the running executable, so these templates ship with
            ' the application rather than per user.
            Return System.Windows.Forms.Application.StartupPath & "\Forms\"
        End Get
    End Property

    Public Shared ReadOnly Property GetUserTemplateFolderPath(ByVal EndWithSlash As Boolean) As String
        Get
            Dim UserHUDFolder As String = GetUserHUDFolderName()
            Dim UserTemplateFolder As String = UserHUDFolder & "\" & TEMPLATE_FOLDER
            If EndWithSlash = True Then UserTemplateFolder += "\"
            Return UserTemplateFolder
        End Get
    End Property

    ''' <summary>
    ''' Returns "" if the user cancels. Otherwise it returns the chosen path, with the extension
    ''' added when the typed name lacks it, for example "report" becomes "report.pdf". An enum value
    ''' other than the PDF or RTF values throws before any dialog is shown.
    ''' </summary>
    Public Shared Function GetFileName(ByVal FileType As ExternalFileType, _
                                       Optional ByVal InitialDirectoryPath As String = "") As String
        Dim FileName As String = ""
        Dim FilterString As String = ""
        Dim FileExt As String = ""

        Select Case FileType
            Case ExternalFileType.PDF
                FilterString = "PDF Files (*.pdf)|*.pdf"
                FileExt = "pdf"
            Case ExternalFileType.RTF
                FilterString = "Rich Text format (*.rtf)|*.rtf"
                FileExt = "rtf"
            Case Else
                Throw New Exception("Invalid File Type.")
        End Select

        Using sf As New SaveFileDialog
            With sf
                .DefaultExt = FileType.ToString
                .RestoreDirectory = True
                .OverwritePrompt = True
                .CheckPathExists = True
                .Filter = FilterString
                .FileName = ""
                If InitialDirectoryPath.Trim.Length > 0 Then
                    .InitialDirectory = InitialDirectoryPath
                End If

                If .ShowDialog = DialogResult.OK Then
                    FileName = .FileName

                    ' The case-insensitive check keeps "REPORT.PDF" from becoming
                    ' "REPORT.PDF.pdf".
                    If FileName.EndsWith("." & FileExt, StringComparison.CurrentCultureIgnoreCase) = False Then
                        FileName += "." & FileExt
                    End If
                End If
            End With
        End Using

        Return FileName
    End Function

    ''' <summary>
    ''' Joins two names with the chosen separator only when both have text. Comma and its alias use
    ''' the default ", ", for example "Ann, Bob", while And gives "Ann and Bob". Name1 and Name2 are
    ''' not trimmed.
    ''' </summary>
    Public Shared ReadOnly Property GetNames(ByVal Name1 As String, ByVal Name2 As String, ByVal SeperatorType As NameSeperator) As String
        Get
            Dim AllNames As String = ""

            AllNames = Name1

            If Name2.Trim.Length > 0 Then
                If AllNames.Trim.Length > 0 Then
                    Dim Seperator As String = ", "

                    Select Case SeperatorType
                        Case Common.NameSeperator.And
                            Seperator = " and "
                        Case Common.NameSeperator.Entered
                            Seperator = vbCrLf
                        Case Common.NameSeperator.Slash
                            Seperator = " / "
                    End Select

                    AllNames += Seperator
                End If

                AllNames += Name2
            End If

            GetNames = AllNames
        End Get
    End Property

    ''' <summary>
    ''' The aliases share values with the four base members, so a Select Case on a base member also
    ''' matches its aliases.
    ''' </summary>
    Public Enum NameSeperator
        Comma = 1
        [And] = 2
        Entered = 3
        Slash = 4
        NewLine = Entered       'names the BO files use
        CR = Entered
        Returns = Entered
        Horizontal = Comma
        SlashN = Slash
    End Enum

    ''' <summary>
    ''' CommonApplicationData is machine-wide, so every Windows user on the machine shares these
    ''' templates and the dictionary. The folder is created on each call if it is missing.
    ''' </summary>
    Private Shared Function GetUserHUDFolderName() As String

        Dim UserAppFolder As String

        UserAppFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)

        ' Checked so that a base path ending in a backslash does not get a doubled separator.
        If UserAppFolder.EndsWith("\") Then
            UserAppFolder += VALDALOR_HUD_FOLDER
        Else
            UserAppFolder += "\" & VALDALOR_HUD_FOLDER
        End If

        MakeSureFolderExists(UserAppFolder)

        Return UserAppFolder
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a SQL string literal; for example,
    ''' it's becomes it''s.
    ''' </summary>
    Public Shared Function FixSQLStrVariable(ByVal Value As String) As String
        Dim ReturnValue As String = Value

        If Value.IndexOf("'") > -1 Then
            ReturnValue = Value.Replace("'", "''")
        End If

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Splits at the last space, so "A B C" gives FirstVal "A B" and SecondVal "C". With no space,
    ''' or only a leading one, which the Trim removes, SecondVal is left as the caller passed it.
    ''' </summary>
    Public Shared Sub SplitNameIn2(ByVal ActualValue As String, ByRef FirstVal As String, ByRef SecondVal As String)

        Dim LastIndexOfSpace As Integer = 0

        ActualValue = ActualValue.Trim

        LastIndexOfSpace = ActualValue.LastIndexOf(Space(1))

        If LastIndexOfSpace > 0 Then
            SecondVal = ActualValue.Substring(LastIndexOfSpace + 1)
            FirstVal = ActualValue.Substring(0, LastIndexOfSpace)
        Else
            FirstVal = ActualValue
        End If
    End Sub
End Class
