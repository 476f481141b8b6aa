Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("683, 425")>  _
        Public Property TimerSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("TimerSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("TimerSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property TimerLoc() As Global.System.Drawing.Point
            Get
                Return CType(Me("TimerLoc"),Global.System.Drawing.Point)
            End Get
            Set
                Me("TimerLoc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property TimerWinState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("TimerWinState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("TimerWinState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CenterParent")>  _
        Public Property TimerStartPos() As Global.System.Windows.Forms.FormStartPosition
            Get
                Return CType(Me("TimerStartPos"),Global.System.Windows.Forms.FormStartPosition)
            End Get
            Set
                Me("TimerStartPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("585, 329")>  _
        Public Property TimeDetailSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("TimeDetailSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("TimeDetailSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property TimeDetailLoc() As Global.System.Drawing.Point
            Get
                Return CType(Me("TimeDetailLoc"),Global.System.Drawing.Point)
            End Get
            Set
                Me("TimeDetailLoc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property TimeDetailWinState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("TimeDetailWinState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("TimeDetailWinState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CenterScreen")>  _
        Public Property TimeDetailStartPos() As Global.System.Windows.Forms.FormStartPosition
            Get
                Return CType(Me("TimeDetailStartPos"),Global.System.Windows.Forms.FormStartPosition)
            End Get
            Set
                Me("TimeDetailStartPos") = value
            End Set
        End Property
    End Class
End Namespace
