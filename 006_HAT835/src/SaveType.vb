''' <summary>
''' Integer-backed kinds of saved record, numbered 0 to 3.
''' </summary>
Public Enum SaveType As Integer
    标签
    逻辑
    变量
    结束
End Enum
