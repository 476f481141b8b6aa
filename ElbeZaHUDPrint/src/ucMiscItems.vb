' Builds a read-only, print-ready document for one group of miscellaneous purchase items by
' loading an RTF template into a TX Text Control and filling its application fields. When the
' control loads, LoadData runs the steps in a fixed order: create a fresh control, append the
' template, merge the body fields, then merge the header and footer fields. The "LineItems" field
' becomes a table of the group's non-blank rows. If the group has no such rows, the template table
' that holds the field is marked, and it is deleted only after the field loop ends. The group and
' party chosen at construction decide which rows and totals are used.
Imports TXTextControl
Imports TXTextControl.Table
Imports DataView = System.Data.DataView

Public Class ucMiscItems
    Implements IucTxControl


    Private txTextControl_ As TextControl
    Private PurchaseBO_ As BO.Purchase
    ''' <summary>
    ''' Template file name, relative to the application template folder; only the second constructor
    ''' replaces it.
    ''' </summary>
    Private TemplateName_ As String = "MiscItems.rtf"
    Private GrpNum_ As BO.MiscItems.GroupID
    Private LineFor_ As BO.MiscItems.ItemPartyID

    ''' <summary>
    ''' Seed for the IDs given to tables that will be deleted. It is never reset, so the first
    ''' marked table gets 1001, the next 1002, and so on for the life of the instance.
    ''' </summary>
    Private FldSignedID_ As Integer = 1000
    ''' <summary>
    ''' Tables whose line-item data came back empty; MergeData fills this list, then empties it once
    ''' the deletions are done.
    ''' </summary>
    Private TablesToBeRemoved_ As New System.Collections.Generic.List(Of Table)

    Public Sub New(ByVal PurchaseBO As BO.Purchase, ByVal GrpNum As BO.MiscItems.GroupID, ByVal LineFor As BO.MiscItems.ItemPartyID)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        PurchaseBO_ = PurchaseBO
        GrpNum_ = GrpNum
        LineFor_ = LineFor
    End Sub


    ''' <summary>
    ''' Uses a caller-supplied template but fixes the group to rbkprice and the party to Seller.
    ''' </summary>
    Public Sub New(ByVal PurchaseBO As BO.Purchase, ByVal TemplateName As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        PurchaseBO_ = PurchaseBO
        TemplateName_ = TemplateName
        GrpNum_ = BO.MiscItems.GroupID.rbkprice
        LineFor_ = BO.MiscItems.ItemPartyID.Seller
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


#Region "Template's Events"
    ''' <summary>
    ''' Every build happens here, so the document is filled only when the control first loads, not
    ''' at construction.
    ''' </summary>
    Private Sub ucLedgerStatement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub
#End Region

    ''' <summary>
    ''' Order matters: the fields exist only after LoadTemplate, and MergeData deletes tables before
    ''' the header and footer pass. The caret is then reset to the start and the document locked
    ''' against edits.
    ''' </summary>
    Private Sub LoadData()

        InitControl()
        LoadTemplate()
        MergeData()
        MergeHeaderFooterFields()

        With txTextControl_
            .Selection.Start = 0
            .Selection.Length = 0
            .EditMode = EditMode.ReadOnly
        End With
    End Sub

    ''' <summary>
    ''' Any earlier text control is removed before a new one is created, so a repeated load starts
    ''' from a blank document. The control stays hidden during setup, and Finally shows it again
    ''' even when the rethrown exception escapes.
    ''' </summary>
    Private Sub InitControl()

        Try
            SuspendLayout()
            Visible = False
            If (Controls.Contains(txTextControl_)) Then
                Controls.Remove(txTextControl_)
            End If
            txTextControl_ = New TextControl
            AddHandler txTextControl_.TextFieldEntered, AddressOf txTextControl__TextFieldEntered
            AddHandler txTextControl_.TextFieldLeft, AddressOf txTextControl__TextFieldLeft
            With txTextControl_
                .Dock = System.Windows.Forms.DockStyle.Fill
                .Font = New System.Drawing.Font("Arial", 10.0!)
                .Name = "txTextControl_"
                .TabIndex = 0
                .ViewMode = TXTextControl.ViewMode.Normal
            End With
            Controls.Add(txTextControl_)
        Catch ex As Exception
            Throw
        Finally
            ResumeLayout(True)
            Visible = True
        End Try
    End Sub

    Private Sub LoadTemplate()

        Dim OLS As LoadSettings = Main.GetTxLoadSettings()
        Dim strTemplate As String = Common.GetAppTemplateFolderName() & TemplateName_
        ' Appending with MergeDocument into the newly created, empty control yields the template
        ' alone.
        txTextControl_.Append(strTemplate, StreamType.RichTextFormat, OLS, AppendSettings.MergeDocument)
    End Sub

    ''' <summary>
    ''' Each field is dispatched on its first parameter. "LineNum" and "LineTot" come from the
    ''' group, "LineItems" becomes a table, and every other name goes to the purchase's print data.
    ''' The format prints 1234.5 as "1,234.50" and -1234.5 as "(1,234.50)".
    ''' </summary>
    Private Sub MergeData()

        Dim I As Integer = 1
        Dim Coll As ApplicationFieldCollection = txTextControl_.ApplicationFields
        Dim Fld As ApplicationField
        Dim strFld As String

        Dim dv As DataView
        For Each Fld In Coll

            strFld = Fld.Parameters(0)
            Select Case strFld
                Case "LineNum"
                    Fld.Text = PurchaseBO_.GroupMiscItems.GetHeaderDescription(GrpNum_)
                Case "LineTot"
                    Fld.Text = Format(PurchaseBO_.GroupMiscItems.GroupTotal(GrpNum_, LineFor_), "#,##0.00;(#,##0.00)")
                Case "LineItems"
                    dv = GetItemsDataView()
                    If dv.Count > 0 Then
                        Main.MergeTableData(txTextControl_, Fld, dv)
                    Else
                        SetFieldTableToBeRemoved(txTextControl_, Fld)
                    End If
                Case Else
                    Fld.Text = PurchaseBO_.PrintBO.GetFieldData(strFld)
            End Select

        Next

        ' Tables are deleted after the field loop, so the field collection is not altered while it
        ' is being enumerated. Deletion goes through the ID assigned in SetFieldTableToBeRemoved.
        For Each TblRemoved As Table In TablesToBeRemoved_
            txTextControl_.Tables.Remove(TblRemoved.ID)
        Next
        ClearTableToBeRemoved()
    End Sub

    Private Sub MergeHeaderFooterFields()

        Dim SO As Section
        Dim HF As HeaderFooter
        Dim Fld As ApplicationField
        Dim strFld As String

        For Each SO In txTextControl_.Sections
            For Each HF In SO.HeadersAndFooters
                For Each Fld In HF.ApplicationFields
                    strFld = Fld.Parameters(0)
                    Fld.Text = PurchaseBO_.PrintBO.GetFieldData(strFld)
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Copies the group's rows into a string-only table for the merge. Blank rows are skipped and
    ''' numbering counts only the rows that are kept: if the source rows are blank, filled, filled,
    ''' the output is RowNum 1 and 2. An empty Amount leaves that cell unset instead of formatting
    ''' it.
    ''' </summary>
    Private Function GetItemsDataView() As DataView
        Dim TransDV As DataView = PurchaseBO_.GroupMiscItems.GetDataView(GrpNum_, LineFor_)

        Dim TransDataTable As DataTable = New DataTable
        Dim TransDataRow As DataRow = Nothing
        Dim I As Integer
        Dim CurrentRowNumber As Integer = 0

        With TransDataTable
            .Columns.Add("RowNum", System.Type.GetType("System.String"))
            .Columns.Add("Description", System.Type.GetType("System.String"))
            .Columns.Add("Amount", System.Type.GetType("System.String"))
        End With

        For I = 0 To TransDV.Count - 1

            If Not PurchaseBO_.GroupMiscItems.IsRowBlank(TransDV.Item(I).Row) Then
                TransDataRow = TransDataTable.NewRow()
                CurrentRowNumber += 1
                TransDataRow("RowNum") = CurrentRowNumber
                TransDataRow("Description") = TransDV.Item(I)("Description").ToString()
                If TransDV.Item(I)("Amount").ToString.Trim.Length > 0 Then
                    TransDataRow("Amount") = Format(TransDV.Item(I)("Amount"), "#,##0.00;(#,##0.00)")
                End If
                TransDataTable.Rows.Add(TransDataRow)
            End If
        Next
        Return TransDataTable.DefaultView
    End Function

    ''' <summary>
    ''' Moves the selection to the field and takes the table at that spot. If the field is not
    ''' inside a table, nothing is marked and no ID is used up.
    ''' </summary>
    Private Sub SetFieldTableToBeRemoved(ByVal TxCtrl As TextControl, ByVal AppFld As ApplicationField)

        Dim TCD As Table = Nothing

        Main.MoveToField(TxCtrl, AppFld)
        TCD = TxCtrl.Tables.GetItem()
        If TCD IsNot Nothing Then
            FldSignedID_ += 1
            TCD.ID = FldSignedID_
            TablesToBeRemoved_.Add(TCD)
        End If
    End Sub

    Private Sub ClearTableToBeRemoved()
        TablesToBeRemoved_.Clear()
    End Sub

    ''' <summary>
    ''' A field that holds only whitespace is emptied when the caret enters it; TextFieldLeft puts
    ''' five spaces back when it is left empty.
    ''' </summary>
    Private Sub txTextControl__TextFieldEntered(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)
        If e.TextField.Text.Trim.Length = 0 Then
            e.TextField.Text = ""
        End If
    End Sub

    Private Sub txTextControl__TextFieldLeft(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)
        If e.TextField.Text.Trim.Length = 0 Then
            e.TextField.Text = "     "
        End If
    End Sub
End Class
