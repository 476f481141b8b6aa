Namespace My

    ''' <summary>
    ''' The print options window's size, start position and state, kept between runs.
    ''' </summary>
    Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' One shared instance serves both Default and My.Settings. Synchronized wraps it so that
        ''' reads and writes from different threads go through a lock.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' User-scoped, so each user keeps a value and Save can write it. Until a value is saved,
        ''' the string "640, 480" is converted into a Size of 640 wide by 480 high.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("640, 480")>
        Public Property PntOptSize() As Global.System.Drawing.Size
            Get
                ' The key string must match the property name exactly. The indexer returns Object,
                ' so CType unboxes the stored Size.
                Return CType(Me("PntOptSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("PntOptSize") = value
            End Set
        End Property

        ''' <summary>
        ''' frmPrintOptions stores Manual on every close. So CenterParent only applies until the
        ''' first save, and after that Load restores the saved size.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("CenterParent")>
        Public Property PntOptStartPos() As Global.System.Windows.Forms.FormStartPosition
            Get
                Return CType(Me("PntOptStartPos"), Global.System.Windows.Forms.FormStartPosition)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.FormStartPosition)
                Me("PntOptStartPos") = value
            End Set
        End Property

        ''' <summary>
        ''' frmPrintOptions_Load maximizes the window for any stored state other than Normal. This
        ''' means a saved Minimized value also reopens the window maximized.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Normal")>
        Public Property PntOptWindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("PntOptWindowState"), Global.System.Windows.Forms.FormWindowState)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.FormWindowState)
                Me("PntOptWindowState") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming the MySettingsProperty module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace

Namespace My.Resources

    ''' <summary>
    ''' The tool bar images of the template window: the art is not in the first commit, so each
    ''' is a blank image.
    ''' </summary>
    Friend Class Main
        ''' <summary>
        ''' Each read builds a new 16 by 16 bitmap. Two reads never return the same object, and the
        ''' caller owns and should dispose what it gets.
        ''' </summary>
        Friend Shared ReadOnly Property Print() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property
        Friend Shared ReadOnly Property word() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property
        Friend Shared ReadOnly Property pdf() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property
        Friend Shared ReadOnly Property Email() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property
        ''' <summary>
        ''' Like the other getters here, this one allocates on every access. Cache the result if a
        ''' control reads it repeatedly.
        ''' </summary>
        Friend Shared ReadOnly Property imgSave() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property
        Friend Shared ReadOnly Property Restart() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property
        ''' <summary>
        ''' The size matches the other tool bar images, so all seven line up when shown together.
        ''' </summary>
        Friend Shared ReadOnly Property SpellCheck() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property
    End Class
End Namespace
