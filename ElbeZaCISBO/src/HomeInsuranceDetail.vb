' Holds one home insurance record and tracks whether it has been edited. Each setter compares the
' incoming value with the stored one and sets mbDataChanged only on a real change. The three
' Address children report their own edits through DataChanged events, and handlers here fold those
' into the same flag. Limit and umbrella amounts are Object-typed so they can hold DBNull. The
' expiration date is kept as a Date but read and written as a short date string. Nothing in this
' class clears the flag; callers reset it through IsDataChanged.
Imports System.Runtime.Remoting.Messaging

Public Class HomeInsuranceDetail
    Private HomeInsuranceID_ As Guid = System.Guid.Empty
    Private CompanyName_ As String = ""
    Private PolicyNumber_ As String = ""
    ''' <summary>
    ''' Date.MinValue is the "no date" marker; PolicyExpDateExists compares against it.
    ''' </summary>
    Private PolicyExpDt_ As Date = Date.MinValue
    ''' <summary>
    ''' Written by the PolicyExpDateExists setter but never read by its getter, which works out
    ''' existence from PolicyExpDt_ instead.
    ''' </summary>
    Private PolicyExpDtExists_ As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses at the end of the class attach to whichever
    ''' Address instance is assigned here; the same holds for the other two address fields.
    ''' </summary>
    WithEvents AddressBO_ As Address
    ''' <summary>
    ''' The Object-typed limit fields start as Nothing, not DBNull, which matters for the first
    ''' assignment in each setter.
    ''' </summary>
    Private JewelryLimit_ As Object
    Private ContentsLimit_ As Object
    Private LiabilityLimit_ As Object
    Private DwellingLimit_ As Object
    ''' <summary>
    ''' Starts at 3, and the setter accepts any Integer without a range check.
    ''' </summary>
    Private UmbrellaCoverage_ As Integer = 3
    Private UmbrellaCoverageAmount_ As Object
    WithEvents MortgageeAddress_ As Address
    Private MortgageeName_ As String = ""
    WithEvents CoveredResAddress_ As Address
    Private JewelryPolicy_ As Boolean = False
    Private FursPolicy_ As Boolean = False
    Private ArtWorkPolicy_ As Boolean = False
    Private OtherPolicy_ As Boolean = False

    Private mbDataChanged As Boolean = False
    Private mbLoadingData As Boolean = False

    ''' <summary>
    ''' Only stores a flag for callers; no setter in this class reads it, so assignments made while
    ''' it is True still set IsDataChanged.
    ''' </summary>
    Public Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData = Value
        End Set
    End Property

    ''' <summary>
    ''' Becomes True after any property change or child address event; nothing here resets it, so
    ''' callers clear it by assigning False.
    ''' </summary>
    Public Property IsDataChanged() As Boolean
        Get
            Return mbDataChanged
        End Get
        Set(ByVal Value As Boolean)
            mbDataChanged = Value
        End Set
    End Property

    ''' <summary>
    ''' Both constructors must create the three addresses, because the Address properties are
    ''' read-only and hand out these instances; a new record keeps HomeInsuranceID as Guid.Empty.
    ''' </summary>
    Public Sub New()
        AddressBO_ = New Address
        MortgageeAddress_ = New Address
        CoveredResAddress_ = New Address
    End Sub

    ''' <summary>
    ''' Used for an existing row: the same setup as the parameterless constructor plus the row ID.
    ''' </summary>
    Public Sub New(ByVal RowID As Guid)
        HomeInsuranceID_ = RowID
        AddressBO_ = New Address
        MortgageeAddress_ = New Address
        CoveredResAddress_ = New Address
    End Sub

    ''' <summary>
    ''' The setter is Friend, so only code in this assembly can reassign the ID, and doing so does
    ''' not mark the record changed.
    ''' </summary>
    Public Property HomeInsuranceID() As Guid
        Get
            Return HomeInsuranceID_
        End Get
        Friend Set(ByVal Value As Guid)
            HomeInsuranceID_ = Value
        End Set
    End Property

    Public Property CompanyName() As String
        Get
            Return CompanyName_
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing and an empty string as equal, so assigning
            ' Nothing over the initial empty value is not counted as a change and the field stays
            ' empty.
            If CompanyName_ <> Value Then
                mbDataChanged = True
                CompanyName_ = Value
            End If
        End Set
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

    Public Property JewelryLimit() As Object
        Get
            Return JewelryLimit_
        End Get
        Set(ByVal Value As Object)
            ' DBNull clears the limit. The field starts as Nothing rather than DBNull, so the
            ' first DBNull assignment on a new object still sets mbDataChanged.
            If Value Is System.DBNull.Value Then
                If JewelryLimit_ Is DBNull.Value Then
                    ' No change so return
                    Exit Property
                Else
                    JewelryLimit_ = Value
                    mbDataChanged = True
                End If
            Else
                ' Any value that is neither DBNull nor numeric is rejected before the stored value
                ' is touched; IsNumeric also accepts numeric strings, which are stored as given.
                If Not IsNumeric(Value) Then
                    Throw New System.Exception("Value must be numeric.")
                Else
                    ' An empty field is handled first so that it always counts as a change.
                    ' Without this branch, a stored Nothing would compare equal to 0 under the
                    ' late-bound <>, and a first assignment of 0 would go unrecorded.
                    If JewelryLimit_ Is DBNull.Value OrElse JewelryLimit_ Is Nothing Then
                        JewelryLimit_ = Value
                        mbDataChanged = True
                    ElseIf JewelryLimit_ <> Value Then
                        JewelryLimit_ = Value
                        mbDataChanged = True
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as JewelryLimit: DBNull clears it, any other value must be numeric, and an empty
    ''' field always counts as changed.
    ''' </summary>
    Public Property ContentsLimit() As Object
        Get
            Return ContentsLimit_
        End Get
        Set(ByVal Value As Object)
            If Value Is System.DBNull.Value Then
                If ContentsLimit_ Is DBNull.Value Then
                    ' No change so return
                    Exit Property
                Else
                    ContentsLimit_ = Value
                    mbDataChanged = True
                End If
            Else
                If Not IsNumeric(Value) Then
                    Throw New System.Exception("Value must be numeric.")
                Else
                    If ContentsLimit_ Is DBNull.Value OrElse ContentsLimit_ Is Nothing Then
                        ContentsLimit_ = Value
                        mbDataChanged = True
                    ElseIf ContentsLimit_ <> Value Then
                        ContentsLimit_ = Value
                        mbDataChanged = True
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same DBNull and numeric rules as the other limit properties.
    ''' </summary>
    Public Property LiabilityLimit() As Object
        Get
            Return LiabilityLimit_
        End Get
        Set(ByVal Value As Object)
            If Value Is System.DBNull.Value Then
                If LiabilityLimit_ Is DBNull.Value Then
                    ' No change so return
                    Exit Property
                Else
                    LiabilityLimit_ = Value
                    mbDataChanged = True
                End If
            Else
                If Not IsNumeric(Value) Then
                    Throw New System.Exception("Value must be numeric.")
                Else
                    If LiabilityLimit_ Is DBNull.Value OrElse LiabilityLimit_ Is Nothing Then
                        LiabilityLimit_ = Value
                        mbDataChanged = True
                    ElseIf LiabilityLimit_ <> Value Then
                        LiabilityLimit_ = Value
                        mbDataChanged = True
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same DBNull and numeric rules as the other limit properties.
    ''' </summary>
    Public Property DwellingLimit() As Object
        Get
            Return DwellingLimit_
        End Get
        Set(ByVal Value As Object)
            If Value Is System.DBNull.Value Then
                If DwellingLimit_ Is DBNull.Value Then
                    ' No change so return
                    Exit Property
                Else
                    DwellingLimit_ = Value
                    mbDataChanged = True
                End If
            Else
                If Not IsNumeric(Value) Then
                    Throw New System.Exception("Value must be numeric.")
                Else
                    If DwellingLimit_ Is DBNull.Value OrElse DwellingLimit_ Is Nothing Then
                        DwellingLimit_ = Value
                        mbDataChanged = True
                    ElseIf DwellingLimit_ <> Value Then
                        DwellingLimit_ = Value
                        mbDataChanged = True
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' A plain Integer, so there is no DBNull handling; only the inequality check decides whether
    ''' the record is marked changed.
    ''' </summary>
    Public Property UmbrellaCoverage() As Integer
        Get
            Return UmbrellaCoverage_
        End Get
        Set(ByVal Value As Integer)
            If UmbrellaCoverage_ <> Value Then
                mbDataChanged = True
                UmbrellaCoverage_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same DBNull and numeric rules as the limits and is set independently of
    ''' UmbrellaCoverage.
    ''' </summary>
    Public Property UmbrellaCoverageAmount() As Object
        Get
            Return UmbrellaCoverageAmount_
        End Get
        Set(ByVal Value As Object)
            If Value Is System.DBNull.Value Then
                If UmbrellaCoverageAmount_ Is DBNull.Value Then
                    ' No change so return
                    Exit Property
                Else
                    UmbrellaCoverageAmount_ = Value
                    mbDataChanged = True
                End If
            Else
                If Not IsNumeric(Value) Then
                    Throw New System.Exception("Value must be numeric.")
                Else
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

    ''' <summary>
    ''' Read-only so the instance the change handler is attached to cannot be replaced; edits made
    ''' to it reach this record's flag only through its DataChanged event.
    ''' </summary>
    Public ReadOnly Property Address() As Address
        Get
            Return AddressBO_
        End Get
    End Property

    Public ReadOnly Property MortgageeAddress() As Address
        Get
            Return MortgageeAddress_
        End Get
    End Property

    Public ReadOnly Property CoveredResAddress() As Address
        Get
            Return CoveredResAddress_
        End Get
    End Property

    Public Property MortgageeName() As String
        Get
            Return MortgageeName_
        End Get
        Set(ByVal Value As String)
            If MortgageeName_ <> Value Then
                mbDataChanged = True
                MortgageeName_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Exposed as text: reading returns the short date form, so an unset date reads as the short
    ''' string of Date.MinValue, not as an empty string.
    ''' </summary>
    Public Property PolicyExpDate() As String
        Get
            Return PolicyExpDt_.ToShortDateString()
        End Get

        Set(ByVal Value As String)
            ' CType parses the string with the current culture and throws on text it cannot parse.
            ' Comparing short date strings ignores the time of day, and the round trip through
            ' ToShortDateString stores the date at midnight, so any time part is dropped.
            If PolicyExpDt_.ToShortDateString() <> CType(Value, Date).ToShortDateString() Then
                mbDataChanged = True
                PolicyExpDt_ = CType(CType(Value, Date).ToShortDateString(), Date)
            End If
        End Set
    End Property

    Public Property PolicyExpDateExists() As Boolean
        Get
            ' Derived from the stored date, not from PolicyExpDtExists_: it is True exactly when a
            ' date other than Date.MinValue has been set.
            Return (PolicyExpDt_.ToShortDateString() <> Date.MinValue.ToShortDateString())
        End Get

        Set(ByVal Value As Boolean)
            ' Setting True only records the flag; the getter stays False until a date is assigned
            ' through PolicyExpDate.
            If PolicyExpDtExists_ <> Value Then
                mbDataChanged = True
                PolicyExpDtExists_ = Value
            End If

            ' Clearing goes through the PolicyExpDate setter, which marks a change only if a real
            ' date was stored. For example, with no date set, assigning False changes nothing
            ' unless the flag itself was True.
            If PolicyExpDtExists_ = False Then
                PolicyExpDate = Date.MinValue.ToShortDateString()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The jewelry, art work, furs and other flags are independent booleans, each using the same
    ''' change check.
    ''' </summary>
    Public Property JewelryPolicy() As Boolean
        Get
            Return JewelryPolicy_
        End Get
        Set(ByVal Value As Boolean)
            If JewelryPolicy_ <> Value Then
                mbDataChanged = True
                JewelryPolicy_ = Value
            End If
        End Set
    End Property


    Public Property ArtWorkPolicy() As Boolean
        Get
            Return ArtWorkPolicy_
        End Get
        Set(ByVal Value As Boolean)
            If ArtWorkPolicy_ <> Value Then
                mbDataChanged = True
                ArtWorkPolicy_ = Value
            End If
        End Set
    End Property

    Public Property FursPolicy() As Boolean
        Get
            Return FursPolicy_
        End Get
        Set(ByVal Value As Boolean)
            If FursPolicy_ <> Value Then
                mbDataChanged = True
                FursPolicy_ = Value
            End If
        End Set
    End Property

    Public Property OtherPolicy() As Boolean
        Get
            Return OtherPolicy_
        End Get
        Set(ByVal Value As Boolean)
            If OtherPolicy_ <> Value Then
                mbDataChanged = True
                OtherPolicy_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Child address edits mark this record changed even when none of its own fields moved; all
    ''' three handlers do the same thing.
    ''' </summary>
    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        mbDataChanged = True
    End Sub

    Private Sub MortgageeAddress__DataChanged() Handles MortgageeAddress_.DataChanged
        mbDataChanged = True
    End Sub

    Private Sub CoveredResAddress__DataChanged() Handles CoveredResAddress_.DataChanged
        mbDataChanged = True
    End Sub
End Class
