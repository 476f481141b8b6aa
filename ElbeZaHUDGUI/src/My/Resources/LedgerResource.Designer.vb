Namespace My.Resources

    ''' <summary>
    ''' The ledger's toolbar images (ElbeZa.HUD.GUI.LedgerResource.resources). No art ships for
    ''' them: an image the resources lack reads as Nothing.
    ''' </summary>
    Friend Class LedgerResource

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ElbeZa.HUD.GUI.LedgerResource", GetType(LedgerResource).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete"), System.Drawing.Bitmap)
            End Get
        End Property

    End Class

End Namespace
