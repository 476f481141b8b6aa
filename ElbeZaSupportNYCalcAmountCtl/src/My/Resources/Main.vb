Namespace My.Resources
    ''' <summary>
    ''' The calculator button's images: blank while an amount has no per-period parts, a small
    ''' calculator mark once it has.
    ''' </summary>
    Friend Class Main
        Friend Shared ReadOnly Property imgBlank() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(16, 16)
            End Get
        End Property

        Friend Shared ReadOnly Property imgOpen2() As System.Drawing.Bitmap
            Get
                Dim img As New System.Drawing.Bitmap(16, 16)
                Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(img)
                    g.FillRectangle(System.Drawing.Brushes.SteelBlue, 3, 2, 10, 12)
                    g.FillRectangle(System.Drawing.Brushes.White, 5, 4, 6, 3)
                End Using
                Return img
            End Get
        End Property
    End Class
End Namespace
