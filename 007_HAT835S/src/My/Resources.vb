Imports System.Drawing

Namespace My.Resources
    ''' <summary>
    ''' 程序图片资源（原图缺失，为空白占位图）
    ''' </summary>
    Friend Module Resources
        Private _LED_Gray As Bitmap

        Friend ReadOnly Property LED_Gray As Bitmap
            Get
                ' A 16 by 16 bitmap is created on the first read. The same instance is returned on
                ' every later read.
                If _LED_Gray Is Nothing Then _LED_Gray = New Bitmap(16, 16)
                Return _LED_Gray
            End Get
        End Property
    End Module
End Namespace
