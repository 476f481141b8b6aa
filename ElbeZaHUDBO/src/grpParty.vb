' Holds a party's contact data: names, tax id and type, phone numbers, email and an Address
' object. A derived class adds four description/amount entries and free-text notes tied to a
' parent Purchase. Each setter that changes a value first sets MarkDirty, which the derived class
' forwards to the parent's Manager, so edits, address changes and data loads all flag the parent
' as modified. Name and amount notifications are suppressed while the Manager reports LoadingData.
' Data comes in from a DataRow through CopyContactData/CopyData with length limits, and goes out
' to XML through Save and as formatted text through the GetFieldData tag lookup.
Imports System.Xml
Imports ElbeZa.HUD.Common

''' <summary>
''' Concrete party that must be built with its owning Purchase, because dirty tracking, the XML
''' writer, the loading flag and the loaded file type are all read through that parent.
''' </summary>
Public Class Office
    Inherits grpParty

    ''' <summary>
    ''' Set once in the constructor and dereferenced by MarkDirty, Save, the change hooks and
    ''' GetLoadedFileType, so none of these work before construction has stored it.
    ''' </summary>
    Private ParentBO_ As Purchase

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent

        ' All four entries are created up front, so TotalAmount, Save and GetFieldData can
        ' dereference them without null checks.
        DescAmount1_ = New DescAmt(Parent)
        DescAmount2_ = New DescAmt(Parent)
        DescAmount3_ = New DescAmt(Parent)
        DescAmount4_ = New DescAmt(Parent)
    End Sub

    ''' <summary>
    ''' WithEvents lets OnAmountChanged handle AmountChanged from all four entries through one
    ''' Handles clause.
    ''' </summary>
    Private WithEvents DescAmount1_ As DescAmt
    Private WithEvents DescAmount2_ As DescAmt
    Private WithEvents DescAmount3_ As DescAmt
    Private WithEvents DescAmount4_ As DescAmt
    Public ReadOnly Property DescAmount1() As DescAmt
        Get
            Return (DescAmount1_)
        End Get
    End Property
    Public ReadOnly Property DescAmount2() As DescAmt
        Get
            Return (DescAmount2_)
        End Get
    End Property
    Public ReadOnly Property DescAmount3() As DescAmt
        Get
            Return (DescAmount3_)
        End Get
    End Property
    Public ReadOnly Property DescAmount4() As DescAmt
        Get
            Return (DescAmount4_)
        End Get
    End Property
    ''' <summary>
    ''' Recomputed on every read from the four entries, so it always matches their current amounts
    ''' and has no backing field to keep in sync.
    ''' </summary>
    Public ReadOnly Property TotalAmount() As Double
        Get
            Dim TotalAmount_ As Double
            TotalAmount_ = DescAmount1_.Amount + DescAmount2_.Amount + DescAmount3_.Amount + DescAmount4_.Amount
            Return (TotalAmount_)
        End Get
    End Property

    Private Notes_ As String = ""

    ''' <summary>
    ''' The setter marks the parent dirty only when the text actually changes, so assigning the same
    ''' value leaves the parent clean.
    ''' </summary>
    Public Property Notes() As String
        Get
            Return (Notes_)
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only a setter exists: the base class and this class push a flag into the parent Manager, and
    ''' the dirty state lives there rather than in this object.
    ''' </summary>
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            ParentBO_.Manager.MarkDirty = value
        End Set
    End Property

    ''' <summary>
    ''' While the Manager is loading data, the Name1Changed event is swallowed, so listeners see
    ''' only user edits and not values restored from a file.
    ''' </summary>
    Protected Overrides Sub OnName1Changed()
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName1ChangedEvent()
        End If
    End Sub

    Protected Overrides Sub OnName2Changed()
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName2ChangedEvent()
        End If
    End Sub

    ''' <summary>
    ''' The parameterless override exists only to satisfy the base contract; callers must use the
    ''' overload that takes an element name.
    ''' </summary>
    Public Overrides Sub Save()
        Throw New Exception("This function is not implemented.")
    End Sub
    ''' <summary>
    ''' Writes one element on the Manager's shared writer, so the caller must already have an open
    ''' document positioned where this element belongs.
    ''' </summary>
    Public Overloads Sub Save(ByVal ElementName As String)
        Dim TextWriter As XmlTextWriter = ParentBO_.Manager.TextWriter

        TextWriter.WriteStartElement(ElementName)

        ' Attributes must be written before any child element, so the shared contact attributes
        ' and Notes come before the four amount elements.
        SaveAtributes(ParentBO_)
        TextWriter.WriteAttributeString("Notes", Notes_)

        ' Each entry writes its own child element with a fixed name; loading code elsewhere must
        ' expect amount_desc1 through amount_desc4.
        DescAmount1.SaveCompElement("amount_desc1")

        DescAmount2.SaveCompElement("amount_desc2")

        DescAmount3.SaveCompElement("amount_desc3")

        DescAmount4.SaveCompElement("amount_desc4")

        ' Closes only the element opened above; the writer itself stays open for the caller.
        TextWriter.WriteEndElement()
        TextWriter = Nothing
    End Sub

    ''' <summary>
    ''' Maps a line tag and field tag to display text. Only line "L0" is recognised, so any other
    ''' line leaves DataValue as Nothing and triggers the exception below.
    ''' </summary>
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim DataValue As String = Nothing

            ' Amount fields are formatted with "#,##0.00", so an amount of 1234.5 becomes
            ' "1,234.50".
            Select Case LineName
                Case "L0"
                    'Contact info  
                    Select Case FieldName
                        Case "Name"
                            DataValue = Name1
                        Case "Amt1"
                            DataValue = ""
                            ' Comparing with Nothing treats a zero or default amount as empty, so
                            ' an unused entry prints as blank instead of "0.00".
                            If DescAmount1.Amount <> Nothing Then
                                DataValue = Format(DescAmount1.Amount, "#,##0.00")
                            End If
                        Case "Description1"
                            DataValue = DescAmount1.Description
                        Case "Amt2"
                            DataValue = ""
                            If DescAmount2.Amount <> Nothing Then
                                DataValue = Format(DescAmount2.Amount, "#,##0.00")
                            End If
                        Case "Description2"
                            DataValue = DescAmount2.Description
                        Case "Amt3"
                            DataValue = ""
                            If DescAmount3.Amount <> Nothing Then
                                DataValue = Format(DescAmount3.Amount, "#,##0.00")
                            End If
                        Case "Description3"
                            DataValue = DescAmount3.Description
                        Case "Amt4"
                            DataValue = ""
                            If DescAmount4.Amount <> Nothing Then
                                DataValue = Format(DescAmount4.Amount, "#,##0.00")
                            End If
                        Case "Description4"
                            DataValue = DescAmount4.Description
                        Case "Instructions"
                            DataValue = Notes
                        Case "TotalAmount"
                            DataValue = ""
                            ' TotalAmount is a Double, so Nothing here means 0: four empty entries
                            ' give "" and not "0.00".
                            If TotalAmount <> Nothing Then
                                DataValue = Format(TotalAmount, "#,##0.00")
                            End If
                        ' Any other L0 field goes to the shared contact lookup, which returns ""
                        ' for names it does not know, so unknown field names on L0 yield an empty
                        ' string rather than the exception.
                        Case Else : DataValue = GetFldData(FieldName)
                    End Select
            End Select
            ' Reached only for line tags other than "L0", because every L0 path assigns a string.
            If DataValue Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If
            Return (DataValue)
        End Get
    End Property

    ''' <summary>
    ''' CopyData fills the contact and address fields first; Name2 is then taken from the company
    ''' column, which CopyData does not read.
    ''' </summary>
    Public Overrides Sub CopyContactData(ByVal Data As System.Data.DataRow)
        CopyData(Data)

        ' The & "" concatenation turns a DBNull column into an empty string before trimming and
        ' truncating to Name_Max_Len.
        Name1 = GetMaxValue(Data("ContactName") & "", Name_Max_Len)
        Name2 = GetMaxValue(Data("CompanyName") & "", Name_Max_Len)
    End Sub

    ''' <summary>
    ''' Lets the base-class CopyData choose address length rules from the parent's loaded file type.
    ''' </summary>
    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Return (ParentBO_.LoadedFileType)
        End Get
    End Property

    ''' <summary>
    ''' Raised so the user interface can recompute totals after a user edit to any amount.
    ''' </summary>
    Public Event UserNeedRefresh()

    ''' <summary>
    ''' Shared handler for all four entries; it is skipped while the Manager is loading, so bulk
    ''' loads do not fire a refresh for each amount.
    ''' </summary>
    Private Sub OnAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescAmount1_.AmountChanged, DescAmount2_.AmountChanged, DescAmount3_.AmountChanged, DescAmount4_.AmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub
End Class

''' <summary>
''' Base for parties: it stores the contact fields and formats them, and leaves dirty tracking,
''' name-change notification, field lookup, saving and file-type access to derived classes.
''' </summary>
Public MustInherit Class grpParty
    ''' <summary>
    ''' Length cap used by GetMaxValue for names and, outside settlement files, for both address
    ''' lines.
    ''' </summary>
    Protected Const Name_Max_Len As Integer = 33
    Friend Event Name1Changed(ByVal NewName As String)
    Friend Event Name2Changed(ByVal NewName As String)
    Private Name1_ As String = ""   '35 chars
    Private Name2_ As String = ""   '35 chars
    Private TIN_No_ As String = ""
    Private TinType_ As Constants.TaxIdType = Constants.TaxIdType.Unknown
    Private Ph_No_ As String = ""
    Private Fax_No_ As String = ""
    Private Cell_No_ As String = ""
    Private Email_ As String = ""
    ''' <summary>
    ''' Created with the party; its DataChanged event is routed to MarkDirty, so address edits dirty
    ''' the parent.
    ''' </summary>
    Private WithEvents AddressBO_ As New Address
    Default Friend MustOverride Overloads ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
    Public MustOverride Overloads Sub Save()
    Protected MustOverride WriteOnly Property MarkDirty() As Boolean
    Protected MustOverride Sub OnName1Changed()
    Protected MustOverride Sub OnName2Changed()
    Public MustOverride Sub CopyContactData(ByVal Data As System.Data.DataRow)
    Protected MustOverride ReadOnly Property GetLoadedFileType() As Constants.FileType

    Friend Sub New()
    End Sub

    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        MarkDirty = True
    End Sub

    ''' <summary>
    ''' On a real change, the order is: mark dirty, store the value, then call the hook. The derived
    ''' hook reads Name1 back, so listeners receive the new value.
    ''' </summary>
    Public Property Name1() As String
        Get
            Return (Name1_)
        End Get
        Set(ByVal Value As String)
            If Name1_ <> Value Then
                MarkDirty = True
                Name1_ = Value
                OnName1Changed()
            End If
        End Set
    End Property

    Public Property Name2() As String
        Get
            Return (Name2_)
        End Get
        Set(ByVal Value As String)
            If Name2_ <> Value Then
                MarkDirty = True
                Name2_ = Value
                OnName2Changed()
            End If
        End Set
    End Property

    Public Property [TIN]() As String
        Get
            Return (TIN_No_)
        End Get
        Set(ByVal Value As String)
            If TIN_No_ <> Value Then
                MarkDirty = True
                TIN_No_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Exposed as Integer over an enum field. SaveAtributes therefore writes the numeric value,
    ''' while the "TinType" field tag returns the enum member name.
    ''' </summary>
    Public Property TinType() As Integer
        Get
            Return (TinType_)
        End Get
        Set(ByVal Value As Integer)
            If TinType_ <> Value Then
                MarkDirty = True
                TinType_ = Value
            End If
        End Set
    End Property

    Public Property Phone() As String
        Get
            Return (Ph_No_)
        End Get
        Set(ByVal Value As String)
            If Ph_No_ <> Value Then
                MarkDirty = True
                Ph_No_ = Value
            End If
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return (Fax_No_)
        End Get
        Set(ByVal Value As String)
            If Fax_No_ <> Value Then
                MarkDirty = True
                Fax_No_ = Value
            End If
        End Set
    End Property

    Public Property Cell() As String
        Get
            Return (Cell_No_)
        End Get
        Set(ByVal Value As String)
            If Cell_No_ <> Value Then
                MarkDirty = True
                Cell_No_ = Value
            End If
        End Set
    End Property

    Public Property Email() As String
        Get
            Return (Email_)
        End Get
        Set(ByVal Value As String)
            If Email_ <> Value Then
                MarkDirty = True
                Email_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Address() As Address
        Get
            Return (AddressBO_)
        End Get
    End Property
    ''' <summary>
    ''' Lets derived classes decide when to notify; the event carries the name as it is now stored.
    ''' </summary>
    Protected Sub RaiseName1ChangedEvent()
        RaiseEvent Name1Changed(Name1)
    End Sub
    Protected Sub RaiseName2ChangedEvent()
        RaiseEvent Name2Changed(Name2)
    End Sub

    ''' <summary>
    ''' A NewLine separator selects one-line address wrapping, and any other separator selects
    ''' two-line wrapping.
    ''' </summary>
    Protected ReadOnly Property GetNamesAndAddress(ByVal NameSep As Common.NameSeperator) As String
        Get
            Dim LNames_ As String = ""
            Dim CmpName_ As String = ""
            Dim Address_ As String
            Dim TextWraping As Constants.TextWraping = Constants.TextWraping.NoWraping

            TextWraping = Constants.TextWraping.TwoLines
            CmpName_ = Common.GetNames(Name1, Name2, NameSep)
            If NameSep = Common.NameSeperator.NewLine Then
                TextWraping = Constants.TextWraping.OneLine
            End If
            Address_ = Address.GetAddress(TextWraping)
            ' The separator is inserted only when both the name and the address are non-blank;
            ' otherwise the two strings are joined as they are, and the name is not trimmed.
            If Address_.Trim.Length > 0 AndAlso CmpName_.Trim.Length > 0 Then
                If NameSep = Common.NameSeperator.NewLine Then
                    CmpName_ = CmpName_.Trim & vbNewLine
                Else
                    CmpName_ = CmpName_.Trim & ", "
                End If
            End If
            GetNamesAndAddress = CmpName_ & Address_
        End Get
    End Property

    ''' <summary>
    ''' Uses Name2 only, with no wrapping, and puts it on its own line above the address when both
    ''' are present.
    ''' </summary>
    Protected ReadOnly Property GetFirmNameAddress() As String
        Get
            Dim LNames_ As String = ""
            Dim CmpName_ As String = ""
            Dim Address_ As String
            Dim TextWraping As Constants.TextWraping = Constants.TextWraping.NoWraping

            TextWraping = Constants.TextWraping.NoWraping
            CmpName_ = Name2
            Address_ = Address.GetAddress(TextWraping)
            If Address_.Trim.Length > 0 AndAlso CmpName_.Trim.Length > 0 Then
                CmpName_ = CmpName_.Trim & vbNewLine
            End If
            GetFirmNameAddress = CmpName_ & Address_
        End Get
    End Property
    ''' <summary>
    ''' Same wrapping choice as GetNamesAndAddress, but returns the address text without any name.
    ''' </summary>
    Protected ReadOnly Property GetAddress(ByVal NameSep As Common.NameSeperator) As String
        Get
            Dim CmpName_ As String = ""
            Dim Address_ As String
            Dim TextWraping As Constants.TextWraping = Constants.TextWraping.NoWraping

            TextWraping = Constants.TextWraping.TwoLines
            If NameSep = Common.NameSeperator.NewLine Then
                TextWraping = Constants.TextWraping.OneLine
            End If
            Address_ = Address.GetAddress(TextWraping)
            GetAddress = Address_
        End Get
    End Property

    ''' <summary>
    ''' Builds Name1, Name2 and the combined address on separate lines, skipping blank parts. For
    ''' example, Name1 "", Name2 "N2" and address "A" give "N2", a newline, then "A", with no
    ''' leading blank line.
    ''' </summary>
    Protected ReadOnly Property GetFullNameAddress(ByVal CombinedType As Constants.AddressCombinedType) As String
        Get
            Dim FullNameAddress As String = ""
            Dim AddressStr As String

            FullNameAddress = Name1
            If Name2.Trim.Length > 0 Then
                If FullNameAddress.Trim.Length > 0 Then
                    FullNameAddress &= vbNewLine
                End If
                FullNameAddress &= Name2
            End If

            AddressStr = Address.GetAddressCombinedForCD(CombinedType)

            If AddressStr.Trim.Length > 0 Then
                If FullNameAddress.Trim.Length > 0 Then
                    FullNameAddress &= vbNewLine
                End If
                FullNameAddress &= AddressStr
            End If

            GetFullNameAddress = FullNameAddress
        End Get
    End Property
    ''' <summary>
    ''' Copies a DataRow into the contact and address fields through the public setters, so each
    ''' changed value marks the parent dirty. Columns are read by name, and a missing column raises
    ''' an error from the DataRow.
    ''' </summary>
    Protected Sub CopyData(ByVal Data As System.Data.DataRow)
        ' Base width for City; every character the zip falls short of 5 is given to City instead.
        Dim ZipLen As Integer = 23
        Dim Address1_Len As Integer
        With Me
            Dim AddressBO_ As Address = .Address

            .Name1 = GetMaxValue(Data("ContactName") & "", Name_Max_Len)
            .TIN = Data("TaxID").ToString
            .Phone = Data("Phone").ToString
            .Fax = Data("Fax").ToString
            .Cell = Data("Cell").ToString
            .Email = Data("Email").ToString

            ' Settlement files allow Address1 and Address2 together up to 43 characters; other
            ' file types cap each line at Name_Max_Len.
            If GetLoadedFileType() = Constants.FileType.A_Settlement Then
                AddressBO_.Address1 = GetMaxValue(Data("Address1") & "", 41 + 2)
                Address1_Len = AddressBO_.Address1.Trim.Length
                ' Address2 gets whatever room Address1 leaves: a 30-character Address1 allows 13
                ' for Address2. If Address1 uses all 43, Address2 is not assigned and keeps its
                ' previous value.
                If Address1_Len < 41 + 2 Then
                    AddressBO_.Address2 = GetMaxValue(Data("Address2") & "", ((41 + 2) - Address1_Len))
                End If
            Else
                AddressBO_.Address1 = GetMaxValue(Data("Address1") & "", Name_Max_Len)
                AddressBO_.Address2 = GetMaxValue(Data("Address2") & "", Name_Max_Len)
            End If

            AddressBO_.State = Data("StateID") & ""
            AddressBO_.Zip = GetMaxValue(Data("Zip") & "", 5)
            ' Example: zip "123" gives ZipLen 23 + 2 = 25, and an empty zip lets City take 28
            ' characters.
            If AddressBO_.Zip.Trim.Length < 5 Then
                ZipLen += (5 - AddressBO_.Zip.Trim.Length)
            End If
            AddressBO_.City = GetMaxValue(Data("City") & "", ZipLen)
        End With
    End Sub

    ''' <summary>
    ''' Returns the value trimmed and cut to MaxLen. The length test uses the trimmed text, but the
    ''' cut is taken from the untrimmed value, so leading spaces count toward MaxLen: "  ABCDEF"
    ''' with MaxLen 4 gives "AB".
    ''' </summary>
    Protected Function GetMaxValue(ByVal Value As String, ByVal MaxLen As Integer) As String
        Dim Value_ As String = ""
        If Value.Trim.Length > MaxLen Then
            Value_ = Value.Substring(0, MaxLen).Trim
        Else
            Value_ = Value.Trim
        End If

        Return (Value_)

    End Function

    ''' <summary>
    ''' Writes attributes only, so it must be called right after WriteStartElement and before any
    ''' child element or text on the same writer.
    ''' </summary>
    Protected Sub SaveAtributes(ByVal Parent As Purchase)
        Dim TextWriter As XmlTextWriter = Parent.Manager.TextWriter

        TextWriter.WriteAttributeString("name1", Name1)
        TextWriter.WriteAttributeString("name2", Name2)
        TextWriter.WriteAttributeString("address1", Address.Address1)
        TextWriter.WriteAttributeString("address2", Address.Address2)
        TextWriter.WriteAttributeString("city", Address.City)
        TextWriter.WriteAttributeString("state", Address.State)
        TextWriter.WriteAttributeString("zip", Address.Zip)
        ' Uses the Integer property, so the attribute holds the enum's number.
        TextWriter.WriteAttributeString("TinType", TinType)
        TextWriter.WriteAttributeString("phone", Phone)
        TextWriter.WriteAttributeString("fax", Fax)
        TextWriter.WriteAttributeString("cell", Cell)
        TextWriter.WriteAttributeString("email", Email)
        TextWriter = Nothing
    End Sub
    ''' <summary>
    ''' Shared field-tag lookup for contact data; a field name that matches no case returns "".
    ''' </summary>
    Protected ReadOnly Property GetFldData(ByVal FieldName As String) As String
        Get
            Dim FldData As String = ""
            'Contact info  
            Select Case FieldName

                Case "NameAddress"
                    'Address only contact type used when Name1 and Name2 are combined
                    FldData = GetFullNameAddress(Constants.AddressCombinedType.OneLine)

                Case "HNameAddress"
                    FldData = GetNamesAndAddress(Common.NameSeperator.Horizontal)

                Case "HAddress"
                    FldData = GetAddress(Common.NameSeperator.Horizontal)

                Case "Names"
                    FldData = Common.GetNames(Name1, Name2, Common.NameSeperator.SlashN)

                Case "Name1"
                    FldData = Name1

                Case "Name2"
                    FldData = Name2

                ' Address parts are looked up through the Address object's own field lookup, using
                ' the same tag name.
                Case "Address1", "Address2", "City", "State", "Zip"
                    FldData = AddressBO_.GetFieldData(FieldName)

                Case "TIN"
                    FldData = TIN

                ' ToString on the enum field gives its member name, such as Unknown, not its
                ' number.
                Case "TinType"
                    FldData = TinType_.ToString

                Case "Phone"
                    FldData = Phone

                Case "Fax"
                    FldData = Fax

                Case "Email"
                    FldData = Email

                Case "Cell"
                    FldData = Cell

                Case "PhoneFax"
                    FldData = Common.GetCombinedPhoneFax(Phone, Fax)


            End Select
            Return (FldData)
        End Get
    End Property

End Class
