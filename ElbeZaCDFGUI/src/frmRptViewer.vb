''' <summary>
''' A dialog that shows one CDF report control (the life-style statement and analysis reports).
''' </summary>
Public Class frmRptViewer
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal Viewer As ElbeZa.CDF.ReportViewer.ReportViewer)
        Text = "Report"
        Size = New Size(900, 700)
        StartPosition = FormStartPosition.CenterParent
        Viewer.Dock = DockStyle.Fill
        Controls.Add(Viewer)
    End Sub
End Class
