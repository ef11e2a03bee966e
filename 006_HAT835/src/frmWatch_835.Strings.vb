' Supplies the form's display text in three languages (simplified Chinese, traditional Chinese and
' English), along with the form's constructor and its disposal. The text is held in three string
' arrays whose entries line up by position, so one index picks the same label or alarm text in
' each language. The arrays are instance fields set by initializers, which run before the
' constructor body, so they are already filled when InitializeComponent builds the controls.
' Disposal releases the component container only on an explicit dispose, then always hands off to
' the base form. Option Strict Off lets this file rely on implicit narrowing conversions and late
' binding, while Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On
Partial Public Class frmWatch_835
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的

    Dim UseStr_C() As String = New String() {"主用", "备用", "警告报警", _
                    "S1电压状态", "S1合闸指示", "S2电压状态", "S2合闸指示", "市电", "交流油机", "直流油机", _
                            "1#油机运行异常", "2#油机运行异常", "开关转换失败", "开关量1严重故障输入", "开关量2严重故障输入", "开关量3严重故障输入", _
                            "一路电压不平衡", "一路电压异常", "二路电压不平衡", "二路电压异常", "油机1故障", "油机2故障", _
                            "油机1停机失败", "油机2停机失败", "开关量1告警输入", "开关量2告警输入", "开关量3告警输入", "可编程输入口1", _
                            "可编程输入口2", "可编程输入口3", "可编程输入口4", "可编程输入口5", "可编程输入口6", "可编程输入口7", _
                            "可编程输入口8", "可编程输入口9", "可编程输入口10", "可编程输入口11", "可编程输入口12", "开关脱扣报警", "故障报警", _
                            "QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "S1负载过流跳闸", "S2负载过流跳闸", "强制分断故障报警", _
                            "S1发电机组故障", "S2发电机组故障", "S1开关脱扣报警", "同步失败故障", "S1负载端无电", "S2负载端无电", "S2开关脱扣报警", _
                            "输入1通信失败故障", "输入2通信失败故障", "输入3通信失败故障", "输出1通信失败故障", "输出2通信失败故障", "输出3通信失败故障", _
                            "负载开关投切失败故障", "接地故障", "QTIE1合闸失败", "QTIE1分闸失败", "QTIE1开关脱扣报警", "S1开关合闸状态", "S2开关合闸状态", _
                            "S3开关合闸状态", "可编程输出口1", "可编程输出口2", "可编程输出口3", "可编程输出口4", "可编程输出口5", "可编程输出口6", _
                            "可编程输出口7", "可编程输出口8", "可编程输出口9", "可编程输出口10", "可编程输出口11", "可编程输出口12", "LO输出", "NO输出", _
                            "手动", "自动", "S1合闸", "S1分闸", "S1主用", "报警复位", "发电机组1开机", "发电机组1待机", "发电机组2开机", "发电机组2待机", _
                            "S2合闸", "S2分闸", "S2主用", "BPS1开关合闸状态", "BPS2开关合闸状态", "旁路S1合闸控制输出", "旁路S2合闸控制输出", "分闸", "主旁路开关选择", _
                            "自投自复", "自投不自复", "S1负载过流警告", "S2负载过流警告", " 强制分断警告报警", "直流电源欠压警告", "直流电源过压警告", _
                            "同步失败警告", "温度传感器开路警告", "S1 PT断线", "S2 PT断线", "输入1通信失败警告", "输入2通信失败警告", "输入3通信失败警告", _
                            "输出1通信失败警告", "输出2通信失败警告", "输出3通信失败警告", "负载开关投切失败警告", "接地故障警告", "综保1通信失败警告", "综保2通信失败警告", _
                             "S3电压状态", "发电机组3开机", "发电机组3待机", "QS3合闸失败", "QS3分闸失败", "S3开关脱扣报警", "S3发电机组故障", _
                             "QTIE2合闸失败", "QTIE2分闸失败", "QTIE2开关脱扣报警", "发电机组开机", "发电机组待机"}

    ''' <summary>
    ''' Traditional Chinese table, kept in the same order and with the same length as the simplified
    ''' Chinese and English tables. An entry added to or removed from one table must be added or
    ''' removed at the same position in all three. Otherwise every later index shows mismatched text
    ''' across languages. A shorter table could also throw IndexOutOfRangeException for indexes that
    ''' the others still accept.
    ''' </summary>
    Dim UseStr_TW() As String = New String() {"主用", "備用", "警告報警", _
                "S1電壓狀態", "S1合閘指示", "S2電壓狀態", "S2合閘指示", "市電", "交流油機", "直流油機", _
                        "1#油機運行异常", "2#油機運行异常", "開關轉換失敗", "開關量1嚴重故障輸入", "開關量2嚴重故障輸入", "開關量3嚴重故障輸入", _
                        "一路電壓不平衡", "一路電壓异常", "二路電壓不平衡", "二路電壓异常", "油機1故障", "油機2故障", _
                        "油機1停機失敗", "油機2停機失敗", "開關量1告警輸入", "開關量2告警輸入", "開關量3告警輸入", "可編程輸入口1", _
                        "可編程輸入口2", "可編程輸入口3", "可編程輸入口4", "可編程輸入口5", "可編程輸入口6", "可編程輸入口7", _
                        "可編程輸入口8", "可編程輸入口9", "可編程輸入口10", "可編程輸入口11", "可編程輸入口12", "開關脫扣", "故障報警報警", _
                        "QS1合閘失敗", "QS1分閘失敗", "QS2合閘失敗", "QS2分閘失敗", "S1負載過流跳閘", "S2負載過流跳閘", "强制分斷故障", _
                        "S1發電機組故障", "S2發電機組故障", "S1開關脫扣報警", "同步失敗故障", "S1負載端無電", "S2負載端無電", "S2開關脫扣報警", _
                        "輸入1通信失敗故障", "輸入2通信失敗故障", "輸入3通信失敗故障", "輸出1通信失敗故障", "輸出2通信失敗故障", "輸出3通信失敗故障", _
                        "負載開關投切失敗故障", "接地故障", "QTIE1投入失敗", "QTIE1切離失敗", "QTIE1開關跳脫警報", "S1開關合閘狀態", "S2開關合閘狀態", _
                        "S3開關合閘狀態", "可編程輸出口1", "可編程輸出口2", "可編程輸出口3", "可編程輸出口4", "可編程輸出口5", "可編程輸出口6", _
                        "可編程輸出口7", "可編程輸出口8", "可編程輸出口9", "可編程輸出口10", "可編程輸出口11", "可編程輸出口12", "LO輸出", "NO輸出", _
                        "手動", "自動", "S1合閘", "S1分閘", "S1主用", "報警複位", "發電機組1開機", "發電機組1待機", "發電機組2開機", "發電機組2待機", _
                        "S2合閘", "S2分閘", "S2主用", "BPS1开关合闸状态", "BPS2开关合闸状态", "旁路S1合闸控制输出", "旁路S2合闸控制输出", "分閘", "主旁路開關選擇", _
                        "自投自復", "自投不自復", "S1負載過流警告", "S2負載過流警告", "强制分斷警告報警", "直流電源欠壓警告", "直流電源過壓警告", _
                        "同步失敗警告", "溫度傳感器開路警告", "S1 PT斷線", "S2 PT斷線", "輸入1通信失敗警告", "輸入2通信失敗警告", "輸入3通信失敗警告", _
                        "輸出1通信失敗警告", "輸出2通信失敗警告", "輸出3通信失敗警告", "負載開關投切失敗警告", "接地故障警告", "綜保1通信失敗警告", "綜保2通信失敗警告", _
                         "S3電壓狀態", "發電機組3開機", "發電機組3待機", "QS3合閘失敗", "QS3分閘失敗", "S3開關脫扣報警", "S3發電機組故障", _
                         "QTIE2投入失敗", "QTIE2切離失敗", "QTIE2開關跳脫警報", "發電機組開機", "發電機組待機"}

    ''' <summary>
    ''' English table, matched to the Chinese tables by position. For example, index 0 holds
    ''' "Master" against "主用" in both Chinese tables, index 1 holds "Slave" against "备用" and "備用",
    ''' and index 7 holds "Mains" against "市电" and "市電". Several entries end in spaces. The spaces
    ''' belong to the strings, so they are shown as-is and count in any exact comparison made
    ''' against these values.
    ''' </summary>
    Dim UseStr_E() As String = New String() {"Master", "Slave", "Warn Alarm", _
                                "S1 Voltage Status", "S1 Close Indication", "S2 Voltage Status", "S2 Close Indication", "Mains", "AC Gen", "DC Gen", _
                                "1# Gen Abnormal", "2# Gen Abnormal", "ATS Transfer Fail", "Input 1 Critical Failure", "Input 2 Critical Failure", "Input 3 Critical Failure", _
                                "1# Voltage Imbalance ", "1# Voltage Abnormal", "2# Voltage Imbalance ", "2# Voltage Abnormal", "1# Gen Fault", "2# Gen Fault", _
                                "1# Gen Fail to Stop", "2# Gen Fail to Stop", "Input 1 Warning", "Input 2 Warning", "Input 3 Warning", "Digital Input 1", _
                                "Digital Input 2", "Digital Input 3", "Digital Input 4", "Digital Input 5", "Digital Input 6", "Digital Input 7", _
                                "Digital Input 8", "Digital Input 9", "Digital Input 10", "Digital Input 11", "Digital Input 12", "Switch Trip Alarm", "Fault Alarm", _
                                "QS1 Failed To Close ", "QS1 Failed To Open ", "QS2 Failed To Close ", "QS2 Failed To Open ", "S1 Over Current Trip", "S2 Over Current Trip", "Forced Open Fault", _
                                "S1 Genset Fault", "S2 Genset Fault", "S1 BreakerTrip Alarm", "Sync Fail Fault", "S1 Load End Dead", "S2 Load End Dead", "S2 BreakerTrip Alarm", _
                                "In 1 Com. Fault", "In 2 Com. Fault", "In 3 Com. Fault", "Out 1 Com. Fault", "Out 2 Com. Fault", "Out 3 Com. Fault", _
                                "LoadSWTransfer Fault", "Earth Fault", "QTIE 1 Failed To Close ", "QTIE 1 Failed To Open ", "QTIE 1 BreakerTrip ", "S1 Close Status", "S2 Close Status", _
                                "S3 Close Status", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4", "Relay Output 5", "Relay Output 6", _
                                "Relay Output 7", "Relay Output 8", "Relay Output 9", "Relay Output 10", "Relay Output 11", "Relay Output 12", "LO", "NO", _
                                "Manual", "Auto", "S1 Close", "S1 Open", "S1 Master", "Alarm Reset", "Genset 1 Start", "Genset 1 Stop", "Genset 2 Start", "Genset 2 Stop", _
                                "S2 Close", "S2 Open", "S2 Master", "BPS1 Close Status", "BPS2 Close Status", "S1 Bypass Close  Control", "S2 Bypass Close  Control", "Open", "Main/Bypass Switch", _
                                "AutoTrans/Restore", "AutoTrans/NonRes", "S1 Over Current Alarm", "S2 Over Current Alarm", "Forced Open Alarm", "DC UV Warn", "DC OV Warn", _
                                "Sync Fail Warn", "Temp Sensor Open", "S1 PT wire broken", "S2 PT wire broken", "In 1 Com. Fail Warn", "In 2 Com. Fail Warn", "In 3 Com. Fail Warn", _
                                "Out 1 Com. Fail Warn", "Out 2 Com. Fail Warn", "Out 3 Com. Fail Warn", "Load SWTransfer Fail", "Earth Fault Warn", "Meter 1 Com.Fail", "Meter 2 Com.Fail", _
                                "S3 Voltage Status", "Genset 3 Start", "Genset 3 Stop", "QS3 Failed To Close ", "QS3 Failed To Open ", "S3 BreakerTrip Alarm", "S3 Genset Fault", _
                                "QTIE 2 Failed To Close ", "QTIE 2 Failed To Open ", "QTIE 2 BreakerTrip ", "Genset Start", "Genset Stop"}

    ''' <summary>
    ''' The language arrays are already set by their field initializers at this point.
    ''' InitializeComponent creates and lays out the form's controls, so it must run before any code
    ''' touches those controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base class is disposed even when releasing the components
        ' throws, so the form's own window resources are not left behind by a failure in a child
        ' component.
        Try
            ' disposing is True only for an explicit Dispose call. When it is False the call comes
            ' from finalization, where other managed objects may already be collected, so the
            ' container is left alone. The null check covers a form whose container was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes every component it holds, which frees their
                ' resources in one call.
                components.Dispose()
            End If
        Finally
            ' Runs on both the normal and the exception path. The same disposing flag is passed on
            ' so the base form can apply the same explicit-versus-finalizer rule to its own
            ' cleanup.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
