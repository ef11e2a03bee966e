' Refreshes the monitoring form on each Timer1 tick from the shared arrays RealTimeByteData and
' RealTimeData, the configuration tables BigConfig_2000, BigConfig_3000 and BigConfig_3200, and
' the ContrMonitor fields. One condition picks one of two paths. While ComData_Err or Com_Err is
' set, or ContrConfigName differs from ContrMonitorName, indicators are forced to off images,
' labels get placeholder text and the command buttons are disabled. Otherwise the same controls
' are driven from the live data. Because both paths touch the same labels, lamps, panels and list
' boxes, a control added to one path normally needs a matching line in the other. Lamp, input and
' output rendering is passed to Common_860 helpers and RemoteOutput, while GetStr and
' GetDisplayStr supply the displayed text.
Imports NorleNix

Partial Public Class frmWatch860
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the whole view on every tick. The only things carried between ticks are the timer,
    ''' confirm and tmpValue fields, the list box contents that are compared against fresh data, and
    ''' the alternating back colours of Label57 and Label10.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        Dim tempStr As String
        Dim ListData As List(Of String)
        Dim tempPic As PictureBox

        ' Or (not OrElse) evaluates all three operands. Any one of them being true selects the
        ' placeholder display, so a controller name mismatch is handled exactly like a
        ' communication error.
        If (ComData_Err) Or (Com_Err) Or (ContrConfigName <> ContrMonitorName) Then

            ' Lamp pictures go to their off images and both PM switch pictures to the open image.
            ' The 备用/主用 labels are hidden but still given their default text.
            PicLed1.Image = My.Resources.c1
            PicLed3.Image = My.Resources.c1

            PictureBox29.Image = My.Resources.LED_Gray
            PictureBox30.Image = My.Resources.LED_Gray
            PictureBox21.Image = My.Resources.LED_Gray

            Led1.Visible = False
            Led2.Visible = False

            PM1.Image = My.Resources.开关_竖上左开
            PM2.Image = My.Resources.开关_竖上右开

            Label52.Visible = False
            Label51.Visible = False

            Label51.Text = GetStr(UseStr.备用)
            Label52.Text = GetStr(UseStr.主用)

            ' These are the same buttons the live branch re-enables. The two lists have to stay
            ' identical, or a button stays usable while the data is invalid.
            Button11.Enabled = False
            Button12.Enabled = False
            Button1.Enabled = False
            ButtonM1.Enabled = False
            ButtonMO.Enabled = False
            ButtonM2.Enabled = False
            Button14.Enabled = False
            Button21.Enabled = False
            ButtonStart.Enabled = False
            ButtonStop.Enabled = False
            ButtonG1Start.Enabled = False
            ButtonG1Stop.Enabled = False
            ButtonG2Start.Enabled = False
            ButtonG2Stop.Enabled = False
            Button18.Enabled = False

            Panel3.Visible = False
            Panel4.Visible = False

            Label95.Visible = False

            ' Placeholder text for the four status rows that the live branch fills from
            ' RealTimeData(88) to RealTimeData(95).
            lbl_Status_S1.Text = "  - - -"
            lbl_Status_S2.Text = "  - - -"
            lbl_Status_Gen.Text = "  - - -"
            lbl_Status_ATS.Text = "  - - -"

            ' Labels fall back to the generic 可编程输入口 names, because the configured input functions
            ' from BigConfig_3000 are only read in the live branch.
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

            ' The loop variable is typed PictureBox, so each control in Panel5 is cast. Any other
            ' control type placed in Panel5 would throw InvalidCastException here.
            For Each tempPic In Panel5.Controls
                tempPic.Image = My.Resources.开关_断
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
            LabelOut13.Text = GetStr(UseStr.可编程输出口13)

            ' The same cast rule applies to every control in Panel6.
            For Each tempPic In Panel6.Controls
                tempPic.Image = My.Resources.LED_Gray
            Next

            ' Controller name, software and hardware versions, their dates and the controller
            ' clock all show "---" until the live branch runs again.
            Label75.Text = "---"
            Label66.Text = "---"
            Label59.Text = "---"

            Label58.Text = "---"
            Label54.Text = "---"
            Label21.Text = "---"


            ' Both alarm lists are emptied and their counters reset to (0). On the next live tick
            ' with any active alarm, the count differs, so the list is refilled.
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            Label10.Text = GetStr(UseStr.故障报警) & "(0)"


        Else


            '--------------------------------------------------------------------------------------------------
            'Tbus 弹窗
            '--------------------------------------------------------------------------------------------------
            If (SharedFun.BitByteN(RealTimeByteData(11), 13)) And timer < Now() Then
                ' The timer is stopped before the modal dialog opens. ShowDialog keeps pumping
                ' messages, so without this Tick would keep firing underneath and could open a
                ' second frmConfirm over the first.
                Me.Timer1.Enabled = False
                ' timer is moved 10 seconds ahead before the dialog opens. While bit 13 of element
                ' 11 stays set, the dialog opens at most once per 10 seconds counted from its
                ' opening. If it stayed open longer than that, it can reopen on the first tick
                ' after it closes.
                timer = Now.AddSeconds(10)
                confirm = New frmConfirm
                confirm.ShowDialog(Me)
                ' A form shown with ShowDialog is not disposed when it closes, so it is released
                ' here before the timer restarts.
                confirm.Dispose()
                Me.Timer1.Enabled = True
            End If

            '2024 解锁
            Button11.Enabled = True
            ' Re-enables the buttons disabled in the placeholder branch. Which start and stop
            ' buttons are actually visible is decided just below.
            Button12.Enabled = True
            Button1.Enabled = True
            ButtonM1.Enabled = True
            ButtonMO.Enabled = True
            ButtonM2.Enabled = True
            Button14.Enabled = True
            Button21.Enabled = True
            ButtonStart.Enabled = True
            ButtonStop.Enabled = True
            ButtonG1Start.Enabled = True
            ButtonG1Stop.Enabled = True
            ButtonG2Start.Enabled = True
            ButtonG2Stop.Enabled = True
            Button18.Enabled = True

            ' BigConfig_2000.ConfigList(7) selects the visible start/stop buttons. A value of 0 or
            ' 1 shows only ButtonStart and ButtonStop, 2 hides all six, and 3 shows only the G1
            ' and G2 pairs. Any other value leaves visibility as an earlier tick set it.
            tmpValue = BigConfig_2000.ConfigList(7).ModValue
            If tmpValue = 0 Or tmpValue = 1 Then
                ButtonStart.Visible = True
                ButtonStop.Visible = True

                ButtonG1Start.Visible = False
                ButtonG1Stop.Visible = False

                ButtonG2Start.Visible = False
                ButtonG2Stop.Visible = False

            ElseIf tmpValue = 2 Then
                ButtonStart.Visible = False
                ButtonStop.Visible = False

                ButtonG1Start.Visible = False
                ButtonG1Stop.Visible = False

                ButtonG2Start.Visible = False
                ButtonG2Stop.Visible = False

            ElseIf tmpValue = 3 Then
                ButtonStart.Visible = False
                ButtonStop.Visible = False

                ButtonG1Start.Visible = True
                ButtonG1Stop.Visible = True

                ButtonG2Start.Visible = True
                ButtonG2Stop.Visible = True

            Else
            End If

            ' Each lamp follows one bit: bit 0 of element 1 for PicLed1, bit 0 of element 2 for
            ' PicLed3, and bits 4 and 5 of element 9 for the PM1 and PM2 switch images. The
            ' element 9 bits also show or hide Led1 and Led2.
            If (SharedFun.BitByteN(RealTimeByteData(1), 0)) Then
                PicLed1.Image = My.Resources.c2
            Else
                PicLed1.Image = My.Resources.c1
            End If

            If (SharedFun.BitByteN(RealTimeByteData(9), 4)) Then
                PM1.Image = My.Resources.开关_竖上左合
                Led1.Visible = True
            Else
                PM1.Image = My.Resources.开关_竖上左开
                Led1.Visible = False
            End If

            If (SharedFun.BitByteN(RealTimeByteData(2), 0)) Then
                PicLed3.Image = My.Resources.c2
            Else
                PicLed3.Image = My.Resources.c1
            End If

            If (SharedFun.BitByteN(RealTimeByteData(9), 5)) Then
                PM2.Image = My.Resources.开关_竖上右合
                Led2.Visible = True
            Else
                PM2.Image = My.Resources.开关_竖上右开
                Led2.Visible = False
            End If

            ' Labels hidden by the placeholder branch become visible again.
            Label52.Visible = True
            Label51.Visible = True

            Label95.Visible = True

            ' These texts are overwritten straight away by bits 10 and 11 of element 0 below.
            Label51.Text = GetStr(UseStr.备用)
            Label52.Text = GetStr(UseStr.主用)

            ' Bit 11 of element 11 chooses between the 自投自复 and 自投不自复 texts.
            If (SharedFun.BitByteN(RealTimeByteData(11), 11)) Then
                Label95.Text = GetStr(UseStr.自投自复)
            Else
                Label95.Text = GetStr(UseStr.自投不自复)
            End If

            ' Bit 10 of element 0 sets Label52 and bit 11 sets Label51, independently of each
            ' other. Both labels can therefore read 主用, or both 备用, at the same time.
            If (SharedFun.BitByteN(RealTimeByteData(0), 10)) Then
                Label52.Text = GetStr(UseStr.主用)
            Else
                Label52.Text = GetStr(UseStr.备用)
            End If

            If (SharedFun.BitByteN(RealTimeByteData(0), 11)) Then
                Label51.Text = GetStr(UseStr.主用)
            Else
                Label51.Text = GetStr(UseStr.备用)
            End If

            ' From software version number 19 on, bit 14 of element 0 takes priority: it lights
            ' PictureBox21 and greys the other two. Otherwise bit 8 lights PictureBox30 when set
            ' or PictureBox29 when clear, and greys the other. Below version 19, bit 14 is not
            ' read and PictureBox21 keeps whatever image it already has.
            If ContrMonitorSofVersionNum >= 19 Then
                If (SharedFun.BitByteN(RealTimeByteData(0), 14)) Then
                    PictureBox21.Image = My.Resources.LED亮
                    PictureBox29.Image = My.Resources.LED_Gray
                    PictureBox30.Image = My.Resources.LED_Gray
                Else
                    PictureBox21.Image = My.Resources.LED_Gray
                    If (SharedFun.BitByteN(RealTimeByteData(0), 8)) Then
                        PictureBox29.Image = My.Resources.LED_Gray
                        PictureBox30.Image = My.Resources.LED亮
                    Else
                        PictureBox29.Image = My.Resources.LED亮
                        PictureBox30.Image = My.Resources.LED_Gray
                    End If
                End If
            Else
                If (SharedFun.BitByteN(RealTimeByteData(0), 8)) Then
                    PictureBox29.Image = My.Resources.LED_Gray
                    PictureBox30.Image = My.Resources.LED亮
                Else
                    PictureBox29.Image = My.Resources.LED亮
                    PictureBox30.Image = My.Resources.LED_Gray
                End If
            End If

            '------ 开关1第一条信息
            If (RealTimeData(89) = 0) Then
                ' Each status row pairs a code word with a time word; here element 88 selects the
                ' text through GetDisplayStr and element 89 adds the time. A time word of zero
                ' means no time suffix. With bit 15 set, the low 15 bits go to DisplayTime_min;
                ' otherwise the whole value goes to DisplayTime_sec. For example, &H8005 passes 5
                ' to DisplayTime_min, while &H0005 passes 5 to DisplayTime_sec.
                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88))
            Else
                If (SharedFun.BitByteN(RealTimeData(89), 15)) Then
                    ' And &H7FFF clears the flag bit, so the value passed ranges from 0 to 32767.
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & _
                                SharedFun.DisplayTime_min(RealTimeData(89) And &H7FFF)
                Else
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & _
                                SharedFun.DisplayTime_sec(RealTimeData(89))
                End If
            End If

            '------ 开关2第一条信息
            If (RealTimeData(91) = 0) Then
                ' lbl_Status_S2 uses elements 90 and 91 with the same encoding. lbl_Status_Gen
                ' uses 92 and 93, and lbl_Status_ATS uses 94 and 95.
                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90))
            Else
                If (SharedFun.BitByteN(RealTimeData(91), 15)) Then
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & _
                                SharedFun.DisplayTime_min(RealTimeData(91) And &H7FFF)
                Else
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & _
                                SharedFun.DisplayTime_sec(RealTimeData(91))
                End If
            End If

            '------ 发电机第一条信息
            If (RealTimeData(93) = 0) Then
                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92))
            Else
                If (SharedFun.BitByteN(RealTimeData(93), 15)) Then
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & _
                                SharedFun.DisplayTime_min(RealTimeData(93) And &H7FFF)
                Else
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & _
                                SharedFun.DisplayTime_sec(RealTimeData(93))
                End If
            End If

            '------ ATS第一条信息
            If (RealTimeData(95) = 0) Then
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94))
            Else
                If (SharedFun.BitByteN(RealTimeData(95), 15)) Then
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & "    " & _
                                SharedFun.DisplayTime_min(RealTimeData(95) And &H7FFF)
                Else
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & "    " & _
                                SharedFun.DisplayTime_sec(RealTimeData(95))
                End If
            End If
            ' Panels hidden by the placeholder branch are shown again only after the four status
            ' rows have been filled.
            Panel3.Visible = True
            Panel4.Visible = True

            '------------ 开关旁旁功能灯 ------------------------------------------------------------------------
            'QF1, QF2正常,故障,热备用,禁止合闸
            Common_860.SetLed(1, 9, Me.PictureBox1, False)
            ' Common_860.SetLed receives a group argument and a second number per lamp. Group 1
            ' feeds PictureBox1 to PictureBox6 in the order 9, 10, 13, 14, 11, 12 (not ascending),
            ' and group 2 repeats that order for PictureBox28 and PictureBox16 down to
            ' PictureBox12.
            Common_860.SetLed(1, 10, Me.PictureBox2, False)
            Common_860.SetLed(1, 13, Me.PictureBox3, False)
            Common_860.SetLed(1, 14, Me.PictureBox4, False)
            Common_860.SetLed(1, 11, Me.PictureBox5, False)
            Common_860.SetLed(1, 12, Me.PictureBox6, False)

            'S1状态灯 远程控制 本地/远程  闭锁
            'S2状态灯 远程控制 本地/远程 闭锁
            Common_860.SetLed(3, 1, Me.PictureBox7, False)
            Common_860.SetLed(3, 2, Me.PictureBox8, False)

            Common_860.SetLed(2, 9, Me.PictureBox28, False)
            Common_860.SetLed(2, 10, Me.PictureBox16, False)
            Common_860.SetLed(2, 13, Me.PictureBox15, False)
            Common_860.SetLed(2, 14, Me.PictureBox14, False)
            Common_860.SetLed(2, 11, Me.PictureBox13, False)
            Common_860.SetLed(2, 12, Me.PictureBox12, False)

            'S1状态灯 远程控制 本地/远程  闭锁
            'S2状态灯 远程控制 本地/远程 闭锁
            Common_860.SetLed(3, 4, Me.PictureBox11, False)
            ' Group 3 feeds four lamps: 1 and 2 for PictureBox7 and PictureBox8, and 4 and 5 for
            ' PictureBox11 and PictureBox10.
            Common_860.SetLed(3, 5, Me.PictureBox10, False)


            '----------------------------------------------------

            '警告
            ListData = New List(Of String)

            ' Warnings are collected from elements 5, 6 and 23 in this fixed line order, not in
            ' bit order, and the list box shows them in that order.
            If Common_860.BitState(RealTimeByteData(5), 0) Then ListData.Add(GetStr(UseStr.S1负载过流警告))
            If Common_860.BitState(RealTimeByteData(5), 1) Then ListData.Add(GetStr(UseStr.S2负载过流警告))
            If Common_860.BitState(RealTimeByteData(5), 2) Then ListData.Add(GetStr(UseStr.强制分断警告报警))


            If Common_860.BitState(RealTimeByteData(5), 5) Then ListData.Add(GetStr(UseStr.同步失败警告))
            If Common_860.BitState(RealTimeByteData(5), 7) Then ListData.Add(GetStr(UseStr.温度传感器开路警告))

            If Common_860.BitState(RealTimeByteData(5), 8) Then ListData.Add(GetStr(UseStr.S1PT断线))
            If Common_860.BitState(RealTimeByteData(5), 9) Then ListData.Add(GetStr(UseStr.S2PT断线))

            If Common_860.BitState(RealTimeByteData(6), 4) Then ListData.Add(GetStr(UseStr.输入1通信失败警告))
            If Common_860.BitState(RealTimeByteData(6), 5) Then ListData.Add(GetStr(UseStr.输入2通信失败警告))
            If Common_860.BitState(RealTimeByteData(6), 6) Then ListData.Add(GetStr(UseStr.输入3通信失败警告))

            If Common_860.BitState(RealTimeByteData(23), 4) Then ListData.Add(GetStr(UseStr.输入4通信失败警告))
            If Common_860.BitState(RealTimeByteData(23), 5) Then ListData.Add(GetStr(UseStr.输入5通信失败警告))
            If Common_860.BitState(RealTimeByteData(23), 6) Then ListData.Add(GetStr(UseStr.输入6通信失败警告))

            If Common_860.BitState(RealTimeByteData(6), 12) Then ListData.Add(GetStr(UseStr.输出1通信失败警告))
            If Common_860.BitState(RealTimeByteData(6), 13) Then ListData.Add(GetStr(UseStr.输出2通信失败警告))
            If Common_860.BitState(RealTimeByteData(6), 14) Then ListData.Add(GetStr(UseStr.输出3通信失败警告))

            If Common_860.BitState(RealTimeByteData(5), 14) Then ListData.Add(GetStr(UseStr.负载开关投切失败警告))
            If Common_860.BitState(RealTimeByteData(5), 15) Then ListData.Add(GetStr(UseStr.接地故障警告))

            If Common_860.BitState(RealTimeByteData(5), 10) Then ListData.Add(GetStr(UseStr.综保1通信失败警告))
            If Common_860.BitState(RealTimeByteData(5), 11) Then ListData.Add(GetStr(UseStr.综保2通信失败警告))
            If Common_860.BitState(RealTimeByteData(5), 13) Then ListData.Add(GetStr(UseStr.负载开关脱扣报警))
            If Common_860.BitState(RealTimeByteData(5), 6) Then ListData.Add(GetStr(UseStr.冗余通信失败警告))

            ' The list box is rebuilt only when the count changes or an entry is missing. With the
            ' same set of entries the items are left untouched, even if the new order differs. For
            ' example, if the box holds A and B and the new data is A and C, the counts match but
            ' C is not contained, so the box is cleared and refilled with A and C.
            If ListData.Count <> ListBox1.Items.Count Then
                ListBox1.Items.Clear()
                ListBox1.Items.AddRange(ListData.ToArray)
            Else
                For Each tempStr In ListData
                    If Not ListBox1.Items.Contains(tempStr) Then
                        ListBox1.Items.Clear()
                        ListBox1.Items.AddRange(ListData.ToArray)
                        Exit For
                    End If
                Next
            End If

            ' While any warning is listed, the label shows the count and switches between yellow
            ' and white on each tick, so it flashes with a period of two timer intervals. With no
            ' warnings only the text is reset.
            If ListBox1.Items.Count > 0 Then
                Label57.Text = GetStr(UseStr.警告报警) & "(" & ListBox1.Items.Count & ")"
                If Label57.BackColor <> Color.Yellow Then
                    Label57.BackColor = Color.Yellow
                Else
                    Label57.BackColor = Color.White
                End If
            Else
                Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            End If

            ' The same list object is reused for faults after clearing. Faults are read from
            ' elements 3, 4, 6 and 23.
            ListData.Clear()

            ' Bits 0 and 3 of element 3 are not read for the fault list.
            If Common_860.BitState(RealTimeByteData(3), 1) Then ListData.Add(GetStr(UseStr.S1合闸失败))
            If Common_860.BitState(RealTimeByteData(3), 2) Then ListData.Add(GetStr(UseStr.S1分闸失败))


            If Common_860.BitState(RealTimeByteData(3), 4) Then ListData.Add(GetStr(UseStr.S2合闸失败))
            If Common_860.BitState(RealTimeByteData(3), 5) Then ListData.Add(GetStr(UseStr.S2分闸失败))

            If Common_860.BitState(RealTimeByteData(3), 8) Then ListData.Add(GetStr(UseStr.S1负载过流跳闸))
            If Common_860.BitState(RealTimeByteData(3), 9) Then ListData.Add(GetStr(UseStr.S2负载过流跳闸))
            If Common_860.BitState(RealTimeByteData(3), 10) Then ListData.Add(GetStr(UseStr.强制分断故障报警))
            If Common_860.BitState(RealTimeByteData(3), 11) Then ListData.Add(GetStr(UseStr.S1发电机组故障))
            If Common_860.BitState(RealTimeByteData(3), 12) Then ListData.Add(GetStr(UseStr.S2发电机组故障))

            If Common_860.BitState(RealTimeByteData(3), 13) Then ListData.Add(GetStr(UseStr.S1开关脱扣报警))

            If Common_860.BitState(RealTimeByteData(3), 14) Then ListData.Add(GetStr(UseStr.同步失败故障))

            If Common_860.BitState(RealTimeByteData(3), 6) Then ListData.Add(GetStr(UseStr.S1负载端无电))
            If Common_860.BitState(RealTimeByteData(3), 7) Then ListData.Add(GetStr(UseStr.S2负载端无电))

            If Common_860.BitState(RealTimeByteData(3), 15) Then ListData.Add(GetStr(UseStr.S2开关脱扣报警))

            If Common_860.BitState(RealTimeByteData(6), 0) Then ListData.Add(GetStr(UseStr.输入1通信失败故障))
            If Common_860.BitState(RealTimeByteData(6), 1) Then ListData.Add(GetStr(UseStr.输入2通信失败故障))
            If Common_860.BitState(RealTimeByteData(6), 2) Then ListData.Add(GetStr(UseStr.输入3通信失败故障))

            If Common_860.BitState(RealTimeByteData(23), 0) Then ListData.Add(GetStr(UseStr.输入4通信失败故障))
            If Common_860.BitState(RealTimeByteData(23), 1) Then ListData.Add(GetStr(UseStr.输入5通信失败故障))
            If Common_860.BitState(RealTimeByteData(23), 2) Then ListData.Add(GetStr(UseStr.输入6通信失败故障))

            If Common_860.BitState(RealTimeByteData(6), 8) Then ListData.Add(GetStr(UseStr.输出1通信失败故障))
            If Common_860.BitState(RealTimeByteData(6), 9) Then ListData.Add(GetStr(UseStr.输出2通信失败故障))
            If Common_860.BitState(RealTimeByteData(6), 10) Then ListData.Add(GetStr(UseStr.输出3通信失败故障))

            If Common_860.BitState(RealTimeByteData(4), 0) Then ListData.Add(GetStr(UseStr.负载开关投切失败故障))
            If Common_860.BitState(RealTimeByteData(4), 1) Then ListData.Add(GetStr(UseStr.接地故障))
            If Common_860.BitState(RealTimeByteData(4), 2) Then ListData.Add(GetStr(UseStr.QTIE合闸失败))
            If Common_860.BitState(RealTimeByteData(4), 3) Then ListData.Add(GetStr(UseStr.QTIE分闸失败))

            If Common_860.BitState(RealTimeByteData(4), 4) Then ListData.Add(GetStr(UseStr.QTIE开关脱扣报警))
            If Common_860.BitState(RealTimeByteData(4), 5) Then ListData.Add(GetStr(UseStr.控制器检测故障))

            If Common_860.BitState(RealTimeByteData(4), 6) Then ListData.Add(GetStr(UseStr.电源检测异常警告))
            If Common_860.BitState(RealTimeByteData(4), 7) Then ListData.Add(GetStr(UseStr.合闸检测异常警告))

            ' ListBox2 follows the same rebuild rule as ListBox1: it is rebuilt on a count change
            ' or a missing entry, and left as is otherwise.
            If ListData.Count <> ListBox2.Items.Count Then
                ListBox2.Items.Clear()
                ListBox2.Items.AddRange(ListData.ToArray)
            Else
                For Each tempStr In ListData
                    If Not ListBox2.Items.Contains(tempStr) Then
                        ListBox2.Items.Clear()
                        ListBox2.Items.AddRange(ListData.ToArray)
                        Exit For
                    End If
                Next
            End If

            ' The fault label flashes between red and white in the same way, and resets only its
            ' text when the list is empty.
            If ListBox2.Items.Count > 0 Then
                Label10.Text = GetStr(UseStr.故障报警) & "(" & ListBox2.Items.Count & ")"
                If Label10.BackColor <> Color.Red Then
                    Label10.BackColor = Color.Red
                Else
                    Label10.BackColor = Color.White
                End If
            Else
                Label10.Text = GetStr(UseStr.故障报警) & "(0)"
            End If

            ' Input n takes its function code from BigConfig_3000.ConfigList at index 2*(n-1), so
            ' LabelIn1 reads index 0 and LabelIn12 reads index 22. Odd indices are not used for
            ' the labels.
            LabelIn1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(0).ModValue)
            LabelIn2.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(2).ModValue)
            LabelIn3.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(4).ModValue)
            LabelIn4.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(6).ModValue)
            LabelIn5.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(8).ModValue)
            LabelIn6.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(10).ModValue)

            LabelIn7.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(12).ModValue)
            LabelIn8.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(14).ModValue)
            LabelIn9.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(16).ModValue)
            LabelIn10.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(18).ModValue)
            LabelIn11.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(20).ModValue)
            LabelIn12.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(22).ModValue)

            ' SetInput gets 7 as its first argument and the zero-based input index, 0 for
            ' PictureBoxIn1 through 11 for PictureBoxIn12.
            Common_860.SetInput(7, 0, PictureBoxIn1)
            Common_860.SetInput(7, 1, PictureBoxIn2)
            Common_860.SetInput(7, 2, PictureBoxIn3)
            Common_860.SetInput(7, 3, PictureBoxIn4)
            Common_860.SetInput(7, 4, PictureBoxIn5)
            Common_860.SetInput(7, 5, PictureBoxIn6)
            Common_860.SetInput(7, 6, PictureBoxIn7)
            Common_860.SetInput(7, 7, PictureBoxIn8)
            Common_860.SetInput(7, 8, PictureBoxIn9)
            Common_860.SetInput(7, 9, PictureBoxIn10)
            Common_860.SetInput(7, 10, PictureBoxIn11)
            Common_860.SetInput(7, 11, PictureBoxIn12)

            ' Output n reads its function code from BigConfig_3200.ConfigList at index 2n-1, so
            ' LabelOut1 reads index 1 and LabelOut13 reads index 25.
            LabelOut1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(1).ModValue)
            LabelOut2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(3).ModValue)
            LabelOut3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(5).ModValue)
            LabelOut4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(7).ModValue)
            LabelOut5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(9).ModValue)
            LabelOut6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(11).ModValue)

            LabelOut7.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(13).ModValue)
            LabelOut8.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(15).ModValue)
            LabelOut9.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(17).ModValue)
            LabelOut10.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(19).ModValue)
            LabelOut11.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(21).ModValue)
            LabelOut12.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(23).ModValue)
            LabelOut13.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(25).ModValue)

            ' Each call passes the odd entry shown on the label, the even entry just before it, 8,
            ' and the zero-based output index. For PictureBoxOut4 that is ConfigList(7),
            ' ConfigList(6), 8 and 3.
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(1).ModValue, BigConfig_3200.ConfigList(0).ModValue, 8, 0, PictureBoxOut1, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(3).ModValue, BigConfig_3200.ConfigList(2).ModValue, 8, 1, PictureBoxOut2, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(5).ModValue, BigConfig_3200.ConfigList(4).ModValue, 8, 2, PictureBoxOut3, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(7).ModValue, BigConfig_3200.ConfigList(6).ModValue, 8, 3, PictureBoxOut4, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(9).ModValue, BigConfig_3200.ConfigList(8).ModValue, 8, 4, PictureBoxOut5, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(11).ModValue, BigConfig_3200.ConfigList(10).ModValue, 8, 5, PictureBoxOut6, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(13).ModValue, BigConfig_3200.ConfigList(12).ModValue, 8, 6, PictureBoxOut7, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(15).ModValue, BigConfig_3200.ConfigList(14).ModValue, 8, 7, PictureBoxOut8, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(17).ModValue, BigConfig_3200.ConfigList(16).ModValue, 8, 8, PictureBoxOut9, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(19).ModValue, BigConfig_3200.ConfigList(18).ModValue, 8, 9, PictureBoxOut10, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(21).ModValue, BigConfig_3200.ConfigList(20).ModValue, 8, 10, PictureBoxOut11, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(23).ModValue, BigConfig_3200.ConfigList(22).ModValue, 8, 11, PictureBoxOut12, True)
            Common_860.SetLedOutPut(BigConfig_3200.ConfigList(25).ModValue, BigConfig_3200.ConfigList(24).ModValue, 8, 12, PictureBoxOut13, True)

            ' RemoteOutput receives the same odd-entry function code as the matching label,
            ' together with that output's BtnA and BtnB buttons.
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
            RemoteOutput(BigConfig_3200.ConfigList(21).ModValue, BtnA_11, BtnB_11)
            RemoteOutput(BigConfig_3200.ConfigList(23).ModValue, BtnA_12, BtnB_12)
            RemoteOutput(BigConfig_3200.ConfigList(25).ModValue, BtnA_13, BtnB_13)

            ' Identity and version fields are shown exactly as stored, unlike the placeholder
            ' branch which shows "---".
            Label75.Text = ContrMonitorName
            Label66.Text = ContrMonitorSofVersion
            Label59.Text = ContrMonitorSofVersionDate
            Label58.Text = ContrMonitorHardVersion
            Label54.Text = ContrMonitorHardVersionDate

            ' The controller clock is built from elements 100 to 106. The year gets a "20" prefix,
            ' month and day are padded to two digits, element 103 appears unpadded in brackets,
            ' and hour, minute and second are padded to two digits. For example, the values 24, 3,
            ' 5, 2, 9, 7, 1 give "2024-03-05(2) 09:07:01".
            Label21.Text = "20" & Format(RealTimeData(100), "00") & "-" & Format(RealTimeData(101), "00") & "-" & Format(RealTimeData(102), "00") _
            & "(" & RealTimeData(103) & ") " & Format(RealTimeData(104), "00") & ":" & _
            Format(RealTimeData(105), "00") & ":" & Format(RealTimeData(106), "00")

        End If

    End Sub


End Class
