''' <summary>
''' Holds a postal address as four strings and raises OnDataChanged whenever a setter receives a
''' value different from the stored one. Each setter raises the event before storing the new value,
''' so a handler that reads the property back still sees the old value. The length constants are
''' published for callers and are not checked by these setters.
''' </summary>
Public Class Address
    Public Const STREET_MAX_LEN As Integer = 40
    Public Const CITY_MAX_LEN As Integer = 40
    Public Const STATE_MAX_LEN As Integer = 2
    Public Const ZIP_MIN_LEN As Integer = 5
    Public Const ZIP_MAX_LEN As Integer = 9

    Friend Const c_Street As String = "street"
    Friend Const c_City As String = "city"
    Friend Const c_State As String = "state"
    Friend Const c_Zip As String = "zip"

    Public Event OnDataChanged()

    Private StreetAddress_ As String = ""
    Private City_ As String = ""
    Private State_ As String = ""
    Private Zip_ As String = ""

    ''' <summary>
    ''' Friend constructor, so only code in this assembly creates addresses, and each starts with
    ''' all four fields empty.
    ''' </summary>
    Friend Sub New()
    End Sub

    ''' <summary>
    ''' The assigned value is ignored; any assignment only raises OnDataChanged.
    ''' </summary>
    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal value As Boolean)
            RaiseEvent OnDataChanged()
        End Set
    End Property

    Public Property StreetAddress() As String
        Get
            Return StreetAddress_
        End Get
        Set(ByVal value As String)
            ' VB string <> treats Nothing and "" as equal, so setting Nothing over an empty street
            ' raises no event; the same holds for the other three setters.
            If StreetAddress_ <> value Then
                DataChanged = True
                StreetAddress_ = value
            End If
        End Set
    End Property

    Public Property City() As String
        Get
            Return City_
        End Get
        Set(ByVal value As String)
            If City_ <> value Then
                DataChanged = True
                City_ = value
            End If
        End Set
    End Property

    Public Property State() As String
        Get
            Return State_
        End Get
        Set(ByVal value As String)
            If State_ <> value Then
                DataChanged = True
                State_ = value
            End If
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return Zip_
        End Get
        Set(ByVal value As String)
            If Zip_ <> value Then
                DataChanged = True
                Zip_ = value
            End If
        End Set
    End Property

End Class
