' Renders a LocalReport to EMF page images held in memory, then sends them to a named printer one
' page per PrintPage event. Run fixes the order of steps. Export fills m_streams through the
' CreateStream callback and rewinds each stream, Run resets the page index, and then Print drives
' a PrintDocument. The streams stay open until Dispose closes them, so callers wrap the object in
' Using, as PrintCheck does.
Option Strict On

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms

Public Class PrintReport
    Implements IDisposable

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' Streams are closed only when Dispose is called with disposing True. disposedValue makes any
    ''' later call do nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If m_streams IsNot Nothing Then
                    For Each stream As Stream In m_streams
                        stream.Close()
                    Next
                    m_streams = Nothing
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>
    ''' Index of the next page to draw. PrintPage advances it, and Run resets it before each print.
    ''' </summary>
    Dim m_currentPageIndex As Integer
    ''' <summary>
    ''' One MemoryStream per rendered page, in page order. Export creates the list, the renderer
    ''' fills it through CreateStream, and PrintPage reads it.
    ''' </summary>
    Dim m_streams As IList(Of Stream)

    Private Function LoadSalesData() As DataTable
        ' For simplicity, this sample uses a data file supplied 
        ' with the application.

        Dim ds As New DataSet
        ds.ReadXml("..\..\data.xml")

        Return ds.Tables(0)

    End Function

    ' Routine to provide to the report renderer, in order to
    ' save an image for each page of the report.
    Private Function CreateStream(ByVal name As String, _
        ByVal fileNameExtension As String, _
        ByVal encoding As Encoding, _
        ByVal mimeType As String, _
        ByVal willSeek As Boolean) As Stream

        ' The renderer calls this once per page and writes that page into the returned stream.
        ' Keeping the stream in the list is what lets PrintPage find the page later.
        Dim stream As Stream = New MemoryStream()
        m_streams.Add(stream)
        Return stream

    End Function

    ' Export the given report as an EMF (Enhanced Metafile) file.
    Private Sub Export(ByVal report As LocalReport)

        ' A letter-size page with zero margins leaves all placement to the .rdlc layout. EMF
        ' output is what Metafile in PrintPage expects.
        Dim deviceInfo As String = _
             "<DeviceInfo>" + _
             "  <OutputFormat>EMF</OutputFormat>" + _
             "  <PageWidth>8.5in</PageWidth>" + _
             "  <PageHeight>11in</PageHeight>" + _
             "  <MarginTop>0.0in</MarginTop>" + _
             "  <MarginLeft>0.0in</MarginLeft>" + _
             "  <MarginRight>0.0in</MarginRight>" + _
             "  <MarginBottom>0.0in</MarginBottom>" + _
             "</DeviceInfo>"

        Dim warnings() As Warning = Nothing
        ' A new list is created before rendering so CreateStream has a list to add to.
        m_streams = New List(Of Stream)()

        report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)

        ' Each stream is rewound so Metafile reads its page from the start rather than from where
        ' writing stopped.
        For Each stream As Stream In m_streams
            stream.Position = 0
        Next

    End Sub

    ' Handler for PrintPageEvents
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)

        ' Each event draws one page scaled to the full page bounds rather than the margin bounds.
        Using pageImage As New Metafile(m_streams(m_currentPageIndex))
            ev.Graphics.DrawImage(pageImage, ev.PageBounds)
        End Using

        m_currentPageIndex += 1
        ' With 3 streams, the index is 1 after page 1 and more pages are signaled. After page 3 it
        ' is 3 and printing stops.
        ev.HasMorePages = (m_currentPageIndex < m_streams.Count)

    End Sub

    Private Sub Print(ByVal PrinterName As String, ByVal docPaperSource As PaperSource)
        ' Returns without printing when rendering produced no pages.
        If m_streams Is Nothing Or m_streams.Count = 0 Then
            Return
        End If

        Dim printDoc As New PrintDocument()
        Dim ps As New PrinterSettings()
        ps.PrinterName = PrinterName
        printDoc.PrinterSettings = ps
        printDoc.DefaultPageSettings.PaperSource = docPaperSource
        ' IsValid is False when the name matches no installed printer, and the exception message
        ' names the printer.
        If (Not printDoc.PrinterSettings.IsValid) Then
            Dim msg As String = String.Format("Can't find printer ""{0}"".", PrinterName)
            Throw New Exception(msg)
        End If
        AddHandler printDoc.PrintPage, AddressOf PrintPage
        printDoc.Print()

    End Sub

    ''' <summary>
    ''' Export must come before Print. Resetting the index lets the same object print again from
    ''' page one.
    ''' </summary>
    Public Sub Run(ByVal report As LocalReport, ByVal PrinterName As String, ByVal docPaperSource As System.Drawing.Printing.PaperSource)
        Export(report)
        m_currentPageIndex = 0
        Print(PrinterName, docPaperSource)
    End Sub

End Class
