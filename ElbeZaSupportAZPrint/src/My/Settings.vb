Namespace My
    ''' <summary>The print options window's size, start position and state, kept per user.</summary>
    Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' One instance is built when the class is first used. Synchronized wraps it so reads and
        ''' writes from different threads are serialized, and Default always returns this same
        ''' wrapper.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' User-scoped, so each Windows user keeps their own value. Until Save stores one, the
        ''' string "400, 300" is converted to a Size 400 wide and 300 high.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("400, 300")> _
        Public Property PntOptSize() As Global.System.Drawing.Size
            Get
                ' The key must equal the property name exactly. The indexer returns Object, which
                ' CType unboxes to Size.
                Return CType(Me("PntOptSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                ' This changes only the in-memory value. frmPrintOptions writes all three settings
                ' while closing and then calls Save to persist them.
                Me("PntOptSize") = value
            End Set
        End Property

        ''' <summary>
        ''' The default is parsed as the enum member name CenterParent. The closing handler stores
        ''' Manual, so after the first close the form no longer centers on its parent.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("CenterParent")> _
        Public Property PntOptStartPos() As Global.System.Windows.Forms.FormStartPosition
            Get
                Return CType(Me("PntOptStartPos"), Global.System.Windows.Forms.FormStartPosition)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.FormStartPosition)
                Me("PntOptStartPos") = value
            End Set
        End Property

        ''' <summary>
        ''' The closing handler overwrites this with the form's WindowState at the moment it closes.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Normal")> _
        Public Property PntOptWindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("PntOptWindowState"), Global.System.Windows.Forms.FormWindowState)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.FormWindowState)
                Me("PntOptWindowState") = value
            End Set
        End Property
    End Class

    Friend Module MySettingsProperty
        ''' <summary>
        ''' Returns the shared Default instance, so My.Settings and MySettings.Default read and
        ''' write the same values.
        ''' </summary>
        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace

Namespace My.Resources
    ''' <summary>The preview toolbar's images (the first commit holds none): plain marks drawn here.</summary>
    Friend Class Main
        ''' <summary>
        ''' Draws a 16 by 16 icon: a solid 14 by 14 square inset one pixel on each side, with Letter
        ''' in white at (2, 1) in the system default font. The border pixels keep the new bitmap's
        ''' initial transparent fill.
        ''' </summary>
        Private Shared Function Mark(ByVal Color As System.Drawing.Color, ByVal Letter As String) As System.Drawing.Bitmap
            Dim img As New System.Drawing.Bitmap(16, 16)
            ' The Graphics and the brush are disposed here, but the bitmap is returned undisposed
            ' and belongs to the caller.
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(img), b As New System.Drawing.SolidBrush(Color)
                g.FillRectangle(b, 1, 1, 14, 14)
                g.DrawString(Letter, System.Drawing.SystemFonts.DefaultFont, System.Drawing.Brushes.White, 2, 1)
            End Using
            Return img
        End Function

        ''' <summary>
        ''' Every read calls Mark again, so each access returns a new Bitmap rather than a cached
        ''' one.
        ''' </summary>
        Friend Shared ReadOnly Property Print() As System.Drawing.Bitmap
            Get
                Return Mark(System.Drawing.Color.DimGray, "P")
            End Get
        End Property
        Friend Shared ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Return Mark(System.Drawing.Color.DarkOrange, "E")
            End Get
        End Property
        Friend Shared ReadOnly Property word() As System.Drawing.Bitmap
            Get
                Return Mark(System.Drawing.Color.RoyalBlue, "W")
            End Get
        End Property
        Friend Shared ReadOnly Property pdf() As System.Drawing.Bitmap
            Get
                Return Mark(System.Drawing.Color.Firebrick, "A")
            End Get
        End Property
        Friend Shared ReadOnly Property Email() As System.Drawing.Bitmap
            Get
                Return Mark(System.Drawing.Color.SeaGreen, "@")
            End Get
        End Property
        Friend Shared ReadOnly Property imgSave() As System.Drawing.Bitmap
            Get
                Return Mark(System.Drawing.Color.SteelBlue, "S")
            End Get
        End Property
        Friend Shared ReadOnly Property Restart() As System.Drawing.Bitmap
            Get
                Return Mark(System.Drawing.Color.Teal, "R")
            End Get
        End Property
    End Class
End Namespace
