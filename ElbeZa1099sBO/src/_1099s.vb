' Loads, edits, validates, saves and submits one 1099-S record stored as a node in a HUD file that
' is read through a HUD reference data provider. The constructor reads the file, then LoadData
' either loads the existing node or imports fresh data, passing each I1099sXml call in turn to the
' Filer, TransactionInfo and SellersList children. SaveData validates the children in sequence,
' rewrites the node (or only the sellers once submitted) and writes the file back. Submit1099 and
' UpdatePassword call a web service, and events relay gross proceeds changes and successful
' submissions to the caller.
Imports System
Imports System.ComponentModel
Imports System.IO
Imports System.Web.Services.Protocols

Imports ElbeZa.Common

Public Class _1099s
    Implements I1099sXml

    ''' <summary>
    ''' This event will be raised when the Gross Proceeds of the transaction change.
    ''' </summary>
    Public Event OnGrossProceedChange()

    ''' <summary>
    ''' This event will be raised when the 1099-S has been submitted successfully.
    ''' </summary>
    Public Event OnSuccessfulSubmission()

    ''' <summary>
    ''' Name of the HUD node that holds this form; it is also the whole URI, because UriPrefix
    ''' returns an empty string.
    ''' </summary>
    Friend Const c_NodeName As String = "form1099_1"
    ''' <summary>
    ''' Empty parent passed to createNode and removeChildNode.
    ''' </summary>
    Friend Const ParentUri As String = ""

    Private CurrentFileName_ As String = ""
    Friend moHUDDATAPROVIDER_ As HUDREFDATAPROVIDERLib.IHudProvider
    Private Filer_ As Filer
    Private WithEvents TransactionInfo_ As TransactionInfo
    Private SellersList_ As SellersList
    ''' <summary>
    ''' Set by ImportData and cleared after LoadExistingData and SaveData; callers read it through
    ''' IsDirty.
    ''' </summary>
    Private mbDataChanged_ As Boolean = False
    ''' <summary>
    ''' Reset on every LoadData; while True, ReCreate1099 refuses and SaveData writes only the
    ''' sellers.
    ''' </summary>
    Private _1099Submitted_ As Boolean = False

    ''' <summary>
    ''' A blank name or a missing file throws before the provider is created, so there is nothing to
    ''' dispose in those cases.
    ''' </summary>
    Public Sub New(ByVal FileName As String)
        If (FileName.Trim().Length = 0) Then
            Throw New Exception("File does not exist. 1099-S is being closed.")
        End If
        Dim oFileInfo As FileInfo

        oFileInfo = New FileInfo(FileName)
        If Not oFileInfo.Exists Then
            Throw New Exception(FileName + " does not exist. 1099-S is being closed.")
        End If

        moHUDDATAPROVIDER_ = New HUDREFDATAPROVIDERLib.HudProviderClass

        ' The children must exist before LoadData runs, since loading and importing are handed to
        ' them.
        InitChildren()
        CurrentFileName_ = FileName

        Try
            Dim lRetVal As Long


            lRetVal = HUDDATAPROVIDER.readHUD(FileName)
            ' Data is loaded only when readHUD returns 0; any other result leaves the children in
            ' their fresh state and raises no error.
            If (lRetVal = 0) Then
                LoadData()
            End If
        Catch ex As Exception
            ' On failure the file name is cleared and the provider disposed before the exception
            ' is rethrown.
            CurrentFileName_ = ""
            HUDDATAPROVIDER.Dispose()
            Throw
        End Try

    End Sub

    Private Sub InitChildren()
        Filer_ = New Filer(Me)
        TransactionInfo_ = New TransactionInfo(Me)
        SellersList_ = New SellersList(Me)
    End Sub

#Region "I1099sXml PROPERTIES"
    Friend ReadOnly Property HUDDATAPROVIDER() As HUDREFDATAPROVIDERLib.IHudProvider
        Get
            Return moHUDDATAPROVIDER_
        End Get
    End Property
    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            mbDataChanged_ = value
        End Set
    End Property
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return mbDataChanged_
        End Get
    End Property
    Friend WriteOnly Property Submitted1099() As Boolean
        Set(ByVal value As Boolean)
            _1099Submitted_ = value
        End Set
    End Property
    Public ReadOnly Property Is1099Submitted() As Boolean
        Get
            Return _1099Submitted_
        End Get
    End Property
    Friend ReadOnly Property UriPrefix() As String
        Get
            Dim strRet As String

            strRet = ""

            Return strRet
        End Get
        
    End Property
    Friend ReadOnly Property URI() As String
        Get
            Return UriPrefix + c_NodeName
        End Get
    End Property

#End Region

#Region "PUBLIC FUNCTIONs"
    Public ReadOnly Property CurrentFileName() As String
        Get
            Return CurrentFileName_
        End Get
    End Property
    Public ReadOnly Property FilerBO() As Filer
        Get
            Return Filer_
        End Get
    End Property

    Public ReadOnly Property TransInfo() As TransactionInfo
        Get
            Return TransactionInfo_
        End Get
    End Property

    Public ReadOnly Property SellersList() As SellersList
        Get
            Return SellersList_
        End Get
    End Property

    Private Sub LoadData()
        Dim iRetVal As Integer

        Submitted1099 = False
        ' A nonzero result means the node exists, so its data is loaded and the form starts clean;
        ' otherwise data is imported and the form is marked dirty.
        iRetVal = HUDDATAPROVIDER.isNodeExist(c_NodeName)
        If (iRetVal <> 0) Then
            Me.LoadExistingData(Nothing)
        Else
            Me.ImportData()
        End If
    End Sub

    Public Sub DisposeHudDataProvider()
        HUDDATAPROVIDER.Dispose()
    End Sub

    Friend Sub ImportData() Implements I1099sXml.ImportData
        MarkDirty = True
        CType(FilerBO, I1099sXml).ImportData()
        CType(TransInfo, I1099sXml).ImportData()
        CType(SellersList, I1099sXml).ImportData()

    End Sub

    Friend Sub LoadExistingData(ByVal arg As Object) Implements I1099sXml.LoadExistingData
        CType(FilerBO, I1099sXml).LoadExistingData(Nothing)
        CType(TransInfo, I1099sXml).LoadExistingData(Nothing)
        CType(SellersList, I1099sXml).LoadExistingData(Nothing)
        ' Cleared last, after all three children have loaded, so the form starts clean.
        MarkDirty = False
    End Sub

    Public Sub ReCreate1099()
        Dim sErrMsg As String = "Can not Re-create 1099-S." + vbNewLine + _
                                "1099-S information has already been submitted."
        If Is1099Submitted Then
            Throw New Exception(sErrMsg)
        End If

        ' Once the node is removed, LoadData finds no node and takes the ImportData path.
        Delete1099Node()

        LoadData()
    End Sub

    Private Sub Delete1099Node()
        Dim iRetVal As Integer
        Dim sName As String
        Dim sSearchCriteria As String

        iRetVal = HUDDATAPROVIDER.isNodeExist(c_NodeName)
        If (iRetVal <> 0) Then
            ' Child node removal routine. 
            sName = HUDDATAPROVIDER.getNodePropertyValue(URI, "name")
            ' The node's name property becomes the search criterion: a name of X gives "name=X",
            ' which removeChildNode uses to pick this node under ParentUri.
            sSearchCriteria = "name" + "=" + sName

            iRetVal = HUDDATAPROVIDER.removeChildNode(ParentUri, c_NodeName, sSearchCriteria)
        End If
    End Sub

    Public Function SaveData(ByRef StopProceed As Boolean) As Integer Implements I1099sXml.SaveData
        Dim sName As String

        ValidateSavingData(StopProceed)
        ' If any validation step sets StopProceed, the method returns 0 without touching the file.
        If (StopProceed = True) Then
            Return 0
        End If

        If Is1099Submitted Then
            ' After submission the filer and transaction parts are left as stored; only the
            ' sellers are saved.
            CType(SellersList, I1099sXml).SaveData(StopProceed)
        Else
            ' An unsubmitted form is rewritten from scratch: the old node is removed and a new one
            ' created. If createNode returns an empty name, no child data is saved, but the file
            ' is still written.
            Delete1099Node()

            sName = HUDDATAPROVIDER.createNode(c_NodeName, ParentUri)
            If Not String.IsNullOrEmpty(sName) Then
                CType(FilerBO, I1099sXml).SaveData(StopProceed)
                CType(TransInfo, I1099sXml).SaveData(StopProceed)
                CType(SellersList, I1099sXml).SaveData(StopProceed)
            End If
        End If

        ' The whole HUD file is written back to the path it was read from, and then the dirty flag
        ' is cleared.
        HUDDATAPROVIDER.writeHUD(CurrentFileName)

        MarkDirty = False

    End Function

    Public Sub ValidateSavingData(ByRef StopProceed As Boolean) Implements I1099sXml.ValidateSavingData
        CType(FilerBO, I1099sXml).ValidateSavingData(StopProceed)
        ' Each stage runs only while StopProceed is still False, so the first failing child stops
        ' the chain.
        If StopProceed = False Then CType(TransInfo, I1099sXml).ValidateSavingData(StopProceed)
        If (StopProceed = False) Then CType(SellersList, I1099sXml).ValidateSavingData(StopProceed)
    End Sub

    Public Sub ValidatePrintingData(ByVal PrintOption As I1099sXml.PrintingForm, ByVal SellerID As String) Implements I1099sXml.ValidatePrintingData

        ' The saving checks share one flag that is reset before each call, so their StopProceed
        ' results never stop the printing checks below.
        Dim bStopProceed As Boolean = False
        CType(FilerBO, I1099sXml).ValidateSavingData(bStopProceed)

        bStopProceed = False
        CType(TransInfo, I1099sXml).ValidateSavingData(bStopProceed)

        bStopProceed = False
        ' Only the seller selected by SellerID is checked here.
        CType(SellersList.Item(SellerID), I1099sXml).ValidateSavingData(bStopProceed)

        Dim sErr As String = ""

        ' Printing errors from the transaction and the sellers are caught separately and merged
        ' through Main.setErrorMessage, so both are reported in a single exception.
        Try
            CType(TransInfo, I1099sXml).ValidatePrintingData(PrintOption, SellerID)
        Catch ex As Exception
            sErr = Main.setErrorMessage(sErr, ex.Message)
        End Try

        Try
            CType(SellersList, I1099sXml).ValidatePrintingData(PrintOption, SellerID)
        Catch ex As Exception
            sErr = Main.setErrorMessage(sErr, ex.Message)
        End Try

        If (sErr.Trim().Length > 0) Then
            Throw New Exception(sErr)
        End If

    End Sub

    Public Sub Submit1099(ByVal FilerIdKey As String, ByVal SellerID As String)
        Dim oWebSvc As ElbeZa._1099s.BO.WebSvcHUD1099s._1099s = Nothing
        Dim oFilerData As ElbeZa._1099s.BO.WebSvcHUD1099s.FilerData = Nothing
        Dim oClientData As ElbeZa._1099s.BO.WebSvcHUD1099s.ClientData = Nothing
        Dim oRetData As ElbeZa._1099s.BO.WebSvcHUD1099s.ReturnData = Nothing

        ' Filer data is built from the given filer key and client data from the chosen seller
        ' before the web service is called.
        oFilerData = FilerBO.GetFilledFilerData(FilerIdKey)
        oClientData = SellersList.Item(SellerID).GetFilledClientData()

        oWebSvc = New ElbeZa._1099s.BO.WebSvcHUD1099s._1099s()
        oRetData = oWebSvc.Submit1099(oFilerData, oClientData)

        With oRetData
            ' On Success the returned ID becomes the seller's confirmation number and
            ' OnSuccessfulSubmission is raised; HardError becomes an exception with the service
            ' message; any other return type passes silently.
            Select Case .ReturnType
                Case ElbeZa._1099s.BO.WebSvcHUD1099s.ReturnTypeID.Success
                    SellersList.Item(SellerID).SetConfirmationNumber(.ReturnID)
                    RaiseEvent OnSuccessfulSubmission()
                Case ElbeZa._1099s.BO.WebSvcHUD1099s.ReturnTypeID.HardError
                    Throw New Exception(.Message)
            End Select
        End With
    End Sub

    Public Sub UpdatePassword(ByVal OldPwd As String, ByVal NewPwd As String, ByVal ReNewPwd As String)
        Dim oWebSvcData As ElbeZa._1099s.BO.WebSvcHUD1099s._1099s = Nothing
        Dim oRetData As ElbeZa._1099s.BO.WebSvcHUD1099s.ReturnData = Nothing

        ' Accepts 6 to 15 characters inclusive, so a password of 5 or 16 characters throws.
        If (NewPwd.Length < 6 Or NewPwd.Length > 15) Then
            Throw New Exception("Password must be between " + CType(6, String) + " or " + CType(15, String) + " characters.")
        End If

        ' String.Equals compares ordinally and is case-sensitive, so the retyped password must
        ' match exactly.
        If (Not String.Equals(NewPwd, ReNewPwd)) Then
            Throw New Exception("The passwords you typed do not match. Type new password in both boxes.")
        End If

        oWebSvcData = New ElbeZa._1099s.BO.WebSvcHUD1099s._1099s()
        ' Both the old and the new password are encrypted before being sent with the filer's
        ' FedID.
        oRetData = oWebSvcData.UpdateFilerPwd(FilerBO.FedID, DefaultSettings.Encrypt(OldPwd, False), DefaultSettings.Encrypt(NewPwd, False))
        With oRetData
            Select Case .ReturnType
                Case ElbeZa._1099s.BO.WebSvcHUD1099s.ReturnTypeID.Success
                    Dim oSetting As DefaultSettings = New DefaultSettings()
                    ' The new password is stored locally through SaveFilerIdKey only after the
                    ' service reports Success.
                    oSetting.SaveFilerIdKey("Z3BYuw0tDyyLVtYbuvoRUg==", NewPwd, False)
                Case ElbeZa._1099s.BO.WebSvcHUD1099s.ReturnTypeID.HardError
                    Throw New Exception(.Message)
            End Select
        End With
    End Sub


#End Region

#Region "EVENT HANDLERS"
    ''' <summary>
    ''' Passes the transaction's gross proceeds change on to listeners of this object.
    ''' </summary>
    Private Sub TransactionInfo__OnGrossProceedChange() Handles TransactionInfo_.OnGrossProceedChange
        RaiseEvent OnGrossProceedChange()
    End Sub
#End Region

End Class
