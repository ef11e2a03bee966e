Namespace My.Resources
    ''' <summary>
    ''' 图片资源：缺少原图，均为空白占位图
    ''' </summary>
    Friend Module Resources
        ''' <summary>
        ''' Every getter in this module builds a new 1×1 System.Drawing.Bitmap on each read and
        ''' stores nothing in a field. Two reads of the same property therefore give two distinct
        ''' objects, and comparing them by reference yields False.
        ''' </summary>
        Friend ReadOnly Property Green_Ulight As System.Drawing.Bitmap
            Get
                ' Only width and height are given, so the Bitmap takes the default 32-bit ARGB
                ' pixel format.
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property L1 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property L11 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property L2 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        ''' <summary>
        ''' Each call allocates a new GDI+ image and the module keeps no reference to it, so whoever
        ''' receives the bitmap is its only owner and decides when it is disposed.
        ''' </summary>
        Friend ReadOnly Property LED_Gray As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        ''' <summary>
        ''' The identifier LED亮 is used as written: VB allows Unicode letters in names, so callers
        ''' must spell it with the same character.
        ''' </summary>
        Friend ReadOnly Property LED亮 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property Logic0 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property Lx5 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property Lx6 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        ''' <summary>
        ''' A VB identifier cannot begin with a digit, so these digit names carry a leading
        ''' underscore, and callers write Resources._000 through Resources._110.
        ''' </summary>
        Friend ReadOnly Property _000 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property _001 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property _011 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property _100 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property _101 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property _110 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        ''' <summary>
        ''' c1 and c2 behave exactly like the others: a new 1×1 bitmap on every access, no caching,
        ''' and no state shared between properties.
        ''' </summary>
        Friend ReadOnly Property c1 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property c2 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        ''' <summary>
        ''' The 开关_ properties follow the same pattern; the underscore inside each name is an
        ''' ordinary identifier character that the code does not interpret.
        ''' </summary>
        Friend ReadOnly Property 开关_合 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property 开关_断 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上右合 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上右开 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上左合 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上左开 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(1, 1)
            End Get
        End Property
    End Module
End Namespace
