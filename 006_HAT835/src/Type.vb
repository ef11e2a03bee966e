''' <summary>
''' 通讯方式（Common.ComStyle）：PLC 方式下 ReadWriteDataPLC 按原始寄存器数据读回，不做 CRC 校验
''' </summary>
Public Enum [Type] As Byte
    Modbus = 0
    PLC = 1
End Enum
