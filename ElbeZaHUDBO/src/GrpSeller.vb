' Seller party for a purchase, adding tax-ID, marital, entity, signatory, witness, marriage-date,
' notes and forwarding-address data to the common party fields of grpParty, plus a grpSellerMore
' child. Setter changes and forwarding-address edits mark the parent Purchase's Manager dirty
' through the overridden MarkDirty. GetFieldData answers line "L0" for seller fields, handing
' other field tags to the base GetFldData, and line "FA" for the forwarding address. Save writes
' one "e" element: the base's common attributes, the seller attributes, then the grpSellerMore
' output nested inside before the element closes.
Option Explicit On

Imports System.Xml

Public Class grpSeller
    Inherits BO.grpParty

    ''' <summary>
    ''' Owning purchase; supplies the Manager (dirty flag, loading state, XML writer) and
    ''' LoadedFileType.
    ''' </summary>
    Private ParentBO_ As Purchase
    Private TaxID2_ As String = ""
    ''' <summary>
    ''' Stored as the enum but exposed as Integer through TaxID2Type; MaritalStatus_ below follows
    ''' the same pattern.
    ''' </summary>
    Private TaxID2Type_ As Constants.TaxIdType = Constants.TaxIdType.Unspecified
    Private MaritalStatus_ As Constants.MaritalStatus = Constants.MaritalStatus.Unspecified
    Private IsEntity_ As Boolean = False
    Private EntityType_ As String = ""
    Private SignName_ As String = ""
    Private SignTitle_ As String = ""
    Private MaidenName_ As String = ""
    Private WitnessName_ As String = ""
    Private WitnessTitle_ As String = ""
    ''' <summary>
    ''' DateTime.MinValue stands for no marriage date; MarriageDateExists tests against it.
    ''' </summary>
    Private MarriageDt_ As DateTime = DateTime.MinValue
    Private MarriageDtExists_ As Boolean = False
    Private Notes_ As String = ""
    Private WithEvents ForwardingAddBO_ As BO.Address
    Private WithEvents grpSellerMore_ As BO.grpSellerMore

    ''' <summary>
    ''' Both children are created once here and share this seller's parent purchase.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        ForwardingAddBO_ = New BO.Address
        grpSellerMore_ = New BO.grpSellerMore(ParentBO_)
    End Sub

#Region " Properties "
    Public Property TaxID2() As String
        Get
            Return TaxID2_
        End Get
        Set(ByVal Value As String)
            If TaxID2_ <> Value Then
                MarkDirty = True
                TaxID2_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Integer in and out: the setter relies on implicit conversion into the enum field, so any
    ''' integer is stored, including one with no named member.
    ''' </summary>
    Public Property TaxID2Type() As Integer
        Get
            Return TaxID2Type_
        End Get
        Set(ByVal Value As Integer)
            If TaxID2Type_ <> Value Then
                MarkDirty = True
                TaxID2Type_ = Value
            End If
        End Set
    End Property
    Public Property MaritalStatus() As Integer
        Get
            Return MaritalStatus_
        End Get
        Set(ByVal Value As Integer)
            If MaritalStatus_ <> Value Then
                MarkDirty = True
                MaritalStatus_ = Value
            End If
        End Set
    End Property
    Public Property IsEntity() As Boolean
        Get
            Return IsEntity_
        End Get
        Set(ByVal Value As Boolean)
            If IsEntity_ <> Value Then
                MarkDirty = True
                IsEntity_ = Value
            End If
        End Set
    End Property
    Public Property EntityType() As String
        Get
            Return EntityType_
        End Get
        Set(ByVal Value As String)
            If EntityType_ <> Value Then
                MarkDirty = True
                EntityType_ = Value
            End If
        End Set
    End Property
    Public Property SignatoryName() As String
        Get
            Return SignName_
        End Get
        Set(ByVal Value As String)
            If SignName_ <> Value Then
                MarkDirty = True
                SignName_ = Value
            End If
        End Set
    End Property
    Public Property SignatoryTitle() As String
        Get
            Return SignTitle_
        End Get
        Set(ByVal Value As String)
            If SignTitle_ <> Value Then
                MarkDirty = True
                SignTitle_ = Value
            End If
        End Set
    End Property
    Public Property MaidenName() As String
        Get
            Return MaidenName_
        End Get
        Set(ByVal Value As String)
            If MaidenName_ <> Value Then
                MarkDirty = True
                MaidenName_ = Value
            End If
        End Set
    End Property
    Public Property WitnessName() As String
        Get
            Return WitnessName_
        End Get
        Set(ByVal Value As String)
            If WitnessName_ <> Value Then
                MarkDirty = True
                WitnessName_ = Value
            End If
        End Set
    End Property
    Public Property WitnessTitle() As String
        Get
            Return WitnessTitle_
        End Get
        Set(ByVal Value As String)
            If WitnessTitle_ <> Value Then
                MarkDirty = True
                WitnessTitle_ = Value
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
    Public Property MarriageDate() As String
        Get
            Return MarriageDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Compares date-only strings, so a time-of-day difference alone does not mark dirty;
            ' CDate parses with the current culture and throws on text it cannot read as a date,
            ' including an empty string.
            If MarriageDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                ' The round trip through ToShortDateString drops the time, storing midnight of the
                ' given day.
                MarriageDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property MarriageDateExists() As Boolean
        Get
            ' Derived from the stored date rather than MarriageDtExists_: True whenever a date
            ' other than MinValue is held.
            Return (MarriageDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If MarriageDtExists_ <> Value Then
                MarkDirty = True
                MarriageDtExists_ = Value
            End If
            ' Clearing the flag also resets the date to MinValue through the MarriageDate setter,
            ' which marks dirty if a real date was held; setting True leaves the date alone, so
            ' the getter stays False until a date is assigned.
            If Not MarriageDtExists_ Then
                MarriageDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property
    Public ReadOnly Property ForwardingAddress() As BO.Address
        Get
            Return ForwardingAddBO_
        End Get
    End Property
    Public ReadOnly Property More() As BO.grpSellerMore
        Get
            Return grpSellerMore_
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Edits inside the forwarding address count as edits of the seller.
    ''' </summary>
    Private Sub ForwardingAddBO__DataChanged() Handles ForwardingAddBO_.DataChanged
        MarkDirty = True
    End Sub

#Region " File Save "
    Overrides Sub Save()
        Dim TextW As XmlTextWriter = ParentBO_.Manager.TextWriter

        ' The base's SaveAtributes call writes the common party attributes into this open element,
        ' so it must follow WriteStartElement; every attribute has to precede grpSellerMore_.Save,
        ' since XmlTextWriter rejects attributes once child content is written.
        TextW.WriteStartElement("e")

        'Common Attributes
        SaveAtributes(ParentBO_)

        TextW.WriteAttributeString("TaxID2", TaxID2)
        ' The enums are saved as their numeric values, whereas GetFieldData reports their member
        ' names.
        TextW.WriteAttributeString("TaxID2Type", CInt(TaxID2Type_))
        TextW.WriteAttributeString("MaritalStatus", CInt(MaritalStatus_))
        TextW.WriteAttributeString("IsPartyEntity", IsEntity.ToString)
        TextW.WriteAttributeString("EntityType", EntityType_)
        TextW.WriteAttributeString("SignName", SignatoryName)
        TextW.WriteAttributeString("SignTitle", SignatoryTitle)
        TextW.WriteAttributeString("MaidenName", MaidenName)
        TextW.WriteAttributeString("WitnessName", WitnessName)
        TextW.WriteAttributeString("WitnessTitle", WitnessTitle)
        ' Written as a short date string even when no date exists, in which case it is the
        ' MinValue date.
        TextW.WriteAttributeString("MarriageDate", MarriageDate)
        TextW.WriteAttributeString("FAddress1", ForwardingAddress.Address1)
        TextW.WriteAttributeString("FAddress2", ForwardingAddress.Address2)
        TextW.WriteAttributeString("FCity", ForwardingAddress.City)
        TextW.WriteAttributeString("FState", ForwardingAddress.State)
        TextW.WriteAttributeString("FZip", ForwardingAddress.Zip)
        TextW.WriteAttributeString("Notes", Notes_)

        ' Called before WriteEndElement so the child group's output is nested inside "e".
        grpSellerMore_.Save()

        TextW.WriteEndElement() '"e"

        ' Drops only the local reference; the writer stays open for the Manager.
        TextW = Nothing
    End Sub
    ''' <summary>
    ''' Routes every dirty mark to the parent's Manager; base class code that sets MarkDirty reaches
    ''' the Manager through this override.
    ''' </summary>
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property
#End Region

#Region " On Name1 Change - On Name2 Change "
    Protected Overrides Sub OnName1Changed()
        ' Name-change events are suppressed while the Manager is loading data, so populating from
        ' a file does not fire them; edits made afterwards raise them.
        If Not (ParentBO_.Manager.LoadingData) Then
            RaiseName1ChangedEvent()
        End If
    End Sub
    Protected Overrides Sub OnName2Changed()
        If Not (ParentBO_.Manager.LoadingData) Then
            RaiseName2ChangedEvent()
        End If
    End Sub
#End Region

#Region " GetFieldData "
    ''' <summary>
    ''' LoadType is not read here. Unknown line tags leave Value Nothing and throw below, while
    ''' unknown field tags under "L0" go to the base's GetFldData instead.
    ''' </summary>
    Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim Value As String = Nothing

            Select Case LineName
                Case "L0"
                    Select Case FieldName
                        Case "TaxID2" : Value = TaxID2
                        ' Cast back to the enum so the member name is returned, e.g. Unspecified
                        ' gives "Unspecified".
                        Case "TaxID2Type" : Value = CType(TaxID2Type_, Constants.TaxIdType).ToString
                        Case "MaritalStatus" : Value = CType(MaritalStatus_, Constants.MaritalStatus).ToString
                        Case "IsPartyEntity"
                            If IsEntity Then
                                ' The Boolean is implicitly converted to the String "True" or
                                ' "False".
                                Value = True
                            Else
                                Value = False
                            End If
                        Case "EntityType" : Value = EntityType_
                        Case "SignName" : Value = SignName_
                        Case "SignTitle" : Value = SignTitle_
                        Case "MaidenName" : Value = MaidenName
                        Case "WitnessName" : Value = WitnessName
                        Case "WitnessTitle" : Value = WitnessTitle
                        Case "MarriageDate"
                            ' With no date this gives an empty string rather than the MinValue
                            ' date that Save writes.
                            If MarriageDateExists Then
                                Value = MarriageDate
                            Else
                                Value = ""
                            End If

                        Case "FAddress1", "FAddress2", "FCity", "FState", "FZip"
                            Value = ForwardingAddBO_.GetFieldData(FieldName)
                        Case "Notes"
                            Value = Notes
                        Case Else
                            ' Any other tag is resolved from the base class's common party fields.
                            Value = GetFldData(FieldName)
                    End Select
                Case "FA"
                    Select Case FieldName
                        ' Under "FA", "HAddress" and "Address" give the full and
                        ' no-city-county-zip combined forms; every other tag goes to the address's
                        ' own lookup unchanged.
                        Case "HAddress" : Value = ForwardingAddBO_.AddressCombined(Constants.AddressCombinedType.FullAddress)
                        Case "Address" : Value = ForwardingAddBO_.AddressCombined(Constants.AddressCombinedType.NoCityCountyZip)
                        Case Else : Value = ForwardingAddBO_.GetFieldData(FieldName)
                    End Select
            End Select

            If Value Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If

            Return Value
        End Get
    End Property
#End Region

#Region " Copy process "
    ''' <summary>
    ''' Delegates the row copy to the base's CopyData; nothing seller-specific is copied here.
    ''' </summary>
    Overrides Sub CopyContactData(ByVal Data As DataRow)
        MyBase.CopyData(Data)
    End Sub
    ''' <summary>
    ''' Gives the base class the parent purchase's loaded file type.
    ''' </summary>
    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Return ParentBO_.LoadedFileType
        End Get
    End Property
#End Region

End Class
