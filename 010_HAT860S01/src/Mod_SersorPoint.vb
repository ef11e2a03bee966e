''' <summary>
''' 传感器曲线点：Edit_TemIn_Curve(行, 曲线类型)，每行 8 个点，每点固定 5 个字符。
''' 第 0 行对应 3600 参数 6-13，第 1 行对应 3600 参数 14-21。
''' </summary>
Module Mod_SersorPoint
    Public Const PointNum As Integer = 8
    Public Edit_TemIn_Curve(1, 2) As String

    ''' <summary>
    ''' 曲线点的初始值取 3600 参数组的缺省值
    ''' </summary>
    Public Sub Initial_CurvePoint()
        For k = 0 To Edit_TemIn_Curve.GetUpperBound(1)
            Edit_TemIn_Curve(0, k) = PointStr(InitValue_Config_3600, 6)
            Edit_TemIn_Curve(1, k) = PointStr(InitValue_Config_3600, 14)
        Next
    End Sub

    ''' <summary>
    ''' 8 个点连成字符串，每点 5 个字符
    ''' </summary>
    Public Function PointStr(ByVal Values As IList(Of UShort), ByVal Start As Integer) As String
        Dim s As String = ""
        For i = 0 To PointNum - 1
            s &= Format(Values(Start + i), "00000")
        Next
        Return s
    End Function

    ''' <summary>
    ''' 第 i 个点（0-7）的值
    ''' </summary>
    Public Function PointValue(ByVal Str As String, ByVal i As Integer) As UShort
        Return Val(Mid(Str, i * 5 + 1, 5))
    End Function
End Module
