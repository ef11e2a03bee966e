''' <summary>
''' 图片资源：原图缺失，均为空白占位图
''' </summary>
Namespace My.Resources
    ''' <summary>
    ''' Every property in this module returns the result of Blank, so each image is a transparent
    ''' 16×16 bitmap and no member reads a resource stream; callers get the same size and content
    ''' whichever property they use.
    ''' </summary>
    Friend Module Resources
        ''' <summary>
        ''' Creates a new Bitmap on every call rather than caching one, so two reads of the same
        ''' property return two distinct objects. Each holds a GDI handle until it is disposed.
        ''' </summary>
        Private Function Blank() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(16, 16)
        End Function
        ''' <summary>
        ''' Like every property below, this getter goes straight to Blank, so repeated reads in a
        ''' paint or refresh loop allocate a new bitmap each time.
        ''' </summary>
        Friend ReadOnly Property Bypass() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property L1() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property L2() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property LED_Gray() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' Identifiers made of Chinese characters are valid Visual Basic names; code that refers to
        ''' these properties must use the same characters.
        ''' </summary>
        Friend ReadOnly Property LED亮() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Logic0() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Main() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property c1() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property c2() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property c3() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_合() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_断() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上合() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上开() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_竖下合() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_竖下开() As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
    End Module
End Namespace
