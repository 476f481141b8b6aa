''' The release-tracking art (My.Resources.Main): the first commit has none, so each image is the
''' framework's blank placeholder and the resource set is empty.
Namespace My.Resources

    Friend Class Main

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ElbeZa.HUD.Main", GetType(Main).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Return CType(Global.ElbeZa.Registrar.Instance().GetImage("add"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Return CType(Global.ElbeZa.Registrar.Instance().GetImage("edit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Return CType(Global.ElbeZa.Registrar.Instance().GetImage("Delete"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Help() As System.Drawing.Bitmap
            Get
                Return CType(Global.ElbeZa.Registrar.Instance().GetImage("Help"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property imgRefresh() As System.Drawing.Bitmap
            Get
                Return CType(Global.ElbeZa.Registrar.Instance().GetImage("imgRefresh"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Invoice() As System.Drawing.Bitmap
            Get
                Return CType(Global.ElbeZa.Registrar.Instance().GetImage("Invoice"), System.Drawing.Bitmap)
            End Get
        End Property

    End Class
End Namespace
