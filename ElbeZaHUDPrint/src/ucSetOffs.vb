' Builds a read-only set-offs document from a fixed template, "SetOffs.rtf", in a TX Text Control.
' On load it creates a fresh control, appends the template, merges the body fields, and then
' merges the header and footer fields. Three fields, "so.BS", "so.SL" and "so.LB", each become a
' table of set-off rows for one party pair: buyer-seller, seller-lender or lender-buyer. A pair
' with no non-blank rows has its template table marked, and that table is deleted only after every
' field has been visited. Every other field name is looked up in the purchase's print data.
Imports TXTextControl
Imports TXTextControl.Table
Imports DataView = System.Data.DataView

Public Class ucSetOffs
    Implements IucTxControl

    Private txTextControl_ As TextControl
    Private PurchaseBO_ As BO.Purchase
    ''' <summary>
    ''' Set-offs taken from the purchase at construction; each pair table is built from it.
    ''' </summary>
    Private SetOffsBO_ As BO.SetOffs


    ''' <summary>
    ''' Running ID for tables marked for deletion: 1001 for the first, 1002 for the next. It is not
    ''' reset between loads.
    ''' </summary>
    Private FldSignedID_ As Integer = 1000
    ''' <summary>
    ''' Holds tables found empty during MergeData until the field loop ends; the list is cleared
    ''' afterwards.
    ''' </summary>
    Private TablesToBeRemoved_ As New System.Collections.Generic.List(Of Table)

    Public Sub New(ByVal PurchaseBO As BO.Purchase)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        PurchaseBO_ = PurchaseBO
        SetOffsBO_ = PurchaseBO.GroupSetOffs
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
    ''' The document is built when the control loads, not in the constructor.
    ''' </summary>
    Private Sub ucLedgerStatement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub
#End Region

    ''' <summary>
    ''' Fields exist only after LoadTemplate, so the merge must follow it. Tables are deleted inside
    ''' MergeData, before the header and footer pass.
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
    ''' Removes any earlier control so each load begins with a blank document. The control is hidden
    ''' during setup and shown again in Finally, even when an exception is rethrown.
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
        Dim strTemplate As String = Common.GetAppTemplateFolderName() & "SetOffs.rtf"

        txTextControl_.Append(strTemplate, StreamType.RichTextFormat, OLS, AppendSettings.MergeDocument)
    End Sub

    Private Sub MergeData()

        Dim I As Integer = 1
        Dim Coll As ApplicationFieldCollection = txTextControl_.ApplicationFields
        Dim Fld As ApplicationField
        Dim strFld As String
        Dim dv As DataView
        Dim CombGrpID As BO.SetOffs.CombGrpID

        ' Dispatches on the field's first parameter. The outer case collects the three pair
        ' fields, and the inner case converts the name to a pair ID. Each case in the inner Select
        ' assigns CombGrpID, so no value carries over from the previous field.
        For Each Fld In Coll

            strFld = Fld.Parameters(0)
            Select Case strFld
                Case "so.BS", "so.SL", "so.LB"

                    Select Case strFld
                        Case "so.BS"
                            CombGrpID = BO.SetOffs.CombGrpID.BuyerSeller
                        Case "so.SL"
                            CombGrpID = BO.SetOffs.CombGrpID.SellerLender
                        Case "so.LB"
                            CombGrpID = BO.SetOffs.CombGrpID.LenderBuyer
                    End Select
                    dv = GetTransDataView(CombGrpID)
                    ' If a pair has rows, its data goes to the shared table-merge routine;
                    ' otherwise its table is only marked here and deleted after the loop.
                    If dv.Count > 0 Then
                        Main.MergeTableData(txTextControl_, Fld, dv)
                    Else
                        SetFieldTableToBeRemoved(txTextControl_, Fld)
                    End If
                Case Else
                    Fld.Text = PurchaseBO_.PrintBO.GetFieldData(strFld)
            End Select

        Next

        ' Deleting after the loop keeps the field collection unchanged while it is enumerated;
        ' tables are found again through the IDs assigned when they were marked.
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
    ''' Converts one pair's set-off rows into a string-only table. Blank rows are dropped, and
    ''' RowNum counts only the kept rows, so blank, filled, filled gives 1 and 2. Amount is
    ''' formatted so that -50 reads "(50.00)", and it is left unset when the source is empty.
    ''' </summary>
    Private Function GetTransDataView(ByVal PairValue As BO.SetOffs.CombGrpID) As DataView
        Dim TransDV As DataView = SetOffsBO_.GetDataView(PairValue)

        Dim TransDataTable As DataTable = New DataTable
        Dim TransDataRow As DataRow = Nothing
        Dim I As Integer
        Dim CurrentRowNumber As Integer = 0
        Dim ResponsiblePartyID As BO.SetOffs.PartyID = BO.SetOffs.PartyID.None

        With TransDataTable
            .Columns.Add("RowNum", System.Type.GetType("System.String"))
            .Columns.Add("Description", System.Type.GetType("System.String"))
            .Columns.Add("Amount", System.Type.GetType("System.String"))
            .Columns.Add("ResponsiblePartyID", System.Type.GetType("System.String"))
            .Columns.Add("PayPartyID", System.Type.GetType("System.String"))
        End With

        For I = 0 To TransDV.Count - 1

            If Not SetOffsBO_.IsRowBlank(TransDV.Item(I).Row) Then
                TransDataRow = TransDataTable.NewRow()
                CurrentRowNumber += 1
                TransDataRow("RowNum") = CurrentRowNumber
                TransDataRow("Description") = TransDV.Item(I)("Description").ToString()
                If TransDV.Item(I)("Amount").ToString.Trim.Length > 0 Then
                    TransDataRow("Amount") = Format(TransDV.Item(I)("Amount"), "#,##0.00;(#,##0.00)")
                End If
                ' Each cell is converted to the PartyID enum before ToString, so the table holds
                ' the member name instead of the stored number. The same variable is reused for
                ' PayPartyID.
                ResponsiblePartyID = TransDV.Item(I)("ResponsiblePartyID")
                TransDataRow("ResponsiblePartyID") = ResponsiblePartyID.ToString
                ResponsiblePartyID = TransDV.Item(I)("PayPartyID")
                TransDataRow("PayPartyID") = ResponsiblePartyID.ToString
                TransDataTable.Rows.Add(TransDataRow)
            End If
        Next
        Return TransDataTable.DefaultView
    End Function

    ''' <summary>
    ''' Marks the table that contains the field. A field outside any table marks nothing and does
    ''' not advance the ID counter.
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
    ''' A whitespace-only field is emptied on entry, and TextFieldLeft restores five spaces when it
    ''' is left blank.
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
