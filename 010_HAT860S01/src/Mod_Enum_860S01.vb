Option Strict Off
Option Explicit On
''' <summary>
''' 寄存器地址表（HAT860-S01：三电源 S3，3600 传感器、4700 扩展输出、4900 PT断线）
''' </summary>
Module Mod_Enum_860S01
    Public Addr_JianKong As UInt16 = 500       '状态字 500--519（RealTimeByteData）
    Public Addr_Monitor As UInt16 = 1000       '实时量 1000--1148（RealTimeData）
    Public Addr_Config_2000 As UInt16 = 2000
    ''' <summary>
    ''' Twelve block addresses derive from Addr_Config_2000, so changing it moves all of them
    ''' together. The step between blocks is not uniform, for example 3600 to 4000 and 4000 to 4500.
    ''' </summary>
    Public Addr_Config_2200 As UInt16 = Addr_Config_2000 + 200 '2200
    Public Addr_Config_2400 As UInt16 = Addr_Config_2000 + 400 '2400
    Public Addr_Config_2600 As UInt16 = Addr_Config_2000 + 600 '2600
    Public Addr_Config_2800 As UInt16 = Addr_Config_2000 + 800 '2800
    Public Addr_Config_3000 As UInt16 = Addr_Config_2000 + 1000 ' 3000
    Public Addr_Config_3200 As UInt16 = Addr_Config_2000 + 1200 ' 3200
    Public Addr_Config_3400 As UInt16 = Addr_Config_2000 + 1400 ' 3400
    Public Addr_Config_3600 As UInt16 = Addr_Config_2000 + 1600 ' 3600 传感器曲线及风机控制
    Public Addr_Config_4000 As UInt16 = Addr_Config_2000 + 2000 ' 4000 逐级投切
    Public Addr_Config_4500 As UInt16 = Addr_Config_2000 + 2500 ' 4500 扩展输入模块
    Public Addr_Config_4700 As UInt16 = Addr_Config_2000 + 2700 ' 4700 扩展输出模块
    Public Addr_Config_4900 As UInt16 = Addr_Config_2000 + 2900 ' 4900 PT断线通信检测
    ''' <summary>
    ''' This address lies inside the 3400 block and is fixed, not derived, so it does not follow a
    ''' change to Addr_Config_2000.
    ''' </summary>
    Public Addr_Config_Communication_3405 As UInt16 = 3405
    Public Addr_Adjust_9000 As UInt16 = 9000
    Public Addr_ModuleInfo As UInt16 = 9900
    Public Addr_Fun_05 As UInt16 = 15000

    ''' <summary>
    ''' 读写功能码
    ''' </summary>
    Public Enum ModFun
        ''' <summary>
        ''' These are the standard Modbus codes 3, read holding registers, and 6, write single
        ''' register.
        ''' </summary>
        Read = 3
        Write = 6
    End Enum

    ''' <summary>
    ''' 输出口功能中按常闭取反显示的项。功能编号表不在本仓库中，取值未知：
    ''' 以下取值不与任何功能编号重合，即不取反。
    ''' </summary>
    Public Enum stOutPutType
        Close = 65533
        Open = 65534
        CloseAndWarning = 65535
    End Enum
End Module
