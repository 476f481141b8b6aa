Imports System.IO

''' <summary>
''' The 1099-S and release-tracking stand-in on the port of 038's URL settings, with its state in a
''' file of its own; started once for all tests.
''' </summary>
Public NotInheritable Class Services
    Private Shared started_ As Boolean

    Public Shared Sub Start()
        If started_ Then Return
        started_ = True
        VendorServices.FilingServices.StateFile = Path.Combine(Path.GetTempPath(), "ezfilings" & Guid.NewGuid().ToString("N") & ".xml")
        Dim bin As String = Path.GetDirectoryName(GetType(VendorServices.VendorServer).Assembly.Location)
        Try
            VendorServices.VendorServer.Start(8573, Path.Combine(bin, "VendorServices.versions.xml"))
        Catch ex As Exception When TypeOf ex Is System.Net.HttpListenerException OrElse TypeOf ex Is System.Net.Sockets.SocketException
            ' The README's start command already runs the stand-in on this port.
        End Try
    End Sub

    ''' <summary>A tax ID no other test uses, so each test is a new filer at the service.</summary>
    Public Shared Function NewTaxID() As String
        Return (100000000 + New Random().Next(899999999)).ToString()
    End Function
End Class
