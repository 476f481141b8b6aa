' Types for reading the outcome of the asynchronous Submit1099 and UpdateFilerPwd calls on the HUD
' 1099s web service client. Each completed-args class receives the raw result array from that
' client's completion callback, keeps it privately, and exposes it as a typed ReturnData through
' Result. ReturnTypeID is the status carried inside that ReturnData, with one success value and
' one error value.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebSvcHUD1099s
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://filings.example/HUD1099s")>  _
    Public Enum ReturnTypeID
        
        '''<remarks/>
        Success
        
        '''<remarks/>
        HardError
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Submit1099CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw response values from the SOAP call; only index 0, the ReturnData, is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these args; the client's completion
        ''' callback passes the invoke results, error, cancel flag and caller state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ReturnData
            Get
                ' Throws if the call failed or was cancelled, so Result only returns a value for a
                ' completed call; the error itself stays on the Error property.
                Me.RaiseExceptionIfNecessary
                ' Fails if the results array is empty or its first item is not a ReturnData.
                Return CType(Me.results(0),ReturnData)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateFilerPwdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as Submit1099CompletedEventArgs: index 0 holds the ReturnData.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ReturnData
            Get
                ' Reading Result after a failed or cancelled password update throws instead of
                ' returning Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReturnData)
            End Get
        End Property
    End Class
    
End Namespace
