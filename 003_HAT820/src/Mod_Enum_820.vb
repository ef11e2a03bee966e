''' <summary>
''' HAT820 寄存器地址（与 HAT821SI、HAT835 同一地址分布）
''' </summary>
Public Module Mod_Enum_820
    ''' <summary>
    ''' Addresses are UInt16 register numbers, so each must stay at or below 65535.
    ''' </summary>
    Public Addr_JianKong As UInt16 = 500       '监控查询口令  -----JianKong
    Public Addr_Monitor As UInt16 = 1000       '实时监测-----Monitor
    Public Addr_Config_2000 As UInt16 = 2000    '模块设置
    ''' <summary>
    ''' Config blocks are spaced 200 apart from 2000 to 3600.
    ''' </summary>
    Public Addr_Config_2200 As UInt16 = 2200
    Public Addr_Config_2400 As UInt16 = 2400
    Public Addr_Config_2600 As UInt16 = 2600
    Public Addr_Config_2800 As UInt16 = 2800
    Public Addr_Config_3000 As UInt16 = 3000
    Public Addr_Config_3200 As UInt16 = 3200
    Public Addr_Config_3400 As UInt16 = 3400
    Public Addr_Config_3600 As UInt16 = 3600
    ''' <summary>
    ''' 3405 lies inside the 3400 block, five past its start.
    ''' </summary>
    Public Addr_Config_Communication_3405 As UInt16 = 3405
    Public Addr_Adjust_9000 As UInt16 = 9000
    Public Addr_Fun_05 As UInt16 = 15000    '远程控制ControlRemote-----Fun_05序号
End Module
