' Holds one form's display text in three languages as three parallel string tables, along with a
' creation timestamp and the form's construction and disposal routines. Each table holds the same
' labels in the same order: operating modes, breaker and voltage states, warnings, faults,
' programmable inputs and outputs, and manual controls. This lets one index select the same label
' in any of the three languages. The constructor builds the designer's controls, and Dispose
' releases the designer's component container before handing off to the base form.
Partial Public Class frmWatch880
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Simplified Chinese label table. The declared upper bound of 133 gives 134 slots, and Visual
    ''' Basic requires an initializer given with an explicit bound to supply exactly that many
    ''' items. Any label added or removed here must therefore be matched by the same change at the
    ''' same position in the other two tables, or the tables stop lining up.
    ''' </summary>
    Dim UseStr_C() As String = New String(133) {"主用", "备用", "警告报警", "S1电压状态", "S1合闸指示", "S2电压状态", _
                    "S2合闸指示", "市电", "交流油机", "直流油机", "1#油机运行异常", "2#油机运行异常", "开关转换失败", "开关量1严重故障输入", "开关量2严重故障输入", _
                    "开关量3严重故障输入", "一路电压不平衡", "一路电压异常", "二路电压不平衡", "二路电压异常", "油机1故障", "油机2故障", _
                    "油机1停机失败", "油机2停机失败", "开关量1告警输入", "开关量2告警输入", "开关量3告警输入", "可编程输入口1", "可编程输入口2", _
                    "可编程输入口3", "可编程输入口4", "可编程输入口5", "可编程输入口6", "可编程输入口7", "可编程输入口8", "可编程输入口9", _
                    "可编程输入口10", "可编程输入口11", "可编程输入口12", "开关脱扣", "故障报警", "S1负载过流警告", "S2负载过流警告", " 强制分断警告报警", _
                    "电池欠压警告", "电池过压警告", "同步失败警告", "S1合闸失败", "S1分闸失败", "S2合闸失败", "S2分闸失败", _
                    "S1负载过流跳闸", "S2负载过流跳闸", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "开关脱扣报警", _
                    "S1开关脱扣报警", "同步失败故障", "S1负载端无电", "S2负载端无电", "S2开关脱扣报警", "输入1通信失败故障", "输入2通信失败故障", _
                    "输入3通信失败故障", "输入4通信失败故障", "输入5通信失败故障", "输入6通信失败故障", "输出1通信失败故障", "输出2通信失败故障", "输出3通信失败故障", "负载开关投切失败故障", "接地故障", _
                    "QTIE合闸失败", "QTIE分闸失败", "QTIE开关脱扣报警", "MS1开关合闸状态", _
                    "MS2开关合闸状态", "可编程输出口1", "可编程输出口2", _
                    "可编程输出口3", "可编程输出口4", "可编程输出口5", "可编程输出口6", "可编程输出口7", "可编程输出口8", "可编程输出口9", _
                    "可编程输出口10", "可编程输出口11", "可编程输出口12", "可编程输出口13", _
                    "LO输出", "NO输出", "手动", "自动", "S1合闸", "S1分闸", "S1主用", _
                    "报警复位", "发电机组1开机", "发电机组1待机", "发电机组2开机", "发电机组2待机", "S2合闸", "S2分闸", "S2主用", "同侧电源并联警告", _
                    "BPS1开关合闸状态", _
                    "BPS2开关合闸状态", "旁路S1合闸控制输出", "旁路S2合闸控制输出", "分闸", "主旁路开关选择", "自投自复", "自投不自复", _
                    "温度传感器开路警告", "S1 PT断线", "S2 PT断线", _
                    "输入1通信失败警告", "输入2通信失败警告", "输入3通信失败警告", "输入4通信失败警告", "输入5通信失败警告", "输入6通信失败警告", "输出1通信失败警告", "输出2通信失败警告", "输出3通信失败警告", _
                    "负载开关投切失败警告", "接地故障警告", "负载开关脱扣报警", "综保1通信失败警告", "综保2通信失败警告", "发电机组开机", "发电机组待机"}

    ''' <summary>
    ''' Traditional Chinese counterpart of the table above, entry for entry. For example, index 2
    ''' holds the warning-alarm label in both, and index 7 the mains label. Keep its order identical
    ''' to the other two tables.
    ''' </summary>
    Dim UseStr_TW() As String = New String(133) {"主用", "備用", "警告報警", "S1電壓狀態", "S1合閘指示", "S2電壓狀態", _
                    "S2合閘指示", "市電", "交流油機", "直流油機", "1#油機運行异常", "2#油機運行异常", "開關轉換失敗", "開關量1嚴重故障輸入", "開關量2嚴重故障輸入", _
                    "開關量3嚴重故障輸入", "一路電壓不平衡", "一路電壓异常", "二路電壓不平衡", "二路電壓异常", "油機1故障", "油機2故障", _
                    "油機1停機失敗", "油機2停機失敗", "開關量1告警輸入", "開關量2告警輸入", "開關量3告警輸入", "可編程輸入口1", "可編程輸入口2", _
                    "可編程輸入口3", "可編程輸入口4", "可編程輸入口5", "可編程輸入口6", "可編程輸入口7", "可編程輸入口8", "可編程輸入口9", _
                    "可編程輸入口10", "可編程輸入口11", "可編程輸入口12", "開關脫扣", "故障報警", "S1負載過流警告", "S2負載過流警告", "强制分斷警告報警", _
                    "電池欠壓警告", "電池過壓警告", "同步失敗警告", "S1合閘失敗", "S1分閘失敗", "S2合閘失敗", "S2分閘失敗", _
                    "S1負載過流跳閘", "S2負載過流跳閘", "强制分斷故障", "S1發電機組故障", "S2發電機組故障", "開關脫扣報警", _
                    "S1開關脫扣報警", "同步失敗故障", "S1負載端無電", "S2負載端無電", "S2開關脫扣報警", "輸入1通信失敗故障", "輸入2通信失敗故障", _
                    "輸入3通信失敗故障", "輸入4通信失敗故障", "輸入5通信失敗故障", "輸入6通信失敗故障", "輸出1通信失敗故障", "輸出2通信失敗故障", "輸出3通信失敗故障", "負載開關投切失敗故障", "接地故障", _
                    "QTIE投入失敗", "QTIE切離失敗", "QTIE開關脫扣報警", "MS1開關合閘狀態", _
                    "MS2開關合閘狀態", "可編程輸出口1", "可編程輸出口2", _
                    "可編程輸出口3", "可編程輸出口4", "可編程輸出口5", "可編程輸出口6", "可編程輸出口7", "可編程輸出口8", "可編程輸出口9", _
                    "可編程輸出口10", "可編程輸出口11", "可編程輸出口12", "可編程輸出口13", _
                    "LO輸出", "NO輸出", "手動", "自動", "S1合閘", "S1分閘", "S1主用", _
                    "報警複位", "發電機組1開機", "發電機組1待機", "發電機組2開機", "發電機組2待機", "S2合閘", "S2分閘", "S2主用", "同側電源並聯警告", _
                    "BPS1开关合闸状态", _
                    "BPS2开关合闸状态", "旁路S1合闸控制输出", "旁路S2合闸控制输出", "分閘", "主旁路開關選擇", "自投自復", "自投不自復", _
                    "溫度傳感器開路警告", "S1 PT斷線", "S2 PT斷線", _
                    "輸入1通信失敗警告", "輸入2通信失敗警告", "輸入3通信失敗警告", "輸入4通信失敗警告", "輸入5通信失敗警告", "輸入6通信失敗警告", "輸出1通信失敗警告", "輸出2通信失敗警告", "輸出3通信失敗警告", _
                 "負載開關投切失敗警告", "接地故障警告", "負載開關跳脫警報", "綜保1通信失敗警告", "綜保2通信失敗警告", "發電機組開機", "發電機組待機"}

    ''' <summary>
    ''' English counterpart with the same 134-slot bound and ordering. For example, index 0 is
    ''' "Master" and index 1 is "Slave", matching the first two Chinese entries. Some entries carry
    ''' leading or trailing spaces, such as index 43 and several "Failed to" labels, and these form
    ''' part of the stored text.
    ''' </summary>
    Dim UseStr_E() As String = New String(133) {"Master", "Slave", "Warn Alarm", "S1 Voltage Status", "S1 Close Indication", "S2 Voltage Status", _
                      "S2 Close Indication", "Mains", "AC Gen", "DC Gen", "1# Gen Abnormal", "2# Gen Abnormal", "ATS Transfer Fail", "Input 1 Critical Failure", "Input 2 Critical Failure", _
                      "Input 3 Critical Failure", "1# Voltage Imbalance ", "1# Voltage Abnormal", "2# Voltage Imbalance ", "2# Voltage Abnormal", "1# Gen Fault", "2# Gen Fault", _
                      "1# Gen Fail to Stop", "2# Gen Fail to Stop", "Input 1 Warning", "Input 2 Warning", "Input 3 Warning", "Digital Input 1", "Digital Input 2", _
                      "Digital Input 3", "Digital Input 4", "Digital Input 5", "Digital Input 6", "Digital Input 7", "Digital Input 8", "Digital Input 9", _
                      "Digital Input 10", "Digital Input 11", "Digital Input 12", "Trip", "Fault Alarm", "S1 Over Current Alarm", "S2 Over Current Alarm", " Forced Open Warn", _
                      "Under Volt Alarm", "Over Volt Alarm", "Sync Fail Warn", "S1 Failed to Close ", "S1 Failed to Open ", "S2 Failed to Close ", "S2 Failed to Open ", _
                      "S1 Over Current Trip", "S2 Over Current Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Alarm", _
                      "S1 Trip Alarm", "Sync Fail Fault", "S1 Load End Dead", "S2 Load End Dead", "S2 BreakerTrip Alarm", "In 1 Com. Fault", "In 2 Com. Fault", _
                      "In 3 Com. Fault", "In 4 Com. Fault", "In 5 Com. Fault", "In 6 Com. Fault", "Out 1 Com. Fault", "Out 2 Com. Fault", "Out 3 Com. Fault", "LoadSWTransfer Fault", "Earth Fault", _
                      "QTIE Failed To Close ", "QTIE Failed To Open ", "QTIE BreakerTrip ", "MS1 Close Status", _
                      "MS2 Close Status", "Relay Output 1", "Relay Output 2", _
                      "Relay Output 3", "Relay Output 4", "Relay Output 5", "Relay Output 6", "Relay Output 7", "Relay Output 8", "Relay Output 9", _
                      "Relay Output 10", "Relay Output 11", "Relay Output 12", "Relay Output 13", _
                      "LO", "NO", "Manual", "Auto", "S1 Close", "S1 Open", "S1 Master", _
                      "Alarm Reset", "Genset 1 Start", "Genset 1 Stop", "Genset 2 Start", "Genset 2 Stop", "S2 Close", "S2 Open", "S2 Master", "ParallelPowerSupply", _
                      "BPS1 Close Status", _
                      "BPS2 Close Status", "S1 Bypass Close  Control", "S2 Bypass Close  Control", "Open", "Main/Bypass Switch", "AutoTrans/Restore", "AutoTrans/NonRes", _
                      "Temp Sensor Open", "S1 PT wire broken", "S2 PT wire broken", _
                      "In 1 Com. Fail Warn", "In 2 Com. Fail Warn", "In 3 Com. Fail Warn", "In 4Com. Fail Warn", "In 5Com. Fail Warn", "In 6Com. Fail Warn", "Out 1 Com. Fail Warn", "Out 2 Com. Fail Warn", "Out 3 Com. Fail Warn", _
                      "Load SWTransfer Fail", "Earth Fault Warn", "LoadSW BreakerTrip", "Meter 1 Com.Fail", "Meter 2 Com.Fail", "Genset  Start", "Genset  Stop"}

    ''' <summary>
    ''' Field initializers run when the instance is created, before the constructor body. So this
    ''' captures the local clock time at which the form object was constructed.
    ''' </summary>
    Private timer As DateTime = Now

    ''' <summary>
    ''' InitializeComponent creates and lays out the designer-defined controls. Any code that
    ''' touches those controls must run after this call, or it will find them not yet created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's disposal still runs even if releasing the
        ' component container throws an exception.
        Try
            ' The components container is released only on an explicit Dispose call (disposing is
            ' True) and only if the designer created one. When disposing is False, the call comes
            ' from finalization, and managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing the same disposing flag on lets the base Form release its window handle and
            ' child controls according to the same explicit-or-finalizer distinction.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的

End Class
