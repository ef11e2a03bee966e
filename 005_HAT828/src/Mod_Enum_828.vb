''' <summary>
''' HAT828 寄存器地址（与 Initvalue_828、Define_828 的数据长度对应）
''' </summary>
Module Mod_Enum_828
    ''' <summary>
    ''' Status words run from 500 to 511, because 500 + JianKong_Count (12) - 1 = 511.
    ''' </summary>
    Public Addr_JianKong As UInt16 = 500                '状态字 500--511（RealTimeByteData）
    Public Const JianKong_Count As UInt16 = 12
    ''' <summary>
    ''' The real-time block ends at 1148, because 1000 + Monitor_Count (149) - 1 = 1148.
    ''' </summary>
    Public Addr_Monitor As UInt16 = 1000                '实时量 1000--1148（RealTimeData）
    Public Const Monitor_Count As UInt16 = 149
    Public Addr_Config_2000 As UInt16 = 2000
    ''' <summary>
    ''' The group addresses are fields, not Const. They are derived from Addr_Config_2000 once, at
    ''' module initialization, so a later change to Addr_Config_2000 does not move them.
    ''' </summary>
    Public Addr_Config_2200 As UInt16 = Addr_Config_2000 + 200 '2200
    Public Addr_Config_2400 As UInt16 = Addr_Config_2000 + 400 '2400
    Public Addr_Config_2600 As UInt16 = Addr_Config_2000 + 600 '2600
    Public Addr_Config_2800 As UInt16 = Addr_Config_2000 + 800 '2800
    Public Addr_Config_3000 As UInt16 = Addr_Config_2000 + 1000 ' 3000
    Public Addr_Config_3200 As UInt16 = Addr_Config_2000 + 1200 ' 3200
    Public Addr_Config_3400 As UInt16 = Addr_Config_2000 + 1400 ' 3400
    ''' <summary>
    ''' This equals Addr_Config_3400 + 5, the offset where Frm_Communication starts. It is a
    ''' literal, so it does not follow a change to Addr_Config_2000.
    ''' </summary>
    Public Addr_Config_Communication_3405 As UInt16 = 3405
    ''' <summary>
    ''' Calibration ends at 9031, because 9000 + Adjust_Count (32) - 1 = 9031.
    ''' </summary>
    Public Addr_Adjust_9000 As UInt16 = 9000            '校准系数 9000--9031（JZCSData）
    Public Const Adjust_Count As UInt16 = 32
    Public Addr_ModuleInfo As UInt16 = 9900
    Public Addr_Fun_05 As UInt16 = 15000                '遥控命令（功能码05）
End Module
