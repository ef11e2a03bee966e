''' <summary>
''' Byte-backed set of comparison choices, numbered 0 to 5 in declaration order.
''' </summary>
Public Enum Comparison_Operator As Byte
    小于
    小于等于
    等于
    大于
    大于等于
    大于小于
End Enum
