Imports ElbeZa.HUD.BO.WebSrvcRelTrack
Imports ElbeZa.EncryptDecrypt

''' <summary>
''' Holds the filer, order info and lien tracks of one Purchase and sends them to the RT web
''' service. It also reopens orders, looks up their status and history, and changes the filer's
''' password. Child objects check CanModifyData before they change their data.
''' </summary>
Public Class ReleaseTrack

#Region " Child Object declaration. "

    '-- Child objects declaration. -------------------------------------
    Private Filer_ As ReleaseFiler
    Private WithEvents OrderInfo_ As ReleaseOrderInfo
    Private TracksList_ As TracksList
    '--------------------------------------------------------------------

    '-- Web Service User/Pwd keys.
    Friend Const ws_User As String = "WS_USER_PLACEHOLDER"
    Friend Const ws_Pwd As String = "WS_PASSWORD_PLACEHOLDER"

    Public Event OnSuccessfulOrderSubmission()
    Public Event OnReopenOrder()


#End Region

#Region " Private variables "

    Private ParentBO_ As Purchase
    ''' <summary>
    ''' Starts as False, so a new instance is editable. ImportData sets it back to False.
    ''' </summary>
    Private ReleaseTrackSubmitted_ As Boolean = False

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Friend, so only code in this assembly creates it. The children are built here, so
    ''' FilerBO, OrderInfo and TracksList are never Nothing after construction.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        Me.ParentBO_ = Parent
        Call Me.InitChildren()
    End Sub

    Private Sub InitChildren()
        ' Each child gets this object, to reach CanModifyData, and the Purchase, to reach the
        ' Manager.
        Filer_ = New ReleaseFiler(Me, Me.ParentBO_)
        OrderInfo_ = New ReleaseOrderInfo(Me, Me.ParentBO_)
        TracksList_ = New TracksList(Me, Me.ParentBO_)
    End Sub

#End Region

#Region " Private Propertires "

    ''' <summary>
    ''' The dirty state lives on the parent's Manager, so setting this marks the whole case file
    ''' as changed.
    ''' </summary>
    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Friend WriteOnly Property SubmittedReleaseTrack() As Boolean
        Set(ByVal Value As Boolean)
            Me.ReleaseTrackSubmitted_ = Value
        End Set
    End Property

#End Region

#Region " Public Properties "

    Public ReadOnly Property IsReleaseTrackSubmitted() As Boolean
        Get
            Return Me.ReleaseTrackSubmitted_
        End Get
    End Property

    '-- This property is used by child objects to determine
    '   if they are allowed to change their Data. 
    '   For example if the ReleaseTrack was submitted
    '   the Data should not change. 
    '   As a rull of thumb each
    '   child object should have check of this property
    '   in the 'Set' operation of their properties.
    Friend ReadOnly Property CanModifyData() As Boolean
        Get
            Dim ReturnValue As Boolean = False

            ' While the Manager is loading, edits are always allowed so a submitted order can
            ' be restored from the file. At other times edits are locked once the order is
            ' submitted.
            If ParentBO_.Manager.LoadingData Then
                ReturnValue = True
            Else
                ReturnValue = Not Me.IsReleaseTrackSubmitted
            End If

            Return ReturnValue
        End Get
    End Property

    '-- ReleaseFiler object.
    '-- Filer object contains all information about the filer data
    Public ReadOnly Property FilerBO() As ReleaseFiler
        Get
            Return Filer_
        End Get
    End Property

    '-- Order Information object.
    '-- Track object contains all orderinfo information.
    Public ReadOnly Property OrderInfo() As ReleaseOrderInfo
        Get
            Return OrderInfo_
        End Get
    End Property

    '-- List of tracks.
    Public ReadOnly Property TracksList() As TracksList
        Get
            Return TracksList_
        End Get
    End Property

#End Region

#Region " Public Methods "

#Region " Populating object with data "

    '-- This method is used to populate child object with the Data. It is being used
    '   by Import function.
    Friend Sub ImportData()
        '-- Reset submit flag.
        SubmittedReleaseTrack = False
        '--
        MarkDirty = True
        '--
        Filer_.ImportData()
        ' The submit flag was reset before any child import, so the children's setters are not
        ' blocked by an earlier submission.
        OrderInfo_.ImportData()
        TracksList_.ImportData()
    End Sub

#End Region

#Region " Save data "

    '-- This method saves data to file.
    Friend Sub Save()
        ' This is the Manager's shared writer. It is not closed here; only the local reference
        ' is dropped at the end.
        Dim writer As System.Xml.XmlTextWriter = Me.ParentBO_.Manager.TextWriter

        ' The children write their own elements between this start element and its end
        ' element, so each child must leave the writer at the same nesting depth.
        writer.WriteStartElement("ReleaseTrack")
        '------
        '-- Save all child objects.
        Filer_.SaveData()
        OrderInfo_.SaveData()
        TracksList_.SaveData()
        '---
        writer.WriteEndElement()
        writer = Nothing
    End Sub

    '-- Validate if all data were entered before save
    '   action. 
    Friend Sub ValidateSavingData()
        '-- Validate child objects data.
        Filer_.ValidateSavingData()
        OrderInfo_.ValidateSavingData()
        TracksList_.ValidateSavingData()
        '---------------------------------------------
    End Sub

#End Region

#Region " Online Submission "

    ''' <summary>
    ''' On Success the confirmations are stored, the case is saved under its loaded name and
    ''' OnSuccessfulOrderSubmission is raised. HardError throws with the service message.
    ''' SoftError changes nothing and raises no event.
    ''' </summary>
    Public Sub SubmitOrder(ByVal FilerIdKey As String)
        Dim Auth As AuthHeader = Nothing
        Dim RTService As RT = Nothing
        Dim FilerData As FilerDetail = Nothing
        Dim OrderData As OrderDetail = Nothing
        Dim ResponseData As ResposeOrder = Nothing

        OrderData = OrderInfo_.GetFilledWebSrvcOrder
        With OrderData
            .Filer = Filer_.GetFilledWebSrvcFilerData(FilerIdKey)
            ' ToArray turns the lien list into the array the proxy field holds.
            .Liens = TracksList_.GetFilledWebSrvcLiensData().ToArray
        End With

        ' A new proxy and header are built on every call; nothing is kept between calls.
        RTService = New RT
        Auth = New AuthHeader

        'Assign the Username and password to the properties of the Authheader class
        Auth.UserName = ws_User
        Auth.Pwd = ws_Pwd
        'Assign the SOAPHeaderValue to the above Authorization Class object.
        RTService.AuthHeaderValue = Auth

        '-- Submit order.
        ResponseData = RTService.SubmitOrder(OrderData)
        With ResponseData
            Select Case .ReturnType
                Case ReturnTypeID.Success
                    '-- update RT confirmation.
                    Me.UpdateRTSubmitConfirmation(ResponseData)
                    '-- save case
                    With ParentBO_.Manager
                        ' This save runs after UpdateRTSubmitConfirmation so the file holds
                        ' the new confirmation IDs. The event fires only after the save
                        ' returns.
                        .SaveFile(.LoadedFileName, False, False)
                    End With

                    RaiseEvent OnSuccessfulOrderSubmission()

                Case ReturnTypeID.SoftError

                Case ReturnTypeID.HardError
                    ' Nothing has been updated or saved at this point.
                    Throw New Exception(.Message)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Does nothing when the trimmed ConfirmationID is blank. Here the filer key is encrypted
    ''' before it is sent.
    ''' </summary>
    Public Sub OpenForEditing(ByVal FilerIdKey As String)
        Dim Auth As AuthHeader = Nothing
        Dim RTService As RT = Nothing
        Dim FilerData As FilerDetail = Nothing
        Dim OrderConfirmationID As String
        Dim ResponseData As ResposeOrder = Nothing

        RTService = New RT
        Auth = New AuthHeader

        'Assign the Username and password to the properties of the Authheader class
        Auth.UserName = ws_User
        Auth.Pwd = ws_Pwd
        'Assign the SOAPHeaderValue to the above Authorization Class object.
        RTService.AuthHeaderValue = Auth

        OrderConfirmationID = Me.OrderInfo_.ConfirmationID.Trim
        If (OrderConfirmationID.Length > 0) Then
            '-- Encrypt IDKey
            FilerIdKey = EncryptDecrypt.Encrypt(FilerIdKey, "ENCRYPTION_KEY_PLACEHOLDER", False)

            '-- Reopen order.
            ResponseData = RTService.RemoveOrder(Me.Filer_.FedID, FilerIdKey, OrderConfirmationID)
            With ResponseData
                Select Case .ReturnType
                    Case ReturnTypeID.Success
                        '-- update RT confirmation.
                        Me.ClearRTSubmitConfirmation()
                        '-- save case
                        With ParentBO_.Manager
                            ' The confirmations were cleared first, so the saved file no
                            ' longer holds them.
                            .SaveFile(.LoadedFileName, False, False)
                        End With

                        RaiseEvent OnReopenOrder()

                    Case ReturnTypeID.SoftError

                    Case ReturnTypeID.HardError
                        Throw New Exception(.Message)

                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when the order has no confirmation ID. A SOAP fault is rethrown with its
    ''' detail text; other exceptions pass up unchanged.
    ''' </summary>
    Public Function GetOrderStatus(ByVal TaxID As String, ByVal FilerIdKey As String) As DataTable
        Dim OrderStatus As DataTable = Nothing
        Dim RTService As RT = Nothing
        Dim OrderConfirmationID As String

        Try
            Dim Auth As New AuthHeader

            'Assign the Username and password to the properties of the Authheader class
            Auth.UserName = ws_User
            Auth.Pwd = ws_Pwd

            RTService = New RT
            'Assign the SOAPHeaderValue to the above Authorization Class object.
            RTService.AuthHeaderValue = Auth

            OrderConfirmationID = Me.OrderInfo_.ConfirmationID.Trim
            If (OrderConfirmationID.Length > 0) Then
                '-- Encrypt IDKey
                FilerIdKey = EncryptDecrypt.Encrypt(FilerIdKey, "ENCRYPTION_KEY_PLACEHOLDER", False)

                OrderStatus = RTService.GetOrderStatus(TaxID, FilerIdKey, OrderConfirmationID)
            End If

            Return OrderStatus

        Catch ex As Web.Services.Protocols.SoapException
            ' The fault's detail node text, or its message when it has no detail, becomes the
            ' message the caller sees.
            If ex.Detail Is Nothing Then Throw New Exception(ex.Message)
            Throw New Exception(ex.Detail.InnerText)
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Both dates are required, and From may equal To. Only the filer key is encrypted; TaxID
    ''' and the dates are sent as given.
    ''' </summary>
    Public Function GetFilerOrders(ByVal TaxID As String, ByVal FilerIdKey As String, _
                        ByVal FromDate As DateTime, ByVal ToDate As DateTime) As DataTable
        Dim OrderStatus As DataTable = Nothing
        Dim RTService As RT = Nothing

        Try
            Dim Auth As New AuthHeader

            'Assign the Username and password to the properties of the Authheader class
            Auth.UserName = ws_User
            Auth.Pwd = ws_Pwd

            RTService = New RT
            'Assign the SOAPHeaderValue to the above Authorization Class object.
            RTService.AuthHeaderValue = Auth

            ' A DateTime compared with Nothing tests against DateTime.MinValue, so an unset
            ' date is rejected.
            If FromDate = Nothing Or ToDate = Nothing Then
                Throw New Exception("Invalid From and/or To date entered.")
            ElseIf DateDiff(DateInterval.Day, ToDate, FromDate) > 0 Then
                Throw New Exception("From date must not be later than To date.")
            Else
                '-- Encrypt IDKey
                FilerIdKey = EncryptDecrypt.Encrypt(FilerIdKey, "ENCRYPTION_KEY_PLACEHOLDER", False)

                OrderStatus = RTService.GetFilerOrders(TaxID, FilerIdKey, FromDate, ToDate)
            End If

            Return OrderStatus

        Catch ex As Web.Services.Protocols.SoapException
            If ex.Detail Is Nothing Then Throw New Exception(ex.Message)
            Throw New Exception(ex.Detail.InnerText)
        Catch ex As Exception
            Throw
        End Try
    End Function

#Region " Confirmation parse functions"

    ''' <summary>
    ''' The liens go to TracksList and the rest of the response to OrderInfo; both read the same
    ''' response.
    ''' </summary>
    Private Sub UpdateRTSubmitConfirmation(ByVal ResponseData As ResposeOrder)
        With ResponseData
            '-- update all lists items with appropriate LienConfirmation.
            TracksList_.UpdateAllLienConfirmation(.Liens)

            '-- update order info object with confirmation info.
            OrderInfo_.UpdateOrderSubmitionInfo(ResponseData)
        End With
    End Sub

    ''' <summary>
    ''' The reverse of UpdateRTSubmitConfirmation, used after a successful reopen.
    ''' </summary>
    Private Sub ClearRTSubmitConfirmation()
        '-- update all lists items with appropriate LienConfirmation.
        TracksList_.ClearAllLienConfirmation()

        '-- update order info object with confirmation info.
        OrderInfo_.ClearOrderConfirmationID()
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' The checks below run before any service call. The old and new passwords are encrypted
    ''' with the same key and flag as the filer key in the other calls.
    ''' </summary>
    Public Sub UpdatePassword(ByVal OldPwd As String, ByVal NewPwd As String, ByVal ReNewPwd As String)
        Dim Auth As AuthHeader = Nothing
        Dim RTService As RT = Nothing
        Dim ResposeOrder As ResposeOrder = Nothing

        '-- Data validations.------------------------------------------------------
        If (NewPwd.Length < Constants.PWD_MIN_LEN Or NewPwd.Length > Constants.PWD_MAX_LEN) Then
            Throw New Exception("Password must be between " & Constants.PWD_MIN_LEN & " or " & Constants.PWD_MAX_LEN & " characters.")
        End If

        ' String.Equals is ordinal and case-sensitive, so "abc123" and "ABC123" do not match.
        If Not String.Equals(NewPwd, ReNewPwd) Then
            Throw New Exception("The passwords you typed do not match. Type new password in both boxes.")
        End If
        '-- -----------------------------------------------------------------------


        RTService = New RT
        Auth = New AuthHeader

        'Assign the Username and password to the properties of the Authheader class
        Auth.UserName = ws_User
        Auth.Pwd = ws_Pwd
        'Assign the SOAPHeaderValue to the above Authorization Class object.
        RTService.AuthHeaderValue = Auth

        ResposeOrder = RTService.UpdateFilerPwd(Me.FilerBO.FedID, EncryptDecrypt.Encrypt(OldPwd, "ENCRYPTION_KEY_PLACEHOLDER", False), EncryptDecrypt.Encrypt(NewPwd, "ENCRYPTION_KEY_PLACEHOLDER", False))
        With ResposeOrder
            Select Case .ReturnType
                Case ReturnTypeID.Success
                    Dim SettingsBO As New DefaultRTSettings()
                    ' Only a successful change is stored locally, so a failed call keeps the
                    ' stored key unchanged.
                    Call SettingsBO.SaveFilerIdKey("<FILER_ID_KEY>", NewPwd, False)

                Case ReturnTypeID.SoftError

                Case ReturnTypeID.HardError
                    Throw New Exception(.Message)

            End Select
        End With

    End Sub

#End Region

End Class
