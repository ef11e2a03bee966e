''' <summary>
''' Holds program-wide shared state as module-level members that any code in the project can read
''' and write without qualification, so every caller sees the same buffers. It has fixed-size UShort
''' arrays for real-time and calibration values, with a Long buffer of the same length, and flags
''' and counters used while receiving Modbus data on a timer. It also holds curve definitions,
''' event-record storage, password values and configuration holders.
''' </summary>
Module Define_860S
    '注意：使用了自定义类型的数据采集：DisCurve；CurveDefine;EventRecord，不能使用array.copy(),必须使用组成元素对元素的复制

    Public InData() As UShort
    ''' <summary>
    ''' VB array bounds are upper indices: this buffer has 42 elements (0 to 41), RealTimeData has
    ''' 170, and each calibration array has 36.
    ''' </summary>
    Public RealTimeByteData(41) As UShort
    Public RealTimeData(169) As UShort '实时数据存储 
    '1-每组16个，最后一组字节型，10组状态开关和继电器量，字节型;最后一组11个，字节型，前10个字节：水温：0,油压：1，液位：2
    Public JZSJData(35) As UShort '校准数据 
    Public JZCSData(35) As UShort '校准数据 
    ''' <summary>
    ''' Same 36 slots as JZSJData and JZCSData, but as Long, so negative values or values above
    ''' 65535 fit.
    ''' </summary>
    Public JZDataBuf(35) As Long
    Public JZFFFFEnable As Boolean = False '校准判断条件，（SaveData.Length > 0）False:采集完成,False开始 
    Public Tmr_Rxd_Flag As Boolean  '定时接收标志
    Public ReadModdataCount As Integer  '接收到的16个Modbus数据块，定时接收中的确认次数   
    Public IFWriteContrPassword As Boolean '写密码标志 
    Public ModPassword As UShort '密码 
    ''' <summary>
    ''' Curve is a value type holding an array reference, so assigning one Curve to another copies
    ''' only the reference, and both then share one Points array.
    ''' </summary>
    Public Structure Curve
        Public Points() As Point
    End Structure

    Public DisCurve As Curve '用于显示的温度曲线 

    ''' <summary>
    ''' Default enum numbering gives 温度=0, 油压=1, 液位=2, matching the 水温/油压/液位 order in the note on
    ''' RealTimeData.
    ''' </summary>
    Public Enum _Curve_Type
        温度 '水温，进气温度，排气温度,燃油温度,润滑油温度
        油压
        液位 '燃油液位,
    End Enum

    Public Enum _Curve_DefineName
        自定义电阻曲线
        自定义4_20mA '曲线
        自定义0_5V
        自定义电流电压曲线
    End Enum
    Public Structure _CurveDefine
        Public Curve_Pro As Boolean '是否为内置曲线，值为false,是内置曲线 ;value = true 自定义曲线 
        Public Curve_Pro_BaseX As Integer '内置曲线基准X，只对温度曲线有效
        Public Curve_Pro_BaseY As Integer '内置曲线基准Y，只对温度曲线有效
        Public Curve_Type As _Curve_Type '只对自定义曲线有效，对于自定义曲线，TYPE有效，显示类型
        Public Curve_User As Boolean '是否为自定义曲线，在曲线内中设置，true,为自定义曲线，false，为内置曲线 ;Value = True
        Public Curve_DefineName As _Curve_DefineName 'CurveName_1/CurveName_2/CurveName_3
        Public Curve_Index As Byte '=0,不使用 =1,表示使用温度曲线，温度显示；value = 2 表示机油压力曲线；value = 3 表示燃油液位曲线
        Public Curve_Name As String
        Public Curve_Caption As String
    End Structure
    Public CurveDefine As _CurveDefine
    '事件记录 
    Public Const EventAddr As UInt32 = 10000 '单片机中的事件记录存储地址
    Public Const EventCount As UInt16 = 398  '事件记录个数
    ''' <summary>
    ''' Unsized until allocated, so EventRecord is Nothing before any code ReDims it.
    ''' </summary>
    Public EventRecord() As _EventRecord
    '修改密码 
    Public ContrPassword As UInt16 = 318
    Public Config_string As _Config_string
    Public Structure _Config_string
        Public 控制器描述1 As String
        Public 控制器描述2 As String
    End Structure
    Public Structure _EventRecord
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

    Public BigConfig_2000 As BigConfig
    Public BigConfig_2200 As BigConfig
    Public BigConfig_2400 As BigConfig
    Public BigConfig_2600 As BigConfig
    Public BigConfig_2800 As BigConfig
    Public BigConfig_3000 As BigConfig
    Public BigConfig_3200 As BigConfig
    Public BigConfig_3400 As BigConfig
    Public BigConfig_4000 As BigConfig
    Public BigConfig_4500 As BigConfig
    Public BigConfig_4800 As BigConfig
    Public BigConfig_5000 As BigConfig
    Public BigConfig_Communication_3405 As BigConfig
    Public BigConfig_6000 As BigConfig
End Module
