Imports System.Drawing

Namespace My.Resources
    ''' <summary>
    ''' 程序图片资源（原图缺失，均为空白占位图）
    ''' </summary>
    Friend Module Resources
        ''' <summary>
        ''' Cache of the bitmaps handed out so far, keyed by the name each property passes in. Each
        ''' name gets one Bitmap object, and every later read returns that same object, so disposing
        ''' or drawing on it affects all later users.
        ''' </summary>
        Private ReadOnly Images As New Dictionary(Of String, Bitmap)

        ''' <summary>
        ''' Returns the cached bitmap for name. The first time a name is asked for, it creates an
        ''' empty 16 by 16 bitmap and stores it. Any string works as a key, and keys are compared
        ''' exactly, so "c1" and "C1" would be two separate images.
        ''' </summary>
        Private Function Blank(ByVal name As String) As Bitmap
            If Not Images.ContainsKey(name) Then Images(name) = New Bitmap(16, 16)
            Return Images(name)
        End Function

        ''' <summary>
        ''' Each property passes its own name as the key, so reading L1 twice gives the same object.
        ''' A new property needs a key no other property uses, or the two would share one bitmap.
        ''' </summary>
        Friend ReadOnly Property L1 As Bitmap
            Get
                Return Blank("L1")
            End Get
        End Property
        Friend ReadOnly Property L2 As Bitmap
            Get
                Return Blank("L2")
            End Get
        End Property
        Friend ReadOnly Property LED_Gray As Bitmap
            Get
                Return Blank("LED_Gray")
            End Get
        End Property
        ''' <summary>
        ''' Keys can contain Chinese characters; they are ordinary dictionary keys with no special
        ''' handling.
        ''' </summary>
        Friend ReadOnly Property LED亮 As Bitmap
            Get
                Return Blank("LED亮")
            End Get
        End Property
        Friend ReadOnly Property Logic0 As Bitmap
            Get
                Return Blank("Logic0")
            End Get
        End Property
        Friend ReadOnly Property c1 As Bitmap
            Get
                Return Blank("c1")
            End Get
        End Property
        Friend ReadOnly Property c2 As Bitmap
            Get
                Return Blank("c2")
            End Get
        End Property
        Friend ReadOnly Property c3 As Bitmap
            Get
                Return Blank("c3")
            End Get
        End Property
        Friend ReadOnly Property 开关_R As Bitmap
            Get
                Return Blank("开关_R")
            End Get
        End Property
        Friend ReadOnly Property 开关_合 As Bitmap
            Get
                Return Blank("开关_合")
            End Get
        End Property
        Friend ReadOnly Property 开关_断 As Bitmap
            Get
                Return Blank("开关_断")
            End Get
        End Property
        Friend ReadOnly Property 开关_横 As Bitmap
            Get
                Return Blank("开关_横")
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上右合 As Bitmap
            Get
                Return Blank("开关_竖上右合")
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上右开 As Bitmap
            Get
                Return Blank("开关_竖上右开")
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上左合 As Bitmap
            Get
                Return Blank("开关_竖上左合")
            End Get
        End Property
        Friend ReadOnly Property 开关_竖上左开 As Bitmap
            Get
                Return Blank("开关_竖上左开")
            End Get
        End Property
    End Module
End Namespace
