''' <summary>
''' Holds program-wide state shared through module scope: structures for curves, controller strings
''' and event records, buffers for real-time and calibration-mode readings, and one BigConfig object
''' per register block. SetInitvalue in Initvalue_861 creates the BigConfig objects, so these fields
''' are Nothing until it has run.
''' </summary>
Module Define_861
    Public Structure _Config_string
        Public 控制器描述1 As String
        Public 控制器描述2 As String
    End Structure
    Private Structure _EventRecord
        Public EventType As String
        Public EventItem As String
        Public EventDate As String
        Public EventTime As String
        Public 市电UAB As String
        Public 市电UBC As String
        Public 市电UCA As String
        Public 市电频率 As String
        Public 发电UAB As String
        Public 发电UBC As String
        Public 发电UCA As String
        Public 发电频率 As String
        Public A相电流 As String
        Public B相电流 As String
        Public C相电流 As String
        Public 水温温度值 As String
        Public 油压值 As String
        Public 液位值 As String
        Public 转速 As String
        Public 电池电压 As String
        Public 有功功率 As String
    End Structure

    Public Structure Curve
        Public Points() As System.Drawing.Point
    End Structure
    Public Structure _CurveDefine
        Public Curve_Pro As Boolean
        Public Curve_Pro_BaseX As Integer
        Public Curve_Pro_BaseY As Integer

        Public Curve_Type As _Curve_Type
        Public Curve_User As Boolean
        Public Curve_DefineName As _Curve_DefineName
        Public Curve_Index As Byte
        Public Curve_Name As String    '在库中 名称是唯一的  
        Public Curve_Caption As String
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
    ''' Declared without bounds, so InData is Nothing until an array is assigned to it.
    ''' </summary>
    Public InData() As UShort
    Public Tmr_Rxd_Flag As Boolean

    ''' <summary>实时数据模块读取各个模拟数据的标记</summary>
    Public ReadModdataCount As Integer

    Public RealTimeByteData(10) As UShort '实时数据
    ''' <summary>
    ''' VB array bounds are inclusive, so indices run 0 to 203, giving 204 values.
    ''' </summary>
    Public RealTimeData(203) As UShort '实时数据
    Public JZSJData(34) As UShort '校准模式实时数据
    ''' <summary>
    ''' Bound 34 matches JZSJData and JZCSData, so all three share indices 0 to 34. Long also holds
    ''' values outside UShort's 0 to 65535 range.
    ''' </summary>
    Public JZDataBuf(34) As Long    '校准模式实时数据缓冲
    Public JZFFFFEnable As Boolean = False '是否允许设置为FFFF
    Public JZCSData(34) As UShort   '校准模式从CS校准读出的模拟量数据

    Public BigConfig_2000 As BigConfig
    Public BigConfig_2200 As BigConfig
    Public BigConfig_2400 As BigConfig
    Public BigConfig_2600 As BigConfig
    Public BigConfig_2800 As BigConfig
    Public BigConfig_3000 As BigConfig
    Public BigConfig_3200 As BigConfig
    Public BigConfig_3400 As BigConfig
    ''' <summary>
    ''' SetInitvalue assigns none of the 3600, 4000, 4500 or 4800 blocks, so these four fields stay
    ''' Nothing after it runs.
    ''' </summary>
    Public BigConfig_3600 As BigConfig
    Public BigConfig_4000 As BigConfig
    Public BigConfig_4500 As BigConfig
    Public BigConfig_4800 As BigConfig
    Public BigConfig_5000 As BigConfig
    ''' <summary>
    ''' SetInitvalue creates this object with Nothing in place of an initial-value array and a
    ''' length of 9.
    ''' </summary>
    Public BigConfig_Communication_3405 As BigConfig
    Public ContrPassword As UInt16 = 318
    Public IFWriteContrPassword As Boolean
    Public ModPassword As UInt16
    Public DisCurve As Curve
    Public CurveDefine As _CurveDefine
    Private Const EventAddr As UInt32 = 10000
    Public Const EventCount As UInt16 = 398
    Private EventRecord() As _EventRecord
    Public Config_string As _Config_string
End Module
