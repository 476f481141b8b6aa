Namespace wsPCA
    ''' <summary>
    ''' Completion handler signatures for the async activation-service calls, one per operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")> _
    Public Delegate Sub DownloadCodeCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadCodeCompletedEventArgs)

    ''' <summary>
    ''' Handlers of this type receive the client-ID call's outcome through e; sender arrives typed
    ''' only as Object, so a handler needing the proxy must cast it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")> _
    Public Delegate Sub GetClientIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetClientIDCompletedEventArgs)

    ''' <summary>
    ''' The sender/e shape matches the other two delegates, and only the event-args type differs,
    ''' which ties each handler to one operation's completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")> _
    Public Delegate Sub GetRenewalCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetRenewalCodeCompletedEventArgs)

End Namespace
