Namespace Norlenix.PC.PCCommHt800Single
    ''' <summary>
    ''' 串口通讯辅助（frmMain 持有其引用；通讯由 Common.COM 完成）
    ''' </summary>
    Public Class CommHelper
    End Class
End Namespace
