' Shared helpers that spell a dollar amount in words for check-style printing, read the user's
' default document folder from the registry, and strip non-digit characters from a string.
' ConvertAmountInWord splits the whole-dollar part into three three-digit groups and passes each
' one to convertHundreds. convertHundreds hands values under 100 to convertTens, and both build
' words from the ones and tens lookup arrays.
Imports Microsoft.Win32

Public Class Common

    ''' <summary>
    ''' These are the asterisk padding widths that ConvertAmountInWord fills the amount line to.
    ''' </summary>
    Private Const MaxAmtPrintBigChar As Integer = 90
    Private Const MaxAmtPrintSmallChar As Integer = 119

    Public Enum Seller1099SubmitionType
        Orignal
        Void
        Corrected
    End Enum

    Public Enum TaxIdType
        None ' 0
        SSN ' 1
        EIN ' 2
    End Enum

    Public Const subkey As String = "Software\ValdaLor\HUD\Preference"
    Public Const DB_LOCATION As String = "DefaultHUDDbLocation"
    Public Const DB_NAME As String = "EasyHUDData.ehd"
    Public Const DEFAULT_FILE_FOLDER As String = "DefaultDocumentFolder"
    Public Const CurrencyFormat As String = "0.00"
    Public Const NodeSeperator As String = "/"

    Public Const FalseInteger As Integer = 0
    Public Const TrueInteger As Integer = 1
    Public Const MAX_PERCENT As Integer = 100

    Public Const TAXID_DEFAULT_MASK As String = "999999999"
    Public Const SSN_MASK As String = "999-99-9999"
    Public Const EIN_MASK As String = "99-9999999"
    Public Const TAXID_MAX_UNFORMATTED_LENGTH As Integer = 9
    Public Const c_TIN_LENGTH As Integer = 10

    ''' <summary>
    ''' The leading comma leaves index 0 empty, so ones(n) is the word for n and a zero contributes
    ''' no word.
    ''' </summary>
    Private Shared oneWords As String = ",One,Two,Three,Four,Five,Six,Seven,Eight,Nine,Ten,Eleven,Twelve,Thirteen,Fourteen,Fifteen,Sixteen,Seventeen,Eighteen,Nineteen"
    Private Shared ones As String() = oneWords.Split(","c)
    Private Shared tenWords As String = ",Ten,Twenty,Thirty,Forty,Fifty,Sixty,Seventy,Eighty,Ninety"
    Private Shared tens As String() = tenWords.Split(","c)

    ''' <summary>
    ''' For example, "$1,234.5" becomes "1234.5", which gives Number "000001234" and cent "50". The
    ''' result is "One Thousand Two Hundred Thirty-Four Dollars and 50/100**", padded with asterisks
    ''' to 90 characters.
    ''' </summary>
    Public Shared Function ConvertAmountInWord(ByVal input As String) As String
        input = input.Replace("$", "").Replace(",", "")
        If input.Length > 12 Then
            Return "Error in input value"
        End If

        Dim cent As String
        Dim Number As String

        If input.IndexOf(".") >= 0 Then
            Number = input.Substring(0, input.IndexOf(".")).PadLeft(9, "0"c)
            cent = input.Substring(input.IndexOf(".") + 1).PadRight(2, "0"c)
        Else
            Number = input.PadLeft(9, "0"c)
            cent = "00"
        End If
        ' Only a whole-dollar part longer than nine digits reaches this point, because shorter
        ' parts were padded to exactly nine.
        If Number.Length > 9 Then
            Return "Error in input value"
        End If

        Dim millions As String = convertHundreds(CInt(Number.Substring(0, 3)))
        Dim mstr As String
        Dim thousands As String = convertHundreds(CInt(Number.Substring(3, 3)))
        Dim hundreds As String = convertHundreds(CInt(Number.Substring(6, 3)))

        mstr = IIf(millions.Trim() = "", "", millions + " Million ")
        mstr += IIf(thousands.Trim() = "", "", thousands + " Thousand ")
        mstr += IIf(hundreds.Trim() = "", "", hundreds)

        mstr = IIf(mstr.Length = 0, "Zero Dollars and ", mstr + " Dollars and ")
        ' The singular form is used only when the whole amount is exactly one dollar, because only
        ' then is the string this exact value.
        mstr = IIf(mstr = "One Dollars and ", "One Dollar and ", mstr)

        mstr += cent + "/100" + "**"
        ' A shorter line is filled to 90 characters. A line between 90 and 119 characters is
        ' filled to 119. A line of exactly 90, or 119 or more, is left as it is.
        If mstr.Length < MaxAmtPrintBigChar Then
            mstr = mstr.PadRight(MaxAmtPrintBigChar, "*"c)
        ElseIf mstr.Length > MaxAmtPrintBigChar And mstr.Length < MaxAmtPrintSmallChar Then
            mstr = mstr.PadRight(MaxAmtPrintSmallChar, "*"c)
        End If
        Return mstr

    End Function

    Private Shared Function convertHundreds(ByVal input As Integer) As String
        Dim mstr As String
        If input <= 99 Then
            mstr = convertTens(input)
        Else
            mstr = ones(CInt(Math.Floor(input / 100)))
            mstr += " Hundred "
            ' An exact multiple of 100, such as 200, yields "Two Hundred " with a trailing space
            ' and no tens part.
            If input - Math.Floor(input / 100) * 100 = 0 Then
                mstr += ""
            Else
                mstr += "" + convertTens(CInt((input - Math.Floor(input / 100) * 100)))
            End If
        End If
        Return mstr
    End Function

    Private Shared Function convertTens(ByVal input As Integer) As String
        Dim mstr As String

        ' Below 20 the word comes straight from ones, and input is cleared so no hyphenated unit
        ' is added. Otherwise 47 gives "Forty", then the unit 7 adds "-Seven".
        If input < 20 Then
            mstr = ones(input)
            input = 0
        Else
            mstr = tens(CInt(Math.Floor(input / 10)))
            input = CInt(input - Math.Floor(input / 10) * 10)
        End If

        mstr += IIf(ones(input).Trim() = "", "", "-" + ones(input))
        Return mstr

    End Function

    ''' <summary>
    ''' The result is an empty string when the subkey or the value is absent.
    ''' </summary>
    Public Shared Function GetDefaultDataFolder() As String
        Dim key As RegistryKey  '' Registry Key
        Dim mstrValue As String = ""

        'Open the Registry Sub Key
        key = Registry.CurrentUser.OpenSubKey(subkey)
        If Not key Is Nothing Then
            mstrValue = key.GetValue(DEFAULT_FILE_FOLDER, "")
            key.Close()
        End If
        Return mstrValue
    End Function

    Public Shared Function GetNumberString(ByVal Value As String) As String
        Dim Chars As Char() = Value.ToCharArray()
        Dim NValue As String = ""

        For i As Integer = 0 To Chars.Length - 1
            ' Each character is tested on its own, so "123-45-6789" becomes "123456789".
            If IsNumeric(Chars(i)) Then
                NValue += Chars(i)
            End If
        Next
        Return NValue
    End Function
End Class
