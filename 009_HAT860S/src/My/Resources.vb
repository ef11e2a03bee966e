' 图片资源：原图缺失，均为空白占位图（与原图同名）
Namespace My.Resources
    Friend Module Resources
        ''' <summary>
        ''' Holds one bitmap per name, so reading a property more than once returns the same object.
        ''' </summary>
        Private ReadOnly Pics As New Dictionary(Of String, System.Drawing.Bitmap)
        Private Function Blank(ByVal name As String) As System.Drawing.Bitmap
            ' The first request for a name creates a blank 16×16 bitmap and stores it. Later
            ' requests for that name reuse the stored bitmap instead of making a new one.
            If Not Pics.ContainsKey(name) Then Pics(name) = New System.Drawing.Bitmap(16, 16)
            Return Pics(name)
        End Function
        Friend ReadOnly Property Green_Ulight As System.Drawing.Bitmap
            Get
                Return Blank("Green_Ulight")
            End Get
        End Property
        Friend ReadOnly Property Logic0 As System.Drawing.Bitmap
            Get
                Return Blank("Logic0")
            End Get
        End Property
        Friend ReadOnly Property 开关_断 As System.Drawing.Bitmap
            Get
                Return Blank("开关_断")
            End Get
        End Property
    End Module
End Namespace
