Imports CISKey.busDeclare


Public Module busDeclare
    Public Const cDEFAULT_NUM_USER As Integer = 1
    Public Const C_KEY_LENGTH As Integer = 16
    Public Const cTERM_NETWORK As String = "1"

    Public Const c_DbVer As String = "DbVer"
    Public Const Version_Prefix As String = "Ver"

    ''' <summary>
    ''' CreateLicKey writes these names as registry values. The licence XML uses the same element
    ''' names, and ProdID is read from that XML.
    ''' </summary>
    Public Const KEY_ID As String = "ProdID"
    Public Const KEY_LICENSEE As String = "Licensee"
    Public Const KEY_SERIAL_NUM As String = "SerialNum"
    Public Const KEY_KEY_NUM As String = "KeyValue"
    Public Const KEY_CHECK_SUM As String = "CheckSum"
    Public Const C_DEMO_VERSION As String = "Demo Version."
    Public Const C_KEY_SEPARATOR As String = "-"

    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal sSectionName As String, ByVal sKeyName As String, ByVal sDefault As String, ByVal sReturnedString As String, ByVal lSize As Integer, ByVal sFileName As String) As Long

    ''' <summary>
    ''' Registry.GetValue gives Nothing only when the key path is missing. A present key that lacks
    ''' the value returns the "" default, so the result is True whenever the key exists. RootKey
    ''' must start with a valid root name such as HKEY_CURRENT_USER, or GetValue throws.
    ''' </summary>
    Public Function LicenseKeyExist(ByVal RootKey As String, ByVal SubKey As String, ByVal RegValue As String) As Boolean
        Dim SearchKey As String
        Dim ReturnedString As String = ""
        SearchKey = RootKey & "\" & SubKey
        ReturnedString = CStr(Microsoft.Win32.Registry.GetValue(SearchKey, RegValue, ""))
        LicenseKeyExist = Not (ReturnedString Is Nothing)
    End Function

    ''' <summary>
    ''' This uses the same lookup, but a missing key and a missing value both come back as "".
    ''' </summary>
    Public Function GetKeyValue(ByVal RootKey As String, ByVal SubKey As String, ByVal RegValue As String) As String
        Dim SearchKey As String
        Dim ReturnedString As String = ""
        SearchKey = RootKey & "\" & SubKey
        ReturnedString = CStr(Microsoft.Win32.Registry.GetValue(SearchKey, RegValue, ""))
        If ReturnedString Is Nothing Then
            ReturnedString = ""
        End If
        Return ReturnedString
    End Function
    ''' <summary>
    ''' Registry.SetValue creates the key if needed, and a String value is stored as a string entry.
    ''' </summary>
    Public Sub SetLicKeyValue(ByVal RootKey As String, ByVal SubKey As String, ByVal RegValue As String, ByVal Value As String)
        Dim SearchKey As String = RootKey & "\" & SubKey
        Microsoft.Win32.Registry.SetValue(SearchKey, RegValue, Value)
    End Sub
    ''' <summary>
    ''' The four licence values are written empty, which overwrites any existing ones with "".
    ''' </summary>
    Public Sub CreateLicKey(ByVal RootKey As String, ByVal SubKey As String)
        Dim SearchKey As String = RootKey & "\" & SubKey
        Dim MyLabel As String = ""
        Microsoft.Win32.Registry.SetValue(SearchKey, CISKey.busDeclare.KEY_LICENSEE, "")
        Microsoft.Win32.Registry.SetValue(SearchKey, CISKey.busDeclare.KEY_SERIAL_NUM, "")
        Microsoft.Win32.Registry.SetValue(SearchKey, CISKey.busDeclare.KEY_KEY_NUM, "")
        Microsoft.Win32.Registry.SetValue(SearchKey, CISKey.busDeclare.KEY_CHECK_SUM, "")

    End Sub
    ''' <summary>
    ''' This walks up the parent chain until it finds a folder that exists, then creates each
    ''' missing folder on the way back. For example, C:\A\B with only C:\ present creates C:\A and
    ''' then C:\A\B.
    ''' </summary>
    Sub MakeSureFolderExists(ByVal FolderName As String)
        Dim myFolderInfo As New System.IO.DirectoryInfo(FolderName)

        If Not myFolderInfo.Exists Then
            'Recursively check each parent node & create it if it does not exist
            MakeSureFolderExists(myFolderInfo.Parent.FullName)
            myFolderInfo.Create()
        End If
    End Sub
    ''' <summary>
    ''' SrchNode is an XPath relative to ParentNode, and the text of the first match is returned. A
    ''' missing node and an empty one both give "".
    ''' </summary>
    Public Function GetNodeValue(ByVal ParentNode As System.Xml.XmlNode, ByVal SrchNode As String) As String
        Dim RtnValue As String = ""
        Dim FoundNode As System.Xml.XmlNode = Nothing
        FoundNode = ParentNode.SelectSingleNode(SrchNode)
        If Not FoundNode Is Nothing Then
            RtnValue = FoundNode.InnerText
        End If
        Return RtnValue
    End Function

    ''' <summary>
    ''' MyNode must be an element, since other node types have no Attributes collection. An absent
    ''' attribute gives "".
    ''' </summary>
    Public Function GetAttributeValue(ByVal MyNode As System.Xml.XmlNode, ByVal AttribName As String) As String
        Dim foundAttribute As System.Xml.XmlNode
        Dim RtnStr As String = ""
        foundAttribute = MyNode.Attributes.GetNamedItem(AttribName)

        If Not foundAttribute Is Nothing Then RtnStr = foundAttribute.Value
        Return RtnStr
    End Function
    ''' <summary>
    ''' Only the first match is removed. RemoveChild throws unless that node is a direct child of
    ''' ParentNode.
    ''' </summary>
    Sub deleteNode(ByVal ParentNode As System.Xml.XmlNode, ByVal DeletingNode As String)
        Dim getNode As System.Xml.XmlNode = ParentNode.SelectSingleNode(DeletingNode)
        If Not getNode Is Nothing Then ParentNode.RemoveChild(getNode)
    End Sub
End Module
