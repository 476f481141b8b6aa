Imports System.Xml.Serialization

Namespace wsPCA

    ''' <summary>
    ''' Belongs to the activation-service namespace, not the product-update one, so its values are
    ''' not interchangeable with the app codes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://valdalor-usa.info/ProductCodeActivation")> _
    Public Enum ValdaLorProductLine

        HUD

        CIS

        EDocs

        ETrust

        CET

        EDF

        ETB

        ''' <summary>The EzSupport lines, named as their product-update app codes EzSupAZ200 and EzSupNY200.</summary>
        EzSupAZ

        EzSupNY
    End Enum

End Namespace
