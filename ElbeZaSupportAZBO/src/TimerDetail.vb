''' <summary>
''' Holds one timer log entry as separate values: id, user name, description, time spent and a date,
''' plus a flag that records any real change. Each setter sets mbDataChanged only when the new value
''' differs, and TimerDate compares at day precision and drops any time of day. A string that CDate
''' cannot parse raises an exception. Clearing TimerDateExists stores Date.MinValue, and the getter
''' reports existence by comparing the date with that value. Setting the flag back to True leaves
''' the date at MinValue, so the getter still returns False until a date is assigned. TimerID has a
''' Friend setter, which Timer.SaveToCache uses after creating a row.
''' </summary>
Public Class TimerDetail
    ' Member data local to this object
    Private TimerID_ As Guid = Guid.Empty
    Private UserName_ As String = ""
    Private Description_ As String = ""
    Private TimeSpent_ As Double = 0
    Private TimerDt_ As Date = Date.Today
    Private TimerDtExists_ As Boolean = True

    Private mbDataChanged As Boolean = False
    Private mbLoadingData As Boolean = False

    ' Manager_ is intented to hold the Parent object for communication between BOs
    Private Manager_ As CaseManager

    Public Event UserNeedRefresh()

    Public Sub New(ByVal Manager As CaseManager)
        ' Copy the manager object pointer, so that it can be used
        ' for communication with other related BOs
        Manager_ = Manager
    End Sub

    Public Sub New(ByVal Manager As CaseManager, ByVal RowID As Guid)
        ' Copy the row identifier and the manager object pointer
        TimerID_ = RowID

        Manager_ = Manager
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

    Public Property TimerID() As Guid
        Get
            Return TimerID_
        End Get
        Friend Set(ByVal Value As Guid)
            TimerID_ = Value
        End Set
    End Property

    Public Property TimerDate() As String
        Get
            Return TimerDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If TimerDt_.ToShortDateString() <> CDate(Value).ToShortDateString Then
                mbDataChanged = True
                TimerDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property

    Public Property TimerDateExists() As Boolean
        Get
            Return If(TimerDt_.ToShortDateString() = Date.MinValue.ToShortDateString, False, True)
        End Get
        Set(ByVal Value As Boolean)
            If TimerDtExists_ <> Value Then
                mbDataChanged = True
                TimerDtExists_ = Value
            End If
            If Not TimerDtExists_ Then
                TimerDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return UserName_
        End Get
        Set(ByVal Value As String)
            If UserName_ <> Value Then
                mbDataChanged = True
                UserName_ = Value
            End If
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Description_
        End Get
        Set(ByVal Value As String)
            If Description_ <> Value Then
                mbDataChanged = True
                Description_ = Value
            End If
        End Set
    End Property

    Public Property TimeSpent() As Double
        Get
            Return TimeSpent_
        End Get
        Set(ByVal Value As Double)
            If TimeSpent_ <> Value Then
                mbDataChanged = True
                TimeSpent_ = Value
            End If
        End Set
    End Property

End Class
