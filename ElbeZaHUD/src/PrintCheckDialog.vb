' Shows a modal choice of printer, paper tray, check layout and first check number, and exposes
' them through read-only properties once the form closes. On load it lists the installed printers
' and selects the system default, which raises the printer combo's change handler; that handler
' points the internal PrintDocument at the printer and reloads its paper sources. The check type
' starts from a per-user registry preference, and the radio handlers keep mChkType in step with
' the options. The print button validates the input, sets mbPrint and closes; closing any other
' way leaves DoPrint False, so callers should check it before reading the other values.
Imports Microsoft.Win32

Imports ElbeZa.Ledger.BO.Ledger
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinMaskedEdit

Public Class PrintCheckDialog
    Private msPrinter As String
    Private mbPrint As Boolean = False
    Private mChkType As PrintCheckType = 0
    Private miStartingCheckNumber As Integer

    Private docToPrint As New PrintDocument
    Private docPaperSource As PaperSource

    ''' <summary>
    ''' Created in code rather than by the designer, so the constructor sets all of its layout and
    ''' mask settings.
    ''' </summary>
    Friend WithEvents mskStartCheckNum As UltraMaskedEdit

    Public Sub New()
        InitializeComponent()

        ' Placed at the printer combo's left edge and one pixel below the check-number label's
        ' top, so it lines up with both. TabIndex 0 gives it first focus.
        mskStartCheckNum = New UltraMaskedEdit
        Me.Controls.Add(mskStartCheckNum)
        With mskStartCheckNum
            .EditAs = CType(11, EditAsType)
            .DisplayMode = MaskMode.Raw
            .PromptChar = Nothing
            .InputMask = "nnnnnnnnn"
            .Location = New System.Drawing.Point(cboPrinter.Left, _
                                               lblCheckNum.Top + 1)
            .Name = "mskStartCheckNum"
            .Size = New System.Drawing.Size(60, 20)
            .TabIndex = 0
        End With
    End Sub
    Public ReadOnly Property DoPrint() As Boolean

        Get
            Return (mbPrint)
        End Get
    End Property
    Public ReadOnly Property PrintChkType() As PrintCheckType

        Get
            Return (mChkType)
        End Get
    End Property
    Public ReadOnly Property PrinterName() As String

        Get
            Return (msPrinter)
        End Get
    End Property
    Public ReadOnly Property StartingCheckNumber() As Integer

        Get
            Return (miStartingCheckNumber)
        End Get
    End Property

    Public ReadOnly Property DocumentPaperSource() As PaperSource

        Get
            Return (docPaperSource)
        End Get
    End Property
    ''' <summary>
    ''' A missing key picks CCC, but an existing key without a CheckType value falls back to CSS.
    ''' Any other stored text matches neither case, so no option is checked and mChkType keeps its
    ''' initial value.
    ''' </summary>
    Private Sub SelectDefaultCheckPrinting()
        Dim strChkPrnType As String = ""
        Dim rk_app As RegistryKey

        rk_app = Registry.CurrentUser.OpenSubKey("Software\ValdaLor\HUD\Preference")
        If (rk_app Is Nothing) Then
            strChkPrnType = PrintCheckType.CCC.ToString
        Else
            strChkPrnType = rk_app.GetValue("CheckType", PrintCheckType.CSS.ToString)
            rk_app.Close()
        End If

        ' Setting Checked raises the option's CheckedChanged handler, which copies the type into
        ' mChkType.
        Select Case strChkPrnType
            Case PrintCheckType.CCC.ToString
                optCCC.Checked = True
            Case PrintCheckType.CSS.ToString
                optCSS.Checked = True
        End Select
    End Sub
    Private Sub PrintCheckDialog_Load(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sDefaultPrinter As String = docToPrint.PrinterSettings.PrinterName
        Dim sPrinter As String

        ' Setting SelectedIndex fires cboPrinter_SelectedIndexChanged, so the default printer's
        ' paper sources are loaded before the dialog appears.
        For Each sPrinter In PrinterSettings.InstalledPrinters
            Me.cboPrinter.Items.Add(sPrinter)

            If (sPrinter = sDefaultPrinter) Then
                Me.cboPrinter.SelectedIndex = Me.cboPrinter.Items.IndexOf(sPrinter)
            End If
        Next

        Call SelectDefaultCheckPrinting()
    End Sub
    ''' <summary>
    ''' Validation failures are thrown and caught locally, so the message box shows them and the
    ''' dialog stays open for correction.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            If (mChkType = PrintCheckType.NoneDefined) Then
                Throw New Exception("Select check type to print.")
            End If

            Dim sCkNum As String = mskStartCheckNum.GetText(MaskMode.Raw)

            If (sCkNum.Trim.Length = 0) Then
                Throw New Exception("Enter the first check # to be printed.")
            End If

            ' The raw text is implicitly converted to Integer. The nine-character mask keeps it
            ' within Integer's range, for example 999999999.
            miStartingCheckNumber = mskStartCheckNum.GetText(MaskMode.Raw)

            mbPrint = True

            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub optCCC_CheckedChanged(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles optCCC.CheckedChanged
        If (optCCC.Checked) Then
            mChkType = PrintCheckType.CCC
        End If
    End Sub

    Private Sub optCSS_CheckedChanged(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles optCSS.CheckedChanged
        If (optCSS.Checked) Then
            mChkType = PrintCheckType.CSS
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cboPrinter_SelectedIndexChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles cboPrinter.SelectedIndexChanged
        ' PrintDocument settings must name the new printer first, because LoadPaperSource reads
        ' its PaperSources collection.
        docToPrint.PrinterSettings.PrinterName = Me.cboPrinter.Text
        msPrinter = Me.cboPrinter.Text

        'Call loadprinter properties after selected printer has changed.
        LoadPaperSource()
    End Sub
    ''' <summary>
    ''' Clears and refills the tray combo from the current printer's paper sources, showing each one
    ''' by SourceName. If several trays report AutomaticFeed, the last one stays selected.
    ''' </summary>
    Private Sub LoadPaperSource()
        Dim ps As PaperSource
        Dim iSource As Integer

        With cboPaperSource
            .Items.Clear()
            .DisplayMember = "SourceName"
        End With

        For iSource = 0 To docToPrint.PrinterSettings.PaperSources.Count - 1
            ps = docToPrint.PrinterSettings.PaperSources(iSource)

            Me.cboPaperSource.Items.Add(ps)

            If (ps.Kind = PaperSourceKind.AutomaticFeed) Then
                Me.cboPaperSource.SelectedItem = ps
            End If
        Next
    End Sub
    Private Sub cboPaperSource_SelectedIndexChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles cboPaperSource.SelectedIndexChanged

        ' Holds the chosen PaperSource object itself, which the DocumentPaperSource property
        ' returns to the caller.
        docPaperSource = cboPaperSource.SelectedItem
    End Sub
End Class
