' 图片资源：原图缺失，均为空白占位图（与原图同名）
Namespace My.Resources
    ''' <summary>
    ''' Every property here returns a 16 by 16 bitmap with nothing drawn on it, taken from one
    ''' shared cache and created the first time it is asked for.
    ''' </summary>
    Friend Module Resources
        ''' <summary>
        ''' The cache maps a name to the single Bitmap made for it. Nothing in this module removes
        ''' entries, so each bitmap, once made, stays alive for the rest of the run.
        ''' </summary>
        Private ReadOnly Pics As New Dictionary(Of String, System.Drawing.Bitmap)
        ''' <summary>
        ''' On the first request for a name it stores a new 16 by 16 bitmap. Later requests return
        ''' that same instance, so two reads of L1 give one object, and disposing it through one
        ''' caller affects every other user of that property.
        ''' </summary>
        Private Function Blank(ByVal name As String) As System.Drawing.Bitmap
            If Not Pics.ContainsKey(name) Then Pics(name) = New System.Drawing.Bitmap(16, 16)
            Return Pics(name)
        End Function
        ''' <summary>
        ''' Each property passes its own name as the key. The key only has to be unique, so two
        ''' properties given the same key would hand out the same bitmap.
        ''' </summary>
        Friend ReadOnly Property L1 As System.Drawing.Bitmap
            Get
                Return Blank("L1")
            End Get
        End Property
        Friend ReadOnly Property L2 As System.Drawing.Bitmap
            Get
                Return Blank("L2")
            End Get
        End Property
        Friend ReadOnly Property LED_Gray As System.Drawing.Bitmap
            Get
                Return Blank("LED_Gray")
            End Get
        End Property
        Friend ReadOnly Property LED亮 As System.Drawing.Bitmap
            Get
                Return Blank("LED亮")
            End Get
        End Property
        Friend ReadOnly Property Logic0 As System.Drawing.Bitmap
            Get
                Return Blank("Logic0")
            End Get
        End Property
        Friend ReadOnly Property XLK As System.Drawing.Bitmap
            Get
                Return Blank("XLK")
            End Get
        End Property
        Friend ReadOnly Property XLK1 As System.Drawing.Bitmap
            Get
                Return Blank("XLK1")
            End Get
        End Property
        Friend ReadOnly Property c1 As System.Drawing.Bitmap
            Get
                Return Blank("c1")
            End Get
        End Property
        Friend ReadOnly Property c2 As System.Drawing.Bitmap
            Get
                Return Blank("c2")
            End Get
        End Property
        Friend ReadOnly Property c3 As System.Drawing.Bitmap
            Get
                Return Blank("c3")
            End Get
        End Property
        Friend ReadOnly Property 开关_合 As System.Drawing.Bitmap
            Get
                Return Blank("开关_合")
            End Get
        End Property
        Friend ReadOnly Property 开关_断 As System.Drawing.Bitmap
            Get
                Return Blank("开关_断")
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上右合 As System.Drawing.Bitmap
            Get
                Return Blank("开关_竖上右合")
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上右开 As System.Drawing.Bitmap
            Get
                Return Blank("开关_竖上右开")
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上左合 As System.Drawing.Bitmap
            Get
                Return Blank("开关_竖上左合")
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上左开 As System.Drawing.Bitmap
            Get
                Return Blank("开关_竖上左开")
            End Get
        End Property
    End Module
End Namespace
