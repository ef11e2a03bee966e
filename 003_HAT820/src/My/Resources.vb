Imports System.Drawing

Namespace My.Resources
    ''' <summary>
    ''' 窗体用到的图片资源（原图缺失，均为空白占位图）
    ''' </summary>
    Public Module Resources
        ''' <summary>
        ''' Each call creates a new 16×16 bitmap, fully transparent by default, so no two reads
        ''' share an object.
        ''' </summary>
        Private Function Blank() As Bitmap
            Return New Bitmap(16, 16)
        End Function

        ''' <summary>
        ''' A new image is built on every Get and never cached, so callers may dispose what they
        ''' receive.
        ''' </summary>
        Public ReadOnly Property Logic0 As Bitmap
            Get
                Return Blank()
            End Get
        End Property

        Public ReadOnly Property 曲线 As Bitmap
            Get
                Return Blank()
            End Get
        End Property
    End Module
End Namespace
