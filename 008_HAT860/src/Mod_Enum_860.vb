Option Strict Off
Option Explicit On
''' <summary>
''' 寄存器地址表（与 HAT821SI 相同，另有 6000 参数组）
''' </summary>
Module Mod_Enum_860
    ''' <summary>
    ''' Each address is a public field that any code can reassign at run time, not a constant.
    ''' </summary>
    Public Addr_JianKong As UInt16 = 500
    Public Addr_Monitor As UInt16 = 1000
    Public Addr_Config_2000 As UInt16 = 2000
    ''' <summary>
    ''' The derived addresses are computed once, when the module's fields are initialized in
    ''' declaration order. For example, 2000 + 200 gives 2200, and a later change to
    ''' Addr_Config_2000 does not move them.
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
    Public Addr_Config_6000 As UInt16 = Addr_Config_2000 + 4000 '6000
    ''' <summary>
    ''' This value is fixed at 3405, five above Addr_Config_3400, so it keeps its value if the base
    ''' address changes.
    ''' </summary>
    Public Addr_Config_Communication_3405 As UInt16 = 3405
    Public Addr_Adjust_9000 As UInt16 = 9000
    Public Addr_ModuleInfo As UInt16 = 9900
    Public Addr_Fun_05 As UInt16 = 15000

    ''' <summary>
    ''' 读写功能码
    ''' </summary>
    Public Enum ModFun
        Read = 3
        Write = 6
    End Enum

    ''' <summary>
    ''' 事件类型：事件首字高字节，与 Event_Type_C 的顺序相同
    ''' </summary>
    Public Enum EventType
        动作
        警告
        故障
        操作
    End Enum

    ''' <summary>
    ''' 输出口功能中按常闭取反显示的项。功能编号表中没有对应项，
    ''' 以下取值不与任何功能编号重合，即不取反。
    ''' </summary>
    Public Enum stOutPutType
        ''' <summary>
        ''' All three values sit at the top of the UInt16 range, 65533 to 65535, far above 95, the
        ''' highest output function index.
        ''' </summary>
        Close = 65533
        Open = 65534
        CloseAndWarning = 65535
    End Enum
End Module
