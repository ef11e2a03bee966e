' Refreshes the 828 monitoring form on every timer tick, using the shared real-time arrays
' RealTimeData and RealTimeByteData, the BigConfig_2000/3000/3200 configuration tables and the
' link state flags; this handler only reads them. Each tick takes one of two paths. The offline
' path hides and disables the live widgets and resets texts, images and alarm lists to neutral
' defaults. The live path re-enables commands and decodes status bits into switch images, role
' labels, source status texts with timers, warning and fault lists, input/output states, remote
' output buttons and controller identity and clock. Because each tick rewrites every widget, the
' screen follows the data with a lag of at most one timer interval.
Imports System

Imports NorleNix.SharedFun
Imports NorleNix.Common
Imports NorleNix.ClientComm
Imports System.Runtime.InteropServices
Imports NorleNix.CommFun

Imports HAT828.Define_828
Imports HAT828.Common_828
Imports HAT828.ParaSet_828

Partial Public Class frmWatch828
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses the offline path when either communication error flag is set, or when the configured
    ''' controller name differs from the name the monitored controller reports; otherwise it uses
    ''' the live path.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ComData_Err Or Com_Err Or (ContrConfigName <> ContrMonitorName) Then
            PicLed1.Image = My.Resources.c1
            PicLed3.Image = My.Resources.c1
            PictureBox29.Image = My.Resources.LED_Gray
            PictureBox30.Image = My.Resources.LED_Gray
            Led1.Visible = False
            Led2.Visible = False
            ' Both source switches are drawn open while offline, and the indicator LEDs beside
            ' them are hidden.
            PM1.Image = My.Resources.开关_竖上左开
            PM2.Image = My.Resources.开关_竖上右开

            Label52.Visible = False
            Label51.Visible = False
            ' The role labels get their default texts even while hidden, so they hold known
            ' strings until the live path overwrites them.
            Label51.Text = GetStr(UseStr.备用)
            Label52.Text = GetStr(UseStr.主用)

            ' Every command button is disabled here and re-enabled by the live path on the next
            ' good tick, so commands are only available while the link and controller identity
            ' check pass.
            Button11.Enabled = False
            Button12.Enabled = False
            ButtonM1.Enabled = False
            ButtonM2.Enabled = False
            Button14.Enabled = False
            Button21.Enabled = False

            ButtonG0Start.Enabled = False
            ButtonG0Stop.Enabled = False
            ButtonG1Start.Enabled = False
            ButtonG1Stop.Enabled = False
            ButtonG2Start.Enabled = False
            ButtonG2Stop.Enabled = False
            Button18.Enabled = False


            Panel3.Visible = False
            Panel4.Visible = False

            Label95.Visible = False


            Label22.Text = "---"
            lbl_Status_S1.Text = "  - - -"
            lbl_Status_S2.Text = "  - - -"
            lbl_Status_Gen.Text = "  - - -"
            lbl_Status_ATS.Text = "  - - -"

            LabelIn1.Text = GetStr(UseStr.可编程输入口1)
            LabelIn2.Text = GetStr(UseStr.可编程输入口2)
            LabelIn3.Text = GetStr(UseStr.可编程输入口3)
            LabelIn4.Text = GetStr(UseStr.可编程输入口4)
            LabelIn5.Text = GetStr(UseStr.可编程输入口5)
            LabelIn6.Text = GetStr(UseStr.可编程输入口6)
            LabelIn7.Text = GetStr(UseStr.可编程输入口7)
            LabelIn8.Text = GetStr(UseStr.可编程输入口8)
            LabelInS1.Text = GetStr(UseStr.MS1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.MS2开关合闸状态)

            '开入开关状态
            For Each TempObj As PictureBox In Panel5.Controls
                ' The loop casts each child of Panel5 to PictureBox, so Panel5 must hold only
                ' PictureBox controls or this cast throws at run time; the same holds for Panel6
                ' below.
                TempObj.Image = My.Resources.开关_断
            Next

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

            For Each TempObj As PictureBox In Panel6.Controls
                TempObj.Image = My.Resources.LED_Gray
            Next

            Label75.Text = "---"
            Label66.Text = "---"
            Label59.Text = "---"
            Label58.Text = "---"
            Label54.Text = "---"
            Label21.Text = "---"
            ' Emptying both lists makes the live path's count comparison rebuild them in full on
            ' the first good tick.
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            Label10.Text = GetStr(UseStr.故障报警) & "(0)"
        Else
            ' Re-enabled on every live tick, because the offline path disables them and nothing
            ' else restores them here.
            Button11.Enabled = True
            Button12.Enabled = True
            ButtonM1.Enabled = True
            ButtonM2.Enabled = True
            Button14.Enabled = True
            Button21.Enabled = True

            ButtonG0Start.Enabled = True
            ButtonG0Stop.Enabled = True
            ButtonG1Start.Enabled = True
            ButtonG1Stop.Enabled = True
            ButtonG2Start.Enabled = True
            ButtonG2Stop.Enabled = True
            Button18.Enabled = True

            ' Configuration entry 7 of BigConfig_2000 chooses the button panel layout: 3 shows
            ' panels 3 to 6, 2 hides all six, and any other value shows only panels 1 and 2.
            If BigConfig_2000.ConfigList(7).ModValue = 3 Then
                Panel_BTN1.Visible = False
                Panel_BTN2.Visible = False
                Panel_BTN3.Visible = True
                Panel_BTN4.Visible = True
                Panel_BTN5.Visible = True
                Panel_BTN6.Visible = True
            ElseIf BigConfig_2000.ConfigList(7).ModValue = 2 Then
                Panel_BTN1.Visible = False
                Panel_BTN2.Visible = False
                Panel_BTN3.Visible = False
                Panel_BTN4.Visible = False
                Panel_BTN5.Visible = False
                Panel_BTN6.Visible = False
            Else
                Panel_BTN1.Visible = True
                Panel_BTN2.Visible = True
                Panel_BTN3.Visible = False
                Panel_BTN4.Visible = False
                Panel_BTN5.Visible = False
                Panel_BTN6.Visible = False
            End If

            '显示故障警告数
            If BitByteN(RealTimeByteData(1), 0) Then PicLed1.Image = My.Resources.c2 Else PicLed1.Image = My.Resources.c1
            ' Bit 0 of byte-data words 1 and 2 drives PicLed1 and PicLed3. Bits 4 and 5 of word 7
            ' pick the closed or open picture for PM1 and PM2 and show or hide Led1 and Led2 with
            ' them. The input panel later reads the same word and bits (7,4 and 7,5).
            If BitByteN(RealTimeByteData(7), 4) Then
                PM1.Image = My.Resources.开关_竖上左合
                Led1.Visible = True
            Else
                PM1.Image = My.Resources.开关_竖上左开
                Led1.Visible = False
            End If
            If BitByteN(RealTimeByteData(2), 0) Then PicLed3.Image = My.Resources.c2 Else PicLed3.Image = My.Resources.c1
            If BitByteN(RealTimeByteData(7), 5) Then
                PM2.Image = My.Resources.开关_竖上右合
                Led2.Visible = True
            Else
                PM2.Image = My.Resources.开关_竖上右开
                Led2.Visible = False
            End If

            '显示电池电压
            Label22.Text = Format(RealTimeData(80) / 10, "0.0") & "V"

            ' The battery voltage above is word 80 in tenths of a volt, formatted to one decimal:
            ' a raw 245 becomes "24.5V". The two role labels and the transfer-mode label hidden in
            ' the offline path become visible here.
            Label52.Visible = True
            Label51.Visible = True
            Label95.Visible = True

            Label51.Text = GetStr(UseStr.备用)
            Label52.Text = GetStr(UseStr.主用)

            '自投自复
            If BitByteN(RealTimeByteData(9), 11) Then
                ' Bit 11 of byte-data word 9 selects between the auto-transfer-with-auto-return
                ' text and the auto-transfer-without-return text.
                Label95.Text = GetStr(UseStr.自投自复)
            Else
                Label95.Text = GetStr(UseStr.自投不自复)
            End If

            '备用接机组时,机组为主用
            If BitByteN(RealTimeByteData(0), 10) Then
                ' Bit 10 of byte-data word 0 sets Label52 to main or standby, and bit 11 sets
                ' Label51 the same way. These results replace the default texts assigned just
                ' above.
                Label52.Text = GetStr(UseStr.主用)
            Else
                Label52.Text = GetStr(UseStr.备用)
            End If

            '备用接市电时，市电为主用
            If BitByteN(RealTimeByteData(0), 11) Then
                Label51.Text = GetStr(UseStr.主用)
            Else
                Label51.Text = GetStr(UseStr.备用)
            End If

            '显示开关状态
            If BitByteN(RealTimeByteData(0), 8) Then
                ' Bit 8 of byte-data word 0 lights exactly one of PictureBox29 and PictureBox30
                ' and greys the other: set lights 30, clear lights 29.
                PictureBox29.Image = My.Resources.LED_Gray
                PictureBox30.Image = My.Resources.LED亮
            Else
                PictureBox29.Image = My.Resources.LED亮
                PictureBox30.Image = My.Resources.LED_Gray
            End If

            '市电(电压状态)
            If RealTimeData(89) = 0 Then
                ' Word 88 holds the status code that GetDisplayStr turns into text from the three
                ' language tables. Word 89 is a timer, and when it is 0 only the status text is
                ' shown.
                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88))
            Else
                ' Bit 15 of the timer word selects the unit. When it is set, the low 15 bits go to
                ' DisplayTime_min, so &H8005 gives DisplayTime_min(5). When it is clear, the whole
                ' value goes to DisplayTime_sec, so 5 gives DisplayTime_sec(5).
                If BitByteN(RealTimeData(89), 15) Then
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & DisplayTime_min(RealTimeData(89) And &H7FFF)
                Else
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & DisplayTime_sec(RealTimeData(89))
                End If
            End If

            '发电(电压状态)
            If RealTimeData(91) = 0 Then
                ' Follows the same status/timer scheme for the second source, using words 90 and
                ' 91.
                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90))
            Else
                If BitByteN(RealTimeData(91), 15) Then
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & DisplayTime_min(RealTimeData(91) And &H7FFF)
                Else
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & DisplayTime_sec(RealTimeData(91))
                End If
            End If

            '发电机组
            If RealTimeData(93) = 0 Then
                ' Follows the same scheme for the generator set, using words 92 and 93.
                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92))
            Else
                If BitByteN(RealTimeData(93), 15) Then
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & DisplayTime_min(RealTimeData(93) And &H7FFF)
                Else
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & DisplayTime_sec(RealTimeData(93))
                End If
            End If

            'ATS
            If RealTimeData(95) = 0 Then
                ' Follows the same scheme for the transfer switch, using words 94 and 95.
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94))
            Else
                If BitByteN(RealTimeData(95), 15) Then
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & "    " & DisplayTime_min(RealTimeData(95) And &H7FFF)
                Else
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & "    " & DisplayTime_sec(RealTimeData(95))
                End If
            End If

            '发电机 开关 市电
            '开关状态
            Panel3.Visible = True
            ' Panels 3 and 4 are hidden in the offline path and shown again on every live tick.
            Panel4.Visible = True

            ' Calls with first argument 1 and calls with first argument 2 repeat the same second
            ' arguments, 9 to 14, for the first and second source panels. Each call differs only
            ' in which PictureBox it updates. The frequency indicators use first argument 3 with 1
            ' and 4.
            SetLed(1, 9, PictureBox1, False)  '开关  断
            SetLed(1, 10, PictureBox2, False)  '开关  合
            SetLed(1, 13, PictureBox3, False) '市电  频率
            SetLed(1, 14, PictureBox4, False) '市电  电压
            SetLed(1, 11, PictureBox5, False) '断
            SetLed(1, 12, PictureBox6, False) '合
            SetLed(3, 1, PictureBox7, False) '市电  频率
            SetLed(2, 9, PictureBox28, False)  '开关  断
            SetLed(2, 10, PictureBox16, False)  '开关  合
            SetLed(2, 13, PictureBox15, False) '市电  频率
            SetLed(2, 14, PictureBox14, False) '市电  电压
            SetLed(2, 11, PictureBox13, False) '断
            SetLed(2, 12, PictureBox12, False) '合
            SetLed(3, 4, PictureBox11, False) '发电机  频率

            '显示告警
            Dim tempWarningList As New List(Of String)
            ' Collects the warnings from bits 3, 4 and 5 of byte-data word 4: battery
            ' undervoltage, battery overvoltage and synchronisation failure, in that order.
            If BitState(RealTimeByteData(4), 3) Then tempWarningList.Add(GetStr(UseStr.电池欠压警告))
            If BitState(RealTimeByteData(4), 4) Then tempWarningList.Add(GetStr(UseStr.电池过压警告))
            If BitState(RealTimeByteData(4), 5) Then tempWarningList.Add(GetStr(UseStr.同步失败警告))

            ' Rebuilds the list only when the count differs or a new entry is missing, so an
            ' unchanged set leaves ListBox1 untouched. For example, with shown {A, B} and new {A,
            ' C} the counts match, but C is missing, so the list is replaced.
            If tempWarningList.Count <> ListBox1.Items.Count Then
                ListBox1.Items.Clear()
                ListBox1.Items.AddRange(tempWarningList.ToArray)
            Else
                For Each TempS As String In tempWarningList
                    If Not ListBox1.Items.Contains(TempS) Then
                        ListBox1.Items.Clear()
                        ListBox1.Items.AddRange(tempWarningList.ToArray)
                        Exit For
                    End If
                Next
            End If
            If ListBox1.Items.Count > 0 Then
                Label57.Text = GetStr(UseStr.警告报警) & "(" & ListBox1.Items.Count & ")"
                ' While any warning is listed, the background flips between yellow and white on
                ' each tick, so the label blinks at the timer rate.
                If Label57.BackColor <> Color.Yellow Then
                    Label57.BackColor = Color.Yellow
                Else
                    Label57.BackColor = Color.White
                End If
            Else
                Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            End If


            '显示故障
            tempWarningList.Clear()
            ' Builds the fault list from bits 1, 4, 11, 12 and 14 of byte-data word 3. It reuses
            ' the cleared warning list object, and the same compare-then-rebuild rule is applied
            ' to ListBox2.
            If BitState(RealTimeByteData(3), 1) Then tempWarningList.Add(GetStr(UseStr.S1合闸失败))
            If BitState(RealTimeByteData(3), 4) Then tempWarningList.Add(GetStr(UseStr.S2合闸失败))
            If BitState(RealTimeByteData(3), 11) Then tempWarningList.Add(GetStr(UseStr.S1发电机组故障))
            If BitState(RealTimeByteData(3), 12) Then tempWarningList.Add(GetStr(UseStr.S2发电机组故障))
            If BitState(RealTimeByteData(3), 14) Then tempWarningList.Add(GetStr(UseStr.同步失败故障))

            If tempWarningList.Count <> ListBox2.Items.Count Then
                ListBox2.Items.Clear()
                ListBox2.Items.AddRange(tempWarningList.ToArray)
            Else
                For Each TempS As String In tempWarningList
                    If Not ListBox2.Items.Contains(TempS) Then
                        ListBox2.Items.Clear()
                        ListBox2.Items.AddRange(tempWarningList.ToArray)
                        Exit For
                    End If
                Next
            End If
            If ListBox2.Items.Count > 0 Then
                Label10.Text = GetStr(UseStr.故障报警) & "(" & ListBox2.Items.Count & ")"
                ' Blinks red and white on each tick while any fault is listed, in the same way as
                ' the warning label.
                If Label10.BackColor <> Color.Red Then
                    Label10.BackColor = Color.Red
                Else
                    Label10.BackColor = Color.White
                End If
            Else
                Label10.Text = GetStr(UseStr.故障报警) & "(0)"
            End If

            ' Each programmable input's function is read from an even entry of BigConfig_3000, 0
            ' through 14, one entry per input, and decoded with the input text tables.
            LabelIn1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(0).ModValue)
            LabelIn2.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(2).ModValue)
            LabelIn3.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(4).ModValue)
            LabelIn4.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(6).ModValue)
            LabelIn5.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(8).ModValue)
            LabelIn6.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(10).ModValue)
            LabelIn7.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(12).ModValue)
            LabelIn8.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(14).ModValue)
            LabelInS1.Text = GetStr(UseStr.MS1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.MS2开关合闸状态)
            '开入开关状态
            SetInput(5, 0, PictureBoxIn1)
            ' Inputs 1 to 8 use group 5 with bits 0 to 7. The two switch-feedback inputs use group
            ' 7 with bits 4 and 5, the same bits that drive PM1 and PM2.
            SetInput(5, 1, PictureBoxIn2)
            SetInput(5, 2, PictureBoxIn3)
            SetInput(5, 3, PictureBoxIn4)
            SetInput(5, 4, PictureBoxIn5)
            SetInput(5, 5, PictureBoxIn6)
            SetInput(5, 6, PictureBoxIn7)
            SetInput(5, 7, PictureBoxIn8)
            SetInput(7, 4, PictureBoxInS1)
            SetInput(7, 5, PictureBoxInS2)

            '类选项 开出

            LabelOut1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(1).ModValue)
            ' Output labels use the odd entries 1 through 19 of BigConfig_3200 as the function
            ' code for outputs 1 to 10.
            LabelOut2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(3).ModValue)
            LabelOut3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(5).ModValue)
            LabelOut4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(7).ModValue)
            LabelOut5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(9).ModValue)
            LabelOut6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(11).ModValue)
            LabelOut7.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(13).ModValue)
            LabelOut8.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(15).ModValue)
            LabelOut9.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(17).ModValue)
            LabelOut10.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(19).ModValue)
            ' For each output, SetLedOutPut receives that output's odd function entry, the even
            ' entry just before it, and group 6 with bits 0 to 9 in output order.
            SetLedOutPut(BigConfig_3200.ConfigList(1).ModValue, BigConfig_3200.ConfigList(0).ModValue, 6, 0, PictureBoxOut1, True)
            SetLedOutPut(BigConfig_3200.ConfigList(3).ModValue, BigConfig_3200.ConfigList(2).ModValue, 6, 1, PictureBoxOut2, True)
            SetLedOutPut(BigConfig_3200.ConfigList(5).ModValue, BigConfig_3200.ConfigList(4).ModValue, 6, 2, PictureBoxOut3, True)
            SetLedOutPut(BigConfig_3200.ConfigList(7).ModValue, BigConfig_3200.ConfigList(6).ModValue, 6, 3, PictureBoxOut4, True)
            SetLedOutPut(BigConfig_3200.ConfigList(9).ModValue, BigConfig_3200.ConfigList(8).ModValue, 6, 4, PictureBoxOut5, True)
            SetLedOutPut(BigConfig_3200.ConfigList(11).ModValue, BigConfig_3200.ConfigList(10).ModValue, 6, 5, PictureBoxOut6, True)
            SetLedOutPut(BigConfig_3200.ConfigList(13).ModValue, BigConfig_3200.ConfigList(12).ModValue, 6, 6, PictureBoxOut7, True)
            SetLedOutPut(BigConfig_3200.ConfigList(15).ModValue, BigConfig_3200.ConfigList(14).ModValue, 6, 7, PictureBoxOut8, True)
            SetLedOutPut(BigConfig_3200.ConfigList(17).ModValue, BigConfig_3200.ConfigList(16).ModValue, 6, 8, PictureBoxOut9, True)
            SetLedOutPut(BigConfig_3200.ConfigList(19).ModValue, BigConfig_3200.ConfigList(18).ModValue, 6, 9, PictureBoxOut10, True)

            ' Outputs 11 and 12 have no configurable function. Their LEDs come straight from group
            ' 7, bits 0 and 2.
            SetLed(7, 0, PictureBoxOut11, True)
            SetLed(7, 2, PictureBoxOut12, True)

            ' Each output's function code is passed with its pair of remote buttons, so the
            ' buttons follow the same odd configuration entries as the labels.
            RemoteOutput(BigConfig_3200.ConfigList(1).ModValue, BtnA_1, BtnB_1)
            RemoteOutput(BigConfig_3200.ConfigList(3).ModValue, BtnA_2, BtnB_2)
            RemoteOutput(BigConfig_3200.ConfigList(5).ModValue, BtnA_3, BtnB_3)
            RemoteOutput(BigConfig_3200.ConfigList(7).ModValue, BtnA_4, BtnB_4)
            RemoteOutput(BigConfig_3200.ConfigList(9).ModValue, BtnA_5, BtnB_5)
            RemoteOutput(BigConfig_3200.ConfigList(11).ModValue, BtnA_6, BtnB_6)
            RemoteOutput(BigConfig_3200.ConfigList(13).ModValue, BtnA_7, BtnB_7)
            RemoteOutput(BigConfig_3200.ConfigList(15).ModValue, BtnA_8, BtnB_8)
            RemoteOutput(BigConfig_3200.ConfigList(17).ModValue, BtnA_9, BtnB_9)
            RemoteOutput(BigConfig_3200.ConfigList(19).ModValue, BtnA_10, BtnB_10)

            ' Shows the name, software and hardware versions and their dates as reported by the
            ' monitored controller. The offline path replaces them with "---".
            Label75.Text = ContrMonitorName
            Label66.Text = ContrMonitorSofVersion
            Label59.Text = ContrMonitorSofVersionDate
            Label58.Text = ContrMonitorHardVersion
            Label54.Text = ContrMonitorHardVersionDate
            ' Builds the controller clock from words 100 to 106. It prefixes "20" to the two-digit
            ' year, zero-pads month, day, hour, minute and second to two digits (a minute of 7
            ' prints "07"), and prints word 103 unpadded inside parentheses.
            Label21.Text = "20" & Format(RealTimeData(100), "00") & "-" & Format(RealTimeData(101), "00") & "-" & Format(RealTimeData(102), "00") & "(" & RealTimeData(103) & ") " & Format(RealTimeData(104), "00") & ":" & Format(RealTimeData(105), "00") & ":" & Format(RealTimeData(106), "00")

        End If
    End Sub


End Class
