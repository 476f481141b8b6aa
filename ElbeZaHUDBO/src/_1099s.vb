' Coordinates a purchase's 1099 form data. It owns a filer, a transaction-info object and a
' sellers list, and sends import, save and validation calls to each of them in that fixed order
' through the I1099sXml interface. Save wraps the children's output in a form1099_1 element on the
' parent manager's shared text writer. Submission, submission-history lookup and password changes
' go through the WebSvcHUD1099s web service. The submitted flag controls edits through
' CanModifyData, except while the manager is loading data.
Imports System
Imports System.Data
Imports System.Data.SqlServerCe
Imports ElbeZa.HUD.BO.WebSvcHUD1099s
Imports System.Web.Services.Protocols
Imports Microsoft.VisualBasic
Public Class _1099s
    Implements I1099sXml

    Private Const ws_User As String = "<service-user>"
    Private Const ws_Pwd As String = "<service-password>"

    ''' <summary>
    ''' Parent purchase whose manager supplies the dirty flag, loading state and XML text writer;
    ''' every child receives it as well.
    ''' </summary>
    Private ParentBO_ As Purchase
    Private Filer_ As Filer
    ''' <summary>
    ''' Declared WithEvents so the transaction info's gross-proceeds change can be re-raised from
    ''' this class.
    ''' </summary>
    Private WithEvents TransactionInfo_ As TransactionInfo
    Private SellersList_ As SellersList

    ''' <summary>
    ''' Set only through the Friend Submitted1099 property and cleared to False on every import.
    ''' </summary>
    Private _1099Submitted_ As Boolean = False

    Public Event OnGrossProceedChange()
    Public Event OnSuccessfulSubmission()

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        ' Children are created once here, and the properties below always return these same
        ' instances.
        InitChildren()
    End Sub

    Private Sub InitChildren()
        Filer_ = New Filer(Me, ParentBO_)
        TransactionInfo_ = New TransactionInfo(Me, ParentBO_)
        SellersList_ = New SellersList(Me, ParentBO_)
    End Sub

    ''' <summary>
    ''' Forwards straight to the parent manager's dirty flag; nothing is stored locally.
    ''' </summary>
    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Me.ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Friend WriteOnly Property Submitted1099() As Boolean
        Set(ByVal Value As Boolean)
            _1099Submitted_ = Value
        End Set
    End Property

    Public ReadOnly Property Is1099Submitted() As Boolean
        Get
            Return _1099Submitted_
        End Get
    End Property

    ''' <summary>
    ''' While the manager is loading data this returns True even for a submitted form; otherwise a
    ''' submitted form returns False and an unsubmitted one returns True.
    ''' </summary>
    Friend ReadOnly Property CanModifyData() As Boolean
        Get
            Dim bln As Boolean = False
            If (Me.ParentBO_.Manager.LoadingData = True) Then
                bln = True
            Else
                bln = Not Me.Is1099Submitted
            End If
            Return bln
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

    Friend Sub ImportData()
        ' An import resets the submitted state and marks the document dirty before the children
        ' read their data.
        Me.Submitted1099 = False
        Me.MarkDirty = True
        CType(Me.FilerBO, I1099sXml).ImportData()
        CType(Me.TransInfo, I1099sXml).ImportData()
        CType(Me.SellersList, I1099sXml).ImportData()
    End Sub

    Private Sub I1099sXml_ImportData() Implements I1099sXml.ImportData
        Me.ImportData()
    End Sub

    Friend Sub Save()
        ' The start element must be written before the children write and the end element after
        ' them, so their elements nest inside form1099_1.
        ParentBO_.Manager.TextWriter.WriteStartElement("form1099_1")
        CType(Me.FilerBO, I1099sXml).SaveData()
        CType(Me.TransInfo, I1099sXml).SaveData()
        CType(Me.SellersList, I1099sXml).SaveData()
        ParentBO_.Manager.TextWriter.WriteEndElement()
    End Sub

    Private Sub I1099sXml_SaveData() Implements I1099sXml.SaveData
        Me.Save()
    End Sub

    Public Sub ValidateSavingData() Implements I1099sXml.ValidateSavingData
        CType(Me.FilerBO, I1099sXml).ValidateSavingData()
        CType(Me.TransInfo, I1099sXml).ValidateSavingData()
        CType(Me.SellersList, I1099sXml).ValidateSavingData()
    End Sub
    ''' <summary>
    ''' Saving validation covers only the seller with the given SellerID, and its errors propagate
    ''' at once. Printing-validation errors from the transaction info and the sellers list are
    ''' gathered with Main.setErrorMessage, so the second check still runs when the first fails, and
    ''' are thrown together as one exception.
    ''' </summary>
    Public Sub ValidatePrintingData(ByVal PrintOption As I1099sXml.PrintingForm, ByVal SellerID As String) Implements I1099sXml.ValidatePrintingData
        CType(Me.FilerBO, I1099sXml).ValidateSavingData()
        CType(Me.TransInfo, I1099sXml).ValidateSavingData()
        CType(Me.SellersList.Item(SellerID), I1099sXml).ValidateSavingData()
        Dim ErrMsg As String = ""
        Try
            CType(Me.TransInfo, I1099sXml).ValidatePrintingData(PrintOption, SellerID)
        Catch ex As Exception
            ErrMsg = Main.setErrorMessage(ErrMsg, ex.Message)
        End Try
        Try
            CType(Me.SellersList, I1099sXml).ValidatePrintingData(PrintOption, SellerID)
        Catch ex As Exception
            ErrMsg = Main.setErrorMessage(ErrMsg, ex.Message)
        End Try
        If ErrMsg.Trim.Length > 0 Then
            Throw New Exception(ErrMsg)
        End If
    End Sub
    Public Sub Submit1099(ByVal FilerIdKey As String, ByVal SellerID As String)
        Dim f1099Srvc As WebSvcHUD1099s._1099s = Nothing
        Dim fData As WebSvcHUD1099s.FilerData = Nothing
        Dim cData As WebSvcHUD1099s.ClientData = Nothing
        Dim rData As WebSvcHUD1099s.ReturnData = Nothing

        fData = Me.FilerBO.GetFilledFilerData(FilerIdKey)
        cData = Me.SellersList.Item(SellerID).GetFilledClientData()
        f1099Srvc = New WebSvcHUD1099s._1099s()
        rData = f1099Srvc.Submit1099(fData, cData)

        ' Only Success and HardError are handled; any other return type ends the call without an
        ' exception or the success event.
        With rData
            Select Case .ReturnType
                Case ReturnTypeID.Success
                    ' The service's ReturnID is stored as the seller's confirmation number before
                    ' listeners are notified.
                    Me.SellersList.Item(SellerID).SetConfirmationNumber(.ReturnID)
                    RaiseEvent OnSuccessfulSubmission()
                Case ReturnTypeID.HardError
                    Throw New Exception(.Message)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Returns the table named Filer1099S from the DataSet the service returns for the filer and
    ''' date range.
    ''' </summary>
    Public Function GetFiler1099sSubmissionData(ByVal FilerKey As String, ByVal Pwd As String, _
    ByVal FromDate As DateTime, ByVal Todate As DateTime) As DataTable

        Dim Filer1099s As DataTable = Nothing
        Dim sDataSet As DataSet = Nothing
        Dim f1099Srvc As WebSvcHUD1099s._1099s = Nothing
        Dim objAuth As WebSvcHUD1099s.AuthHeader = Nothing

        Try
            objAuth = New WebSvcHUD1099s.AuthHeader
            objAuth.UserName = ws_User
            objAuth.Pwd = ws_Pwd
            f1099Srvc = New WebSvcHUD1099s._1099s()
            ' The header carries the service credentials for the GetFiler1099S call.
            f1099Srvc.AuthHeaderValue = objAuth

            ' The caller's password is replaced by its encrypted form before it is sent.
            Pwd = Default1099Settings.Encrypt(Pwd, False)

            sDataSet = f1099Srvc.GetFiler1099S(FilerKey, Pwd, FromDate, Todate) 'IF GIVEN DATE RANGE

            Filer1099s = sDataSet.Tables("Filer1099S")

            GetFiler1099sSubmissionData = Filer1099s

        Catch ex As System.Web.Services.Protocols.SoapException
            ' When present, the SOAP fault detail text replaces the generic fault message for the caller.
            If ex.Detail Is Nothing Then Throw New Exception(ex.Message)
            Throw New Exception(ex.Detail.InnerText)
        Catch ex As Exception
            Throw
        End Try

    End Function

    Public Sub UpdatePassword(ByVal OldPwd As String, ByVal NewPwd As String, _
        ByVal ReNewPwd As String)
        Dim f1099Srvc As WebSvcHUD1099s._1099s = Nothing
        Dim rData As WebSvcHUD1099s.ReturnData = Nothing

        ' The new password's length must fall within the PWD_MIN_LEN to PWD_MAX_LEN bounds before
        ' the service is contacted.
        If NewPwd.Length < Constants.PWD_MIN_LEN Or NewPwd.Length > Constants.PWD_MAX_LEN Then
            Throw New Exception("Password must be between " & Constants.PWD_MIN_LEN _
             & " or " & Constants.PWD_MAX_LEN & " characters.")
        End If

        ' String.Equals compares ordinally, so the two entries must match exactly, including case.
        If Not System.String.Equals(NewPwd, ReNewPwd) Then _
            Throw New Exception("The passwords you typed do not match. Type new password in both boxes.")

        f1099Srvc = New WebSvcHUD1099s._1099s()
        ' The filer is identified by its FedID, and both passwords are encrypted the same way
        ' before the call.
        rData = f1099Srvc.UpdateFilerPwd(Me.FilerBO.FedID, _
        Default1099Settings.Encrypt(OldPwd, False), Default1099Settings.Encrypt(NewPwd, False))

        With rData
            Select Case .ReturnType
                Case ReturnTypeID.Success
                    Dim objSettings As New Default1099Settings()
                    ' The new password is saved locally only after the service reports Success, so
                    ' a failed update leaves the stored key as it was.
                    objSettings.SaveFilerIdKey(Default1099Settings.EncryptDecryptKey, NewPwd, False)
                Case ReturnTypeID.HardError
                    Throw New Exception(.Message)
            End Select
        End With
    End Sub

    Private Sub TransactionInfo__OnGrossProceedChange() Handles TransactionInfo_.OnGrossProceedChange
        RaiseEvent OnGrossProceedChange()
    End Sub

    ''' <summary>
    ''' Default property reading a field by a "Parent.Child" name, for example "Seller.Name" splits
    ''' into Seller and Name and reads Name from the seller with SellerID. A name without exactly
    ''' one dot leaves both parts empty, matches no case and returns an empty string; SellerID is
    ''' used only for Seller fields.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal FieldNameText As String, ByVal SellerID As String) As String
        Get
            Dim strValue As String = ""
            Dim strParentObj As String = ""
            Dim strChildObj As String = ""

            Dim FieldNameAry As String() = FieldNameText.Split(New Char() {"."c})
            If FieldNameAry.Length = 2 Then
                strParentObj = FieldNameAry(0)
                strChildObj = FieldNameAry(1)
            End If

            With Me.ParentBO_
                Select Case strParentObj
                    Case "TransInfo"
                        strValue = Me.TransInfo.GetFieldData(strChildObj)
                    Case "Seller"
                        strValue = Me.SellersList.Item(SellerID).GetFieldData(strChildObj)
                    Case "Filer"
                        strValue = Me.FilerBO.GetFieldData(strChildObj)
                End Select
            End With
            Return strValue
        End Get
    End Property

End Class
