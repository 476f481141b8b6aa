' Contract for a control exposing a TX Text Control editor, output-format flags, and page
' printing.
Imports TXTextControl
Imports System.Drawing.Printing

Public Interface IucTxControl
    ReadOnly Property TxControl() As TextControl
    ReadOnly Property ShowPDF() As Boolean
    ReadOnly Property ShowEmail() As Boolean
    ReadOnly Property ShowRTF() As Boolean

    ''' <summary>
    ''' Signature fits PrintDocument.PrintPage handlers, so implementers can render printed pages.
    ''' </summary>
    Sub OnPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)

End Interface
