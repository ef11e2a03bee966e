Imports System
''' <summary>
''' Holds only Shared members, so every caller reads and writes the same single copy of this picture
''' and font state.
''' </summary>
Public Class PicDefine

    Public Shared isLoadPicture As Boolean '判断是否已加载产品图片
    Public Shared selectPic As Bitmap    '用户选择的图片
    Public Const picWidth = 240 '图片宽度
    Public Const picHeight = 128 '图片高度
    ''' <summary>
    ''' VB upper bounds are inclusive, so this is 16 by 240 bytes, its second dimension matching
    ''' picWidth.
    ''' </summary>
    Public Shared PicData(15, picWidth - 1) As Byte '定义面板按键批量选择位图的数据
    Public Shared ListPicDataStr As New List(Of UInteger)
    Public Shared userPagePic As Bitmap  '用户面板的自定义图片
    Public Shared Font1 As Font
    Public Shared Font2 As Font
    Public Shared Font3 As Font
    Public Shared Font4 As Font
    Public Shared Font5 As Font
    Public Shared warnFrmShow As Boolean
    Public Shared warnFrm As Form
End Class
