Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("683, 425")> _
        Public Property TimerSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("TimerSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("TimerSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")> _
        Public Property TimerLoc() As Global.System.Drawing.Point
            Get
                Return CType(Me("TimerLoc"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("TimerLoc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Normal")> _
        Public Property TimerWinState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("TimerWinState"), Global.System.Windows.Forms.FormWindowState)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.FormWindowState)
                Me("TimerWinState") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("CenterScreen")> _
        Public Property TimerStartPos() As Global.System.Windows.Forms.FormStartPosition
            Get
                Return CType(Me("TimerStartPos"), Global.System.Windows.Forms.FormStartPosition)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.FormStartPosition)
                Me("TimerStartPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("585, 329")> _
        Public Property TimeDetailSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("TimeDetailSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("TimeDetailSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")> _
        Public Property TimeDetailLoc() As Global.System.Drawing.Point
            Get
                Return CType(Me("TimeDetailLoc"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("TimeDetailLoc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Normal")> _
        Public Property TimeDetailWinState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("TimeDetailWinState"), Global.System.Windows.Forms.FormWindowState)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.FormWindowState)
                Me("TimeDetailWinState") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("CenterScreen")> _
        Public Property TimeDetailStartPos() As Global.System.Windows.Forms.FormStartPosition
            Get
                Return CType(Me("TimeDetailStartPos"), Global.System.Windows.Forms.FormStartPosition)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.FormStartPosition)
                Me("TimeDetailStartPos") = value
            End Set
        End Property
    End Class
End Namespace
