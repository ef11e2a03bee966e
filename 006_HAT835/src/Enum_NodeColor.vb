''' <summary>
''' Byte-backed enums that classify the nodes of a logic diagram and the condition sources and
''' outputs of a generic module; each value fits in one byte.
''' </summary>
Public Enum Enum_NodeColor As Byte 'UseC-UseD-主界面单线图节点颜色
    Blank = 0
    Red = 1
    Blue = 2
End Enum
Public Enum Enum_NodeType As Byte 'UseC-UseD-主界面单线图节点类型
    Leaf = 0
    AND_S = 1
    OR_P = 2
End Enum
''' <summary>
''' Members take implicit values from 0 upward, so Flag is 0 and CommRT is 14; reordering members
''' changes any stored numbers.
''' </summary>
Public Enum Enum_NodeConditionType As Byte 'GenericModule 节点的  source类型
    Flag
    Counter
    Timer
    Instrument
    Variable
    Time
    DayOfWeek
    DayOfMonth
    WeekInMonth
    Month
    Year
    ButtonPress
    CycleTimer
    Parameter
    CommRT
End Enum
Public Enum Enum_OutBigType As Byte 'GenericModule 输出的  type类型
    Flag
    Counter
    Timer
    Functions
    ResetAlarm
    CycleTimer
    Parameter
    CommRT
End Enum
''' <summary>
''' Values count from 0, so SetFlag is 0 and CommRT is 12.
''' </summary>
Public Enum Enum_OutType As Byte 'GenericModule 输出的  具体函数
    SetFlag
    ResetFlag
    ToggleFlag
    DriveFlag
    IncrementCounter
    DecrementCounter
    ResetCounter
    TimerDelay
    TriggerFunction
    ResetAlarm
    CycleTimer
    Parameter
    CommRT
End Enum
Public Enum Enum_NodePolarity As Byte 'GenericModule 节点是不是取反
    NormallyOpen
    NormallyClosed
End Enum
Public Enum Enum_NodeDisplayType As Byte 'UseC-UseD-主界面单线图节点的显示类型
    Display_Normal = 0  '正常显示
    Display_Last = 1    '为最后一个节点(竖表),用不到
    Display_Line = 2    '画线的节点(竖表),用不到
    ''' <summary>
    ''' The value 3 equals Display_Last Or Display_Line (1 Or 2).
    ''' </summary>
    Display_LineLast = 3 '既有线又有节点
End Enum
