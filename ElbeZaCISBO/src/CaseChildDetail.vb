' Holds the editable details of one child on a case and tracks whether any of them changed. Each
' setter stores a value only when it differs from the current one and then raises the change flag;
' DataChanged events from the owned Address object raise it too. When ResideWith changes outside
' loading and the party is Child, the address is overwritten from the case manager's defendant or
' plaintiff address, or blanked, and UserNeedRefresh fires. Setting LoadingData while filling
' values keeps residence changes from copying addresses.
Imports ElbeZa.CIS.Common
Imports System.Data.SqlClient

Public Class CaseChildDetail
    Private ChildID_ As Guid = Nothing
    Private FirstName_ As String = ""
    Private MidInitial_ As String = ""
    Private LastName_ As String = ""
    Private Sex_ As Integer = 0
    Private Race_ As String = ""
    Private PlaceOfBirth_ As String = ""
    Private ssn_ As String = ""
    Private BirthDt_ As DateTime = Nothing
    Private BirthDtExists_ As Boolean = False
    Private ResideWith_ As String = ""
    ''' <summary>
    ''' Declared WithEvents so the handler below can mark this detail changed when the address
    ''' object reports its own edits.
    ''' </summary>
    WithEvents AddressBO_ As Address
    Private mbDataChanged As Boolean = False
    ''' <summary>
    ''' Only gates the address copy in ResideWith; setters still raise mbDataChanged during loading,
    ''' so callers must reset IsDataChanged afterwards.
    ''' </summary>
    Private mbLoadingData As Boolean = False
    Private Manager_ As CaseManager
    Private Party_ As ChildParty

    Public Event UserNeedRefresh As EventHandler
    Public Sub New(ByVal Manager As CaseManager, ByVal Party As ChildParty)
        AddressBO_ = New Address
        Manager_ = Manager
        Party_ = Party
    End Sub
    ''' <summary>
    ''' Use this overload for an existing row; the other constructor leaves ChildID_ at Guid.Empty.
    ''' </summary>
    Public Sub New(ByVal Manager As CaseManager, ByVal RowID As Guid, ByVal Party As ChildParty)
        ChildID_ = RowID
        AddressBO_ = New Address
        Manager_ = Manager
        Party_ = Party
    End Sub
    Public Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal value As Boolean)
            mbLoadingData = value
        End Set
    End Property
    Public Property IsDataChanged() As Boolean
        Get
            Return mbDataChanged
        End Get
        Set(ByVal value As Boolean)
            mbDataChanged = value
        End Set
    End Property
    Public Property ChildID() As Guid
        Get
            Return ChildID_
        End Get
        Friend Set(ByVal value As Guid)
            ChildID_ = value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return FirstName_
        End Get
        Set(ByVal value As String)
            If FirstName_ <> value Then
                mbDataChanged = True
                FirstName_ = value
            End If
        End Set
    End Property

    Public Property MidInitial() As String
        Get
            Return MidInitial_
        End Get
        Set(ByVal value As String)
            If MidInitial_ <> value Then
                mbDataChanged = True
                MidInitial_ = value
            End If
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return LastName_
        End Get
        Set(ByVal value As String)
            If LastName_ <> value Then
                mbDataChanged = True
                LastName_ = value
            End If
        End Set
    End Property

    Public Property ResideWith() As String
        Get
            Return ResideWith_
        End Get
        Set(ByVal value As String)
            If ResideWith_ <> value Then
                mbDataChanged = True
                ResideWith_ = value
                ' Address copying runs only for the Child party and outside loading, so a loaded
                ' ResideWith value leaves the stored address untouched.
                If LoadingData = False AndAlso Party_ = ChildParty.Child Then
                    UpdateAddress()
                    mbDataChanged = True
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The date is exposed and compared as a short-date string, so any time part is dropped. For
    ''' example, in a month/day culture, setting "3/5/2010 14:30" stores midnight of that day, and a
    ''' later "3/5/2010" counts as no change. CDate throws on text it cannot parse.
    ''' </summary>
    Public Property BirthDate() As String
        Get
            Return BirthDt_.ToShortDateString
        End Get
        Set(ByVal value As String)
            If BirthDt_.ToShortDateString <> CDate(value).ToShortDateString Then
                mbDataChanged = True
                BirthDt_ = CDate(CDate(value).ToShortDateString)
            End If
        End Set
    End Property

    Public Property BirthDateExists() As Boolean
        Get
            ' The getter ignores BirthDtExists_ and reports True whenever the stored date is not
            ' Date.MinValue.
            Return BirthDt_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal value As Boolean)
            If BirthDtExists_ <> value Then
                mbDataChanged = True
                BirthDtExists_ = value
            End If
            ' Clearing the flag resets the date to Date.MinValue through the BirthDate setter,
            ' which marks a change only if the date was different.
            If BirthDtExists_ = False Then
                BirthDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property
    Public ReadOnly Property Address() As Address
        Get
            Return AddressBO_
        End Get
    End Property

    Public Property Sex() As Integer
        Get
            Return Sex_
        End Get
        Set(ByVal value As Integer)
            If Sex_ <> value Then
                mbDataChanged = True
                Sex_ = value
            End If
        End Set
    End Property

    Public Property Race() As String
        Get
            Return Race_
        End Get
        Set(ByVal value As String)
            If Race_ <> value Then
                mbDataChanged = True
                Race_ = value
            End If
        End Set
    End Property
    Public Property PlaceOfBirth() As String
        Get
            Return PlaceOfBirth_
        End Get
        Set(ByVal value As String)
            If PlaceOfBirth_ <> value Then
                mbDataChanged = True
                PlaceOfBirth_ = value
            End If
        End Set
    End Property
    Public Property SSN() As String
        Get
            Return ssn_
        End Get
        Set(ByVal value As String)
            If ssn_ <> value Then
                mbDataChanged = True
                ssn_ = value
            End If
        End Set
    End Property

    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        mbDataChanged = True
    End Sub


    Private Sub UpdateAddress()
        ' ResideWith is matched against the enum member names as strings. Any other value,
        ' including an empty string, copies the fields of a new Address, so the child's address is
        ' reset.
        Select Case ResideWith
            Case ChildResidesWith.Defendant.ToString
                CopyAddress(Address, Manager_.DefendantInfoBO.Address)
            Case ChildResidesWith.Plaintiff.ToString
                CopyAddress(Address, Manager_.PlaintiffInfoBO.Address)
            Case Else
                CopyAddress(Address, New Address)
        End Select
        ' Both sender and arguments are Nothing, so handlers cannot rely on either.
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Copying field by field keeps the same Address instance, so the WithEvents hookup stays in
    ''' place. Only these five fields are transferred.
    ''' </summary>
    Private Sub CopyAddress(ByVal DestAddress As Address, ByVal SourceAddress As Address)
        DestAddress.Address1 = SourceAddress.Address1
        DestAddress.Address2 = SourceAddress.Address2
        DestAddress.City = SourceAddress.City
        DestAddress.State = SourceAddress.State
        DestAddress.Zip = SourceAddress.Zip
    End Sub


End Class
