Imports NorleNix
Imports NorleNix.Common

Partial Public Class frmWatch861
    Inherits System.Windows.Forms.Form

#Region "开关量枚举"
    ''' <summary>
    ''' UseStr_C / UseStr_TW / UseStr_E 的下标，按数组顺序从0开始
    ''' </summary>
    Private Enum UseStr
        主用  ' 0
        备用
        警告报警
        ''' <summary>
        ''' Enum members count up from 0 without explicit values, so 主用 is 0 and S1电压状态 is 3. The
        ''' index comments mark every tenth member, and the tooltip handler below reads this member
        ''' and S2电压状态 (5).
        ''' </summary>
        S1电压状态
        S1合闸指示
        S2电压状态
        S2合闸指示
        市电
        交流油机
        直流油机
        油机1运行异常  ' 10
        油机2运行异常
        开关转换失败
        开关量1严重故障输入
        开关量2严重故障输入
        开关量3严重故障输入
        一路电压不平衡
        一路电压异常
        二路电压不平衡
        二路电压异常
        油机1故障  ' 20
        油机2故障
        油机1停机失败
        油机2停机失败
        开关量1告警输入
        开关量2告警输入
        开关量3告警输入
        可编程输入口1
        可编程输入口2
        可编程输入口3
        可编程输入口4  ' 30
        可编程输入口5
        可编程输入口6
        可编程输入口7
        可编程输入口8
        可编程输入口9
        可编程输入口10
        可编程输入口11
        可编程输入口12
        开关脱扣
        故障报警  ' 40
        S1合闸失败
        S1分闸失败
        S2合闸失败
        S2分闸失败
        S1负载过流跳闸
        S2负载过流跳闸
        强制分断故障报警
        S1发电机组故障
        S2发电机组故障
        S1开关脱扣报警  ' 50
        同步失败故障
        S1负载端无电
        S2负载端无电
        S2开关脱扣报警
        输入1通信失败故障
        输入2通信失败故障
        输入3通信失败故障
        输入4通信失败故障
        输入5通信失败故障
        输入6通信失败故障  ' 60
        输出1通信失败故障
        输出2通信失败故障
        输出3通信失败故障
        负载开关投切失败故障
        接地故障
        QTIE合闸失败
        QTIE分闸失败
        QTIE开关脱扣报警
        S1开关合闸状态
        S2开关合闸状态  ' 70
        可编程输出口1
        可编程输出口2
        可编程输出口3
        可编程输出口4
        可编程输出口5
        可编程输出口6
        可编程输出口7
        可编程输出口8
        可编程输出口9
        可编程输出口10  ' 80
        可编程输出口11
        可编程输出口12
        可编程输出口13
        ''' <summary>
        ''' LO输出 is 84 and NO输出 is 85, directly after the thirteen 可编程输出口 members at 71 to 83.
        ''' </summary>
        LO输出
        NO输出
        手动
        自动
        ''' <summary>
        ''' S1合闸 is 88. Linguister labels ButtonM1 with it, and labels ButtonMO with 分闸 (105).
        ''' </summary>
        S1合闸
        S1分闸
        S1主用  ' 90
        报警复位
        发电机组开机
        发电机组停机
        发电机组1开机
        发电机组1停机
        发电机组2开机
        发电机组2停机
        S2合闸
        S2分闸
        S2主用  ' 100
        BPS1开关合闸状态
        BPS2开关合闸状态
        旁路S1合闸控制输出
        旁路S2合闸控制输出
        分闸
        主旁路开关选择
        自投自复
        自投不自复
        S1负载过流警告
        S2负载过流警告  ' 110
        强制分断警告报警
        电池欠压警告
        电池过压警告
        同步失败警告
        温度传感器开路警告
        S1PT断线
        S2PT断线
        输入1通信失败警告
        输入2通信失败警告
        输入3通信失败警告  ' 120
        输入4通信失败警告
        输入5通信失败警告
        输入6通信失败警告
        输出1通信失败警告
        输出2通信失败警告
        输出3通信失败警告
        负载开关投切失败警告
        接地故障警告
        负载开关脱扣报警
        综保1通信失败警告  ' 130
        综保2通信失败警告
        开关并联报警
        过载警报
        ''' <summary>
        ''' The last three members, QS1接地_过流故障, QS2接地_过流故障 and 发电机组故障, take 134, 135 and 136, so
        ''' every UseStr array needs at least 137 entries for GetStr to reach them.
        ''' </summary>
        QS1接地_过流故障
        QS2接地_过流故障
        发电机组故障
    End Enum
#End Region

    ''' <summary>
    ''' GetStr takes an enum member's numeric value and uses it as the index into the
    ''' language-specific table, so the enum order and each UseStr array's order must stay in step.
    ''' </summary>
    Private Function GetStr(ByVal _UseStr As UseStr) As String
        If Common.Language = _Language.简体中文 Then Return UseStr_C(_UseStr)
        If Common.Language = _Language.繁体中文 Then Return UseStr_TW(_UseStr)
        ' Any Language value other than the two Chinese ones falls through to the English table.
        Return UseStr_E(_UseStr)
    End Function

#Region "Form事件--初始化窗体"
    Private Sub frmWatch861_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing RMonitorConfig on close undoes the True set in Load, so the flag stays set only
        ' while this monitor form is open.
        ComCmd.RMonitorConfig = False
    End Sub

    Private Sub frmWatch861_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        ComCmd.RMonitorConfig = True
        ' OnCommunicationSet is cleared and the times counter zeroed on every load, so a count
        ' left from an earlier visit to this form does not carry over.
        ComCmd.OnCommunicationSet = False
        ComCmd.times = 0
        ' Linguister sets the fixed captions first; the five labels below then copy the controller
        ' name, versions and dates from shared values.
        Linguister()
        Label75.Text = ContrMonitorName
        Label66.Text = ContrMonitorSofVersion
        Label59.Text = ContrMonitorSofVersionDate
        Label58.Text = ContrMonitorHardVersion
        Label54.Text = ContrMonitorHardVersionDate
        ' Focus goes to CheckBox1 rather than to one of the command buttons; Panel1_MouseEnter
        ' repeats this later.
        CheckBox1.Focus()
    End Sub
#End Region

#Region "多语言设置"
    Private Sub Linguister()
        ' Button captions come from GetStr, so their language follows Common.Language. Button11
        ' and Button12 show 手动 and 自动, and both send remote code 5, with flags 0 and 1.
        Button11.Text = GetStr(UseStr.手动)
        Button12.Text = GetStr(UseStr.自动)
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
        Label57.Text = GetStr(UseStr.警告报警)
        Label10.Text = GetStr(UseStr.故障报警)
        Label51.Text = GetStr(UseStr.备用)
        Label52.Text = GetStr(UseStr.主用)

        ' outA and outB hold the captions for the 13 output-on and 13 output-off buttons. Each
        ' language branch sets them, and one loop per group applies them after the If.
        Dim outA As String, outB As String
        ' Each branch sets the same controls. The S1 items use Label1 to Label8, and the matching
        ' S2 items use Label56, 55, 16, 15, 14, 13, 12 and 11 in the same order.
        If Language = _Language.简体中文 Then
            GroupBox2.Text = "S1" : GroupBox1.Text = "S2"
            Label1.Text = "电压过高" : Label56.Text = "电压过高"
            Label2.Text = "电压欠压" : Label55.Text = "电压欠压"
            Label3.Text = "缺相" : Label16.Text = "缺相"
            Label4.Text = "逆相序" : Label15.Text = "逆相序"
            Label5.Text = "过频" : Label14.Text = "过频"
            Label6.Text = "欠频" : Label13.Text = "欠频"
            Label7.Text = "合闸失败" : Label12.Text = "合闸失败"
            Label8.Text = "分闸失败" : Label11.Text = "分闸失败"
            GroupBox10.Text = "状态"
            GroupBox3.Text = "输入口"
            GroupBox7.Text = "输出口"
            GroupBox4.Text = "控制器时间"
            GroupBox9.Text = "版本信息"
            Label76.Text = "产品型号："
            Label77.Text = "软件版本："
            Label20.Text = "软件发布日期："
            Label53.Text = "硬件版本："
            Label9.Text = "硬件发布日期："
            GroupBox8.Text = "报警"
            Label41.Text = "就地模式"
            outA = "输出" : outB = "不输出"
        ElseIf Language = _Language.繁体中文 Then
            GroupBox2.Text = "S1" : GroupBox1.Text = "S2"
            Label1.Text = "電壓過高" : Label56.Text = "電壓過高"
            Label2.Text = "電壓欠壓" : Label55.Text = "電壓欠壓"
            Label3.Text = "缺相" : Label16.Text = "缺相"
            Label4.Text = "逆相序" : Label15.Text = "逆相序"
            Label5.Text = "過頻" : Label14.Text = "過頻"
            Label6.Text = "欠頻" : Label13.Text = "欠頻"
            Label7.Text = "合閘失敗" : Label12.Text = "合閘失敗"
            Label8.Text = "分閘失敗" : Label11.Text = "分閘失敗"
            GroupBox10.Text = "狀態"
            GroupBox3.Text = "輸入口"
            GroupBox7.Text = "輸出口"
            GroupBox4.Text = "控制器時間"
            GroupBox9.Text = "版本信息"
            Label76.Text = "産品型號："
            Label77.Text = "軟件版本："
            Label20.Text = "軟件發布日期："
            Label53.Text = "硬件版本："
            Label9.Text = "硬件發布日期："
            GroupBox8.Text = "報警"
            Label41.Text = "就地模式"
            outA = "輸出" : outB = "不輸出"
        Else
            GroupBox2.Text = "S1" : GroupBox1.Text = "S2"
            Label1.Text = "Over Volt" : Label56.Text = "Over Volt"
            Label2.Text = "Under Volt" : Label55.Text = "Under Volt"
            Label3.Text = "Loss of Phase" : Label16.Text = "Loss of Phase"
            Label4.Text = "Phase SeqWrong" : Label15.Text = "Phase SeqWrong"
            Label5.Text = "Over Freq" : Label14.Text = "Over Freq"
            Label6.Text = "Under Freq" : Label13.Text = "Under Freq"
            Label7.Text = "Fail to Close" : Label12.Text = "Fail to Close"
            Label8.Text = "Open Failure" : Label11.Text = "Open Failure"
            GroupBox10.Text = "Status"
            GroupBox3.Text = "Inputs"
            GroupBox7.Text = "Outputs"
            GroupBox4.Text = "Module Date and Time"
            GroupBox9.Text = "Version Information"
            Label76.Text = "Module Name:"
            Label77.Text = "Software Version:"
            Label20.Text = "Software Issue Date:"
            Label53.Text = "Hardware Version:"
            Label9.Text = "Hardware Issue Date:"
            GroupBox8.Text = "Alarms"
            Label41.Text = "Local Mode"
            ' In English the output buttons read simply Y and N.
            outA = "Y" : outB = "N"
        End If
        ' These arrays list BtnA_1 to BtnA_13 and BtnB_1 to BtnB_13, the same controls whose name
        ' suffix the click handlers parse into a port number.
        For Each b In New Button() {BtnA_1, BtnA_2, BtnA_3, BtnA_4, BtnA_5, BtnA_6, BtnA_7, BtnA_8, BtnA_9, BtnA_10, BtnA_11, BtnA_12, BtnA_13}
            b.Text = outA
        Next
        For Each b In New Button() {BtnB_1, BtnB_2, BtnB_3, BtnB_4, BtnB_5, BtnB_6, BtnB_7, BtnB_8, BtnB_9, BtnB_10, BtnB_11, BtnB_12, BtnB_13}
            b.Text = outB
        Next
    End Sub
#End Region

#Region "TIP部分_事件"
    ''' <summary>
    ''' This handler serves PicLed1 and PicLed3. sender.name is resolved late-bound, and any other
    ''' sender gets an empty tooltip.
    ''' </summary>
    Private Sub PicLed2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicLed1.MouseEnter, PicLed3.MouseEnter
        Dim ToolTipText As String = ""
        Select Case sender.name
            Case PicLed1.Name
                ToolTipText = GetStr(UseStr.S1电压状态)
            Case PicLed3.Name
                ToolTipText = GetStr(UseStr.S2电压状态)
        End Select
        ToolTip1.SetToolTip(sender, ToolTipText)
    End Sub

    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        ' Moving focus to CheckBox1 when the pointer enters Panel1 repeats the focus step from
        ' Load.
        CheckBox1.Focus()
    End Sub
#End Region

#Region "远程遥控"
    ''' <summary>
    ''' 遥控命令：ComCmd.RemoteControl 为线圈序号（Addr_Fun_05 + RemoteControl - 1），
    ''' RemoteContorlFlag 1 写 &amp;HFF00、0 写 0；WorkNum = 8 使工作循环下一步（第9步）发送
    ''' </summary>
    Private Sub SendRemote(ByVal code As UInteger, ByVal flag As Short)
        ' The flag and code are written before WorkNum, in the same order frmConfirm uses for its
        ' OK, Cancel and timeout paths.
        RemoteContorlFlag = flag
        ComCmd.RemoteControl = code
        WorkNum = 8
    End Sub

    ''' <summary>
    ''' 输出口 n 的遥控按钮对只在其功能为“53 远端控制”时显示
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As UInt16, ByVal btn1 As Button, ByVal btn2 As Button)
        ' Index is the function number of an output port. Only 53 shows the port's pair of remote
        ' buttons; any other value hides both.
        If Index = 53 Then
            btn1.Visible = True
            btn2.Visible = True
        Else
            btn1.Visible = False
            btn2.Visible = False
        End If
    End Sub

    '输出口1-13：输出（A）/不输出（B），命令 12 + n
    Private Sub BtnA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_1.Click, BtnA_2.Click, BtnA_3.Click, BtnA_4.Click, BtnA_5.Click, BtnA_6.Click, BtnA_7.Click, BtnA_8.Click, BtnA_9.Click, BtnA_10.Click, BtnA_11.Click, BtnA_12.Click, BtnA_13.Click
        ' The name suffix after the five characters "BtnA_" is the port number, so BtnA_7 gives 12
        ' + 7 = 19 and BtnA_13 gives 25. Codes 13 to 25 follow directly after ButtonG2Stop's 12,
        ' and a button renamed without a numeric suffix makes CUInt throw.
        SendRemote(12 + CUInt(CType(sender, Button).Name.Substring(5)), 1)
    End Sub

    Private Sub BtnB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_1.Click, BtnB_2.Click, BtnB_3.Click, BtnB_4.Click, BtnB_5.Click, BtnB_6.Click, BtnB_7.Click, BtnB_8.Click, BtnB_9.Click, BtnB_10.Click, BtnB_11.Click, BtnB_12.Click, BtnB_13.Click
        ' Each B button sends the same code as the A button for the same port, but with flag 0, so
        ' BtnB_7 sends 19 with flag 0.
        SendRemote(12 + CUInt(CType(sender, Button).Name.Substring(5)), 0)
    End Sub

    ' //S1合闸
    Private Sub ButtonM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonM1.Click
        ' Codes 1, 2 and 3 close S1, open, and close S2, each with flag 1; no handler on this form
        ' sends code 4.
        SendRemote(1, 1)
    End Sub

    ' //分闸
    Private Sub ButtonMO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMO.Click
        SendRemote(2, 1)
    End Sub

    ' //S2合闸
    Private Sub ButtonM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonM2.Click
        SendRemote(3, 1)
    End Sub

    ' //强制手动
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Manual and auto share code 5 and differ only in the flag: 0 for manual, 1 for auto.
        SendRemote(5, 0)
    End Sub

    ' //强制自动
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        SendRemote(5, 1)
    End Sub

    '//S1主用
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        SendRemote(6, 1)
    End Sub

    '//S2主用
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        SendRemote(7, 1)
    End Sub

    ' //报警复位
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        SendRemote(8, 1)
    End Sub

    '//发电机组开机 / 停机（S1 发电机组的命令）
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click, ButtonG1Start.Click
        ' ButtonStart and ButtonG1Start both send 9, and ButtonStop and ButtonG1Stop both send 10,
        ' so the generic and generator-1 buttons issue identical commands.
        SendRemote(9, 1)
    End Sub

    Private Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click, ButtonG1Stop.Click
        SendRemote(10, 1)
    End Sub

    Private Sub ButtonG2Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG2Start.Click
        ' Generator 2 uses codes 11 and 12.
        SendRemote(11, 1)
    End Sub

    Private Sub ButtonG2Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG2Stop.Click
        SendRemote(12, 1)
    End Sub
#End Region

#Region "手动开关面板"
    ''' <summary>
    ''' 开关转换命令：000 为 31，101/110/011/100/001 为 32-36
    ''' </summary>
    Private Sub PictureBox62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox62.Click
        ' These six picture boxes send codes 31 to 36. PictureBox62 to PictureBox66 send 32 to 36
        ' in order, and PictureBox67, the last handler, sends 31.
        SendRemote(32, 1)
    End Sub

    Private Sub PictureBox63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox63.Click
        SendRemote(33, 1)
    End Sub

    Private Sub PictureBox64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox64.Click
        SendRemote(34, 1)
    End Sub

    Private Sub PictureBox65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox65.Click
        SendRemote(35, 1)
    End Sub

    Private Sub PictureBox66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox66.Click
        SendRemote(36, 1)
    End Sub

    Private Sub PictureBox67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox67.Click
        SendRemote(31, 1)
    End Sub
#End Region
End Class
