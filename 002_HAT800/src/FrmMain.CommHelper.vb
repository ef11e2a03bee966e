' Adds one private CommHelper field to the partial FrmMain class.
Imports NorleNix.Norlenix.PC.PCCommHt800Single
Partial Public Class FrmMain
#Region "串口操作"
    Dim mCommHelper As CommHelper
#End Region
End Class
