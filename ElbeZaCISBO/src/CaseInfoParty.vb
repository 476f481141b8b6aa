''' <summary>
''' Base for a case party that adds middle initial, second phone, birth data, locality, county, SSN,
''' notes and two employers to PartyBase. Edits flow through MarkDirty to the owning CaseManager,
''' and changes to the birth address reach the same flag through its DataChanged event.
''' Save(CompName) writes one XML element in a fixed order and asks the subclass for its extra
''' attributes through SaveAdditionalAttribs before nesting the birth address and both employers.
''' GetFieldData sends "E1" and "E2" lookups to the employers and otherwise maps field tags to
''' strings, with the subclass supplying the notes label.
''' </summary>
Public MustInherit Class CaseInfoParty
    Inherits PartyBase

    Protected Manager_ As CaseManager

    Dim MI_ As String = ""
    Dim PHONE_2_ As String = ""
    Dim Notes_ As String = ""
    ''' <summary>
    ''' A time-only literal in VB falls on 1/1/0001, which is Date.MinValue. BirthDateExists treats
    ''' that date as "no birth date".
    ''' </summary>
    Dim DOB_ As Date = #12:00:00 AM#
    Dim DOBExists_ As Boolean = False

    Private WithEvents BirthAddressBO_ As Address
    Dim Locality_ As Integer = 0
    Dim County_ As String = ""
    Dim SSN_ As String = ""

    Dim Emp1 As Employer
    Dim Emp2 As Employer

    Friend Event MIChanged(ByVal NewName As String)

    ''' <summary>
    ''' Subclasses supply the element name by calling Save(CompName), write their own attributes
    ''' while that element is open, and give the notes label text.
    ''' </summary>
    Friend Overloads MustOverride Sub Save()
    Friend MustOverride Sub SaveAdditionalAttribs()
    Protected MustOverride ReadOnly Property GetNotesLblValue() As String

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager

        BirthAddressBO_ = New Address
        ' Both employers share this party's manager, so their edits and saving go through the same
        ' case.
        Emp1 = New Employer(Manager_)
        Emp2 = New Employer(Manager_)

    End Sub

    Public Property MiddleInitial() As String
        Get
            Return MI_
        End Get
        Set(ByVal Value As String)
            'NO VALIDATIONS
            If MI_ <> Value Then
                MarkDirty = True
                MI_ = Value
                ' Raised after the field is updated and only on a real change, so handlers read
                ' the new value.
                RaiseEvent MIChanged(MiddleInitial)
            End If
        End Set
    End Property


    Public Property Phone2() As String
        Get
            Return PHONE_2_
        End Get
        Set(ByVal Value As String)
            'NO VALIDATIONS
            If PHONE_2_ <> Value Then
                MarkDirty = True
                PHONE_2_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property BirthAddress() As Address
        Get
            Return BirthAddressBO_
        End Get
    End Property


    Public Property Locality() As Integer
        Get
            Return Locality_
        End Get
        Set(ByVal Value As Integer)
            If Locality_ <> Value Then
                MarkDirty = True
                Locality_ = Value
            End If
        End Set
    End Property
    Public Property County() As String
        Get
            Return (County_)
        End Get
        Set(ByVal Value As String)
            If County_ <> Value Then
                MarkDirty = True
                County_ = Value
            End If
        End Set
    End Property

    Public Property SSN() As String
        Get
            Return SSN_
        End Get
        Set(ByVal Value As String)
            'NO VALIDATION
            If SSN_ <> Value Then
                MarkDirty = True
                SSN_ = Value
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

    Public Property BirthDate() As String
        Get
            Return DOB_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Compares only the date part, so a new value on the same day with a different time is
            ' not a change. Text that cannot be converted to a Date makes CType throw.
            If DOB_.ToShortDateString <> CType(Value, Date).ToShortDateString Then
                MarkDirty = True
                ' Strips any time of day before storing, so DOB_ always holds midnight of the
                ' given date.
                DOB_ = CType(CType(Value, Date).ToShortDateString, Date)
            End If
        End Set
    End Property

    Public Property BirthDateExists() As Boolean
        Get
            ' Derived from the stored date, not from DOBExists_. Setting this to True does not
            ' change the result until a real birth date is set.
            Return (DOB_.ToShortDateString <> Date.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If DOBExists_ <> Value Then
                MarkDirty = True
                DOBExists_ = Value
            End If
            ' Clearing the flag resets the date to MinValue through the BirthDate setter, so the
            ' getter then returns False.
            If DOBExists_ = False Then
                BirthDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public ReadOnly Property Employer1() As Employer
        Get
            Return Emp1
        End Get
    End Property


    Public ReadOnly Property Employer2() As Employer
        Get
            Return Emp2
        End Get
    End Property

    ''' <summary>
    ''' The caller names the element. For example, DefendantInfo passes "DI".
    ''' </summary>
    Protected Overloads Sub Save(ByVal CompName As String)
        Dim xmlWriter As System.Xml.XmlTextWriter = Manager_.TextWriter

        xmlWriter.WriteStartElement(CompName)
        SaveAtributes(Manager_)
        xmlWriter.WriteAttributeString("mi", MiddleInitial)
        xmlWriter.WriteAttributeString("phone2", Phone2)
        xmlWriter.WriteAttributeString("notes", Notes)
        xmlWriter.WriteAttributeString("dob", BirthDate)
        xmlWriter.WriteAttributeString("Locality", Locality())
        xmlWriter.WriteAttributeString("county", County)
        xmlWriter.WriteAttributeString("ssn", SSN)

        ' Must run while the element has only attributes. After the birth address or employer
        ' elements begin, XmlTextWriter would reject further attributes.
        SaveAdditionalAttribs()
        BirthAddressBO_.Save(Manager_, "birthAddress")

        ' The employers are written as child elements named "E1" and "E2", the same keys
        ' GetFieldData uses to route to them.
        Employer1.Save("E1")
        Employer2.Save("E2")

        xmlWriter.WriteEndElement()
    End Sub

    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Edits made directly on the BirthAddress object do not pass through this class's setters.
    ''' This handler makes them mark the case dirty too.
    ''' </summary>
    Private Sub BirthAddressBO__DataChanged() Handles BirthAddressBO_.DataChanged
        MarkDirty = True
    End Sub

    Protected Overrides Sub OnName1Changed()
        ' While the manager is loading data, name changes raise no events, so reading a case does
        ' not trigger change handling.
        If Manager_.LoadingData = False Then
            RaiseName1ChangedEvent()
        End If
    End Sub

    Protected Overrides Sub OnName2Changed()
        If Manager_.LoadingData = False Then
            RaiseName2ChangedEvent()
        End If
    End Sub

    Friend Default Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim strValue As String = Nothing
            ' A sub-object key of "E1" or "E2" sends the field name to that employer with an empty
            ' sub-key. Any other key is handled by this party's own field tags.
            Select Case SubObjName1
                Case "E1"
                    strValue = Emp1.GetFieldData("", FieldName)
                Case "E2"
                    strValue = Emp2.GetFieldData("", FieldName)
                Case Else
                    Select Case FieldName
                        Case "Notes_Label"
                            If Me.Notes.Trim.Length > 0 Then
                                strValue = GetNotesLblValue() & vbCrLf & Me.Notes.Trim
                            Else
                                strValue = ""
                            End If
                        Case "Name"
                            ' Combines Name1, the middle initial and Name2 into the displayed full
                            ' name.
                            strValue = Common.GetFullName(Name1, MiddleInitial, Name2)
                        Case "County"
                            strValue = County
                        Case "ssn"
                            strValue = Common.GetSSNFormat(SSN)
                        Case "dob"
                            strValue = ""
                            ' Returns "" rather than a MinValue date when no birth date is set.
                            If Me.BirthDateExists Then
                                strValue = BirthDate
                            End If
                        Case "Locality"
                            strValue = RetLocality(Locality)
                        Case "VBirthAddress"
                            ' Uses the Address default property with a layout type to build the
                            ' vertical or horizontal birth address.
                            strValue = BirthAddressBO_(Common.AddressCombinedType.Vertical)
                        Case "HBirthAddress"
                            strValue = BirthAddressBO_(Common.AddressCombinedType.Horizontal)
                        Case "BirthState"
                            strValue = BirthAddressBO_.State
                        Case Else
                            strValue = Me.GetBaseFieldData(FieldName)
                    End Select
            End Select
            ' Nothing arises only from a tag that neither an employer nor the base lookup
            ' recognises, and it is reported as an exception.
            If strValue Is Nothing Then
                Throw New System.Exception(FieldName & " Not an valid field tag.")
            Else
                Return strValue
            End If
        End Get
    End Property
    ''' <summary>
    ''' Maps the locality code to the phrase used before a place name: 1 gives "city of", 2 "town
    ''' of", 3 "borough of", 4 "municipality of". Zero and any other code, such as 7 or -1, give "".
    ''' </summary>
    Private Function RetLocality(ByVal id As Integer) As String

        Dim id1 As Integer
        Dim strLocality As String = ""
        id1 = id
        If id1 = 0 Then
            strLocality = ""
        End If
        If id1 = 1 Then
            strLocality = "city of"
        End If
        If id1 = 2 Then
            strLocality = "town of"
        End If
        If id1 = 3 Then
            strLocality = "borough of"
        End If
        If id1 = 4 Then
            strLocality = "municipality of"
        End If

        Return strLocality
    End Function
End Class
