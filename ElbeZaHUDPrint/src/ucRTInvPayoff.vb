' Produces a combined read-only document that can hold an invoice and one payoff page per release
' track, each built from its own RTF template. Each template is loaded into a hidden TX Text
' Control, its fields are filled there, and then it is saved as an RTF string and appended to the
' visible control. The hidden control is reloaded for every part, so each track starts from an
' unmerged copy of the template. The invoice, when requested, always comes before the payoffs. If
' neither flag is set, the visible control stays empty.
Imports TXTextControl

Public Class ucRTInvPayoff
    Implements IucTxControl

    Private txTextControl_ As TextControl
    ''' <summary>
    ''' Work area for one template at a time; it is added to Controls behind the visible control and
    ''' is never docked.
    ''' </summary>
    Private txTextHiddenControl_ As TextControl
    Private PurchaseBO_ As BO.Purchase
    Private PrintInvoice_ As Boolean = False
    Private PrintPayoff_ As Boolean = False

    Public Sub New(ByVal PurchaseBO As BO.Purchase, ByVal PrintInvoice As Boolean, ByVal PrintPayoff As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        PurchaseBO_ = PurchaseBO
        PrintPayoff_ = PrintPayoff
        PrintInvoice_ = PrintInvoice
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
    Private Sub ucRTInvPayoff_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub
#End Region

    ''' <summary>
    ''' No separate merge step is needed here, because LoadTemplate merges each part before
    ''' appending it; the remaining steps place the caret at the start and lock the document.
    ''' </summary>
    Private Sub LoadData()

        InitControl()
        LoadTemplate()
        With txTextControl_
            .Selection.Start = 0
            .Selection.Length = 0
            .EditMode = EditMode.ReadOnly
        End With
    End Sub

    ''' <summary>
    ''' Replaces any previous visible control, so a repeated load does not stack documents.
    ''' Visibility is restored in Finally even when the exception is rethrown.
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

    ''' <summary>
    ''' The hidden control is recreated first, because every part is loaded into it. The payoff loop
    ''' reloads the template for each track; with two tracks, two payoff copies follow the invoice.
    ''' </summary>
    Private Sub LoadTemplate()

        Dim OLS As LoadSettings = Main.GetTxLoadSettings()
        Dim strTemplate As String = ""

        SetHiddenTextControl()

        If PrintInvoice_ Then
            strTemplate = Common.GetRTTemplateFullName(Constants.RTTemplateID.RT_INVOICE_TEMPLATEfile)
            ' Load replaces the hidden control's contents, unlike Append, so text left over from
            ' an earlier part is discarded.
            txTextHiddenControl_.Load(strTemplate, StreamType.RichTextFormat, OLS)
            MergeData()
            AppendHiddenToMainControl()
        End If
        If PrintPayoff_ Then
            strTemplate = Common.GetRTTemplateFullName(Constants.RTTemplateID.RT_PAYOFF_TEMPLATEfile)
            For Each RT As BO.Track In PurchaseBO_.ReleaseTrackBO.TracksList
                txTextHiddenControl_.Load(strTemplate, StreamType.RichTextFormat, OLS)
                MergeLienData(RT)
                AppendHiddenToMainControl()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Every invoice field, including those in headers and footers, is filled from the purchase's
    ''' print data.
    ''' </summary>
    Private Sub MergeData()

        Dim I As Integer = 1
        Dim Coll As ApplicationFieldCollection = txTextHiddenControl_.ApplicationFields
        Dim Fld As ApplicationField
        Dim strFld As String

        For Each Fld In Coll

            strFld = Fld.Parameters(0)
            Fld.Text = PurchaseBO_.PrintBO.GetFieldData(strFld)
        Next
        MergeHeaderFooterFields(txTextHiddenControl_)
    End Sub

    ''' <summary>
    ''' Header and footer fields are filled from the purchase, not the track, even on payoff pages.
    ''' </summary>
    Private Sub MergeLienData(ByVal RT As BO.Track)

        Dim I As Integer = 1
        Dim Coll As ApplicationFieldCollection = txTextHiddenControl_.ApplicationFields
        Dim Fld As ApplicationField
        Dim strFld As String

        For Each Fld In Coll

            strFld = Fld.Parameters(0)
            'if this fx has a dot in the name it means that this is a compound fx. Ex. Mortgage.MortgageComments -- in this case all the mortgage comments will
            'be stored in the fld. In any other case the fx has no dot in the name and it will be calculated using the line the user is querring for
            If strFld.Contains(".") Then
                Fld.Text = PurchaseBO_.PrintBO.GetFieldData(strFld)
            Else
                Fld.Text = RT.GetFieldData(strFld)
            End If
        Next
        MergeHeaderFooterFields(txTextHiddenControl_)
    End Sub

    ''' <summary>
    ''' Takes the control as a parameter so the hidden control can be passed in before its content
    ''' is copied out.
    ''' </summary>
    Private Sub MergeHeaderFooterFields(ByVal Ctrl As TextControl)

        Dim SO As Section
        Dim HF As HeaderFooter
        Dim Fld As ApplicationField
        Dim strFld As String

        For Each SO In Ctrl.Sections
            For Each HF In SO.HeadersAndFooters
                For Each Fld In HF.ApplicationFields
                    strFld = Fld.Parameters(0)
                    Fld.Text = PurchaseBO_.PrintBO.GetFieldData(strFld)
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Save fills RtfText through its ByRef argument, and that whole document is then appended with
    ''' MergeDocument after whatever the visible control already holds.
    ''' </summary>
    Private Sub AppendHiddenToMainControl()

        Dim RtfText As String = ""
        Dim OLS As LoadSettings = Main.GetTxLoadSettings()

        txTextHiddenControl_.Save(RtfText, StringStreamType.RichTextFormat)
        txTextControl_.Append(RtfText, StringStreamType.RichTextFormat, OLS, AppendSettings.MergeDocument)
    End Sub


    ''' <summary>
    ''' SendToBack keeps the hidden control behind the docked visible one, and removing the old
    ''' instance first stops hidden controls from piling up across loads.
    ''' </summary>
    Private Sub SetHiddenTextControl()

        If Me.Controls.Contains(txTextHiddenControl_) Then
            Me.Controls.Remove(txTextHiddenControl_)
        End If

        txTextHiddenControl_ = New TextControl

        With txTextHiddenControl_
            .Name = "txTextHiddenControl_"
            .ViewMode = TXTextControl.ViewMode.Normal
            .SendToBack()
        End With

        Me.Controls.Add(txTextHiddenControl_)
    End Sub

    ''' <summary>
    ''' Empties a whitespace-only field on entry; the TextFieldLeft handler restores five spaces
    ''' when the field is left empty.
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
