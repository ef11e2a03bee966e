' Defines a Windows form with three fixed label tables that list the same 97 status, alarm, input,
' output and command names in Simplified Chinese, Traditional Chinese and English. The tables are
' filled in the same order, so a single index picks the same item in each language. Construction
' runs InitializeComponent once the field initializers have filled the tables. Dispose releases
' the form's components container and then always hands off to the base form's Dispose.
Partial Public Class frmWatch_821
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Simplified Chinese labels, indexed 0 to 96: index 0 is 主用, index 60 is 手动 and index 96 is
    ''' S2弧光保护跳闸. Inserting or removing an entry shifts every later index, so the other two tables
    ''' must change the same way at the same position.
    ''' </summary>
    Dim UseStr_C() As String = {"主用", "备用", "警告报警", "S1电压状态", "QS1合闸指示", "S2电压状态", "QS2合闸指示", "市电", "交流油机", "直流油机", _
                                "1#油机运行异常", "2#油机运行异常", "开关转换失败", "开关量1严重故障输入", "开关量2严重故障输入", "开关量3严重故障输入", "一路电压不平衡", "一路电压异常", _
                                "二路电压不平衡", "二路电压异常", "油机1故障", "油机2故障", "油机1停机失败", "油机2停机失败", "开关量1告警输入", "开关量2告警输入", "开关量3告警输入", _
                                "可编程输入口1", "可编程输入口2", "可编程输入口3", "可编程输出口1", "开关脱扣", "故障报警", "QS1负载过流警告", "QS2负载过流警告", "强制分断警告", _
                                "过载报警警告", "电池过压警告", "同步失败警告", "QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "QS1负载过流跳闸", "QS2负载过流跳闸", _
                                "强制分断故障", "S1发电机组故障", "S2发电机组故障", "开关脱扣故障", "同步失败故障", "可编程输入口4", "QS1开关合闸状态", "QS2开关合闸状态", "可编程输出口2", _
                                "可编程输出口3", "可编程输出口4", "可编程输出口5", "可编程输出口6", "QS1合闸控制输出", "QS2合闸控制输出", _
                                "手动", "自动", "QS1合闸", "QS1分闸", "S1主用", "报警复位", "发电机组开机", "发电机组停机", _
                                "QS2合闸", "QS2分闸", "S2主用", "可编程输出口7", "可编程输出口8", "可编程输出口9", "可编程输出口10", "可编程输出口11", "可编程输出口12", _
                                "可编程输入口5", "可编程输入口6", "可编程输入口7", "可编程输入口8", "QTIE开关合闸状态", "QTIE合闸控制输出", "L供电输出口", "N供电输出口", _
                                "QTIE合闸失败", "QTIE分闸失败", "自投自复", "自投不自复", "QTIE开关脱扣故障", "QS1开关脱扣故障", "QS2开关脱扣故障", "QS1接地&过流故障", "QS2接地&过流故障", "开关并联报警", "S1弧光保护跳闸", "S2弧光保护跳闸"}
    ''' <summary>
    ''' Traditional Chinese labels at the same 97 positions. The wording differs in places, for
    ''' example 合闸 becomes 投入 and 分闸 becomes 切離, but index 63 still names the QS1 open action in all
    ''' three tables (QS1分闸, QS1切離, QS1 Open).
    ''' </summary>
    Dim UseStr_TW() As String = {"主用", "備用", "警告報警", "S1電壓狀態", "QS1投入指示", "S2電壓狀態", "QS2投入指示", "市電", "交流油機", "直流油機", _
                                "1#油機運行异常", "2#油機運行异常", "開關轉換失敗", "開關量1嚴重故障輸入", "開關量2嚴重故障輸入", "開關量3嚴重故障輸入", "一路電壓不平衡", "一路電壓异常", _
                                "二路電壓不平衡", "二路電壓异常", "油機1故障", "油機2故障", "油機1停機失敗", "油機2停機失敗", "開關量1告警輸入", "開關量2告警輸入", "開關量3告警輸入", _
                                "可編程輸入口1", "可編程輸入口2", "可編程輸入口3", "可編程輸出口1", "開關跳脫故障", "故障報警", "QS1負載過流警告", "QS2負載過流警告", "强制分斷故障警告", _
                                "過載報警警告", "電池過壓警告", "同步失敗警告", "QS1投入失敗", "QS1切離失敗", "QS2投入失敗", "QS2切離失敗", "QS1負載過流跳閘", "QS2負載過流跳閘", _
                                "强制分斷故障", "S1發電機組故障", "S2發電機組故障", "開關跳脫故障", "同步失敗故障", "可編程輸入口4", "QS1開關投入狀態", "QS2開關投入狀態", "可編程輸出口2", _
                                "可編程輸出口3", "可編程輸出口4", "可編程輸出口5", "可編程輸出口6", "QS1投入控制輸出", "QS2投入控制輸出", _
                                "手動", "自動", "QS1投入", "QS1切離", "S1主用", "報警複位", "發電機組開機", "發電機組停機", _
                                "QS2投入", "QS2切離", "S2主用", "可編程輸出口7", "可編程輸出口8", "可編程輸出口9", "可編程輸出口10", "可編程輸出口11", "可編程輸出口12", _
                                "可編程輸入口5", "可編程輸入口6", "可編程輸入口7", "可編程輸入口8", "QTIE開關投入狀態", "QTIE投入控制輸出", "L供電輸出口", "N供電輸出口", _
                                "QTIE投入失敗", "QTIE切離失敗", "自投自復", "自投不自復", "QTIE開關跳脫故障", "QS1開關跳脫故障", "QS2開關跳脫故障", "QS1接地&過流故障", "QS2接地&過流故障", "開關並聯報警", "S1弧光保護跳閘", "S2弧光保護跳閘"}
    ''' <summary>
    ''' English labels at the same positions, for example index 60 is Manual and index 86 is QTIE
    ''' Failed to Open. Some entries contain trailing or doubled spaces, such as "L Supply  Output".
    ''' These spaces are part of the text.
    ''' </summary>
    Dim UseStr_E() As String = {"Master", "Slave", "Warn Alarm", "S1 Voltage Status", "QS1 Close Indication", "S2 Voltage Status", "QS2 Close Indication", "Mains", "AC Gen", "DC Gen", _
                                "1# Gen Abnormal", "2# Gen Abnormal", "ATS Transfer Fail", "Input 1 Critical Failure", "Input 2 Critical Failure", "Input 3 Critical Failure", "1# Voltage Imbalance ", "1# Voltage Abnormal", "2# Voltage Imbalance ", _
                                "2# Voltage Abnormal", "1# Gen Fault", "2# Gen Fault", "1# Gen Fail to Stop", "2# Gen Fail to Stop", "Input 1 Warning", "Input 2 Warning", "Input 3 Warning", "Digital Input 1", "Digital Input 2", "Digital Input 3", _
                                "Relay Output 1", "Trip", "Fault Alarm", "QS1 Over Current Warn", "QS2 Over Current Warn", "Forced Open Warn", "Over Load Warn", "Over Volt Alarm", "Sync Fail Warn", "QS1 Failed to Close", "QS1 Failed to Open ", _
                                "QS2 Failed to Close ", "QS2 Failed to Open ", "QS1 Over Current Trip", "QS2 Over Current Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Fault", "Sync Fail Fault", "Digital Input 4", _
                                "QS1 Close Status", "QS2 Close Status", "Relay Output 2", "Relay Output 3", "Relay Output 4", "Relay Output 5", "Relay Output 6", "QS1 Close Control", _
                                "QS2 Close Control", "Manual", "Auto", "QS1 Close", "QS1 Open", "S1 Master", "Alarm Reset", "Genset Start", "Genset Stop", "QS2 Close", "QS2 Open", "S2 Master", "Relay Output 7", _
                                "Relay Output 8", "Relay Output 9", "Relay Output 10", "Relay Output 11", "Relay Output 12", "Digital Input 5", "Digital Input 6", "Digital Input 7", "Digital Input 8", "QTIE Close Status", "QTIE Close Control", "L Supply  Output", "N Supply  Output", "QTIE Failed to Close ", _
                                "QTIE Failed to Open ", "AutoTrans./Res.", "AutoTrans/NonRes", "QTIE Trip Fault", "QS1 Trip Fault", "QS2 Trip Fault", "QS1 EF&OC Fault", "QS2 EF&OC Fault", "Switch Parallel Alarm", "S1 Arc Protect Trip", "S2 Arc Protect Trip"}

    ''' <summary>
    ''' In Visual Basic, the base constructor and then the field initializers run before this body,
    ''' so all three tables are filled before InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if releasing the
        ' components throws.
        Try
            ' The components container is released only on an explicit dispose, where disposing is
            ' True, and only if the container exists. During finalization it is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

End Class
