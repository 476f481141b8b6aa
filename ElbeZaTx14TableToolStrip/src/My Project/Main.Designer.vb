Namespace My.Resources

    ''' <summary>
    ''' The tool strip's images. The first commit holds no art for them, so each is a blank placeholder.
    ''' </summary>
    Friend Module Main

        Private Function Placeholder() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(16, 16)
        End Function

        Friend ReadOnly Property table_add() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property
        Friend ReadOnly Property table_delete() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property
        Friend ReadOnly Property table_edit() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property
        Friend ReadOnly Property table_row_insert_Below() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property
        Friend ReadOnly Property table_row_insert_Above() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property
        Friend ReadOnly Property table_col_insert_Right() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property
        Friend ReadOnly Property table_col_insert_Left() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property
        Friend ReadOnly Property table_row_delete() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property
        Friend ReadOnly Property table_col_delete() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property
    End Module
End Namespace
