Partial Class frmWatch828
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Dim UseStr_C() As String = {"主用", "备用", "警告报警", "S1电压状态", "S1合闸指示", "S2电压状态", "S2合闸指示", _
        "市电", "交流油机", "直流油机", "1#油机运行异常", "2#油机运行异常", "开关转换失败", _
        "开关量1严重故障输入", "开关量2严重故障输入", "开关量3严重故障输入", _
        "一路电压不平衡", "一路电压异常", "二路电压不平衡", "二路电压异常", _
        "油机1故障", "油机2故障", "油机1停机失败", "油机2停机失败", _
        "开关量1告警输入", "开关量2告警输入", "开关量3告警输入", _
        "可编程输入口1", "可编程输入口2", "可编程输入口3", "可编程输入口4", "可编程输入口5", _
        "可编程输入口6", "可编程输入口7", "可编程输入口8", "可编程输入口9", _
        "开关脱扣", "故障报警", "S1负载过流警告", "S2负载过流警告", " 强制分断警告报警", _
        "电池欠压警告", "电池过压警告", "同步失败警告", _
        "S1合闸失败", "S1分闸失败", "S2合闸失败", "S2分闸失败", _
        "S1负载过流跳闸", "S2负载过流跳闸", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", _
        "S1开关脱扣报警", "S2开关脱扣报警", "同步失败故障", "S1开关合闸状态", "S2开关合闸状态", _
        "可编程输出口1", "可编程输出口2", "可编程输出口3", "可编程输出口4", "可编程输出口5", _
        "可编程输出口6", "可编程输出口7", "可编程输出口8", "可编程输出口9", "可编程输出口10", _
        "S1合闸控制输出", "S2合闸控制输出", "LO输出", "NO输出", "手动", "自动", _
        "S1合闸", "S1分闸", "S1主用", "报警复位", _
        "发电机组1开机", "发电机组1待机", "发电机组2开机", "发电机组2待机", _
        "S2合闸", "S2分闸", "S2主用", "温度传感器开路警告", _
        "BPS1开关合闸状态", "BPS2开关合闸状态", "旁路S1合闸控制输出", "旁路S2合闸控制输出", _
        "分闸", "主旁路开关选择", "自投自复", "自投不自复", _
        "S1 PT断线", "S2 PT断线", "S1负载端无电", "S2负载端无电"}
    Dim UseStr_TW() As String = {"主用", "備用", "警告報警", "S1電壓狀態", "S1合閘指示", "S2電壓狀態", "S2合閘指示", _
        "市電", "交流油機", "直流油機", "1#油機運行异常", "2#油機運行异常", "開關轉換失敗", _
        "開關量1嚴重故障輸入", "開關量2嚴重故障輸入", "開關量3嚴重故障輸入", _
        "一路電壓不平衡", "一路電壓异常", "二路電壓不平衡", "二路電壓异常", _
        "油機1故障", "油機2故障", "油機1停機失敗", "油機2停機失敗", _
        "開關量1告警輸入", "開關量2告警輸入", "開關量3告警輸入", _
        "可編程輸入口1", "可編程輸入口2", "可編程輸入口3", "可編程輸入口4", "可編程輸入口5", _
        "可編程輸入口6", "可編程輸入口7", "可編程輸入口8", "可編程輸入口9", _
        "開關脫扣", "故障報警", "S1負載過流警告", "S2負載過流警告", "强制分斷警告報警", _
        "電池欠壓警告", "電池過壓警告", "同步失敗警告", _
        "S1合閘失敗", "S1分閘失敗", "S2合閘失敗", "S2分閘失敗", _
        "S1負載過流跳閘", "S2負載過流跳閘", "强制分斷故障", "S1發電機組故障", "S2發電機組故障", _
        "S1開關脫扣報警", "S2開關脫扣報警", "同步失敗故障", "S1開關合閘狀態", "S2開關合閘狀態", _
        "可編程輸出口1", "可編程輸出口2", "可編程輸出口3", "可編程輸出口4", "可編程輸出口5", _
        "可編程輸出口6", "可編程輸出口7", "可編程輸出口8", "可編程輸出口9", "可編程輸出口10", _
        "S1合閘控制輸出", "S2合閘控制輸出", "LO輸出", "NO輸出", "手動", "自動", _
        "S1合閘", "S1分閘", "S1主用", "報警複位", _
        "發電機組1開機", "發電機組1待機", "發電機組2開機", "發電機組2待機", _
        "S2合閘", "S2分閘", "S2主用", "溫度傳感器開路警告", _
        "BPS1开关合闸状态", "BPS2开关合闸状态", "旁路S1合闸控制输出", "旁路S2合闸控制输出", _
        "分閘", "主旁路開關選擇", "自投自復", "自投不自復", _
        "S1 PT斷線", "S2 PT斷線", "S1負載端無電", "S2負載端無電"}
    Dim UseStr_E() As String = {"Master", "Slave", "Warn Alarm", "S1 Voltage Status", "S1 Close Indication", _
        "S2 Voltage Status", "S2 Close Indication", "Mains", "AC Gen", "DC Gen", _
        "1# Gen Abnormal", "2# Gen Abnormal", "ATS Transfer Fail", _
        "Input 1 Critical Failure", "Input 2 Critical Failure", "Input 3 Critical Failure", _
        "1# Voltage Imbalance ", "1# Voltage Abnormal", "2# Voltage Imbalance ", "2# Voltage Abnormal", _
        "1# Gen Fault", "2# Gen Fault", "1# Gen Fail to Stop", "2# Gen Fail to Stop", _
        "Input 1 Warning", "Input 2 Warning", "Input 3 Warning", _
        "Digital Input 1", "Digital Input 2", "Digital Input 3", "Digital Input 4", "Digital Input 5", _
        "Digital Input 6", "Digital Input 7", "Digital Input 8", "Digital Input 9", _
        "Trip", "Fault Alarm", "S1 Over Current Alarm", "S2 Over Current Alarm", "Forced Open Alarm", _
        "Under Volt Alarm", "Over Volt Alarm", "Sync Fail Warn", _
        "S1 Failed to Close ", "S1 Failed to Open ", "S2 Failed to Close ", "S2 Failed to Open ", _
        "S1 Over Current Trip", "S2 Over Current Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", _
        "S1 BreakerTrip Alarm", "S2 BreakerTrip Alarm", "Sync Fail Fault", "S1 Close Status", "S2 Close Status", _
        "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4", "Relay Output 5", _
        "Relay Output 6", "Relay Output 7", "Relay Output 8", "Relay Output 9", "Relay Output 10", _
        "S1 Close Control", "S2 Close Control", "LO", "NO", "Manual", "Auto", _
        "S1 Close", "S1 Open", "S1 Master", "Alarm Reset", _
        "Genset 1 Start", "Genset 1 Stop", "Genset 2 Start", "Genset 2 Stop", _
        "S2 Close", "S2 Open", "S2 Master", "Temp Sensor Open", _
        "BPS1 Close Status", "BPS2 Close Status", "S1 Bypass Close  Control", "S2 Bypass Close  Control", _
        "Open", "Main/Bypass Switch", "AutoTrans/Restore", "AutoTrans/NonRes", _
        "S1 PT wire broken", "S2 PT wire broken", _
        "S1 Load" & ChrW(&HA0) & "End Dead", "S2 Load" & ChrW(&HA0) & "End Dead"}

End Class
