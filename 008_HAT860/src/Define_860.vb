' Holds program-wide shared state as public module fields: 16-bit word buffers, password values,
' flags, BigConfig instances and curve definition types. Code anywhere in the project can reach
' these fields without qualification. The module declares no methods, so each field starts at its
' declared value and the code that uses it decides the order of reads and writes.
Imports System.Security.Permissions
Imports System.Windows
Imports Microsoft.Win32

Public Module Define_860

    ''' <summary>
    ''' Declared without a size, so it stays Nothing until some code assigns an array.
    ''' </summary>
    Public InData() As UInt16

    Public Tmr_Rxd_Flag As Boolean

    ''' <summary>
    ''' A VB bound of 35 gives 36 elements, indices 0 to 35.
    ''' </summary>
    Public JZSJData(35) As UInt16
    ''' <summary>
    ''' Same 36 slots as JZSJData, but each slot is a Long rather than a UInt16.
    ''' </summary>
    Public JZDataBuf(35) As Long
    Public JZFFFFEnable As Boolean = False
    '整定数据定义
    Public JZCSData(35) As UInt16

    '设置整定设置密码，首次密码为默认318
    Public ContrPassword As UInt16 = 318

    Public Const EventCount As UInt16 = 398
    '控制器修改密码，只能通过关于菜单
    Public IFWriteContrPassword As Boolean
    Public ReadModdataCount As Integer
    '通用密码，不需要修改
    Public ModPassword As UInt16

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


    Public DisCurve As Curve
    Public CurveDefine As _CurveDefine


    Public Structure _Config_string
        Dim 控制器描述1 As String
        Dim 控制器描述2 As String
    End Structure
    Public Config_string As _Config_string
    Public Structure Curve
        ''' <summary>
        ''' Undimensioned, so Points is Nothing until an array is assigned.
        ''' </summary>
        Dim Points() As Point
    End Structure

    Public Structure _CurveDefine
        Dim Curve_Pro As Boolean
        Dim Curve_Pro_BaseX As Integer
        Dim Curve_Pro_BaseY As Integer
        Dim Curve_Type As _Curve_Type
        Dim Curve_User As Boolean
        Dim Curve_DefineName As _Curve_DefineName
        Dim Curve_Index As Byte
        Dim Curve_Name As String
        Dim Curve_Caption As String
    End Structure

    ''' <summary>
    ''' Members take the values 0, 1 and 2 in declaration order.
    ''' </summary>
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
    ''' These arrays have 42 and 170 elements, indices 0 to 41 and 0 to 169.
    ''' </summary>
    Public RealTimeByteData(41) As UInt16
    Public RealTimeData(169) As UInt16


End Module
