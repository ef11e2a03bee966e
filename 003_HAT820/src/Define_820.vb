''' <summary>
''' Holds program-wide state as public module fields: receive buffers and flags, arrays for
''' real-time and JZ values, two passwords, curve definitions, a pair of description strings, and
''' one BigConfig slot per configuration block. VB array bounds are inclusive, so RealTimeByteData
''' holds 13 values, RealTimeData 145, and each of the three JZ arrays 32. Code that indexes them
''' must stay within those counts. The BigConfig fields get their instances from SetInitvalue in
''' Initvalue_820, so that routine should run before they are read.
''' </summary>
Public Module Define_820
    Public ContrPassword As UShort = 318
    Public IFWriteContrPassword As Boolean


    Public InData() As UShort
    Public Tmr_Rxd_Flag As Boolean
    Public ReadModdataCount As Integer
    Public RealTimeByteData(12) As UShort
    Public RealTimeByteDataBL As UShort
    Public RealTimeData(144) As UShort 'UInt16
    Public JZSJData(31) As UShort
    Public JZDataBuf(31) As Long
    Public JZFFFFEnable As Boolean = False
    Public JZCSData(31) As UShort
    Public ModPassword As UShort
    Public Const EventCount As UInt16 = 398

    ' 事件记录 EventAddr / EventRecord / _EventRecord 见 Mod_Event


    Public DisCurve As Curve
    Public CurveDefine As _CurveDefine

    Public Structure _CurveDefine
        Public Curve_Pro As Boolean
        Public Curve_Pro_BaseX As Integer
        Public Curve_Pro_BaseY As Integer
        Public Curve_Type As _Curve_Type
        Public Curve_User As Boolean
        Public Curve_DefineName As _Curve_DefineName
        Public Curve_Index As Byte
        Public Curve_Name As String
        Public Curve_Caption As String
    End Structure
    Enum _Curve_Type
        温度 = 0
        油压
        液位
    End Enum
    Enum _Curve_DefineName
        自定义电阻曲线 = 0
        自定义4_20mA
        自定义0_5V
        自定义电流电压曲线
    End Enum
    Public Structure Curve
        Dim Points() As Drawing.Point
    End Structure

    Public BigConfig_2000 As BigConfig
    Public BigConfig_2200 As BigConfig
    Public BigConfig_2400 As BigConfig
    Public BigConfig_2600 As BigConfig
    Public BigConfig_2800 As BigConfig
    Public BigConfig_3000 As BigConfig
    Public BigConfig_3200 As BigConfig
    Public BigConfig_3400 As BigConfig
    Public BigConfig_3600 As BigConfig
    Public BigConfig_Communication_3405 As BigConfig

    Public Config_string As _Config_string
    Public Structure _Config_string
        Dim 控制器描述1 As String
        Dim 控制器描述2 As String
    End Structure

End Module
