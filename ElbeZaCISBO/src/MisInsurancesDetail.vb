' Holds one miscellaneous insurance entry as an in-memory record whose setters raise a changed
' flag only when a value really differs, so callers can check IsDataChanged after editing and
' clear it themselves after saving. The Address object it owns reports its own edits through its
' DataChanged event, which sets the same flag. The policy expiry date is kept as a Date but read
' and written as short-date strings, and Date.MinValue stands for no date.
Option Strict Off
Option Explicit On

Public Class MisInsurancesDetail

    Private MiscInsuranceID_ As Guid = Guid.Empty
    Private TypeOfMiscIns_ As String = ""
    Private InsuredName_ As String = ""
    Private CompanyName_ As String = ""
    ''' <summary>
    ''' WithEvents lets the handler at the end of the class mark this record changed whenever the
    ''' address reports an edit.
    ''' </summary>
    Private WithEvents AddressBO_ As Address
    Private PolicyNumber_ As String = ""
    Private PolicyExpDt_ As Date = Date.MinValue
    Private PolicyExpDtExists_ As Boolean = False
    Private CoverLimit_ As String = ""
    Private Detail_ As String = ""
    Private mbDataChanged As Boolean = False
    Private mbLoadingData As Boolean = False

    Public Sub New()
        MyBase.New()
        AddressBO_ = New Address
    End Sub

    Public Sub New(ByVal RowID As Guid)
        MyBase.New()

        ' Keeps the given row ID so a stored record can be matched again; the parameterless
        ' constructor leaves it Guid.Empty.
        MiscInsuranceID_ = RowID
        AddressBO_ = New Address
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

    Public Property MiscInsuranceID() As Guid
        Get
            Return MiscInsuranceID_
        End Get
        Friend Set(ByVal Value As Guid)
            MiscInsuranceID_ = Value
        End Set
    End Property

    Public Property TypeOfMiscIns() As String
        Get
            Return TypeOfMiscIns_
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing as equal to an empty string, so assigning
            ' Nothing to an empty field marks nothing changed.
            If TypeOfMiscIns_ <> Value Then
                mbDataChanged = True
                TypeOfMiscIns_ = Value
            End If
        End Set
    End Property

    Public Property InsuredName() As String
        Get
            Return InsuredName_
        End Get
        Set(ByVal Value As String)
            If InsuredName_ <> Value Then
                mbDataChanged = True
                InsuredName_ = Value
            End If
        End Set
    End Property

    Public Property CompanyName() As String
        Get
            Return CompanyName_
        End Get
        Set(ByVal Value As String)
            If CompanyName_ <> Value Then
                mbDataChanged = True
                CompanyName_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Address() As Address
        Get
            Return AddressBO_
        End Get
    End Property

    Public Property PolicyNumber() As String
        Get
            Return PolicyNumber_
        End Get
        Set(ByVal Value As String)
            If PolicyNumber_ <> Value Then
                mbDataChanged = True
                PolicyNumber_ = Value
            End If
        End Set
    End Property

    Public Property PolicyExpDate() As String
        Get
            Return PolicyExpDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Compares only the short-date text, so a value that differs only in time of day is
            ' not a change; CDate throws if Value cannot be read as a date.
            If PolicyExpDt_.ToShortDateString() <> CDate(Value).ToShortDateString Then
                mbDataChanged = True
                ' Round-tripping through ToShortDateString drops the time part, so a value
                ' carrying 14:30 is stored as midnight of that day.
                PolicyExpDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property

    Public Property PolicyExpDateExists() As Boolean
        Get
            ' Derived from the stored date, not from PolicyExpDtExists_: it is True once any date
            ' other than Date.MinValue is set, so setting this property to True alone still reads
            ' back False.
            Return (PolicyExpDt_.ToShortDateString() <> Date.MinValue.ToShortDateString())
        End Get
        Set(ByVal Value As Boolean)
            If PolicyExpDtExists_ <> Value Then
                mbDataChanged = True
                PolicyExpDtExists_ = Value
            End If
            ' Clearing the flag also resets the date to Date.MinValue through PolicyExpDate, which
            ' marks the record changed if a date had been set.
            If PolicyExpDtExists_ = False Then
                Me.PolicyExpDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property CoverLimit() As String
        Get
            Return CoverLimit_
        End Get
        Set(ByVal Value As String)
            If CoverLimit_ <> Value Then
                mbDataChanged = True
                CoverLimit_ = Value
            End If
        End Set
    End Property

    Public Property Detail() As String
        Get
            Return Detail_
        End Get
        Set(ByVal Value As String)
            If Detail_ <> Value Then
                mbDataChanged = True
                Detail_ = Value
            End If
        End Set
    End Property

    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        mbDataChanged = True
    End Sub

End Class
