''' <summary>
''' Version 3 form loader that runs the base class's LoadMain on the document.
''' </summary>
Public Class CISLiteVer300
    Inherits BaseCISLite
    Friend Sub New(ByVal CManager As CaseManager)
        MyBase.New(CManager)
    End Sub

    Friend Overrides Sub Load(ByVal docWord As Object)
        MyBase.LoadMain(docWord)
    End Sub

End Class
