' The project resources the import form uses: two images, kept as blank placeholders.
Namespace My.Resources

    Friend Module Resources

        Friend ReadOnly Property Check_Icon() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(16, 16)
            End Get
        End Property

        Friend ReadOnly Property Delete_Icon() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(16, 16)
            End Get
        End Property

    End Module

End Namespace
