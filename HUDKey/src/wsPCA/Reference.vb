Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsPCA

    ''' <summary>
    ''' XmlSerializer writes these members by name, not by number, so renaming one changes what is
    ''' sent to and read from the service, while reordering leaves the explicit integer values
    ''' unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor-updates.example/ProductCodeActivation")>  _
    Public Enum ValdaLorProductLine

        HUD = 0

        CIS = 1

        EDocs = 2

        ETrust = 3

        CET = 4

        EDF = 5

        ETB = 6
    End Enum

    ''' <summary>
    ''' Signature for handlers of the completion event of an asynchronous GetClientID call, with the
    ''' matching event-args type passed as e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub GetClientIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetClientIDCompletedEventArgs)

    ''' <summary>
    ''' Same pattern, for GetRenewalCode completions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub GetRenewalCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetRenewalCodeCompletedEventArgs)

    ''' <summary>
    ''' Same pattern, for DownloadCode completions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub DownloadCodeCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadCodeCompletedEventArgs)

End Namespace
