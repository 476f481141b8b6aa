' Shows a sheet of labels in a TextControl. On Load it builds a new control and appends the label
' RTF template. It then writes the first column of each row of the constructor's DataTable into
' the table holding the Labels field, three labels to a table row. Email, PDF and RTF are always
' offered, and printing adds nothing to the page.
Imports TXTextControl

Public Class ucLabel
    Implements IucTxControl

    Private txTextControl_ As TextControl
    ''' <summary>
    ''' Set only by the constructor. Each row's first column becomes one label's text.
    ''' </summary>
    Private TemplateMMData_ As DataTable = Nothing
    Public Sub New(ByVal TemplateData As DataTable)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        TemplateMMData_ = TemplateData
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public ReadOnly Property TxControl() As TextControl Implements IucTxControl.TxControl
        Get
            Return txTextControl_
        End Get
    End Property

    Public ReadOnly Property ShowEmail() As Boolean Implements IucTxControl.ShowEmail
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property ShowPDF() As Boolean Implements IucTxControl.ShowPDF
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property ShowRTF() As Boolean Implements IucTxControl.ShowRTF
        Get
            Return True
        End Get
    End Property

    Public Sub OnPrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Implements IucTxControl.OnPrintPage

    End Sub

#Region "Instance Data Loading/Unloading handling routines"
    Private Sub ucTemplateTextControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    ''' <summary>
    ''' The template must be in the new control before MergeLabel can find its fields. Afterwards
    ''' the cursor goes to the start and editing is limited to read-and-select.
    ''' </summary>
    Private Sub LoadData()
        InitControl()
        LoadTemplate()
        MergeLabel(TemplateMMData_)
        With txTextControl_
            .Selection.Start = 0
            .Selection.Length = 0
            .EditMode = EditMode.ReadAndSelect
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the control in the same way as the worksheet control but attaches no text field
    ''' handlers. Layout and visibility are restored in Finally even if setup throws.
    ''' </summary>
    Private Sub InitControl()
        Try
            Me.SuspendLayout()
            Me.Visible = False

            If Me.Controls.Contains(txTextControl_) = True Then
                Me.Controls.Remove(txTextControl_)
            End If
            txTextControl_ = New TextControl
            txTextControl_.Dock = System.Windows.Forms.DockStyle.Fill
            txTextControl_.Font = New System.Drawing.Font("Arial", 10)
            txTextControl_.Name = "txTextControl_"
            txTextControl_.TabIndex = 0
            txTextControl_.ViewMode = ViewMode.PageView
            Me.Controls.Add(txTextControl_)
        Catch ex As Exception
            Throw
        Finally
            Me.ResumeLayout(True)
            Me.Visible = True
        End Try
    End Sub

    Private Sub LoadTemplate()
        Dim loadSettings As LoadSettings = GetTxLoadSettings()
        Dim sTemplate As String

        sTemplate = GetAppTemplateFolderName() & "Label.rtf"

        txTextControl_.Append(sTemplate, StreamType.RichTextFormat, loadSettings, AppendSettings.StartWithNewParagraph)
    End Sub

    Private Sub MergeLabel(ByVal LabelData As DataTable)

        Dim oAppFieldCollection As ApplicationFieldCollection
        oAppFieldCollection = txTextControl_.ApplicationFields

        ' Only a field named Labels is filled, and any other field in the template keeps its text.
        For Each AppFld As ApplicationField In oAppFieldCollection
            Dim sFieldName As String = AppFld.Parameters(0)
            Select Case sFieldName
                Case "Labels"
                    MergeData(AppFld, LabelData)

            End Select
        Next

    End Sub

    Private Sub MergeData(ByVal AppFld As ApplicationField, ByVal LabelData As DataTable)
        Dim oLabelTable As Table
        Dim LabelRows As Integer

        ' Three labels fit one row, and the row count is rounded up to a multiple of ten. For
        ' example, 25 labels need 9 rows, which rounds to 10, so 9 rows are added after the
        ' field's row.
        LabelRows = CInt(Math.Ceiling(LabelData.Rows.Count / 3))
        Dim TableRows As Integer = CInt(Math.Ceiling(LabelRows / 10)) * 10
        MoveToField(TxControl, AppFld)
        oLabelTable = TxControl.Tables.GetItem()
        If oLabelTable Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
        End If
        Dim lRow As Integer
        Dim lCell As Integer
        lCell = oLabelTable.Cells.GetItem().Row
        oLabelTable.Rows.Add(TableAddPosition.After, TableRows - 1)
        ' Filling starts at row 1 of the table, not at the field's row, and uses only columns 1, 3
        ' and 5. After column 5 it wraps to column 1 of the next row, so label 4 lands in row 2,
        ' column 1.
        lRow = 1
        lCell = 1
        For Each r As DataRow In LabelData.Rows
            oLabelTable.Cells.GetItem(lRow, lCell).Text = r(0).ToString
            Select Case lCell
                Case 1
                    lCell = 3
                Case 3
                    lCell = 5
                Case 5
                    lCell = 1
                    lRow += 1
            End Select

        Next

    End Sub

#End Region

End Class
