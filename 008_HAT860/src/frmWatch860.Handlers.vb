Imports NorleNix

''' <summary>
''' 实时监控：开关量名称表、多语言、远程遥控按键（遥控命令由工作循环第 9 步发送）
''' </summary>
Partial Public Class frmWatch860
    Inherits System.Windows.Forms.Form

#Region "开关量枚举"
    ''' <summary>
    ''' 与 UseStr_C / UseStr_TW / UseStr_E 按位置一一对应（共 137 项）
    ''' </summary>
    Private Enum UseStr
        主用
        备用
        警告报警
        ''' <summary>
        ''' Each member's position is its index into UseStr_C, UseStr_TW and UseStr_E, so adding,
        ''' removing or reordering a member shifts the text of every later member in all three
        ''' tables. S1电压状态 here and S2电压状态 two lines below give the tooltips on PicLed1 and PicLed3.
        ''' </summary>
        S1电压状态
        S1合闸指示
        S2电压状态
        S2合闸指示
        市电
        交流油机
        直流油机
        ''' <summary>
        ''' VB identifiers cannot begin with a digit, so these two names carry a leading underscore;
        ''' the underscore is only part of the name and does not change the member's index.
        ''' </summary>
        _1号油机运行异常
        _2号油机运行异常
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
        S1合闸失败
        S1分闸失败
        S2合闸失败
        S2分闸失败
        S1负载过流跳闸
        S2负载过流跳闸
        强制分断故障报警
        S1发电机组故障
        S2发电机组故障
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
        S1开关合闸状态
        S2开关合闸状态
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
        ''' <summary>
        ''' S1合闸 is the caption of ButtonM1 and S1主用 the caption of Button14 in Linguister; all
        ''' three still hold index slots that must stay aligned with the tables.
        ''' </summary>
        S1合闸
        S1分闸
        S1主用
        报警复位
        发电机组开机
        发电机组停机
        发电机组1开机
        发电机组1停机
        发电机组2开机
        发电机组2停机
        ''' <summary>
        ''' S2合闸 is the caption of ButtonM2 and S2主用 the caption of Button18; the S2 members sit ten
        ''' places after their S1 counterparts, so keep both blocks in step when editing.
        ''' </summary>
        S2合闸
        S2分闸
        S2主用
        BPS1开关合闸状态
        BPS2开关合闸状态
        旁路S1合闸控制输出
        旁路S2合闸控制输出
        分闸
        主旁路开关选择
        自投自复
        自投不自复
        S1负载过流警告
        S2负载过流警告
        强制分断警告报警
        电池欠压警告
        电池过压警告
        同步失败警告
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
        电源检测异常警告
        合闸检测异常警告
        冗余通信失败警告
        控制器检测故障
        就地
    End Enum
#End Region

    ''' <summary>
    ''' Picks the table by Common.Language: simplified and traditional Chinese have their own
    ''' tables, and any other language value falls through to English. The enum member is used
    ''' directly as the index, so each table needs an entry at every member's position.
    ''' </summary>
    Private Function GetStr(ByVal _UseStr As UseStr) As String
        If Common.Language = Common._Language.简体中文 Then Return UseStr_C(_UseStr)
        If Common.Language = Common._Language.繁体中文 Then Return UseStr_TW(_UseStr)
        Return UseStr_E(_UseStr)
    End Function

#Region "Form事件--初始化窗体"
    ''' <summary>
    ''' Starts the timer and prepares the shared command state before the captions and controller
    ''' identity labels are filled. RMonitorConfig stays True until FormClosed clears it.
    ''' OnCommunicationSet is cleared and the times counter restarts at zero each time the form
    ''' opens.
    ''' </summary>
    Private Sub frmWatch860_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        Common.ComCmd.RMonitorConfig = True
        Common.ComCmd.OnCommunicationSet = False
        Common.ComCmd.times = 0
        Linguister()
        Label75.Text = Common.ContrMonitorName
        Label66.Text = Common.ContrMonitorSofVersion
        Label59.Text = Common.ContrMonitorSofVersionDate
        Label58.Text = Common.ContrMonitorHardVersion
        Label54.Text = Common.ContrMonitorHardVersionDate
        CheckBox1.Focus()
    End Sub

    ''' <summary>
    ''' Reverses Load: clears RMonitorConfig and stops Timer1, so no further ticks run for a form
    ''' that is closed.
    ''' </summary>
    Private Sub frmWatch860_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Common.ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Keeps keyboard focus on CheckBox1, as Load does, and off the remote-control buttons, where a
    ''' Space or Enter press would click a focused button and send a command.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        CheckBox1.Focus()
    End Sub
#End Region

#Region "TIP部分_事件"
    ''' <summary>
    ''' Both LEDs share this handler. sender is an Object, so sender.name and the SetToolTip call
    ''' are late-bound. A sender whose name matches neither LED would get an empty tooltip.
    ''' </summary>
    Private Sub PicLed_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicLed1.MouseEnter, PicLed3.MouseEnter
        Dim str As String = ""
        Select Case sender.name
            Case PicLed1.Name
                str = GetStr(UseStr.S1电压状态)
            Case PicLed3.Name
                str = GetStr(UseStr.S2电压状态)
        End Select
        ToolTip1.SetToolTip(sender, str)
    End Sub

    ''' <summary>
    ''' Hides the tooltip as soon as the pointer leaves either LED, rather than leaving it to the
    ''' tooltip's own timeout.
    ''' </summary>
    Private Sub PicLed_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicLed1.MouseLeave, PicLed3.MouseLeave
        ToolTip1.Hide(sender)
    End Sub
#End Region

#Region "多语言设置"
    ''' <summary>
    ''' Sets each caption from the enum tables through GetStr. The 13 output/no-output button pairs
    ''' get literal strings instead, because they have no enum member. The If/ElseIf/Else follows
    ''' GetStr: any language other than the two Chinese ones gets the English Y/N.
    ''' </summary>
    Private Sub Linguister()
        Button11.Text = GetStr(UseStr.手动)
        Button12.Text = GetStr(UseStr.自动)
        Button1.Text = GetStr(UseStr.就地)
        ButtonM1.Text = GetStr(UseStr.S1合闸)
        ButtonMO.Text = GetStr(UseStr.分闸)
        ButtonM2.Text = GetStr(UseStr.S2合闸)
        Button14.Text = GetStr(UseStr.S1主用)
        Button18.Text = GetStr(UseStr.S2主用)
        Button21.Text = GetStr(UseStr.报警复位)
        ButtonStart.Text = GetStr(UseStr.发电机组开机)
        ButtonStop.Text = GetStr(UseStr.发电机组停机)
        ButtonG1Start.Text = GetStr(UseStr.发电机组1开机)
        ButtonG1Stop.Text = GetStr(UseStr.发电机组1停机)
        ButtonG2Start.Text = GetStr(UseStr.发电机组2开机)
        ButtonG2Stop.Text = GetStr(UseStr.发电机组2停机)
        Label51.Text = GetStr(UseStr.备用)
        Label52.Text = GetStr(UseStr.主用)
        Label57.Text = GetStr(UseStr.警告报警)
        Label10.Text = GetStr(UseStr.故障报警)
        LabelIn1.Text = GetStr(UseStr.可编程输入口1)
        LabelIn2.Text = GetStr(UseStr.可编程输入口2)
        LabelIn3.Text = GetStr(UseStr.可编程输入口3)
        LabelIn4.Text = GetStr(UseStr.可编程输入口4)
        LabelIn5.Text = GetStr(UseStr.可编程输入口5)
        LabelIn6.Text = GetStr(UseStr.可编程输入口6)
        LabelIn7.Text = GetStr(UseStr.可编程输入口7)
        LabelIn8.Text = GetStr(UseStr.可编程输入口8)
        LabelIn9.Text = GetStr(UseStr.可编程输入口9)
        LabelIn10.Text = GetStr(UseStr.可编程输入口10)
        LabelIn11.Text = GetStr(UseStr.可编程输入口11)
        LabelIn12.Text = GetStr(UseStr.可编程输入口12)
        LabelOut1.Text = GetStr(UseStr.可编程输出口1)
        LabelOut2.Text = GetStr(UseStr.可编程输出口2)
        LabelOut3.Text = GetStr(UseStr.可编程输出口3)
        LabelOut4.Text = GetStr(UseStr.可编程输出口4)
        LabelOut5.Text = GetStr(UseStr.可编程输出口5)
        LabelOut6.Text = GetStr(UseStr.可编程输出口6)
        LabelOut7.Text = GetStr(UseStr.可编程输出口7)
        LabelOut8.Text = GetStr(UseStr.可编程输出口8)
        LabelOut9.Text = GetStr(UseStr.可编程输出口9)
        LabelOut10.Text = GetStr(UseStr.可编程输出口10)
        LabelOut11.Text = GetStr(UseStr.可编程输出口11)
        LabelOut12.Text = GetStr(UseStr.可编程输出口12)
        LabelOut13.Text = GetStr(UseStr.可编程输出口13)
        If Common.Language = Common._Language.简体中文 Then
            BtnA_1.Text = "输出" : BtnB_1.Text = "不输"
            BtnA_2.Text = "输出" : BtnB_2.Text = "不输"
            BtnA_3.Text = "输出" : BtnB_3.Text = "不输"
            BtnA_4.Text = "输出" : BtnB_4.Text = "不输"
            BtnA_5.Text = "输出" : BtnB_5.Text = "不输"
            BtnA_6.Text = "输出" : BtnB_6.Text = "不输"
            BtnA_7.Text = "输出" : BtnB_7.Text = "不输"
            BtnA_8.Text = "输出" : BtnB_8.Text = "不输"
            BtnA_9.Text = "输出" : BtnB_9.Text = "不输"
            BtnA_10.Text = "输出" : BtnB_10.Text = "不输"
            BtnA_11.Text = "输出" : BtnB_11.Text = "不输"
            BtnA_12.Text = "输出" : BtnB_12.Text = "不输"
            BtnA_13.Text = "输出" : BtnB_13.Text = "不输"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            BtnA_1.Text = "輸出" : BtnB_1.Text = "不輸"
            BtnA_2.Text = "輸出" : BtnB_2.Text = "不輸"
            BtnA_3.Text = "輸出" : BtnB_3.Text = "不輸"
            BtnA_4.Text = "輸出" : BtnB_4.Text = "不輸"
            BtnA_5.Text = "輸出" : BtnB_5.Text = "不輸"
            BtnA_6.Text = "輸出" : BtnB_6.Text = "不輸"
            BtnA_7.Text = "輸出" : BtnB_7.Text = "不輸"
            BtnA_8.Text = "輸出" : BtnB_8.Text = "不輸"
            BtnA_9.Text = "輸出" : BtnB_9.Text = "不輸"
            BtnA_10.Text = "輸出" : BtnB_10.Text = "不輸"
            BtnA_11.Text = "輸出" : BtnB_11.Text = "不輸"
            BtnA_12.Text = "輸出" : BtnB_12.Text = "不輸"
            BtnA_13.Text = "輸出" : BtnB_13.Text = "不輸"
        Else
            BtnA_1.Text = "Y" : BtnB_1.Text = "N"
            BtnA_2.Text = "Y" : BtnB_2.Text = "N"
            BtnA_3.Text = "Y" : BtnB_3.Text = "N"
            BtnA_4.Text = "Y" : BtnB_4.Text = "N"
            BtnA_5.Text = "Y" : BtnB_5.Text = "N"
            BtnA_6.Text = "Y" : BtnB_6.Text = "N"
            BtnA_7.Text = "Y" : BtnB_7.Text = "N"
            BtnA_8.Text = "Y" : BtnB_8.Text = "N"
            BtnA_9.Text = "Y" : BtnB_9.Text = "N"
            BtnA_10.Text = "Y" : BtnB_10.Text = "N"
            BtnA_11.Text = "Y" : BtnB_11.Text = "N"
            BtnA_12.Text = "Y" : BtnB_12.Text = "N"
            BtnA_13.Text = "Y" : BtnB_13.Text = "N"
        End If
    End Sub
#End Region

#Region "远程遥控"
    ''' <summary>
    ''' 遥控命令：命令号、参数，WorkNum = 8 使工作循环下一步（第 9 步）发送
    ''' </summary>
    Private Sub SendRemote(ByVal code As UInteger, ByVal flag As Short)
        ' Only one pending command exists. Code and flag go into single shared fields, so a second
        ' click before step 9 sends will overwrite the first, and only the later command goes out.
        ' WorkNum is set last, so both values are in place when the loop acts on the request.
        Common.RemoteContorlFlag = flag
        Common.ComCmd.RemoteControl = code
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' 输出口功能为 53（远端控制）时显示该口的输出/不输出按键
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As UInt16, ByVal btn1 As Button, ByVal btn2 As Button)
        ' Both buttons of a pair are always shown or hidden together; every code other than 53,
        ' including 0, hides them.
        If Index = 53 Then
            btn1.Visible = True
            btn2.Visible = True
        Else
            btn1.Visible = False
            btn2.Visible = False
        End If
    End Sub

    '输出口 n 输出 / 不输出：命令号 &HC + n
    Private Sub BtnA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_1.Click
        ' &HC is 12, so output 1 sends 13 and output 13 sends 25. The A and B buttons of one
        ' output send the same command number and differ only in the flag: 1 for output and 0 for
        ' no output.
        SendRemote(13, 1)
    End Sub
    Private Sub BtnB_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_1.Click
        SendRemote(13, 0)
    End Sub
    Private Sub BtnA_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_2.Click
        SendRemote(14, 1)
    End Sub
    Private Sub BtnB_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_2.Click
        SendRemote(14, 0)
    End Sub
    Private Sub BtnA_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_3.Click
        SendRemote(15, 1)
    End Sub
    Private Sub BtnB_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_3.Click
        SendRemote(15, 0)
    End Sub
    Private Sub BtnA_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_4.Click
        SendRemote(16, 1)
    End Sub
    Private Sub BtnB_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_4.Click
        SendRemote(16, 0)
    End Sub
    Private Sub BtnA_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_5.Click
        SendRemote(17, 1)
    End Sub
    Private Sub BtnB_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_5.Click
        SendRemote(17, 0)
    End Sub
    Private Sub BtnA_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_6.Click
        SendRemote(18, 1)
    End Sub
    Private Sub BtnB_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_6.Click
        SendRemote(18, 0)
    End Sub
    Private Sub BtnA_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_7.Click
        SendRemote(19, 1)
    End Sub
    Private Sub BtnB_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_7.Click
        SendRemote(19, 0)
    End Sub
    Private Sub BtnA_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_8.Click
        SendRemote(20, 1)
    End Sub
    Private Sub BtnB_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_8.Click
        SendRemote(20, 0)
    End Sub
    Private Sub BtnA_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_9.Click
        SendRemote(21, 1)
    End Sub
    Private Sub BtnB_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_9.Click
        SendRemote(21, 0)
    End Sub
    Private Sub BtnA_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_10.Click
        SendRemote(22, 1)
    End Sub
    Private Sub BtnB_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_10.Click
        SendRemote(22, 0)
    End Sub
    Private Sub BtnA_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_11.Click
        SendRemote(23, 1)
    End Sub
    Private Sub BtnB_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_11.Click
        SendRemote(23, 0)
    End Sub
    Private Sub BtnA_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_12.Click
        SendRemote(24, 1)
    End Sub
    Private Sub BtnB_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_12.Click
        SendRemote(24, 0)
    End Sub
    Private Sub BtnA_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_13.Click
        ' Last pair of the output block: 12 + 13 = 25, the highest number in that range.
        SendRemote(25, 1)
    End Sub
    Private Sub BtnB_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_13.Click
        SendRemote(25, 0)
    End Sub

    '手动 / 自动
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Manual and auto share command 5, and the flag selects the mode: 0 from Button11 and 1
        ' from Button12.
        SendRemote(5, 0)
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        SendRemote(5, 1)
    End Sub
    'S1主用 / S2主用
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Unlike manual/auto, S1 and S2 preferred use separate command numbers, 6 and 7, each sent
        ' with flag 1.
        SendRemote(6, 1)
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        SendRemote(7, 1)
    End Sub
    '报警复位
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' Alarm reset sends command 8 with flag 1.
        SendRemote(8, 1)
    End Sub
    '发电机组开机 / 停机
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        ' Start and stop send 9 and 10, the same numbers that ButtonG1Start and ButtonG1Stop send
        ' below, so these two buttons and the generator-1 buttons produce identical requests.
        SendRemote(9, 1)
    End Sub
    Private Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click
        SendRemote(10, 1)
    End Sub
    '发电机组1、2 开机 / 停机
    Private Sub ButtonG1Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG1Start.Click
        SendRemote(9, 1)
    End Sub
    Private Sub ButtonG1Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG1Stop.Click
        SendRemote(10, 1)
    End Sub
    Private Sub ButtonG2Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG2Start.Click
        ' Generator 2 uses the next two numbers, 11 to start and 12 to stop, just below the output
        ' block that begins at 13.
        SendRemote(11, 1)
    End Sub
    Private Sub ButtonG2Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG2Stop.Click
        SendRemote(12, 1)
    End Sub
    'S1合闸 / S2合闸 / 分闸
    Private Sub ButtonM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonM1.Click
        ' The breaker commands sit outside the sequential blocks: 35 for S1 close, 36 for S2 close
        ' and 31 for open, all with flag 1. Check a new number here against all the others,
        ' because it cannot be derived from a pattern.
        SendRemote(35, 1)
    End Sub
    Private Sub ButtonM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonM2.Click
        SendRemote(36, 1)
    End Sub
    Private Sub ButtonMO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMO.Click
        SendRemote(31, 1)
    End Sub
#End Region
End Class
