Imports NorleNix.SharedFun
Imports NorleNix.Common


Partial Public Class frmWatch880
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Redraws the whole screen from the latest data on every tick. On a communication error or a
    ''' controller name mismatch it blanks everything to neutral and leaves early.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' A controller name that differs from the configured one is handled like a communication
        ' error. The configuration-based labels below would not match that controller's data.
        If ComData_Err Or Com_Err Or (ContrConfigName <> ContrMonitorName) Then
            ' These resources are the same ones the good branch picks when its bit is clear. A
            ' blanked screen therefore looks like every source off and every breaker open, and the
            ' next good tick repaints each item on its own.
            PicLed1.Image = My.Resources.c1
            PicLed3.Image = My.Resources.c1
            PictureBox29.Image = My.Resources.LED_Gray
            PictureBox30.Image = My.Resources.LED_Gray
            ' The breaker LEDs are hidden here. On a good tick each one becomes visible again only
            ' through its matching breaker bit, not unconditionally.
            Led1.Visible = False
            Led2.Visible = False
            LedB1.Visible = False
            LedB2.Visible = False
            PM1.Image = My.Resources.开关_竖上开
            PB1.Image = My.Resources.开关_竖上开
            PM2.Image = My.Resources.开关_竖下开
            PB2.Image = My.Resources.开关_竖下开
            ' Label51 and Label52 are hidden together with Label95, and a good tick shows all
            ' three again unconditionally.
            Label52.Visible = False
            Label51.Visible = False
            ' Restores the default texts so the labels hold sensible values when they are next
            ' shown.
            Label51.Text = GetStr(UseStr.备用)
            Label52.Text = GetStr(UseStr.主用)
            ' Buttons are disabled rather than hidden. Their visibility, including the generator
            ' buttons' configuration-driven visibility, stays as the last good tick left it.
            Button11.Enabled = False
            Button12.Enabled = False

            ' Disabling a group box also disables every control inside it. On a good tick these
            ' two boxes are not re-enabled with the buttons. GroupBoxMain takes bit 10 of word 41
            ' and GroupBoxBypass takes bit 6.
            GroupBoxMain.Enabled = False
            GroupBoxBypass.Enabled = False
            Button14.Enabled = False
            Button21.Enabled = False
            ButtonG1Start.Enabled = False
            ButtonG1Stop.Enabled = False
            ButtonG2Start.Enabled = False
            ButtonG2Stop.Enabled = False
            ButtonMB.Enabled = False
            Button18.Enabled = False

            ' Panel3 and Panel4 are hidden only in this branch, and every good tick shows them
            ' again.
            Panel3.Visible = False
            Panel4.Visible = False

            Label95.Visible = False
            ' The four status lines get a fixed dash placeholder because their normal text depends
            ' on code and timer words read from RealTimeData.
            lbl_Status_S1.Text = "  - - -"
            lbl_Status_S2.Text = "  - - -"
            lbl_Status_Gen.Text = "  - - -"
            lbl_Status_ATS.Text = "  - - -"

            ' Monitor
            ' 输入***************************************
            LabelIn1.Text = GetStr(UseStr.可编程输入口1)
            ' These input labels, and the output labels below, fall back to their generic numbered
            ' names. A good tick replaces each one with a name chosen from the configuration
            ' lists.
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
            ' Both panels must hold only PictureBox controls. The typed For Each throws on any
            ' other control.
            For Each pic As PictureBox In Panel5.Controls
                ' Every input picture gets the same image, whatever state the last good tick
                ' showed.
                pic.Image = My.Resources.开关_断
            Next
            ' 输出****************************************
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
            For Each pic As PictureBox In Panel6.Controls
                ' Output pictures go gray whatever the configuration says, because the
                ' SetLedOutPut calls that read the configuration lists are skipped in this branch.
                pic.Image = My.Resources.LED_Gray
            Next
            ' The version labels and the controller clock are blanked until data is valid again.
            Label75.Text = "---"
            Label66.Text = "---"
            Label59.Text = "---"
            Label58.Text = "---"
            Label54.Text = "---"
            Label21.Text = "---"

            ' Clearing here means that, after communication returns, any non-empty list differs in
            ' count and is rebuilt.
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ' The counters are written as zero directly rather than from Items.Count. Items.Count
            ' is zero anyway after the two clears above.
            Label57.Text = GetStr(UseStr.警告报警) + "(0)"
            Label10.Text = GetStr(UseStr.故障报警) + "(0)"


            ' Everything below reads live data and is reached only when communication is good.
            Exit Sub
        End If

        ' Timer1 is stopped while the modal dialog is open, so later ticks cannot open a second
        ' one. The 10 second hold-off starts when the dialog opens, not when it closes. If the
        ' dialog stays open longer than that and bit 13 is still set, the dialog reopens on the
        ' next tick.
        If BitByteN(RealTimeByteData(11), 13) And timer < Now Then
            ' Ticks are suspended before the dialog opens. ShowDialog blocks this handler until
            ' the dialog closes, and only then does the timer resume.
            Timer1.Enabled = False
            ' The hold-off is stored in the timer field before ShowDialog, and the check above
            ' compares it with Now. Bit 13 of word 11 can only reopen the dialog after Now has
            ' passed this value. VB And does not short-circuit, so both operands of that check are
            ' evaluated.
            timer = Now.AddSeconds(10)
            confirm = New frmConfirm
            confirm.ShowDialog(Me)
            ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is
            ' disposed here. Each qualifying tick creates a new frmConfirm.
            confirm.Dispose()
            Timer1.Enabled = True
        End If
        ' These are disabled in the error branch, so they must be re-enabled on every good tick.
        Button11.Enabled = True
        Button12.Enabled = True
        Button14.Enabled = True
        Button21.Enabled = True
        ButtonG1Start.Enabled = True
        ButtonG1Stop.Enabled = True
        ButtonG2Start.Enabled = True
        ButtonG2Stop.Enabled = True
        ButtonMB.Enabled = True
        Button18.Enabled = True

        ' S1状态 *****************************************************
        If BitByteN(RealTimeByteData(1), 0) = True Then
            ' Bit 0 of word 1 selects the c2 image for PicLed1 when set and c1 when clear. PicLed3
            ' uses bit 0 of word 2 the same way.
            PicLed1.Image = My.Resources.c2
        Else
            PicLed1.Image = My.Resources.c1
        End If
        ' Breaker pictures and their LEDs come from word 9, bit 4 for PM1 and bit 5 for PM2. The
        ' bypass pair uses the same bits of word 41.
        If BitByteN(RealTimeByteData(9), 4) = True Then
            ' A set bit gives the closed breaker image and a visible LED. A clear bit gives the
            ' open image, which is the same one the error branch uses.
            PM1.Image = My.Resources.开关_竖上合
            Led1.Visible = True
        Else
            PM1.Image = My.Resources.开关_竖上开
            Led1.Visible = False
        End If

        ' S2状态 ******************************************************
        If BitByteN(RealTimeByteData(2), 0) = True Then
            PicLed3.Image = My.Resources.c2
        Else
            PicLed3.Image = My.Resources.c1
        End If
        ' PM2 and Led2 follow bit 5 of the same word 9 that drives PM1. If both bits are set, both
        ' main breakers show closed on the same tick.
        If BitByteN(RealTimeByteData(9), 5) = True Then
            PM2.Image = My.Resources.开关_竖下合
            Led2.Visible = True
        Else
            PM2.Image = My.Resources.开关_竖下开
            Led2.Visible = False
        End If


        ' Bypass状态 *************************************************
        If BitByteN(RealTimeByteData(41), 4) = True Then
            PB1.Image = My.Resources.开关_竖上合
            LedB1.Visible = True
        Else
            PB1.Image = My.Resources.开关_竖上开
            LedB1.Visible = False
        End If
        If BitByteN(RealTimeByteData(41), 5) = True Then
            PB2.Image = My.Resources.开关_竖下合
            LedB2.Visible = True
        Else
            PB2.Image = My.Resources.开关_竖下开
            LedB2.Visible = False
        End If

        ' All three labels are shown on every good tick, and their texts are all reassigned
        ' further down in the same tick.
        Label52.Visible = True
        Label51.Visible = True
        Label95.Visible = True
        ' These defaults are overwritten straight away by bits 10 and 11 of word 0 below.
        Label51.Text = GetStr(UseStr.备用)
        Label52.Text = GetStr(UseStr.主用)

        ' Set, bit 11 of word 11 gives UseStr.自投自复 and clear gives UseStr.自投不自复, so exactly one of
        ' the two texts is shown.
        If BitByteN(RealTimeByteData(11), 11) Then
            Label95.Text = GetStr(UseStr.自投自复)
        Else
            Label95.Text = GetStr(UseStr.自投不自复)
        End If

        ' 主备用状态******************************************************
        If BitByteN(RealTimeByteData(0), 10) Then
            ' Bits 10 and 11 are tested independently, so both labels can read UseStr.主用 or both
            ' UseStr.备用 at once. For example, bit 10 set and bit 11 clear gives Label52 主用 and
            ' Label51 备用.
            Label52.Text = GetStr(UseStr.主用)
        Else
            Label52.Text = GetStr(UseStr.备用)
        End If
        If BitByteN(RealTimeByteData(0), 11) Then
            Label51.Text = GetStr(UseStr.主用)
        Else
            Label51.Text = GetStr(UseStr.备用)
        End If
        '当前主电源***************************************************
        If BitByteN(RealTimeByteData(0), 8) Then
            ' On a good tick exactly one of PictureBox29 and PictureBox30 is lit. Bit 8 of word 0
            ' set lights PictureBox30, and clear lights PictureBox29. Only the error branch makes
            ' both gray.
            PictureBox29.Image = My.Resources.LED_Gray
            PictureBox30.Image = My.Resources.LED亮
        Else
            PictureBox29.Image = My.Resources.LED亮
            PictureBox30.Image = My.Resources.LED_Gray
        End If

        ' 状态显示
        If RealTimeData(89) = 0 Then
            ' Each status line pairs a code word with the timer word after it: 88/89 for S1, 90/91
            ' for S2, 92/93 for the generator, 94/95 for ATS. A timer of 0 shows only the text.
            ' With bit 15 set, only the low 15 bits go to DisplayTime_min, so &H8005 passes 5.
            ' Otherwise the whole word goes to DisplayTime_sec, so 30 passes 30.
            lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88))
        ElseIf BitByteN(RealTimeData(89), 15) Then
            ' The mask drops only the flag bit, so &H800A And &H7FFF leaves 10.
            lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & DisplayTime_min(RealTimeData(89) And CInt(&H7FFF))
        Else
            lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & DisplayTime_sec(RealTimeData(89))
        End If

        ' S2 follows the same three-way timer rule, with its code in word 90 and its timer in word
        ' 91.
        If RealTimeData(91) = 0 Then
            lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90))
        ElseIf BitByteN(RealTimeData(91), 15) Then
            lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & DisplayTime_min(RealTimeData(91) And CInt(&H7FFF))
        Else
            lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & DisplayTime_sec(RealTimeData(91))
        End If

        ' The generator line uses code word 92 and timer word 93 under the same rule.
        If RealTimeData(93) = 0 Then
            lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92))
        ElseIf BitByteN(RealTimeData(93), 15) Then
            lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & DisplayTime_min(RealTimeData(93) And CInt(&H7FFF))
        Else
            lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & DisplayTime_sec(RealTimeData(93))
        End If

        ' The ATSB tables are used only when word 94 is at most &HF and either word 13 bit 15 is
        ' set or word 41 has bit 6 set with bit 10 clear. Every other case, including any code
        ' above 15, falls to the ATSM tables. Bits 6 and 10 also drive GroupBoxBypass and
        ' GroupBoxMain further down.
        If ((BitState(RealTimeByteData(13), 15) Or ((Not BitState(RealTimeByteData(41), 10)) And BitState(RealTimeByteData(41), 6))) And RealTimeData(94) <= &HF) Then
            ' Both ATS table sets share code word 94 and timer word 95. Only the text tables
            ' differ, and the time suffix follows the same zero, bit 15 and seconds rule.
            If RealTimeData(95) = 0 Then
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATSB_C, Status_ATSB_TW, Status_ATSB_E, RealTimeData(94))
            ElseIf BitByteN(RealTimeData(95), 15) Then
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATSB_C, Status_ATSB_TW, Status_ATSB_E, RealTimeData(94)) & "    " & DisplayTime_min(RealTimeData(95) And CInt(&H7FFF))
            Else
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATSB_C, Status_ATSB_TW, Status_ATSB_E, RealTimeData(94)) & "    " & DisplayTime_sec(RealTimeData(95))
            End If
        Else
            ' For example, word 94 equal to 20 always lands here, even with bit 15 of word 13 set,
            ' because the code is above &HF.
            If RealTimeData(95) = 0 Then
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATSM_C, Status_ATSM_TW, Status_ATSM_E, RealTimeData(94))
            ElseIf BitByteN(RealTimeData(95), 15) Then
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATSM_C, Status_ATSM_TW, Status_ATSM_E, RealTimeData(94)) & "    " & DisplayTime_min(RealTimeData(95) And CInt(&H7FFF))
            Else
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATSM_C, Status_ATSM_TW, Status_ATSM_E, RealTimeData(94)) & "    " & DisplayTime_sec(RealTimeData(95))
            End If
        End If


        ' Main状态框的使能刷新
        GroupBoxMain.Enabled = BitState(RealTimeByteData(41), 10)
        ' Bypass状态框的使能刷新
        GroupBoxBypass.Enabled = BitState(RealTimeByteData(41), 6)

        ' 发电机组开关标签按配置进行选择
        Select Case BigConfig_2000.ConfigList(7).ModValue
            ' A value of 0 or 1 shows one start/stop pair with the unnumbered generator texts and
            ' hides the second pair. A value of 2 hides all four buttons. A value of 3, and every
            ' other value, shows all four with the numbered texts. The ButtonG2 texts are never
            ' set in this method.
            Case 0, 1
                ButtonG1Start.Text = GetStr(UseStr.发电机组开机)
                ButtonG1Stop.Text = GetStr(UseStr.发电机组停机)
                ButtonG1Start.Visible = True
                ButtonG1Stop.Visible = True
                ButtonG2Start.Visible = False
                ButtonG2Stop.Visible = False
            Case 2
                ' The texts are written even while the buttons are hidden, so they are already
                ' right if a later tick shows them.
                ButtonG1Start.Text = GetStr(UseStr.发电机组1开机)
                ButtonG1Stop.Text = GetStr(UseStr.发电机组1停机)
                ButtonG1Start.Visible = False
                ButtonG1Stop.Visible = False
                ButtonG2Start.Visible = False
                ButtonG2Stop.Visible = False
            Case 3
                ButtonG1Start.Text = GetStr(UseStr.发电机组1开机)
                ButtonG1Stop.Text = GetStr(UseStr.发电机组1停机)
                ButtonG1Start.Visible = True
                ButtonG1Stop.Visible = True
                ButtonG2Start.Visible = True
                ButtonG2Stop.Visible = True
            ' This case repeats Case 3 exactly, so any value other than 0 to 3 behaves as 3.
            Case Else
                ButtonG1Start.Text = GetStr(UseStr.发电机组1开机)
                ButtonG1Stop.Text = GetStr(UseStr.发电机组1停机)
                ButtonG1Start.Visible = True
                ButtonG1Stop.Visible = True
                ButtonG2Start.Visible = True
                ButtonG2Stop.Visible = True
        End Select

        ' Both panels are shown on every good tick, and only the error branch hides them.
        Panel3.Visible = True
        Panel4.Visible = True


        ' Each call binds one bit to one picture, and the bits are not in ascending order. The
        ' second block mirrors this one, using word 2 for word 1 and word 3 bits 4 and 5 for bits
        ' 1 and 2.
        SetLed(1, 9, PictureBox1, False)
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

        '警告报警***********************************************
        Dim lst As New List(Of String)
        ' RealTimeByteData(5)
        If BitState(RealTimeByteData(5), 0) Then lst.Add(GetStr(UseStr.S1负载过流警告))
        ' The order of these checks sets the order of entries, which is not bit order. Bits 10,
        ' 11, 13, 14 and 15 of word 5 are added after the word 6 and word 23 checks, and bit 12 of
        ' word 5 is never read. For example, only bits 0 and 15 set gives UseStr.S1负载过流警告 first
        ' and UseStr.接地故障警告 second.
        If BitState(RealTimeByteData(5), 1) Then lst.Add(GetStr(UseStr.S2负载过流警告))
        If BitState(RealTimeByteData(5), 2) Then lst.Add(GetStr(UseStr.强制分断警告报警))
        If BitState(RealTimeByteData(5), 3) Then lst.Add(GetStr(UseStr.电池欠压警告))
        If BitState(RealTimeByteData(5), 4) Then lst.Add(GetStr(UseStr.电池过压警告))
        If BitState(RealTimeByteData(5), 5) Then lst.Add(GetStr(UseStr.同步失败警告))
        If BitState(RealTimeByteData(5), 6) Then lst.Add(GetStr(UseStr.同侧电源并联警告))
        If BitState(RealTimeByteData(5), 7) Then lst.Add(GetStr(UseStr.温度传感器开路警告))
        If BitState(RealTimeByteData(5), 8) Then lst.Add(GetStr(UseStr.S1PT断线))
        If BitState(RealTimeByteData(5), 9) Then lst.Add(GetStr(UseStr.S2PT断线))
        ' RealTimeByteData(6)
        '输入1-6是否失败
        If BitState(RealTimeByteData(6), 4) Then lst.Add(GetStr(UseStr.输入1通信失败警告))
        ' Warnings for inputs 1 to 3 come from bits 4 to 6 of word 6, and warnings for inputs 4 to
        ' 6 from bits 4 to 6 of word 23.
        If BitState(RealTimeByteData(6), 5) Then lst.Add(GetStr(UseStr.输入2通信失败警告))
        If BitState(RealTimeByteData(6), 6) Then lst.Add(GetStr(UseStr.输入3通信失败警告))
        If BitState(RealTimeByteData(23), 4) Then lst.Add(GetStr(UseStr.输入4通信失败警告))
        If BitState(RealTimeByteData(23), 5) Then lst.Add(GetStr(UseStr.输入5通信失败警告))
        If BitState(RealTimeByteData(23), 6) Then lst.Add(GetStr(UseStr.输入6通信失败警告))
        '输出1-3是否失败
        If BitState(RealTimeByteData(6), 12) Then lst.Add(GetStr(UseStr.输出1通信失败警告))
        ' Output warnings read bits 12 to 14 of word 6. The fault list reads bits 8 to 10 of the
        ' same word.
        If BitState(RealTimeByteData(6), 13) Then lst.Add(GetStr(UseStr.输出2通信失败警告))
        If BitState(RealTimeByteData(6), 14) Then lst.Add(GetStr(UseStr.输出3通信失败警告))

        ' RealTimeByteData(5)
        If BitState(RealTimeByteData(5), 14) Then lst.Add(GetStr(UseStr.负载开关投切失败警告))
        ' These word 5 bits are checked out of numeric order, with bit 13 last, so that is the
        ' order their entries appear in the list.
        If BitState(RealTimeByteData(5), 15) Then lst.Add(GetStr(UseStr.接地故障警告))
        If BitState(RealTimeByteData(5), 10) Then lst.Add(GetStr(UseStr.综保1通信失败警告))
        If BitState(RealTimeByteData(5), 11) Then lst.Add(GetStr(UseStr.综保2通信失败警告))
        If BitState(RealTimeByteData(5), 13) Then lst.Add(GetStr(UseStr.负载开关脱扣报警))

        ' The list is rebuilt only when its contents change, so selection and scroll are not reset
        ' every tick. A change in order alone, with the same strings, does not trigger a rebuild.
        If lst.Count <> ListBox1.Items.Count Then
            ' Example: the box holds A and B, and this tick yields B and C. The counts match, C is
            ' not found, so the box is rebuilt. If the tick yields B and A instead, both are found
            ' and the box is left unchanged.
            ListBox1.Items.Clear()
            ' The items are copied into the ListBox, so reusing lst for the fault list below
            ' leaves this box as it is.
            ListBox1.Items.AddRange(lst.ToArray)
        Else
            For Each str As String In lst
                If ListBox1.Items.Contains(str) = False Then
                    ListBox1.Items.Clear()
                    ListBox1.Items.AddRange(lst.ToArray)
                    Exit For
                End If
            Next
        End If
        ' The back colour toggles on every tick while warnings exist, so the label flashes at the
        ' timer rate.
        If ListBox1.Items.Count > 0 Then
            ' The count is read from the ListBox after any rebuild, so three active warnings give
            ' the text followed by (3).
            Label57.Text = GetStr(UseStr.警告报警) + "(" + CStr(ListBox1.Items.Count) + ")"
            ' Any colour other than yellow, including the starting one, becomes yellow. The first
            ' tick with warnings turns the label yellow, the next turns it white, and so on.
            If Label57.BackColor <> Color.Yellow Then
                Label57.BackColor = Color.Yellow
            Else
                Label57.BackColor = Color.White
            End If
        Else
            Label57.Text = GetStr(UseStr.警告报警) + "(0)"
        End If

        '故障报警*************************************************
        lst.Clear()
        ' RealTimeByteData(3)
        If BitState(RealTimeByteData(3), 1) Then lst.Add(GetStr(UseStr.S1合闸失败))
        ' Fault entries follow this check order, not bit order. Word 3 bits 1, 2, 4, 5 and 8 to 13
        ' come first, then bits 6, 7 and 15. Bit 14 is added last, after word 4. Bits 0 and 3 of
        ' word 3 are not read.
        If BitState(RealTimeByteData(3), 2) Then lst.Add(GetStr(UseStr.S1分闸失败))
        If BitState(RealTimeByteData(3), 4) Then lst.Add(GetStr(UseStr.S2合闸失败))
        If BitState(RealTimeByteData(3), 5) Then lst.Add(GetStr(UseStr.S2分闸失败))
        If BitState(RealTimeByteData(3), 8) Then lst.Add(GetStr(UseStr.S1负载过流跳闸))
        If BitState(RealTimeByteData(3), 9) Then lst.Add(GetStr(UseStr.S2负载过流跳闸))
        If BitState(RealTimeByteData(3), 10) Then lst.Add(GetStr(UseStr.强制分断故障报警))
        If BitState(RealTimeByteData(3), 11) Then lst.Add(GetStr(UseStr.S1发电机组故障))
        If BitState(RealTimeByteData(3), 12) Then lst.Add(GetStr(UseStr.S2发电机组故障))
        If BitState(RealTimeByteData(3), 13) Then lst.Add(GetStr(UseStr.S1开关脱扣报警))

        If BitState(RealTimeByteData(3), 6) Then lst.Add(GetStr(UseStr.S1负载端无电))
        If BitState(RealTimeByteData(3), 7) Then lst.Add(GetStr(UseStr.S2负载端无电))
        If BitState(RealTimeByteData(3), 15) Then lst.Add(GetStr(UseStr.S2开关脱扣报警))
        ' RealTimeByteData(6)
        '输入1-6是否失败
        If BitState(RealTimeByteData(6), 0) Then lst.Add(GetStr(UseStr.输入1通信失败故障))
        ' Faults for inputs 1 to 3 read bits 0 to 2 of word 6, and faults for inputs 4 to 6 read
        ' bits 0 to 2 of word 23. These are the low counterparts of the warning bits 4 to 6.
        If BitState(RealTimeByteData(6), 1) Then lst.Add(GetStr(UseStr.输入2通信失败故障))
        If BitState(RealTimeByteData(6), 2) Then lst.Add(GetStr(UseStr.输入3通信失败故障))
        If BitState(RealTimeByteData(23), 0) Then lst.Add(GetStr(UseStr.输入4通信失败故障))
        If BitState(RealTimeByteData(23), 1) Then lst.Add(GetStr(UseStr.输入5通信失败故障))
        If BitState(RealTimeByteData(23), 2) Then lst.Add(GetStr(UseStr.输入6通信失败故障))
        '输出1-3是否失败
        If BitState(RealTimeByteData(6), 8) Then lst.Add(GetStr(UseStr.输出1通信失败故障))
        ' Output faults 1 to 3 read bits 8 to 10 of word 6.
        If BitState(RealTimeByteData(6), 9) Then lst.Add(GetStr(UseStr.输出2通信失败故障))
        If BitState(RealTimeByteData(6), 10) Then lst.Add(GetStr(UseStr.输出3通信失败故障))

        ' RealTimeByteData(4)
        If BitState(RealTimeByteData(4), 0) Then lst.Add(GetStr(UseStr.负载开关投切失败故障))
        ' Only the low five bits of word 4 are read in this method.
        If BitState(RealTimeByteData(4), 1) Then lst.Add(GetStr(UseStr.接地故障))
        If BitState(RealTimeByteData(4), 2) Then lst.Add(GetStr(UseStr.QTIE合闸失败))
        If BitState(RealTimeByteData(4), 3) Then lst.Add(GetStr(UseStr.QTIE分闸失败))
        If BitState(RealTimeByteData(4), 4) Then lst.Add(GetStr(UseStr.QTIE开关脱扣报警))
        ' Bit 14 of word 3 is checked after word 4, so this entry, when present, is always last.
        If BitState(RealTimeByteData(3), 14) Then lst.Add(GetStr(UseStr.同步失败故障))

        ' The warning list's rebuild rule applies here too: a rebuild needs a different count or a
        ' new string missing from the box.
        If lst.Count <> ListBox2.Items.Count Then
            ListBox2.Items.Clear()
            ListBox2.Items.AddRange(lst.ToArray)
        Else
            For Each str As String In lst
                If ListBox2.Items.Contains(str) = False Then
                    ListBox2.Items.Clear()
                    ListBox2.Items.AddRange(lst.ToArray)
                    Exit For
                End If
            Next
        End If
        ' Flashes red and white on each tick while any fault is listed.
        If ListBox2.Items.Count > 0 Then
            Label10.Text = GetStr(UseStr.故障报警) + "(" + CStr(ListBox2.Items.Count) + ")"
            ' The first tick with faults turns the label red and the next turns it white,
            ' alternating for as long as the count stays above zero.
            If Label10.BackColor <> Color.Red Then
                Label10.BackColor = Color.Red
            Else
                Label10.BackColor = Color.White
            End If
        Else
            Label10.Text = GetStr(UseStr.故障报警) + "(0)"
        End If


        ' Monitor页面
        ' 输入**********************************************************
        LabelIn1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_3000.ConfigList(0).ModValue)
        ' Input n takes its name from entry 2(n-1) of BigConfig_3000, so input 1 uses entry 0 and
        ' input 12 uses entry 22. This method never reads the odd entries of that list.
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


        ' Inputs 1 to 12 map to bits 0 to 11 of word 7.
        SetInput(7, 0, PictureBoxIn1)
        SetInput(7, 1, PictureBoxIn2)
        SetInput(7, 2, PictureBoxIn3)
        SetInput(7, 3, PictureBoxIn4)
        SetInput(7, 4, PictureBoxIn5)
        SetInput(7, 5, PictureBoxIn6)
        SetInput(7, 6, PictureBoxIn7)
        SetInput(7, 7, PictureBoxIn8)
        SetInput(7, 8, PictureBoxIn9)
        SetInput(7, 9, PictureBoxIn10)
        SetInput(7, 10, PictureBoxIn11)
        SetInput(7, 11, PictureBoxIn12)

        ' 输出*************************************************************
        LabelOut1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_3200.ConfigList(1).ModValue)
        ' Output n takes its name from entry 2n-1 of BigConfig_3200, so output 1 uses entry 1 and
        ' output 13 uses entry 25. The same odd entry is passed to SetLedOutPut and RemoteOutput
        ' for that output.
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


        ' Each output passes its odd label entry and the even entry just before it, plus word 8
        ' bit n-1. Output 13 uses entries 25 and 24 and bit 12.
        SetLedOutPut(BigConfig_3200.ConfigList(1).ModValue, BigConfig_3200.ConfigList(0).ModValue, 8, 0, PictureBoxOut1, True)
        SetLedOutPut(BigConfig_3200.ConfigList(3).ModValue, BigConfig_3200.ConfigList(2).ModValue, 8, 1, PictureBoxOut2, True)
        SetLedOutPut(BigConfig_3200.ConfigList(5).ModValue, BigConfig_3200.ConfigList(4).ModValue, 8, 2, PictureBoxOut3, True)
        SetLedOutPut(BigConfig_3200.ConfigList(7).ModValue, BigConfig_3200.ConfigList(6).ModValue, 8, 3, PictureBoxOut4, True)
        SetLedOutPut(BigConfig_3200.ConfigList(9).ModValue, BigConfig_3200.ConfigList(8).ModValue, 8, 4, PictureBoxOut5, True)
        SetLedOutPut(BigConfig_3200.ConfigList(11).ModValue, BigConfig_3200.ConfigList(10).ModValue, 8, 5, PictureBoxOut6, True)
        SetLedOutPut(BigConfig_3200.ConfigList(13).ModValue, BigConfig_3200.ConfigList(12).ModValue, 8, 6, PictureBoxOut7, True)
        SetLedOutPut(BigConfig_3200.ConfigList(15).ModValue, BigConfig_3200.ConfigList(14).ModValue, 8, 7, PictureBoxOut8, True)
        SetLedOutPut(BigConfig_3200.ConfigList(17).ModValue, BigConfig_3200.ConfigList(16).ModValue, 8, 8, PictureBoxOut9, True)
        SetLedOutPut(BigConfig_3200.ConfigList(19).ModValue, BigConfig_3200.ConfigList(18).ModValue, 8, 9, PictureBoxOut10, True)
        SetLedOutPut(BigConfig_3200.ConfigList(21).ModValue, BigConfig_3200.ConfigList(20).ModValue, 8, 10, PictureBoxOut11, True)
        SetLedOutPut(BigConfig_3200.ConfigList(23).ModValue, BigConfig_3200.ConfigList(22).ModValue, 8, 11, PictureBoxOut12, True)
        SetLedOutPut(BigConfig_3200.ConfigList(25).ModValue, BigConfig_3200.ConfigList(24).ModValue, 8, 12, PictureBoxOut13, True)


        '输出控制按键状态 ****************************************************************
        RemoteOutput(BigConfig_3200.ConfigList(1).ModValue, BtnA_1, BtnB_1)
        ' RemoteOutput shows a pair only when that output's odd entry equals 53. For example,
        ' output 5 shows BtnA_5 and BtnB_5 while entry 9 is 53, and the first tick after entry 9
        ' changes hides them.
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



        '所有版本信息实时更新****************************************************
        Label75.Text = CType(IIf(ContrMonitorName = "HAT881", "HMAT880", ContrMonitorName), String)
        ' These strings come from shared controller fields and are reassigned on every good tick,
        ' replacing the dashes written by the error branch.
        Label66.Text = ContrMonitorSofVersion
        Label59.Text = ContrMonitorSofVersionDate
        Label58.Text = ContrMonitorHardVersion
        Label54.Text = ContrMonitorHardVersionDate
        ' The year word is prefixed with "20" and padded to two digits, so values 0 to 99 give a
        ' four-digit year. Word 103 is shown unpadded in parentheses. The other fields are
        ' zero-padded, so 5 shows as "05".
        Label21.Text = "20" + Format(RealTimeData(100), "00") + "-" + Format(RealTimeData(101), "00") + "-" + Format(RealTimeData(102), "00") + "(" + CStr(RealTimeData(103)) + ") " + Format(RealTimeData(104), "00") + ":" + Format(RealTimeData(105), "00") + ":" + Format(RealTimeData(106), "00")

    End Sub

End Class
