' Shows a GFE/HUD worksheet for one purchase in a TextControl. On Load it gets the data provider
' plugin, builds a new TextControl, appends the worksheet RTF template and fills each application
' field from the purchase's print data. The HudGFE field is expanded into a table with one row per
' printable GFE entry. The license status given to the constructor decides whether email, PDF and
' RTF are offered and whether each printed page gets a rotated DEMO watermark.
Imports TXTextControl
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Data
Imports DataView = System.Data.DataView

Public Class ucHudGfe
    Implements IucTxControl

    ''' <summary>
    ''' Set in Load only when still unset. It must be assigned before LoadData runs, because
    ''' GetTolerenceDescription reads from it.
    ''' </summary>
    Private moDataProvider_ As IDataProvider

    Private txTextControl_ As TextControl
    Private PurchaseBO_ As ElbeZa.HUD.BO.Purchase
    Private LicStatus_ As HUDKey.clsMain.HUDModStatus
    Public Sub New(ByVal PurchaseBO As Purchase, ByVal LicStatus As HUDKey.clsMain.HUDModStatus)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        PurchaseBO_ = PurchaseBO
        LicStatus_ = LicStatus
    End Sub

    Public ReadOnly Property TxControl() As TextControl Implements IucTxControl.TxControl
        Get
            Return txTextControl_
        End Get
    End Property

    ''' <summary>
    ''' All three Show properties return True for any nonzero license status. They return False only
    ''' for zero, the same value that turns on the DEMO watermark.
    ''' </summary>
    Public ReadOnly Property ShowEmail() As Boolean Implements IucTxControl.ShowEmail
        Get
            Return (LicStatus_ <> 0)
        End Get
    End Property

    Public ReadOnly Property ShowPDF() As Boolean Implements IucTxControl.ShowPDF
        Get
            Return (LicStatus_ <> 0)
        End Get
    End Property

    Public ReadOnly Property ShowRTF() As Boolean Implements IucTxControl.ShowRTF
        Get
            Return (LicStatus_ <> 0)
        End Get
    End Property

    ''' <summary>
    ''' Draws only when the license status is zero. It shifts the origin by fixed offsets, rotates
    ''' by an angle chosen from the page orientation and writes DEMO in 175-point bold Arial.
    ''' </summary>
    Public Sub OnPrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Implements IucTxControl.OnPrintPage
        Dim g As Graphics = e.Graphics
        If (LicStatus_ = 0) Then

            g.TranslateTransform(75.0F, 675.0F)
            Dim angle As Single
            If e.PageSettings.Landscape = True Then
                angle = 290.0F
            Else
                angle = 320.0F
            End If

            g.RotateTransform(angle)

            Using DemoFont As New Font("Arial", 175, FontStyle.Bold)
                g.DrawString("DEMO", DemoFont, Brushes.Black, 0, 0)
            End Using
        End If
    End Sub

#Region "Instance Data Loading/Unloading handling routines"
    Private Sub ucHudGfe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider"), IDataProvider)
        End If
        LoadData()
    End Sub

    ''' <summary>
    ''' InitControl must create the control before the template is appended, and the merges need the
    ''' fields the template brings in. Afterwards the cursor is put at the start and editing is
    ''' limited to read-and-select.
    ''' </summary>
    Private Sub LoadData()
        InitControl()
        LoadTemplate()
        MergeData()
        'fill tx header and footer fields
        MergeHeaderFooterFields(txTextControl_, PurchaseBO_)
        With txTextControl_
            .Selection.Start = 0
            .Selection.Length = 0
            .EditMode = EditMode.ReadAndSelect
        End With
    End Sub

    Private Sub InitControl()
        Try
            Me.SuspendLayout()
            Me.Visible = False

            ' Removes the control left by an earlier load so that a reload does not stack two of
            ' them.
            If Me.Controls.Contains(txTextControl_) = True Then
                Me.Controls.Remove(txTextControl_)
            End If
            txTextControl_ = New TextControl
            AddHandler txTextControl_.TextFieldEntered, AddressOf txTextControl__TextFieldEntered
            AddHandler txTextControl_.TextFieldLeft, AddressOf txTextControl__TextFieldLeft

            txTextControl_.Dock = System.Windows.Forms.DockStyle.Fill
            txTextControl_.Font = New System.Drawing.Font("Arial", 10)
            txTextControl_.Name = "txTextControl_"
            txTextControl_.TabIndex = 0
            txTextControl_.ViewMode = ViewMode.PageView
            Me.Controls.Add(txTextControl_)
        Catch ex As Exception
            Throw
        Finally
            ' Runs even when setup throws, so layout resumes and the control is shown again before
            ' the exception propagates.
            Me.ResumeLayout(True)
            Me.Visible = True
        End Try
    End Sub

    Private Sub LoadTemplate()
        Dim loadSettings As LoadSettings = GetTxLoadSettings()
        Dim sTemplate As String

        sTemplate = GetAppTemplateFolderName() & "GFE-HUD Worksheet.rtf"

        txTextControl_.Append(sTemplate, StreamType.RichTextFormat, loadSettings, AppendSettings.StartWithNewParagraph)
    End Sub

    Private Sub MergeData()

        Dim oAppFieldCollection As ApplicationFieldCollection
        oAppFieldCollection = txTextControl_.ApplicationFields

        ' Each field's first parameter is its name. HudGFE expands into the GFE table, and any
        ' other name is fetched as a single value from the purchase's print data.
        For Each AppFld As ApplicationField In oAppFieldCollection
            Dim sFieldName As String = AppFld.Parameters(0)
            Select Case sFieldName
                Case "HudGFE"
                    MergeGFEData(AppFld)

                Case Else
                    AppFld.Text = PurchaseBO_.PrintBO.GetFieldData(sFieldName)

            End Select
        Next

    End Sub

    ''' <summary>
    ''' Moves the input position onto the field so that Tables.GetItem returns the table holding it,
    ''' and throws if the field is not in a table. With no GFE rows the field just gets one space.
    ''' </summary>
    Private Sub MergeGFEData(ByVal AppFld As ApplicationField)
        Dim oDvGFE As DataView = Nothing

        oDvGFE = PurchaseBO_.GroupGFE.GetDataView(-1)
        MoveToField(txTextControl_, AppFld)

        If oDvGFE.Count > 0 Then
            Dim oGFETable As Table
            oGFETable = txTextControl_.Tables.GetItem()
            If oGFETable Is Nothing Then
                Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
            End If
            FillToleranceData(oGFETable, oDvGFE)
        Else
            AppFld.Text = " "
        End If
    End Sub

    Private Sub FillToleranceData(ByVal GFETable As Table, ByVal dv As DataView)
        Dim lCell As Integer
        Dim i As Integer
        Dim bDataIns As Boolean

        ' Writing starts in the field's row. Each later printable row first adds one table row and
        ' moves lCell down. For example, three printable rows out of five fill rows r, r+1 and
        ' r+2, and rejected rows take no table row.
        lCell = GFETable.Cells.GetItem().Row
        bDataIns = False
        For i = 0 To dv.Count - 1
            If PurchaseBO_.GroupGFE.IsRowOkToPrint(dv(i)) Then
                If bDataIns Then
                    GFETable.Rows.Add(TableAddPosition.After, 1)
                End If

                With GFETable.Cells

                    .GetItem(lCell, 1).Text = PurchaseBO_.GroupGFE.GetFieldDataToPrint(dv(i), "Description")
                    .GetItem(lCell, 2).Text = GetTolerenceDescription(CType(dv(i).Item("ToleranceID"), grpGFE.ToleranceType))
                    .GetItem(lCell, 3).Text = PurchaseBO_.GroupGFE.GetFieldDataToPrint(dv(i), "Reference")
                    .GetItem(lCell, 4).Text = PurchaseBO_.GroupGFE.GetFieldDataToPrint(dv(i), "HudRef")

                    .GetItem(lCell, 5).Text = PurchaseBO_.GroupGFE.GetFieldDataToPrint(dv(i), "POCAmount")
                    .GetItem(lCell, 6).Text = PurchaseBO_.GroupGFE.GetFieldDataToPrint(dv(i), "HUDAmount")
                    .GetItem(lCell, 7).Text = PurchaseBO_.GroupGFE.GetFieldDataToPrint(dv(i), "GFEAmount")
                    .GetItem(lCell, 8).Text = PurchaseBO_.GroupGFE.GetFieldDataToPrint(dv(i), "Total")
                End With
                bDataIns = True
                lCell += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' TenPct, Transfer and NoTolerance show the NoLimit description, and NotSet, ZeroPct and
    ''' NoCtrl show the Control1 description. Any other type shows the entry whose TID equals its
    ''' own value. Returns an empty string when nothing matches, and fetches the whole list again on
    ''' every call, once per printed row.
    ''' </summary>
    Private Function GetTolerenceDescription(ByVal Tol As grpGFE.ToleranceType) As String
        Dim sResult As String = ""
        Dim sFilter As String = ""

        Dim dt As DataTable
        dt = moDataProvider_.GetToleranceCompleteList(True)
        Dim dv As DataView = New DataView(dt)

        Select Case Tol
            Case grpGFE.ToleranceType.TenPct, grpGFE.ToleranceType.Transfer, grpGFE.ToleranceType.NoTolerance
                sFilter = "TID = " & grpGFE.ToleranceType.NoLimit
            Case grpGFE.ToleranceType.NotSet, grpGFE.ToleranceType.ZeroPct, grpGFE.ToleranceType.NoCtrl
                sFilter = "TID = " & grpGFE.ToleranceType.Control1
            Case Else
                sFilter = "TID = " & CType(Tol, Integer)
        End Select
        If sFilter.Trim.Length > 0 Then
            dv.RowFilter = sFilter
            If dv.Count > 0 Then
                sResult = dv(0).Item("Description").ToString
            End If
        End If
        Return sResult
    End Function

#End Region

    ''' <summary>
    ''' Paired with the TextFieldLeft handler. A whitespace-only field is emptied when entered and
    ''' refilled with five spaces when left, so a blank field never stays with no text.
    ''' </summary>
    Private Sub txTextControl__TextFieldEntered(ByVal sender As Object, ByVal e As TextFieldEventArgs)
        If e.TextField.Text.Trim.Length = 0 Then
            e.TextField.Text = ""
        End If
    End Sub

    Private Sub txTextControl__TextFieldLeft(ByVal sender As Object, ByVal e As TextFieldEventArgs)
        If e.TextField.Text.Trim.Length = 0 Then
            e.TextField.Text = "     "

        End If
    End Sub
End Class
