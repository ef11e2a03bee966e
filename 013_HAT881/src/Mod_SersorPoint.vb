''' <summary>
''' 传感器曲线点：DisCurve 为当前显示的曲线
''' </summary>
Module Mod_SersorPoint
    ''' <summary>
    ''' 曲线初始为空，无曲线点
    ''' </summary>
    Public Sub Initial_CurvePoint()
        DisCurve.Points = New Drawing.Point() {}
    End Sub
End Module
