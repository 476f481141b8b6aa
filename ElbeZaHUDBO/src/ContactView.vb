Option Strict On
Imports System.Data
Imports ElbeZa.HUD.Common
Imports ElbeZa.Data

' Contact used to inherit from DataView; it needs more logic than DataView handles or provides, so
' it's a BaseObject now; code appears unable to create contact objects, so left as a BaseObject
Public Class ContactView
    Inherits DataView
    Dim table As DataTable
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer)
        ' Read-only list of all contacts sorted by name, with no category filter and no save
        ' method.
        MyBase.New(server, "ContactView")
        Dim Sql As String = "Select * from Contact ORDER BY ContactName"
        Init(Sql)
        table = Me.DataTable
        Fill()
    End Sub

End Class
