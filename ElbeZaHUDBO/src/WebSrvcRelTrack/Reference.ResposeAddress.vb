Namespace WebSrvcRelTrack

    ''' <summary>
    ''' Address of a release-tracking response (invoice payment and release mail addresses).
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ReleaseTrack")> _
    Public Class ResposeAddress
        ''' <summary>
        ''' Each property is a plain auto-property with no checks, so it stays Nothing until it is
        ''' set or deserialized. The XML serializer maps it by its own name within the namespace
        ''' given on the class.
        ''' </summary>
        Public Property Address1() As String
        Public Property Address2() As String
        Public Property City() As String
        Public Property State() As String
        Public Property Zip() As String
    End Class

    ''' <summary>
    ''' Each delegate takes the sender and the event-args type of the same name. It is the signature
    ''' for the matching Completed event.
    ''' </summary>
    Public Delegate Sub SubmitOrderCompletedEventHandler(ByVal sender As Object, ByVal e As SubmitOrderCompletedEventArgs)
    Public Delegate Sub RemoveOrderCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveOrderCompletedEventArgs)
    Public Delegate Sub GetOrderStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderStatusCompletedEventArgs)
    Public Delegate Sub GetFilerOrdersCompletedEventHandler(ByVal sender As Object, ByVal e As GetFilerOrdersCompletedEventArgs)
    Public Delegate Sub CreateFilerAccountCompletedEventHandler(ByVal sender As Object, ByVal e As CreateFilerAccountCompletedEventArgs)
    Public Delegate Sub UpdateFilerPwdCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFilerPwdCompletedEventArgs)

End Namespace
