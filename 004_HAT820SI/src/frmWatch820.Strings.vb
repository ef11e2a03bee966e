' Supplies this monitoring form's display-label tables, plus its construction and disposal. Three
' parallel String arrays give the same 142 signal, alarm and I/O names in simplified Chinese,
' traditional Chinese and English, so one index selects the same signal in each language table.
' Two Boolean arrays of 24 elements each, indexed 0 to 23, are public per-instance flags, and a
' timestamp is captured when the instance is built. The constructor runs designer setup only after
' all these field initializers have run, and Dispose releases the designer's component container
' before the base form tears itself down.
Partial Public Class frmWatch820
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的

    Public FlagL1(0 To 23) As Boolean : Public FlagL2(0 To 23) As Boolean
    ''' <summary>
    ''' Field initializers run once per instance, before the constructor body, so this holds the
    ''' moment the form object was created rather than the current time; nothing here refreshes it.
    ''' </summary>
    Dim timer As DateTime = Now()

    ''' <summary>
    ''' Simplified Chinese labels, 142 entries at indexes 0 to 141. Position is the contract: index
    ''' 7 is mains, 76 and 77 are manual and auto, and 141 is the voltage-sampling wire break.
    ''' Inserting or removing an entry shifts every later index, so the same edit must be made at
    ''' the same place in the other two tables. Entry 43 keeps a leading space, which becomes part
    ''' of the displayed text.
    ''' </summary>
    Dim UseStr_C() As String = New String() {"主用", "备用", "警告报警", "S1电压状态", "S1合闸指示", "S2电压状态", "S2合闸指示", "市电", "交流油机", "直流油机", _
                                             "1#油机运行异常", "2#油机运行异常", "开关转换失败", "开关量1严重故障输入", "开关量2严重故障输入", "开关量3严重故障输入", _
                                             "一路电压不平衡", "一路电压异常", "二路电压不平衡", "二路电压异常", "油机1故障", "油机2故障", "油机1停机失败", "油机2停机失败", _
                                             "开关量1告警输入", "开关量2告警输入", "开关量3告警输入", "可编程输入口1", "可编程输入口2", "可编程输入口3", "可编程输入口4", _
                                             "可编程输入口5", "可编程输入口6", "可编程输入口7", "可编程输入口8", "可编程输入口9", "可编程输入口10", "可编程输入口11", "可编程输入口12", _
                                             "开关脱扣", "故障报警", "S1负载过流警告", "S2负载过流警告", " 强制分断警告报警", "电池欠压警告", "电池过压警告", "同步失败警告", _
                                             "S1合闸失败", "S1分闸失败", "S2合闸失败", "S2分闸失败", "S1负载过流故障", "S2负载过流故障", "强制分断故障报警", "S1发电机组故障", _
                                             "S2发电机组故障", "S1开关脱扣报警", "S2开关脱扣报警", "同步失败故障", "S1开关合闸状态", "S2开关合闸状态", "可编程输出口1", "可编程输出口2", _
                                             "可编程输出口3", "可编程输出口4", "可编程输出口5", "可编程输出口6", "可编程输出口7", "可编程输出口8", "可编程输出口9", "可编程输出口10", "可编程输出口11", _
                                             "可编程输出口12", "可编程输出口13", "LO输出", "NO输出", "手动", "自动", "S1合闸", "S1分闸", _
                                             "S1主用", "报警复位", "发电机组开机", "发电机组待机", "发电机组2开机", "发电机组2待机", "S2合闸", "S2分闸", "S2主用", _
                                             "温度传感器开路警告", "BPS1开关合闸状态", "BPS2开关合闸状态", "旁路S1合闸控制输出", "旁路S2合闸控制输出", "分闸", "主旁路开关选择", "自投自复", "自投不自复", _
                                             "S1 PT断线", "S2 PT断线", "QS1 QS2并联报警", "过载警告", "接地故障警告", "发电机组故障", "开关并联报警", _
                                              "QTIE合闸失败", "QTIE分闸失败", "输入1通信失败警告", "输入2通信失败警告", "输入3通信失败警告", "输入4通信失败警告", "输入5通信失败警告", "输入6通信失败警告", _
                                              "输出1通信失败警告", "输出2通信失败警告", "输出3通信失败警告", "L1负载开关投切失败警告", "L2负载开关投切失败警告", "输入1通信失败故障", "输入2通信失败故障", "输入3通信失败故障", _
                                              "输入4通信失败故障", "输入5通信失败故障", "输入6通信失败故障", "输出1通信失败故障", "输出2通信失败故障", "输出3通信失败故障", "L1负载开关投切失败故障", "L2负载开关投切失败故障", _
                                              "接地故障", "QS1接地&过流故障", "QS2接地&过流故障", "开关脱扣报警", "QTIE开关脱扣故障", "QS1开关脱扣故障", "QS2开关脱扣故障", "负载开关脱扣", _
                                              "输出4通信失败警告", "输出4通信失败故障", "S1逆功率故障", "S2逆功率故障", "电压采样断线"}
    ''' <summary>
    ''' Traditional Chinese counterpart of the simplified table, also 142 entries in the same order.
    ''' Its source lines wrap at different points (its fourth-from-last line holds 11 entries where
    ''' the others hold 9), so compare tables by counting indexes, not by matching source lines.
    ''' </summary>
    Dim UseStr_TW() As String = New String() {"主用", "備用", "警告報警", "S1電壓狀態", "S1合閘指示", "S2電壓狀態", "S2合閘指示", "市電", "交流油機", "直流油機", _
                                             "1#油機運行异常", "2#油機運行异常", "開關轉換失敗", "開關量1嚴重故障輸入", "開關量2嚴重故障輸入", "開關量3嚴重故障輸入", _
                                             "一路電壓不平衡", "一路電壓异常", "二路電壓不平衡", "二路電壓异常", "油機1故障", "油機2故障", "油機1停機失敗", "油機2停機失敗", _
                                             "開關量1告警輸入", "開關量2告警輸入", "開關量3告警輸入", "可編程輸入口1", "可編程輸入口2", "可編程輸入口3", "可編程輸入口4", _
                                             "可編程輸入口5", "可編程輸入口6", "可編程輸入口7", "可編程輸入口8", "可編程輸入口9", "可編程輸入口10", "可編程輸入口11", "可編程輸入口12", _
                                             "開關脫扣", "故障報警", "S1負載過流警告", "S2負載過流警告", "强制分斷警告報警", "電池欠壓警告", "電池過壓警告", "同步失敗警告", _
                                             "S1合閘失敗", "S1分閘失敗", "S2合閘失敗", "S2分閘失敗", "S1負載過流故障", "S2負載過流故障", "强制分斷故障", "S1發電機組故障", _
                                             "S2發電機組故障", "S1開關脫扣報警", "S2開關脫扣報警", "同步失敗故障", "S1開關合閘狀態", "S2開關合閘狀態", "可編程輸出口1", "可編程輸出口2", _
                                             "可編程輸出口3", "可編程輸出口4", "可編程輸出口5", "可編程輸出口6", "可編程輸出口7", "可編程輸出口8", "可編程輸出口9", "可編程輸出口10", "可編程輸出口11", _
                                             "可編程輸出口12", "可編程輸出口13", "LO輸出", "NO輸出", "手動", "自動", "S1合閘", "S1分閘", _
                                             "S1主用", "報警複位", "發電機組開機", "發電機組待機", "發電機組2開機", "發電機組2待機", "S2合閘", "S2分閘", "S2主用", _
                                             "溫度傳感器開路警告", "BPS1开关合闸状态", "BPS2开关合闸状态", "旁路S1合闸控制输出", "旁路S2合闸控制输出", "分閘", "主旁路開關選擇", "自投自復", "自投不自復", "S1 PT斷線", "S2 PT斷線", _
                                             "QS1 QS2幷聯報警", "過載警告", "接地故障警告", "發電機組故障", "開關並聯報警", "QTIE合閘失敗", "QTIE分閘失敗", _
                                             "輸入1通信失敗警告", "輸入2通信失敗警告", "輸入3通信失敗警告", "輸入4通信失敗警告", "輸入5通信失敗警告", "輸入6通信失敗警告", "輸出1通信失敗警告", "輸出2通信失敗警告", _
                                             "輸出3通信失敗警告", "L1負載開關投切失敗警告", "L2負載開關投切失敗警告", "輸入1通信失敗故障", "輸入2通信失敗故障", "輸入3通信失敗故障", "輸入4通信失敗故障", "輸入5通信失敗故障", _
                                             "輸入6通信失敗故障", "輸出1通信失敗故障", "輸出2通信失敗故障", "輸出3通信失敗故障", "L1負載開關投切失敗故障", "L2負載開關投切失敗故障", _
                                             "接地故障", "QS1接地&過流故障", "QS2接地&過流故障", "開關脫扣報警", "QTIE開關脫扣故障", "QS1開關脫扣故障", "QS2開關脫扣故障", "負載開關脫扣", _
                                             "輸出4通信失敗警告", "輸出4通信失敗故障", "S1逆功率故障", "S2逆功率故障", "電壓采樣斷線"}
    ''' <summary>
    ''' English counterpart, again 142 entries in the same order, so UseStr_E(7) is "Mains" where
    ''' both Chinese tables give their word for mains at index 7. Some entries carry trailing spaces
    ''' (indexes 16, 18 and 47 to 50) or doubled spaces (92 and 93); these are part of the label and
    ''' affect displayed width and any text comparison against it.
    ''' </summary>
    Dim UseStr_E() As String = New String() {"Master", "Slave", "Warn Alarm", "S1 Voltage Status", "S1 Close Indication", "S2 Voltage Status", "S2 Close Indication", "Mains", "AC Gen", "DC Gen", _
                                             "1# Gen Abnormal", "2# Gen Abnormal", "ATS Transfer Fail", "Input 1 Critical Failure", "Input 2 Critical Failure", "Input 3 Critical Failure", _
                                             "1# Voltage Imbalance ", "1# Voltage Abnormal", "2# Voltage Imbalance ", "2# Voltage Abnormal", "1# Gen Fault", "2# Gen Fault", "1# Gen Fail to Stop", "2# Gen Fail to Stop", _
                                             "Input 1 Warning", "Input 2 Warning", "Input 3 Warning", "Digital Input 1", "Digital Input 2", "Digital Input 3", "Digital Input 4", _
                                             "Digital Input 5", "Digital Input 6", "Digital Input 7", "Digital Input 8", "Digital Input 9", "Digital Input 10", "Digital Input 11", "Digital Input 12", _
                                             "Trip", "Fault Alarm", "S1 Over Current Alarm", "S2 Over Current Alarm", "Forced Open Alarm", "Under Volt Alarm", "Over Volt Alarm", "Sync Fail Warn", _
                                             "S1 Failed to Close ", "S1 Failed to Open ", "S2 Failed to Close ", "S2 Failed to Open ", "S1 Over Current Fault", "S2 Over Current Fault", "Forced Open Fault", "S1 Genset Fault", _
                                             "S2 Genset Fault", "S1 BreakerTrip Alarm", "S2 BreakerTrip Alarm", "Sync Fail Fault", "S1 Close Status", "S2 Close Status", "Relay Output 1", "Relay Output 2", _
                                             "Relay Output 3", "Relay Output 4", "Relay Output 5", "Relay Output 6", "Relay Output 7", "Relay Output 8", "Relay Output 9", "Relay Output 10", "Relay Output 11", _
                                             "Relay Output 12", "Relay Output 13", "LO", "NO", "Manual", "Auto", "S1 Close", "S1 Open", _
                                             "S1 Master", "Alarm Reset", "Genset Start", "Genset Stop", "Genset 2 Start", "Genset 2 Stop", "S2 Close", "S2 Open", "S2 Master", _
                                             "Temp Sensor Open", "BPS1 Close Status", "BPS2 Close Status", "S1 Bypass Close  Control", "S2 Bypass Close  Control", "Open", "Main/Bypass Switch", "AutoTrans/Restore", "AutoTrans/NonRes", _
                                             "S1 PT wire broken", "S2 PT wire broken", "QS1 QS2 Parallel", "Over Load Warn", "Earth Fault Warn", "Genset Fault", "Switch Parallel Time", "QTIE Failed to Close", _
                                             "QTIE Failed to Open", "In 1 Com. Fail Warn", "In 2 Com. Fail Warn", "In 3 Com. Fail Warn", "In 4 Com. Fail Warn", "In 5 Com. Fail Warn", "In 6 Com. Fail Warn", _
                                             "Out 1 Com. Fail Warn", "Out 2 Com. Fail Warn", "Out 3 Com. Fail Warn", "L1 Load SWTransferFail", "L2 Load SWTransferFail", "In 1 Com. Fault", "In 2 Com. Fault", "In 3 Com. Fault", _
                                             "In 4 Com. Fault", "In 5 Com. Fault", "In 6 Com. Fault", "Out 1 Com. Fault", "Out 2 Com. Fault", "Out 3 Com. Fault", "L1 Load SWTransferFail", "L2 Load SWTransferFail", _
                                             "Earth Fault", "QS1 EF&OC Fault", "QS2 EF&OC Fault", "Switch Trip Fault", "QTIE Trip Fault", "QS1 Trip Fault", "QS2 Trip Fault", "LoadSW BreakerTrip", _
                                             "Out 4 Com. Fail Warn", "Out 4 Com. Fault", "S1 InversePowerFault", "S2 InversePowerFault", "Volt Wire Broken"}

    ''' <summary>
    ''' By the time this body runs, the label tables, flag arrays and timestamp have already been
    ''' filled by their initializers. InitializeComponent then builds the controls, so any added
    ''' code that touches controls must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees the base form's disposal runs even if releasing the components
        ' throws, so the base form's own resources are still freed on that path.
        Try
            ' disposing is False on the finalizer path, where other managed objects may already be
            ' finalized and must not be touched. The Nothing check covers a form whose component
            ' container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing the same disposing flag lets the base form apply the same
            ' managed-versus-unmanaged distinction to its own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
