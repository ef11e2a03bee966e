Imports System.Drawing

Namespace My.Resources
    ''' <summary>
    ''' 界面图片（原图缺失，均为空白占位图）
    ''' </summary>
    Friend Module Resources
        ''' <summary>
        ''' Every property in this module returns the result of this function, so all of them yield
        ''' images of the same size and content; only the property name tells them apart.
        ''' </summary>
        Private Function Blank() As Bitmap
            ' A new 16 by 16 bitmap is built on every call rather than cached. Two reads of the
            ' same property therefore give two distinct objects, and the caller owns each one and
            ' can dispose it without affecting later reads.
            Return New Bitmap(16, 16)
        End Function
        ''' <summary>
        ''' The getter runs on each access, so the image is produced afresh every time. Code that
        ''' compares two reads by reference will find them different.
        ''' </summary>
        Friend ReadOnly Property Green_Ulight As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Logic0 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property L1 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property L2 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property LED_Gray As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' LED_Gray and this property return identical images, so a control switched between the
        ''' two will look the same in either state.
        ''' </summary>
        Friend ReadOnly Property LED亮 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' The names made of an underscore and digits come in pairs with a _click partner. Both
        ''' members of each pair return the same image here.
        ''' </summary>
        Friend ReadOnly Property _000 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _000_click As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _001 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _001_click As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _011 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _011_click As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _100 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _100_click As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _101 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _101_click As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _110 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _110_click As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property c1 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property c2 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' The 开关 properties differ only in name, like the rest. Swapping one for another changes
        ''' nothing in what is drawn.
        ''' </summary>
        Friend ReadOnly Property 开关_R As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_合 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_断 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_横 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上右合 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上右开 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上左合 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上左开 As Bitmap
            Get
                ' This is the last property. A new one in the same pattern needs only a read-only
                ' getter that returns Blank().
                Return Blank()
            End Get
        End Property
    End Module
End Namespace
