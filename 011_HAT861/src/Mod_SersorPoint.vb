''' <summary>
''' 曲线设置：传感器曲线（本机型无传感器输入，曲线为空）
''' </summary>
Module Mod_SersorPoint
    ''' <summary>
    ''' 初始化显示曲线与曲线定义
    ''' </summary>
    Public Sub Initial_CurvePoint()
        DisCurve.Points = New System.Drawing.Point() {}
        CurveDefine = New _CurveDefine
    End Sub
End Module
