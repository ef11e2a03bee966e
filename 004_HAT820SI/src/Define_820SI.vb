' Declares the program-wide shared state as public module fields, so any code in the project can
' read or write them without qualification. It holds buffers of 16-bit words, a receive flag and
' counter, fourteen BigConfig groups, a display curve and its definition, password values, three
' parallel JZ arrays, an event count and a set of description strings. Nothing here runs logic, so
' callers alone decide the order in which these fields are filled and read.
Imports System.Drawing.Imaging


Module Define_820SI
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until ReDim or an assignment gives it storage;
    ''' indexing it before then throws.
    ''' </summary>
    Public InData() As UInt16
    Public Tmr_Rxd_Flag As Boolean                                                          '超时判断
    Public ReadModdataCount As Integer                                                      '收到数据个数
    ''' <summary>
    ''' VB array declarations give the upper bound, so RealTimeByteData has 44 elements (indices 0
    ''' to 43) and RealTimeData has 204.
    ''' </summary>
    Public RealTimeByteData(43) As UInt16, RealTimeData(203) As UInt16
    Public RealTimeByteDataBL As UInt16                                                     '实时数据波特率
    Public BigConfig_2000 As BigConfig                                                      '配置文件第1组
    Public BigConfig_2200 As BigConfig                                                      '配置文件第2组
    Public BigConfig_2400 As BigConfig                                                      '配置文件第3组
    Public BigConfig_2600 As BigConfig                                                      '配置文件第4组
    Public BigConfig_2800 As BigConfig                                                      '配置文件第5组
    Public BigConfig_3000 As BigConfig                                                      '配置文件第6组
    Public BigConfig_3200 As BigConfig                                                      '配置文件第7组
    Public BigConfig_3400 As BigConfig                                                      '配置文件第8组
    Public BigConfig_4000 As BigConfig                                                      '配置文件第9组
    Public BigConfig_4021 As BigConfig                                                      '配置文件第10组  
    Public BigConfig_4500 As BigConfig                                                      '配置文件第11组
    Public BigConfig_4800 As BigConfig                                                      '配置文件第12组
    Public BigConfig_5000 As BigConfig                                                      '配置文件第13组
    Public BigConfig_Communication_3405 As BigConfig
    ''' <summary>
    ''' Points starts as Nothing inside DisCurve and must be assigned an array before any point is
    ''' read.
    ''' </summary>
    Structure Curve
        Public Points() As Point
    End Structure
    Public DisCurve As Curve
    Public CurveDefine As _CurveDefine
    ''' <summary>
    ''' Values follow declaration order from zero: 温度 = 0, 油压 = 1, 液位 = 2, which matches the
    ''' numbering in the Curve_Type comment.
    ''' </summary>
    Enum _Curve_Type
        温度
        油压
        液位
    End Enum
    ''' <summary>
    ''' Numbered 0 to 3 in declaration order, so 自定义电阻曲线 = 0 and 自定义电流电压曲线 = 3.
    ''' </summary>
    Enum _Curve_DefineName
        自定义电阻曲线
        自定义4_20mA
        自定义0_5V
        自定义电流电压曲线
    End Enum
    ''' <summary>
    ''' Being a structure, CurveDefine copied into a local is an independent copy, so shared changes
    ''' must be written through CurveDefine itself.
    ''' </summary>
    Structure _CurveDefine
        Public Curve_Pro As Boolean                                                         '是否具有响应的曲线
        Public Curve_Pro_BaseX As Integer                                                   '图片素材基准点
        Public Curve_Pro_BaseY As Integer
        Public Curve_Type As _Curve_Type                                                    '曲线类型：0-温度曲线，1-油压曲线，2-液位曲线
        Public Curve_User As Boolean                                                        '是否是用户自定义曲线
        Public Curve_DefineName As _Curve_DefineName                                        '自定义曲线类型
        Public Curve_Index As Byte                                                          '曲线索引号
        Public Curve_Name As String                                                         '曲线名称
        Public Curve_Caption As String                                                      '曲线描述
    End Structure
    Public ContrPassword As UInt16 = 318
    Public IFWriteContrPassword As Boolean                                                  '是否写控制器密码
    Public ModPassword As UInt16
    ''' <summary>
    ''' All three JZ arrays have 35 elements (0 to 34), so the same index addresses matching
    ''' entries; JZDataBuf uses Int64 to hold values wider than UInt16.
    ''' </summary>
    Public JZSJData(34) As UInt16, JZFFFFEnable As Boolean = False, JZDataBuf(34) As Int64
    Public JZCSData(34) As UInt16
    ''' <summary>
    ''' As a Const, the value is fixed at compile time and cannot be changed at run time.
    ''' </summary>
    Public Const EventCount As UInt16 = 398
    ''' <summary>
    ''' Holds 26 strings: two controller descriptions and twelve for each of the two loads; each
    ''' field is Nothing until assigned.
    ''' </summary>
    Structure _Config_string
        Public 控制器描述1 As String
        Public 控制器描述2 As String
        Public 负载1描述1 As String
        Public 负载1描述2 As String
        Public 负载1描述3 As String
        Public 负载1描述4 As String
        Public 负载1描述5 As String
        Public 负载1描述6 As String
        Public 负载1描述7 As String
        Public 负载1描述8 As String
        Public 负载1描述9 As String
        Public 负载1描述10 As String
        Public 负载1描述11 As String
        Public 负载1描述12 As String
        Public 负载2描述1 As String
        Public 负载2描述2 As String
        Public 负载2描述3 As String
        Public 负载2描述4 As String
        Public 负载2描述5 As String
        Public 负载2描述6 As String
        Public 负载2描述7 As String
        Public 负载2描述8 As String
        Public 负载2描述9 As String
        Public 负载2描述10 As String
        Public 负载2描述11 As String
        Public 负载2描述12 As String
    End Structure
    Public Config_string As _Config_string
End Module
