''' <summary>
''' Holds an attorney's case details on top of the shared party data in PartyBase: counties, venue,
''' gender, website, paralegal, file number and notes. Each setter acts only on a real change and
''' then sets MarkDirty, which forwards to the owning CaseManager, so any edit flags the whole case
''' as modified. Save writes one XML element through the manager's shared writer, with the venue
''' address nested inside it. GetFieldData turns field tag names into display strings and falls back
''' to the base class for tags it does not handle. SetDefaultValues fills a new record from
''' DefaultSettings.
''' </summary>
Public Class AttorneyInfo
    Inherits PartyBase

    ''' <summary>
    ''' Prefix placed on its own line above the trimmed notes for the "Notes_Label" tag. "Other
    ''' Attorney" below is the prefix for "OtherAttNOtes".
    ''' </summary>
    Private Const AttInfoNotesLblValue As String = "Attorney"
    Private Const OtherAttNotesLblValue As String = "Other Attorney"
    Private Manager_ As CaseManager
    Dim AttCounty_ As String = ""
    ''' <summary>
    ''' Both county codes start at 1, not 0. A record that is never edited therefore saves county 1.
    ''' </summary>
    Dim CaseCounty_ As Integer = 1
    Dim CaseVenueCounty_ As Integer = 1
    Dim WebSite_ As String = ""
    Dim ParaName_ As String = ""
    Dim FileNum_ As String = ""
    Dim Gender_ As Integer = 0
    Dim CaseVenue_ As New Integer
    Dim AttPartyForReadOldFiles_ As Common.AttorneyParty = Common.AttorneyParty.Plaintiff

    Public Event AttPartyChanged()

    Private WithEvents CaseVenueAddress_ As Address
    Dim Notes_ As String = ""

    Friend Sub New(ByVal Parent As CaseManager)
        Manager_ = Parent
        ' The venue address is created here, so CaseVenueAddress never returns Nothing and Save
        ' can always nest it.
        CaseVenueAddress_ = New Address
    End Sub

    Public Property CaseCounty() As Integer
        Get
            Return CaseCounty_
        End Get
        Set(ByVal Value As Integer)
            ' Comparing before assigning keeps a repeated assignment of the same value from
            ' marking the case dirty. Every setter in this class follows this pattern.
            If CaseCounty_ <> Value Then
                MarkDirty = True
                CaseCounty_ = Value
            End If
        End Set
    End Property

    Public Property CaseVenueCounty() As Integer
        Get
            Return CaseVenueCounty_
        End Get
        Set(ByVal Value As Integer)
            If CaseVenueCounty_ <> Value Then
                MarkDirty = True
                CaseVenueCounty_ = Value
            End If
        End Set
    End Property

    Public Property Gender() As Integer
        Get
            Return Gender_
        End Get
        Set(ByVal Value As Integer)
            If Gender_ <> Value Then
                MarkDirty = True
                Gender_ = Value
            End If
        End Set
    End Property

    Public Property CaseVenue() As Integer
        Get
            Return (CaseVenue_)
        End Get
        Set(ByVal Value As Integer)
            If CaseVenue_ <> Value Then
                MarkDirty = True
                CaseVenue_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property CaseVenueAddress() As Address
        Get
            Return (CaseVenueAddress_)
        End Get
    End Property

    Public Property AttCounty() As String
        Get
            Return (AttCounty_)
        End Get
        Set(ByVal Value As String)
            If AttCounty_ <> Value Then
                MarkDirty = True
                AttCounty_ = Value
            End If
        End Set
    End Property

    Public Property WebSite() As String
        Get
            Return WebSite_
        End Get
        Set(ByVal Value As String)
            If WebSite_ <> Value Then
                MarkDirty = True
                WebSite_ = Value
            End If
        End Set
    End Property

    Public Property Paralegal() As String
        Get
            Return ParaName_
        End Get
        Set(ByVal Value As String)
            If ParaName_ <> Value Then
                MarkDirty = True
                ParaName_ = Value
            End If
        End Set
    End Property
    Public Property FileNum() As String
        Get
            Return FileNum_
        End Get
        Set(ByVal Value As String)
            If FileNum_ <> Value Then
                MarkDirty = True
                FileNum_ = Value
            End If
        End Set
    End Property
    Public Property AttPartyForReadOldFiles() As Common.AttorneyParty
        Get
            Return (AttPartyForReadOldFiles_)
        End Get
        Set(ByVal Value As Common.AttorneyParty)
            If AttPartyForReadOldFiles_ <> Value Then
                MarkDirty = True
                AttPartyForReadOldFiles_ = Value
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The caller chooses the element name. Attributes must be written before the nested address
    ''' because XmlTextWriter rejects attributes once child content has started.
    ''' </summary>
    Public Sub Save(ByVal CompName As String)
        Dim xmlWriter As System.Xml.XmlTextWriter = Manager_.TextWriter

        xmlWriter.WriteStartElement(CompName)
        SaveAtributes(Manager_)
        ' The integer values here and for the venue codes and gender are converted to their
        ' decimal text for the attribute.
        xmlWriter.WriteAttributeString("CaseCounty", CaseCounty())
        xmlWriter.WriteAttributeString("AttCounty", AttCounty)
        xmlWriter.WriteAttributeString("WebSite", WebSite)
        xmlWriter.WriteAttributeString("Paralegal", Paralegal)
        xmlWriter.WriteAttributeString("FileNum", FileNum)
        xmlWriter.WriteAttributeString("CaseVenue", CaseVenue())
        xmlWriter.WriteAttributeString("CaseVenueCounty", CaseVenueCounty())
        xmlWriter.WriteAttributeString("AttGender", Gender())
        xmlWriter.WriteAttributeString("notes", Notes())
        ' Runs before WriteEndElement, so the venue address is written as a child of this attorney
        ' element.
        CaseVenueAddress.Save(Manager_, "CaseVenue_Address")
        xmlWriter.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Copies firm identity, address, contact details and counties from a fresh DefaultSettings
    ''' instance. The values overwrite whatever the record already held.
    ''' </summary>
    Friend Sub SetDefaultValues()
        Dim DefSett As New DefaultSettings
        With DefSett
            Name1 = .AttName
            Name2 = .FirmName
            Address.Address1 = .Address.Address1
            Address.City = .Address.City
            Address.State = .Address.State
            Address.Zip = .Address.Zip

            ' These two assign the fields directly, so unlike WebSite and Paralegal below they do
            ' not go through MarkDirty.
            CaseCounty_ = .DefaultCounty
            AttCounty_ = .AttCounty

            Phone = .Phone
            Fax = .Fax

            Email = .AttEmail
            WebSite = .WebSite
            Paralegal = .Paralegal

        End With
    End Sub

    ''' <summary>
    ''' Redirects the base class's dirty flag to the case manager, so the manager holds the one
    ''' modified state for the whole case.
    ''' </summary>
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Empty overrides, so name edits on an attorney raise no name-changed events. CaseInfoParty
    ''' raises them instead.
    ''' </summary>
    Protected Overrides Sub OnName1Changed()
    End Sub

    Protected Overrides Sub OnName2Changed()
    End Sub

    ''' <summary>
    ''' SubObjName1 is not used here. The result depends only on FieldName.
    ''' </summary>
    Friend Default Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim strValue As String = Nothing

            Select Case FieldName
                Case "Notes_Label"
                    strValue = ""
                    ' Whitespace-only notes produce "" rather than a bare label. For example,
                    ' notes "  call  " give "Attorney", a line break, then "call".
                    If Me.Notes.Trim.Length > 0 Then
                        strValue = AttInfoNotesLblValue & vbCrLf & Me.Notes.Trim
                    End If
                Case "OtherAttNOtes"
                    strValue = ""
                    If Me.Notes.Trim.Length > 0 Then
                        strValue = OtherAttNotesLblValue & vbCrLf & Me.Notes.Trim
                    End If
                Case "Name"
                    strValue = Name1
                Case "FirmName"
                    strValue = Name2
                Case "chkGender"
                    ' The Boolean values are converted to the strings "True" and "False". Only
                    ' gender code 1 gives "True".
                    strValue = False
                    Select Case Gender()
                        Case 1
                            strValue = True
                        Case Else
                            strValue = False
                    End Select
                Case "Address"
                    strValue = Common.GetFullAddress(Address.Address1, Address.Address2, "", "", "", Common.AddressCombinedType.csz)
                Case "CityStateZip"
                    strValue = Common.GetFullAddress("", "", Address.City, Address.State, Address.Zip, Common.AddressCombinedType.csz)
                Case "TelNo"
                    ' Formats only a value of exactly ten digits. For example, "5551234567"
                    ' becomes "(555) 123-4567". Any other text, including one with dashes already,
                    ' is returned unchanged.
                    strValue = If(Phone Like "##########", Format(CLng(Phone), "(###) ###-####"), Phone)
                Case "VAddress"
                    ' The V and H variants differ only in vertical or horizontal layout. Passing
                    ' "" leaves out the attorney name or firm name.
                    strValue = GetFirmAttNameAddress("", "", Common.AddressCombinedType.Vertical)
                Case "HAddress"
                    strValue = GetFirmAttNameAddress("", "", Common.AddressCombinedType.Horizontal)
                Case "VNameAddress"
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
                Case "WebSite"
                    strValue = WebSite
                Case "Paralegal"
                    strValue = Paralegal
                Case "County"
                    strValue = AttCounty
                Case "FileNum"
                    strValue = FileNum
                Case "FirmHeader"
                    With Me.Address
                        ' Builds the letterhead from the firm name (Name2), the full address,
                        ' phone, fax and website.
                        strValue = Common.GetLetterHeadInfo(Name2, .Address1, .Address2, .City, .State, .Zip, Phone, Fax, WebSite)
                    End With
                Case "Logo"
                    ' Each image tag reads a newly constructed DefaultSettings, so the result
                    ' always reflects the current settings, not the values captured in
                    ' SetDefaultValues.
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
            ' The only way to reach Nothing is the base lookup returning it, so any unrecognised
            ' tag ends in an exception, not an empty string.
            If strValue Is Nothing Then
                Throw New System.Exception(FieldName & " Not an valid field tag.")
            Else
                Return strValue
            End If

        End Get
    End Property
End Class
