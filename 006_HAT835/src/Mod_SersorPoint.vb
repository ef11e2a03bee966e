''' <summary>
''' 传感器曲线：HAT835 不接传感器，曲线点为空
''' </summary>
Module Mod_SersorPoint
    Public Sub Initial_CurvePoint()
        DisCurve.Points = New System.Drawing.Point() {}
    End Sub
End Module
