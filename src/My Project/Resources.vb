Namespace My.Resources
    ''' <summary>
    ''' The flags of the language menu. The pictures are not part of the sources: each is a blank
    ''' placeholder.
    ''' </summary>
    Friend Module Resources
        Private Function Flagge() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(16, 11)
        End Function
        Friend ReadOnly Property FLGGERM() As System.Drawing.Bitmap
            Get
                Return Flagge()
            End Get
        End Property
        Friend ReadOnly Property FLGUK() As System.Drawing.Bitmap
            Get
                Return Flagge()
            End Get
        End Property
        Friend ReadOnly Property FLGFRAN() As System.Drawing.Bitmap
            Get
                Return Flagge()
            End Get
        End Property
        Friend ReadOnly Property FLGNETH() As System.Drawing.Bitmap
            Get
                Return Flagge()
            End Get
        End Property
    End Module
End Namespace
