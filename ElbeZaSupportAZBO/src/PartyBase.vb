Imports System.Xml


''************************************************************
''' <summary>
''' OtherParty is an Object which represent the Other Party 
''' present in Case.
''' </summary>
''' <remarks>
''' Class Created by Code Excelrator on 01/01/2005 02:10 
''' </remarks>
''************************************************************
Public Class OtherParty : Inherits PartyBase

#Region " Member Variables "

    ''Data Members
    Private Manager_ As CaseManager
    Private MI_ As String = ""
    Private Role_ As String = ""
#End Region

#Region "Constructors / Disposers"

    ''************************************************************
    ''' <summary>
    ''' Initializes a new instance of a Case.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Friend Sub New(ByVal Manager As CaseManager)
        ''Save Reference to the Parent.
        Manager_ = Manager

        ''Initialize Member Variables.
        ''Implemented as fields.
    End Sub

#End Region

#Region "Properties"

    ''************************************************************
    ''' <summary>
    ''' Middle Initial.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Public Property MiddleInitial() As String
        Get
            Return MI_
        End Get
        Set(ByVal Value As String)
            If Not MI_ = Value Then
                Me.MarkDirty = True
                MI_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Role.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Public Property Role() As String
        Get
            Return Role_
        End Get
        Set(ByVal Value As String)
            If Not Role_ = Value Then
                Me.MarkDirty = True
                Role_ = Value
            End If
        End Set
    End Property

#Region "PartyBase Implementation"

    ''************************************************************
    ''' <summary>
    ''' Mark Current Case as Modified.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

#End Region

#End Region

#Region "Methods"

#Region "PartyBase Implementation"

    ''************************************************************
    ''' <summary>
    ''' Raises the Name1 changed event unless data is being loaded.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Protected Overrides Sub OnName1Changed()
        ' Only the event is held back while the manager is loading. The Name1 setter has
        ' already called MarkDirty by this point, so a name set during loading still marks the
        ' case as modified.
        If Not Manager_.LoadingData Then
            Me.RaiseName1ChangedEvent()
        End If
    End Sub

    ''************************************************************
    ''' <summary>
    ''' Raises the Name2 changed event unless data is being loaded.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Protected Overrides Sub OnName2Changed()
        ' Same rule as for Name1: the Name2Changed event is skipped while LoadingData is true,
        ' but the case has already been marked as modified.
        If Not Manager_.LoadingData Then
            Me.RaiseName2ChangedEvent()
        End If
    End Sub
#End Region

    ''************************************************************
    ''' <summary>
    ''' Stores the Other Party into Case Xml file.
    ''' </summary>
    ''' <param name="CompName">
    ''' </param>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Friend Sub Save(ByVal CompName As String)
        With Manager_.TextWriter
            ' The element name comes from the caller, so the same class can be saved under
            ' different element names within one case file.
            .WriteStartElement(CompName)
            ' The shared attributes must come straight after WriteStartElement, before
            ' anything else is written. The "mi" and "role" names must stay distinct from the
            ' names SaveAtributes writes, or the element would carry the same attribute twice.
            Me.SaveAtributes(Manager_)
            .WriteAttributeString("mi", MiddleInitial)
            .WriteAttributeString("role", Role)
            .WriteEndElement()
        End With
    End Sub

#End Region

#Region "PartyBase Implementation"

    ''************************************************************
    ''' <summary>
    ''' Returns the text of the given field for the
    ''' <see cref="OtherParty">Other Party</see>.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, _
                ByVal FieldName As String) As String
        Get
            ''Return Text For the Name, VNameAddress, 
            ''HNameAddress, FileNum and role.
            'Returing text Represention 
            'of apropriate Property By Case Instruction.
            Select Case FieldName
                Case "Name"
                    ' This Case comes before the base lookup. For OtherParty, "Name" therefore
                    ' gives the name built by Common.GetFullName, not the bare Name1 that
                    ' GetBaseFieldData would return for that tag.
                    GetFieldData = Common.GetFullName(Name1, MiddleInitial, Name2)

                Case "VNameAddress"
                    ' The firm name is empty, so the result is Name1 followed by the address
                    ' text. The address goes on a new line, per the separator rule in
                    ' GetFirmAttNameAddress.
                    GetFieldData = GetFirmAttNameAddress(Name1, "", _
                            Common.AddressCombinedType.Full)

                Case "HNameAddress"
                    ' Same as VNameAddress, but the parts are joined with ", " so the result
                    ' stays on one line.
                    GetFieldData = GetFirmAttNameAddress(Name1, "", _
                            Common.AddressCombinedType.OneLine)

                Case "FileNum"
                    ' The "FileNum" tag returns the MiddleInitial value, which is the same
                    ' value Save writes as the "mi" attribute.
                    GetFieldData = MiddleInitial

                Case "role"
                    GetFieldData = Role

                Case Else
                    ' Every tag not handled above falls through to the tags shared by all
                    ' parties.
                    GetFieldData = GetBaseFieldData(FieldName)

            End Select

            ' GetBaseFieldData returns Nothing for any tag it does not list. An unknown tag
            ' therefore reaches this check and throws instead of returning an empty string.
            If GetFieldData Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
        End Get
    End Property

#End Region

End Class

''************************************************************
''' <summary>
''' Base class of a party present in Case.
''' </summary>
''' <remarks>
''' Class Created by Code Excelrator on 01/01/2005 02:12 
''' </remarks>
''************************************************************
Public MustInherit Class PartyBase

#Region "Member Variables"

    ''Events.
    Friend Event Name1Changed(ByVal NewName As String)
    ''' <summary>
    ''' The events are Friend, so handlers can only be attached from within this assembly.
    ''' </summary>
    Friend Event Name2Changed(ByVal NewName As String)

    ''Data Members
    Private Name1_ As String = ""
    Private Name2_ As String = ""
    Private Ph_No_ As String = ""
    Private Fax_No_ As String = ""
    Private Cell_No_ As String = ""
    Private Email_ As String = ""
    ''' <summary>
    ''' The Address is created in the field initialiser, which runs during the base constructor,
    ''' before the derived constructor stores its Manager_. The DataChanged handler calls the
    ''' derived MarkDirty, which needs that Manager_.
    ''' </summary>
    Private WithEvents AddressBO_ As New Address()
#End Region

#Region "Getter Setter"

    ''************************************************************
    ''' <summary>
    ''' Marks the Case as modified when the address changes.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        ' Address edits do not pass through the party's own setters. This handler is what
        ' marks the case as modified when they change.
        Me.MarkDirty = True
    End Sub

    ''************************************************************
    ''' <summary>
    ''' Name1.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Name1() As String
        Get
            Return Name1_
        End Get
        Set(ByVal Value As String)
            If Not Name1_ = Value Then
                Me.MarkDirty = True
                Name1_ = Value
                ' Name1_ is stored before OnName1Changed runs, because RaiseName1ChangedEvent
                ' passes the current Name1 property. With the lines swapped, handlers would
                ' see the previous name.
                Me.OnName1Changed()
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Name2.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Name2() As String
        Get
            Return Name2_
        End Get
        Set(ByVal Value As String)
            If Not Name2_ = Value Then
                Me.MarkDirty = True
                Name2_ = Value
                ' Name2_ is stored before OnName2Changed runs, and RaiseName2ChangedEvent
                ' reads the Name2 property. Handlers therefore receive the new name. If the
                ' store moved below the call, they would receive the old one.
                Me.OnName2Changed()
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Phone.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Phone() As String
        Get
            Return Ph_No_
        End Get
        Set(ByVal Value As String)
            If Not Ph_No_ = Value Then
                Me.MarkDirty = True
                Ph_No_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fax.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Fax() As String
        Get
            Return Fax_No_
        End Get
        Set(ByVal Value As String)
            If Not Fax_No_ = Value Then
                Me.MarkDirty = True
                Fax_No_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Cell.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Cell() As String
        Get
            Return Cell_No_
        End Get
        Set(ByVal Value As String)
            If Not Cell_No_ = Value Then
                Me.MarkDirty = True
                Cell_No_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Email.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Email() As String
        Get
            Return Email_
        End Get
        Set(ByVal Value As String)
            If Not Email_ = Value Then
                Me.MarkDirty = True
                Email_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Address.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public ReadOnly Property Address() As Address
        Get
            ' The property is read-only, so the Address instance cannot be replaced. That
            ' keeps the WithEvents handler attached to the one Address whose changes mark the
            ' case. Edits go through the Address members.
            Return AddressBO_
        End Get
    End Property

#End Region

#Region "Methods"

    ''************************************************************
    ''' <summary>
    ''' Initializes a new instance of a party.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Derived classes supply the tag lookup, the route to their manager for marking changes,
    ''' and whether name events fire. PartyBase itself holds no manager reference.
    ''' </summary>
    Default Friend MustOverride ReadOnly Property GetFieldData(ByVal SubObjName1 As String, _
                ByVal FieldName As String) As String
    ''' <summary>
    ''' Every property setter here calls this, so a derived class must forward it to a manager
    ''' that is not Nothing.
    ''' </summary>
    Protected MustOverride WriteOnly Property MarkDirty() As Boolean
    Protected MustOverride Sub OnName1Changed()
    Protected MustOverride Sub OnName2Changed()

    ''************************************************************
    ''' <summary>
    ''' Raises the Name1 changed event.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Protected Sub RaiseName1ChangedEvent()
        ' This is called from the Name1 setter only after Name1_ holds the new value, so the
        ' argument is the new name.
        RaiseEvent Name1Changed(Name1)
    End Sub

    ''************************************************************
    ''' <summary>
    ''' Raises the Name2 changed event.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Protected Sub RaiseName2ChangedEvent()
        RaiseEvent Name2Changed(Name2)
    End Sub

    ''************************************************************
    ''' <summary>
    ''' Writes the common party attributes into Case Xml file.
    ''' </summary>
    ''' <param name="Manager">
    ''' </param>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Protected Sub SaveAtributes(ByVal Manager As CaseManager)
        ' The manager is passed in because PartyBase keeps no reference to it. This method
        ' writes only attributes, so the caller must have just opened the element and must not
        ' have written any content into it yet.
        With Manager.TextWriter
            .WriteAttributeString("name1", Name1)
            .WriteAttributeString("name2", Name2)
            .WriteAttributeString("address1", Address.Address1)
            .WriteAttributeString("address2", Address.Address2)
            .WriteAttributeString("city", Address.City)
            .WriteAttributeString("state", Address.State)
            ' The raw Zip is written here. The "zip" tag in GetBaseFieldData returns it
            ' through Address.GetFormattedZip instead.
            .WriteAttributeString("zip", Address.Zip)
            .WriteAttributeString("phone", Phone)
            .WriteAttributeString("fax", Fax)
            ' The attribute is "cellnum" but the document tag for the same value is
            ' "cellphone". File names and tag names are kept separately.
            .WriteAttributeString("cellnum", Cell)
            .WriteAttributeString("email", Email)
        End With
    End Sub

#End Region

#Region "PartyBase Implementation"

    ''************************************************************
    ''' <summary>
    ''' Returns the text of the given common party field.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Protected ReadOnly Property GetBaseFieldData(ByVal FieldName As String) As String
        Get
            ''Returing text Represention of apropriate Property By Case Instruction.
            Select Case FieldName
                ' This Select has no Case Else, so a tag not listed here returns Nothing.
                ' Derived GetFieldData implementations rely on that Nothing to detect unknown
                ' tags. Several tags are aliases for the same value, such as "Name1" and
                ' "Name", or "address1" and "Address".
                Case "Name1", "Name"
                    Return Name1

                Case "Name2"
                    Return Name2

                Case "FullAddress", _
                    "VAddress"
                    Return Common.GetFullAddress(Address.Address1, Address.Address2, Address.City, Address.State, Address.Zip, Common.AddressCombinedType.Full)

                Case "HAddress"
                    Return Common.GetFullAddress(Address.Address1, Address.Address2, Address.City, Address.State, Address.Zip, Common.AddressCombinedType.OneLine)

                Case "address1", "Address"
                    Return Address.Address1

                Case "address2"
                    Return Address.Address2

                Case "city", "City"
                    Return Address.City

                Case "state", "State"
                    Return Address.State

                Case "zip", "Zip"
                    ' Documents get the formatted zip, while the saved file keeps the raw
                    ' value.
                    Return Address.GetFormattedZip(Address.Zip)

                Case "phone"
                    Return Phone

                Case "fax"
                    Return Fax

                Case "cellphone"
                    Return Cell

                Case "email"
                    Return Email

                Case "PhoneFax"
                    ' Phone and fax are combined into one text by Common.GetCombinedPhoneFax.
                    Return GetCombinedPhoneFax(Phone, Fax)
            End Select
        End Get
    End Property

    ''************************************************************
    ''' <summary>
    ''' Returns the name, firm and address combined in the given way.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Protected ReadOnly Property GetFirmAttNameAddress(ByVal AttName As String, ByVal FirmName As String, _
                ByVal CombinedType As Common.AddressCombinedType) As String
        Get
            ''Representation of apropriate String.
            Dim tag As String = AttName

            ''If Firm Name Tag is available then add it with apropriate Decorators.
            If FirmName.Trim.Length > 0 Then
                ' The separator is added only when there is already some text before it.
                ' NamePlusHAddress joins parts with ", " and any other type joins them with a
                ' CR LF line break.
                If tag.Trim.Length > 0 Then
                    If (CombinedType = Common.AddressCombinedType.OneLine) Then
                        tag += ", "
                    Else
                        tag += vbCrLf
                    End If
                End If
                ' A firm name is placed between the name and the address. Callers in
                ' OtherParty always pass an empty firm name, so for them this branch never
                ' runs.
                tag += FirmName
            End If

            ''Appends the address.
            Dim adrss As String = Common.GetFullAddress(Address.Address1, Address.Address2, Address.City, Address.State, Address.Zip, CombinedType)
            ' The Trim calls only decide whether a part counts as present and where separators
            ' go. The parts themselves are appended untrimmed. With name "N" and address text
            ' "A", the H type gives "N, A" and the V type gives "N", CR LF, "A". With a blank
            ' name the result is just "A".
            If adrss.Trim.Length > 0 Then
                ''Apply Decorators for the address.
                If tag.Trim.Length > 0 Then
                    If (CombinedType = Common.AddressCombinedType.OneLine) Then
                        tag += ", "
                    Else
                        tag += vbCrLf
                    End If
                End If

                ''Append address.
                tag += adrss
            End If

            ''Returns the Representation of apropriate String.
            Return tag
        End Get
    End Property

#End Region

    Private Function GetCombinedPhoneFax(ByVal Phone As String, ByVal Fax As String) As String
        Dim ReturnVal As String = ""
        If Phone.Trim.Length > 0 Then ReturnVal = "Phone: " & Phone.Trim
        If Fax.Trim.Length > 0 Then ReturnVal = (ReturnVal & " Fax: " & Fax.Trim).Trim
        Return ReturnVal
    End Function

End Class
