' Refreshes the monitoring form on every timer tick from controller data held in module-level
' values, which this code only reads. If a communication error flag is set or the configured
' controller name differs from the monitored one, every indicator is reset to a blank, idle look,
' the command buttons are disabled and the tick ends. Otherwise the buttons are enabled and bits
' of RealTimeByteData and words of RealTimeData are decoded into switch pictures, LEDs, status
' texts and alarm lists. Input and output names come from BigConfig_3000 and BigConfig_3200, and
' the tick ends with the version fields and the controller clock.
Imports NorleNix
Imports NorleNix.Common
Imports HAT861.Common_861
Imports HAT861.Define_861
Imports NorleNix.SharedFun
Imports NorleNix.Show.ShowClass
Partial Public Class frmWatch861
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole redraw on the UI thread, so each tick rebuilds the screen from the shared
    ''' data as it stands at that moment; nothing carries over between ticks except the list box
    ''' contents and the blinking label colours.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick

        ' Or evaluates all three tests, and any one of them selects the idle branch, so a name
        ' mismatch alone also blanks the screen and locks the buttons.
        If ComData_Err Or Com_Err Or Not (ContrConfigName = ContrMonitorName) Then

            ' Idle branch: both source LEDs, both main switches and the two lamps go to their off
            ' images, so no stale state stays on screen while data is unreliable.
            PicLed1.Image = My.Resources.c1
            PicLed3.Image = My.Resources.c1
            PictureBox29.Image = My.Resources.Green_Ulight
            PictureBox30.Image = My.Resources.Green_Ulight
            Led1.Visible = False
            Led2.Visible = False
            PM1.Image = My.Resources.开关_竖上左开
            PM2.Image = My.Resources.开关_竖上右开

            ' The main/backup labels are hidden and reset to defaults; the live branch rewrites
            ' both texts from bits 10 and 11 of byte data 0.
            Label52.Visible = False
            Label51.Visible = False
            Label51.Text = GetStr(UseStr.备用)
            Label52.Text = GetStr(UseStr.主用)

            ' Disables every command button, so no command can be sent while the link or the
            ' controller identity is in doubt; the live branch re-enables the same set.
            Button11.Enabled = False
            Button12.Enabled = False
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
            ' Placeholder text for the four status lines; the live branch replaces it with decoded
            ' status text.
            lbl_Status_S1.Text = "  - - -"
            lbl_Status_S2.Text = "  - - -"
            lbl_Status_Gen.Text = "  - - -"
            lbl_Status_ATS.Text = "  - - -"

            ' Restores the default input names, replacing the configured names that the live
            ' branch writes.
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

            ' Each child of Panel5 must be a PictureBox, because the loop casts every control to
            ' that type; it shows the open-breaker image on all of them.
            For Each circuitbreakerpic As PictureBox In Panel5.Controls

                circuitbreakerpic.Image = My.Resources.开关_断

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
            ' Same casting rule for Panel6: every output lamp is set to the unlit image.
            For Each picOutput As PictureBox In Panel6.Controls

                picOutput.Image = My.Resources.Green_Ulight

            Next

            ' Clears the version and clock fields, which the live branch fills from the monitored
            ' controller.
            Label75.Text = "---"
            Label66.Text = "---"
            Label59.Text = "---"
            Label58.Text = "---"
            Label54.Text = "---"
            Label21.Text = "---"
            ' Emptying both lists resets the counts, so the first live tick always rebuilds them
            ' because the counts differ.
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            Label57.Text = GetStr(UseStr.警告报警) + "(0)"
            Label10.Text = GetStr(UseStr.故障报警) + "(0)"
            Label41.Visible = False     '故障报警
            ' Ends the tick here so none of the decoding below runs on data flagged as bad.
            Exit Sub
        Else

            Button11.Enabled = True
            Button12.Enabled = True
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

            ' Bit 9 of byte data 0 drives Label41 directly, so it is shown only while that bit is
            ' set.
            Label41.Visible = BitState(RealTimeByteData(0), 9)     '强制分断报警 
            ButtonStart.Visible = True
            ButtonStop.Visible = True
            ' Bit 7 of byte data 10 chooses which one of PictureBox48 and PictureBox55 is visible;
            ' exactly one shows on each live tick.
            If BitState(RealTimeByteData(10), 7) = True Then

                PictureBox48.Visible = False
                PictureBox55.Visible = True
            Else
                PictureBox48.Visible = True
                PictureBox55.Visible = False
            End If

            '*******************************************
            '* 画面状态数据
            '*******************************************
            If BitByteN(RealTimeByteData(1), 0) Then

                ' Bit 0 of byte data 1 and bit 0 of byte data 2 light the LEDs of the first and
                ' the second source.
                PicLed1.Image = My.Resources.c2
            Else

                PicLed1.Image = My.Resources.c1
            End If

            ' Bits 4 and 5 of byte data 7 give the closed or open image of the two main switches,
            ' and their small LEDs follow the same bit.
            If BitByteN(RealTimeByteData(7), 4) Then

                PM1.Image = My.Resources.开关_竖上左合
                Led1.Visible = True
            Else

                PM1.Image = My.Resources.开关_竖上左开
                Led1.Visible = False
            End If

            If BitByteN(RealTimeByteData(2), 0) Then

                PicLed3.Image = My.Resources.c2
            Else

                PicLed3.Image = My.Resources.c1
            End If

            If BitByteN(RealTimeByteData(7), 5) Then

                PM2.Image = My.Resources.开关_竖上右合
                Led2.Visible = True
            Else

                PM2.Image = My.Resources.开关_竖上右开
                Led2.Visible = False
            End If
            Label52.Visible = True
            Label51.Visible = True
            Label95.Visible = True
            ' Default texts are set first, then overwritten below by the bits of byte data 0; the
            ' label text ends up decided by those bits alone.
            Label51.Text = GetStr(UseStr.备用)
            Label52.Text = GetStr(UseStr.主用)
            ' Bit 11 of byte data 9 selects which of the two automatic transfer mode texts appears
            ' in Label95.
            If BitByteN(RealTimeByteData(9), 11) Then

                Label95.Text = GetStr(UseStr.自投自复)
            Else
                Label95.Text = GetStr(UseStr.自投不自复)
            End If

            If BitByteN(RealTimeByteData(0), 10) Then

                Label52.Text = GetStr(UseStr.主用)
            Else
                Label52.Text = GetStr(UseStr.备用)
            End If


            If BitByteN(RealTimeByteData(0), 11) Then

                Label51.Text = GetStr(UseStr.主用)
            Else
                Label51.Text = GetStr(UseStr.备用)
            End If

            ' Bit 8 of byte data 0 lights exactly one of the two lamps: set lights PictureBox30,
            ' clear lights PictureBox29.
            If BitByteN(RealTimeByteData(0), 8) Then

                PictureBox29.Image = My.Resources.Green_Ulight
                PictureBox30.Image = My.Resources.LED亮
            Else
                PictureBox29.Image = My.Resources.LED亮
                PictureBox30.Image = My.Resources.Green_Ulight
            End If

            '*******************************************
            '* 状态页面数据
            '*******************************************
            If RealTimeData(89) = 0 Then

                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88))


            Else

                ' Bit 15 of the timer word selects minutes rather than seconds. The And 32767 mask
                ' strips that flag before formatting. Example: 32773 has bit 15 set, and 32773 And
                ' 32767 = 5, so DisplayTime_min(5) is appended. A value of 45 has bit 15 clear, so
                ' DisplayTime_sec(45) is used.
                If BitByteN(RealTimeData(89), 15) Then

                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & DisplayTime_min(RealTimeData(89) And 32767)
                Else

                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & DisplayTime_sec(RealTimeData(89))
                End If


            End If

            ' Second source status: code in word 90, timer in word 91, same rules as the first
            ' source.
            If RealTimeData(91) = 0 Then

                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90))
            Else

                If BitByteN(RealTimeData(91), 15) Then

                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & DisplayTime_min(RealTimeData(91) And 32767)
                Else

                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & DisplayTime_sec(RealTimeData(91))
                End If
            End If

            ' Status line for the group handled by words 92 and 93.
            If RealTimeData(93) = 0 Then

                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92))
            Else

                If BitByteN(RealTimeData(93), 15) Then

                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & DisplayTime_min(RealTimeData(93) And 32767)


                Else

                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & DisplayTime_sec(RealTimeData(93))
                End If
            End If


            ' Transfer switch status: code in word 94, timer in word 95.
            If RealTimeData(95) = 0 Then


                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94))
            Else

                If BitByteN(RealTimeData(95), 15) Then

                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & "    " & DisplayTime_min(RealTimeData(95) And 32767)

                Else

                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & "    " & DisplayTime_sec(RealTimeData(95))
                End If
            End If

            ' The two status panels are shown only here, after all four status labels have been
            ' filled.
            Panel3.Visible = True
            Panel4.Visible = True


            '*******************************************
            '* 控制器开关信号
            '*******************************************
            SetLed(1, 9, PictureBox1, False)
            ' The two numbers in each call select the status bit that drives that picture box. The
            ' first group uses 1 and 3 and the second uses 2 and 3, with the same bit layout 9 to
            ' 14 in words 1 and 2.
            SetLed(1, 10, PictureBox2, False)
            SetLed(1, 13, PictureBox3, False)
            SetLed(1, 14, PictureBox4, False)
            SetLed(1, 11, PictureBox5, False)
            SetLed(1, 12, PictureBox6, False)
            SetLed(3, 1, PictureBox7, False)
            SetLed(3, 2, PictureBox8, False)

            SetLed(2, 9, PictureBox28, False)
            SetLed(2, 10, PictureBox16, False)
            SetLed(2, 13, PictureBox15, False)
            SetLed(2, 14, PictureBox14, False)
            SetLed(2, 11, PictureBox13, False)
            SetLed(2, 12, PictureBox12, False)
            SetLed(3, 4, PictureBox11, False)
            SetLed(3, 5, PictureBox10, False)

            '*******************************************
            '* 指示 故障 警告
            '*******************************************

            Dim strlist As New List(Of String)
            ' The warning list is built in the order of these checks, so changing their order
            ' changes the order in which warnings are shown. The bit 4 and bit 6 entries are
            ' checked last, after the bit 7 entry.
            If BitState(RealTimeByteData(4), 0) Then strlist.Add(GetStr(UseStr.S1负载过流警告))
            If BitState(RealTimeByteData(4), 1) Then strlist.Add(GetStr(UseStr.S2负载过流警告))
            If BitState(RealTimeByteData(4), 2) Then strlist.Add(GetStr(UseStr.强制分断警告报警))
            If BitState(RealTimeByteData(4), 3) Then strlist.Add(GetStr(UseStr.过载警报))
            If BitState(RealTimeByteData(4), 5) Then strlist.Add(GetStr(UseStr.同步失败警告))
            If BitState(RealTimeByteData(4), 7) Then strlist.Add(GetStr(UseStr.接地故障警告))

            If BitState(RealTimeByteData(4), 4) Then strlist.Add(GetStr(UseStr.S1PT断线))
            If BitState(RealTimeByteData(4), 6) Then strlist.Add(GetStr(UseStr.S2PT断线))

            ' The list is rebuilt only when the new list differs: a different count, or equal
            ' counts with some entry missing. Example: shown [A, B], new [A, C]; the counts match,
            ' but C is not found, so the list is cleared and refilled. If nothing changed the box
            ' is left alone and keeps its selection and scroll position.
            If strlist.Count <> ListBox1.Items.Count Then
                ListBox1.Items.Clear()
                ListBox1.Items.AddRange(strlist.ToArray)
            Else
                For Each s1 As String In strlist
                    If Not ListBox1.Items.Contains(s1) Then
                        ListBox1.Items.Clear()
                        ListBox1.Items.AddRange(strlist.ToArray)
                        Exit For
                    End If
                Next
            End If

            ' While warnings exist the count is shown and the background toggles between yellow
            ' and white each tick, so it blinks at the timer interval.
            If ListBox1.Items.Count > 0 Then
                Label57.Text = GetStr(UseStr.警告报警) + "(" + CStr(ListBox1.Items.Count) + ")"
                If Label57.BackColor <> Color.Yellow Then
                    Label57.BackColor = Color.Yellow
                Else
                    Label57.BackColor = Color.White
                End If
            Else
                ' With no warnings only the text is reset to a count of zero; the background
                ' colour is not touched here.
                Label57.Text = GetStr(UseStr.警告报警) + "(0)"
            End If


            ' Reuses the same list for faults. This list mixes bits of byte data 3 and 4, and the
            ' order of these checks is the display order.
            strlist.Clear()
            If BitState(RealTimeByteData(3), 1) Then strlist.Add(GetStr(UseStr.S1合闸失败))
            If BitState(RealTimeByteData(3), 2) Then strlist.Add(GetStr(UseStr.S1分闸失败))
            If BitState(RealTimeByteData(3), 4) Then strlist.Add(GetStr(UseStr.S2合闸失败))
            If BitState(RealTimeByteData(3), 5) Then strlist.Add(GetStr(UseStr.S2分闸失败))
            If BitState(RealTimeByteData(3), 8) Then strlist.Add(GetStr(UseStr.S1负载过流跳闸))
            If BitState(RealTimeByteData(3), 9) Then strlist.Add(GetStr(UseStr.S2负载过流跳闸))
            If BitState(RealTimeByteData(3), 10) Then strlist.Add(GetStr(UseStr.强制分断故障报警))
            If BitState(RealTimeByteData(3), 11) Then strlist.Add(GetStr(UseStr.S1发电机组故障))
            If BitState(RealTimeByteData(3), 12) Then strlist.Add(GetStr(UseStr.S2发电机组故障))
            If BitState(RealTimeByteData(4), 14) Then strlist.Add(GetStr(UseStr.S1开关脱扣报警))
            If BitState(RealTimeByteData(3), 14) Then strlist.Add(GetStr(UseStr.同步失败故障))
            If BitState(RealTimeByteData(4), 15) Then strlist.Add(GetStr(UseStr.S2开关脱扣报警))
            If BitState(RealTimeByteData(3), 3) Then strlist.Add(GetStr(UseStr.接地故障))

            If BitState(RealTimeByteData(4), 12) Then strlist.Add(GetStr(UseStr.QTIE合闸失败))
            If BitState(RealTimeByteData(4), 13) Then strlist.Add(GetStr(UseStr.QTIE分闸失败))
            If BitState(RealTimeByteData(3), 15) Then strlist.Add(GetStr(UseStr.QTIE开关脱扣报警))
            If BitState(RealTimeByteData(3), 13) Then strlist.Add(GetStr(UseStr.负载开关脱扣报警))

            If BitState(RealTimeByteData(3), 6) Then strlist.Add(GetStr(UseStr.QS1接地_过流故障))
            If BitState(RealTimeByteData(3), 7) Then strlist.Add(GetStr(UseStr.QS2接地_过流故障))

            If BitState(RealTimeByteData(4), 11) Then strlist.Add(GetStr(UseStr.开关并联报警))
            If BitState(RealTimeByteData(4), 9) Then strlist.Add(GetStr(UseStr.发电机组故障))

            ' Same change test as the warning list, applied to the fault list box.
            If strlist.Count <> ListBox2.Items.Count Then
                ListBox2.Items.Clear()
                ListBox2.Items.AddRange(strlist.ToArray)
            Else
                For Each s2 As String In strlist
                    If Not ListBox2.Items.Contains(s2) Then
                        ListBox2.Items.Clear()
                        ListBox2.Items.AddRange(strlist.ToArray)
                        Exit For
                    End If
                Next
            End If

            ' The fault label blinks between red and white each tick while any fault is listed.
            If ListBox2.Items.Count > 0 Then
                Label10.Text = GetStr(UseStr.故障报警) + "(" + CStr(ListBox2.Items.Count) + ")"
                If Label10.BackColor <> Color.Red Then
                    Label10.BackColor = Color.Red
                Else
                    Label10.BackColor = Color.White
                End If
            Else
                Label10.Text = GetStr(UseStr.故障报警) + "(0)"
            End If


            '*******************************************
            '* 显示输入输出ios 名字
            '*******************************************

            LabelIn1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(0).ModValue)
            ' Input n takes its name from ConfigList(2n-2) of BigConfig_3000, so only the even
            ' entries 0 to 22 are read, and the value goes through the input string tables.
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


            ' The twelve input lamps follow bits 0 to 11 of the same source index 5, in order.
            SetInput(5, 0, PictureBoxIn1)
            SetInput(5, 1, PictureBoxIn2)
            SetInput(5, 2, PictureBoxIn3)
            SetInput(5, 3, PictureBoxIn4)
            SetInput(5, 4, PictureBoxIn5)
            SetInput(5, 5, PictureBoxIn6)
            SetInput(5, 6, PictureBoxIn7)
            SetInput(5, 7, PictureBoxIn8)
            SetInput(5, 8, PictureBoxIn9)
            SetInput(5, 9, PictureBoxIn10)
            SetInput(5, 10, PictureBoxIn11)
            SetInput(5, 11, PictureBoxIn12)

            ' Output n takes its name from the odd entry ConfigList(2n-1) of BigConfig_3200.
            ' Example: LabelOut3 reads entry 5.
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


            ' Each lamp gets the odd entry of its output together with the even entry just below
            ' it, plus source index 6 and a bit number. Outputs 1 to 12 use bits 0 to 11, while
            ' output 13 uses bit 14. Example: PictureBoxOut3 gets entries 5 and 4 with bit 2.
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
            SetLedOutPut(BigConfig_3200.ConfigList(21).ModValue, BigConfig_3200.ConfigList(20).ModValue, 6, 10, PictureBoxOut11, True)
            SetLedOutPut(BigConfig_3200.ConfigList(23).ModValue, BigConfig_3200.ConfigList(22).ModValue, 6, 11, PictureBoxOut12, True)
            SetLedOutPut(BigConfig_3200.ConfigList(25).ModValue, BigConfig_3200.ConfigList(24).ModValue, 6, 14, PictureBoxOut13, True)


            ' Each pair of remote buttons is driven by the same odd configuration entry that names
            ' its output, so the buttons and the label of one output always follow one value.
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
            '*******************************************
            '* 版本信息
            '*******************************************
            Label75.Text = ContrMonitorName
            Label66.Text = ContrMonitorSofVersion

            Label59.Text = ContrMonitorSofVersionDate
            Label58.Text = ContrMonitorHardVersion

            Label54.Text = ContrMonitorHardVersionDate

            '*******************************************
            '  定时同步PLC LCD时间
            '*******************************************
            Label21.Text = "20" & Format(RealTimeData(100), "00") & "-" & Format(RealTimeData(101), "00") & "-" & Format(RealTimeData(102), "00") & "(" & RealTimeData(103) & ") " & Format(RealTimeData(104), "00") & ":" & Format(RealTimeData(105), "00") & ":" & Format(RealTimeData(106), "00")

        End If

    End Sub

End Class
