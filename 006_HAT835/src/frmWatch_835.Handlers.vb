' Drives a monitoring window for a controller whose captions cover three sources (S1 to S3),
' generators, programmable inputs and outputs, and switch transfers. On Load the form enables
' Timer1, sets Common.ComCmd.RMonitorConfig to True, clears OnCommunicationSet, resets times and
' fills every caption through Linguister. FormClosed sets RMonitorConfig back to False. Every
' click handler writes the same three shared values, Common.RemoteContorlFlag,
' Common.ComCmd.RemoteControl and Common.WorkNum, and sends nothing itself, so a request is acted
' on only by whatever code reads those values. Text comes either from literals chosen by
' Common.Language or from GetStr, which picks one of three string tables by that same setting.
Imports NorleNix
Partial Public Class frmWatch_835
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared MouseEnter handler for PicLed1, PicLed3 and PicLed4; the Handles clause, not the
    ''' method name, decides which controls it serves. sender is Object, so sender.name is resolved
    ''' by late binding at run time. A sender matching none of the cases leaves str empty, which
    ''' gives an empty tooltip.
    ''' </summary>
    Private Sub PicLed2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicLed1.MouseEnter, PicLed3.MouseEnter, PicLed4.MouseEnter
        Dim str As String = ""
        ' Each case compares against a control's Name property rather than a literal, so renaming
        ' a control in the designer does not break the match.
        Select Case sender.name
            Case PicLed1.Name
                str = GetStr(UseStr.一路电压正常)
            Case PicLed3.Name
                str = GetStr(UseStr.二路电压正常)
            Case PicLed4.Name
                str = GetStr(UseStr.三路电压正常)
        End Select
        ' The tooltip is attached to whichever control raised the event, and GetStr runs on every
        ' hover, so the text follows Common.Language as it is at that moment.
        ToolTip1.SetToolTip(sender, str)
    End Sub
    ''' <summary>
    ''' Serves the same three LEDs as the MouseEnter handler despite its name; hiding on leave pairs
    ''' with SetToolTip on entry.
    ''' </summary>
    Private Sub PicLed4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicLed1.MouseLeave, PicLed3.MouseLeave, PicLed4.MouseLeave
        ToolTip1.Hide(sender)
    End Sub
    ''' <summary>
    ''' Undoes the RMonitorConfig = True set in Load, so with a single instance of this form the
    ''' shared flag is True only while the form is open.
    ''' </summary>
    Private Sub frmWatch_835_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Common.ComCmd.RMonitorConfig = False
    End Sub
    ''' <summary>
    ''' The Common controller fields are copied into the value labels once, at load; later changes
    ''' to them are not pushed to these labels by this code. The matching captions (Label76,
    ''' Label77, Label20, Label53, Label9) are set in Linguister.
    ''' </summary>
    Private Sub frmWatch_835_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        ' CheckBox1 gets focus here and again whenever the pointer enters Panel1.
        CheckBox1.Focus()
    End Sub
    ''' <summary>
    ''' Sets every caption for the current Common.Language. The first block goes through GetStr and
    ''' applies to all languages. The Select then repeats the same control list in three branches
    ''' with literals, except for items still looked up through GetStr (the switch-closed inputs,
    ''' the outputs and the alarm labels). A caption added to the form must be added to all three
    ''' branches, or it keeps its designer text in the languages that skip it.
    ''' </summary>
    Private Sub Linguister()
        Button11.Text = GetStr(frmWatch_835.UseStr.手动)
        Button12.Text = GetStr(frmWatch_835.UseStr.自动)
        Button14.Text = GetStr(frmWatch_835.UseStr.S1主用)

        '报警复位
        Button21.Text = GetStr(frmWatch_835.UseStr.报警复位)

        '1号开机
        ButtonG1Start.Text = GetStr(frmWatch_835.UseStr.发电机组1开机)

        '1号停机
        ButtonG1Stop.Text = GetStr(frmWatch_835.UseStr.发电机组1停机)

        '2号开机
        ButtonG2Start.Text = GetStr(frmWatch_835.UseStr.发电机组2开机)

        '2号停机
        ButtonG2Stop.Text = GetStr(frmWatch_835.UseStr.发电机组2停机)

        '3号开机
        ButtonG3Start.Text = GetStr(frmWatch_835.UseStr.发电机组3开机)

        '3号停机
        ButtonG3Stop.Text = GetStr(frmWatch_835.UseStr.发电机组3停机)

        Button18.Text = GetStr(frmWatch_835.UseStr.S2主用)
        ' Only the two Chinese values have their own branch; any other language value, not just
        ' English, falls to Case Else and gets English text.
        Select Case Common.Language
            Case Common._Language.简体中文
                Label34.Text = "Load1"
                Label18.Text = "Load2"
                Label35.Text = "Load3"

                GroupBox2.Text = "第一路"
                Label1.Text = "电压过高"
                Label2.Text = "电压欠压"
                Label3.Text = "缺相"
                Label4.Text = "逆相序"
                Label5.Text = "过频"
                Label6.Text = "欠频"
                Label7.Text = "合闸失败"
                Label8.Text = "分闸失败"

                GroupBox1.Text = "第二路"
                Label56.Text = "电压过高"
                Label55.Text = "电压欠压"
                Label16.Text = "缺相"
                Label15.Text = "逆相序"
                Label14.Text = "过频"
                Label13.Text = "欠频"
                Label12.Text = "合闸失败"
                Label11.Text = "分闸失败"

                GroupBox5.Text = "第三路"
                Label23.Text = "电压过高"
                Label25.Text = "电压欠压"
                Label26.Text = "缺相"
                Label28.Text = "逆相序"
                Label30.Text = "过频"
                Label29.Text = "欠频"
                Label27.Text = "合闸失败"
                Label24.Text = "分闸失败"

                ' Button1 to Button5 are the transfer buttons; their click handlers further down
                ' send codes 33 to 37 in this order.
                Button1.Text = "QS1切换"
                Button2.Text = "QTIE1切换"
                Button3.Text = "QS2切换"
                Button4.Text = "QTIE2切换"
                Button5.Text = "QS3切换"

                GroupBox10.Text = "状态"
                ' The status labels show one fixed element of a ParaSet_835 array: index 2 for S1,
                ' S2 and S3, and index 8 for the generator. Each branch reads the array for its
                ' own language (_C, _TW, _E) at the same indexes, so changing an index means
                ' changing it in all three branches.
                lbl_Status_S1.Text = ParaSet_835.Status_S1_C(2)
                lbl_Status_S2.Text = ParaSet_835.Status_S2_C(2)
                lbl_Status_S3.Text = ParaSet_835.Status_S3_C(2)
                lbl_Status_Gen.Text = ParaSet_835.Status_Gen_C(8)
                lbl_Status_ATS.Text = "开关状态"
                Label36.Text = "自投自复"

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

                ' These three lines are identical in all three branches, since GetStr makes the
                ' language choice itself.
                LabelInS1.Text = GetStr(frmWatch_835.UseStr.MS1开关合闸状态)
                LabelInS2.Text = GetStr(frmWatch_835.UseStr.MS2开关合闸状态)
                LabelInS3.Text = GetStr(frmWatch_835.UseStr.MS3开关合闸状态)

                GroupBox7.Text = "输出口"
                ' Output captions come from GetStr, while the captions for inputs 1 to 9 are
                ' literals. The twelve outputs line up with the twelve BtnA/BtnB pairs below.
                LabelOut1.Text = GetStr(frmWatch_835.UseStr.可编程输出口1)
                LabelOut2.Text = GetStr(frmWatch_835.UseStr.可编程输出口2)
                LabelOut3.Text = GetStr(frmWatch_835.UseStr.可编程输出口3)
                LabelOut4.Text = GetStr(frmWatch_835.UseStr.可编程输出口4)
                LabelOut5.Text = GetStr(frmWatch_835.UseStr.可编程输出口5)
                LabelOut6.Text = GetStr(frmWatch_835.UseStr.可编程输出口6)
                LabelOut7.Text = GetStr(frmWatch_835.UseStr.可编程输出口7)
                LabelOut8.Text = GetStr(frmWatch_835.UseStr.可编程输出口8)
                LabelOut9.Text = GetStr(frmWatch_835.UseStr.可编程输出口9)
                LabelOut10.Text = GetStr(frmWatch_835.UseStr.可编程输出口10)
                LabelOut11.Text = GetStr(frmWatch_835.UseStr.可编程输出口11)
                LabelOut12.Text = GetStr(frmWatch_835.UseStr.可编程输出口12)

                GroupBox4.Text = "控制器时间"
                GroupBox9.Text = "版本信息"
                Label76.Text = "产品型号："
                Label77.Text = "软件版本："
                Label20.Text = "软件发布日期："
                Label53.Text = "硬件版本："
                Label9.Text = "硬件发布日期："
                GroupBox8.Text = "报警"
                Label57.Text = GetStr(frmWatch_835.UseStr.警告报警)
                Label10.Text = GetStr(frmWatch_835.UseStr.故障报警)
                ' Each output n has a pair: BtnA_n gets the "on" text and BtnB_n the "off" text.
                ' The click handlers send flag 1 for BtnA_n and 0 for BtnB_n with the same code,
                ' so these captions must stay matched to that split.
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

            ' Traditional Chinese branch; it sets the same controls and uses the same array
            ' indexes as the simplified branch, reading the _TW tables.
            Case Common._Language.繁体中文
                Label34.Text = "Load1"
                Label18.Text = "Load2"
                Label35.Text = "Load3"

                GroupBox2.Text = "第一路"
                Label1.Text = "電壓過高"
                Label2.Text = "電壓欠壓"
                Label3.Text = "缺相"
                Label4.Text = "逆相序"
                Label5.Text = "過頻"
                Label6.Text = "欠頻"
                Label7.Text = "合閘失敗"
                Label8.Text = "分閘失敗"

                GroupBox1.Text = "第二路"
                Label56.Text = "電壓過高"
                Label55.Text = "電壓欠壓"
                Label16.Text = "缺相"
                Label15.Text = "逆相序"
                Label14.Text = "過頻"
                Label13.Text = "欠頻"
                Label12.Text = "合閘失敗"
                Label11.Text = "分閘失敗"

                GroupBox5.Text = "第三路"
                Label23.Text = "電壓過高"
                Label25.Text = "電壓欠壓"
                Label26.Text = "缺相"
                Label28.Text = "逆相序"
                Label30.Text = "過頻"
                Label29.Text = "欠頻"
                Label27.Text = "合閘失敗"
                Label24.Text = "分閘失敗"

                Button1.Text = "QS1切換"
                Button2.Text = "QTIE1切換"
                Button3.Text = "QS2切換"
                Button4.Text = "QTIE2切換"
                Button5.Text = "QS3切換"

                GroupBox10.Text = "狀態"
                lbl_Status_S1.Text = ParaSet_835.Status_S1_TW(2)
                lbl_Status_S2.Text = ParaSet_835.Status_S2_TW(2)
                lbl_Status_S3.Text = ParaSet_835.Status_S3_TW(2)
                lbl_Status_Gen.Text = ParaSet_835.Status_Gen_TW(8)
                lbl_Status_ATS.Text = "開關狀態"
                Label36.Text = "自投自復"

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

                LabelInS1.Text = GetStr(frmWatch_835.UseStr.MS1开关合闸状态)
                LabelInS2.Text = GetStr(frmWatch_835.UseStr.MS2开关合闸状态)
                LabelInS3.Text = GetStr(frmWatch_835.UseStr.MS3开关合闸状态)

                GroupBox7.Text = "輸出口"
                LabelOut1.Text = GetStr(frmWatch_835.UseStr.可编程输出口1)
                LabelOut2.Text = GetStr(frmWatch_835.UseStr.可编程输出口2)
                LabelOut3.Text = GetStr(frmWatch_835.UseStr.可编程输出口3)
                LabelOut4.Text = GetStr(frmWatch_835.UseStr.可编程输出口4)
                LabelOut5.Text = GetStr(frmWatch_835.UseStr.可编程输出口5)
                LabelOut6.Text = GetStr(frmWatch_835.UseStr.可编程输出口6)
                LabelOut7.Text = GetStr(frmWatch_835.UseStr.可编程输出口7)
                LabelOut8.Text = GetStr(frmWatch_835.UseStr.可编程输出口8)
                LabelOut9.Text = GetStr(frmWatch_835.UseStr.可编程输出口9)
                LabelOut10.Text = GetStr(frmWatch_835.UseStr.可编程输出口10)
                LabelOut11.Text = GetStr(frmWatch_835.UseStr.可编程输出口11)
                LabelOut12.Text = GetStr(frmWatch_835.UseStr.可编程输出口12)

                GroupBox4.Text = "控制器時間"
                GroupBox9.Text = "版本信息"
                Label76.Text = "産品型號："
                Label77.Text = "軟件版本："
                Label20.Text = "軟件發布日期："
                Label53.Text = "硬件版本："
                Label9.Text = "硬件發布日期："
                GroupBox8.Text = "報警"
                Label57.Text = GetStr(frmWatch_835.UseStr.警告报警)
                Label10.Text = GetStr(frmWatch_835.UseStr.故障报警)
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
            ' Fallback branch for every language value other than the two Chinese ones.
            Case Else
                ' Only this branch sets Label17 and Label19; under either Chinese setting they
                ' keep the text they had before Linguister ran.
                Label17.Text = "S1"
                Label19.Text = "S2"
                Label34.Text = "Load1"
                Label18.Text = "Load2"
                Label35.Text = "Load3"

                GroupBox2.Text = "S1"
                Label1.Text = "Over Volt"
                Label2.Text = "Under Volt"
                Label3.Text = "Loss of Phase"
                Label4.Text = "Phase Seq Wrong"
                Label5.Text = "Over Freq"
                Label6.Text = "Under Freq"
                Label7.Text = "Fail to Close"
                Label8.Text = "Open Failure"

                GroupBox1.Text = "S2"
                Label56.Text = "Over Volt"
                Label55.Text = "Under Volt"
                Label16.Text = "Loss of Phase"
                Label15.Text = "Phase Seq Wrong"
                Label14.Text = "Over Freq"
                Label13.Text = "Under Freq"
                Label12.Text = "Fail to Close"
                Label11.Text = "Open Failure"

                GroupBox5.Text = "S3"
                Label23.Text = "Over Volt"
                Label25.Text = "Under Volt"
                Label26.Text = "Loss of Phase"
                Label28.Text = "Phase Seq Wrong"
                Label30.Text = "Over Freq"
                Label29.Text = "Under Freq"
                Label27.Text = "Fail to Close"
                Label24.Text = "Open Failure"

                Button1.Text = "QS1 Transfer"
                Button2.Text = "QTIE1 Transfer"
                Button3.Text = "QS2 Transfer"
                Button4.Text = "QTIE2 Transfer"
                Button5.Text = "QS3 Transfer"

                GroupBox10.Text = "Status"
                lbl_Status_S1.Text = ParaSet_835.Status_S1_E(2)
                lbl_Status_S2.Text = ParaSet_835.Status_S2_E(2)
                lbl_Status_S3.Text = ParaSet_835.Status_S3_E(2)
                lbl_Status_Gen.Text = ParaSet_835.Status_Gen_E(8)
                lbl_Status_ATS.Text = "ATS Status"
                Label36.Text = "AutoTrans/Restore"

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

                LabelInS1.Text = GetStr(frmWatch_835.UseStr.MS1开关合闸状态)
                LabelInS2.Text = GetStr(frmWatch_835.UseStr.MS2开关合闸状态)
                LabelInS3.Text = GetStr(frmWatch_835.UseStr.MS3开关合闸状态)

                GroupBox7.Text = "Outputs"
                LabelOut1.Text = GetStr(frmWatch_835.UseStr.可编程输出口1)
                LabelOut2.Text = GetStr(frmWatch_835.UseStr.可编程输出口2)
                LabelOut3.Text = GetStr(frmWatch_835.UseStr.可编程输出口3)
                LabelOut4.Text = GetStr(frmWatch_835.UseStr.可编程输出口4)
                LabelOut5.Text = GetStr(frmWatch_835.UseStr.可编程输出口5)
                LabelOut6.Text = GetStr(frmWatch_835.UseStr.可编程输出口6)
                LabelOut7.Text = GetStr(frmWatch_835.UseStr.可编程输出口7)
                LabelOut8.Text = GetStr(frmWatch_835.UseStr.可编程输出口8)
                LabelOut9.Text = GetStr(frmWatch_835.UseStr.可编程输出口9)
                LabelOut10.Text = GetStr(frmWatch_835.UseStr.可编程输出口10)
                LabelOut11.Text = GetStr(frmWatch_835.UseStr.可编程输出口11)
                LabelOut12.Text = GetStr(frmWatch_835.UseStr.可编程输出口12)


                GroupBox4.Text = "Module Date and Time"
                GroupBox9.Text = "Version Information"
                Label76.Text = "Module Name:"
                Label77.Text = "Software Version:"
                Label20.Text = "Software Issue Date:"
                Label53.Text = "Hardware Version:"
                Label9.Text = "Hardware Issue Date:"
                GroupBox8.Text = "Alarms"
                Label57.Text = GetStr(frmWatch_835.UseStr.警告报警)
                Label10.Text = GetStr(frmWatch_835.UseStr.故障报警)
                BtnA_1.Text = "On"
                BtnA_2.Text = "On"
                BtnA_3.Text = "On"
                BtnA_4.Text = "On"
                BtnA_5.Text = "On"
                BtnA_6.Text = "On"
                BtnA_7.Text = "On"
                BtnA_8.Text = "On"
                BtnA_9.Text = "On"
                BtnA_10.Text = "On"
                BtnA_11.Text = "On"
                BtnA_12.Text = "On"
                BtnB_1.Text = "Off"
                BtnB_2.Text = "Off"
                BtnB_3.Text = "Off"
                BtnB_4.Text = "Off"
                BtnB_5.Text = "Off"
                BtnB_6.Text = "Off"
                BtnB_7.Text = "Off"
                BtnB_8.Text = "Off"
                BtnB_9.Text = "Off"
                BtnB_10.Text = "Off"
                BtnB_11.Text = "Off"
                BtnB_12.Text = "Off"
        End Select
    End Sub
    ''' <summary>
    ''' Returns the text for one UseStr entry from UseStr_C, UseStr_TW or UseStr_E, chosen by
    ''' Common.Language with the same fallback as Linguister: anything other than the two Chinese
    ''' values reads UseStr_E. For example, with an English setting GetStr(UseStr.手动) returns
    ''' UseStr_E(UseStr.手动), which becomes Button11's caption. The table is chosen only by language,
    ''' so each of the three tables needs an entry for every UseStr value passed here.
    ''' </summary>
    Private Function GetStr(ByVal _UseStr As frmWatch_835.UseStr) As String
        Select Case Common.Language
            Case Common._Language.简体中文
                Return UseStr_C(_UseStr)
            Case Common._Language.繁体中文
                Return UseStr_TW(_UseStr)
            Case Else
                Return UseStr_E(_UseStr)
        End Select
    End Function
    ''' <summary>
    ''' The output buttons follow one rule: BtnA_n sets RemoteContorlFlag to 1 and BtnB_n sets it to
    ''' 0, both with RemoteControl = n + 12. Outputs 1 to 12 therefore use codes 13 to 24; for
    ''' example, BtnB_7 writes flag 0 and code 19. Every handler writes the flag and code before
    ''' WorkNum.
    ''' </summary>
    Private Sub Btn_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_1.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 13
        ' WorkNum receives 8 in every handler in this file; only the flag and the code differ
        ' between requests.
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' The "off" counterpart of BtnA_1: the same code 13 with flag 0.
    ''' </summary>
    Private Sub Btn_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_1.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 13
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' From here down, the handler names do not match their controls, so go by the Handles clause.
    ''' This one serves BtnA_2 (output 2 on, code 14).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_2.Click

        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 14
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Serves BtnB_2: output 2 off, code 14 with flag 0.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_2.Click

        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 14
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Serves BtnA_3: output 3 on, code 15.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_3.Click

        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 15
        Common.WorkNum = 8
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_3.Click

        Common.RemoteContorlFlag = 0

        Common.ComCmd.RemoteControl = 15
        Common.WorkNum = 8
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_4.Click

        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 16
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Serves BtnB_4: output 4 off, code 16.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_4.Click

        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 16
        Common.WorkNum = 8
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_5.Click

        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 17
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Serves BtnB_5: output 5 off, code 17.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_5.Click

        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 17
        Common.WorkNum = 8
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_6.Click

        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 18
        Common.WorkNum = 8
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_6.Click

        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 18
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Serves BtnA_7: output 7 on, code 19 (7 + 12).
    ''' </summary>
    Private Sub Button22_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_7.Click


        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 19
        Common.WorkNum = 8
    End Sub
    Private Sub Button23_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_7.Click


        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 19
        Common.WorkNum = 8
    End Sub
    Private Sub Button24_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_8.Click


        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 20
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Serves BtnB_8: output 8 off, code 20.
    ''' </summary>
    Private Sub Button25_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_8.Click


        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 20
        Common.WorkNum = 8
    End Sub
    Private Sub Button26_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_9.Click


        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 21
        Common.WorkNum = 8
    End Sub
    Private Sub Button27_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_9.Click


        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 21
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Serves BtnA_10: output 10 on, code 22.
    ''' </summary>
    Private Sub Button28_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_10.Click


        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 22
        Common.WorkNum = 8
    End Sub
    Private Sub Button29_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_10.Click


        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 22
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' From output 11 on, the handler names match their buttons; output 11 uses code 23.
    ''' </summary>
    Private Sub BtnA_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_11.Click


        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 23
        Common.WorkNum = 8
    End Sub
    Private Sub BtnB_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_11.Click


        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 23
        Common.WorkNum = 8
    End Sub
    Private Sub BtnA_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_12.Click


        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 24
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' BtnB_12 ends the output range: output 12 off, code 24, the highest output code.
    ''' </summary>
    Private Sub BtnB_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_12.Click


        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 24
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Button11 and Button12 share code 5 and differ only in the flag: 0 here and 1 in
    ''' Button12_Click. Their captions come from UseStr.手动 and UseStr.自动 in Linguister.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Common.RemoteContorlFlag = 0
        Common.ComCmd.RemoteControl = 5
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Same code 5 as Button11, but with flag 1.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 5
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' The generator buttons always send flag 1, so start and stop differ by code instead: unit 1
    ''' uses 9 and 10, unit 2 uses 11 and 12, and unit 3 uses 25 and 26. The handler named Button19
    ''' serves ButtonG1Start.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG1Start.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 9
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' The handler named Button20 serves ButtonG1Stop and sends code 10.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG1Stop.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 10
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Unit 2 start sends code 11.
    ''' </summary>
    Private Sub ButtonG2Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG2Start.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 11
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Unit 2 stop sends code 12.
    ''' </summary>
    Private Sub ButtonG2Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG2Stop.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 12
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Button21 carries the 报警复位 caption and sends code 8 with flag 1.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 8
        Common.WorkNum = 8
    End Sub
    ''' <summary>
    ''' Shows both buttons when Index equals 54 and hides both for any other value; for example, 53
    ''' or 0 hides them. The two buttons always end with the same Visible value.
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As UShort, ByVal btn1 As Windows.Forms.Button, ByVal btn2 As Windows.Forms.Button)
        If Index = 54 Then
            btn1.Visible = True
            btn2.Visible = True
        Else
            btn1.Visible = False
            btn2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Moves focus back to CheckBox1 each time the pointer enters Panel1, the same control that
    ''' Load focuses.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        CheckBox1.Focus()
    End Sub

    ''' <summary>
    ''' The unit 3 codes are 25 and 26 rather than following unit 2's 11 and 12, because 13 to 24
    ''' are taken by the output buttons.
    ''' </summary>
    Private Sub ButtonG3Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG3Start.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 25
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Unit 3 stop sends code 26 with the same flag 1 as start.
    ''' </summary>
    Private Sub ButtonG3Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonG3Stop.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 26
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Transfer buttons Button1 to Button5 send flag 1 with code 32 + n: Button1 sends 33, Button3
    ''' sends 35 and Button5 sends 37. Their captions are the QS1, QTIE1, QS2, QTIE2 and QS3
    ''' transfers, in that order.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 33
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Button2 (QTIE1 transfer) sends 34.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 34
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Button3 (QS2 transfer) sends 35.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 35
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Button4 (QTIE2 transfer) sends 36.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 36
        Common.WorkNum = 8
    End Sub

    ''' <summary>
    ''' Button5 (QS3 transfer) sends 37, the highest code set by any handler in this file.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 37
        Common.WorkNum = 8
    End Sub
End Class
