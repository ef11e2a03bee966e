' Refreshes a live monitoring form on every timer tick from shared communication flags and the
' data arrays BitData, RealTimeData, ModConfig and ModuleData, which are filled elsewhere. When a
' communication error flag is set, or the monitored controller name differs from the configured
' one, every indicator, status label and alarm list is reset to a neutral placeholder state.
' Otherwise status bits and register words are decoded into LED images, paired visibility
' switches, status texts with timers, two alarm lists, input and output captions, and device
' information. Common_800 helpers (SetLed, SetInput, SetLedOutPut) and lookups such as GetStr,
' GetDisplayStr and DisplayTime_min/sec do the per-item translation.
Imports HAT800.Define
Imports HAT800.Common_800

Partial Public Class frmWatch_832
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick rewrites the whole display. Only two kinds of state carry over between ticks: the
    ''' alarm ListBox contents, which are compared against the new list before rebuilding, and the
    ''' two counter labels' back colors, which drive the blinking.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' VB's Or evaluates all three operands. A name mismatch is handled exactly like a
        ' communication failure, so no array data is decoded in that case.
        If NorleNix.Common.ComData_Err Or NorleNix.Common.Com_Err Or (Not NorleNix.Common.ContrMonitorName = NorleNix.Common.ContrConfigName) Then
            'com_err
            PicLed1.Image = My.Resources.c1
            PicLed2.Image = My.Resources.c1
            PicLed3.Image = My.Resources.c1
            PictureBox57.Image = My.Resources.Gray_ULight
            PictureBox61.Image = My.Resources.Gray_ULight
            Label95.Visible = False
            Label24.Visible = False
            ' Odd-numbered PicL pictures are shown and even ones hidden, which matches the
            ' bit-clear state of the pairs decoded in the healthy branch.
            PicL1.Visible = True
            PicL2.Visible = False
            PicL3.Visible = True
            PicL4.Visible = False
            PicL5.Visible = True
            PicL6.Visible = False
            PicL7.Visible = True
            PicL8.Visible = False
            ' These panels are hidden here and shown again in the healthy branch, after the status
            ' texts are written.
            Panel3.Visible = False
            Panel4.Visible = False
            Panel14.Visible = False
            lbl_Status_S1.Text = "  - - -"
            lbl_Status_S2.Text = "  - - -"
            lbl_Status_S3.Text = "  - - -"
            lbl_Status_Gen.Text = "  - - -"
            lbl_Status_ATS.Text = "  - - -"
            'input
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
            Label31.Text = GetStr(UseStr.QS12开关合闸状态)
            Label40.Text = GetStr(UseStr.QS3开关合闸状态)
            Dim pctrLed As PictureBox
            ' Every child of Panel5 is cast to PictureBox by the loop variable, so the panel must
            ' contain only PictureBox controls or the cast throws.
            For Each pctrLed In Panel5.Controls
                pctrLed.Image = My.Resources.开关_断

            Next
            'output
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
            Label89.Text = GetStr(UseStr.L供电输出口)
            Label90.Text = GetStr(UseStr.N供电输出口)

            Dim pctOutLED As PictureBox
            ' Panel6 has the same rule: each child must be a PictureBox.
            For Each pctOutLED In Panel6.Controls
                pctOutLED.Image = My.Resources.Gray_ULight
            Next

            ' These device information labels get their real values at the end of the healthy
            ' branch.
            Label75.Text = "---"
            Label66.Text = "---"
            Label59.Text = "---"
            Label58.Text = "---"
            Label21.Text = "---"
            S1Master.Visible = False
            S2Master.Visible = False
            S3Master.Visible = False
            FlowLayoutPanel1.Visible = False
            S1Start.Visible = False
            S1Stop.Visible = False
            S2Start.Visible = False
            S2Stop.Visible = False
            S3Start.Visible = False
            S3Stop.Visible = False
            ' Both alarm lists are emptied. On the first healthy tick, the count comparison then
            ' sees a difference and fills them again.
            ListBox1.Items.Clear()

            ListBox2.Items.Clear()
            ' The counters drop to zero, but the labels' back colors are left as they were, so a
            ' yellow or red background can remain.
            Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            Label10.Text = GetStr(UseStr.故障报警) & "(0)"
        Else

            ' The healthy branch starts here, when communication is up and the controller name
            ' matches.
            S1Master.Text = GetStr(UseStr.S1主用)
            S2Master.Text = GetStr(UseStr.S2主用)
            S3Master.Text = GetStr(UseStr.S3主用)
            S1Master.Visible = True
            S2Master.Visible = True
            S3Master.Visible = True
            ' Types 0, 1 and 6 each make exactly one start/stop pair visible (0 gives S2, 1 gives
            ' S1, 6 gives S3), so a generic caption is used. Every other type gets per-source
            ' captions.
            Select Case ModConfig(Config.AuxModuleType)
                Case 0, 1, 6
                    S1Start.Text = GetStr(UseStr.发电机组开机)
                    S1Stop.Text = GetStr(UseStr.发电机组停机)
                    S2Start.Text = GetStr(UseStr.发电机组开机)
                    S2Stop.Text = GetStr(UseStr.发电机组停机)
                    S3Start.Text = GetStr(UseStr.发电机组开机)
                    S3Stop.Text = GetStr(UseStr.发电机组停机)
                Case Else
                    S1Start.Text = GetStr(UseStr.S1发电机组开机)
                    S1Stop.Text = GetStr(UseStr.S1发电机组停机)
                    S2Start.Text = GetStr(UseStr.S2发电机组开机)
                    S2Stop.Text = GetStr(UseStr.S2发电机组停机)
                    S3Start.Text = GetStr(UseStr.S3发电机组开机)
                    S3Stop.Text = GetStr(UseStr.S3发电机组停机)
            End Select

            FlowLayoutPanel1.Visible = True
            Dim ATS_GENTemp As Integer = ModConfig(Config.AuxModuleType)
            ' Button visibility depends only on AuxModuleType. S1 shows for 1, 3, 5 and 7; S2 for
            ' 0, 3, 4 and 7; S3 for 4, 5, 6 and 7. For example, type 3 shows the S1 and S2 pairs,
            ' and type 2 shows none. IIf returns Object, which is converted to Boolean on
            ' assignment.
            S1Start.Visible = IIf(ATS_GENTemp = 1 Or ATS_GENTemp = 3 Or ATS_GENTemp = 5 Or ATS_GENTemp = 7, True, False)
            S1Stop.Visible = IIf(ATS_GENTemp = 1 Or ATS_GENTemp = 3 Or ATS_GENTemp = 5 Or ATS_GENTemp = 7, True, False)

            S2Start.Visible = IIf(ATS_GENTemp = 0 Or ATS_GENTemp = 3 Or ATS_GENTemp = 4 Or ATS_GENTemp = 7, True, False)
            S2Stop.Visible = IIf(ATS_GENTemp = 0 Or ATS_GENTemp = 3 Or ATS_GENTemp = 4 Or ATS_GENTemp = 7, True, False)

            S3Start.Visible = IIf(ATS_GENTemp = 4 Or ATS_GENTemp = 5 Or ATS_GENTemp = 6 Or ATS_GENTemp = 7, True, False)
            S3Stop.Visible = IIf(ATS_GENTemp = 4 Or ATS_GENTemp = 5 Or ATS_GENTemp = 6 Or ATS_GENTemp = 7, True, False)

            Label95.Visible = True
            Label24.Visible = True

            ' Bit 11 of BitData(9) selects one of two mode captions for Label95.
            If BitState(BitData(9), 11) = True Then

                Label95.Text = GetStr(UseStr.自投自复)

            Else

                Label95.Text = GetStr(UseStr.自投不自复)
            End If

            ' Label24's text comes from ACMainUse_E_830, keyed by register word 98.
            Label24.Text = ACMainUse_E_830(RealTimeData(98))
            ' BitData(1), BitData(2) and BitData(11), each at bit 0, drive PicLed1, PicLed2 and
            ' PicLed3: c2 when the bit is set, c1 when it is clear.
            If BitState(BitData(1), 0) = True Then
                PicLed1.Image = My.Resources.c2
            Else
                PicLed1.Image = My.Resources.c1
            End If
            ' Each PicL pair is mutually exclusive, so exactly one picture of the pair is visible.
            ' Bit 4 of BitData(7) selects between PicL1 and PicL2.
            If BitState(BitData(7), 4) = True Then
                PicL1.Visible = False
                PicL2.Visible = True
            Else
                PicL1.Visible = True
                PicL2.Visible = False
            End If
            If BitState(BitData(2), 0) = True Then
                PicLed2.Image = My.Resources.c2
            Else
                PicLed2.Image = My.Resources.c1
            End If

            If BitState(BitData(11), 0) = True Then
                PicLed3.Image = My.Resources.c2
            Else
                PicLed3.Image = My.Resources.c1
            End If
            ' Bit 5 of BitData(7) switches the PicL3/PicL4 pair. This bit and bit 4 are read again
            ' later by SetInput for PictureBox32 and PictureBox33.
            If BitState(BitData(7), 5) = True Then
                PicL3.Visible = False
                PicL4.Visible = True
            Else
                PicL3.Visible = True
                PicL4.Visible = False
            End If

            ' Bits 6 and 8 of BitData(10) switch the PicL5/PicL6 and PicL7/PicL8 pairs. SetInput
            ' reads the same bits further down.
            If BitState(BitData(10), 6) = True Then
                PicL5.Visible = False
                PicL6.Visible = True
            Else
                PicL5.Visible = True
                PicL6.Visible = False
            End If
            If BitState(BitData(10), 8) = True Then
                PicL7.Visible = False
                PicL8.Visible = True
            Else
                PicL7.Visible = True
                PicL8.Visible = False
            End If
            ' Bit 8 of BitData(0) lights exactly one of the two indicators; set lights
            ' PictureBox61, clear lights PictureBox57.
            If BitState(BitData(0), 8) = True Then
                PictureBox57.Image = My.Resources.Gray_ULight
                PictureBox61.Image = My.Resources.LED亮
            Else
                PictureBox57.Image = My.Resources.LED亮
                PictureBox61.Image = My.Resources.Gray_ULight
            End If
            ' Each status label uses two register words: a state index (here 88) looked up with
            ' GetDisplayStr, and a timer word (here 89). A timer of zero adds no time. If bit 15
            ' is set, the low 15 bits are minutes; otherwise the whole word is seconds. For
            ' example, &H8005 gives DisplayTime_min(5), and &H0005 gives DisplayTime_sec(5).
            If RealTimeData(89) = 0 Then
                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88))
            Else
                If BitState(RealTimeData(89), 15) = True Then
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & " " & DisplayTime_min(RealTimeData(89) And &H7FFFS)
                Else
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & " " & DisplayTime_sec(RealTimeData(89))

                End If
            End If
            ' This is the same pattern for S2, using index word 90 and timer word 91.
            If RealTimeData(91) = 0 Then
                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90))
            Else
                If BitState(RealTimeData(91), 15) = True Then
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & " " & DisplayTime_min(RealTimeData(91) And &H7FFFS)
                Else
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & " " & DisplayTime_sec(RealTimeData(91))
                End If
            End If
            ' S3 uses index word 96 and timer word 97, which sit out of order after the Gen and
            ' ATS words.
            If RealTimeData(97) = 0 Then
                lbl_Status_S3.Text = GetDisplayStr(Status_S3_C, Status_S3_TW, Status_S3_E, RealTimeData(96))
            Else
                If BitState(RealTimeData(97), 15) = True Then
                    lbl_Status_S3.Text = GetDisplayStr(Status_S3_C, Status_S3_TW, Status_S3_E, RealTimeData(96)) & " " & DisplayTime_min(RealTimeData(97) And &H7FFFS)
                Else
                    lbl_Status_S3.Text = GetDisplayStr(Status_S3_C, Status_S3_TW, Status_S3_E, RealTimeData(96)) & " " & DisplayTime_sec(RealTimeData(97))
                End If
            End If

            ' The Gen status uses index word 92 and timer word 93, with the 832 Gen tables.
            If RealTimeData(93) = 0 Then
                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_832_C, Status_Gen_832_TW, Status_Gen_832_E, RealTimeData(92))
            Else
                If BitState(RealTimeData(93), 15) = True Then
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_832_C, Status_Gen_832_TW, Status_Gen_832_E, RealTimeData(92)) & " " & DisplayTime_min(RealTimeData(93) And &H7FFFS)
                Else
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_832_C, Status_Gen_832_TW, Status_Gen_832_E, RealTimeData(92)) & " " & DisplayTime_sec(RealTimeData(93))
                End If
            End If
            ' The ATS status uses index word 94 and timer word 95, with the 832 ATS tables.
            If RealTimeData(95) = 0 Then
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_832_C, Status_ATS_832_TW, Status_ATS_832_E, RealTimeData(94))
            Else
                If BitState(RealTimeData(95), 15) = True Then
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_832_C, Status_ATS_832_TW, Status_ATS_832_E, RealTimeData(94)) & " " & DisplayTime_min(RealTimeData(95) And &H7FFFS)
                Else
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_832_C, Status_ATS_832_TW, Status_ATS_832_E, RealTimeData(94)) & " " & DisplayTime_sec(RealTimeData(95))
                End If
            End If

            ' The panels are made visible again only after all status texts have been filled in.
            Panel3.Visible = True
            Panel4.Visible = True
            Panel14.Visible = True

            'ATS indicator
            Common_800.SetLed(1, 9, PictureBox1, False)
            Common_800.SetLed(1, 10, PictureBox2, False)
            Common_800.SetLed(1, 13, PictureBox3, False)
            Common_800.SetLed(1, 14, PictureBox4, False)
            Common_800.SetLed(1, 11, PictureBox5, False)
            Common_800.SetLed(1, 12, PictureBox6, False)
            Common_800.SetLed(2, 9, PictureBox28, False)
            Common_800.SetLed(2, 10, PictureBox16, False)
            Common_800.SetLed(2, 13, PictureBox15, False)
            Common_800.SetLed(2, 14, PictureBox14, False)
            Common_800.SetLed(2, 11, PictureBox13, False)
            Common_800.SetLed(2, 12, PictureBox12, False)
            Common_800.SetLed(11, 9, PictureBox71, False)
            Common_800.SetLed(11, 10, PictureBox65, False)
            Common_800.SetLed(11, 13, PictureBox64, False)
            Common_800.SetLed(11, 14, PictureBox63, False)
            Common_800.SetLed(11, 11, PictureBox60, False)
            Common_800.SetLed(11, 12, PictureBox59, False)

            ' The warning list is built from BitData(4) bits 0 to 6, in a fixed order, so the same
            ' active bits always produce the same sequence.
            Dim strList As List(Of String) = New List(Of String)
            If BitState(BitData(4), 0) = True Then strList.Add(GetStr(UseStr.S1负载过流警告))
            If BitState(BitData(4), 1) = True Then strList.Add(GetStr(UseStr.S2负载过流警告))
            If BitState(BitData(4), 6) = True Then strList.Add(GetStr(UseStr.S3负载过流警告))

            If BitState(BitData(4), 2) = True Then strList.Add(GetStr(UseStr.强制分断警告报警))
            If BitState(BitData(4), 3) = True Then strList.Add(GetStr(UseStr.电池欠压警告))
            If BitState(BitData(4), 4) = True Then strList.Add(GetStr(UseStr.电池过压警告))
            If BitState(BitData(4), 5) = True Then strList.Add(GetStr(UseStr.同步失败警告))
            ' ListBox1 is rebuilt only when the count differs or a new string is missing from it.
            ' When nothing changed, the items are left untouched, so the selection and scroll
            ' position survive the tick. For example, the same count with one entry replaced fails
            ' Contains and forces a rebuild.
            If strList.Count <> ListBox1.Items.Count Then
                ListBox1.Items.Clear()
                ListBox1.Items.AddRange(strList.ToArray())
            Else
                For Each sTmp In strList
                    If ListBox1.Items.Contains(sTmp) = False Then
                        ListBox1.Items.Clear()
                        ListBox1.Items.AddRange(strList.ToArray())
                        Exit For
                    End If
                Next
            End If

            If ListBox1.Items.Count > 0 Then
                Label57.Text = GetStr(UseStr.警告报警) & "(" + CStr(ListBox1.Items.Count) + ")"
                ' While any warning is present, the back color flips between yellow and white on
                ' every tick, which makes the label blink. When the count returns to zero, the
                ' color is left as it last was.
                If Label57.BackColor <> Color.Yellow Then
                    Label57.BackColor = Color.Yellow

                Else
                    Label57.BackColor = Color.White
                End If


            Else
                Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            End If

            ' The same list object is reused for faults. Most bits come from BitData(3); bits 8
            ' and 9 of BitData(4) add the S3 entries.
            strList.Clear()
            If BitState(BitData(3), 1) = True Then strList.Add(GetStr(UseStr.S1合闸失败))
            If BitState(BitData(3), 2) = True Then strList.Add(GetStr(UseStr.S1分闸失败))
            If BitState(BitData(3), 4) = True Then strList.Add(GetStr(UseStr.S2合闸失败))
            If BitState(BitData(3), 5) = True Then strList.Add(GetStr(UseStr.S2分闸失败))
            If BitState(BitData(3), 6) = True Then strList.Add(GetStr(UseStr.S3合闸失败))
            If BitState(BitData(3), 7) = True Then strList.Add(GetStr(UseStr.S3分闸失败))

            If BitState(BitData(3), 10) = True Then strList.Add(GetStr(UseStr.S12合闸失败))
            If BitState(BitData(3), 11) = True Then strList.Add(GetStr(UseStr.S12分闸失败))

            If BitState(BitData(3), 8) = True Then strList.Add(GetStr(UseStr.S1负载过流跳闸))
            If BitState(BitData(3), 9) = True Then strList.Add(GetStr(UseStr.S2负载过流跳闸))
            If BitState(BitData(4), 8) = True Then strList.Add(GetStr(UseStr.S3负载过流跳闸))

            If BitState(BitData(3), 10) = True Then strList.Add(GetStr(UseStr.强制分断故障))
            If BitState(BitData(3), 11) = True Then strList.Add(GetStr(UseStr.S1发电机组故障))
            If BitState(BitData(3), 12) = True Then strList.Add(GetStr(UseStr.S2发电机组故障))
            If BitState(BitData(4), 9) = True Then strList.Add(GetStr(UseStr.S3发电机组故障))
            If BitState(BitData(3), 13) = True Then strList.Add(GetStr(UseStr.开关脱扣报警))
            If BitState(BitData(3), 14) = True Then strList.Add(GetStr(UseStr.同步失败故障))

            ' ListBox2 uses the same rebuild-only-on-change rule as ListBox1.
            If strList.Count <> ListBox2.Items.Count Then
                ListBox2.Items.Clear()
                ListBox2.Items.AddRange(strList.ToArray())
            Else
                For Each sTmp In strList
                    If ListBox2.Items.Contains(sTmp) = False Then
                        ListBox2.Items.Clear()
                        ListBox2.Items.AddRange(strList.ToArray())
                        Exit For
                    End If
                Next
            End If

            If ListBox2.Items.Count > 0 Then
                Label10.Text = GetStr(UseStr.故障报警) & "(" + CStr(ListBox2.Items.Count) + ")"
                ' This is the red/white equivalent of the warning blink. The back color is not
                ' reset when the fault count drops to zero.
                If Label10.BackColor <> Color.Red Then
                    Label10.BackColor = Color.Red

                Else
                    Label10.BackColor = Color.White
                End If

            Else
                Label10.Text = GetStr(UseStr.故障报警) & "(0)"
            End If

            'input
            Label65.Text = GetDisplayStr(Input_832_C, Input_832_TW, Input_832_E, ModConfig(Config.Input_1))
            Label64.Text = GetDisplayStr(Input_832_C, Input_832_TW, Input_832_E, ModConfig(Config.Input_2))
            Label63.Text = GetDisplayStr(Input_832_C, Input_832_TW, Input_832_E, ModConfig(Config.Input_3))
            Label62.Text = GetDisplayStr(Input_832_C, Input_832_TW, Input_832_E, ModConfig(Config.Input_4))

            Label36.Text = GetDisplayStr(Input_832_C, Input_832_TW, Input_832_E, ModConfig(Config.Input_5))
            Label37.Text = GetDisplayStr(Input_832_C, Input_832_TW, Input_832_E, ModConfig(Config.Input_6))
            Label38.Text = GetDisplayStr(Input_832_C, Input_832_TW, Input_832_E, ModConfig(Config.Input_7))
            Label39.Text = GetDisplayStr(Input_832_C, Input_832_TW, Input_832_E, ModConfig(Config.Input_8))
            Label61.Text = GetStr(UseStr.QS1开关合闸状态)
            Label60.Text = GetStr(UseStr.QS2开关合闸状态)
            Label31.Text = GetStr(UseStr.QS12开关合闸状态)
            Label40.Text = GetStr(UseStr.QS3开关合闸状态)

            ' The first argument 5 covers the eight programmable inputs on bits 0 to 7. Words 7
            ' and 10 reuse the bits that switched the PicL pairs, so switch state appears both as
            ' the pair image and as an input LED.
            Common_800.SetInput(5, 0, PictureBox37)
            Common_800.SetInput(5, 1, PictureBox36)
            Common_800.SetInput(5, 2, PictureBox35)
            Common_800.SetInput(5, 3, PictureBox34)
            Common_800.SetInput(5, 4, PictureBox23)
            Common_800.SetInput(5, 5, PictureBox24)
            Common_800.SetInput(5, 6, PictureBox25)
            Common_800.SetInput(5, 7, PictureBox26)
            Common_800.SetInput(7, 4, PictureBox33)
            Common_800.SetInput(10, 8, PictureBox73)
            Common_800.SetInput(7, 5, PictureBox32)
            Common_800.SetInput(10, 6, PictureBox29)

            ' Each output caption is the configured function code at Config.Output_n, looked up in
            ' the three Output_832 tables.
            Label74.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_1))
            Label73.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_2))
            Label72.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_3))
            Label71.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_4))
            Label70.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_5))
            Label69.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_6))

            Label17.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_7))
            Label18.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_8))
            Label19.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_9))
            Label33.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_10))
            Label34.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_11))
            Label35.Text = GetDisplayStr(Output_832_C, Output_832_TW, Output_832_E, ModConfig(Config.Output_12))
            Label89.Text = GetStr(UseStr.L供电输出口)
            Label90.Text = GetStr(UseStr.N供电输出口)

            ' Each call passes the configured code at Output_n and the ModConfig entry one index
            ' before it, plus word 6 and a bit index. Output_1 maps to bit 0 and so on up to
            ' Output_12 on bit 11.
            Common_800.SetLedOutPut(ModConfig(Config.Output_1), ModConfig(Config.Output_1 - 1), 6, 0, PictureBox46, True)
            Common_800.SetLedOutPut(ModConfig(Config.Output_2), ModConfig(Config.Output_2 - 1), 6, 1, PictureBox45, True)
            Common_800.SetLedOutPut(ModConfig(Config.Output_3), ModConfig(Config.Output_3 - 1), 6, 2, PictureBox44, True)
            Common_800.SetLedOutPut(ModConfig(Config.Output_4), ModConfig(Config.Output_4 - 1), 6, 3, PictureBox43, True)
            Common_800.SetLedOutPut(ModConfig(Config.Output_5), ModConfig(Config.Output_5 - 1), 6, 4, PictureBox42, True)
            Common_800.SetLedOutPut(ModConfig(Config.Output_6), ModConfig(Config.Output_6 - 1), 6, 5, PictureBox41, True)

            Common_800.SetLedOutPut(ModConfig(Config.Output_7), ModConfig(Config.Output_7 - 1), 6, 6, PictureBox17, True)
            Common_800.SetLedOutPut(ModConfig(Config.Output_8), ModConfig(Config.Output_8 - 1), 6, 7, PictureBox18, True)
            Common_800.SetLedOutPut(ModConfig(Config.Output_9), ModConfig(Config.Output_9 - 1), 6, 8, PictureBox19, True)
            Common_800.SetLedOutPut(ModConfig(Config.Output_10), ModConfig(Config.Output_10 - 1), 6, 9, PictureBox20, True)
            Common_800.SetLedOutPut(ModConfig(Config.Output_11), ModConfig(Config.Output_11 - 1), 6, 10, PictureBox21, True)
            Common_800.SetLedOutPut(ModConfig(Config.Output_12), ModConfig(Config.Output_12 - 1), 6, 11, PictureBox22, True)
            ' Bits 12 and 13 of word 6 light the indicators beside the L and N supply captions,
            ' Label89 and Label90.
            Common_800.SetLed(6, 12, PictureBox56, True)
            Common_800.SetLed(6, 13, PictureBox58, True)

            ' Each output's config slot is paired with two buttons, which RemoteOutput configures
            ' for that output.
            RemoteOutput(Config.Output_1, Btn_11, Btn_12)
            RemoteOutput(Config.Output_2, Button1, Button2)
            RemoteOutput(Config.Output_3, Button3, Button4)
            RemoteOutput(Config.Output_4, Button5, Button6)
            RemoteOutput(Config.Output_5, Button7, Button8)
            RemoteOutput(Config.Output_6, Button9, Button10)
            RemoteOutput(Config.Output_6, Button9, Button10)
            RemoteOutput(Config.Output_7, Button11, Button12)
            RemoteOutput(Config.Output_8, Button13, Button14)
            RemoteOutput(Config.Output_9, Button15, Button16)
            RemoteOutput(Config.Output_10, Button17, Button18)
            RemoteOutput(Config.Output_11, Button19, Button20)
            RemoteOutput(Config.Output_12, Button21, Button22)
            ' Label75 shows the same monitor name that the top-level condition compared against
            ' the configured name.
            Label75.Text = NorleNix.Common.ContrMonitorName
            ' The stored value is in tenths, so 123 is shown as "V12.3".
            Label66.Text = "V" + Format(ModuleData(5) / 10, "0.0")
            ' Three words are each padded to two digits and joined with dashes; for example, 7, 3
            ' and 15 give "07-03-15".
            Label59.Text = Format(ModuleData(7), "00") + "-" + Format(ModuleData(8), "00") + "-" + Format(ModuleData(9), "00")
            Label58.Text = "V" + Format(ModuleData(10) / 10, "0.0")
            ' The format is "20" plus the two-digit year word, then month and day, then word 103
            ' masked to its low 16 bits in parentheses, then the time. For example, the time words
            ' 9, 8 and 7 give "09:08:07".
            Label21.Text = "20" + Format(RealTimeData(100), "00") + "-" + Format(RealTimeData(101), "00") + "-" + Format(RealTimeData(102), "00") + "(" + CStr(RealTimeData(103) And &HFFFF) + ") " + Format(RealTimeData(104), "00") + ":" + Format(RealTimeData(105), "00") + ":" + Format(RealTimeData(106), "00")
        End If


    End Sub
End Class
