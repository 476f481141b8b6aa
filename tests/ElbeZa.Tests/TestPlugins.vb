''' <summary>
''' Small plugins for the Registrar tests: each notes its calls in one shared log.
''' </summary>
Namespace Demo

    ''' <summary>
    ''' Every demo plugin shares this base, so Log collects calls from all of them in order, and
    ''' StartResult and StopResult apply to whichever plugin is started or stopped; being shared,
    ''' they must be reset before each start, as StartWith does.
    ''' </summary>
    Public MustInherit Class LoggingPlugin
        Inherits ElbeZa.Plugin

        Public Shared ReadOnly Log As New List(Of String)
        Public Shared StartResult As Integer = 0
        Public Shared StopResult As Integer = 0

        Public Overrides Function InitPlugin(ByVal data As Object) As Integer
            Log.Add("init " & ID)
            Return 0
        End Function

        Public Overrides Function associate() As Integer
            Log.Add("associate " & ID)
            Return 0
        End Function

        Public Overrides Function StartPlugin(ByVal data As Object) As Integer
            Log.Add("start " & ID)
            Return StartResult
        End Function

        Public Overrides Function StopPlugin(ByVal data As Object) As Integer
            Log.Add("stop " & ID)
            Return StopResult
        End Function
    End Class

    ''' <summary>
    ''' The three empty subclasses only give distinct type names for the id attributes of the plugin
    ''' list to point at.
    ''' </summary>
    Public Class Application
        Inherits LoggingPlugin
    End Class

    Public Class Information
        Inherits LoggingPlugin
    End Class

    Public Class CaseInfo
        Inherits LoggingPlugin
    End Class

End Namespace
