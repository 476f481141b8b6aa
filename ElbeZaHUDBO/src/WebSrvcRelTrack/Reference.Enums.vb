' Enumerations mirroring types from an XML web service schema, tagged with that service's
' namespace; XmlSerializer writes the member names rather than the numbers, so renaming a member
' breaks the exchange with the service.
Namespace WebSrvcRelTrack

    <Global.System.SerializableAttribute(), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ReleaseTrack"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082")> _
    Public Enum ReturnTypeID
        Success = 0
        HardError = 1
        SoftError = 2
    End Enum

    <Global.System.SerializableAttribute(), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ReleaseTrack"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082")> _
    Public Enum TaxIdType
        SSN = 0
        EIN = 1
    End Enum

End Namespace
