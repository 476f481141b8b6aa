Imports Infragistics.Win.UltraWinGrid
Imports TXTextControl

Namespace Forms
Public Class frmTextDisplay

#Region "Constructor"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks>
    ''' We set the text control's button bar to the one 
    ''' that overlays our screen.
    ''' </remarks>
    Public Sub New(ByVal Title As String, ByVal DisplayText As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = Title
        txDisplayText.Text = DisplayText
        ' Once assigned, the button bar's buttons act on this text control.
        txDisplayText.ButtonBar = BBarMain
    End Sub

#End Region

#Region "Printing"

    ''' <summary>
    ''' Handle the print button
    ''' </summary>
    Private Sub tsPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPrint.Click

        Try
            PrintText()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Print the text by keeping a print document in a form-level variable
    ''' and showing the printing dialog box to afford the user several choices
    ''' </summary>
    Private Sub PrintText()

        Dim Result As System.Windows.Forms.DialogResult
        Dim Dialog_ As New PrintDialog()
        ' A new PrintDocument is made for every print. Because the dialog is bound to it, the
        ' printer and page range the user picks are stored in its PrinterSettings.
        PrintDoc_ = New System.Drawing.Printing.PrintDocument

        With Dialog_
            .Document = PrintDoc_
            .AllowSomePages = True
            .PrinterSettings.FromPage = 1
            ' The default range runs from page 1 to the control's current page count, so the whole
            ' document is offered.
            .PrinterSettings.ToPage = txDisplayText.Pages
        End With

        Result = Dialog_.ShowDialog()
        Dialog_.Dispose()

        'Print only if the dialog was OK-ed
        If Result = Windows.Forms.DialogResult.OK Then
            ' Printing through PrintDoc_ applies the settings chosen in the dialog.
            txDisplayText.Print(PrintDoc_)
        End If

    End Sub

    Private WithEvents PrintDoc_ As Drawing.Printing.PrintDocument

#End Region

    Private Sub tsClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsClose.Click
        Me.Close()
    End Sub

End Class


End Namespace
