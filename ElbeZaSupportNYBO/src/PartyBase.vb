' Models a case party's name, contact details and address, and turns them into form field text and
' XML attributes. PartyBase holds the shared data and leaves dirty-marking and tag lookup to
' subclasses. OtherParty forwards dirty flags to its CaseManager and adds a middle initial. A tag
' lookup first tries the subclass's own tags, then falls back to GetBaseFieldData, which returns
' Nothing for unknown tags so the subclass can throw. Save writes one element whose attributes
' come from SaveAtributes plus the subclass's extra value.
Option Strict On
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Xml
Imports ElbeZa.SupportNY.Utils.Common
Imports ElbeZa.Data.DataServer

Public Class OtherParty
    Inherits PartyBase

    Dim Manager_ As CaseManager
    ''' <summary>
    ''' Unlike MiscTextFlds, the setter stores Nothing as given; if MI_ becomes Nothing, the FileNum
    ''' tag yields Nothing and is reported as an invalid tag.
    ''' </summary>
    Dim MI_ As String = ""

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    Public Property MiddleInitial() As String
        Get
            Return MI_
        End Get
        Set(ByVal Value As String)
            If MI_ <> Value Then
                MarkDirty = True
                MI_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Called by this class's setters, by PartyBase's setters and by address changes; it relies on
    ''' Manager_, which the constructor sets.
    ''' </summary>
    Overrides Protected WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
    Friend Sub Save(ByVal CompName As String)
        Dim wrXml As XmlTextWriter
        wrXml = Manager_.TextWriter
        ' SaveAtributes and the mi attribute must come after WriteStartElement and before
        ' WriteEndElement, because attributes attach to the element most recently opened.
        wrXml.WriteStartElement(CompName)
        SaveAtributes(Manager_)
        wrXml.WriteAttributeString("mi", MiddleInitial)
        wrXml.WriteEndElement()
        wrXml = Nothing
    End Sub
    ''' <summary>
    ''' Own tags are tried first and anything else goes to GetBaseFieldData, whose Nothing means the
    ''' tag matched nowhere. The name-address tags pass an empty firm name, so the result is Name1
    ''' joined directly to the address.
    ''' </summary>
    Default Friend Overloads Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            'Get the form field using the field tag name... 
            Dim Value As String = Nothing
            Select Case FieldName
                Case "Name"
                    Value = GetFullName(Name1, MiddleInitial, Name2)
                Case "VNameAddress"
                    Value = GetFirmAttNameAddress(Name1, "", AddressCombinedType.Vertical)
                Case "HNameAddress"
                    Value = GetFirmAttNameAddress(Name1, "", AddressCombinedType.Horizontal)
                Case "FileNum"
                    Value = MiddleInitial
                Case Else
                    Value = GetBaseFieldData(FieldName)
            End Select
            If Value Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            Else
                Return Value
            End If
        End Get
    End Property

End Class


Public MustInherit Class PartyBase

    Dim Name1_ As String = ""
    Dim Name2_ As String = ""
    Dim Ph_No_ As String = ""
    Dim Fax_No_ As String = ""
    Dim Email_ As String = ""
    ''' <summary>
    ''' Each party owns its own Address instance; WithEvents lets the handler below turn any address
    ''' edit into a dirty flag for the case.
    ''' </summary>
    Dim WithEvents AddressBO_ As New Address

    Public Property Name1() As String
        Get
            Return Name1_
        End Get
        Set(ByVal Value As String)
            ' The comparison treats Nothing and "" as equal, but a Nothing assigned over a
            ' non-empty name is stored, and GetFirmAttNameAddress then fails when it trims that
            ' name.
            If Name1_ <> Value Then
                MarkDirty = True
                Name1_ = Value
            End If
        End Set
    End Property
    Public Property Name2() As String
        Get
            Return Name2_
        End Get
        Set(ByVal Value As String)
            If Name2_ <> Value Then
                MarkDirty = True
                Name2_ = Value
            End If
        End Set
    End Property
    Public Property Phone() As String
        Get
            Return Ph_No_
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
            Return Fax_No_
        End Get
        Set(ByVal Value As String)
            If Fax_No_ <> Value Then
                MarkDirty = True
                Fax_No_ = Value
            End If
        End Set
    End Property
    Public Property Email() As String
        Get
            Return Email_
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
            Return AddressBO_
        End Get
    End Property
    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        MarkDirty = True
    End Sub
    ''' <summary>
    ''' Subclasses supply tag lookup and decide where dirty flags go; PartyBase's setters and
    ''' address handler only call MarkDirty.
    ''' </summary>
    Default MustOverride Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
    MustOverride Protected WriteOnly Property MarkDirty() As Boolean

    ''' <summary>
    ''' Adds attributes only, so it must be called while the caller's element is open and before any
    ''' child content is written to it.
    ''' </summary>
    Protected Sub SaveAtributes(ByVal Manager As CaseManager)
        Dim wrXml As XmlTextWriter
        wrXml = Manager.TextWriter
        wrXml.WriteAttributeString("name1", Name1)
        wrXml.WriteAttributeString("name2", Name2)
        wrXml.WriteAttributeString("address1", Address.Address1)
        wrXml.WriteAttributeString("address2", Address.Address2)
        wrXml.WriteAttributeString("city", Address.City)
        wrXml.WriteAttributeString("state", Address.State)
        wrXml.WriteAttributeString("zip", Address.Zip)
        wrXml.WriteAttributeString("phone", Phone)
        wrXml.WriteAttributeString("fax", Fax)
        wrXml.WriteAttributeString("email", Email)
        wrXml = Nothing
    End Sub


    ''' <summary>
    ''' Returns Nothing for an unrecognised tag instead of throwing, leaving the error to the
    ''' subclass indexer that calls it after its own tags fail. VAddress and HAddress use the
    ''' address object's combined text in the vertical or horizontal layout.
    ''' </summary>
    Protected ReadOnly Property GetBaseFieldData(ByVal FieldName As String) As String
        Get
            'Get the form field using the field tag name... 
            Dim Value As String = Nothing
            Select Case FieldName
                Case "Name1"
                    Value = Name1
                Case "Name2"
                    Value = Name2
                Case "VAddress"
                    Value = Address(AddressCombinedType.Vertical)
                Case "HAddress"
                    Value = Address(AddressCombinedType.Horizontal)
                Case "address1"
                    Value = Address.Address1
                Case "address2"
                    Value = Address.Address2
                Case "city"
                    Value = Address.City
                Case "state"
                    Value = Address.State
                Case "zip"
                    Value = CStr(Address.GetFormattedZip(Address.Zip))
                Case "phone"
                    Value = Phone
                Case "fax"
                    Value = Fax
                Case "email"
                    Value = Email
                Case "PhoneFax"
                    Value = GetCombinedPhoneFax(Phone, Fax)
            End Select
            Return Value
        End Get
    End Property

    ''' <summary>
    ''' Joins the attorney name, the firm name and the address, adding a separator only when text is
    ''' already present: ", " for horizontal, a line break for vertical. For example, AttName "A.
    ''' Doe", FirmName "" and horizontal address "1 Main St, Albany" give "A. Doe, 1 Main St,
    ''' Albany". AttName and FirmName must not be Nothing, since both are trimmed.
    ''' </summary>
    Protected ReadOnly Property GetFirmAttNameAddress(ByVal AttName As String, ByVal FirmName As String, ByVal CombinedType As AddressCombinedType) As String
        Get
            Dim Value As String
            Value = AttName
            ' Trim decides emptiness, so a whitespace-only firm name is not appended, and a
            ' whitespace-only name gets no separator after it.
            If FirmName.Trim.Length > 0 Then
                If Value.Trim.Length > 0 Then
                    If CombinedType = AddressCombinedType.Horizontal Then
                        Value = Value & ", "
                    Else
                        Value = Value & vbCrLf
                    End If
                End If
                Value = Value & FirmName
            End If
            ' The local variable shadows the Address property, so Me.Address is needed to reach
            ' the property.
            Dim Address As String = Me.Address(CombinedType)
            If Address.Trim.Length > 0 Then
                If Value.Trim.Length > 0 Then
                    If CombinedType = AddressCombinedType.Horizontal Then
                        Value = Value & ", "
                    Else
                        Value = Value & vbCrLf
                    End If
                End If
                Value = Value & Address
            End If
            Return Value
        End Get
    End Property
End Class
