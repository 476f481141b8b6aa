' Holds an attorney's details on top of PartyBase and reports every real change to the owning
' CaseManager, which marks the case as modified. Save writes these fields as attributes of one XML
' element through the manager's shared text writer, after the inherited attributes.
' SetDefaultValues fills the fields from a new DefaultSettings. The default property GetFieldData
' turns tag names into text, passes unknown tags to the base class, and throws when nothing
' matches.
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.SupportNY.Common.Common
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Xml

Public Class AttorneyInfo
    Inherits PartyBase

    ''' <summary>
    ''' Owner given at construction; MarkDirty and Save both go through it, so it must be set before
    ''' either is used.
    ''' </summary>
    Dim Manager_ As CaseManager
    ''' <summary>
    ''' These fields start as empty strings, so GetFieldData returns "" for an unset value rather
    ''' than Nothing, which would raise the invalid-tag exception.
    ''' </summary>
    Dim AttorneyCounty_ As String = ""
    Dim WebSite_ As String = ""
    Dim ParaName_ As String = ""
    Dim FileNum_ As String = ""
    Friend Sub New(ByVal Parent As CaseManager)
        Manager_ = Parent
    End Sub
    Public Property County() As String
        Get
            Return AttorneyCounty_
        End Get
        Set(ByVal Value As String)
            ' The setter compares first, so assigning an unchanged value does not mark the case as
            ' modified; the other setters follow the same rule.
            If AttorneyCounty_ <> Value Then
                MarkDirty = True
                AttorneyCounty_ = Value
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
    ''' <summary>
    ''' The manager's writer must already be open at the parent level. One element named CompName is
    ''' written and closed here, with the base attributes first and then AttCounty, WebSite,
    ''' Paralegal and FileNum.
    ''' </summary>
    Friend Sub Save(ByVal CompName As String)
        Dim Writer As XmlTextWriter
        Writer = Manager_.TextWriter

        'Begin saving inheritance fields
        Writer.WriteStartElement(CompName)
        SaveAtributes(Manager_)
        Writer.WriteAttributeString("AttCounty", County)
        Writer.WriteAttributeString("WebSite", WebSite)
        Writer.WriteAttributeString("Paralegal", Paralegal)
        Writer.WriteAttributeString("FileNum", FileNum)
        Writer.WriteEndElement()
        ' This clears only the local reference; the writer stays with the manager for later
        ' elements.
        Writer = Nothing
    End Sub
    Friend Sub SetDefaultValues()
        With New DefaultSettings
            Name1 = .AttName
            Name2 = .FirmName
            Address.Address1 = .Address.Address1
            Address.Address2 = .Address.Address2
            Address.City = .Address.City
            Address.State = .Address.State
            Address.Zip = .Address.Zip
            ' County is assigned through its field and not its setter, so this line alone never
            ' marks the case dirty, unlike WebSite and Paralegal below.
            AttorneyCounty_ = .AttCounty
            Phone = .Phone
            Fax = .Fax
            Email = .AttEmail
            WebSite = .WebSite
            Paralegal = .Paralegal
        End With
    End Sub
    ''' <summary>
    ''' The base class's dirty flag is sent to the manager, so this object keeps no flag of its own.
    ''' </summary>
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
    Default Friend Overloads Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing
            Select Case FieldName
                Case "Name"
                    Result = Name1
                Case "FirmName"
                    Result = Name2
                ' A leading V asks for the Vertical layout and H for RightSide; an empty string
                ' leaves out that name part. For example, "HFirmAddress" calls
                ' GetFirmAttNameAddress("", Name2, RightSide).
                Case "VNameAddress"
                    Result = GetFirmAttNameAddress(Name1, "", AddressCombinedType.Vertical)
                Case "HNameAddress"
                    Result = GetFirmAttNameAddress(Name1, "", AddressCombinedType.RightSide)
                Case "VFirmAddress"
                    Result = GetFirmAttNameAddress("", Name2, AddressCombinedType.Vertical)
                Case "HFirmAddress"
                    Result = GetFirmAttNameAddress("", Name2, AddressCombinedType.RightSide)
                Case "VNameFirmAddress"
                    Result = GetFirmAttNameAddress(Name1, Name2, AddressCombinedType.Vertical)
                Case "HNameFirmAddress"
                    Result = GetFirmAttNameAddress(Name1, Name2, AddressCombinedType.RightSide)
                Case "WebSite"
                    Result = WebSite
                Case "Paralegal"
                    Result = Paralegal
                Case "County"
                    Result = County
                Case "FileNum"
                    Result = FileNum
                Case "FirmHeader"
                    With Address
                        Result = Common.GetLetterHeadInfo(Name2, .Address1, .Address2, .City, .State, .Zip, Phone, Fax, WebSite)
                    End With
                ' Logo, signature and footer file names come from a new DefaultSettings on each
                ' call, not from this object.
                Case "Logo"
                    With New DefaultSettings
                        Result = .LogoFileName
                    End With
                Case "Signature"
                    With New DefaultSettings
                        Result = .SignFileName
                    End With
                Case "Footer"
                    With New DefaultSettings
                        Result = .FooterFileName
                    End With
                Case Else
                    Result = GetBaseFieldData(FieldName)
            End Select
            ' Only Nothing counts as a failed lookup; an empty string is a valid result.
            If Result Is Nothing Then Throw New Exception(FieldName & " Not an valid field tag.")
            Return Result
        End Get
    End Property
End Class
