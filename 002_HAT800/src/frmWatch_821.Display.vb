' Refreshes this monitoring form on every Timer1 tick from the shared values BitData,
' RealTimeData, ModConfig and ModuleData, which this code only reads. The flags ComData_Err and
' Com_Err and the two controller names pick one of two paths. When communication has failed or the
' names differ, every indicator is reset to an off or gray state with placeholder text and default
' captions. Otherwise each tick rereads the arrays and rewrites the LEDs, status lines with
' optional timers, the warning and fault lists, the input and output captions, the remote-output
' buttons and the module version and clock fields. All state lives in the form controls, so a
' change to an array appears on the next tick.
Imports NorleNix
Imports NorleNix.Action
Imports NorleNix.Enums

Partial Public Class frmWatch_821
    ''' <summary>
    ''' Runs on the UI thread at the Timer1 interval, so every control can be touched directly. The
    ''' two branches must set the same controls, because whatever one branch leaves alone keeps the
    ''' other branch's last value.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The non-short-circuit Or evaluates all three tests. A controller whose reported name
        ' differs from the configured one is treated like a lost connection, so data read for one
        ' model is never shown against another model's captions.
        If ComData_Err Or Com_Err Or Not ContrMonitorName = ContrConfigName Then

            ' Both round LEDs go back to the c1 image, which the connected branch shows when its
            ' bit is clear.
            PicLed1.Image = My.Resources.c1
            PicLed2.Image = My.Resources.c1
            PictureBox57.Image = My.Resources.Gray_ULight
            PictureBox61.Image = My.Resources.Gray_ULight
            ' PicL1/PicL2 and PicL3/PicL4 are swapped pairs; this restores the state the connected
            ' branch shows when BitData(7) bits 4 and 5 are clear.
            PicL1.Visible = True
            PicL2.Visible = False
            PicL3.Visible = True
            PicL4.Visible = False
            Label87.Visible = False
            Label88.Visible = False
            Label89.Visible = False
            Label41.Visible = False
            Panel3.Visible = False
            Panel4.Visible = False
            ' The four status lines show a neutral placeholder, since their timer words in
            ' RealTimeData cannot be trusted while disconnected.
            lbl_Status_S1.Text = "  - - -"
            lbl_Status_S2.Text = "  - - -"
            lbl_Status_Gen.Text = "  - - -"
            lbl_Status_ATS.Text = "  - - -"

            ' The generic GetStr captions replace the configured input names that the connected
            ' branch reads from ModConfig, so stale configuration text does not stay on screen.
            Label65.Text = GetStr(UseStr.可编程输入口1)
            Label64.Text = GetStr(UseStr.可编程输入口2)
            Label63.Text = GetStr(UseStr.可编程输入口3)
            Label62.Text = GetStr(UseStr.可编程输入口4)
            Label36.Text = GetStr(UseStr.可编程输入口5)
            Label37.Text = GetStr(UseStr.可编程输入口6)
            Label38.Text = GetStr(UseStr.可编程输入口7)
            Label39.Text = GetStr(UseStr.可编程输入口8)

            Label61.Text = GetStr(UseStr.QS1开关合闸状态)
            Label60.Text = GetStr(UseStr.QS2开关合闸状态)
            Label40.Text = GetStr(UseStr.QTIE开关合闸状态)
            ' CType cast with no check: Panel5 and Panel2 must hold only PictureBox controls, or
            ' this loop throws InvalidCastException on every disconnected tick.
            For Each Obj As Control In Panel5.Controls
                CType(Obj, PictureBox).Image = My.Resources.开关_断
            Next
            Label74.Text = GetStr(UseStr.可编程输出口1)
            Label73.Text = GetStr(UseStr.可编程输出口2)
            Label72.Text = GetStr(UseStr.可编程输出口3)
            Label71.Text = GetStr(UseStr.可编程输出口4)
            Label70.Text = GetStr(UseStr.可编程输出口5)
            Label69.Text = GetStr(UseStr.可编程输出口6)
            Label17.Text = GetStr(UseStr.可编程输出口7)
            Label18.Text = GetStr(UseStr.可编程输出口8)
            Label19.Text = GetStr(UseStr.可编程输出口9)
            Label33.Text = GetStr(UseStr.可编程输出口10)
            Label34.Text = GetStr(UseStr.可编程输出口11)
            Label35.Text = GetStr(UseStr.可编程输出口12)
            Label32.Text = GetStr(UseStr.L供电输出口)
            Label83.Text = GetStr(UseStr.N供电输出口)

            For Each Obj As Control In Panel2.Controls
                CType(Obj, PictureBox).Image = My.Resources.Gray_ULight
            Next
            ' The module name, version, date and clock fields set at the end of the connected
            ' branch are blanked here.
            Label75.Text = "---"
            Label66.Text = "---"
            Label59.Text = "---"
            Label58.Text = "---"
            Label54.Text = "---"
            Label21.Text = "---"
            ' Clearing both lists makes the next connected tick rebuild them, because an empty
            ' list never matches a non-empty count.
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ' The counters show zero, but the label BackColor keeps whatever the last blink set.
            Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            Label10.Text = GetStr(UseStr.故障报警) & "(0)"

        Else

            Label87.Visible = True
            Label88.Visible = True
            Label89.Visible = True
            ' Label41 follows BitData(0) bit 9 directly, while Labels 87 to 89 are always visible
            ' on this path.
            Label41.Visible = BitState(BitData(0), 9)
            ' BitData(9) bit 11 chooses between the two transfer-mode captions shown in Label89.
            If BitState(BitData(9), 11) Then
                Label89.Text = GetStr(UseStr.自投自复)
            Else
                Label89.Text = GetStr(UseStr.自投不自复)
            End If

            If BitState(BitData(1), 0) = True Then
                PicLed1.Image = My.Resources.c2
            Else
                PicLed1.Image = My.Resources.c1
            End If

            ' Exactly one picture of each pair is visible, so the pair works as a two-state
            ' indicator driven by one bit.
            If BitState(BitData(7), 4) Then
                PicL1.Visible = False
                PicL2.Visible = True
            Else
                PicL1.Visible = True
                PicL2.Visible = False
            End If

            If BitState(BitData(2), 0) Then
                PicLed2.Image = My.Resources.c2
            Else
                PicLed2.Image = My.Resources.c1
            End If

            If BitState(BitData(7), 5) Then
                PicL3.Visible = False
                PicL4.Visible = True
            Else
                PicL3.Visible = True
                PicL4.Visible = False
            End If

            If BitState(BitData(10), 7) Then
                PictureBox48.Visible = False
                PictureBox55.Visible = True
            Else
                PictureBox48.Visible = True
                PictureBox55.Visible = False
            End If

            ' BitData(0) bit 8 lights one of PictureBox57 and PictureBox61 with the LED亮 image and
            ' grays the other, so exactly one is lit.
            If BitState(BitData(0), 8) Then
                PictureBox57.Image = My.Resources.Gray_ULight
                PictureBox61.Image = My.Resources.LED亮
            Else
                PictureBox57.Image = My.Resources.LED亮
                PictureBox61.Image = My.Resources.Gray_ULight
            End If

            ' The Boolean goes into Tag so the language branches below can read it through IIf
            ' without repeating the bit test.
            If BitState(BitData(0), 10) Then
                Label87.Tag = True
            Else
                Label87.Tag = False
            End If

            If Language = _Language.简体中文 Then

                ' IIf evaluates both text arguments and returns Object, hence the CStr; the
                ' Boolean in Tag is converted implicitly for the test.
                Label87.Text = CStr(IIf(Label87.Tag, "主用", "备用"))

            ElseIf Language = _Language.繁体中文 Then

                Label87.Text = CStr(IIf(Label87.Tag, "主用", "備用"))

            Else

                Label87.Text = CStr(IIf(Label87.Tag, "Master", " Slave"))

            End If

            If BitState(BitData(0), 11) Then
                Label88.Tag = True
            Else
                Label88.Tag = False
            End If

            If Language = _Language.简体中文 Then

                Label88.Text = CStr(IIf(Label88.Tag, "主用", "备用"))


            ElseIf Language = _Language.繁体中文 Then

                Label88.Text = CStr(IIf(Label88.Tag, "主用", "備用"))

            Else
                Label88.Text = CStr(IIf(Label88.Tag, "Master", " Slave"))

            End If


            ' Each status line uses a pair of RealTimeData words: the even one (88, 90, 92, 94)
            ' picks the text from the matching Chinese, traditional and English tables, and the
            ' odd one (89, 91, 93, 95) holds an optional timer. A timer word of 0 shows the text
            ' alone.
            If RealTimeData(89) = 0 Then
                lbl_Status_S1.Text = CStr(GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)))
            Else
                ' When BitState reports bit 15, the bit that the &H7FFF mask strips, the remaining
                ' 15 bits go to DisplayTime_min. Otherwise the whole word goes to DisplayTime_sec.
                ' For example &H8005 passes 5 to DisplayTime_min, while 30 passes 30 to
                ' DisplayTime_sec.
                If BitState(RealTimeData(89), 15) Then
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & " " & DisplayTime_min(RealTimeData(89) And &H7FFF)
                Else
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & " " & DisplayTime_sec(RealTimeData(89))
                End If
            End If

            If RealTimeData(91) = 0 Then
                lbl_Status_S2.Text = CStr(GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)))
            Else
                If BitState(RealTimeData(91), 15) Then
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & " " & DisplayTime_min(RealTimeData(91) And &H7FFF)
                Else
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & " " & DisplayTime_sec(RealTimeData(91))
                End If
            End If


            If RealTimeData(93) = 0 Then
                lbl_Status_Gen.Text = CStr(GetDisplayStr(Status_Gen_833_C, Status_Gen_833_TW, Status_Gen_833_E, RealTimeData(92)))
            Else
                If BitState(RealTimeData(93), 15) Then
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_833_C, Status_Gen_833_TW, Status_Gen_833_E, RealTimeData(92)) & " " & DisplayTime_min(RealTimeData(93) And &H7FFF)
                Else
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_833_C, Status_Gen_833_TW, Status_Gen_833_E, RealTimeData(92)) & " " & DisplayTime_sec(RealTimeData(93))
                End If
            End If


            ' The ATS line uses the same word-pair layout as the three lines above, with the
            ' Status_ATS_821 tables.
            If RealTimeData(95) = 0 Then
                lbl_Status_ATS.Text = CStr(GetDisplayStr(Status_ATS_821_C, Status_ATS_821_TW, Status_ATS_821_E, RealTimeData(94)))
            Else
                If BitState(RealTimeData(95), 15) Then
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_821_C, Status_ATS_821_TW, Status_ATS_821_E, RealTimeData(94)) & " " & DisplayTime_min(RealTimeData(95) And &H7FFF)
                Else
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_821_C, Status_ATS_821_TW, Status_ATS_821_E, RealTimeData(94)) & " " & DisplayTime_sec(RealTimeData(95))
                End If
            End If


            ' The panels hidden on the disconnected path become visible again before their LEDs
            ' are updated.
            Panel3.Visible = True
            Panel4.Visible = True

            ' Twelve indicators across two rows: first argument 1 for the first six pictures and 2
            ' for the next six, with the same second arguments 9, 10, 13, 14, 11, 12 in the same
            ' order, so the two rows mirror each other. The last argument is False for all twelve.
            SetLed(1, 9, PictureBox1, False)
            SetLed(1, 10, PictureBox2, False)
            SetLed(1, 13, PictureBox3, False)
            SetLed(1, 14, PictureBox4, False)
            SetLed(1, 11, PictureBox5, False)
            SetLed(1, 12, PictureBox6, False)
            SetLed(2, 9, PictureBox28, False)
            SetLed(2, 10, PictureBox16, False)
            SetLed(2, 13, PictureBox15, False)
            SetLed(2, 14, PictureBox14, False)
            SetLed(2, 11, PictureBox13, False)
            SetLed(2, 12, PictureBox12, False)


            ' The warning list is built in the order of these checks from BitData(4) bits 0 to 5,
            ' so list order follows the code, not alarm priority.
            Dim TempList As New List(Of String)
            If BitState(BitData(4), 0) Then TempList.Add(GetStr(UseStr.S1负载过流警告))
            If BitState(BitData(4), 1) Then TempList.Add(GetStr(UseStr.S2负载过流警告))
            If BitState(BitData(4), 2) Then TempList.Add(GetStr(UseStr.强制分断警告报警))
            If BitState(BitData(4), 3) Then TempList.Add(GetStr(UseStr.电池欠压警告))
            If BitState(BitData(4), 4) Then TempList.Add(GetStr(UseStr.电池过压警告))
            If BitState(BitData(4), 5) Then TempList.Add(GetStr(UseStr.同步失败警告))

            ' The list is rebuilt only when the count changed or a new string is missing.
            ' Otherwise it is left untouched, so the items and the user's selection persist
            ' between ticks. Example: shown [A, B], new [A, C]; the counts match, C is missing,
            ' and the list is rebuilt. The check assumes no duplicate strings, because duplicates
            ' could hide a changed set.
            If TempList.Count <> ListBox1.Items.Count Then
                ListBox1.Items.Clear()
                ListBox1.Items.AddRange(TempList.ToArray)
            Else
                For Each Str As String In TempList
                    If Not ListBox1.Items.Contains(Str) Then
                        ListBox1.Items.Clear()
                        ListBox1.Items.AddRange(TempList.ToArray)
                        Exit For
                    End If
                Next
            End If
            If ListBox1.Items.Count > 0 Then
                Label57.Text = GetStr(UseStr.警告报警) & "(" & ListBox1.Items.Count & ")"
                ' While any warning is present, each tick toggles the BackColor between Yellow and
                ' White, so the label blinks at the timer rate.
                If Label57.BackColor <> Color.Yellow Then
                    Label57.BackColor = Color.Yellow
                Else
                    Label57.BackColor = Color.White
                End If
            Else
                Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            End If

            ' The same list object is reused for faults. Clear is needed here, or the warnings
            ' would be counted as faults.
            TempList.Clear()
            ' Fault sources are spread over BitData(3) bits 1, 2 and 4 to 15, BitData(4) bits 11
            ' to 15 and BitData(0) bits 3 and 4, listed in the order checked, not in bit order.
            If BitState(BitData(3), 1) Then TempList.Add(GetStr(UseStr.S1合闸失败))
            If BitState(BitData(3), 2) Then TempList.Add(GetStr(UseStr.S1分闸失败))
            If BitState(BitData(3), 4) Then TempList.Add(GetStr(UseStr.S2合闸失败))
            If BitState(BitData(3), 5) Then TempList.Add(GetStr(UseStr.S2分闸失败))
            If BitState(BitData(3), 8) Then TempList.Add(GetStr(UseStr.S1负载过流跳闸))
            If BitState(BitData(3), 9) Then TempList.Add(GetStr(UseStr.S2负载过流跳闸))
            If BitState(BitData(3), 10) Then TempList.Add(GetStr(UseStr.强制分断故障))
            If BitState(BitData(3), 11) Then TempList.Add(GetStr(UseStr.S1发电机组故障))
            If BitState(BitData(3), 12) Then TempList.Add(GetStr(UseStr.S2发电机组故障))
            If BitState(BitData(3), 13) Then TempList.Add(GetStr(UseStr.开关脱扣报警))
            If BitState(BitData(3), 14) Then TempList.Add(GetStr(UseStr.同步失败故障))
            If BitState(BitData(4), 12) Then TempList.Add(GetStr(UseStr.QTIE合闸失败))
            If BitState(BitData(4), 13) Then TempList.Add(GetStr(UseStr.QTIE分闸失败))
            If BitState(BitData(3), 15) Then TempList.Add(GetStr(UseStr.QTIE开关脱扣故障))
            If BitState(BitData(4), 14) Then TempList.Add(GetStr(UseStr.QS1开关脱扣故障))
            If BitState(BitData(4), 15) Then TempList.Add(GetStr(UseStr.QS2开关脱扣故障))

            If BitState(BitData(3), 6) Then TempList.Add(GetStr(UseStr.QS1接地过流故障))
            If BitState(BitData(3), 7) Then TempList.Add(GetStr(UseStr.QS2接地过流故障))
            If BitState(BitData(4), 11) Then TempList.Add(GetStr(UseStr.开关并联报警))
            If BitState(BitData(0), 3) Then TempList.Add(GetStr(UseStr.S1弧光保护跳闸))
            If BitState(BitData(0), 4) Then TempList.Add(GetStr(UseStr.S2弧光保护跳闸))
            ' The same rebuild-only-on-change rule as the warning list applies, and Label10 blinks
            ' Red/White the same way.
            If TempList.Count <> ListBox2.Items.Count Then
                ListBox2.Items.Clear()
                ListBox2.Items.AddRange(TempList.ToArray)
            Else
                For Each Str As String In TempList
                    If Not ListBox2.Items.Contains(Str) Then
                        ListBox2.Items.Clear()
                        ListBox2.Items.AddRange(TempList.ToArray)
                        Exit For
                    End If
                Next
            End If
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

            ' The exact name "HAT821" selects the Input_821 text tables, and any other configured
            ' name selects the Input_821Sync tables. The eight input captions come from ModConfig
            ' entries 142 to 156, every second index.
            If ContrConfigName = "HAT821" Then

                Label65.Text = CStr(GetDisplayStr(Input_821_C, Input_821_TW, Input_821_E, ModConfig(142)))
                Label64.Text = CStr(GetDisplayStr(Input_821_C, Input_821_TW, Input_821_E, ModConfig(144)))
                Label63.Text = CStr(GetDisplayStr(Input_821_C, Input_821_TW, Input_821_E, ModConfig(146)))
                Label62.Text = CStr(GetDisplayStr(Input_821_C, Input_821_TW, Input_821_E, ModConfig(148)))
                Label36.Text = CStr(GetDisplayStr(Input_821_C, Input_821_TW, Input_821_E, ModConfig(150)))
                Label37.Text = CStr(GetDisplayStr(Input_821_C, Input_821_TW, Input_821_E, ModConfig(152)))
                Label38.Text = CStr(GetDisplayStr(Input_821_C, Input_821_TW, Input_821_E, ModConfig(154)))
                Label39.Text = CStr(GetDisplayStr(Input_821_C, Input_821_TW, Input_821_E, ModConfig(156)))

            Else
                Label65.Text = CStr(GetDisplayStr(Input_821Sync_C, Input_821Sync_TW, Input_821Sync_E, ModConfig(142)))
                Label64.Text = CStr(GetDisplayStr(Input_821Sync_C, Input_821Sync_TW, Input_821Sync_E, ModConfig(144)))
                Label63.Text = CStr(GetDisplayStr(Input_821Sync_C, Input_821Sync_TW, Input_821Sync_E, ModConfig(146)))
                Label62.Text = CStr(GetDisplayStr(Input_821Sync_C, Input_821Sync_TW, Input_821Sync_E, ModConfig(148)))
                Label36.Text = CStr(GetDisplayStr(Input_821Sync_C, Input_821Sync_TW, Input_821Sync_E, ModConfig(150)))
                Label37.Text = CStr(GetDisplayStr(Input_821Sync_C, Input_821Sync_TW, Input_821Sync_E, ModConfig(152)))
                Label38.Text = CStr(GetDisplayStr(Input_821Sync_C, Input_821Sync_TW, Input_821Sync_E, ModConfig(154)))
                Label39.Text = CStr(GetDisplayStr(Input_821Sync_C, Input_821Sync_TW, Input_821Sync_E, ModConfig(156)))
            End If

            ' These three captions are the same fixed texts in both branches, so they do not
            ' depend on configuration.
            Label61.Text = GetStr(UseStr.QS1开关合闸状态)
            Label60.Text = GetStr(UseStr.QS2开关合闸状态)
            Label40.Text = GetStr(UseStr.QTIE开关合闸状态)
            ' SetInput is called eleven times: first argument 5 with second 0 to 7 for the eight
            ' programmable inputs in label order, then 7/4, 7/5 and 10/7. Those last three pairs
            ' match the BitData words and bits that drive PicL1/PicL2, PicL3/PicL4 and
            ' PictureBox48/PictureBox55 above.
            SetInput(5, 0, PictureBox37)
            SetInput(5, 1, PictureBox36)
            SetInput(5, 2, PictureBox35)
            SetInput(5, 3, PictureBox34)
            SetInput(5, 4, PictureBox23)
            SetInput(5, 5, PictureBox24)
            SetInput(5, 6, PictureBox25)
            SetInput(5, 7, PictureBox26)
            SetInput(7, 4, PictureBox33)
            SetInput(7, 5, PictureBox32)
            SetInput(10, 7, PictureBox29)

            ' The twelve output captions come from ModConfig entries 167 to 189, every second
            ' index, and the same "HAT821" test picks the Output_821 or Output_821Sync tables.
            If ContrConfigName = "HAT821" Then

                Label74.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(167)))
                Label73.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(169)))
                Label72.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(171)))
                Label71.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(173)))
                Label70.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(175)))
                Label69.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(177)))
                Label17.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(179)))
                Label18.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(181)))
                Label19.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(183)))
                Label33.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(185)))
                Label34.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(187)))
                Label35.Text = CStr(GetDisplayStr(Output_821_C, Output_821_TW, Output_821_E, ModConfig(189)))

            Else
                Label74.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(167)))
                Label73.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(169)))
                Label72.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(171)))
                Label71.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(173)))
                Label70.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(175)))
                Label69.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(177)))
                Label17.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(179)))
                Label18.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(181)))
                Label19.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(183)))
                Label33.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(185)))
                Label34.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(187)))
                Label35.Text = CStr(GetDisplayStr(Output_821Sync_C, Output_821Sync_TW, Output_821Sync_E, ModConfig(189)))
            End If

            Label32.Text = GetStr(UseStr.L供电输出口)
            Label83.Text = GetStr(UseStr.N供电输出口)

            ' Fourteen output indicators take first argument 6 and second 0 through 13 in order.
            ' That matches the fourteen output captions above: twelve programmable outputs and
            ' then the L and N supply outputs. The last argument is True here, unlike the False
            ' used for the panel rows.
            SetLed(6, 0, PictureBox79, True)
            SetLed(6, 1, PictureBox78, True)
            SetLed(6, 2, PictureBox77, True)
            SetLed(6, 3, PictureBox76, True)
            SetLed(6, 4, PictureBox75, True)
            SetLed(6, 5, PictureBox74, True)
            SetLed(6, 6, PictureBox73, True)
            SetLed(6, 7, PictureBox72, True)
            SetLed(6, 8, PictureBox71, True)
            SetLed(6, 9, PictureBox60, True)
            SetLed(6, 10, PictureBox59, True)
            SetLed(6, 11, PictureBox58, True)
            SetLed(6, 12, PictureBox11, True)
            SetLed(6, 13, PictureBox10, True)

            ' Each programmable output is passed to RemoteOutput with its two buttons. Outputs 1
            ' to 12 map to Btn_11/Btn_12 and then Button1 to Button22 in consecutive pairs.
            RemoteOutput(Config_Output.可编程输出1, Btn_11, Btn_12)
            RemoteOutput(Config_Output.可编程输出2, Button1, Button2)

            RemoteOutput(Config_Output.可编程输出3, Button3, Button4)
            RemoteOutput(Config_Output.可编程输出4, Button5, Button6)
            RemoteOutput(Config_Output.可编程输出5, Button7, Button8)
            RemoteOutput(Config_Output.可编程输出6, Button9, Button10)
            RemoteOutput(Config_Output.可编程输出6, Button9, Button10)
            RemoteOutput(Config_Output.可编程输出7, Button11, Button12)
            RemoteOutput(Config_Output.可编程输出8, Button13, Button14)

            RemoteOutput(Config_Output.可编程输出9, Button15, Button16)
            RemoteOutput(Config_Output.可编程输出10, Button17, Button18)
            RemoteOutput(Config_Output.可编程输出11, Button19, Button20)
            RemoteOutput(Config_Output.可编程输出12, Button21, Button22)


            Label75.Text = ContrMonitorName
            ' ModuleData(5) and ModuleData(10) are tenths, so a raw 12 shows as "V1.2". The
            ' three-part fields are each padded to two digits and joined with dashes, so 7, 3, 5
            ' becomes "07-03-05".
            Label66.Text = "V" & Format(ModuleData(5) / 10, "0.0")
            Label59.Text = Format(ModuleData(7), "00") & "-" & Format(ModuleData(8), "00") & "-" & Format(ModuleData(9), "00")
            Label58.Text = "V" & Format(ModuleData(10) / 10, "0.0")
            Label54.Text = Format(ModuleData(12), "00") & "-" & Format(ModuleData(13), "00") & "-" & Format(ModuleData(14), "00")
            ' The controller clock is built from RealTimeData 100 to 106. The first value gets
            ' "20" in front and, like month, day and each time part, is padded to two digits.
            ' RealTimeData(103) is shown unformatted in parentheses before the hh:mm:ss part.
            Label21.Text = "20" & Format((RealTimeData(100)), "00") & "-" & Format((RealTimeData(101)), "00") & "-" & Format((RealTimeData(102)), "00") & "(" & RealTimeData(103) & ") " & Format((RealTimeData(104)), "00") & ":" & Format((RealTimeData(105)), "00") & ":" & Format((RealTimeData(106)), "00")

        End If
    End Sub
End Class
