''' <summary>
''' A party with only notes beyond the base fields. Name changes raise no events.
''' </summary>
Public Class Correspondent
    Inherits PartyBase
    ''' <summary>
    ''' The owning case manager supplies the XML writer for Save and receives every dirty flag.
    ''' </summary>
    Dim Manager_ As CaseManager
    Dim Notes_ As String = ""

    Friend Sub New(ByVal Parent As CaseManager)
        Manager_ = Parent
    End Sub

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            ' Only a real change marks the case dirty, so assigning the same text again leaves the
            ' case unchanged.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes base attributes and notes with no child elements, under the element name the caller
    ''' passes.
    ''' </summary>
    Public Sub Save(ByVal CompName As String)
        ' The writer is the manager's, so the element goes into whatever document the manager is
        ' currently writing.
        Dim xmlWriter As System.Xml.XmlTextWriter = Manager_.TextWriter

        xmlWriter.WriteStartElement(CompName)
        ' Base attributes go first, then notes. Nothing here opens a child element, so attributes
        ' can be written in any order before WriteEndElement.
        SaveAtributes(Manager_)
        xmlWriter.WriteAttributeString("notes", Notes)
        xmlWriter.WriteEndElement()
    End Sub

    ''' <summary>
    ''' The correspondent keeps no dirty flag of its own; any edit flags the whole case through the
    ''' manager.
    ''' </summary>
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Protected Overrides Sub OnName1Changed()
    End Sub

    Protected Overrides Sub OnName2Changed()
    End Sub

    ''' <summary>
    ''' SubObjName1 is ignored. An unmatched tag goes to GetBaseFieldData, and a Nothing result
    ''' throws.
    ''' </summary>
    Friend Default Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            ' Nothing marks an unmatched tag. An empty string is a valid result and does not
            ' throw.
            Dim strValue As String = Nothing
            Select Case FieldName
                Case "Name"
                    strValue = Name1
                Case "FirmName"
                    strValue = Name2
                Case "Address"
                    ' Only the two street lines are passed, with city, state and zip left blank.
                    ' CityStateZip below does the reverse.
                    strValue = Common.GetFullAddress(Address.Address1, Address.Address2, "", "", "", Common.AddressCombinedType.csz)
                Case "CityStateZip"
                    strValue = Common.GetFullAddress("", "", Address.City, Address.State, Address.Zip, Common.AddressCombinedType.csz)
                Case "TelNo"
                    ' Each "#" matches one digit, so only exactly ten digits are reformatted:
                    ' "5551234567" becomes "(555) 123-4567", while "555-123-4567" or a nine-digit
                    ' value is returned as typed.
                    strValue = If(Phone Like "##########", Format(CLng(Phone), "(###) ###-####"), Phone)
                Case "VNameAddress"
                    ' The six name/firm address tags differ only in which of Name1 and Name2 is
                    ' blanked and in the layout.
                    strValue = GetFirmAttNameAddress(Name1, "", Common.AddressCombinedType.Vertical)
                Case "HNameAddress"
                    strValue = GetFirmAttNameAddress(Name1, "", Common.AddressCombinedType.Horizontal)
                Case "VFirmAddress"
                    strValue = GetFirmAttNameAddress("", Name2, Common.AddressCombinedType.Vertical)
                Case "HFirmAddress"
                    strValue = GetFirmAttNameAddress("", Name2, Common.AddressCombinedType.Horizontal)
                Case "VNameFirmAddress"
                    strValue = GetFirmAttNameAddress(Name1, Name2, Common.AddressCombinedType.Vertical)
                Case "HNameFirmAddress"
                    strValue = GetFirmAttNameAddress(Name1, Name2, Common.AddressCombinedType.Horizontal)
                ' The letterhead passes "" for the web site, since a correspondent stores none.
                Case "FirmHeader"
                    With Me.Address
                        strValue = Common.GetLetterHeadInfo(Name2, .Address1, .Address2, .City, .State, .Zip, Phone, Fax, "")
                    End With
                ' These are the same default-settings files the attorney returns, not
                ' per-correspondent values.
                Case "Logo"
                    ' A new DefaultSettings object is created on each request, so every lookup
                    ' reads the current settings.
                    Dim objTemp As New DefaultSettings
                    strValue = objTemp.LogoFileName
                Case "Signature"
                    Dim objTemp As New DefaultSettings
                    strValue = objTemp.SignFileName
                Case "Footer"
                    Dim objTemp As New DefaultSettings
                    strValue = objTemp.FooterFileName
                Case Else
                    strValue = Me.GetBaseFieldData(FieldName)
            End Select
            If strValue Is Nothing Then
                Throw New System.Exception(FieldName & " Not an valid field tag.")
            Else
                Return strValue
            End If

        End Get
    End Property
End Class
