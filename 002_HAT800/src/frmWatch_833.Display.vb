' Refreshes a device monitoring form once per Timer1 tick by reading the BitData, RealTimeData,
' ModConfig and ModuleData arrays, which this file only reads, and rewriting labels, LED pictures,
' list boxes and button visibility from them. Timer1_Tick takes one of two paths. On a
' communication error or a controller name mismatch it resets every control to a neutral
' placeholder state and returns before any array is read. Otherwise it rebuilds the whole display
' in a fixed order. Several controls are driven twice from the same bits, such as PicL1/PicL2 and
' PictureBox33, so both must change together.
#Region " Imports "

Imports HAT800.Common_800
Imports NorleNix.Common
Imports Enums
Imports System.Runtime.InteropServices

#End Region

Partial Public Class frmWatch_833
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread on each timer tick, so every control write here is direct. Each value
    ''' is recomputed from the arrays on every tick. No state persists between ticks except the list
    ''' box contents and the alternating alarm label colours.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Or is not short-circuiting, so all three conditions are evaluated. A monitor name that
        ' differs from the configured name is treated the same as a link error, and the form shows
        ' no live data for the wrong controller type.
        If ComData_Err Or Com_Err Or (ContrMonitorName <> ContrConfigName) Then
            ' The placeholder images match the images the live path uses when the related bits are
            ' clear, so the form shows an off state rather than stale values.
            PicLed1.Image = My.Resources.c1
            PicLed2.Image = My.Resources.c1
            PicLed3.Image = My.Resources.c1
            PictureBox57.Image = My.Resources.Gray_ULight
            PictureBox61.Image = My.Resources.Gray_ULight
            ' PicL1/PicL3/PicL5 visible with their partners hidden is the same combination the
            ' live path shows when bits 4 and 5 of word 7 and bit 6 of word 10 are clear.
            PicL1.Visible = True
            PicL2.Visible = False
            PicL3.Visible = True
            PicL4.Visible = False
            PicL5.Visible = True
            PicL6.Visible = False

            Label95.Visible = False
            Label89.Visible = False
            Label41.Visible = False

            Panel3.Visible = False
            Panel4.Visible = False
            Panel14.Visible = False

            ' Labels go back to the generic port names from GetStr. The live path replaces them
            ' with names looked up through ModConfig, so the configured names never survive a
            ' disconnect.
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
            Label40.Text = GetStr(UseStr.QS3开关合闸状态)

            ' The For Each casts every child of Panel5 to PictureBox. A control of any other type
            ' placed in the panel would raise an InvalidCastException on each error tick.
            For Each pic As PictureBox In Panel5.Controls
                pic.Image = My.Resources.开关_断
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


            Label31.Text = GetStr(UseStr.L供电输出口)
            Label88.Text = GetStr(UseStr.N供电输出口)

            ' Panel6 has the same requirement: every child must be a PictureBox.
            For Each pic As PictureBox In Panel6.Controls
                pic.Image = My.Resources.Gray_ULight
            Next

            Label75.Text = "---"
            Label66.Text = "---"
            Label59.Text = "---"
            Label58.Text = "---"
            Label54.Text = "---"
            Label21.Text = "---"

            ' The combo box and the start/stop buttons are hidden so no command can be issued
            ' while the data is invalid. The live path makes them visible again.
            ComboBox1.Visible = False
            FlowLayoutPanel1.Visible = False
            S1Start.Visible = False
            S1Stop.Visible = False
            S2Start.Visible = False
            S2Stop.Visible = False
            S3Start.Visible = False
            S3Stop.Visible = False

            lbl_Status_S1.Text = "  - - -"
            lbl_Status_S2.Text = "  - - -"
            lbl_Status_S3.Text = "  - - -"
            lbl_Status_Gen.Text = "  - - -"
            lbl_Status_ATS.Text = "  - - -"

            ' Clearing both lists here also makes the next live tick rebuild them, because the
            ' item count will differ whenever any alarm is active.
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            Label10.Text = GetStr(UseStr.故障报警) & "(0)"
            ' Exit Sub stops the tick before any data array is read, so nothing below ever runs on
            ' invalid data.
            Exit Sub
        End If

        Label41.Visible = BitState(BitData(0), 9)

        ComboBox1.Visible = True
        ' ComboBox1 is resynced to ModConfig(6) on each tick, but not while its list is open or
        ' while its Tag evaluates true. This keeps a pending user choice from being overwritten by
        ' the polled value.
        If (Not ComboBox1.DroppedDown) And (Not ComboBox1.Tag) Then ComboBox1.SelectedIndex = ModConfig(6)

        ' ModConfig(7) values 0, 1 and 6 make only one start/stop pair visible below, so the
        ' generic caption is used. Values 3, 4, 5 and 7 show two or three pairs, so each caption
        ' carries its S1/S2/S3 prefix.
        Select Case ModConfig(7)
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
        ' Visibility table keyed on ModConfig(7): S1 for 1, 3, 5, 7; S2 for 0, 3, 4, 7; S3 for 4,
        ' 5, 6, 7. For example, 3 shows S1 and S2, 6 shows only S3, and 2 matches no list, so no
        ' pair is shown. IIf returns Object, which is converted to Boolean on assignment.
        S1Start.Visible = IIf((ModConfig(7) = 1) Or (ModConfig(7) = 3) Or (ModConfig(7) = 5) Or (ModConfig(7) = 7), True, False)
        S1Stop.Visible = IIf((ModConfig(7) = 1) Or (ModConfig(7) = 3) Or (ModConfig(7) = 5) Or (ModConfig(7) = 7), True, False)
        S2Start.Visible = IIf((ModConfig(7) = 0) Or (ModConfig(7) = 3) Or (ModConfig(7) = 4) Or (ModConfig(7) = 7), True, False)
        S2Stop.Visible = IIf((ModConfig(7) = 0) Or (ModConfig(7) = 3) Or (ModConfig(7) = 4) Or (ModConfig(7) = 7), True, False)
        S3Start.Visible = IIf((ModConfig(7) = 4) Or (ModConfig(7) = 5) Or (ModConfig(7) = 6) Or (ModConfig(7) = 7), True, False)
        S3Stop.Visible = IIf((ModConfig(7) = 4) Or (ModConfig(7) = 5) Or (ModConfig(7) = 6) Or (ModConfig(7) = 7), True, False)

        Label95.Visible = True
        Label89.Visible = True
        ' Bit 11 of word 9 selects which of the two mode captions Label95 shows. Label95 is always
        ' visible on this path.
        If BitState(BitData(9), 11) Then
            Label95.Text = GetStr(UseStr.自投自复)
        Else
            Label95.Text = GetStr(UseStr.自投不自复)
        End If
        ' RealTimeData(98) is passed straight to ACMainUse_E_830. Its range is whatever that
        ' function accepts.
        Label89.Text = ACMainUse_E_830(RealTimeData(98))


        ' Each of the three LEDs reads bit 0 of a different word (1, 2 and 11): c2 when the bit is
        ' set, c1 when it is clear.
        If BitState(BitData(1), 0) Then
            PicLed1.Image = My.Resources.c2
        Else
            PicLed1.Image = My.Resources.c1
        End If

        ' Exactly one picture of each PicL pair is visible at a time. The same bit pairs (7,4),
        ' (7,5) and (10,6) later drive PictureBox33, 32 and 29 through SetInput.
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

        If BitState(BitData(11), 0) Then
            PicLed3.Image = My.Resources.c2
        Else
            PicLed3.Image = My.Resources.c1
        End If

        If BitState(BitData(7), 5) Then
            PicL3.Visible = False
            PicL4.Visible = True
        Else
            PicL3.Visible = True
            PicL4.Visible = False
        End If

        If BitState(BitData(10), 6) Then
            PicL5.Visible = False
            PicL6.Visible = True
        Else
            PicL5.Visible = True
            PicL6.Visible = False
        End If

        ' Bit 8 of word 0 lights exactly one of PictureBox57 and PictureBox61, never both and
        ' never neither.
        If BitState(BitData(0), 8) Then
            PictureBox57.Image = My.Resources.Gray_ULight
            PictureBox61.Image = My.Resources.LED亮
        Else
            PictureBox57.Image = My.Resources.LED亮
            PictureBox61.Image = My.Resources.Gray_ULight
        End If

        ' Each status line uses a pair of words: the even word selects the text through
        ' GetDisplayStr, and the odd word holds a timer. A timer of 0 adds nothing. With bit 15
        ' set, the low 15 bits go to DisplayTime_min. Otherwise the whole word goes to
        ' DisplayTime_sec. For example, &H8005 passes 5 to DisplayTime_min, and 30 passes 30 to
        ' DisplayTime_sec.
        If RealTimeData(89) = 0 Then
            lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88))
        Else
            If BitState(RealTimeData(89), 15) Then
                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & " " & DisplayTime_min(RealTimeData(89) And &H7FFF)
            Else
                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & " " & DisplayTime_sec(RealTimeData(89))
            End If
        End If
        If RealTimeData(91) = 0 Then
            lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90))
        Else
            If BitState(RealTimeData(91), 15) Then
                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & " " & DisplayTime_min(RealTimeData(91) And &H7FFF)
            Else
                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & " " & DisplayTime_sec(RealTimeData(91))
            End If
        End If
        ' S3 uses words 96/97, not the next pair in sequence. The generator and ATS lines use
        ' 92/93 and 94/95.
        If RealTimeData(97) = 0 Then
            lbl_Status_S3.Text = GetDisplayStr(Status_S3_C, Status_S3_TW, Status_S3_E, RealTimeData(96))
        Else
            If BitState(RealTimeData(97), 15) Then
                lbl_Status_S3.Text = GetDisplayStr(Status_S3_C, Status_S3_TW, Status_S3_E, RealTimeData(96)) & " " & DisplayTime_min(RealTimeData(97) And &H7FFF)
            Else
                lbl_Status_S3.Text = GetDisplayStr(Status_S3_C, Status_S3_TW, Status_S3_E, RealTimeData(96)) & " " & DisplayTime_sec(RealTimeData(97))
            End If
        End If
        If RealTimeData(93) = 0 Then
            lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_833_C, Status_Gen_833_TW, Status_Gen_833_E, RealTimeData(92))
        Else
            If BitState(RealTimeData(93), 15) Then
                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_833_C, Status_Gen_833_TW, Status_Gen_833_E, RealTimeData(92)) & " " & DisplayTime_min(RealTimeData(93) And &H7FFF)
            Else
                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_833_C, Status_Gen_833_TW, Status_Gen_833_E, RealTimeData(92)) & " " & DisplayTime_sec(RealTimeData(93))
            End If
        End If
        If RealTimeData(95) = 0 Then
            lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_833_C, Status_ATS_833_TW, Status_ATS_833_E, RealTimeData(94))
        Else
            If BitState(RealTimeData(95), 15) Then
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_833_C, Status_ATS_833_TW, Status_ATS_833_E, RealTimeData(94)) & " " & DisplayTime_min(RealTimeData(95) And &H7FFF)
            Else
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_833_C, Status_ATS_833_TW, Status_ATS_833_E, RealTimeData(94)) & " " & DisplayTime_sec(RealTimeData(95))
            End If
        End If

        Panel3.Visible = True
        Panel4.Visible = True
        Panel14.Visible = True

        ' The three columns read words 1, 2 and 11 with the same bit order (9, 10, 13, 14, 11,
        ' 12), so matching rows across the columns show the same bit for each source.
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

        SetLed(11, 9, PictureBox71, False)
        SetLed(11, 10, PictureBox65, False)
        SetLed(11, 13, PictureBox64, False)
        SetLed(11, 14, PictureBox63, False)
        SetLed(11, 11, PictureBox60, False)
        SetLed(11, 12, PictureBox59, False)


        ' The warning list is rebuilt from word 4 on each tick. The order of the Add calls sets
        ' the display order, which is why bit 6 appears after bit 1 and before bit 2.
        Dim list As New List(Of String)
        If BitState(BitData(4), 0) Then
            list.Add(GetStr(UseStr.S1负载过流警告))
        End If
        If BitState(BitData(4), 1) Then
            list.Add(GetStr(UseStr.S2负载过流警告))
        End If
        If BitState(BitData(4), 6) Then
            list.Add(GetStr(UseStr.S3负载过流警告))
        End If
        If BitState(BitData(4), 2) Then
            list.Add(GetStr(UseStr.强制分断警告报警))
        End If
        If BitState(BitData(4), 3) Then
            list.Add(GetStr(UseStr.电池欠压警告))
        End If
        If BitState(BitData(4), 4) Then
            list.Add(GetStr(UseStr.电池过压警告))
        End If
        If BitState(BitData(4), 5) Then
            list.Add(GetStr(UseStr.同步失败警告))
        End If

        ' The ListBox is repopulated only when the count differs or an expected string is missing.
        ' Clearing it on every tick would drop the user's selection and scroll position each time.
        ' An unchanged set, even in a different order, leaves the box as it is.
        If list.Count <> ListBox1.Items.Count Then
            ListBox1.Items.Clear()
            ListBox1.Items.AddRange(list.ToArray)
        Else
            For Each item As String In list
                If Not ListBox1.Items.Contains(item) Then
                    ListBox1.Items.Clear()
                    ListBox1.Items.AddRange(list.ToArray)
                    Exit For
                End If
            Next
        End If

        ' While any warning is present, the label flips between yellow and white on each tick, so
        ' one blink cycle takes two ticks. The count in brackets comes from ListBox1, not from
        ' list.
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


        ' The same List instance is cleared and reused for faults. Faults mix bits from word 3
        ' (1–2, 4–14) with word 4 bits 8–15. Word 4 bits 0–6 are the warnings above.
        list.Clear()
        If BitState(BitData(3), 1) Then
            list.Add(GetStr(UseStr.S1合闸失败))
        End If
        If BitState(BitData(3), 2) Then
            list.Add(GetStr(UseStr.S1分闸失败))
        End If
        If BitState(BitData(3), 4) Then
            list.Add(GetStr(UseStr.S2合闸失败))
        End If
        If BitState(BitData(3), 5) Then
            list.Add(GetStr(UseStr.S2分闸失败))
        End If
        If BitState(BitData(3), 6) Then
            list.Add(GetStr(UseStr.S3合闸失败))
        End If
        If BitState(BitData(3), 7) Then
            list.Add(GetStr(UseStr.S3分闸失败))
        End If
        If BitState(BitData(3), 8) Then
            list.Add(GetStr(UseStr.S1负载过流跳闸))
        End If
        If BitState(BitData(3), 9) Then
            list.Add(GetStr(UseStr.S2负载过流跳闸))
        End If
        If BitState(BitData(4), 8) Then
            list.Add(GetStr(UseStr.S3负载过流跳闸))
        End If
        If BitState(BitData(3), 10) Then
            list.Add(GetStr(UseStr.强制分断故障))
        End If
        If BitState(BitData(3), 11) Then
            list.Add(GetStr(UseStr.S1发电机组故障))
        End If
        If BitState(BitData(3), 12) Then
            list.Add(GetStr(UseStr.S2发电机组故障))
        End If
        If BitState(BitData(4), 9) Then
            list.Add(GetStr(UseStr.S3发电机组故障))
        End If
        If BitState(BitData(3), 13) Then
            list.Add(GetStr(UseStr.开关脱扣报警))
        End If
        If BitState(BitData(3), 14) Then
            list.Add(GetStr(UseStr.同步失败故障))
        End If
        If BitState(BitData(4), 10) Then
            list.Add(GetStr(UseStr.开关1脱扣报警))
        End If
        If BitState(BitData(4), 11) Then
            list.Add(GetStr(UseStr.开关2脱扣报警))
        End If
        If BitState(BitData(4), 12) Then
            list.Add(GetStr(UseStr.开关3脱扣报警))
        End If
        If BitState(BitData(4), 13) Then
            list.Add(GetStr(UseStr.QS1QS2并联报警))
        End If
        If BitState(BitData(4), 14) Then
            list.Add(GetStr(UseStr.QS1QS3并联报警))
        End If
        If BitState(BitData(4), 15) Then
            list.Add(GetStr(UseStr.QS2QS3并联报警))
        End If

        ' Uses the same change-detection rule as the warning list, so an unchanged fault set
        ' leaves ListBox2 untouched.
        If list.Count <> ListBox2.Items.Count Then
            ListBox2.Items.Clear()
            ListBox2.Items.AddRange(list.ToArray)
        Else
            For Each item As String In list
                If Not ListBox2.Items.Contains(item) Then
                    ListBox2.Items.Clear()
                    ListBox2.Items.AddRange(list.ToArray)
                    Exit For
                End If
            Next
        End If

        ' Fault label blinks red/white with the same two-tick cycle as the warning label.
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


        ' ContrConfigName equal to "HAT833" selects the Input_833 text tables; any other name uses
        ' Input_833S. The eight input names come from even ModConfig slots 142 through 156, one
        ' slot per port.
        If ContrConfigName = "HAT833" Then
            Label65.Text = GetDisplayStr(Input_833_C, Input_833_TW, Input_833_E, ModConfig(142))
            Label64.Text = GetDisplayStr(Input_833_C, Input_833_TW, Input_833_E, ModConfig(144))
            Label63.Text = GetDisplayStr(Input_833_C, Input_833_TW, Input_833_E, ModConfig(146))
            Label62.Text = GetDisplayStr(Input_833_C, Input_833_TW, Input_833_E, ModConfig(148))
            Label36.Text = GetDisplayStr(Input_833_C, Input_833_TW, Input_833_E, ModConfig(150))
            Label37.Text = GetDisplayStr(Input_833_C, Input_833_TW, Input_833_E, ModConfig(152))
            Label38.Text = GetDisplayStr(Input_833_C, Input_833_TW, Input_833_E, ModConfig(154))
            Label39.Text = GetDisplayStr(Input_833_C, Input_833_TW, Input_833_E, ModConfig(156))
        Else
            Label65.Text = GetDisplayStr(Input_833S_C, Input_833S_TW, Input_833S_E, ModConfig(142))
            Label64.Text = GetDisplayStr(Input_833S_C, Input_833S_TW, Input_833S_E, ModConfig(144))
            Label63.Text = GetDisplayStr(Input_833S_C, Input_833S_TW, Input_833S_E, ModConfig(146))
            Label62.Text = GetDisplayStr(Input_833S_C, Input_833S_TW, Input_833S_E, ModConfig(148))
            Label36.Text = GetDisplayStr(Input_833S_C, Input_833S_TW, Input_833S_E, ModConfig(150))
            Label37.Text = GetDisplayStr(Input_833S_C, Input_833S_TW, Input_833S_E, ModConfig(152))
            Label38.Text = GetDisplayStr(Input_833S_C, Input_833S_TW, Input_833S_E, ModConfig(154))
            Label39.Text = GetDisplayStr(Input_833S_C, Input_833S_TW, Input_833S_E, ModConfig(156))
        End If

        Label61.Text = GetStr(UseStr.QS1开关合闸状态)
        Label60.Text = GetStr(UseStr.QS2开关合闸状态)
        Label40.Text = GetStr(UseStr.QS3开关合闸状态)
        ' Word 5 bits 0–7 map in order onto the eight input pictures, which match the eight labels
        ' set just above.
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
        SetInput(10, 6, PictureBox29)

        ' Output names use odd ModConfig slots 167 through 189, with the same HAT833 table choice
        ' as the inputs.
        If ContrConfigName = "HAT833" Then
            Label74.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(167))
            Label73.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(169))
            Label72.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(171))
            Label71.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(173))
            Label70.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(175))
            Label69.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(177))

            Label17.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(179))
            Label18.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(181))
            Label19.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(183))
            Label33.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(185))
            Label34.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(187))
            Label35.Text = GetDisplayStr(Output_833_C, Output_833_TW, Output_833_E, ModConfig(189))
        Else
            Label74.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(167))
            Label73.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(169))
            Label72.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(171))
            Label71.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(173))
            Label70.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(175))
            Label69.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(177))

            Label17.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(179))
            Label18.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(181))
            Label19.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(183))
            Label33.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(185))
            Label34.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(187))
            Label35.Text = GetDisplayStr(Output_833S_C, Output_833S_TW, Output_833S_E, ModConfig(189))
        End If

        Label31.Text = GetStr(UseStr.L供电输出口)
        Label88.Text = GetStr(UseStr.N供电输出口)
        ' Each call passes the odd slot shown in the matching label plus the even slot just before
        ' it, and bit n of word 6 for output n+1. For example, the first output uses slots 167/166
        ' and bit 0.
        SetLedOutPut(ModConfig(167), ModConfig(166), 6, 0, PictureBox46, True)
        SetLedOutPut(ModConfig(169), ModConfig(168), 6, 1, PictureBox45, True)
        SetLedOutPut(ModConfig(171), ModConfig(170), 6, 2, PictureBox44, True)
        SetLedOutPut(ModConfig(173), ModConfig(172), 6, 3, PictureBox43, True)
        SetLedOutPut(ModConfig(175), ModConfig(174), 6, 4, PictureBox42, True)
        SetLedOutPut(ModConfig(177), ModConfig(176), 6, 5, PictureBox41, True)
        SetLedOutPut(ModConfig(179), ModConfig(178), 6, 6, PictureBox17, True)
        SetLedOutPut(ModConfig(181), ModConfig(180), 6, 7, PictureBox18, True)
        SetLedOutPut(ModConfig(183), ModConfig(182), 6, 8, PictureBox19, True)
        SetLedOutPut(ModConfig(185), ModConfig(184), 6, 9, PictureBox20, True)
        SetLedOutPut(ModConfig(187), ModConfig(186), 6, 10, PictureBox21, True)
        SetLedOutPut(ModConfig(189), ModConfig(188), 6, 11, PictureBox22, True)
        ' Bits 12 and 13 of word 6 drive the two fixed L/N outputs, whose labels come from GetStr
        ' rather than ModConfig.
        SetLed(6, 12, PictureBox53, True)
        SetLed(6, 13, PictureBox54, True)

        ' Each call pairs a Config_Output entry with the two buttons for that remote output.
        RemoteOutput(Config_Output.PARAM833_OUT_ID28_S1_MainSwitch_OnOff_Output, Btn_11, Btn_12)
        RemoteOutput(Config_Output.PARAM833_OUT_ID29_S2_MainSwitch_OnOff_Output, Button1, Button2)
        RemoteOutput(Config_Output.PARAM833_OUT_ID30_S3_MainSwitch_OnOff_Output, Button3, Button4)
        RemoteOutput(Config_Output.PARAM833_OUT_ID31_S1_GenCtrStart_Output, Button5, Button6)
        RemoteOutput(Config_Output.PARAM833_OUT_ID32_S1_GenCtrStop_Output, Button7, Button8)
        RemoteOutput(Config_Output.PARAM833_OUT_ID33_S2_GenCtrStart_Output, Button9, Button10)
        RemoteOutput(Config_Output.PARAM833_OUT_ID33_S2_GenCtrStart_Output, Button9, Button10)
        RemoteOutput(Config_Output.PARAM833_OUT_ID35_S3_GenCtrStart_S3_GenCtrStop_Output, Button11, Button12)
        RemoteOutput(Config_Output.PARAM833_OUT_ID36_Alarm_Mute_Output, Button13, Button14)
        RemoteOutput(Config_Output.PARAM833_OUT_ID37_Alarm_Reset_Output, Button15, Button16)
        RemoteOutput(Config_Output.PARAM833_OUT_ID38_Lamp_Test_Output, Button17, Button18)
        RemoteOutput(Config_Output.PARAM833_OUT_ID39_Button_Lock_Output, Button19, Button20)
        RemoteOutput(Config_Output.PARAM833_OUT_ID40_Button_Enable_Output, Button21, Button22)


        ' Label75 shows the monitor name. The check at the top guarantees it equals
        ' ContrConfigName whenever this line runs.
        Label75.Text = ContrMonitorName

        ' Value is divided by 10 and shown with one decimal place. For example, ModuleData(5) =
        ' 123 gives "V12.3".
        Label66.Text = "V" & Format(ModuleData(5) / 10, "0.0")
        ' Three ModuleData words are zero-padded to two digits and joined with dashes. For
        ' example, 7, 3, 9 gives "07-03-09". Label54 uses words 12–14 the same way.
        Label59.Text = Format(ModuleData(7), "00") & "-" & Format(ModuleData(8), "00") & "-" & Format(ModuleData(9), "00")
        Label58.Text = "V" & Format(ModuleData(10) / 10, "0.0")
        Label54.Text = Format(ModuleData(12), "00") & "-" & Format(ModuleData(13), "00") & "-" & Format(ModuleData(14), "00")
        ' "20" is prefixed to the two-digit value of word 100. Words 101, 102 and 104–106 are
        ' zero-padded, while word 103 appears unpadded inside parentheses.
        Label21.Text = "20" & Format(RealTimeData(100), "00") & "-" & Format(RealTimeData(101), "00") & "-" & Format(RealTimeData(102), "00") & "(" & RealTimeData(103) & ") " & Format(RealTimeData(104), "00") & ":" & Format(RealTimeData(105), "00") & ":" & Format(RealTimeData(106), "00")

    End Sub
End Class
