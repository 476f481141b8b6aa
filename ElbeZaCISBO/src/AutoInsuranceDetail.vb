' Holds one auto insurance record in memory as plain fields behind properties, and tracks whether
' anything was edited. Each setter compares the incoming value with the stored one and sets
' mbDataChanged only on a real change, so assigning the same value leaves IsDataChanged False. The
' two owned Address objects report their own edits through DataChanged events, which feed the same
' flag. Callers read IsDataChanged to decide whether to save, and they reset it themselves, since
' nothing here clears it.
#Region "Auto Insurance Detail structure"
Public Class AutoInsuranceDetail
    Private AutoInsuranceID_ As Guid = Guid.Empty
    Private InsuredName_ As String = ""
    Private CompanyName_ As String = ""
    Private PolicyNumber_ As String = ""
    ''' <summary>
    ''' Date.MinValue serves as the no-date marker; PolicyExpDateExists compares against it.
    ''' </summary>
    Private PolicyExpDt_ As Date = Date.MinValue
    Private PolicyExpDtExists_ As Boolean = False
    ''' <summary>
    ''' WithEvents lets AddressBO__DataChanged below catch edits made directly on the address
    ''' object, which would otherwise not reach the dirty flag.
    ''' </summary>
    Private WithEvents AddressBO_ As New Address
    Private VehicleMake_ As String = ""
    Private VehicleModel_ As String = ""
    Private VehicleYear_ As String = ""
    Private UmbrellaCoverage_ As Int32 = 3
    ''' <summary>
    ''' Declared without a type, so it is an Object that starts as Nothing and may later hold DBNull
    ''' or a numeric value; the setter relies on this to tell unset from null.
    ''' </summary>
    Private UmbrellaCoverageAmount_
    Private LawsuitThreshold_ As Int32 = 1
    Private UseOfVehicle_ As Int32 = 1
    Private CoverageLimit_ As String = ""
    Private Drivers_ As String = ""
    Private LienHolderName_ As String = ""
    Private WithEvents LienHolderAddress_ As New Address

    ''' <summary>
    ''' Set by every setter that changes a value and by both address handlers; only the
    ''' IsDataChanged setter can clear it.
    ''' </summary>
    Private mbDataChanged As Boolean = False
    Private mbLoadingData As Boolean = False
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Loading an existing record passes its key here; the parameterless constructor leaves the ID
    ''' as Guid.Empty.
    ''' </summary>
    Public Sub New(ByVal RowID As Guid)
        MyBase.New()
        AutoInsuranceID_ = RowID
    End Sub
    Public Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData = Value
        End Set
    End Property
    Public Property IsDataChanged() As Boolean
        Get
            Return mbDataChanged
        End Get
        Set(ByVal Value As Boolean)
            mbDataChanged = Value
        End Set
    End Property

    Public Property AutoInsuranceID() As Guid
        Get
            Return AutoInsuranceID_
        End Get
        Friend Set(ByVal Value As Guid)
            AutoInsuranceID_ = Value
        End Set
    End Property
    Public Property InsuredName() As String
        Get
            Return InsuredName_
        End Get
        Set(ByVal Value As String)
            ' Equal values exit early so that reloading identical data does not mark the record
            ' dirty; the same guard repeats in the other setters.
            If InsuredName_ = Value Then Exit Property
            mbDataChanged = True
            InsuredName_ = Value
        End Set
    End Property
    Public Property CompanyName() As String
        Get
            Return CompanyName_
        End Get
        Set(ByVal Value As String)
            If CompanyName_ = Value Then Exit Property
            mbDataChanged = True
            CompanyName_ = Value
        End Set
    End Property
    Public Property PolicyNumber() As String
        Get
            Return PolicyNumber_
        End Get
        Set(ByVal Value As String)
            If PolicyNumber_ = Value Then Exit Property
            mbDataChanged = True
            PolicyNumber_ = Value
        End Set
    End Property
    Public Property VehicleMake() As String
        Get
            Return VehicleMake_
        End Get
        Set(ByVal Value As String)
            If VehicleMake_ = Value Then Exit Property
            mbDataChanged = True
            VehicleMake_ = Value
        End Set
    End Property
    Public Property VehicleModel() As String
        Get
            Return VehicleModel_
        End Get
        Set(ByVal Value As String)
            If VehicleModel_ = Value Then Exit Property
            mbDataChanged = True
            VehicleModel_ = Value
        End Set
    End Property
    Public Property VehicleYear() As String
        Get
            Return VehicleYear_
        End Get
        Set(ByVal Value As String)
            If VehicleYear_ = Value Then Exit Property
            mbDataChanged = True
            VehicleYear_ = Value
        End Set
    End Property
    Public Property UmbrellaCoverage() As Int32
        Get
            Return UmbrellaCoverage_
        End Get
        Set(ByVal Value As Int32)
            If UmbrellaCoverage_ = Value Then Exit Property
            mbDataChanged = True
            UmbrellaCoverage_ = Value
        End Set
    End Property
    Public Property UmbrellaCoverageAmount()
        Get
            Return UmbrellaCoverageAmount_
        End Get
        Set(ByVal Value)
            ' DBNull clears the amount; going from Nothing or a number to DBNull counts as a
            ' change, while DBNull to DBNull does nothing.
            If TypeOf Value Is DBNull Then
                If UmbrellaCoverageAmount_ Is DBNull.Value Then
                    'do nothing
                Else
                    UmbrellaCoverageAmount_ = Value
                    mbDataChanged = True
                End If
            Else
                ' Anything IsNumeric rejects, such as "abc", throws before the field is touched,
                ' so the stored value stays as it was.
                If Not IsNumeric(Value) Then
                    Throw New System.Exception("Value must be numeric.")
                Else
                    ' The first numeric value after Nothing or DBNull always marks the record
                    ' dirty; the <> comparison is reached only when a value is already stored.
                    If UmbrellaCoverageAmount_ Is DBNull.Value OrElse UmbrellaCoverageAmount_ Is Nothing Then
                        UmbrellaCoverageAmount_ = Value
                        mbDataChanged = True
                    ElseIf UmbrellaCoverageAmount_ <> Value Then
                        UmbrellaCoverageAmount_ = Value
                        mbDataChanged = True
                    End If
                End If
            End If
        End Set
    End Property
    Public Property LawsuitThreshold() As Int32
        Get
            Return LawsuitThreshold_
        End Get
        Set(ByVal Value As Int32)
            If LawsuitThreshold_ = Value Then Exit Property
            mbDataChanged = True
            LawsuitThreshold_ = Value
        End Set
    End Property
    Public Property UseOfVehicle() As Int32
        Get
            Return UseOfVehicle_
        End Get
        Set(ByVal Value As Int32)
            If UseOfVehicle_ = Value Then Exit Property
            mbDataChanged = True
            UseOfVehicle_ = Value
        End Set
    End Property
    ''' <summary>
    ''' Read-only, so the same Address instance stays attached to its WithEvents handler; callers
    ''' edit its members instead of replacing it.
    ''' </summary>
    Public ReadOnly Property Address() As Address
        Get
            Return AddressBO_
        End Get
    End Property
    Public ReadOnly Property LienHolderAddress() As Address
        Get
            Return LienHolderAddress_
        End Get
    End Property
    Public Property LienHolderName() As String
        Get
            Return LienHolderName_
        End Get
        Set(ByVal Value As String)
            If LienHolderName_ = Value Then Exit Property
            mbDataChanged = True
            LienHolderName_ = Value
        End Set
    End Property
    Public Property CoverageLimit() As String
        Get
            Return CoverageLimit_
        End Get
        Set(ByVal Value As String)
            If CoverageLimit_ = Value Then Exit Property
            mbDataChanged = True
            CoverageLimit_ = Value
        End Set
    End Property
    Public Property Drivers() As String
        Get
            Return Drivers_
        End Get
        Set(ByVal Value As String)
            If Drivers_ = Value Then Exit Property
            mbDataChanged = True
            Drivers_ = Value
        End Set
    End Property
    Public Property PolicyExpDate() As String
        Get
            ' Returns short date text, so an unset date comes back as the short form of
            ' Date.MinValue rather than an empty string.
            Return PolicyExpDt_.ToShortDateString()
        End Get
        Set(ByVal Value As String)
            ' Both sides are compared as short date strings, so a new value on the same day with a
            ' different time of day counts as unchanged; text CDate cannot parse throws before any
            ' state changes.
            If PolicyExpDt_.ToShortDateString = CDate(Value).ToShortDateString() Then Exit Property
            mbDataChanged = True
            ' The round trip through ToShortDateString drops the time portion, so a value that
            ' carries a time is stored as midnight of that day.
            PolicyExpDt_ = CDate(CDate(Value).ToShortDateString())
        End Set
    End Property
    Public Property PolicyExpDateExists() As Boolean
        Get
            ' Derived from the stored date, not from PolicyExpDtExists_, so it turns True as soon
            ' as a real date is set and back to False when the date is reset.
            Return Not (PolicyExpDt_.ToShortDateString() = DateTime.MinValue.ToShortDateString())
        End Get
        Set(ByVal Value As Boolean)
            If PolicyExpDtExists_ <> Value Then
                mbDataChanged = True
                PolicyExpDtExists_ = Value
            End If

            ' Clearing the flag also resets the date to Date.MinValue through the PolicyExpDate
            ' setter, which marks the record dirty only if a date was present; setting True alone
            ' changes no date, so the getter keeps returning False until a date is assigned.
            If PolicyExpDtExists_ = False Then Me.PolicyExpDate = DateTime.MinValue.ToShortDateString()
        End Set
    End Property
    ''' <summary>
    ''' Raised by the Address object itself, so any edit to either address counts as a change to
    ''' this record.
    ''' </summary>
    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        mbDataChanged = True
    End Sub
    Private Sub LienHolderAddress__DataChanged() Handles LienHolderAddress_.DataChanged
        mbDataChanged = True
    End Sub

End Class
#End Region
