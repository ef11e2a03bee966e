''' <summary>
''' Shared state for the program: a raw UInt16 input buffer with its count, a set of BigConfig
''' values, command flags, fixed-size real-time and parameter arrays, curve settings and points,
''' password values, description strings and a Cyrillic alphabet string. As module members, they can
''' be used without qualification anywhere in the project, and every caller reads and writes the
''' same copy.
''' </summary>
Public Module Define_835
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until something ReDims or assigns it; read it
    ''' only after that.
    ''' </summary>
    Public InData() As UInt16
    Public ReadModdataCount As Int32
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
    Public BigConfig_4100 As BigConfig
    Public BigConfig_4200 As BigConfig
    Public BigConfig_4300 As BigConfig
    Public BigConfig_4400 As BigConfig
    Public BigConfig_4500 As BigConfig
    Public BigConfig_4900 As BigConfig
    Public BigConfig_Communication_3405 As BigConfig
#Region "Executing 操作命令结构定义"
    ''' <summary>
    ''' Fields of a Structure declared with Dim are public. Cmd_Loc is a value type, so copying
    ''' ComCmd_Loc into a local and setting a flag there leaves the module field unchanged; set
    ''' flags on ComCmd_Loc itself.
    ''' </summary>
    Public Structure Cmd_Loc
        Dim ReadExpConfig As Boolean
        Dim ReadAIN24Config As Boolean
        Dim EditPLC As Boolean
        Dim ReadAIN16_M02Config As Boolean
        Dim ReadAIN8Config As Boolean
        Dim RestoreCharacterDB As Boolean
        Dim RestoreStandardCharDB As Boolean
    End Structure
    Public ComCmd_Loc As Cmd_Loc
#End Region
#Region "EventRecord"
    Public Const EventCount As UInt16 = 398 '事件记录的总数量
#End Region

#Region "定义接了传感器的控制器给主机的传感器数据"
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 23 elements, indices 0 to 22; likewise
    ''' RealTimeData below has 180 elements and each JZ array has 20.
    ''' </summary>
    Public RealTimeByteData(22) As UInt16 '定义控制器传给主机的传感器数据
#End Region

#Region "定义控制器的实时数据（发动机，市电，发电数据）"
    Public RealTimeData(179) As UInt16
    Public JZSJData(19) As UInt16 '机组实时数据
    Public JZDataBuf(19) As Int64 '定义画机组传感器实时数据曲线时，缓存上次的数值
    Public JZFFFFEnable As Boolean = False '机组实时数据连续采集七次全部为0xFFFFFFFF，设备故障
    Public JZCSData(19) As UInt16 '机组参数

#End Region
#Region "曲线定义"
    Public Enum _Curve_DefineName As Integer
        自定义电阻曲线 = 0 'Curve_Index按添加顺序，从0它起
        自定义4_20mA = 1
        自定义0_5V = 2
        自定义电流电压曲线 = 3
    End Enum
    Public Enum _Curve_Type As Integer
        温度 = 0
        油压 = 1
        液位 = 2
    End Enum
    Public Structure _CurveDefine
        Dim Curve_Pro As Boolean 'Curve_Pro 表示是否为项目标准曲线，不能引用为标准曲线
        Dim Curve_Pro_BaseX As Int32 '图形控件基点的X坐标
        Dim Curve_Pro_BaseY As Int32 '图形控件基点的y坐标
        Dim Curve_Type As _Curve_Type '曲线类型
        Dim Curve_User As Boolean '是否为基本曲线或引用的曲线
        Dim Curve_DefineName As _Curve_DefineName '基本曲线的曲线类型值
        Dim Curve_Index As Byte '基本曲线0、用户曲线1、项目标准曲线2
        Dim Curve_Name As String '曲线的英文名称
        Dim Curve_Caption As String '曲线的中文名称，曲线表格底行的名称
    End Structure
    Public CurveDefine As _CurveDefine
#End Region

#Region "控制器密码认证"
    Public IFWriteContrPassword As Boolean '判断是否已通过控制器密码认证
    Public ContrPassword As UInt16 = 318 '控制器密码值
    Public ModPassword As UInt16 '模块参数密码
#End Region

#Region "设置主机上的描述，2：设置控制器的第一行中文描述。3：设置控制器的第二行描述"
    Public Structure _Config_string
        Dim 控制器描述1 As String
        Public 控制器描述2 As String
    End Structure
    Public Config_string As _Config_string
#End Region

#Region "定义曲线"
    Public Structure Curve
        ''' <summary>
        ''' Stays Nothing until an array is assigned to it, so check it before iterating.
        ''' </summary>
        Public Points() As System.Drawing.Point
    End Structure
    Public DisCurve As Curve
#End Region

#Region "俄文文字"
    ''' <summary>
    ''' Holds 33 lowercase letters followed by the same 33 in uppercase, so the uppercase form of
    ''' the letter at index i sits at index i + 33.
    ''' </summary>
    Public Russian_Str As String = _
              "абвгдеёжзийклмнопрстуфхцчшщъыьэюяАБВГДЕЁЖЗИЙКЛМНОПРСТУФХЦЧШЩЪЫЬЭЮЯ"
#End Region
End Module
