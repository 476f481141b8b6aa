Namespace My.Resources
    ''' <summary>
    ''' The controls' images (the first commit holds none): a help mark and a bullet, drawn here.
    ''' </summary>
    Friend Class Main
        Friend Shared ReadOnly Property help_16() As System.Drawing.Bitmap
            Get
                ' Each Get draws a new 16×16 bitmap, so every read returns a separate image that
                ' the caller owns and must dispose.
                Dim img As New System.Drawing.Bitmap(16, 16)
                Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(img)
                    ' A 14-pixel circle starting at 1,1 leaves a one-pixel margin on every side of
                    ' the 16-pixel image.
                    g.FillEllipse(System.Drawing.Brushes.SteelBlue, 1, 1, 14, 14)
                    g.DrawString("?", System.Drawing.SystemFonts.DefaultFont, System.Drawing.Brushes.White, 3, 1)
                End Using
                Return img
            End Get
        End Property

        Friend Shared ReadOnly Property bullet_black() As System.Drawing.Bitmap
            Get
                Dim img As New System.Drawing.Bitmap(16, 16)
                Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(img)
                    ' The 6-pixel dot runs from 5 to 11, leaving 5 pixels on each side, so it sits
                    ' centred in the 16-pixel square.
                    g.FillEllipse(System.Drawing.Brushes.Black, 5, 5, 6, 6)
                End Using
                Return img
            End Get
        End Property
    End Class
End Namespace
