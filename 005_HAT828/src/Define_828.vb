''' <summary>
''' Declares the program's shared public state in one module: the received-data flag and read
''' counter, the extended-address configurations, fixed-size buffers for real-time and
''' calibration-related values, password values, and the curve and controller-description
''' definitions that other code reads and fills.
''' </summary>
Module Define_828

    ' 定义一些公用的变量

    Public InData() As UShort

    Public Tmr_Rxd_Flag As Boolean  '有接收到数据，置1

    Public ReadModdataCount As Integer   '读Modbus缓冲区的次数

    Public BigConfig_2000 As BigConfig  '扩展地址用
    Public BigConfig_2200 As BigConfig  '扩展地址用
    Public BigConfig_2400 As BigConfig  '扩展地址用
    Public BigConfig_2600 As BigConfig  '扩展地址用
    Public BigConfig_2800 As BigConfig  '扩展地址用
    Public BigConfig_3000 As BigConfig  '扩展地址用
    Public BigConfig_3200 As BigConfig  '扩展地址用
    Public BigConfig_3400 As BigConfig  '扩展地址用
    Public BigConfig_Communication_3405 As BigConfig  '扩展地址用


    Public RealTimeByteData(11) As UShort
    ''' <summary>
    ''' The upper bound of 148 gives 149 elements, so the range 1000–1148 fits one element per
    ''' address, with index 0 for 1000.
    ''' </summary>
    Public RealTimeData(148) As UShort  '实时量数据 1000--1148

    Public JZSJData(31) As UShort   ' 1340
    ''' <summary>
    ''' This has the same 32 elements as JZSJData, but as Long, so it can hold values beyond the
    ''' UShort range.
    ''' </summary>
    Public JZDataBuf(31) As Long
    Public JZFFFFEnable As Boolean = False
    Public JZCSData(31) As UShort


    '历史记录（EventAddr 见 Mod_Event）
    Public Const EventCount As UShort = 398

    Public ContrPassword As UShort = 318 '控制器密码

    Public IFWriteContrPassword As Boolean
    Public ModPassword As UShort


    Public DisCurve As Curve
    Public CurveDefine As _CurveDefine
    Public Config_string As _Config_string  '5010-- 5060

    Public Structure Curve

        ''' <summary>
        ''' Points is declared without a size, so it stays Nothing until an array is assigned.
        ''' </summary>
        Dim Points() As Drawing.Point  ' X--Value Y--Percent

    End Structure

    Public Structure _CurveDefine
        Dim Curve_Pro As Boolean
        Dim Curve_Pro_BaseX, Curve_Pro_BaseY As Integer

        Dim Curve_Type As _Curve_Type '温度 油压 液位  1140
        Dim Curve_User As Boolean  '标准曲线还是用户自定义曲线
        Dim Curve_DefineName As _Curve_DefineName '标准曲线，0--极限值调整标准，1自定义曲线
        ''' <summary>
        ''' As a Byte, this index can only range from 0 to 255.
        ''' </summary>
        Dim Curve_Index As Byte  '1143极限值调整标准曲线索引,0-u16ModPassword _ ,1号初始值开始，0是自定义1号，继续下去
        Dim Curve_Name As String '1150 -- 1274 曲线名称
        Dim Curve_Caption As String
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

    Public Structure _Config_string
        ''' <summary>
        ''' In this Dim, both names take the String type.
        ''' </summary>
        Dim 控制器描述1, 控制器描述2 As String
    End Structure



End Module
