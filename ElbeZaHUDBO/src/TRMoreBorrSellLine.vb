''' <summary>
''' Holds one extra last and first name pair, keyed by a row Guid, with a change flag. The name
''' setters set the flag only when the value actually differs. LoadingData is a plain flag that
''' nothing shown here consults.
''' </summary>
Public Class TRMoreBorrSellLine

#Region "Private Members"
    ''' <summary>
    ''' The parameterless constructor leaves RowID_ as Guid.Empty until the Friend setter assigns
    ''' it.
    ''' </summary>
    Private RowID_ As Guid = Guid.Empty
    Private LName_ As String = ""
    Private FName_ As String = ""
#End Region

#Region "Construtor"
    Public Sub New()
        MyBase.New()
    End Sub
    Sub New(ByVal RowID As Guid)
        RowID_ = RowID
    End Sub
#End Region

#Region "Internal Methods"


#End Region

#Region "Public Methods"

#End Region

#Region "Private Methods"

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' The class never clears this flag itself; callers reset it through IsDataChanged, for example
    ''' after saving.
    ''' </summary>
    Private mbDataChanged As Boolean = False
    Private mbLoadingData As Boolean = False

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
    Public Property RowID() As Guid
        Get
            Return RowID_
        End Get
        Friend Set(ByVal Value As Guid)
            RowID_ = Value
        End Set
    End Property

    Public Property LName() As String
        Get
            Return LName_
        End Get
        Set(ByVal Value As String)
            ' Assigning the same name again leaves the flag untouched. VB treats Nothing as "", so
            ' assigning Nothing to an empty name is also ignored.
            If LName_ <> Value Then
                mbDataChanged = True
                LName_ = Value
            End If
        End Set
    End Property
    Public Property FName() As String
        Get
            Return FName_
        End Get
        Set(ByVal Value As String)
            If FName_ <> Value Then
                mbDataChanged = True
                FName_ = Value
            End If
        End Set
    End Property

#End Region


End Class
