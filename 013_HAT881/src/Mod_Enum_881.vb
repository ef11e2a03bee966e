''' <summary>
''' HAT881 寄存器地址（与 HAT860 相同的分组：2000…3400 每组相隔 200，4000、4500、4800、5000）
''' </summary>
Module Mod_Enum_881
    ''' <summary>
    ''' Public UInt16 register start addresses for each register group, plus the three values an
    ''' output option can take; the fields can be reassigned at run time.
    ''' </summary>
    Public Addr_JianKong As UInt16 = 500
    Public Addr_Monitor As UInt16 = 1000
    Public Addr_Config_2000 As UInt16 = 2000
    ''' <summary>
    ''' These sums are computed once, when the module initializes, so reassigning Addr_Config_2000
    ''' later does not move the derived groups.
    ''' </summary>
    Public Addr_Config_2200 As UInt16 = Addr_Config_2000 + 200 '2200
    Public Addr_Config_2400 As UInt16 = Addr_Config_2000 + 400 '2400
    Public Addr_Config_2600 As UInt16 = Addr_Config_2000 + 600 '2600
    Public Addr_Config_2800 As UInt16 = Addr_Config_2000 + 800 '2800
    Public Addr_Config_3000 As UInt16 = Addr_Config_2000 + 1000 ' 3000
    Public Addr_Config_3200 As UInt16 = Addr_Config_2000 + 1200 ' 3200
    Public Addr_Config_3400 As UInt16 = Addr_Config_2000 + 1400 ' 3400
    Public Addr_Config_4000 As UInt16 = Addr_Config_2000 + 2000 ' 4000
    Public Addr_Config_4500 As UInt16 = Addr_Config_2000 + 2500 ' 4500
    Public Addr_Config_4800 As UInt16 = Addr_Config_2000 + 2800 ' 4800
    Public Addr_Config_5000 As UInt16 = Addr_Config_2000 + 3000 '5000
    ''' <summary>
    ''' 3405 falls five registers into the 3400 group.
    ''' </summary>
    Public Addr_Config_Communication_3405 As UInt16 = 3405
    Public Addr_Adjust_9000 As UInt16 = 9000
    Public Addr_ModuleInfo As UInt16 = 9900
    Public Addr_Fun_05 As UInt16 = 15000
    ''' <summary>
    ''' 输出口选项值（与 HAT860 系列相同的写法）
    ''' </summary>
    Public Enum stOutPutType
        ''' <summary>
        ''' The three values sit at the top of the UInt16 range, 65533 to 65535.
        ''' </summary>
        Close = 65533
        Open = 65534
        CloseAndWarning = 65535
    End Enum
End Module
