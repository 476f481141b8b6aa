' A Windows form that registers a product ID in one of two ways: by downloading the owner name,
' serial number and key from the activation web service, or by letting the user type them into a
' manual group. The download path copies the fetched values into the manual text boxes and then
' calls the same SaveChanges routine as the Save button, so both paths store the values through
' clsMain.SaveSetupCode. mbLoadingData is set while code fills those boxes, so the auto-advance
' TextChanged handlers do nothing during that time. Each save sets a flag that the caller can read
' through NeedRefresh after the form closes. The public ImportSetupCode overload downloads and
' saves with no dialogs and reports problems by throwing.
Partial Public Class CodeSetup

    ''' <summary>
    ''' The trimmed product ID must be exactly this long before either a download or a manual save
    ''' runs.
    ''' </summary>
    Private Const ProductID_Length As Integer = 5
    Private mbLoadingData As Boolean
    ''' <summary>
    ''' Cleared in the Load handler and set by every successful save, so NeedRefresh is only True if
    ''' something was written while this form was open.
    ''' </summary>
    Private mbNeedCallerRefresh As Boolean

    Public ReadOnly Property NeedRefresh() As Boolean
        Get
            NeedRefresh = mbNeedCallerRefresh
        End Get
    End Property

    ''' <summary>
    ''' The Finally block closes the form in every case: after success, after an invalid ID message,
    ''' and after an error. It also resets mbLoadingData.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDownload.Click
        'get the activation code using the web service
        Dim Name As String = ""
        Dim Serial As String = ""
        Dim Key As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            If txtProductID.Text.Trim().Length = ProductID_Length Then

                'check if registration is downloaded from the Web Server or Using manual Registration
                If ImportSetupCode(txtProductID.Text, Name, Serial, Key) Then

                    'put info into grpManual so that the SaveChanges routine will work as usual. 
                    mbLoadingData = True
                    txtOwner.Text = Name
                    SetSerialValues(Serial)
                    SetKeyValues(Key)
                    ' CStr of a date uses the current culture's short date format. A manual save
                    ' instead passes no date, which stores an empty string.
                    SaveChanges(CStr(Date.Today()))
                End If
            Else
                MessageBox.Show("Invalid product ID entered.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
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
    ''' Unlike the private overload, this one shows no message boxes. Any failure of the service
    ''' call is rethrown with one generic message, and a missing or non-"A" status throws. It
    ''' returns False only when the service returns Nothing. It saves with the manual flag set to
    ''' False.
    ''' </summary>
    Public Function ImportSetupCode(ByVal ProductID As String) As Boolean
        Dim pc As CISKey.wsPCA.ProductCode = Nothing
        Dim bRetVal As Boolean = False

        Try
            Dim ac As New CISKey.wsPCA.ActivateCode
            pc = ac.DownloadCode(ProductID, CISKey.wsPCA.ValdaLorProductLine.CIS)
        Catch ex As Exception
            Throw New Exception("Unsuccessful. Either web connection not present or product ID is inactive.")
        End Try

        If Not pc Is Nothing Then
            If pc.Status Is Nothing Then
                Throw New Exception("This Product ID has already been used or is invalid.")
            End If

            ' The status is upper-cased but not trimmed, so "a" is accepted and " A" is not.
            If pc.Status.Trim.Length > 0 And pc.Status.ToUpper() = "A" Then
                Dim newKey As New CISKey.clsMain
                newKey.SaveSetupCode(ProductID, pc.OwnerName, pc.SerialNum, pc.ProductKey, CStr(Date.Today()), False)
                mbNeedCallerRefresh = True
                bRetVal = True
            Else
                Throw New Exception("This Product ID has already been used or is invalid.")
            End If
        End If

        Return bRetVal

    End Function

    ''' <summary>
    ''' Used by the download button. It shows its own messages and returns False instead of
    ''' throwing. The ByRef outputs are assigned only on the True path. A Nothing result from the
    ''' service, or a caught exception, ends with the function's default value, False.
    ''' </summary>
    Private Function ImportSetupCode(ByVal ProductID As String, ByRef Licensee As String, ByRef SerialNum As String, ByRef Key As String) As Boolean

        Try
            Dim ac As New wsPCA.ActivateCode
            Dim CurrentProductID As String = ""
            Dim pc As wsPCA.ProductCode = Nothing
            Dim newKey As New clsMain()

            newKey.GetCISSetupCodeInfo(CurrentProductID)
            ' The check ignores case, so "ab123" is refused when "AB123" is stored.
            If CurrentProductID.ToUpper() = ProductID.ToUpper() Then
                MessageBox.Show("Previously Used Product ID can not be used again on same machine. Please enter new Product ID.")
                Return False
            End If

            pc = ac.DownloadCode(ProductID, CISKey.wsPCA.ValdaLorProductLine.CIS)

            If Not pc Is Nothing Then
                If pc.Status Is Nothing Then
                    MsgBox("This Product ID has already been used or is invalid.")
                    Return False
                End If
                If pc.Status.Trim.Length > 0 And pc.Status.ToUpper() = "A" Then
                    Licensee = pc.OwnerName            'Name is passed by reference
                    SerialNum = pc.SerialNum           'Serial is passed by reference
                    Key = pc.ProductKey                'Key is passed by reference
                    Return True
                Else
                    MsgBox("This Product ID has already been used or is invalid.")
                    Return False
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Unsuccessful. Either web connection not present or product ID is inactive.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Splits the key across the four key boxes. SaveChanges joins them back with no separator.
    ''' </summary>
    Private Sub SetKeyValues(ByVal KeyValue As String)
        Dim Char1, Char2, Char3, Char4 As String
        Char1 = ""
        Char2 = ""
        Char3 = ""
        Char4 = ""

        Dim newKey As New clsMain()
        newKey.ParseKey(KeyValue, Char1, Char2, Char3, Char4)

        txtOwnerKey1.Text = Char1
        txtOwnerKey2.Text = Char2
        txtOwnerKey3.Text = Char3
        txtOwnerKey4.Text = Char4

        newKey = Nothing
    End Sub

    ''' <summary>
    ''' Fills the three serial boxes. SaveChanges rejoins them with "-" between parts.
    ''' </summary>
    Private Sub SetSerialValues(ByVal SerialNum As String)
        Dim Char1, Char2, Char3 As String
        Char1 = ""
        Char2 = ""
        Char3 = ""

        Dim newKey As New clsMain()
        newKey.ParseCISSerial(SerialNum, Char1, Char2, Char3)

        txtSerial1.Text = Char1
        txtSerial2.Text = Char2
        txtSerial3.Text = Char3

        newKey = Nothing
    End Sub

    Private Enum KeyFields
        KFOwner = 0
        KFSerial = 1
        KFKey = 2
    End Enum

    Private Sub SaveChanges(Optional ByVal DownloadDate As String = "")
        'save setup code and the downdate date

        Dim EsKey As CISKey.clsMain
        Dim SerialVal As String = ""
        Dim KeyVal As String = ""

        ' The dashes are added only if some part has non-space text. All blank gives "", and only
        ' the first box "AB" gives "AB--". The key has no such check, so four empty boxes save as
        ' "".
        If Len(Trim(txtSerial1.Text)) > 0 Or _
            Len(Trim(txtSerial2.Text)) > 0 Or _
            Len(Trim(txtSerial3.Text)) > 0 Then
            SerialVal = Me.txtSerial1.Text & "-" & Me.txtSerial2.Text & "-" & Me.txtSerial3.Text
        End If

        ' The key boxes are joined exactly as typed, with no trimming, unlike the checks above.
        KeyVal = txtOwnerKey1.Text & txtOwnerKey2.Text & txtOwnerKey3.Text & txtOwnerKey4.Text

        EsKey = New clsMain
        EsKey.SaveSetupCode(txtProductID.Text, _
                            Me.txtOwner.Text, SerialVal, KeyVal, DownloadDate, chkManual.Checked)

        EsKey = Nothing

        mbNeedCallerRefresh = True
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Yes checks the ID length, saves and closes. No closes without saving. Cancel, or an invalid
    ''' ID after Yes, leaves the form open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Dim result As DialogResult = DialogResult.Cancel
        Dim uMessage As String = "Previously entered Activation Code will be over written. Continue ?"
        Try
            result = MessageBox.Show(uMessage, "Save", MessageBoxButtons.YesNoCancel, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            Select Case result
                Case DialogResult.Cancel
                Case DialogResult.Yes
                    If txtProductID.Text.Trim().Length = ProductID_Length Then
                        SaveChanges()
                        Me.Close()
                    Else
                        MessageBox.Show("Invalid product ID entered.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Case DialogResult.No
                    Me.Close()
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' mbLoadingData is held True during setup so that control changes made here do not trigger the
    ''' auto-advance handlers.
    ''' </summary>
    Private Sub CodeSetup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            mbLoadingData = True
            mbNeedCallerRefresh = False
            ' Parenting the label to the picture box places it and draws it within that control.
            lblManual.Parent = Me.picActivate
            FormSetup(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        Finally
            mbLoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' When the first key box holds four non-space characters, focus moves to the next box. The
    ''' fourth box has no such handler.
    ''' </summary>
    Private Sub txtOwnerKey1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtOwnerKey1.TextChanged
        If Not mbLoadingData Then
            If txtOwnerKey1.Text.Trim().Length = 4 Then
                txtOwnerKey2.Focus()
            End If
        End If
    End Sub

    Private Sub txtOwnerKey2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtOwnerKey2.TextChanged
        If Not mbLoadingData Then
            If txtOwnerKey2.Text.Trim().Length = 4 Then
                txtOwnerKey3.Focus()
            End If
        End If
    End Sub

    Private Sub txtOwnerKey3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtOwnerKey3.TextChanged
        If Not mbLoadingData Then
            If txtOwnerKey3.Text.Trim().Length = 4 Then
                txtOwnerKey4.Focus()
            End If
        End If
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The form's height becomes the bottom edge of the visible group plus 35 pixels. For example,
    ''' a group with Top 200 and Height 150 gives a height of 385. The width is kept.
    ''' </summary>
    Private Sub FormSetup(ByVal ManualSetup As Boolean)
        'make manual controls visible and resize the form
        Me.grpManual.Visible = ManualSetup
        If ManualSetup Then
            Me.Size = New System.Drawing.Size(Me.Width, Me.grpManual.Top + Me.grpManual.Height + 35)
        Else
            Me.Size = New System.Drawing.Size(Me.Width, Me.grpWebActivation.Top + Me.grpWebActivation.Height + 35)
        End If
    End Sub
    ''' <summary>
    ''' Reveals the manual entry group, grows the form to fit it, and puts the cursor in the owner
    ''' box.
    ''' </summary>
    Private Sub lblManual_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblManual.Click
        Try
            FormSetup(True)
            Me.txtOwner.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
End Class
