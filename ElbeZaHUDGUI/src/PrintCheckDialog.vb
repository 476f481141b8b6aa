' Shows a modal choice of printer, paper tray, check layout and first check number, then hands the
' choices back to the caller through read-only properties. On load, the installed printers fill
' the combo box and the default printer is selected. That selection sets the document's printer
' and reloads its paper sources. The saved registry preference then picks the check layout option.
' Print only sets DoPrint to True after validation passes, so a caller should read the other
' properties only when DoPrint is True.
Imports System.Drawing.Printing
Imports ElbeZa.HUD.CheckPrint
Imports Microsoft.Win32
Public Class PrintCheckDialog
    Inherits System.Windows.Forms.Form

#Region " Class Members.... "
    Private msPrinter As String
    ''' <summary>
    ''' Stays False unless Print validation succeeds, so closing the form any other way reports that
    ''' nothing should be printed.
    ''' </summary>
    Private mbPrint As Boolean = False
    ''' <summary>
    ''' Starts as None and changes only through the two option buttons, so Print rejects the form
    ''' until one is checked.
    ''' </summary>
    Private mChkType As Constants.PrintCheckType = Constants.PrintCheckType.None
    Private miStartingCheckNumber As Int32
    ''' <summary>
    ''' Used only to list printers and their paper sources; nothing is printed from this form.
    ''' </summary>
    Private docToPrint As New PrintDocument
    Private docPaperSource As PaperSource
#End Region

#Region " Props.... "
    Public ReadOnly Property DoPrint() As Boolean
        Get
            Return mbPrint
        End Get
    End Property
    Public ReadOnly Property PrintChkType() As Constants.PrintCheckType
        Get
            Return mChkType
        End Get
    End Property
    Public ReadOnly Property PrinterName() As String
        Get
            Return msPrinter
        End Get
    End Property
    Public ReadOnly Property StartingCheckNumber() As Int32
        Get
            Return miStartingCheckNumber
        End Get
    End Property
    Public ReadOnly Property DocumentPaperSource() As PaperSource
        Get
            Return docPaperSource
        End Get
    End Property
#End Region

    Public Sub New()
        Me.InitializeComponent()
        ' Built in code after InitializeComponent so its position can be taken from the designer's
        ' printer combo and check-number label.
        Me.mskStartCheckNum = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Controls.Add(Me.mskStartCheckNum)
        With Me.mskStartCheckNum
            .EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
            .DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            .PromptChar = CChar("")
            ' Nine digits cap the value at 999,999,999, which fits in an Int32 (max
            ' 2,147,483,647), so the CInt conversion in Print cannot overflow.
            .InputMask = "nnnnnnnnn"
            .Location = New System.Drawing.Point(Me.cboPrinter.Left, Me.lblCheckNum.Top + 1)
            .Name = "mskStartCheckNum"
            .Size = New System.Drawing.Size(60, 20)
            .TabIndex = 0
        End With
    End Sub

#Region " Helper Routines... "
    Private Sub SelectDefaultCheckPrinting()
        Dim ChkType As String = ""
        Dim PrefKey As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ValdaLor\HUD\Preference")
        If PrefKey Is Nothing Then
            ChkType = Constants.PrintCheckType.Continuous
        Else
            ' Reads the stored CheckType preference and falls back to CheckSheetSingle when the
            ' value is absent.
            ChkType = CStr(PrefKey.GetValue("CheckType", Constants.PrintCheckType.CheckSheetSingle))
            PrefKey.Close()
        End If
        ' Matches against the enum member names. A value that matches neither leaves both options
        ' unchecked, so the user must pick one.
        Select Case ChkType
            Case Constants.PrintCheckType.Continuous.ToString
                Me.optCCC.Checked = True
            Case Constants.PrintCheckType.CheckSheetSingle.ToString
                Me.optCSS.Checked = True
        End Select
    End Sub
#End Region

#Region " Event Handlers.... "
    Private Sub PrintCheckDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DefaultPrinter As String = docToPrint.PrinterSettings.PrinterName

        For Each sPrinter As String In PrinterSettings.InstalledPrinters
            Me.cboPrinter.Items.Add(sPrinter)
            If sPrinter = DefaultPrinter Then
                ' Setting SelectedIndex raises cboPrinter_SelectedIndexChanged, which records the
                ' printer and loads its paper sources. If the default printer is not installed,
                ' nothing is selected and both stay unset.
                Me.cboPrinter.SelectedIndex = Me.cboPrinter.Items.IndexOf(sPrinter)
            End If
        Next
        Me.SelectDefaultCheckPrinting()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            ' Validation failures are thrown so the Catch shows them in one message box. The
            ' dialog stays open and mbPrint stays False.
            If mChkType = Constants.PrintCheckType.None Then Throw New Exception("Select check type to print.")
            Dim s As String = mskStartCheckNum.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            If s.Trim.Length = 0 Then Throw New Exception("Enter the first check # to be printed.")
            ' For example, typing 1001 gives StartingCheckNumber = 1001.
            miStartingCheckNumber = CInt(mskStartCheckNum.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
            mbPrint = True
            Me.Close()
        Catch ex As Exception
            'Reset the current to back to normal.
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            ' The cursor is reset before the message box so the user does not see a wait cursor
            ' while the message is shown.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            'Reset the current to back to normal.
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub optCCC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCCC.CheckedChanged
        If Me.optCCC.Checked = True Then mChkType = Constants.PrintCheckType.Continuous
    End Sub

    Private Sub optCSS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCSS.CheckedChanged
        If Me.optCSS.Checked = True Then mChkType = Constants.PrintCheckType.CheckSheetSingle
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cboPrinter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPrinter.SelectedIndexChanged
        'The Printer document's "Printer settings" determines the printer to use.
        docToPrint.PrinterSettings.PrinterName = Me.cboPrinter.Text
        msPrinter = Me.cboPrinter.Text
        ' The paper sources differ per printer, so the tray list is rebuilt on every printer
        ' change.
        LoadPaperSource()
    End Sub
#End Region

    Private Sub LoadPaperSource()

        'Load the paper sources.
        With Me.cboPaperSource
            .Items.Clear()
            ' PaperSource objects are added directly, and SourceName supplies the text shown for
            ' each.
            .DisplayMember = "SourceName"
        End With
        Dim src As PaperSource
        For i As Int32 = 0 To docToPrint.PrinterSettings.PaperSources.Count - 1
            src = docToPrint.PrinterSettings.PaperSources(i)
            Me.cboPaperSource.Items.Add(src)
            ' If several trays are AutomaticFeed, the last one in the list ends up selected. If
            ' none are, no tray is preselected.
            If src.Kind = PaperSourceKind.AutomaticFeed Then
                Me.cboPaperSource.SelectedItem = src
            End If
        Next

    End Sub

    Private Sub cboPaperSource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPaperSource.SelectedIndexChanged
        ' Stores the chosen tray for the caller, or Nothing when the selection is cleared.
        docPaperSource = CType(cboPaperSource.SelectedItem, PaperSource)
    End Sub
End Class
