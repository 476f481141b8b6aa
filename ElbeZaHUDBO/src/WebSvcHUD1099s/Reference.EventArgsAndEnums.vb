' Proxy types for an XML web service: completion arguments for the asynchronous Update1099 call,
' enums serialized under the service namespace, and handler delegates for the asynchronous
' completion events. The proxy builds the event arguments from the call's result array, and Result
' rethrows any failure before returning the first element.
Namespace WebSvcHUD1099s

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class Update1099CompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw return values of the completed call; only element 0 is read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly, such as the proxy, creates it; the base class
        ''' keeps the error, the cancel flag and the caller's state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ReturnData
            Get
                ' Throws if the call failed or was cancelled, so Result never returns a value from
                ' an unsuccessful call.
                Me.RaiseExceptionIfNecessary()
                ' A Nothing element yields Nothing; any other type than ReturnData raises
                ' InvalidCastException.
                Return CType(Me.results(0), ReturnData)
            End Get
        End Property
    End Class

    <Global.System.SerializableAttribute(), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/HUD1099s"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433")> _
    Public Enum FilerTaxIdType
        ''' <summary>
        ''' Zero is the default of an unset field, so a filer with no tax ID type set reads as None.
        ''' </summary>
        None = 0
        SSN = 1
        EIN = 2
    End Enum

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")> _
    Public Delegate Sub GetFiler1099SCompletedEventHandler(ByVal sender As Object, ByVal e As GetFiler1099SCompletedEventArgs)

    ''' <summary>
    ''' Unlike the same-named enum in WebSrvcRelTrack, this one has no SoftError, so the two cannot
    ''' be mapped one to one.
    ''' </summary>
    <Global.System.SerializableAttribute(), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/HUD1099s"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433")> _
    Public Enum ReturnTypeID
        Success = 0
        HardError = 1
    End Enum

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")> _
    Public Delegate Sub Submit1099CompletedEventHandler(ByVal sender As Object, ByVal e As Submit1099CompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")> _
    Public Delegate Sub Update1099CompletedEventHandler(ByVal sender As Object, ByVal e As Update1099CompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")> _
    Public Delegate Sub UpdateFilerPwdCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFilerPwdCompletedEventArgs)

End Namespace
