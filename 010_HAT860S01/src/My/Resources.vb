Imports System.Drawing

Namespace My.Resources
    ''' <summary>
    ''' 图片资源（原图缺失，空白占位）
    ''' </summary>
    Friend Module Resources
        ''' <summary>
        ''' Each call builds a new 16×16 Bitmap, so every property read below returns a separate
        ''' object owned by the caller.
        ''' </summary>
        Private Function Blank() As Bitmap
            Return New Bitmap(16, 16)
        End Function

        ''' <summary>
        ''' None of the five properties caches its image, so two reads of the same property never
        ''' return the same instance, and disposing one leaves later reads unaffected.
        ''' </summary>
        Friend ReadOnly Property LED亮 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property LED_Gray As Bitmap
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
        Friend ReadOnly Property 曲线 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
    End Module
End Namespace
