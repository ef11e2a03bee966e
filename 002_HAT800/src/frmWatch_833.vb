' Defines a Windows Forms form whose constructor fills three index-aligned string tables of
' status, alarm, control and input/output labels before building the form's controls. The three
' tables hold Simplified Chinese, Traditional Chinese and English text, and position i names the
' same item in every table, for example index 0 is "主用"/"Master" and index 108 is the QS2–QS3
' parallel alarm. The tables are instance fields, so each form instance builds its own copies.
' Dispose releases the designer's component container and then always hands off to the base form,
' even if that release throws.
Partial Public Class frmWatch_833
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Simplified Chinese label table, indexed the same way as UseStr_TW and UseStr_E; empty
    ''' (Nothing) until the constructor runs.
    ''' </summary>
    Dim UseStr_C() As String
    ''' <summary>
    ''' Traditional Chinese label table; entry i must describe the same item as entry i of UseStr_C.
    ''' </summary>
    Dim UseStr_TW() As String
    ''' <summary>
    ''' English label table, parallel to the two Chinese tables.
    ''' </summary>
    Dim UseStr_E() As String

    ''' <summary>
    ''' The tables are filled before InitializeComponent, so they are already populated while the
    ''' designer code runs.
    ''' </summary>
    Public Sub New()
        ' New String(108) sets the upper bound to 108, giving 109 slots numbered 0 to 108, and VB
        ' requires exactly 109 initializer values. Adding a label therefore means raising the
        ' bound in all three tables and appending at the same position in each so the indexes stay
        ' aligned.
        UseStr_C = New String(108) {"主用", "备用", "警告报警", "S1电压状态", "QS1合闸指示", "S2电压状态", "QS2合闸指示", "市电", "交流油机", "直流油机", "1#油机运行异常", "2#油机运行异常", "开关转换失败", "开关量1严重故障输入", "开关量2严重故障输入", "开关量3严重故障输入", "一路电压不平衡", "一路电压异常", "二路电压不平衡", "二路电压异常", "油机1故障", "油机2故障", "油机1停机失败", "油机2停机失败", "开关量1告警输入", "开关量2告警输入", "开关量3告警输入", "可编程输入口1", "可编程输入口2", "可编程输入口3", "可编程输出口1", "开关脱扣", "故障报警", "S1负载过流警告", "S2负载过流警告", "S3负载过流警告", "强制分断警告", "电池欠压警告", "电池过压警告", "同步失败警告", "QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "S1负载过流跳闸", "S2负载过流跳闸", "强制分断故障", "S1发电机组故障", "S2发电机组故障", "开关脱扣报警", "同步失败故障", "可编程输入口4", "QS1开关合闸状态", "QS2开关合闸状态", "可编程输出口2", "可编程输出口3", "可编程输出口4", "可编程输出口5", "可编程输出口6", "QS1合闸控制输出", "QS2合闸控制输出", "手动", "自动", "QS1合闸", "QS1分闸", "S1主用", "报警复位", "发电机组开机", "发电机组停机", "QS2合闸", "QS2分闸", "S2主用", "可编程输出口7", "可编程输出口8", "可编程输出口9", "可编程输出口10", "可编程输出口11", "可编程输出口12", "可编程输入口5", "可编程输入口6", "可编程输入口7", "可编程输入口8", "QTIE开关合闸状态", "QTIE合闸控制输出", "QS3开关合闸状态", "QS3合闸控制输出", "L供电输出口", "N供电输出口", "自投自复", "自投不自复", "QS12合闸失败", "QS12分闸失败", "QS3合闸失败", "QS3分闸失败", "S3负载过流跳闸", "S3发电机组故障", "S3主用", "S1机组开机", "S1机组停机", "S2机组开机", "S2机组停机", "S3机组开机", "S3机组停机", "开关1脱扣报警", "开关2脱扣报警", "开关3脱扣报警", "QS1 QS2并联报警", "QS1 QS3并联报警", "QS2 QS3并联报警"}

        ' Same 109 positions as the Simplified table, for example index 41 is the QS1 open-failure
        ' label in both.
        UseStr_TW = New String(108) {"主用", "備用", "警告報警", "S1電壓狀態", "QS1合閘指示", "S2電壓狀態", "QS2合閘指示", "市電", "交流油機", "直流油機", "1#油機運行異常", "2#油機運行異常", "開關轉換失敗", "開關量1嚴重故障輸入", "開關量2嚴重故障輸入", "開關量3嚴重故障輸入", "壹路電壓不平衡", "壹路電壓異常", "二路電壓不平衡", "二路電壓異常", "油機1故障", "油機2故障", "油機1停機失敗", "油機2停機失敗", "開關量1告警輸入", "開關量2告警輸入", "開關量3告警輸入", "可編程輸入口1", "可編程輸入口2", "可編程輸入口3", "可編程輸出口1", "開關脫扣", "故障報警", "S1負載過流警告", "S2負載過流警告", "S3負載過流警告", "強制分斷警告", "電池欠壓警告", "電池過壓警告", "同步失敗警告", "QS1合閘失敗", "QS1切離失敗", "QS2合閘失敗", "QS2切離失敗", "S1負載過流跳閘", "S2負載過流跳閘", "強制分斷故障", "S1發電機組故障", "S2發電機組故障", "開關脫扣報警", "同步失敗故障", "可編程輸入口4", "QS1開關合閘狀態", "QS2開關合閘狀態", "可編程輸出口2", "可編程輸出口3", "可編程輸出口4", "可編程輸出口5", "可編程輸出口6", "QS1合閘控制輸出", "QS2合閘控制輸出", "手動", "自動", "QS1合閘", "QS1切離", "S1主用", "報警復位", "發電機組開機", "發電機組停機", "QS2合閘", "QS2切離", "S2主用", "可編程輸出口7", "可編程輸出口8", "可編程輸出口9", "可編程輸出口10", "可編程輸出口11", "可編程輸出口12", "可編程輸入口5", "可編程輸入口6", "可編程輸入口7", "可編程輸入口8", "QTIE開關合閘狀態", "QTIE合閘控制輸出", "QS3開關合閘狀態", "QS3合閘控制輸出", "L供電輸出口", "N供電輸出口", "自投自復", "自投不自復", "QS12合閘失敗", "QS12切離失敗", "QS3合閘失敗", "QS3切離失敗", "S3負載過流跳閘", "S3發電機組故障", "S3主用", "S1機租開機", "S1機租停機", "S2機租開機", "S2機租停機", "S3機租開機", "S3機租停機", "開關1脫扣報警", "開關2脫扣報警", "開關3脫扣報警", "QS1 QS2並聯報警", "QS1 QS3并联报警", "QS2 QS3并联报警"}

        ' Some English entries carry trailing or doubled spaces, which are part of the stored
        ' strings.
        UseStr_E = New String(108) {"Master", "Slave", "Warn Alarm", "S1 Voltage Status", "QS1 Close Indication", "S2 Voltage Status", "QS2 Close Indication", "Mains", "AC Gen", "DC Gen", "1# Gen Abnormal", "2# Gen Abnormal", "ATS Transfer Fail", "Input 1 Critical Failure", "Input 2 Critical Failure", "Input 3 Critical Failure", "1# Voltage Imbalance ", "1# Voltage Abnormal", "2# Voltage Imbalance ", "2# Voltage Abnormal", "1# Gen Fault", "2# Gen Fault", "1# Gen Fail to Stop", "2# Gen Fail to Stop", "Input 1 Warning", "Input 2 Warning", "Input 3 Warning", "Digital Input 1", "Digital Input 2", "Digital Input 3", "Relay Output 1", "Trip", "Fault Alarm", "S1 Over Current Warn", "S2 Over Current Warn", "S3 Over Current Warn", "Forced Open Warn", "Under Volt Alarm", "Over Volt Alarm", "Sync Fail Warn", "QS1 Failed to Close ", "QS1 Failed to Open ", "QS2 Failed to Close ", "QS2 Failed to Open ", "S1 Over Current Trip", "S2 Over Current Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Alarm", "Sync Fail Fault", "Digital Input 4", "QS1 Close Status", "QS2 Close Status", "Relay Output 2", "Relay Output 3", "Relay Output 4", "Relay Output 5", "Relay Output 6", "QS1 Close Control", "QS2 Close Control", "Manual", "Auto", "QS1 Close", "QS1 Open", "S1 Master", "Alarm Reset", "Genset Start", "Genset Stop", "QS2 Close", "QS2 Open", "S2 Master", "Relay Output 7", "Relay Output 8", "Relay Output 9", "Relay Output 10", "Relay Output 11", "Relay Output 12", "Digital Input 5", "Digital Input 6", "Digital Input 7", "Digital Input 8", "QTIE Close Status", "QTIE Close Control", "QS3 Close Status", "QS3 Close Control", "L Supply  Output", "N Supply  Output", "AutoTrans./Res.", "AutoTrans/NonRes", "QS12 Failed to Close ", "QS12 Failed to Open ", "QS3 Failed to Close ", "QS3 Failed to Open ", "S3 Over Current Trip", "S3 Genset Fault", "S3 Master", "S1 Genset Start", "S1 Genset Stop", "S2 Genset Start", "S2 Genset Stop", "S3 Genset Start", "S3 Genset Stop", "Switch 1 Trip Alarm", "Switch 2 Trip Alarm", "Switch 3 Trip Alarm", "QS1 QS2 Parallel", "QS1 QS3 Parallel", "QS2 QS3 Parallel"}

        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base cleanup runs even when disposing the container raises an
        ' exception.
        Try
            ' When disposing is False, the component container is not touched and only the base
            ' cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on both the True and False paths so the base form always releases its own
            ' handle and resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
