' Holds one purchase's property record: lot and block captions and descriptions, county, an
' identifier, use type, assessed value, a new-construction flag, notes and an owned street
' address. When a setter actually changes a value, or the address raises DataChanged, a dirty flag
' is pushed up through the parent Purchase to its Manager. GetFieldData turns field tags under
' line "L0" into display strings and throws for a tag it does not know. Save writes the persisted
' fields as one "g" element to the Manager's shared XML writer. The Purchase passed to the
' constructor must expose a Manager before any setter or Save runs.
Option Explicit On

Imports System.Xml

Public Class grpProperty
	''' <summary>
	''' Owning purchase, used for its Manager (dirty flag and XML writer) and for LoadedFileType in
	''' GetFieldData.
	''' </summary>
	Private ParentBO_ As Purchase
	Private LotCap_ As String = ""
	Private LotDesc_ As String = ""
	Private BlockCap_ As String = ""
	Private BlockDesc_ As String = ""
	Private County_ As String = ""
	Private IDNO_ As String = ""
	Private UseType_ As String = ""
	Private AssessedValue_ As Double = 0
	Private NewConstruction_ As Boolean = False
	Private Notes_ As String = ""
       ''' <summary>
       ''' Declared WithEvents so the address's DataChanged event is handled below and marks the
       ''' purchase dirty.
       ''' </summary>
       Private WithEvents AddressBO_ As BO.Address

       ''' <summary>
       ''' Friend, so only code in this assembly creates the group; the address is assigned only
       ''' here, so the WithEvents hookup made now is the one that stays in effect.
       ''' </summary>
       Friend Sub New(ByVal Parent As Purchase)
           ParentBO_ = Parent
           AddressBO_ = New Address()
       End Sub
       Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
           ' Any edit inside the address counts as an edit of the property group.
           MarkDirty = True
       End Sub
       ''' <summary>
       ''' Write-only forwarder: the group keeps no dirty state of its own and sets the flag on the
       ''' parent's Manager instead.
       ''' </summary>
       Private WriteOnly Property MarkDirty() As Boolean
           Set(ByVal Value As Boolean)
               ParentBO_.Manager.MarkDirty = Value
           End Set
       End Property

#Region " Properties "
       Public Property LotCaption() As String
           Get
               Return LotCap_
           End Get
           Set(ByVal Value As String)
               ' Each setter compares first, so assigning an equal value leaves the Manager's
               ' dirty flag untouched and only a real change marks it.
               If LotCap_ <> Value Then
                   MarkDirty = True
                   LotCap_ = Value
               End If
           End Set
       End Property
       Public Property LotDescription() As String
           Get
               Return LotDesc_
           End Get
           Set(ByVal Value As String)
               If LotDesc_ <> Value Then
                   MarkDirty = True
                   LotDesc_ = Value
               End If
           End Set
       End Property
       Public Property BlockCaption() As String
           Get
               Return BlockCap_
           End Get
           Set(ByVal Value As String)
               If BlockCap_ <> Value Then
                   MarkDirty = True
                   BlockCap_ = Value
               End If
           End Set
       End Property
       Public Property BlockDescription() As String
           Get
               Return BlockDesc_
           End Get
           Set(ByVal Value As String)
               If BlockDesc_ <> Value Then
                   MarkDirty = True
                   BlockDesc_ = Value
               End If
           End Set
       End Property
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
       Public Property IDNO() As String
           Get
               Return IDNO_
           End Get
           Set(ByVal Value As String)
               If IDNO_ <> Value Then
                   MarkDirty = True
                   IDNO_ = Value
               End If
           End Set
       End Property
       Public Property UseType() As String
           Get
               Return UseType_
           End Get
           Set(ByVal Value As String)
               If UseType_ <> Value Then
                   MarkDirty = True
                   UseType_ = Value
               End If
           End Set
       End Property
       Public Property AssessedValue() As Double
           Get
               Return AssessedValue_
           End Get
           Set(ByVal Value As Double)
               ' Compared exactly as a Double, so any difference, however small, marks dirty.
               If AssessedValue_ <> Value Then
                   MarkDirty = True
                   AssessedValue_ = Value
               End If
           End Set
       End Property
       Public Property IsNewConstruction() As Boolean
           Get
               Return NewConstruction_
           End Get
           Set(ByVal Value As Boolean)
               If NewConstruction_ <> Value Then
                   MarkDirty = True
                   NewConstruction_ = Value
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
       ''' Read-only: callers edit the returned address in place, and its DataChanged event reports
       ''' the change.
       ''' </summary>
       Public ReadOnly Property Address() As BO.Address
           Get
               Return AddressBO_
           End Get
       End Property
#End Region

#Region " Functions "
       ''' <summary>
       ''' Goes through the AssessedValue property rather than the field, so a new price that
       ''' differs marks the purchase dirty and an equal one does not.
       ''' </summary>
       Friend Sub OnSalesPriceChange(ByVal NewPrice As Double)
           AssessedValue = NewPrice
       End Sub
#End Region

#Region " GetFieldData "
       ''' <summary>
       ''' Default indexer keyed by line tag and field tag; LoadType is not read here. Only line
       ''' "L0" is recognised, so any other line, or an unknown field under "L0", leaves Value
       ''' Nothing and reaches the exception below.
       ''' </summary>
       Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
           Get
               Dim Value As String = Nothing
               Dim T As Constants.AddressCombinedType

               Select Case LineName
                   Case "L0"
                       Select Case FieldName
                           Case "Address"
                               T = Constants.AddressCombinedType.NoCityCountyZip
                               ' GFE-loaded files get the CSZ_NoCounty form of the combined
                               ' address; every other file type gets NoCityCountyZip.
                               If ParentBO_.LoadedFileType = Constants.FileType.GFE Then T = Constants.AddressCombinedType.CSZ_NoCounty
                               Value = Address.AddressCombined(T)
                           Case "HAddress"
                               Value = Address.AddressCombined(Constants.AddressCombinedType.FullAddress)
                           Case "LotCaption" : Value = LotCaption
                           Case "BlockCaption" : Value = BlockCaption
                           Case "Lot", "LotValue" : Value = LotDescription
                           Case "Block", "BlockValue" : Value = BlockDescription
                           Case "county" : Value = County
                           Case "IDNO" : Value = IDNO_
                           Case "UseType" : Value = UseType
                           Case "AssessedValue" : Value = ""
                               ' Zero gives an empty string; otherwise two decimals with group
                               ' separators and negatives in parentheses, e.g. 1234.5 gives
                               ' "1,234.50" and -1234.5 gives "(1,234.50)" under a culture using
                               ' comma and period.
                               If Not AssessedValue = 0.0 Then Value = Format(AssessedValue, "#,##0.00;(#,##0.00)")
                           Case "NewConstruction" : Value = IsNewConstruction.ToString
                           Case "Address1", "Address2", "City", "State", "Zip"
                               ' Single address parts are delegated to the address's own lookup
                               ' with the same tag.
                               Value = AddressBO_.GetFieldData(FieldName)
                           Case "Notes"
                               Value = Notes
                       End Select
               End Select

               ' Nothing, not an empty string, marks an unknown tag; fields that are legitimately
               ' blank return "" and pass.
               If Value Is Nothing Then
                   Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
               End If

               Return Value
           End Get
       End Property
#End Region

#Region " File Save "
       Public Sub Save()
           ' The writer belongs to the Manager and must already be open inside an enclosing
           ' element; this method only adds one child element.
           Dim TextW As XmlTextWriter = ParentBO_.Manager.TextWriter

           TextW.WriteStartElement("g")
           TextW.WriteAttributeString("address1", Address.Address1)
           TextW.WriteAttributeString("address2", Address.Address2)
           TextW.WriteAttributeString("city", Address.City)
           TextW.WriteAttributeString("state", Address.State)
           TextW.WriteAttributeString("zip", Address.Zip)
           TextW.WriteAttributeString("county", County_)
           TextW.WriteAttributeString("IDNO", IDNO_)
           TextW.WriteAttributeString("UseType", UseType_)
           ' The Double reaches the String parameter through implicit conversion, so it is written
           ' unformatted, e.g. 1234.5 as "1234.5", unlike the display form in GetFieldData.
           TextW.WriteAttributeString("AssessedValue", AssessedValue)
           TextW.WriteAttributeString("NewConstruction", IsNewConstruction.ToString)
           TextW.WriteAttributeString("Notes", Notes_)
           TextW.WriteEndElement() '"g"

           ' Only drops the local reference; the Manager's writer is not closed or flushed here.
           TextW = Nothing
       End Sub
#End Region
End Class
