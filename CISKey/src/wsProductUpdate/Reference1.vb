Namespace wsProductUpdate
    ''' <summary>
    ''' Each of these three delegates pairs sender with its own event-args type, so a handler
    ''' written for one update operation does not match another's signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Public Delegate Sub GetLatestUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestUpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Public Delegate Sub GetUpgradeInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpgradeInfoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Public Delegate Sub GetREDocsLatestVersionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetREDocsLatestVersionsCompletedEventArgs)

    ''' <summary>
    ''' Members go over the wire by name, not by number. Renaming one changes what the service
    ''' receives, while reordering changes only the in-process integer values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://valdalor-usa.info/ProductUpdate")> _
    Public Enum ValdaLorAppCode

        ''' <summary>
        ''' First member with no explicit values, so it is 0 and each later member is one higher; an
        ''' unset field of this enum therefore holds and sends HUD200.
        ''' </summary>
        HUD200

        CIS103

        EDocs300

        ETrust300

        CET200

        EDF200

        ETB200

        HUD300

        CIS104

        CIS200

        ETB300

        HUD400

        CIS210

        ''' <summary>
        ''' XmlSerializer matches enum names case-sensitively, so mixed-case names like this must be
        ''' spelled exactly as the service expects.
        ''' </summary>
        EzSupAZ200

        EzSupPA200

        EzSupNY200

        ETB400

        HUD500

        ''' <summary>
        ''' Last member, value 18; deserializing a code name that is not listed here fails in
        ''' XmlSerializer.
        ''' </summary>
        CIS220
    End Enum

End Namespace
