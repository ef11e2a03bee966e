''' <summary>
''' 全局数据：通讯缓冲、参数组、校准数据、曲线定义（事件记录见 Mod_Event）
''' </summary>
Module Define_860S01

    ''' <summary>
    ''' Declared without bounds, so InData stays Nothing until code assigns it an array; callers
    ''' must check for Nothing before indexing.
    ''' </summary>
    Public InData() As UInt16

    ''' <summary>
    ''' An upper bound of 35 gives 36 elements, indexes 0 to 35.
    ''' </summary>
    Public JZSJData(35) As UInt16
    ''' <summary>
    ''' Has the same 36 slots as JZSJData, but Long can hold values outside the 0 to 65535 range of
    ''' UInt16.
    ''' </summary>
    Public JZDataBuf(35) As Long
    Public JZFFFFEnable As Boolean = False
    '整定数据定义
    Public JZCSData(35) As UInt16

    '控制器修改密码，只能通过关于菜单
    Public IFWriteContrPassword As Boolean

    Public BigConfig_2000 As BigConfig
    Public BigConfig_2200 As BigConfig
    Public BigConfig_2400 As BigConfig
    Public BigConfig_2600 As BigConfig
    Public BigConfig_2800 As BigConfig
    Public BigConfig_3000 As BigConfig
    Public BigConfig_3200 As BigConfig
    Public BigConfig_3400 As BigConfig
    Public BigConfig_3600 As BigConfig
    Public BigConfig_4000 As BigConfig
    Public BigConfig_4500 As BigConfig
    Public BigConfig_4700 As BigConfig
    Public BigConfig_4900 As BigConfig
    Public BigConfig_Communication_3405 As BigConfig

    ''' <summary>
    ''' Because _CurveDefine is a structure, this holds default values until it is set: both flags
    ''' are False, Curve_Type is 温度, Curve_DefineName is 自定义电阻曲线, the index is 0 and the name is
    ''' Nothing.
    ''' </summary>
    Public CurveDefine As _CurveDefine

    Public Structure _Config_string
        Dim 控制器描述1 As String
        Dim 控制器描述2 As String
    End Structure
    Public Config_string As _Config_string

    Public Structure _CurveDefine
        Dim Curve_Pro As Boolean
        Dim Curve_Type As _Curve_Type
        Dim Curve_User As Boolean
        Dim Curve_DefineName As _Curve_DefineName
        Dim Curve_Index As Byte
        Dim Curve_Name As String
    End Structure

    Public Enum _Curve_Type
        温度
        油压
        液位
    End Enum

    Public Enum _Curve_DefineName
        自定义电阻曲线
        自定义4_20mA
        自定义0_5V
        自定义电流电压曲线
    End Enum

    ''' <summary>
    ''' 状态字 500--519 及实时量 1000--1148
    ''' </summary>
    Public RealTimeByteData(41) As UInt16
    ''' <summary>
    ''' An upper bound of 169 gives 170 words, and RealTimeByteData above gives 42.
    ''' </summary>
    Public RealTimeData(169) As UInt16

End Module
