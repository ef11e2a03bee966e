Imports NorleNix.Common

''' <summary>
''' HAT881 实时监控：开关量名称枚举、语言、远程遥控按键（与 frmWatch820/frmWatch_835 相同的写法：
''' 置 RemoteContorlFlag 与 ComCmd.RemoteControl，WorkNum = 8，主循环下一步发送）。
''' 供其它机型（HAT880）直接打开：读本部分的实时数据 RealTimeByteData / RealTimeData。
''' </summary>
Partial Public Class frmWatch880
    Inherits System.Windows.Forms.Form

#Region "开关量枚举"
    ''' <summary>
    ''' 与 UseStr_C / UseStr_TW / UseStr_E 的 134 项一一对应
    ''' </summary>
    Public Enum UseStr
        主用
        备用
        警告报警
        ''' <summary>
        ''' Members take implicit values from 0 in declaration order, and GetStr uses that value as
        ''' the index into UseStr_C, UseStr_TW and UseStr_E, so S1电压状态 is 3. Inserting or reordering
        ''' a member shifts every later lookup unless the three arrays change the same way.
        ''' </summary>
        S1电压状态
        S1合闸指示
        S2电压状态
        S2合闸指示
        市电
        交流油机
        直流油机
        油机1运行异常
        油机2运行异常
        开关转换失败
        开关量1严重故障输入
        开关量2严重故障输入
        开关量3严重故障输入
        一路电压不平衡
        一路电压异常
        二路电压不平衡
        二路电压异常
        油机1故障
        油机2故障
        油机1停机失败
        油机2停机失败
        开关量1告警输入
        开关量2告警输入
        开关量3告警输入
        可编程输入口1
        可编程输入口2
        可编程输入口3
        可编程输入口4
        可编程输入口5
        可编程输入口6
        可编程输入口7
        可编程输入口8
        可编程输入口9
        可编程输入口10
        可编程输入口11
        可编程输入口12
        开关脱扣
        故障报警
        S1负载过流警告
        S2负载过流警告
        强制分断警告报警
        电池欠压警告
        电池过压警告
        同步失败警告
        S1合闸失败
        S1分闸失败
        S2合闸失败
        S2分闸失败
        S1负载过流跳闸
        S2负载过流跳闸
        强制分断故障报警
        S1发电机组故障
        S2发电机组故障
        开关脱扣报警
        S1开关脱扣报警
        同步失败故障
        S1负载端无电
        S2负载端无电
        S2开关脱扣报警
        输入1通信失败故障
        输入2通信失败故障
        输入3通信失败故障
        输入4通信失败故障
        输入5通信失败故障
        输入6通信失败故障
        输出1通信失败故障
        输出2通信失败故障
        输出3通信失败故障
        负载开关投切失败故障
        接地故障
        QTIE合闸失败
        QTIE分闸失败
        QTIE开关脱扣报警
        MS1开关合闸状态
        MS2开关合闸状态
        可编程输出口1
        可编程输出口2
        可编程输出口3
        可编程输出口4
        可编程输出口5
        可编程输出口6
        可编程输出口7
        可编程输出口8
        可编程输出口9
        可编程输出口10
        可编程输出口11
        可编程输出口12
        可编程输出口13
        LO输出
        NO输出
        手动
        自动
        S1合闸
        S1分闸
        S1主用
        报警复位
        发电机组1开机
        发电机组1停机
        发电机组2开机
        发电机组2停机
        S2合闸
        S2分闸
        S2主用
        同侧电源并联警告
        BPS1开关合闸状态
        BPS2开关合闸状态
        旁路S1合闸控制输出
        旁路S2合闸控制输出
        分闸
        主旁路开关选择
        自投自复
        自投不自复
        温度传感器开路警告
        S1PT断线
        S2PT断线
        输入1通信失败警告
        输入2通信失败警告
        输入3通信失败警告
        输入4通信失败警告
        输入5通信失败警告
        输入6通信失败警告
        输出1通信失败警告
        输出2通信失败警告
        输出3通信失败警告
        负载开关投切失败警告
        接地故障警告
        负载开关脱扣报警
        综保1通信失败警告
        综保2通信失败警告
        发电机组开机
        发电机组停机
    End Enum
#End Region

    ''' <summary>
    ''' 按当前语言取名称
    ''' </summary>
    Public Function GetStr(ByVal _UseStr As UseStr) As String
        ' The language is read on every call. 简体中文 returns the UseStr_C entry, 繁体中文 the UseStr_TW
        ' entry, and any other value falls through to UseStr_E.
        If Common.Language = _Language.简体中文 Then Return UseStr_C(_UseStr)
        If Common.Language = _Language.繁体中文 Then Return UseStr_TW(_UseStr)
        Return UseStr_E(_UseStr)
    End Function

    ''' <summary>
    ''' 旁路/主开关按键的遥控号：库中无此机型的遥控号表，沿用 1-28 之后的编号（见说明）
    ''' </summary>
    Public Enum RemoteCmd
        主S1合闸 = 29
        主S2合闸 = 30
        主分闸 = 31
        旁路S1合闸 = 32
        旁路S2合闸 = 33
        旁路分闸 = 34
        主旁路开关选择 = 35
    End Enum

#Region "Form事件--初始化窗体"
    Private Sub frmWatch880_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This clears the flag that Load sets and stops Timer1, so no tick runs after the form has
        ' closed.
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub frmWatch880_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The timer is enabled first, but a Windows Forms timer raises Tick on the UI thread. No
        ' tick therefore runs before this handler has set the shared flags and called Linguister.
        Timer1.Enabled = True
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        ComCmd.times = 0
        Linguister()
    End Sub
#End Region

#Region "多语言设置"
    Public Sub Linguister()
        ' Timer1_Tick later overwrites Label51, Label52 and the ButtonG1 texts. The other texts
        ' set here change only when this method runs again.
        Button11.Text = GetStr(UseStr.手动)
        Button12.Text = GetStr(UseStr.自动)
        ButtonM1.Text = GetStr(UseStr.S1合闸)
        ButtonM2.Text = GetStr(UseStr.S2合闸)
        ButtonMO.Text = GetStr(UseStr.分闸)
        ButtonB1.Text = GetStr(UseStr.S1合闸)
        ButtonB2.Text = GetStr(UseStr.S2合闸)
        ButtonBO.Text = GetStr(UseStr.分闸)
        ButtonMB.Text = GetStr(UseStr.主旁路开关选择)
        Button14.Text = GetStr(UseStr.S1主用)
        Button18.Text = GetStr(UseStr.S2主用)
        Button21.Text = GetStr(UseStr.报警复位)
        ButtonG1Start.Text = GetStr(UseStr.发电机组1开机)
        ButtonG1Stop.Text = GetStr(UseStr.发电机组1停机)
        ' The ButtonG2 texts are set only here. Timer1_Tick changes only the visibility of these
        ' two buttons.
        ButtonG2Start.Text = GetStr(UseStr.发电机组2开机)
        ButtonG2Stop.Text = GetStr(UseStr.发电机组2停机)
        Label51.Text = GetStr(UseStr.备用)
        Label52.Text = GetStr(UseStr.主用)
    End Sub
#End Region

#Region "远程遥控"
    Private Sub Remote(ByVal flag As Short, ByVal code As UInteger)
        ' Nothing is sent here. The flag, the command code and WorkNum are shared values left for
        ' the main loop, and a second click before they are consumed replaces both flag and code.
        RemoteContorlFlag = flag
        ComCmd.RemoteControl = code
        WorkNum = 8
    End Sub

    ''' <summary>
    ''' 输出口 n 的遥控号为 &amp;HC + n；A 键置 1，B 键置 0
    ''' </summary>
    Private Sub BtnA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_1.Click, BtnA_2.Click, BtnA_3.Click, BtnA_4.Click, BtnA_5.Click, BtnA_6.Click, BtnA_7.Click, BtnA_8.Click, BtnA_9.Click, BtnA_10.Click, BtnA_11.Click, BtnA_12.Click, BtnA_13.Click
        ' The number is read from the sixth character of the button name onward. BtnA_7 gives 7,
        ' so the code is &HC + 7 = 19, and BtnA_13 gives 25. A name with no number at that
        ' position makes CUInt throw.
        Remote(1, &HC + CUInt(Mid(CType(sender, Button).Name, 6)))
    End Sub

    Private Sub BtnB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_1.Click, BtnB_2.Click, BtnB_3.Click, BtnB_4.Click, BtnB_5.Click, BtnB_6.Click, BtnB_7.Click, BtnB_8.Click, BtnB_9.Click, BtnB_10.Click, BtnB_11.Click, BtnB_12.Click, BtnB_13.Click
        ' This sends the same code as the A key for that output, but with flag 0. BtnB_1 sends 13
        ' with 0, while BtnA_1 sends 13 with 1.
        Remote(0, &HC + CUInt(Mid(CType(sender, Button).Name, 6)))
    End Sub

    ' //强制手动
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Button11 and Button12 share code 5 and differ only in the flag, 0 here and 1 in
        ' Button12_Click.
        Remote(0, 5)
    End Sub

    ' //强制自动
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Remote(1, 5)
    End Sub

    '//S1主用
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' The fixed buttons use codes 5 to 12, the output keys 13 to 25 and the switch buttons 29
        ' to 35, so the three groups never overlap.
        Remote(1, 6)
    End Sub

    '//S2主用
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Remote(1, 7)
    End Sub

    ' //报警复位
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Remote(1, 8)
    End Sub

    Private Sub ButtonG1Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG1Start.Click
        Remote(1, 9)
    End Sub

    Private Sub ButtonG1Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG1Stop.Click
        Remote(1, 10)
    End Sub

    Private Sub ButtonG2Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG2Start.Click
        Remote(1, 11)
    End Sub

    Private Sub ButtonG2Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG2Stop.Click
        Remote(1, 12)
    End Sub

    '主开关 S1合闸 / S2合闸 / 分闸
    Private Sub ButtonM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonM1.Click
        ' The RemoteCmd value, 29 here, is widened to the UInteger code parameter of Remote.
        Remote(1, RemoteCmd.主S1合闸)
    End Sub

    Private Sub ButtonM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonM2.Click
        Remote(1, RemoteCmd.主S2合闸)
    End Sub

    Private Sub ButtonMO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMO.Click
        Remote(1, RemoteCmd.主分闸)
    End Sub

    '旁路开关 S1合闸 / S2合闸 / 分闸
    Private Sub ButtonB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonB1.Click
        Remote(1, RemoteCmd.旁路S1合闸)
    End Sub

    Private Sub ButtonB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonB2.Click
        Remote(1, RemoteCmd.旁路S2合闸)
    End Sub

    Private Sub ButtonBO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBO.Click
        Remote(1, RemoteCmd.旁路分闸)
    End Sub

    '主旁路开关选择
    Private Sub ButtonMB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMB.Click
        Remote(1, RemoteCmd.主旁路开关选择)
    End Sub

    ''' <summary>
    ''' 输出口功能为 53 远端控制 时显示该口的一对遥控键
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As UInt16, ByVal btn1 As Button, ByVal btn2 As Button)
        ' Any value other than 53, including 0, hides both buttons, so the pair follows the
        ' output's configured entry from tick to tick.
        If Index = 53 Then
            btn1.Visible = True
            btn2.Visible = True
        Else
            btn1.Visible = False
            btn2.Visible = False
        End If
    End Sub
#End Region

End Class
