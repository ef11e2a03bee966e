' Drives a monitoring form for a two-source switching controller: it localizes the form, fills the
' version labels and turns button clicks into remote-control requests. On load it resets the
' indicator picture box tags, enables Timer1, sets the shared ComCmd flags and applies the
' language text. FormClosed clears ComCmd.RMonitorConfig, which is the counterpart of setting it
' in Load. The remote-control click handlers send nothing themselves. They only write
' RemoteContorlFlag, ComCmd.RemoteControl and WorkNum, so each click overwrites the values left by
' the one before. GetStr chooses the text table for the current language, and Linguister uses it
' together with hard-coded strings for each language.
Imports NorleNix
Imports NorleNix.Resources

Partial Public Class frmWatch820
    Inherits System.Windows.Forms.Form

#Region "TIP部分_事件"

    ''' <summary>
    ''' One handler serves both PicLed1 and PicLed3, whatever its name says. It picks the tooltip
    ''' text by comparing the sender's Name, and any other sender would get an empty tooltip.
    ''' </summary>
    Private Sub PicLed2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicLed1.MouseEnter, PicLed3.MouseEnter
        Dim ToolTipText As String = ""

        ' sender is typed Object, so .name is resolved late, at run time, and this only compiles
        ' with Option Strict Off.
        Select Case sender.name
            Case PicLed1.Name
                ToolTipText = GetStr(UseStr.一路电压正常)
            Case PicLed3.Name
                ToolTipText = GetStr(UseStr.二路电压正常)
        End Select

        ' The tooltip is set again on every mouse enter, so the text always follows the language
        ' GetStr resolves at that moment.
        ToolTip1.SetToolTip(sender, ToolTipText)
    End Sub

    ''' <summary>
    ''' Hides the tooltip for the same two LEDs whose enter event sets it.
    ''' </summary>
    Private Sub PicLed4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicLed1.MouseLeave, PicLed3.MouseLeave
        ToolTip1.Hide(sender)
    End Sub
#End Region

#Region "Form事件--初始化窗体"


    ''' <summary>
    ''' Undoes the RMonitorConfig = True set in Load, so the flag is True only while this form is
    ''' open.
    ''' </summary>
    Private Sub frmWatch820_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
    End Sub

    ''' <summary>
    ''' Load order matters: indicator tags are reset, the communication flags are armed, the text is
    ''' localized, and then the version fields are copied into their labels.
    ''' </summary>
    Private Sub frmWatch820_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each of the 9 programmable inputs, the 2 switch-state inputs and the 13 outputs starts
        ' with a Boolean False Tag. Any later read of Tag therefore sees False rather than
        ' Nothing.
        PictureBoxIn1.Tag = False
        PictureBoxIn2.Tag = False
        PictureBoxIn3.Tag = False
        PictureBoxIn4.Tag = False
        PictureBoxIn5.Tag = False
        PictureBoxIn6.Tag = False
        PictureBoxIn7.Tag = False
        PictureBoxIn8.Tag = False
        PictureBoxIn9.Tag = False
        PictureBoxInS1.Tag = False
        PictureBoxInS2.Tag = False
        PictureBoxOut1.Tag = False
        PictureBoxOut2.Tag = False
        PictureBoxOut3.Tag = False
        PictureBoxOut4.Tag = False
        PictureBoxOut5.Tag = False
        PictureBoxOut6.Tag = False
        PictureBoxOut7.Tag = False
        PictureBoxOut8.Tag = False
        PictureBoxOut9.Tag = False
        PictureBoxOut10.Tag = False
        PictureBoxOut11.Tag = False
        PictureBoxOut12.Tag = False
        PictureBoxOut13.Tag = False

        ' Timer1 is enabled before the flags below are set.
        Timer1.Enabled = True
        ' Marks remote monitoring as active, clears OnCommunicationSet and resets the ComCmd.times
        ' counter to 0 for this session.
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        ComCmd.times = 0
        ' Localization runs before the version labels are filled. Those labels take the
        ' ContrMonitor* values unchanged and are not touched by Linguister.
        Linguister()

        Label75.Text = ContrMonitorName
        Label66.Text = ContrMonitorSofVersion
        Label59.Text = ContrMonitorSofVersionDate
        Label58.Text = ContrMonitorHardVersion
        Label54.Text = ContrMonitorHardVersionDate
        ' Parks focus on CheckBox1, the same target Panel1's MouseEnter uses.
        CheckBox1.Focus()
    End Sub
#End Region

#Region "多语言设置"
    ''' <summary>
    ''' Button captions come from GetStr in every language, and most labels get literal strings
    ''' inside the per-language branch. Some labels (the S1/S2 switch inputs, the outputs and the
    ''' alarm headers) also use GetStr, so the same calls repeat in all three branches.
    ''' </summary>
    Private Sub Linguister()
        Button11.Text = GetStr(UseStr.手动)
        Button12.Text = GetStr(UseStr.自动)
        ButtonM1.Text = GetStr(UseStr.S1合闸)
        ButtonMO.Text = GetStr(UseStr.分闸)
        ButtonM2.Text = GetStr(UseStr.S2合闸)
        Button14.Text = GetStr(UseStr.S1主用)
        Button21.Text = GetStr(UseStr.报警复位)
        ButtonG1Start.Text = GetStr(UseStr.发电机组1开机)
        ButtonG1Stop.Text = GetStr(UseStr.发电机组1停机)
        ButtonG2Start.Text = GetStr(UseStr.发电机组2开机)
        ButtonG2Stop.Text = GetStr(UseStr.发电机组2停机)
        Button18.Text = GetStr(UseStr.S2主用)


        ' Anything other than Simplified or Traditional Chinese falls through to the English
        ' branch.
        If Language = _Language.简体中文 Then
            Label18.Text = "负载1"
            Label25.Text = "负载2"
            Label51.Text = "备用"
            Label52.Text = "主用"
            GroupBox2.Text = "第一路"
            Label1.Text = "电压过高"
            Label2.Text = "电压欠压"
            Label3.Text = "缺相"
            Label4.Text = "逆相序"
            Label5.Text = "过频"
            Label6.Text = "欠频"
            Label7.Text = "合闸失败"
            Label8.Text = "分闸失败"
            Label43.Text = "逆功率"

            GroupBox1.Text = "第二路"
            Label56.Text = "电压过高"
            Label55.Text = "电压欠压"
            Label16.Text = "缺相"
            Label15.Text = "逆相序"
            Label14.Text = "过频"
            Label13.Text = "欠频"
            Label12.Text = "合闸失败"
            Label11.Text = "分闸失败"
            Label44.Text = "逆功率"


            GroupBox10.Text = "状态"
            ' The status labels read fixed elements of the ParaSet_821SI arrays: index 2 for S1
            ' and S2, index 8 for the generator. Each array must have at least 3 or 9 elements, or
            ' an IndexOutOfRangeException is raised.
            lbl_Status_S1.Text = ParaSet_821SI.Status_S1_C(2)
            lbl_Status_S2.Text = ParaSet_821SI.Status_S2_C(2)
            lbl_Status_Gen.Text = ParaSet_821SI.Status_Gen_C(8)
            lbl_Status_ATS.Text = "开关状态"

            GroupBox3.Text = "输入口"
            LabelIn1.Text = "可编程输入口1"
            LabelIn2.Text = "可编程输入口2"
            LabelIn3.Text = "可编程输入口3"
            LabelIn4.Text = "可编程输入口4"
            LabelIn5.Text = "可编程输入口5"
            LabelIn6.Text = "可编程输入口6"
            LabelIn7.Text = "可编程输入口7"
            LabelIn8.Text = "可编程输入口8"
            LabelIn9.Text = "可编程输入口9"
            ' These GetStr calls are the same in every branch, because GetStr picks the table by
            ' language on its own.
            LabelInS1.Text = GetStr(UseStr.MS1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.MS2开关合闸状态)
            GroupBox7.Text = "输出口"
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
            GroupBox4.Text = "控制器时间"
            GroupBox9.Text = "版本信息"
            Label76.Text = "产品型号："

            Label77.Text = "软件版本："
            Label20.Text = "软件发布日期："
            Label53.Text = "硬件版本："
            Label9.Text = "硬件发布日期："
            GroupBox8.Text = "报警"
            Label57.Text = GetStr(UseStr.警告报警)
            Label10.Text = GetStr(UseStr.故障报警)

            Label23.Text = "就地模式"
            Label41.Text = "合环模式"
            Label42.Text = "远控模式"

            Label33.Text = "S1负荷智能卸载"
            Label34.Text = "S1负荷恢复带载"
            Label35.Text = "S2负荷智能卸载"
            Label36.Text = "S2负荷恢复带载"

            ' BtnA_n is the output button and BtnB_n the no-output button for the same remote
            ' output n. In English they are shortened to Y and N.
            BtnA_1.Text = "输出"
            BtnA_2.Text = "输出"
            BtnA_3.Text = "输出"
            BtnA_4.Text = "输出"
            BtnA_5.Text = "输出"
            BtnA_6.Text = "输出"
            BtnA_7.Text = "输出"
            BtnA_8.Text = "输出"
            BtnA_9.Text = "输出"
            BtnA_10.Text = "输出"
            BtnA_11.Text = "输出"
            BtnA_12.Text = "输出"
            BtnA_13.Text = "输出"

            BtnB_1.Text = "不输"
            BtnB_2.Text = "不输"
            BtnB_3.Text = "不输"
            BtnB_4.Text = "不输"
            BtnB_5.Text = "不输"
            BtnB_6.Text = "不输"
            BtnB_7.Text = "不输"
            BtnB_8.Text = "不输"
            BtnB_9.Text = "不输"
            BtnB_10.Text = "不输"
            BtnB_11.Text = "不输"
            BtnB_12.Text = "不输"
            BtnB_13.Text = "不输"

        ElseIf Language = _Language.繁体中文 Then
            Label18.Text = "負載1"
            Label25.Text = "負載2"
            Label51.Text = "備用"
            Label52.Text = "主用"
            GroupBox2.Text = "第一路"
            Label1.Text = "電壓過高"
            Label2.Text = "電壓欠壓"
            Label3.Text = "缺相"
            Label4.Text = "逆相序"
            Label5.Text = "過頻"
            Label6.Text = "欠頻"
            Label7.Text = "合閘失敗"
            Label8.Text = "分閘失敗"
            Label43.Text = "逆功率"
            GroupBox1.Text = "第二路"
            Label56.Text = "電壓過高"
            Label55.Text = "電壓欠壓"
            Label16.Text = "缺相"
            Label15.Text = "逆相序"
            Label14.Text = "過頻"
            Label13.Text = "欠頻"
            Label12.Text = "合閘失敗"
            Label11.Text = "分閘失敗"
            Label44.Text = "逆功率"
            GroupBox10.Text = "狀態"
            ' Same indices as the Simplified branch (2, 2, 8), taken from the Traditional Chinese
            ' arrays.
            lbl_Status_S1.Text = ParaSet_821SI.Status_S1_TW(2)
            lbl_Status_S2.Text = ParaSet_821SI.Status_S2_TW(2)
            lbl_Status_Gen.Text = ParaSet_821SI.Status_Gen_TW(8)
            lbl_Status_ATS.Text = "開關狀態"


            GroupBox3.Text = "輸入口"
            LabelIn1.Text = "可編程輸入口1"
            LabelIn2.Text = "可編程輸入口2"
            LabelIn3.Text = "可編程輸入口3"
            LabelIn4.Text = "可編程輸入口4"
            LabelIn5.Text = "可編程輸入口5"
            LabelIn6.Text = "可編程輸入口6"
            LabelIn7.Text = "可編程輸入口7"
            LabelIn8.Text = "可編程輸入口8"
            LabelIn9.Text = "可編程輸入口9"
            LabelInS1.Text = GetStr(UseStr.MS1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.MS2开关合闸状态)
            GroupBox7.Text = "輸出口"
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
            GroupBox4.Text = "控制器時間"
            GroupBox9.Text = "版本信息"
            Label76.Text = "産品型號："
            Label77.Text = "軟件版本："
            Label20.Text = "軟件發布日期："
            Label53.Text = "硬件版本："
            Label9.Text = "硬件發布日期："
            GroupBox8.Text = "報警"
            Label57.Text = GetStr(UseStr.警告报警)
            Label10.Text = GetStr(UseStr.故障报警)

            Label23.Text = "就地模式"
            Label41.Text = "合環模式"
            Label42.Text = "遠控模式"

            Label33.Text = "S1負荷智能卸載"
            Label34.Text = "S1負荷恢復帶載"
            Label35.Text = "S2負荷智能卸載"
            Label36.Text = "S2負荷恢復帶載"

            BtnA_1.Text = "輸出"
            BtnA_2.Text = "輸出"
            BtnA_3.Text = "輸出"
            BtnA_4.Text = "輸出"
            BtnA_5.Text = "輸出"
            BtnA_6.Text = "輸出"
            BtnA_7.Text = "輸出"
            BtnA_8.Text = "輸出"
            BtnA_9.Text = "輸出"
            BtnA_10.Text = "輸出"
            BtnA_11.Text = "輸出"
            BtnA_12.Text = "輸出"
            BtnA_13.Text = "輸出"

            BtnB_1.Text = "不輸"
            BtnB_2.Text = "不輸"
            BtnB_3.Text = "不輸"
            BtnB_4.Text = "不輸"
            BtnB_5.Text = "不輸"
            BtnB_6.Text = "不輸"
            BtnB_7.Text = "不輸"
            BtnB_8.Text = "不輸"
            BtnB_9.Text = "不輸"
            BtnB_10.Text = "不輸"
            BtnB_11.Text = "不輸"
            BtnB_12.Text = "不輸"
            BtnB_13.Text = "不輸"


        Else

            ' Only the English branch sets Label17 and Label19. In the Chinese languages they keep
            ' whatever text they had before.
            Label17.Text = "S1"
            Label19.Text = "S2"
            Label18.Text = "Load 1"
            Label25.Text = "Load 2"
            Label51.Text = "Slave"
            Label52.Text = "Master"
            GroupBox2.Text = "S1"
            Label1.Text = "Over Volt"
            Label2.Text = "Under Volt"
            Label3.Text = "Loss of Phase"
            Label4.Text = "Phase SeqWrong"
            Label5.Text = "Over Freq"
            Label6.Text = "Under Freq"
            Label7.Text = "Fail to Close"
            Label8.Text = "Open Failure"

            Label43.Text = "Inverse Power"
            GroupBox1.Text = "S2"
            Label56.Text = "Over Volt"
            Label55.Text = "Under Volt"
            Label16.Text = "Loss of Phase"
            Label15.Text = "Phase SeqWrong"
            Label14.Text = "Over Freq"
            Label13.Text = "Under Freq"
            Label12.Text = "Fail to Close"
            Label11.Text = "Open Failure"

            Label44.Text = "Inverse Power"
            GroupBox10.Text = "Status"
            ' Same indices as the Chinese branches (2, 2, 8), taken from the English arrays.
            lbl_Status_S1.Text = ParaSet_821SI.Status_S1_E(2)
            lbl_Status_S2.Text = ParaSet_821SI.Status_S2_E(2)
            lbl_Status_Gen.Text = ParaSet_821SI.Status_Gen_E(8)
            lbl_Status_ATS.Text = "ATS Status"


            GroupBox3.Text = "Inputs"
            LabelIn1.Text = "Digital Input 1"
            LabelIn2.Text = "Digital Input 2"
            LabelIn3.Text = "Digital Input 3"
            LabelIn4.Text = "Digital Input 4"
            LabelIn5.Text = "Digital Input 5"
            LabelIn6.Text = "Digital Input 6"
            LabelIn7.Text = "Digital Input 7"
            LabelIn8.Text = "Digital Input 8"
            LabelIn9.Text = "Digital Input 9"
            LabelInS1.Text = GetStr(UseStr.MS1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.MS2开关合闸状态)
            GroupBox7.Text = "Outputs"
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
            GroupBox4.Text = "Module Date and Time"

            GroupBox9.Text = "Version Information"
            Label76.Text = "Module Name:"

            Label77.Text = "Software Version:"
            Label20.Text = "Software Issue Date:"
            Label53.Text = "Hardware Version:"
            Label9.Text = "Hardware Issue Date:"
            GroupBox8.Text = "Alarms"
            Label57.Text = GetStr(UseStr.警告报警)
            Label10.Text = GetStr(UseStr.故障报警)

            Label23.Text = "Local Mode"
            Label41.Text = "ClosingLoop Mode"
            Label42.Text = "Remote Ctrl Mode"

            Label33.Text = "S1 Auto UnLoad"
            Label34.Text = "S1 Auto ReLoad"
            Label35.Text = "S2 Auto UnLoad"
            Label36.Text = "S2 Auto ReLoad"

            BtnA_1.Text = "Y"
            BtnA_2.Text = "Y"
            BtnA_3.Text = "Y"
            BtnA_4.Text = "Y"
            BtnA_5.Text = "Y"
            BtnA_6.Text = "Y"
            BtnA_7.Text = "Y"
            BtnA_8.Text = "Y"
            BtnA_9.Text = "Y"
            BtnA_10.Text = "Y"
            BtnA_11.Text = "Y"
            BtnA_12.Text = "Y"
            BtnA_13.Text = "Y"

            BtnB_1.Text = "N"
            BtnB_2.Text = "N"
            BtnB_3.Text = "N"
            BtnB_4.Text = "N"
            BtnB_5.Text = "N"
            BtnB_6.Text = "N"
            BtnB_7.Text = "N"
            BtnB_8.Text = "N"
            BtnB_9.Text = "N"
            BtnB_10.Text = "N"
            BtnB_11.Text = "N"
            BtnB_12.Text = "N"
            BtnB_13.Text = "N"

        End If
    End Sub
#End Region

#Region "押释按钮"
    ''' <summary>
    ''' Looks up the text for a UseStr key in one of three tables. Simplified Chinese returns
    ''' UseStr_C(key), Traditional Chinese returns UseStr_TW(key), and every other language value
    ''' returns UseStr_E(key). This function reads Common.Language, while Linguister's branch tests
    ''' Language.
    ''' </summary>
    Private Function GetStr(ByVal _UseStr As UseStr) As String
        If Common.Language = _Language.简体中文 Then Return UseStr_C(_UseStr)
        If Common.Language = _Language.繁体中文 Then Return UseStr_TW(_UseStr)
        Return UseStr_E(_UseStr)
    End Function

#Region "远程遥控"

    '输出
    Private Sub Btn_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_1.Click
        ' Every handler in this region follows one pattern. RemoteContorlFlag is 1 for output and
        ' 0 for no output, RemoteControl selects the target, and WorkNum is set to 8. For the
        ' remote-output buttons the target is &HC + n: BtnA_1 and BtnB_1 use &HD (13), and BtnA_12
        ' and BtnB_12 use &H18 (24).
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &HD
        WorkNum = 8
    End Sub

    '//不输出
    Private Sub Btn_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_1.Click
        ' Same target code as BtnA_1; only the flag differs (0), so the pair stays distinguished
        ' by the flag alone.
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &HD
        WorkNum = 8
    End Sub

    '//应急电源输出
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_2.Click
        ' Output 2 is code &HE (14). A matching BtnB_2 click sends the same code with flag 0.
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &HE
        WorkNum = 8
    End Sub

    '//应急电源不输出
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_2.Click
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &HE
        WorkNum = 8
    End Sub


    '//柴油机启动输出
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_3.Click
        ' Output 3 is code &HF (15).
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &HF
        WorkNum = 8
    End Sub
    '//柴油机启动不输出
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_3.Click
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &HF
        WorkNum = 8
    End Sub

    '//柴油机停机输出
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_4.Click
        ' Output 4 is code &H10 (16).
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &H10
        WorkNum = 8
    End Sub

    '//柴油机停机不输出
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_4.Click
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &H10
        WorkNum = 8
    End Sub

    '//燃气机启动输出
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_5.Click
        ' Output 5 is code &H11 (17).
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &H11
        WorkNum = 8
    End Sub

    '//燃气机启动不输出
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_5.Click
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &H11
        WorkNum = 8
    End Sub

    '//燃气机停机输出
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_6.Click
        ' Output 6 is code &H12 (18).
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &H12
        WorkNum = 8
    End Sub

    '//燃气机停机不输出
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_6.Click
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &H12
        WorkNum = 8
    End Sub

    '参数1 1定时器3-4a输出
    Private Sub Button22_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_7.Click
        ' Output 7 is code &H13 (19).
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &H13
        WorkNum = 8
    End Sub

    '参数1 2定时器3-4a不输出
    Private Sub Button23_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_7.Click
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &H13
        WorkNum = 8
    End Sub

    '参数2 1定时器3-4b输出
    Private Sub Button24_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_8.Click
        ' Output 8 is code &H14 (20).
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &H14
        WorkNum = 8
    End Sub
    ''' <summary>
    ''' The no-output half of output 8: same code &amp;H14 with flag 0.
    ''' </summary>
    Private Sub Button25_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_8.Click
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &H14
        WorkNum = 8
    End Sub
    '参数3 1定时器3-4c输出
    Private Sub Button26_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_9.Click
        ' Output 9 is code &H15 (21). The BtnB_9 handler below sends the same code with flag 0.
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &H15
        WorkNum = 8
    End Sub
    Private Sub Button27_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_9.Click
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &H15
        WorkNum = 8
    End Sub
    '参数4 1定时器3-4d输出
    Private Sub Button28_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_10.Click
        ' Output 10 is code &H16 (22). The BtnB_10 handler below sends the same code with flag 0.
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &H16
        WorkNum = 8
    End Sub
    Private Sub Button29_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_10.Click
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &H16
        WorkNum = 8
    End Sub


    '报警输出

    Private Sub BtnA_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_11.Click
        ' Output 11 is code &H17 (23).
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &H17
        WorkNum = 8
    End Sub
    Private Sub BtnB_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_11.Click
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &H17
        WorkNum = 8
    End Sub


    ''' <summary>
    ''' Output 12 is code &amp;H18 (24), the highest remote-output code in this form.
    ''' </summary>
    Private Sub BtnA_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_12.Click
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = &H18
        WorkNum = 8
    End Sub
    Private Sub BtnB_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_12.Click
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = &H18
        WorkNum = 8
    End Sub

#End Region

    ' //强制手动
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Manual and automatic share code 5 and are told apart only by the flag: 0 here for
        ' manual, 1 in Button12_Click for automatic.
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = 5
        WorkNum = 8
    End Sub

    ' //强制自动 
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The automatic half of code 5. Swapping the flag values would swap the meaning of the two
        ' buttons.
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 5
        WorkNum = 8
    End Sub

    '//S1主用
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' S1 main and S2 main use separate codes (6 and 7) and both set the flag to 1, so the code
        ' alone carries the choice.
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 6
        WorkNum = 8
    End Sub

    '//S2主用
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 7
        WorkNum = 8
    End Sub


    '//G1 D1启动
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG1Start.Click
        ' Generator 1 start (9) and stop (10) also use separate codes with flag 1. This differs
        ' from code 5, where the flag decides the action.
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 9
        WorkNum = 8
    End Sub
    '//G1 D1停机
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG1Stop.Click
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 10
        WorkNum = 8
    End Sub

    ' //报警复位
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' Alarm reset is code 8. Its numeric match with WorkNum = 8 is a different field, not the
        ' same meaning.
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 8
        WorkNum = 8
    End Sub

#End Region

    ''' <summary>
    ''' Keeps an output pair in step: both buttons are shown only when Index equals 49, and any
    ''' other value hides both. For example, 49 shows the pair and 48 hides it.
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As UInt16, ByVal btn1 As Button, ByVal btn2 As Button)

        If Index = 49 Then
            btn1.Visible = True
            btn2.Visible = True
        Else
            btn1.Visible = False
            btn2.Visible = False
        End If
    End Sub

#Region "EnterCheckBox1.Focus"
    ''' <summary>
    ''' Moving the pointer over Panel1 pulls focus back to CheckBox1, as Load does.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        CheckBox1.Focus()
    End Sub

    Private Sub PictureBox68_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox62.MouseDown, PictureBox63.MouseDown, PictureBox64.MouseDown, PictureBox65.MouseDown, PictureBox66.MouseDown, PictureBox67.MouseDown
        ' CType raises InvalidCastException for a sender that is not a PictureBox. Only the six
        ' PictureBox controls listed in Handles are wired to this handler.
        Dim pic As PictureBox = (CType(sender, PictureBox))
        pic.Cursor = Cursors.Hand
        ' Matching by Name means that renaming a control in the designer silently drops it from
        ' every case.
        Select Case pic.Name
            Case PictureBox62.Name
                ToolTip1.SetToolTip(pic, "I0I")
                pic.Image = My.Resources._101_click
            Case PictureBox63.Name
                ToolTip1.SetToolTip(pic, "II0")
                pic.Image = My.Resources._110_click
            Case PictureBox64.Name
                ToolTip1.SetToolTip(pic, "0II")
                pic.Image = My.Resources._011_click
            Case PictureBox65.Name
                ToolTip1.SetToolTip(pic, "I00")
                pic.Image = My.Resources._100_click
            Case PictureBox66.Name
                ToolTip1.SetToolTip(pic, "00I")
                pic.Image = My.Resources._001_click
            Case PictureBox67.Name
                ToolTip1.SetToolTip(pic, "000")
                pic.Image = My.Resources._000_click
        End Select

    End Sub

#End Region

End Class
