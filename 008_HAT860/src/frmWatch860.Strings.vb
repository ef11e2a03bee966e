' Holds the form's constructor, its disposal logic and three parallel label tables: simplified
' Chinese, traditional Chinese and English names for switch states, alarms, faults, inputs,
' outputs and operating modes. The three arrays have the same length and order, so one index names
' the same item in every language. Code that shows a label can therefore choose a table by
' language and read it with a shared index. The arrays and the two other fields are set by field
' initializers, which run when the form is constructed. Disposal first releases the designer's
' component container when called explicitly, then always hands off to the base Form.
Partial Public Class frmWatch860
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的

    Dim tmpValue As Integer = 0
    ''' <summary>
    ''' Despite its name this is a Date, not a timer control: it records the moment this form
    ''' instance was constructed, because field initializers run as part of construction.
    ''' </summary>
    Dim timer As Date = Now()
    ''' <summary>
    ''' Simplified Chinese label table with 137 entries, indexes 0 to 136. Index 0 is the
    ''' primary-supply label "主用" and index 136 is "就地", so any index used on it must stay within 0
    ''' to 136. Adding or moving an entry here without doing the same in UseStr_TW and UseStr_E
    ''' shifts every later index and mismatches the languages.
    ''' </summary>
    Dim UseStr_C() As String = {
        "主用", "备用", "警告报警", "S1电压状态", "S1合闸指示", "S2电压状态", "S2合闸指示", "市电", "交流油机", "直流油机",
        "1#油机运行异常", "2#油机运行异常", "开关转换失败", "开关量1严重故障输入", "开关量2严重故障输入", "开关量3严重故障输入",
        "一路电压不平衡", "一路电压异常", "二路电压不平衡", "二路电压异常", "油机1故障", "油机2故障", "油机1停机失败", "油机2停机失败",
        "开关量1告警输入", "开关量2告警输入", "开关量3告警输入",
        "可编程输入口1", "可编程输入口2", "可编程输入口3", "可编程输入口4", "可编程输入口5", "可编程输入口6",
        "可编程输入口7", "可编程输入口8", "可编程输入口9", "可编程输入口10", "可编程输入口11", "可编程输入口12",
        "开关脱扣", "故障报警", "QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败",
        "S1负载过流故障", "S2负载过流故障", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "S1开关脱扣报警",
        "同步失败故障", "S1负载端无电", "S2负载端无电", "S2开关脱扣报警",
        "输入1通信失败故障", "输入2通信失败故障", "输入3通信失败故障", "输入4通信失败故障", "输入5通信失败故障", "输入6通信失败故障",
        "输出1通信失败故障", "输出2通信失败故障", "输出3通信失败故障", "负载开关投切失败故障", "接地故障",
        "QTIE合闸失败", "QTIE分闸失败", "QTIE开关脱扣报警", "S1开关合闸状态", "S2开关合闸状态",
        "可编程输出口1", "可编程输出口2", "可编程输出口3", "可编程输出口4", "可编程输出口5", "可编程输出口6", "可编程输出口7",
        "可编程输出口8", "可编程输出口9", "可编程输出口10", "可编程输出口11", "可编程输出口12", "可编程输出口13",
        "LO输出", "NO输出", "手动", "自动", "S1合闸", "S1分闸", "S1主用", "报警复位",
        "发电机组开机", "发电机组停机", "发电机组1开机", "发电机组1停机", "发电机组2开机", "发电机组2停机",
        "S2合闸", "S2分闸", "S2主用", "BPS1开关合闸状态", "BPS2开关合闸状态", "旁路S1合闸控制输出", "旁路S2合闸控制输出",
        "分闸", "主旁路开关选择", "自投自复", "自投不自复", "S1负载过流警告", "S2负载过流警告", " 强制分断警告报警",
        "电池欠压警告", "电池过压警告", "同步失败警告", "温度传感器开路警告", "S1 PT断线", "S2 PT断线",
        "输入1通信失败警告", "输入2通信失败警告", "输入3通信失败警告", "输入4通信失败警告", "输入5通信失败警告", "输入6通信失败警告",
        "输出1通信失败警告", "输出2通信失败警告", "输出3通信失败警告", "负载开关投切失败警告", "接地故障警告", "负载开关脱扣报警",
        "综保1通信失败警告", "综保2通信失败警告", "电源检测异常故障", "合闸检测异常故障", "冗余通信失败警告", "控制器检测故障",
        "就地"}
    ''' <summary>
    ''' Traditional Chinese counterpart of UseStr_C with the same 137 positions. For example, index
    ''' 1 is "備用" here, "备用" in UseStr_C and "Slave" in UseStr_E. Entries must stay aligned position
    ''' for position with the other two tables.
    ''' </summary>
    Dim UseStr_TW() As String = {
        "主用", "備用", "警告報警", "S1電壓狀態", "S1合閘指示", "S2電壓狀態", "S2合閘指示", "市電", "交流油機", "直流油機",
        "1#油機運行异常", "2#油機運行异常", "開關轉換失敗", "開關量1嚴重故障輸入", "開關量2嚴重故障輸入", "開關量3嚴重故障輸入",
        "一路電壓不平衡", "一路電壓异常", "二路電壓不平衡", "二路電壓异常", "油機1故障", "油機2故障", "油機1停機失敗", "油機2停機失敗",
        "開關量1告警輸入", "開關量2告警輸入", "開關量3告警輸入",
        "可編程輸入口1", "可編程輸入口2", "可編程輸入口3", "可編程輸入口4", "可編程輸入口5", "可編程輸入口6",
        "可編程輸入口7", "可編程輸入口8", "可編程輸入口9", "可編程輸入口10", "可編程輸入口11", "可編程輸入口12",
        "開關脫扣", "故障報警", "QS1合閘失敗", "QS1分閘失敗", "QS2合閘失敗", "QS2分閘失敗",
        "S1負載過流故障", "S2負載過流故障", "强制分斷故障", "S1發電機組故障", "S2發電機組故障", "S1開關脫扣報警",
        "同步失敗故障", "S1負載端無電", "S2負載端無電", "S2開關脫扣報警",
        "輸入1通信失敗故障", "輸入2通信失敗故障", "輸入3通信失敗故障", "輸入4通信失敗故障", "輸入5通信失敗故障", "輸入6通信失敗故障",
        "輸出1通信失敗故障", "輸出2通信失敗故障", "輸出3通信失敗故障", "負載開關投切失敗故障", "接地故障",
        "QTIE投入失敗", "QTIE切離失敗", "QTIE開關跳脫警報", "S1開關合閘狀態", "S2開關合閘狀態",
        "可編程輸出口1", "可編程輸出口2", "可編程輸出口3", "可編程輸出口4", "可編程輸出口5", "可編程輸出口6", "可編程輸出口7",
        "可編程輸出口8", "可編程輸出口9", "可編程輸出口10", "可編程輸出口11", "可編程輸出口12", "可編程輸出口13",
        "LO輸出", "NO輸出", "手動", "自動", "S1合閘", "S1分閘", "S1主用", "報警複位",
        "發電機組開機", "發電機組停機", "發電機組1開機", "發電機組1停機", "發電機組2開機", "發電機組2停機",
        "S2合閘", "S2分閘", "S2主用", "BPS1开关合闸状态", "BPS2开关合闸状态", "旁路S1合闸控制输出", "旁路S2合闸控制输出",
        "分閘", "主旁路開關選擇", "自投自復", "自投不自復", "S1負載過流警告", "S2負載過流警告", "强制分斷警告報警",
        "電池欠壓警告", "電池過壓警告", "同步失敗警告", "溫度傳感器開路警告", "S1 PT斷線", "S2 PT斷線",
        "輸入1通信失敗警告", "輸入2通信失敗警告", "輸入3通信失敗警告", "輸入4通信失敗警告", "輸入5通信失敗警告", "輸入6通信失敗警告",
        "輸出1通信失敗警告", "輸出2通信失敗警告", "輸出3通信失敗警告", "負載開關投切失敗警告", "接地故障警告", "負載開關跳脫警報",
        "綜保1通信失敗警告", "綜保2通信失敗警告", "電源檢測異常故障", "合閘檢測異常故障", "冗餘通信失敗警告", "控制器檢測故障",
        "就地"}
    ''' <summary>
    ''' English counterpart of the two Chinese tables, again 137 entries in the same order, so index
    ''' 0 is "Master" and index 136 is "Local". Several English labels are shorter abbreviations of
    ''' the Chinese text, but each one still sits at the same index as its Chinese equivalent.
    ''' </summary>
    Dim UseStr_E() As String = {
        "Master", "Slave", "Warn Alarm", "S1 Voltage Status", "S1 Close Indication", "S2 Voltage Status", "S2 Close Indication",
        "Mains", "AC Gen", "DC Gen", "1# Gen Abnormal", "2# Gen Abnormal", "ATS Transfer Fail",
        "Input 1 Critical Failure", "Input 2 Critical Failure", "Input 3 Critical Failure",
        "1# Voltage Imbalance ", "1# Voltage Abnormal", "2# Voltage Imbalance ", "2# Voltage Abnormal",
        "1# Gen Fault", "2# Gen Fault", "1# Gen Fail to Stop", "2# Gen Fail to Stop",
        "Input 1 Warning", "Input 2 Warning", "Input 3 Warning",
        "Digital Input 1", "Digital Input 2", "Digital Input 3", "Digital Input 4", "Digital Input 5", "Digital Input 6",
        "Digital Input 7", "Digital Input 8", "Digital Input 9", "Digital Input 10", "Digital Input 11", "Digital Input 12",
        "Trip", "Fault Alarm", "QS1 Failed To Close ", "QS1 Failed To Open ", "QS2 Failed To Close ", "QS2 Failed To Open ",
        "S1 Over Current Fault", "S2 Over Current Fault", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault",
        "S1 BreakerTrip Alarm", "Sync Fail Fault", "S1 Load End Dead", "S2 Load End Dead", "S2 BreakerTrip Alarm",
        "In 1 Com. Fault", "In 2 Com. Fault", "In 3 Com. Fault", "In 4 Com. Fault", "In 5 Com. Fault", "In 6 Com. Fault",
        "Out 1 Com. Fault", "Out 2 Com. Fault", "Out 3 Com. Fault", "LoadSWTransfer Fault", "Earth Fault",
        "QTIE Failed To Close ", "QTIE Failed To Open ", "QTIE BreakerTrip ", "S1 Close Status", "S2 Close Status",
        "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4", "Relay Output 5", "Relay Output 6", "Relay Output 7",
        "Relay Output 8", "Relay Output 9", "Relay Output 10", "Relay Output 11", "Relay Output 12", "Relay Output 13",
        "LO", "NO", "Manual", "Auto", "S1 Close", "S1 Open", "S1 Master", "Alarm Reset",
        "Genset Start", "Genset Stop", "Genset 1 Start", "Genset 1 Stop", "Genset 2 Start", "Genset 2 Stop",
        "S2 Close", "S2 Open", "S2 Master", "BPS1 Close Status", "BPS2 Close Status",
        "S1 Bypass Close  Control", "S2 Bypass Close  Control", "Open", "Main/Bypass Switch",
        "AutoTrans/Restore", "AutoTrans/NonRes", "S1 Over Current Alarm", "S2 Over Current Alarm", "Forced Open Alarm",
        "Under Volt Alarm", "Over Volt Alarm", "Sync Fail Warn", "Temp Sensor Open", "S1 PT wire broken", "S2 PT wire broken",
        "In 1 Com. Fail Warn", "In 2 Com. Fail Warn", "In 3 Com. Fail Warn", "In 4Com. Fail Warn", "In 5Com. Fail Warn", "In 6Com. Fail Warn",
        "Out 1 Com. Fail Warn", "Out 2 Com. Fail Warn", "Out 3 Com. Fail Warn", "Load SWTransfer Fail", "Earth Fault Warn",
        "LoadSW BreakerTrip", "Meter 1 Com.Fail", "Meter 2 Com.Fail", "PWR Detect Fail", "Feedback Fail",
        "Redundant Comm. Fail", "Controller Fault", "Local"}

    ''' <summary>
    ''' The instance field initializers above run before this body, so the label tables and the
    ''' timer timestamp are already set by the time InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Form's disposal still runs even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then, so the container is released only on explicit disposal.
            ' The Nothing check covers a form whose designer code created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs on both the explicit and the finalizer path, so the base Form always gets
            ' to release its own resources last.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
