' 图片资源：原图缺失，均为空白占位图（与原图同名）
Namespace My.Resources
    ''' <summary>
    ''' Module members are shared, so every property here is reached as My.Resources.Name without an
    ''' instance. Each getter only calls Blank, so all of them yield images of the same size and
    ''' content whatever their names.
    ''' </summary>
    Friend Module Resources
        Private Function Blank() As System.Drawing.Bitmap
            ' A new 16 by 16 bitmap is built on every call. It uses the default 32-bit ARGB format
            ' with all pixels zero, so it is fully transparent. Each call also allocates a GDI+
            ' image, which is only released by Dispose or finalization, so code that reads these
            ' properties repeatedly, for example while painting, creates a fresh one each time.
            Return New System.Drawing.Bitmap(16, 16)
        End Function
        ''' <summary>
        ''' There is no backing field, so two reads of the same property return different objects. A
        ''' check such as PictureBox.Image Is My.Resources.Gray_ULight is therefore always false,
        ''' and disposing one returned bitmap leaves later reads unaffected.
        ''' </summary>
        Friend ReadOnly Property Gray_ULight As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property L1 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property L2 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property LED亮 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Logic0 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Lx1 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Lx2 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Lx3 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Lx4 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Lx5 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Lx6 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _000 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _001 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _011 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _100 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _101 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _110 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _833_000 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _833_001 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _833_010 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _833_100 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _auto As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _little_click As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _man As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _reset As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _大按钮_click As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property c1 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property c2 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' 开关_合 and 开关_断 return identical blank images, so a control switched between them shows no
        ''' visible change. Any state the code needs must come from its own data, not from comparing
        ''' these images.
        ''' </summary>
        Friend ReadOnly Property 开关_合 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 开关_断 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' The three 通讯 images are likewise indistinguishable, so a communication status shown only
        ''' through them looks the same in every case.
        ''' </summary>
        Friend ReadOnly Property 通讯故障 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 通讯正常 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property 通讯连接 As System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
    End Module
End Namespace
