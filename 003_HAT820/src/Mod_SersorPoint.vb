''' <summary>
''' 温度传感器曲线点：Edit_TemIn_Curve(行, 曲线类型)，行 0 为 8 个电阻值，行 1 为 8 个温度值，
''' 每个点占 5 个字符（右对齐），与 3600 参数组 6-13、14-21 对应（frm_Sensor 写回参数组）。
''' </summary>
Public Module Mod_SersorPoint
    Public Const CurvePointNum As Integer = 8
    Public Edit_TemIn_Curve(1, 2) As String

    ''' <summary>
    ''' 按 3600 参数组的默认曲线点（Initvalue_820）初始化各曲线类型的曲线点
    ''' </summary>
    Public Sub Initial_CurvePoint()
        For t = 0 To Edit_TemIn_Curve.GetUpperBound(1)
            Edit_TemIn_Curve(0, t) = PointsToStr(InitValue_Config_3600, 6)
            Edit_TemIn_Curve(1, t) = PointsToStr(InitValue_Config_3600, 14)
        Next
    End Sub

    ''' <summary>
    ''' 8 个点转为曲线字符串，每点 5 个字符
    ''' </summary>
    Public Function PointsToStr(ByVal values As IList(Of UInt16), ByVal first As Integer) As String
        Dim s As String = ""
        For i = 0 To CurvePointNum - 1
            s &= Right(Space(5) & CStr(values(first + i)), 5)
        Next
        Return s
    End Function
End Module
