''' <summary>
''' Byte-backed operators numbered 0 to 8, then variable kinds 0 to 4.
''' </summary>
Public Enum Variable_Operator As Byte
    加号
    减号
    乘号
    除号
    取余
    绝对值
    最大
    最小
    平均值
End Enum
Public Enum Variable_Type As Byte
    变量
    常量
    测量量
    配置量
    通信量
End Enum
