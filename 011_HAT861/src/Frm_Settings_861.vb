''' <summary>
''' 参数设置窗口（通用形式 Frm_ConfigRows）：每个窗口对应参数组中的一段连续参数。
''' 行名取自 HAT821 系列的参数名（简体中文）；没有名称的行显示寄存器地址。
''' </summary>
Module ConfigNames_861
    ''' <summary>
    ''' Names are kept in block order. Each form below passes NamesFrom the same start it passes as
    ''' its offset, so its first name matches the first parameter of its range. This table holds 33
    ''' names.
    ''' </summary>
    Public Config_ACVolt_C() As String = {"S1电压正常延时时间", "S1电压异常延时时间", "S2电压正常延时时间", "S2电压异常延时时间", "S3电压正常延时时间", "S3电压异常延时时间", "主用设置", "系统类型设置", "交流供电模式", "电压互感器使能", "电压互感器初级电压", "电压互感器次级电压", "额定电压", "电压过高使能", "电压过高阈值", "电压过高返回阈值", "保留3", "电压过低使能", "电压过低阈值", "电压过低返回阈值", "保留4", "额定频率", "过频使能", "过频阈值", "过频返回阈值", "保留5", "欠频使能", "欠频阈值", "欠频返回阈值", "保留6", "缺相监测使能", "逆相序监测使能", "保留8"}
    Public Config_ATS_C() As String = {"合分闸时间固定使能", "合闸时间", "分闸时间", "开关转换间隔", "自投自复设置", "再扣合闸延时", "再扣分闸延时", "开关类型设置", "强制分断动作", "合闸持续输出使能", "过载报警解除延时", "同步切换使能", "同步电压差使能", "同步电压差", "同步频率差", "同步相位差", "同步失败报警动作", "同步失败后强制转换", "同步失败延时", "同步合分闸检测时间", "自动模式下同步使能_开关快速转换", "自复等待时间", "允许自复起始时间H", "交流供电异常手动切换", "开关供电类型", "开关交流供电电压下限", "开关交流供电电压上限", "允许自复停止时间H", "允许自复停止时间M", "同相位切换使能"}
    Public Config_Gens_C() As String = {"发电机组开机延时时间", "发电机组停止延时时间", "S1发电S2发电开机方式", "S1循环运行时间", "S2循环运行时间", "发电机组供电延时", "S3循环运行时间", "保留2", "电池电压使能", "电池欠压警告使能", "电池欠压警告", "电池欠压返回", "电池欠压延时", "电池过压警告使能", "电池过压警告", "电池过压返回", "电池过压延时", "保留3", "保留4", "保留5", "保留6", "S1调度上限", "S1调度下限", "S2调度上限", "S2调度下限", "S3调度上限", "S3调度下限"}
    Public Config_Timer_C() As String = {"定时开机使能设置", "定时开机帯载设置", "定时开机循环选择", "定时开机每月设置", "定时开机每周设置", "定时开机时间小时", "定时开机时间分钟", "定时开机运行时间", "定时开机月选择", "保留2", "保留3", "保留4", "保留5", "保留6", "保留7", "定时不开机月选择", "不开机使能设置", "不开机循环选择", "不开机每月设置", "不开机每周设置", "不开机时间小时", "不开机时间分钟", "不开机持续时间"}
    Public Config_Load_C() As String = {"电流监测使能", "电流互感器变比", "S1满载电流", "S2满载电流", "S1最大有功功率", "S2最大有功功率", "过流保护使能", "过载电流", "过流保护动作", "过流延时类型选择", "定时延时设置", "反时限延时设置", "电梯控制使能", "电梯延时", "保留4", "保留5", "保留7", "非重要负载NEL跳闸使能", "NEL过功率跳闸1设置值", "NEL过功率跳闸1延时", "NEL过功率跳闸2设置值", "NEL过功率跳闸2延时", "NEL过功率返回使能", "NEL过功率返回设置值", "NEL过功率返回延时", "非重要负载NEL个数", "市电带载时NEL使能", "S3满载电流", "S3最大有功功率"}
    Public Config_Input_C() As String = {"可编程输入口1设置", "输入口1有效类型", "可编程输入口2设置", "输入口2有效类型", "可编程输入口3设置", "输入口3有效类型", "可编程输入口4设置", "输入口4有效类型", "可编程输入口5设置", "输入口5有效类型", "可编程输入口6设置", "输入口6有效类型", "可编程输入口7设置", "输入口7有效类型", "可编程输入口8设置", "输入口8有效类型", "可编程输入口9设置", "输入口9有效类型", "可编程输入口10设置", "输入口10有效类型", "可编程输入口11设置", "输入口11有效类型", "可编程输入口12设置", "输入口12有效类型"}
    Public Config_Module_C() As String = {"模块上电模式", "模块地址", "语言选择", "口令设置", "通信口1设置_自动模式禁止改参数"}
    ''' <summary>
    ''' Names RealTimeData words by index: 166 entries, from UAB1 at 0 to the LOAD2 seconds at 165.
    ''' Frm_Power_861_2 uses them as row names.
    ''' </summary>
    Public Monitor_C() As String = {"UAB1", "UBC1", "UCA1", "UA1", "UB1", "UC1", "UA1相位", "UB1相位", "UC1相位", "频率1", "UAB3", "UBC3", "UCA3", "UA3", "UB3", "UC3", "UA3相位", "UB3相位", "UC3相位", "频率3", "UAB2", "UBC2", "UCA2", "UA2", "UB2", "UC2", "UA2相位", "UB2相位", "UC2相位", "频率2", "S1S2电压差", "S1S2频率差", "S1S2相位差", "S1S3电压差", "S1S3频率差", "S1S3相位差", "S2S3电压差", "S2S3频率差", "S2S3相位差", "保留17", "A相电流", "B相电流", "C相电流", "N线电流", "A相电流相位", "B相电流相位", "C相电流相位", "N线电流相位", "A相有功功率低位", "A相有功功率高位", "B相有功功率低位", "B相有功功率高位", "C相有功功率低位", "C相有功功率高位", "总有功功率低位", "总有功功率高位", "A相无功功率低位", "A相无功功率高位", "B相无功功率低位", "B相无功功率高位", "C相无功功率低位", "C相无功功率高位", "总无功功率低位", "总无功功率高位", "A相视在功率低位", "A相视在功率高位", "B相视在功率低位", "B相视在功率高位", "C相视在功率低位", "C相视在功率高位", "总视在功率低位", "总视在功率高位", "A相功率因数", "B相功率因数", "C相功率因数", "平均功率因数", "保留18", "保留19", "保留20", "保留21", "电池电压", "保留22", "保留23", "同步失败延时", "开关切换预警延时", "保留24", "保留25", "保留26", "S1电压状态", "S1电压状态延时", "S2电压状态", "S2电压状态延时", "发电机组状态", "发电机组状态延时", "ATS状态", "ATS状态延时", "S3电压状态", "S3电压状态延时", "切换优先级", "保留30", "控制器时间年", "控制器时间月", "控制器时间日", "控制器时间星期", "控制器时间时", "控制器时间分", "控制器时间秒", "保留31", "已连续供电时间小时Load2", "已连续供电时间分钟Load2", "已连续供电时间秒钟Load2", "已连续供电时间小时Load1", "已连续供电时间分钟Load1", "已连续供电时间秒钟Load1", "上次连续供电时间小时Load1", "上次连续供电时间分钟Load1", "上次连续供电时间秒钟Load1", "S1累计供电时间小时低位", "S1累计供电时间小时高位", "S1累计供电时间分钟", "S1累计供电时间秒钟", "S2累计供电时间小时低位", "S2累计供电时间小时高位", "S2累计供电时间分钟", "S2累计供电时间秒钟", "S1累计有功功率kwh低位", "S1累计有功功率kwh高位", "S1累计无功功率kVarh低位", "S1累计无功功率kVarh高位", "S1累计合闸次数低位", "S1累计合闸次数高位", "S2累计有功功率kwh低位", "S2累计有功功率kwh高位", "S2累计无功功率kVarh低位", "S2累计无功功率kVarh高位", "S2累计合闸次数低位", "S2累计合闸次数高位", "QTIE累计合闸次数低位", "QTIE累计合闸次数高位", "S3累计供电时间小时低位", "S3累计供电时间小时高位", "S3累计供电时间分钟", "S3累计供电时间秒钟", "S3累计有功功率kwh低位", "S3累计有功功率kwh高位", "S3累计无功功率kVarh低位", "S3累计无功功率kVarh高位", "S3累计合闸次数低位", "S3累计合闸次数高位", "S12累计合闸次数低位", "S12累计合闸次数高位", "S1旁路开关累计合闸次数低位_保留", "S1旁路开关累计合闸次数高位_保留", "S2旁路开关累计合闸次数低位_保留", "S2旁路开关累计合闸次数高位_保留", "上次连续供电时间小时LOAD2", "上次连续供电时间分钟LOAD2", "上次连续供电时间秒钟LOAD2", "LOAD1累计供电时间小时低位", "LOAD1累计供电时间小时高位", "LOAD1累计供电时间分钟", "LOAD1累计供电时间秒钟", "LOAD2累计供电时间小时低位", "LOAD2累计供电时间小时高位", "LOAD2累计供电时间分钟", "LOAD2累计供电时间秒钟"}

    ''' <summary>名称表中从 first 开始的一段</summary>
    Public Function NamesFrom(ByVal names() As String, ByVal first As Integer) As String()
        ' A start at or past the end gives an empty array: Config_Module_C has 5 names, so a start
        ' of 5 returns none. Otherwise Skip copies the tail, so a start of 21 in Config_ACVolt_C
        ' begins at 额定频率.
        If first >= names.Length Then Return New String() {}
        Return names.Skip(first).ToArray()
    End Function
End Module

Public Class Frm_Module
    Inherits Frm_ConfigRows
    Public Sub New()
        ' The names cover only the first 5 of these 35 parameters.
        MyBase.New(BigConfig_3400, 0, 35, NamesFrom(Config_Module_C, 0), Nothing, Nothing, "模块设置")
    End Sub
End Class

Public Class Frm_Delay
    Inherits Frm_ConfigRows
    Public Sub New()
        ' The six delays take names 0 to 5.
        MyBase.New(BigConfig_2000, 0, 6, NamesFrom(Config_ACVolt_C, 0), Nothing, Nothing, "延时")
    End Sub
End Class

Public Class Frm_GenAC_Option
    Inherits Frm_ConfigRows
    Public Sub New()
        ' Names 6 to 8 label this range of 3.
        MyBase.New(BigConfig_2000, 6, 3, NamesFrom(Config_ACVolt_C, 6), Nothing, Nothing, "选项")
    End Sub
End Class

Public Class Frm_GenAC_Frequency
    Inherits Frm_ConfigRows
    Public Sub New()
        ' A range of 12 starting at 21 takes the table's last 12 names, 额定频率 through 保留8.
        MyBase.New(BigConfig_2000, 21, 12, NamesFrom(Config_ACVolt_C, 21), Nothing, Nothing, "频率")
    End Sub
End Class

Public Class Frm_ATS
    Inherits Frm_ConfigRows
    Public Sub New()
        ' Covers 29 parameters from 0, while the table holds 30 names. Offsets 11 to 20 fall
        ' inside this range and are also passed to Frm_Sync.
        MyBase.New(BigConfig_2200, 0, 29, NamesFrom(Config_ATS_C, 0), Nothing, Nothing, "开关设置")
    End Sub
End Class

Public Class Frm_Sync
    Inherits Frm_ConfigRows
    Public Sub New()
        ' Starts at 同步切换使能 and runs 10 parameters, up to 同步合分闸检测时间.
        MyBase.New(BigConfig_2200, 11, 10, NamesFrom(Config_ATS_C, 11), Nothing, Nothing, "同步设置")
    End Sub
End Class

Public Class Frm_Gen
    Inherits Frm_ConfigRows
    Public Sub New()
        ' 17 of the 27 Config_Gens_C names fall in this range, ending at 电池过压延时.
        MyBase.New(BigConfig_2400, 0, 17, NamesFrom(Config_Gens_C, 0), Nothing, Nothing, "发电机设置")
    End Sub
End Class

Public Class Frm_StartStop
    Inherits Frm_ConfigRows
    Public Sub New()
        ' The count and the name table both hold 23.
        MyBase.New(BigConfig_2600, 0, 23, NamesFrom(Config_Timer_C, 0), Nothing, Nothing, "定时开停机设置")
    End Sub
End Class

Public Class Frm_Load
    Inherits Frm_ConfigRows
    Public Sub New()
        ' Config_Load_C has only 29 names for these 35 parameters.
        MyBase.New(BigConfig_2800, 0, 35, NamesFrom(Config_Load_C, 0), Nothing, Nothing, "负载设置")
    End Sub
End Class

Public Class Frm_Input
    Inherits Frm_ConfigRows
    Public Sub New()
        ' 24 names for 24 parameters.
        MyBase.New(BigConfig_3000, 0, 24, NamesFrom(Config_Input_C, 0), Nothing, Nothing, "可编程输入设置")
    End Sub
End Class

Public Class Frm_Communication
    Inherits Frm_ConfigRows
    Public Sub New()
        ' A start of 5 is at the end of Config_Module_C, so this form gets no names.
        MyBase.New(BigConfig_3400, 5, 9, NamesFrom(Config_Module_C, 5), Nothing, Nothing, "通讯设置")
    End Sub
End Class

''' <summary>
''' 本机型没有以下参数组（BigConfig_3600/4000/4500/4800 不建立），树中也无这些节点；
''' 窗口按参数组现有的参数个数显示（参数组为 Nothing 时为空窗口）。
''' </summary>
Public Class Frm_NoBlock
    Inherits Frm_ConfigRows
    Public Sub New(ByVal block As BigConfig)
        ' No names or title are passed. The range runs from offset 0 over ConfigList.Count, and a
        ' Nothing block gives a count of 0.
        MyBase.New(block, 0, If(block Is Nothing, 0, block.ConfigList.Count))
    End Sub
End Class

Public Class Frm_SBSOption
    Inherits Frm_NoBlock
    Public Sub New()
        MyBase.New(BigConfig_3600)
    End Sub
End Class

Public Class Frm_Load_n
    Inherits Frm_NoBlock
    Public Sub New()
        ' Frm_Load_n and Frm_LoadCtr both wrap BigConfig_4000.
        MyBase.New(BigConfig_4000)
    End Sub
End Class

Public Class Frm_LoadCtr
    Inherits Frm_NoBlock
    Public Sub New()
        MyBase.New(BigConfig_4000)
    End Sub
End Class

Public Class Frm_ExtendInput
    Inherits Frm_NoBlock
    Public Sub New()
        ' Frm_WatchExtendInput1_3 and Frm_WatchExtendInput4_6 wrap this same block.
        MyBase.New(BigConfig_4500)
    End Sub
End Class

Public Class Frm_ExtendOutput
    Inherits Frm_NoBlock
    Public Sub New()
        ' Frm_WatchExtendOutput wraps this same block.
        MyBase.New(BigConfig_4800)
    End Sub
End Class

Public Class Frm_WatchExtendInput1_3
    Inherits Frm_NoBlock
    Public Sub New()
        MyBase.New(BigConfig_4500)
    End Sub
End Class

Public Class Frm_WatchExtendInput4_6
    Inherits Frm_NoBlock
    Public Sub New()
        MyBase.New(BigConfig_4500)
    End Sub
End Class

Public Class Frm_WatchExtendOutput
    Inherits Frm_NoBlock
    Public Sub New()
        MyBase.New(BigConfig_4800)
    End Sub
End Class
