' A Windows Forms dialog that activates the product. A setup code is either downloaded from the
' wsPCA ActivateCode service for a five-character product ID, or the owner, serial and key are
' typed in by hand. The download path rejects an ID matching the one held by clsMain, accepts a
' code only when its status is "A", splits serial and key into the text boxes, then stores
' everything through SaveChanges. mbLoadingData stops the key boxes from moving focus while code
' fills them. mbNeedCallerRefresh, read through NeedRefresh, tells the caller that stored setup
' data changed.
Imports ES.ValdaLor.Shared
Imports System.Windows.Forms
Imports HUDKey.wsPCA

Public Class CodeSetup
    Private Enum KeyFields
        KFOwner = 0
        KFSerial = 1
        KFKey = 2
    End Enum

    Const ProductID_Length As Int32 = 5

    ''' <summary>
    ''' Set True while code fills the text boxes so the TextChanged handlers do not move focus; the
    ''' Load and download handlers clear it in their Finally blocks.
    ''' </summary>
    Private mbLoadingData As Boolean
    ''' <summary>
    ''' Cleared on Load and set True by every path that calls clsMain.SaveSetupCode.
    ''' </summary>
    Private mbNeedCallerRefresh As Boolean

    'Property sets
    ReadOnly Property NeedRefresh() As Boolean
        Get
            Return mbNeedCallerRefresh
        End Get
    End Property

    ''' <summary>
    ''' The Finally block runs on every exit, including the Exit Sub after an invalid ID, so the
    ''' dialog closes after every click of this button. The length test trims, but the untrimmed
    ''' text is sent, so " 12345 " passes with its spaces.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        Dim lsLicensee As String = ""
        Dim lsSerialNumber As String = ""
        Dim lsKey As String = ""


        Try
            Cursor.Current = Cursors.WaitCursor
            If Me.txtProductID.Text.Trim.Length = 5 Then
                ' The private overload shows its own message and returns False on any rejection,
                ' so nothing is saved here in that case.
                If ImportSetupCode(Me.txtProductID.Text, lsLicensee, lsSerialNumber, lsKey) Then
                    mbLoadingData = True

                    Me.txtOwner.Text = lsLicensee
                    SetSerialValues(lsSerialNumber)
                    SetKeyValues(lsKey)

                    ' Today's date goes through CStr, so it is stored in the current culture's
                    ' short date format.
                    Call SaveChanges(CStr(Date.Today))
                End If
            Else
                MessageBox.Show("Invalid product ID entered.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
            mbLoadingData = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the button path, this overload skips the same-machine check, writes nothing to the
    ''' form, and reports rejections by throwing. Any service exception is replaced by one generic
    ''' message. It returns False only when DownloadCode returns Nothing.
    ''' </summary>
    Public Function ImportSetupCode(ByVal ProductID As String) As Boolean
        'Get setup code
        'Called by main application form
        'Load retrieved values

        Dim oProductCode As wsPCA.ProductCode = Nothing
        Dim bSavedOK As Boolean = False

        Try
            Dim PCA As New wsPCA.ActivateCode
            oProductCode = PCA.DownloadCode(ProductID, wsPCA.ValdaLorProductLine.HUD)

        Catch Ex As System.Exception
            'Product ID not found or another error - cannot connect to web
            Throw New System.Exception("Unsuccessful. Either web connection not present or product ID is inactive.")
        End Try


        ' The status must be non-blank and equal "A" after ToUpper but without trimming, so "a" is
        ' accepted while " A" is rejected. A Nothing status is treated the same as used.
        If Not oProductCode Is Nothing Then
            'Check for Product ID being used
            If oProductCode.Status Is Nothing Then
                Throw New System.Exception("This Product ID has already been used or is invalid.")
            Else
                'Status - Available, Used, Inactive
                If Not oProductCode.Status.Trim.Length = 0 And oProductCode.Status.ToUpper = "A" Then
                    'Local save
                    Dim lsLicensee As String = oProductCode.OwnerName
                    Dim lsSerialNumber As String = oProductCode.SerialNum
                    Dim lsKey As String = oProductCode.ProductKey

                    Dim oMain As New clsMain
                    With oMain
                        ' The manual flag is always False here, and today's date is recorded as
                        ' the download date.
                        .SaveSetupCode(ProductID, lsLicensee, lsSerialNumber, lsKey, CStr(Date.Today), False)
                    End With
                    oMain = Nothing

                    'Ensure caller refreshes
                    mbNeedCallerRefresh = True
                    bSavedOK = True
                Else
                    Throw New System.Exception("This Product ID has already been used or is invalid.")
                End If
            End If


        End If

        Return bSavedOK
    End Function
    ''' <summary>
    ''' If DownloadCode returns Nothing or an exception is caught, control reaches End Function
    ''' without a Return, and the function yields Boolean's default, False. The ByRef outputs are
    ''' set only on the True path.
    ''' </summary>
    Private Function ImportSetupCode(ByVal ProductID As String, ByRef Licensee As String, ByRef SerialNum As String, ByRef Key As String) As Boolean
        'Get setup code
        'Called by main application form
        'Load retrieved values

        Try
            Dim oProductCode As wsPCA.ProductCode
            Dim x As New wsPCA.ActivateCode

            Dim sProdNo As String = ""
            Dim oMain As New clsMain
            With oMain
                ' The comparison below uses sProdNo after this call and ignores case, so entering
                ' "ab123" when "AB123" is stored is refused before the service is contacted.
                .GetHUDSetupCodeInfo(sProdNo, "", "", "")
            End With
            If sProdNo.ToUpper() = ProductID.ToUpper() Then
                MessageBox.Show("Previously Used Product ID can not be used again on same machine. Please enter new Product ID.")
                Return False
            End If
            oProductCode = x.DownloadCode(ProductID, wsPCA.ValdaLorProductLine.HUD)

            If Not oProductCode Is Nothing Then
                'Check for Product ID being used
                If oProductCode.Status Is Nothing Then
                    MsgBox("This Product ID has already been used or is invalid.")
                    Return False
                Else
                    'Status - Available, Used, Inactive
                    If Not oProductCode.Status.Trim.Length = 0 And oProductCode.Status.ToUpper = "A" Then
                        Licensee = oProductCode.OwnerName
                        SerialNum = oProductCode.SerialNum
                        Key = oProductCode.ProductKey
                        Return True
                    Else
                        MsgBox("This Product ID has already been used or is invalid.")
                        Return False
                    End If
                End If
            End If
        Catch Ex As System.Exception
            'Product ID not found or another error - cannot connect to web
            MessageBox.Show("Unsuccessful. Either web connection not present or product ID is inactive.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Function
    ''' <summary>
    ''' clsMain.ParseKey splits the key into four parts, one per key box. SaveChanges joins them
    ''' back with no separator.
    ''' </summary>
    Private Sub SetKeyValues(ByVal KeyValue As String)
        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim s3 As String = ""
        Dim s4 As String = ""

        Dim oMain As New clsMain
        With oMain
            .ParseKey(KeyValue, s1, s2, s3, s4)
            Me.txtOwnerKey1.Text = s1
            Me.txtOwnerKey2.Text = s2
            Me.txtOwnerKey3.Text = s3
            Me.txtOwnerKey4.Text = s4
        End With
        oMain = Nothing
    End Sub
    ''' <summary>
    ''' The serial is split into three boxes. SaveChanges rejoins them with "-".
    ''' </summary>
    Private Sub SetSerialValues(ByVal SerialNum As String)
        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim s3 As String = ""

        Dim oMain As New clsMain
        With oMain
            .ParseHUDSerial(SerialNum, s1, s2, s3)
            Me.txtSerial1.Text = s1
            Me.txtSerial2.Text = s2
            Me.txtSerial3.Text = s3
        End With
        oMain = Nothing
    End Sub


    ''' <summary>
    ''' The Save button passes no date, so only the download path records one. chkManual decides the
    ''' stored manual flag.
    ''' </summary>
    Private Sub SaveChanges(Optional ByVal DownloadDate As String = "")
        'Add/Update
        Dim oMain As clsMain
        Dim lsSerialNumber As String = ""
        Dim sKey As String = ""

        ' The serial is built only if some part is non-blank, so three empty boxes store "" rather
        ' than "--". Parts "A", "" and "C" give "A--C".
        If Len(Trim(Me.txtSerial1.Text)) > 0 Or Len(Trim(Me.txtSerial2.Text)) > 0 Or Len(Trim(Me.txtSerial3.Text)) > 0 Then
            lsSerialNumber = Me.txtSerial1.Text + "-" + Me.txtSerial2.Text + "-" + Me.txtSerial3.Text
        End If

        sKey = Me.txtOwnerKey1.Text + Me.txtOwnerKey2.Text + Me.txtOwnerKey3.Text + Me.txtOwnerKey4.Text

        oMain = New clsMain
        With oMain
            .SaveSetupCode(Me.txtProductID.Text, Me.txtOwner.Text, lsSerialNumber, sKey, DownloadDate, Me.chkManual.Checked)
        End With
        oMain = Nothing

        'Ensure caller refreshes
        mbNeedCallerRefresh = True
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Yes saves and closes only for a five-character trimmed ID. No closes without saving. Cancel,
    ''' or an invalid ID, leaves the dialog open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim result As DialogResult = DialogResult.Cancel
        Dim message As String = "Previously entered Activation Code will be over written. Continue ?"
        Try
            result = MessageBox.Show(message, "Save", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Select Case result
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
                    'Nothing
                Case Windows.Forms.DialogResult.No
                    Me.Close()
                Case Windows.Forms.DialogResult.Yes
                    'Save
                    If Me.txtProductID.Text.Trim.Length = 5 Then
                        SaveChanges()
                        Me.Close()
                    Else
                        MessageBox.Show("Invalid product ID entered.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' The form opens in the compact web-activation layout. Reparenting lblManual makes its
    ''' location relative to picActivate, so it shows inside the picture box.
    ''' </summary>
    Private Sub CodeSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            mbLoadingData = True
            mbNeedCallerRefresh = False

            Me.lblManual.Parent = Me.picActivate
            FormSetup(False)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        Finally
            mbLoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' Focus moves on once four non-space characters are present. The fourth key box has no such
    ''' handler, so typing ends there.
    ''' </summary>
    Private Sub txtOwnerKey1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOwnerKey1.TextChanged
        'Move to next key
        If mbLoadingData Then Exit Sub
        If Me.txtOwnerKey1.Text.Trim.Length = 4 Then
            Me.txtOwnerKey2.Focus()
        End If
    End Sub

    Private Sub txtOwnerKey2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOwnerKey2.TextChanged
        'Move to next key
        If mbLoadingData Then Exit Sub

        If Me.txtOwnerKey2.Text.Trim.Length = 4 Then
            Me.txtOwnerKey3.Focus()
        End If
    End Sub

    Private Sub txtOwnerKey3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOwnerKey3.TextChanged
        'Move to next key
        If mbLoadingData Then Exit Sub

        If Me.txtOwnerKey3.Text.Trim.Length = 4 Then
            Me.txtOwnerKey4.Focus()
        End If
    End Sub
    Public Sub New()

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Width is kept, and height is set to 35 pixels below the bottom of the group being shown. The
    ''' manual group is hidden in the web layout, and the larger height reveals it in the manual
    ''' layout.
    ''' </summary>
    Private Sub FormSetup(ByVal ManualSetup As Boolean)
        grpManual.Visible = ManualSetup
        If ManualSetup Then
            Me.Size = New Size(Me.Width, grpManual.Top + grpManual.Height + 35)
        Else
            Me.Size = New Size(Me.Width, grpWebActivation.Top + grpWebActivation.Height + 35)
        End If
    End Sub

    ''' <summary>
    ''' The manual fields are shown and focus goes to the owner box, where hand entry starts before
    ''' the Save button is used.
    ''' </summary>
    Private Sub lblManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblManual.Click
        Try
            FormSetup(True)
            txtOwner.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
