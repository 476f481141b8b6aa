' Lets the user pick a printer, paper size and paper source, and hands the picks back through
' three string properties. The caller sets the properties before showing the form. On load, the
' form selects the matching installed printer, and the printer handler then refills both paper
' lists from that printer's settings. Each paper combo change writes straight back to its field,
' so the properties hold the last choice when OK closes the form.
Imports System.Drawing.Printing

Public Class frmPrintSetup
    Private msPrinter As String = ""
    ''' <summary>
    ''' Holds the printer settings the paper lists are read from; its PrinterName decides which
    ''' sizes and sources are offered.
    ''' </summary>
    Private docToPrint As New PrintDocument()
    Private msPaperSize As String = ""
    Private msPaperSource As String = ""
    ''' <summary>
    ''' Gets and sets the printer name
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PrinterName() As String
        Get
            Return msPrinter
        End Get
        Set(ByVal Value As String)
            msPrinter = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets and sets the paper size
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PaperSize() As String
        Get
            Return msPaperSize
        End Get
        Set(ByVal Value As String)
            msPaperSize = Value
        End Set
    End Property
    Public Property PaperSource() As String
        Get
            Return msPaperSource
        End Get
        Set(ByVal Value As String)
            msPaperSource = Value
        End Set
    End Property
    ''' <summary>
    ''' Loads the paper source combobox
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadPaperSource()
        Dim objPaperSource As PaperSource

        ' Clearing first keeps sources of a previously chosen printer from staying in the list.
        cboPaperSource.Items.Clear()
        For Each objPaperSource In docToPrint.PrinterSettings.PaperSources
            cboPaperSource.Items.Add(objPaperSource.SourceName)
            ' Selecting the printer's default source raises the source change handler, which
            ' overwrites msPaperSource with that default.
            If Not docToPrint.DefaultPageSettings.PaperSource Is Nothing AndAlso objPaperSource.SourceName = docToPrint.DefaultPageSettings.PaperSource.SourceName Then
                cboPaperSource.SelectedItem = objPaperSource.SourceName
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads the Paper Size combobox
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadPaperSize()
        Dim objPaperSize As PaperSize

        cboPaperSize.Items.Clear()
        For Each objPaperSize In docToPrint.PrinterSettings.PaperSizes
            cboPaperSize.Items.Add(objPaperSize.PaperName)
            If Not docToPrint.DefaultPageSettings.PaperSize Is Nothing AndAlso objPaperSize.PaperName = docToPrint.DefaultPageSettings.PaperSize.PaperName Then
                cboPaperSize.SelectedItem = objPaperSize.PaperName
            End If
        Next
    End Sub
    Private Sub cboPaperSource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPaperSource.SelectedIndexChanged
        msPaperSource = CStr(cboPaperSource.SelectedItem)
    End Sub

    Private Sub cboPrinter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPrinter.SelectedIndexChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The printer name must be set before the two loads, because they read the paper lists
            ' from these settings.
            docToPrint.PrinterSettings.PrinterName = cboPrinter.Text
            msPrinter = cboPrinter.Text
            LoadPaperSource()
            LoadPaperSize()
        Catch ex As Exception
            ' The wait cursor is reset before the message box so the error is not shown under it.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmPrintSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim msSelPaperSize, msSelPaperSource, msSelPrinter, sPrinter As String

            'Caching the Selected settings
            docToPrint.PrinterSettings.PrinterName = msPrinter
            msSelPrinter = docToPrint.PrinterSettings.PrinterName
            ' The caller's size and source are copied before the printer list is filled, because
            ' selecting a printer reloads the paper lists and overwrites both fields with the
            ' printer's defaults. For example, if the caller sets "A4" and the printer default is
            ' "Letter", msPaperSize is "Letter" after the loop, while msSelPaperSize is still "A4"
            ' and is restored below.
            msSelPaperSize = msPaperSize
            msSelPaperSource = msPaperSource

            For Each sPrinter In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                cboPrinter.Items.Add(sPrinter)
                ' If no installed printer matches, nothing is selected, the paper lists are never
                ' loaded and stay empty.
                If sPrinter = msSelPrinter Then
                    cboPrinter.SelectedIndex = cboPrinter.Items.IndexOf(sPrinter)
                End If
            Next

            ' Setting the selected paper source

            If msSelPaperSource.Length > 0 AndAlso cboPaperSource.Items.IndexOf(msSelPaperSource) > -1 Then
                ' The caller's value is reapplied only when it is set and the chosen printer still
                ' lists it; otherwise the printer default selected during loading stays.
                cboPaperSource.SelectedItem = msSelPaperSource
            End If

            ' Setting the select paper size
            If msSelPaperSize.Length > 0 AndAlso cboPaperSize.Items.IndexOf(msSelPaperSize) > -1 Then
                ' Selecting it raises the size handler, which writes the value back into
                ' msPaperSize.
                cboPaperSize.SelectedItem = msSelPaperSize
            End If

        Catch ex As Exception
            Throw

        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub cboPaperSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPaperSize.SelectedIndexChanged
        msPaperSize = CStr(cboPaperSize.SelectedItem)
    End Sub
End Class
