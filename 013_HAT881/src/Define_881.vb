''' <summary>
''' Holds program-wide shared state as public module members: receive buffers and flags, real-time
''' data arrays, BigConfig blocks, calibration buffers, curve settings, password values and the
''' event count, all readable and writable from any code in the project.
''' </summary>
Public Module Define_881
    '实时数据处理
    Public InData() As UInt16  '接收数据存储地址
    Public Tmr_Rxd_Flag As Boolean  '接收标识
    Public ReadModdataCount As Integer 'modbus正在读取的数据个数
    Public Structure _Config_string
        Public 控制器描述1 As String
        Public 控制器描述2 As String
    End Structure
    Public Config_string As _Config_string
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 42 UInt16 elements, indices 0 to 41.
    ''' </summary>
    Public RealTimeByteData(41) As UInt16 '实时数据1(42字节)
    ''' <summary>
    ''' Upper bound 179 gives 180 elements, indices 0 to 179.
    ''' </summary>
    Public RealTimeData(179) As UInt16 '实时数据2(360字节)
    Public BigConfig_2000 As BigConfig   '2000字 'modbus数据交换代码
    Public BigConfig_2200 As BigConfig   '2200字
    Public BigConfig_2400 As BigConfig   '2400字
    Public BigConfig_2600 As BigConfig   '2600字
    Public BigConfig_2800 As BigConfig   '2800字
    Public BigConfig_3000 As BigConfig   '3000字
    Public BigConfig_3200 As BigConfig   '3200字
    Public BigConfig_3400 As BigConfig   '3400字
    Public BigConfig_4000 As BigConfig   '激光测远
    Public BigConfig_4500 As BigConfig   '485000---4500
    Public BigConfig_4800 As BigConfig   '4800
    Public BigConfig_5000 As BigConfig   '5000
    Public BigConfig_Communication_3405 As BigConfig '3405
    ''' <summary>
    ''' Shares upper bound 35 with JZDataBuf and JZCSData, so all three arrays have 36 elements and
    ''' the same index range.
    ''' </summary>
    Public JZSJData(35) As UInt16 '校准数据
    ''' <summary>
    ''' Long elements span a wider range than the UInt16 elements of the other calibration arrays.
    ''' </summary>
    Public JZDataBuf(35) As Long '校准使用数据
    Public JZFFFFEnable As Boolean = False
    Public JZCSData(35) As UInt16  '参数校准
    Public DisCurve As Curve   '曲线定义


    '曲线定义
    Public Structure Curve
        ''' <summary>
        ''' Like InData, this array is Nothing until it is assigned.
        ''' </summary>
        Public Points() As Point   '曲线数据定义
    End Structure
    '曲线定义
    Public Enum _Curve_Type  '_曲线事件类型'
        温度 = 0
        油压 = 1
        液位 = 2
    End Enum
    Public Enum _Curve_DefineName
        自定义电阻曲线 = 0
        自定义4_20mA = 1
        自定义0_5V = 2
        自定义电流电压曲线 = 3
    End Enum
    Public Structure _CurveDefine
        Public Curve_Pro As Boolean       '是否是 自定义曲线
        Public Curve_Pro_BaseX As Integer '自定义曲线起始地址
        Public Curve_Pro_BaseY As Integer '自定义曲线起始地址
        Public Curve_Type As _Curve_Type  '温度，油压，液位
        Public Curve_User As Boolean      '是否是用户曲线
        Public Curve_DefineName As _Curve_DefineName '用户曲线的类型名称
        Public Curve_Index As Byte     '位置
        Public Curve_Name As String    '名称
        Public Curve_Caption As String '显示
    End Structure
    Public CurveDefine As _CurveDefine
    '用户密码
    Public IFWriteContrPassword As Boolean  '可以成功登陆
    Public ContrPassword As UInt16 = 318   '理论上的用户登陆密码
    ''' <summary>
    ''' Has no initializer, so it starts at 0, while ContrPassword starts at 318.
    ''' </summary>
    Public ModPassword As UInt16  '实际上的用户密码
    '事件定义
    Public Const EventCount As UInt16 = 398   '事件总记录数
End Module
