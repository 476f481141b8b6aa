''' <summary>
''' Holds party data for a case: Address keeps five address strings and builds display text from
''' them, and MainParty adds personal details, a birth address and two employers on top of
''' PartyBase. Every setter changes its field only when the new value differs, and reports the
''' change so that the shared CaseManager is marked dirty. For Address this happens through its
''' DataChanged event, which MainParty handles, and for MainParty it happens directly. Save writes
''' each object as one element through Manager.TextWriter, with the birth address and the employers
''' nested inside the party's element. GetFieldData turns field tags into display strings.
''' </summary>
Public Class Address
    Friend Event DataChanged()
    Friend Event Add1Changed()
    Friend Event Add2Changed()
    Friend Event CityChanged()
    Friend Event StateChanged()
    Friend Event ZipChanged()

    Private Add1_ As String = ""
    Private Add2_ As String = ""
    Private City_ As String = ""
    Private State_ As String = ""
    Private Zip_ As String = ""

    Friend Sub New()

    End Sub

    ''' <summary>
    ''' Ignores the value it is given and only raises DataChanged, so assigning False still signals
    ''' a change.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            RaiseEvent DataChanged()
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return Add1_
        End Get
        Set(ByVal Value As String)
            ' DataChanged is raised before the field is stored, so a handler that reads the
            ' property at that point still sees the old value. The field-specific event comes
            ' after the store.
            If Add1_ <> Value Then
                MarkDirty = True
                Add1_ = Value
                RaiseEvent Add1Changed()
            End If
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return Add2_
        End Get
        Set(ByVal Value As String)
            If Add2_ <> Value Then
                MarkDirty = True
                Add2_ = Value
                RaiseEvent Add2Changed()
            End If
        End Set
    End Property

    Public Property City() As String
        Get
            Return City_
        End Get
        Set(ByVal Value As String)
            If City_ <> Value Then
                MarkDirty = True
                City_ = Value
                RaiseEvent CityChanged()
            End If
        End Set
    End Property

    Public Property State() As String
        Get
            Return State_
        End Get
        Set(ByVal Value As String)
            If State_ <> Value Then
                MarkDirty = True
                State_ = Value
                RaiseEvent StateChanged()
            End If
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return Zip_
        End Get
        Set(ByVal Value As String)
            If Zip_ <> Value Then
                MarkDirty = True
                Zip_ = Value
                RaiseEvent ZipChanged()
            End If
        End Set
    End Property

	  ''' <summary>
	  ''' Builds a street part from Address1 and Address2 and a locality part from City, State and
	  ''' Zip, then joins them. Value_1 and Value_2 put ", " between the street lines, and any other
	  ''' type uses a line break. Only Value_2 also joins the street part to the locality part with
	  ''' ", ". For example, "1 Elm", "Apt 4", "Mesa", "ST" and "852011234" with Value_2 give "1
	  ''' Elm, Apt 4, Mesa, ST 85201-1234". With Value_1 there is a line break before "Mesa".
	  ''' </summary>
	  Default Public ReadOnly Property getFullAddress(ByVal CombinedType As Common.AddressCombinedType) As String
	      Get
	        Dim str1 As String = ""

	        str1 = Address1.Trim()
	        If Address2.Trim().Length > 0 Then
	          If str1.Trim().Length > 0 Then
	            Select Case CombinedType
	              Case Common.AddressCombinedType.Value_1, Common.AddressCombinedType.Value_2
	                str1 &= ", "
	              Case Else
	                str1 &= vbCrLf
	            End Select
	          End If
	          str1 &= Address2.Trim()
	        End If

	        Dim str2 As String = ""

	        ' Each separator is added only when the pieces on both sides are non-blank, so missing
	        ' parts leave no stray commas.
	        str2 = City.Trim()
	        If State.Trim().Length > 0 Then
	          If City.Trim().Length > 0 Then
	            str2 &= ", "
	          End If
	          str2 &= State.Trim()
	        End If
	        ' The zip follows the state after a space, or follows the city after ", " when there
	        ' is no state.
	        If Zip.Trim().Length > 0 Then
	          If State.Trim().Length > 0 Then
	            str2 &= " "
	          ElseIf City.Trim().Length > 0 Then
	            str2 &= ", "
	          End If
	          str2 &= GetFormattedZip(Zip)
	        End If

	        Dim addr As String = ""
	        If str1.Trim().Length > 0 Then
	          addr = str1
	        End If
	        ' When the locality part is blank, addr stays as the street part alone. When both
	        ' parts are blank, the result is "".
	        If str2.Trim().Length > 0 Then
	          If str1.Trim().Length > 0 Then
	            Select Case CombinedType
	              Case Common.AddressCombinedType.Value_2
	                str1 = str1.Trim & ", "
	              Case Else
	                str1 = str1.Trim & vbCrLf
	            End Select
	          End If
	          addr = str1 & str2
	        End If

	        Return addr
	      End Get
	  End Property

    ''' <summary>
    ''' Inserts a hyphen after the fifth character of the trimmed zip when it is longer than five
    ''' characters. Leading hyphens of the remainder are dropped, so both "852011234" and
    ''' "85201-1234" become "85201-1234". Zips of five characters or fewer are only trimmed.
    ''' </summary>
    Friend Function GetFormattedZip(ByVal strZip As String)
        Dim formattedZip As String = strZip

        Dim TotalZipLen As Integer = 5

        If strZip.Trim().Length > TotalZipLen Then
            Dim leftLen, rightLen As Integer
            leftLen = TotalZipLen
            rightLen = strZip.Trim().Length() - TotalZipLen
            formattedZip = strZip.Trim().Substring(0, leftLen) + "-" _
              + strZip.Trim().Substring(leftLen, rightLen).TrimStart("-"c)
            formattedZip = formattedZip.Trim()
        Else
            formattedZip = strZip.Trim()
        End If
        Return formattedZip
    End Function

    ''' <summary>
    ''' Writes one element named CompName whose attributes are the raw, untrimmed values.
    ''' </summary>
    Public Sub Save(ByVal Manager As CaseManager, ByVal CompName As String)
        With Manager.TextWriter
            .WriteStartElement(CompName)
            .WriteAttributeString("address1", Address1)
            .WriteAttributeString("address2", Address2)
            .WriteAttributeString("city", City)
            .WriteAttributeString("state", State)
            .WriteAttributeString("zip", Zip)
            .WriteEndElement()
        End With
    End Sub

End Class

''' <summary>
''' Base for parties whose changes feed the case: edits mark Manager_ dirty, and name edits also
''' notify GeneralInfoBO and bound screens. Subclasses provide the element name, extra attributes
''' and the notes label.
''' </summary>
Public MustInherit Class MainParty
  Inherits PartyBase
  Implements System.ComponentModel.INotifyPropertyChanged

  Protected Manager_ As CaseManager
  Private MI_ As String = ""
  Private PHONE_2_ As String = ""
  Private CELL_No_ As String = ""
  Private Notes_ As String = ""
  Friend MustOverride Sub Save()
  Private DOB_ As Date = Nothing
  Private DOBExists_ As Boolean = False
  ''' <summary>
  ''' Declared WithEvents so that BirthAddressBO__DataChanged receives its DataChanged events.
  ''' </summary>
  Private WithEvents BirthAddressBO_ As Address
  Private Locality_ As Integer = 1
  Private County_ As String = ""
  Private SSN_ As String = ""
  Private Emp1 As Employer
  Private Emp2 As Employer
  Friend MustOverride Sub SaveAdditionalAttribs()

  Friend Event MIChanged(ByVal NewName As String)
  ''' <summary>
  ''' Raised for Name1, MiddleInitial and Name2 with each change, so a screen bound to a name can
  ''' read it again.
  ''' </summary>
  Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
  ''' <summary>
  ''' Both employers share this party's CaseManager.
  ''' </summary>
  Friend Sub New(ByVal Manager As CaseManager)
    Manager_ = Manager
    BirthAddressBO_ = New Address
    Emp1 = New Employer(Manager_)
    Emp2 = New Employer(Manager_)
  End Sub

  Public Property MiddleInitial() As String
    Get
      Return MI_
    End Get
    Set(ByVal Value As String)
      ' Besides marking the case dirty, a change tells GeneralInfoBO about the petitioner change
      ' and raises PropertyChanged for bindings.
      If MI_ <> Value Then
        MarkDirty = True
        MI_ = Value
        Manager_.GeneralInfoBO.PetitionerChanges()
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("MiddleInitial"))
      End If
    End Set
  End Property

  Public Property Phone2() As String
    Get
      Return PHONE_2_
    End Get
    Set(ByVal Value As String)
      If PHONE_2_ <> Value Then
        MarkDirty = True
        PHONE_2_ = Value
      End If
    End Set
  End Property

  Public Property CellPhone() As String
    Get
      Return CELL_No_
    End Get
    Set(ByVal Value As String)
      If CELL_No_ <> Value Then
        MarkDirty = True
        CELL_No_ = Value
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
      Return County_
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

  ''' <summary>
  ''' The getter and setter compare and store short date strings, so any time of day is dropped.
  ''' Setting a value that differs only in time leaves the object unchanged.
  ''' </summary>
  Public Property BirthDate() As String
    Get
      Return DOB_.ToShortDateString()
    End Get
    Set(ByVal Value As String)
      If DOB_.ToShortDateString() <> CDate(Value).ToShortDateString() Then
        MarkDirty = True
        DOB_ = CDate(CDate(Value).ToShortDateString())
      End If
    End Set
  End Property

  Public Property BirthDateExists() As Boolean
    Get
      Dim strDOB As String = DOB_.ToShortDateString()
      Dim DateNull As Date = Nothing
      ' Existence is judged from DOB_ alone. The date counts as present when its short form
      ' differs from that of the default Date (1/1/0001).
      If strDOB = DateNull.ToShortDateString() Then
        Return False
      Else
        Return True
      End If
    End Get
    Set(ByVal Value As Boolean)
      If DOBExists_ <> Value Then
        MarkDirty = True
        DOBExists_ = Value
      End If

      ' Setting False resets the birth date to the default Date, which makes the getter return
      ' False. Setting True leaves DOB_ as it is.
      If DOBExists_ = False Then
        Dim DateNull As Date = Nothing
        BirthDate = DateNull.ToShortDateString()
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
  ''' Order matters: the base attributes, this class's attributes and the subclass's extra
  ''' attributes are all written while CompName is open. The birth address and the "E1"/"E2"
  ''' employer elements follow, and the end element closes CompName.
  ''' </summary>
  Protected Sub Save(ByVal CompName As String)
    With Manager_.TextWriter
      .WriteStartElement(CompName)
      SaveAtributes(Manager_)
      .WriteAttributeString("mi", MiddleInitial)
      .WriteAttributeString("phone2", Phone2)
      .WriteAttributeString("cellphone", CellPhone)
      .WriteAttributeString("Notes", Notes)
      .WriteAttributeString("dob", BirthDate)
      .WriteAttributeString("Locality", CStr(Locality))
      .WriteAttributeString("County", County)
      .WriteAttributeString("ssn", SSN)
      SaveAdditionalAttribs()
      BirthAddressBO_.Save(Manager_, "birthAddress")
      Employer1.Save("E1")
      Employer2.Save("E2")
      .WriteEndElement()
    End With
  End Sub

  ''' <summary>
  ''' Forwards every dirty mark to the CaseManager, so the case as a whole records the edit.
  ''' </summary>
  Protected Overrides WriteOnly Property MarkDirty() As Boolean
    Set(ByVal Value As Boolean)
      Manager_.MarkDirty = Value
    End Set
  End Property

  ''' <summary>
  ''' Turns any change to the birth address into a dirty mark on the case.
  ''' </summary>
  Private Sub BirthAddressBO__DataChanged() Handles BirthAddressBO_.DataChanged
    MarkDirty = True
  End Sub

  ''' <summary>
  ''' The Name1 change event is held back while the manager is loading data. The GeneralInfoBO
  ''' notification and PropertyChanged still run during loading.
  ''' </summary>
  Protected Overrides Sub OnName1Changed()
    If Not Manager_.LoadingData Then
      RaiseName1ChangedEvent()
    End If
    Manager_.GeneralInfoBO.PetitionerChanges()
    RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Name1"))
  End Sub

  Protected Overrides Sub OnName2Changed()
    If Not Manager_.LoadingData Then
      RaiseName2ChangedEvent()
    End If
    Manager_.GeneralInfoBO.PetitionerChanges()
    RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Name2"))
  End Sub

''' <summary>
''' Tags "E1" and "E2" are passed on to the matching employer with an empty sub-object name. Any
''' other sub-object name is matched on FieldName here, and unknown names fall back to
''' GetBaseFieldData. "VBirthAddress" gives the line-broken form and "HBirthAddress" the
''' comma-joined form of the birth address.
''' </summary>
Default Friend Overrides ReadOnly Property GetFieldData( _
 ByVal SubObjName1 As String, _
 ByVal FieldName As String _
) As String
    Get
      Dim fldData As String = Nothing
      Select Case SubObjName1
        Case "E1" : fldData = Emp1.GetFieldData("", FieldName)
        Case "E2" : fldData = Emp2.GetFieldData("", FieldName)
        Case Else
          Select Case FieldName
            Case "Notes_Label"
              If Notes.Trim().Length > 0 Then
                ' The notes label is shown only when the notes are non-blank, with the trimmed
                ' notes on the line after it.
                fldData = GetNotesLblValue & vbCrLf & Notes.Trim()
              Else
                fldData = ""
              End If
            Case "Name"
              fldData = Common.GetFullName(Name1, MiddleInitial, Name2)
            Case "County"
              fldData = County
            Case "ssn"
              fldData = Common.GetSSNFormat(SSN)
            Case "dob"
              If BirthDateExists Then
                fldData = BirthDate
              Else
                fldData = ""
              End If
            Case "VBirthAddress"
              fldData = BirthAddressBO_(Common.AddressCombinedType.Value_0)
            Case "HBirthAddress"
              fldData = BirthAddressBO_(Common.AddressCombinedType.Value_2)
            Case "BirthState"
              fldData = BirthAddressBO_.State
            Case Else
              fldData = GetBaseFieldData(FieldName)
          End Select
      End Select

      ' A result of Nothing means no branch knew the tag, and this is reported as an exception.
      ' Empty strings are valid results.
      If fldData Is Nothing Then
        Throw New Exception(FieldName + " Not an valid field tag.")
      End If
      Return fldData
    End Get
  End Property

  Protected MustOverride ReadOnly Property GetNotesLblValue() As String
End Class
