Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

    End Class

End Namespace
