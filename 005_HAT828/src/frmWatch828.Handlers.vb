Imports HAT828.Define_828

''' <summary>
''' 实时监控窗口：启动/停止实时读取，多语言，遥控按钮（命令由工作循环第 9 步发送）
''' </summary>
Partial Public Class frmWatch828
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' UseStr_C / UseStr_TW / UseStr_E 的下标
    ''' </summary>
    Friend Enum UseStr
        主用 = 0
        备用 = 1
        警告报警 = 2
        可编程输入口1 = 27
        可编程输入口2
        可编程输入口3
        可编程输入口4
        可编程输入口5
        可编程输入口6
        可编程输入口7
        可编程输入口8
        可编程输入口9
        故障报警 = 37
        电池欠压警告 = 41
        电池过压警告 = 42
        同步失败警告 = 43
        S1合闸失败 = 44
        S2合闸失败 = 46
        S1发电机组故障 = 51
        S2发电机组故障 = 52
        同步失败故障 = 55
        MS1开关合闸状态 = 56
        MS2开关合闸状态 = 57
        可编程输出口1 = 58
        可编程输出口2
        可编程输出口3
        可编程输出口4
        可编程输出口5
        可编程输出口6
        可编程输出口7
        可编程输出口8
        可编程输出口9
        可编程输出口10
        ' 输出口 11、12 为 S1、S2 合闸控制输出
        可编程输出口11 = 68
        可编程输出口12 = 69
        手动 = 72
        自动 = 73
        S1合闸 = 74
        S1主用 = 76
        报警复位 = 77
        发电机组1开机 = 78
        发电机组1待机
        发电机组2开机 = 80
        发电机组2待机
        S2合闸 = 82
        S2主用 = 84
        分闸 = 90
        自投自复 = 92
        自投不自复 = 93
    End Enum

    ''' <summary>
    ''' The enum value is used directly as the array index, so UseStr.手动 reads element 72 of the
    ''' chosen table. Any language other than the two Chinese ones falls back to the English table.
    ''' </summary>
    Private Function GetStr(ByVal _UseStr As UseStr) As String
        If Common.Language = _Language.简体中文 Then Return UseStr_C(_UseStr)
        If Common.Language = _Language.繁体中文 Then Return UseStr_TW(_UseStr)
        Return UseStr_E(_UseStr)
    End Function

    ''' <summary>
    ''' Timer1 and ComCmd.RMonitorConfig are switched on here and off again in FormClosed, so the
    ''' two bracket the form's lifetime. Linguister runs before the version labels are filled, and
    ''' those labels come straight from the ContrMonitor fields without translation.
    ''' </summary>
    Private Sub frmWatch828_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        ComCmd.times = 0
        Linguister()

        Label75.Text = ContrMonitorName
        Label66.Text = ContrMonitorSofVersion
        Label59.Text = ContrMonitorSofVersionDate
        Label58.Text = ContrMonitorHardVersion
        Label54.Text = ContrMonitorHardVersionDate
    End Sub

    ''' <summary>
    ''' Only Timer1 and RMonitorConfig are undone here. OnCommunicationSet and times keep the values
    ''' that Load gave them.
    ''' </summary>
    Private Sub frmWatch828_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        ComCmd.RMonitorConfig = False
    End Sub

    ''' <summary>
    ''' Most captions come from GetStr. The two G0 buttons instead take entries 8 and 11 of the
    ''' 动作_Info tables through GetDisplayStr.
    ''' </summary>
    Private Sub Linguister()
        Button11.Text = GetStr(UseStr.手动)
        Button12.Text = GetStr(UseStr.自动)
        Button14.Text = GetStr(UseStr.S1主用)
        Button18.Text = GetStr(UseStr.S2主用)
        Button21.Text = GetStr(UseStr.报警复位)
        ButtonG0Start.Text = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, 8)
        ButtonG0Stop.Text = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, 11)
        ButtonG1Start.Text = GetStr(UseStr.发电机组1开机)
        ButtonG1Stop.Text = GetStr(UseStr.发电机组1待机)
        ButtonG2Start.Text = GetStr(UseStr.发电机组2开机)
        ButtonG2Stop.Text = GetStr(UseStr.发电机组2待机)
        ButtonM1.Text = GetStr(UseStr.S1合闸)
        ButtonM2.Text = GetStr(UseStr.S2合闸)
        ButtonMO.Text = GetStr(UseStr.分闸)
        Label51.Text = GetStr(UseStr.备用)
        Label52.Text = GetStr(UseStr.主用)
        Label57.Text = GetStr(UseStr.警告报警)
        Label10.Text = GetStr(UseStr.故障报警)
        ' Indexes 68 and 69 are the output-port strings that the enum notes as the S1 and S2
        ' closing outputs.
        LabelOut11.Text = GetStr(UseStr.可编程输出口11)
        LabelOut12.Text = GetStr(UseStr.可编程输出口12)
    End Sub

    ''' <summary>
    ''' 输出口功能为"53 远端控制"时显示该口的输出/不输出按钮
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As UInt16, ByVal btn1 As Button, ByVal btn2 As Button)
        ' Both buttons are always shown or hidden together. Any function index other than 53 hides
        ' them.
        If Index = 53 Then
            btn1.Visible = True
            btn2.Visible = True
        Else
            btn1.Visible = False
            btn2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' 遥控：命令号、标志，WorkNum = 8 使工作循环下一步（第 9 步）发送
    ''' </summary>
    Private Sub SendRemote(ByVal code As UInteger, ByVal flag As Short)
        ' All three values are shared with the work loop. The flag and code are stored before
        ' WorkNum, so both are in place when step 9 sends them. A second click before that send
        ' overwrites the pending code and flag, and only the last one goes out.
        RemoteContorlFlag = flag
        ComCmd.RemoteControl = code
        WorkNum = 8
    End Sub

    ' 输出口 n 输出/不输出：命令号 &HC + n
    Private Sub BtnA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_1.Click, BtnA_2.Click, BtnA_3.Click, BtnA_4.Click, BtnA_5.Click, BtnA_6.Click, BtnA_7.Click, BtnA_8.Click, BtnA_9.Click, BtnA_10.Click
        ' Substring(5) drops the five-character "BtnA_" prefix and keeps the port number. For
        ' example, BtnA_3 gives "3" and command &HC + 3 = 15, and BtnA_10 gives 22. Flag 1 means
        ' output.
        SendRemote(&HC + CUInt(CType(sender, Button).Name.Substring(5)), 1)
    End Sub

    Private Sub BtnB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_1.Click, BtnB_2.Click, BtnB_3.Click, BtnB_4.Click, BtnB_5.Click, BtnB_6.Click, BtnB_7.Click, BtnB_8.Click, BtnB_9.Click, BtnB_10.Click
        ' This uses the same command numbers as BtnA ("BtnB_" is also five characters), but flag 0
        ' means no output.
        SendRemote(&HC + CUInt(CType(sender, Button).Name.Substring(5)), 0)
    End Sub

    ' 手动 / 自动
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Manual and automatic share command 5, and the flag tells them apart: 0 is manual and 1
        ' is automatic.
        SendRemote(5, 0)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        SendRemote(5, 1)
    End Sub

    ' S1主用 / S2主用
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' S1 main and S2 main are separate commands, 6 and 7, and both use flag 1.
        SendRemote(6, 1)
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        SendRemote(7, 1)
    End Sub

    ' 报警复位
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' Alarm reset is command 8.
        SendRemote(8, 1)
    End Sub

    ' 发电机组开机 / 停机
    Private Sub ButtonG0Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG0Start.Click
        ' Command 9 with flag 1 is the same command that ButtonG1Start sends.
        SendRemote(9, 1)
    End Sub

    ''' <summary>
    ''' Command 10 is the same command that ButtonG1Stop sends.
    ''' </summary>
    Private Sub ButtonG0Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG0Stop.Click
        SendRemote(10, 1)
    End Sub

    ' 发电机组1 开机 / 停机
    Private Sub ButtonG1Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG1Start.Click
        SendRemote(9, 1)
    End Sub

    Private Sub ButtonG1Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG1Stop.Click
        SendRemote(10, 1)
    End Sub

    ' 发电机组2 开机 / 停机
    Private Sub ButtonG2Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG2Start.Click
        ' Generator set 2 uses commands 11 and 12, one above the set 1 pair.
        SendRemote(11, 1)
    End Sub

    Private Sub ButtonG2Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG2Stop.Click
        SendRemote(12, 1)
    End Sub

    ' S1合闸 / S2合闸 / 分闸
    Private Sub ButtonM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonM1.Click
        ' S1 close, S2 close and open are commands 35, 36 and 31. Each uses flag 1.
        SendRemote(35, 1)
    End Sub

    Private Sub ButtonM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonM2.Click
        SendRemote(36, 1)
    End Sub

    Private Sub ButtonMO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMO.Click
        SendRemote(31, 1)
    End Sub
End Class
