''' <summary>
''' Extends the party record with firm details (web site, paralegal, county and notes). Each setter
''' marks the owning Purchase's manager dirty only when the value actually changes. The parent
''' reference set by the constructor is shared by MarkDirty, Save and GetLoadedFileType.
''' Save(ElementName) writes one XML element that combines the base attributes with this class's
''' own, while the parameterless Save always throws. The indexer resolves template tags for line
''' "L0", building combined name, address and letterhead text, passes unknown fields to the base
''' lookup, and throws when nothing matches.
''' </summary>
Public Class grpFirm
    Inherits grpParty

    Private ParentBO_ As ElbeZa.HUD.BO.Purchase
    ''' <summary>
    ''' Callers must pass a non-null Purchase, since every dirty mark and save goes through it.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

    Private WebSite_ As String = ""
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

    Private ParaName_ As String = ""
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

    Private County_ As String = ""
    Public Property County() As String
        Get
            Return County_
        End Get
        Set(ByVal Value As String)
            If County_ <> Value Then
                MarkDirty = True
                County_ = Value
            End If
        End Set
    End Property

    Private Notes_ As String = ""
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
    ''' Routes the base class's dirty marks, and this class's own, to the parent Purchase's manager.
    ''' </summary>
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Me.ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Empty overrides, so name changes trigger no extra work in a firm.
    ''' </summary>
    Protected Overrides Sub OnName1Changed()
    End Sub

    Protected Overrides Sub OnName2Changed()
    End Sub

    ''' <summary>
    ''' Callers must use the overload that takes an element name; this one always throws.
    ''' </summary>
    Public Overrides Sub Save()
        Throw (New System.Exception("This function is not implemented."))
    End Sub

    Public Overloads Sub Save(ByVal ElementName As String)
        With ParentBO_.Manager.TextWriter
            .WriteStartElement(ElementName)
            ' Must come after WriteStartElement and before any child content, because an XML
            ' writer accepts attributes only while the start tag is still open.
            SaveAtributes(ParentBO_)
            .WriteAttributeString("TIN", TIN)
            .WriteAttributeString("WebSite", WebSite)
            .WriteAttributeString("Paralegal", Paralegal)
            .WriteAttributeString("county", County)
            ' Writes the backing field directly, which gives the same text as the Notes property.
            .WriteAttributeString("Notes", Notes_)
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Only LineName "L0" is handled. Any other line leaves ReturnValue as Nothing and ends in the
    ''' exception below, whatever the field name.
    ''' </summary>
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim ReturnValue As String = Nothing
            Select Case LineName
                Case "L0"
                    Select Case FieldName
                        Case "HFirmAddress" : ReturnValue = GetFirmNameAddress(Constants.AddressCombinedType.Flat)
                        Case "Website" : ReturnValue = WebSite
                        Case "Paralegal" : ReturnValue = Paralegal
                        Case "county" : ReturnValue = County
                        Case "FirmName" : ReturnValue = Name2
                        Case "Address" : ReturnValue = Address(Constants.AddressCombinedType.Normal)
                        ' Letterhead text is built from Name2 plus the address parts, phone, fax
                        ' and web site.
                        Case "FirmHeader" : With Address : ReturnValue = GetLetterHeadInfo(Name2, .Address1, .Address2, .City, .State, .Zip, Phone, Fax, WebSite) : End With
                        Case "Notes" : ReturnValue = Notes
                        Case Else
                            ' Field names not listed above are delegated to the base lookup. If it
                            ' also returns Nothing, the tag is reported as invalid.
                            ReturnValue = GetFldData(FieldName)
                    End Select
            End Select
            If ReturnValue Is Nothing Then Throw (New System.Exception(LineName & "." & FieldName & " Not an valid field tag."))
            Return ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' Starts from Name2 and appends the address built by getFullAddress. Flat layout gives name, a
    ''' comma and a space, then the address; any other layout puts a line break between them.
    ''' </summary>
    Private ReadOnly Property GetFirmNameAddress(ByVal CombinedType As Constants.AddressCombinedType) As String
        Get
            Dim ReturnValue As String = Name2
            Dim Address As String = ""
            With Me.Address
                Address = getFullAddress(.Address1, .Address2, .City, .State, .Zip, CombinedType)
            End With
            If Address.Trim.Length > 0 Then
                ' The separator is added only when both the name and the address are non-blank, so
                ' a blank name yields the address alone with no leading comma or line break.
                If ReturnValue.Trim.Length > 0 Then If CombinedType = Constants.AddressCombinedType.Flat Then ReturnValue &= ", " Else ReturnValue &= vbCrLf
                ReturnValue &= Address
            End If
            Return ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' CopyData runs first, so this Name2 assignment from the row's "CompanyName" column overwrites
    ''' any Name2 value set during the copy.
    ''' </summary>
    Public Overrides Sub CopyContactData(ByVal Data As System.Data.DataRow)
        CopyData(Data)
        ' Appending an empty string coerces the column value to a String before it is passed
        ' through GetMaxValue with Name_Max_Len.
        Name2 = GetMaxValue(Data("CompanyName") & "", Name_Max_Len)
    End Sub

    ''' <summary>
    ''' Reports the file type of the parent Purchase rather than keeping one of its own.
    ''' </summary>
    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Return ParentBO_.LoadedFileType
        End Get
    End Property

End Class
