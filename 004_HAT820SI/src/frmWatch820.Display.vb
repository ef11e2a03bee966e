Imports NorleNix
Partial Public Class frmWatch820

#Region "Timer1_Tick"
    ''' <summary>
    ''' Redraws the whole monitoring screen from the latest real-time data on every Timer1 tick. On
    ''' a link error or controller mismatch, fields go to their idle look and the controls are
    ''' disabled. Otherwise each field is rebuilt from the data words, apart from the places noted
    ''' where a branch leaves a control untouched.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Flag1 and Flag2 are locals, so they start False on every tick. Each marks that at least
        ' one load bit was set. They must be cleared between groups, or one group's bits would
        ' force the next group's label to be rebuilt.
        Dim Flag1, Flag2 As Boolean
        ' i, j and k are shared by every loop below. Each For sets its own start value, so nothing
        ' carries over between loops.
        Dim i, j, k As Integer
        ' Set once per tick from the two error flags and the name check. It picks which of the two
        ' large branches draws every field on this tick.
        Dim ConnectionError As Boolean

        '------------------------------------------------------------------------
        ConnectionError = ComData_Err Or Com_Err Or
              (Not (ContrConfigName = ContrMonitorName))

        ' A mismatch between the configured and the monitored controller name is handled exactly
        ' like a link failure. The screen stays blanked while a different model is connected.
        If (ConnectionError) Then
            ' Idle look for the source lamps. Both PicLed pictures take c1 and both role pictures
            ' take Green_Ulight, the images the good branch uses for the off state.
            PicLed1.Image = My.Resources.Resources.c1
            PicLed3.Image = My.Resources.Resources.c1
            PictureBox29.Image = My.Resources.Resources.Green_Ulight
            PictureBox30.Image = My.Resources.Resources.Green_Ulight
            ' Hiding both LEDs and drawing both PM pictures open matches what the good branch
            ' shows when bits 4 and 5 of word 7 are clear.
            Led1.Visible = False
            Led2.Visible = False
            PM1.Image = My.Resources.Resources.开关_竖上左开
            PM2.Image = My.Resources.Resources.开关_竖上右开
            ' The two role labels are hidden, and their texts are reset to the same defaults the
            ' good branch assigns before it reads word 0.
            Label52.Visible = False
            Label51.Visible = False
            Label51.Text = GetStr(UseStr.备用)
            Label52.Text = GetStr(UseStr.主用)

            ' Commands stay disabled until a tick without a link error enables them again.
            Button11.Enabled = False
            Button12.Enabled = False
            ButtonM1.Enabled = False
            ButtonMO.Enabled = False
            ButtonM2.Enabled = False
            Button14.Enabled = False
            Button21.Enabled = False
            ButtonG1Start.Enabled = False
            ButtonG1Stop.Enabled = False
            ButtonG2Start.Enabled = False
            ButtonG2Stop.Enabled = False
            Button18.Enabled = False

            ' Panels 3 and 4 and the transfer mode label are hidden here and made visible again on
            ' the next good tick.
            Panel3.Visible = False
            Panel4.Visible = False
            Label95.Visible = False

            ' Label22 is hidden in this branch and not referenced in the good branch, so this
            ' method never shows it again.
            Label22.Visible = False
            ' Dashes replace each status text and its countdown until the link recovers.
            lbl_Status_S1.Text = Space(2) & "- - -"
            lbl_Status_S2.Text = Space(2) & "- - -"
            lbl_Status_Gen.Text = Space(2) & "- - -"
            lbl_Status_ATS.Text = Space(2) & "- - -"

            ' Input labels fall back to the generic programmable-input names. The good branch
            ' replaces them with the configured function text read from BigConfig_3000.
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

            ' The two breaker-position inputs use the same fixed texts in both branches.
            LabelInS1.Text = GetStr(UseStr.MS1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.MS2开关合闸状态)

            ' The For Each casts every child control to PictureBox. Any other control type in
            ' Panel5 or Panel6 throws InvalidCastException.
            For Each obj As PictureBox In Panel5.Controls
                obj.Image = My.Resources.Resources.开关_断
            Next
            ' Output labels also go back to generic names. The good branch fills them from the odd
            ' entries of BigConfig_3200.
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

            ' The same cast applies here. Every child of Panel6 has to be a PictureBox, and each
            ' one gets the unlit Green_Ulight image.
            For Each obj As PictureBox In Panel6.Controls
                obj.Image = My.Resources.Resources.Green_Ulight
            Next

            ' PictureBox34 gets the image the good branch uses when bit 7 of word 10 is clear.
            PictureBox34.Image = My.Resources.Resources.开关_横

            ' The version and clock fields show dashes and are filled again from the ContrMonitor
            ' values on the next good tick.
            Label75.Text = "---"
            Label66.Text = "---"
            Label59.Text = "---"
            Label58.Text = "---"
            Label54.Text = "---"
            Label21.Text = "---"

            '清空警告报警，故障停机项
            ListBox1.Items.Clear()
            ' Emptied lists have a count of 0, so on the first good tick with any active alarm the
            ' count differs and the list is refilled.
            ListBox2.Items.Clear()
            ' Only the header texts are reset here. Their BackColor stays at whatever the last
            ' blink left, which may be yellow, red or white.
            Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            Label10.Text = GetStr(UseStr.故障报警) & "(0)"

            ' Tag is set to False on these input pictures, on the two breaker-input pictures and
            ' on the output pictures below. PictureBoxIn10 to PictureBoxIn12 are not in this list.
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

            ' The four load-group labels get dashes and are then hidden, together with their
            ' headers Label33 to Label36. A good tick shows them again only through an enable bit
            ' in word 13.
            Label37.Text = "---"
            Label38.Text = "---"
            Label39.Text = "---"
            Label40.Text = "---"

            Label37.Visible = False
            Label38.Visible = False
            Label39.Visible = False
            Label40.Visible = False

            Label33.Visible = False
            Label34.Visible = False
            Label35.Visible = False
            Label36.Visible = False

        Else


            ' The dialog opens only while bit 6 of word 9 is set and the `timer` field has passed.
            ' Timer1 is stopped around ShowDialog because a Windows Forms timer keeps ticking
            ' inside the modal loop, and each tick would open another dialog. The 15 s holdoff
            ' counts from when the dialog opens. If it stays open longer and the bit is still set,
            ' it can reopen on the first tick after it closes.
            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(9), 6)) And (timer < Now) Then
                Timer1.Enabled = False
                timer = Now.AddSeconds(15)
                ' frmConfirm closes on OK, on Cancel or on its own 10 s timeout. Each path first
                ' sets RemoteContorlFlag to 1, a RemoteControl code and WorkNum to 8, so a reply
                ' is already queued when ShowDialog returns.
                confirm = New frmConfirm
                confirm.ShowDialog(Me)
                ' Disposing right after ShowDialog releases the modal form. The field gets a new
                ' instance the next time the dialog opens.
                confirm.Dispose()
                Timer1.Enabled = True
            End If
            ' Every command button is enabled again on each good tick, which undoes the error
            ' branch.
            Button11.Enabled = True
            Button12.Enabled = True
            ButtonM1.Enabled = True
            ButtonMO.Enabled = True
            ButtonM2.Enabled = True
            Button14.Enabled = True
            Button21.Enabled = True
            ButtonG1Start.Enabled = True
            ButtonG1Stop.Enabled = True
            ButtonG2Start.Enabled = True
            ButtonG2Stop.Enabled = True
            Button18.Enabled = True
            '主画面（开关）
            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(1), 0)) Then
                ' Bit 0 of words 1 and 2 chooses between c2 and c1 for PicLed1 and PicLed3.
                PicLed1.Image = My.Resources.Resources.c2
            Else
                PicLed1.Image = My.Resources.Resources.c1
            End If

            ' The same bit also chooses the load group layout below and drives the PictureBoxInS1
            ' input.
            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 4)) Then
                ' Led1 is visible exactly when PM1 is drawn closed.
                PM1.Image = My.Resources.Resources.开关_竖上左合
                Led1.Visible = True
            Else
                PM1.Image = My.Resources.Resources.开关_竖上左开
                Led1.Visible = False
            End If
            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(2), 0)) Then
                PicLed3.Image = My.Resources.Resources.c2
            Else
                PicLed3.Image = My.Resources.Resources.c1
            End If
            ' PM2 and Led2 follow bit 5 of word 7 in the same way that PM1 and Led1 follow bit 4.
            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 5)) Then
                PM2.Image = My.Resources.Resources.开关_竖上右合
                Led2.Visible = True
            Else
                PM2.Image = My.Resources.Resources.开关_竖上右开
                Led2.Visible = False
            End If

            If SharedFun.BitByteN(Define_820SI.RealTimeByteData(10), 7) Then
                ' When bit 7 of word 10 is set, PictureBox34 shows 开关_R. When it is clear, it
                ' shows 开关_横, the same image the error branch uses.
                PictureBox34.Image = My.Resources.Resources.开关_R
            Else
                PictureBox34.Image = My.Resources.Resources.开关_横
            End If


            '负载标记
            ReDim FlagL1(23)
            ' Both arrays are recreated every tick, so every entry starts False. Entries 0 to 11
            ' hold the first load group (word 39 or 40) and entries 12 to 23 hold the second (word
            ' 41 or 42). A label's text is rebuilt only when at least one of its load bits is set.
            ' If a group is enabled but no load bit is set, the label keeps its earlier text.
            ReDim FlagL2(23)

            ' The breaker bits choose the layout. Word 7 bits 4 and 5 are the bits that drive PM1
            ' and PM2, and word 10 bit 7 is the bit that drives PictureBox34. The five branches
            ' are: PM1 only, PM2 only, PM1 with PictureBox34, PM2 with PictureBox34, and PM1 and
            ' PM2 without it. When none match (all open, or all three set), Label33 to Label40
            ' keep whatever the previous tick left.
            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 4)) And _
                (Not SharedFun.BitByteN(Define_820SI.RealTimeByteData(10), 7)) And _
                (Not SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 5)) Then
                ' Bit 0 of word 13 enables the first group. When it is clear, the labels are
                ' hidden and FlagL1(0 to 11) stay False from the ReDim, so Flag1 stays False and
                ' Label37 keeps its old text.
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 0) Then
                    Label33.Visible = True
                    Label37.Visible = True
                    ' Each pass writes FlagL1(i) from bit i of word 39, so a set bit 5 marks load
                    ' 6.
                    For i = 0 To 11
                        ' i runs from 0 to 11, so only bits 0 to 11 of each load word are read.
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(39), 0 + i) Then
                            FlagL1(i) = True
                            Flag1 = True
                        Else
                            FlagL1(i) = False
                        End If
                    Next

                Else
                    Label33.Visible = False
                    Label37.Visible = False
                End If
                If Flag1 Then
                    Label37.Text = Space(1)
                    For j = 0 To 11
                        If FlagL1(j) Then
                            ' Loads are numbered from 1 and each tag is followed by a space. For
                            ' example, bits 0 and 2 of word 39 give " L1-1 L1-3 ".
                            Label37.Text = Label37.Text & "L1-" & j + 1 & Space(1)
                        End If
                    Next
                End If

                ' Cleared so the second group's label is rebuilt only from its own load bits.
                Flag1 = False

                ' Bit 2 of word 13 enables the second group, which is read from word 41 into
                ' FlagL1(12 to 23). The tags still say L1 and count from 1, so bit 0 of word 41
                ' shows as "L1-1" on Label38.
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 2) Then
                    Label34.Visible = True
                    Label38.Visible = True
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(41), 0 + i) Then
                            FlagL1(i + 12) = True
                            Flag1 = True
                        Else
                            FlagL1(i + 12) = False
                        End If
                    Next

                Else
                    Label34.Visible = False
                    Label38.Visible = False
                End If
                If Flag1 Then
                    Label38.Text = Space(1)
                    For j = 0 To 11
                        If FlagL1(j + 12) Then
                            Label38.Text = Label38.Text & "L1-" & j + 1 & Space(1)
                        End If
                    Next
                End If
            ElseIf Not (SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 4)) And
                Not SharedFun.BitByteN(Define_820SI.RealTimeByteData(10), 7) And _
                  (SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 5)) Then

                ' With only PM2 closed, bit 1 of word 13 enables the first PM2 group. It is read
                ' from word 40 into FlagL2, with Flag2 as its marker, and tagged L2 on Label39.
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 1) Then
                    Label35.Visible = True
                    Label39.Visible = True
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(40), 0 + i) Then
                            FlagL2(i) = True
                            Flag2 = True
                        Else
                            FlagL2(i) = False
                        End If
                    Next

                Else
                    Label35.Visible = False
                    Label39.Visible = False
                End If
                ' For example, bits 0 and 11 of word 40 give " L2-1 L2-12 ".
                If Flag2 Then
                    Label39.Text = Space(1)
                    For j = 0 To 11
                        If FlagL2(j) Then
                            Label39.Text = Label39.Text & "L2-" & j + 1 & Space(1)
                        End If
                    Next
                End If

                ' Cleared for the same reason as Flag1 in the branch above, so Label40 depends
                ' only on word 42.
                Flag2 = False

                ' Bit 3 of word 13 enables the second PM2 group from word 42, which is stored in
                ' FlagL2(12 to 23) and shown on Label40.
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 3) Then
                    Label36.Visible = True
                    Label40.Visible = True
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(42), 0 + i) Then
                            FlagL2(i + 12) = True
                            Flag2 = True
                        Else
                            FlagL2(i + 12) = False
                        End If
                    Next

                Else
                    Label36.Visible = False
                    Label40.Visible = False
                End If
                If Flag2 Then
                    Label40.Text = Space(1)
                    For j = 0 To 11
                        If FlagL2(j + 12) Then
                            Label40.Text = Label40.Text & "L2-" & j + 1 & Space(1)
                        End If
                    Next
                End If


            ElseIf (SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 4)) And _
                (SharedFun.BitByteN(Define_820SI.RealTimeByteData(10), 7)) And _
                (Not SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 5)) Then

                ' Here each group label lists loads from both load words, with L1 tags written
                ' before L2 tags. The first group reads words 39 and 40, both under enable bit 0
                ' of word 13. The second group reads words 41 and 42, both under bit 2.
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 0) Then
                    Label33.Visible = True
                    Label37.Visible = True
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(39), 0 + i) Then
                            FlagL1(i) = True
                            Flag1 = True
                        Else
                            FlagL1(i) = False
                        End If
                    Next

                Else
                    Label33.Visible = False
                    Label37.Visible = False
                End If
                ' FlagL2 is filled from word 40 only when the group is enabled. Otherwise its
                ' entries stay False from the ReDim.
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 0) Then
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(40), 0 + i) Then
                            FlagL2(i) = True
                            ' Bits of word 40 also set Flag1, so Label37 is rebuilt when either
                            ' word has a load bit, even if word 39 is all clear.
                            Flag1 = True
                        Else
                            FlagL2(i) = False
                        End If
                    Next
                End If
                If Flag1 Then
                    ' For example, bit 1 of word 39 with bit 0 of word 40 gives " L1-2 L2-1 ". All
                    ' L1 tags are written before any L2 tag.
                    Label37.Text = Space(1)
                    For j = 0 To 11
                        If FlagL1(j) Then
                            Label37.Text = Label37.Text & "L1-" & j + 1 & Space(1)
                        End If
                    Next
                    For k = 0 To 11
                        If FlagL2(k) Then
                            Label37.Text = Label37.Text & "L2-" & k + 1 & Space(1)
                        End If
                    Next

                End If

                ' Cleared so that Label38 depends only on words 41 and 42.
                Flag1 = False

                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 2) Then
                    Label34.Visible = True
                    Label38.Visible = True
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(41), 0 + i) Then
                            FlagL1(i + 12) = True
                            Flag1 = True
                        Else
                            FlagL1(i + 12) = False
                        End If
                    Next

                Else
                    Label34.Visible = False
                    Label38.Visible = False
                End If
                ' Word 42 is read only under bit 2, the same enable bit as word 41, and goes into
                ' FlagL2(12 to 23).
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 2) Then
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(42), 0 + i) Then
                            FlagL2(i + 12) = True
                            Flag1 = True
                        Else
                            FlagL2(i + 12) = False
                        End If
                    Next
                End If
                If Flag1 Then
                    ' Label38 is built the same way from FlagL1(12 to 23) and then FlagL2(12 to
                    ' 23). For example, bit 3 of word 41 with bit 3 of word 42 gives " L1-4 L2-4
                    ' ".
                    Label38.Text = Space(1)
                    For j = 0 To 11
                        If FlagL1(j + 12) Then
                            Label38.Text = Label38.Text & "L1-" & j + 1 & Space(1)
                        End If
                    Next
                    For k = 0 To 11
                        If FlagL2(k + 12) Then
                            Label38.Text = Label38.Text & "L2-" & k + 1 & Space(1)
                        End If
                    Next

                End If

            ElseIf Not (SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 4)) And _
               (SharedFun.BitByteN(Define_820SI.RealTimeByteData(10), 7)) And _
             (SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 5)) Then

                ' This branch mirrors the previous one for the PM2 side. Both words still fill
                ' FlagL1 and FlagL2, but it uses enable bits 1 and 3 of word 13 and writes to
                ' Label35/Label39 and Label36/Label40.
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 1) Then
                    ' Bit 1 of word 13 enables the first group here. Words 39 and 40 both feed it,
                    ' and Flag2 marks any set bit.
                    Label35.Visible = True
                    Label39.Visible = True
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(39), 0 + i) Then
                            FlagL1(i) = True
                            Flag2 = True
                        Else
                            FlagL1(i) = False
                        End If
                    Next

                Else
                    Label35.Visible = False
                    Label39.Visible = False
                End If
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 1) Then
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(40), 0 + i) Then
                            FlagL2(i) = True
                            Flag2 = True
                        Else
                            FlagL2(i) = False
                        End If
                    Next
                End If
                If Flag2 Then
                    ' Label39 lists the L1 tags from word 39 first, then the L2 tags from word 40.
                    Label39.Text = Space(1)
                    For j = 0 To 11
                        If FlagL1(j) Then
                            Label39.Text = Label39.Text & "L1-" & j + 1 & Space(1)
                        End If
                    Next
                    For k = 0 To 11
                        If FlagL2(k) Then
                            Label39.Text = Label39.Text & "L2-" & k + 1 & Space(1)
                        End If
                    Next

                End If

                ' Cleared so that Label40 depends only on words 41 and 42.
                Flag2 = False

                ' Bit 3 of word 13 enables the second group, which reads words 41 and 42 into the
                ' upper halves of both arrays.
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 3) Then
                    Label36.Visible = True
                    Label40.Visible = True
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(41), 0 + i) Then
                            FlagL1(i + 12) = True
                            Flag2 = True
                        Else
                            FlagL1(i + 12) = False
                        End If
                    Next

                Else
                    Label36.Visible = False
                    Label40.Visible = False
                End If
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 3) Then
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(42), 0 + i) Then
                            FlagL2(i + 12) = True
                            Flag2 = True
                        Else
                            FlagL2(i + 12) = False
                        End If
                    Next
                End If
                If Flag2 Then
                    Label40.Text = Space(1)
                    For j = 0 To 11
                        If FlagL1(j + 12) Then
                            Label40.Text = Label40.Text & "L1-" & j + 1 & Space(1)
                        End If
                    Next
                    For k = 0 To 11
                        If FlagL2(k + 12) Then
                            Label40.Text = Label40.Text & "L2-" & k + 1 & Space(1)
                        End If
                    Next

                End If

            ElseIf (SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 4)) And _
                (Not SharedFun.BitByteN(Define_820SI.RealTimeByteData(10), 7)) And _
                (SharedFun.BitByteN(Define_820SI.RealTimeByteData(7), 5)) Then

                ' With both sides closed, all four groups are shown separately. Each group has its
                ' own enable bit (bits 0 to 3 of word 13) and its own load word (words 39 to 42).
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 0) Then
                    ' In this branch Flag1 serves all four groups and is cleared after each one.
                    ' FlagL1 holds words 39 and 41, and FlagL2 holds words 40 and 42.
                    Label33.Visible = True
                    Label37.Visible = True
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(39), 0 + i) Then
                            FlagL1(i) = True
                            Flag1 = True
                        Else
                            FlagL1(i) = False
                        End If
                    Next

                Else
                    Label33.Visible = False
                    Label37.Visible = False
                End If
                If Flag1 Then
                    Label37.Text = Space(1)
                    For j = 0 To 11
                        If FlagL1(j) Then
                            Label37.Text = Label37.Text & "L1-" & j + 1 & Space(1)
                        End If
                    Next
                End If

                Flag1 = False

                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 2) Then
                    Label34.Visible = True
                    Label38.Visible = True
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(41), 0 + i) Then
                            FlagL1(i + 12) = True
                            Flag1 = True
                        Else
                            FlagL1(i + 12) = False
                        End If
                    Next

                Else
                    Label34.Visible = False
                    Label38.Visible = False
                End If
                If Flag1 Then
                    Label38.Text = Space(1)
                    For j = 0 To 11
                        If FlagL1(j + 12) Then
                            Label38.Text = Label38.Text & "L1-" & j + 1 & Space(1)
                        End If
                    Next
                End If

                Flag1 = False

                ' Word 40 goes to Label39 under bit 1 of word 13, with tags L2-1 to L2-12.
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 1) Then
                    Label35.Visible = True
                    Label39.Visible = True
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(40), 0 + i) Then
                            FlagL2(i) = True
                            Flag1 = True
                        Else
                            FlagL2(i) = False
                        End If
                    Next

                Else
                    Label35.Visible = False
                    Label39.Visible = False
                End If
                If Flag1 Then
                    Label39.Text = Space(1)
                    For j = 0 To 11
                        If FlagL2(j) Then
                            Label39.Text = Label39.Text & "L2-" & j + 1 & Space(1)
                        End If
                    Next
                End If

                Flag1 = False

                ' Word 42 goes to Label40 under bit 3 and is stored in FlagL2(12 to 23).
                If SharedFun.BitByteN(Define_820SI.RealTimeByteData(13), 3) Then
                    Label36.Visible = True
                    Label40.Visible = True
                    For i = 0 To 11
                        If SharedFun.BitByteN(Define_820SI.RealTimeByteData(42), 0 + i) Then
                            FlagL2(i + 12) = True
                            Flag1 = True
                        Else
                            FlagL2(i + 12) = False
                        End If
                    Next

                Else
                    Label36.Visible = False
                    Label40.Visible = False
                End If
                If Flag1 Then
                    Label40.Text = Space(1)
                    For j = 0 To 11
                        If FlagL2(j + 12) Then
                            Label40.Text = Label40.Text & "L2-" & j + 1 & Space(1)
                        End If
                    Next
                End If

            End If

            ' The error branch hid these three labels, so their visibility is restored here on
            ' every good tick.
            Label52.Visible = True
            Label51.Visible = True
            Label95.Visible = True
            Label51.Text = GetStr(UseStr.备用)
            Label52.Text = GetStr(UseStr.主用)

            ' Bit 11 of word 9 chooses between the two transfer mode texts.
            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(9), 11)) Then
                ' A set bit selects UseStr.自投自复 and a clear bit selects UseStr.自投不自复, so one of
                ' the two is always shown on a good tick.
                Label95.Text = GetStr(UseStr.自投自复)
            Else
                Label95.Text = GetStr(UseStr.自投不自复)
            End If

            ' Word 0 bits 10 and 11 choose the texts of Label52 and Label51. The defaults set just
            ' above are overwritten here on every tick.
            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(0), 10)) Then
                ' Each label gets the 主用 text when its bit is set and the 备用 text when it is
                ' clear. Because the two bits are independent, both labels can show the same text.
                Label52.Text = GetStr(UseStr.主用)
            Else
                Label52.Text = GetStr(UseStr.备用)
            End If

            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(0), 11)) Then
                Label51.Text = GetStr(UseStr.主用)
            Else
                Label51.Text = GetStr(UseStr.备用)
            End If

            '主/备灯
            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(0), 8)) Then
                ' Bit 8 of word 0 decides which picture shows LED亮. On a good tick exactly one
                ' does; during a link error both show Green_Ulight.
                PictureBox29.Image = My.Resources.Resources.Green_Ulight
                PictureBox30.Image = My.Resources.Resources.LED亮
            Else
                PictureBox29.Image = My.Resources.Resources.LED亮
                PictureBox30.Image = My.Resources.Resources.Green_Ulight
            End If

            ' Word 89 is the countdown for the S1 status code in word 88. A value of zero shows no
            ' time. With bit 15 set, the low 15 bits go to DisplayTime_min, so &H8005 passes 5.
            ' Otherwise the whole word goes to DisplayTime_sec, so 30 passes 30. The S2, generator
            ' and ATS pairs below use the same encoding.
            If Define_820SI.RealTimeData(89) = 0 Then
                ' With word 89 = 0 and word 88 = 3, the label shows only the entry at index 3 of
                ' the S1 tables, "S1电压无" or "S1 Inactive". GetDisplayStr receives all three
                ' language tables and the code.
                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, _
                                                 Define_820SI.RealTimeData(88))

            ElseIf SharedFun.BitByteN(Define_820SI.RealTimeData(89), 15) Then
                ' And &H7FFF removes the flag bit before formatting, so &H800A passes 10 to
                ' DisplayTime_min.
                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, _
                                                Define_820SI.RealTimeData(88)) & Space(4) & SharedFun.DisplayTime_min(Define_820SI.RealTimeData(89) And &H7FFF)
            Else
                ' All three forms put four spaces between the status text and the countdown.
                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, _
                                                Define_820SI.RealTimeData(88)) & Space(4) & SharedFun.DisplayTime_sec(Define_820SI.RealTimeData(89))

            End If

            ' S2 uses word 90 for the code and word 91 for the countdown.
            If Define_820SI.RealTimeData(91) = 0 Then
                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, _
                                                Define_820SI.RealTimeData(90))

            ElseIf SharedFun.BitByteN(Define_820SI.RealTimeData(91), 15) Then
                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, _
                                                Define_820SI.RealTimeData(90)) & Space(4) & SharedFun.DisplayTime_min(Define_820SI.RealTimeData(91) And &H7FFF)

            Else
                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, _
                                                Define_820SI.RealTimeData(90)) & Space(4) & SharedFun.DisplayTime_sec(Define_820SI.RealTimeData(91))

            End If

            ' The generator code is word 92 and its countdown is word 93.
            If Define_820SI.RealTimeData(93) = 0 Then
                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, _
                                                   Define_820SI.RealTimeData(92))

            ElseIf SharedFun.BitByteN(Define_820SI.RealTimeData(93), 15) Then
                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, _
                                                    Define_820SI.RealTimeData(92)) & Space(4) & SharedFun.DisplayTime_min(Define_820SI.RealTimeData(93) And &H7FFF)

            Else
                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, _
                                                    Define_820SI.RealTimeData(92)) & Space(4) & SharedFun.DisplayTime_sec(Define_820SI.RealTimeData(93))

            End If

            ' The ATS code is word 94 and its countdown is word 95. Only in this zero-countdown
            ' case does the load tag add one to the index and treat 255 as the bare tag.
            If Define_820SI.RealTimeData(95) = 0 Then
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, _
                                                 Define_820SI.RealTimeData(94))

                ' ATS codes 26 to 29 get a load tag in front of the status text. Codes 26 and 27
                ' take the L1 index from word 96, and 28 and 29 take the L2 index from word 97. An
                ' index of 255 gives the bare "L1" or "L2". Any other value is shown plus one, so
                ' code 26 with word 96 = 2 gives "Closing L1-3" followed directly by the status
                ' text, with no separator. Only English adds the Closing or Opening word; other
                ' languages get just the tag.
                If Define_820SI.RealTimeData(94) = 26 Or Define_820SI.RealTimeData(94) = 27 Or _
               Define_820SI.RealTimeData(94) = 28 Or Define_820SI.RealTimeData(94) = 29 Then
                    ' English adds Closing for codes 26 and 28 and Opening for codes 27 and 29.
                    ' Each code makes its own check for 255.
                    If Language = _Language.英文 Then
                        If Define_820SI.RealTimeData(94) = 26 Then
                            If Define_820SI.RealTimeData(96) = 255 Then
                                lbl_Status_ATS.Text = "Closing L1" & lbl_Status_ATS.Text
                            Else
                                ' Arithmetic binds tighter than &, so one is added to word 96 as a
                                ' number before concatenation. For example, 0 becomes "1".
                                lbl_Status_ATS.Text = "Closing L1-" & Define_820SI.RealTimeData(96) + 1 & lbl_Status_ATS.Text
                            End If
                        ElseIf Define_820SI.RealTimeData(94) = 27 Then
                            If Define_820SI.RealTimeData(96) = 255 Then
                                lbl_Status_ATS.Text = "Opening L1" & lbl_Status_ATS.Text
                            Else
                                lbl_Status_ATS.Text = "Opening L1-" & Define_820SI.RealTimeData(96) + 1 & lbl_Status_ATS.Text
                            End If
                        ElseIf Define_820SI.RealTimeData(94) = 28 Then
                            ' Codes 28 and 29 take their index from word 97 instead of word 96.
                            If Define_820SI.RealTimeData(97) = 255 Then
                                lbl_Status_ATS.Text = "Closing L2" & lbl_Status_ATS.Text
                            Else
                                lbl_Status_ATS.Text = "Closing L2-" & Define_820SI.RealTimeData(97) + 1 & lbl_Status_ATS.Text
                            End If
                        Else
                            ' Within the outer test, this Else is reached only by code 29.
                            If Define_820SI.RealTimeData(97) = 255 Then
                                lbl_Status_ATS.Text = "Opening L2" & lbl_Status_ATS.Text
                            Else
                                lbl_Status_ATS.Text = "Opening L2-" & Define_820SI.RealTimeData(97) + 1 & lbl_Status_ATS.Text
                            End If
                        End If
                    Else
                        ' Outside English, codes 26 and 27 get the same L1 tag and codes 28 and 29
                        ' the same L2 tag. Only the status text that follows tells them apart.
                        If Define_820SI.RealTimeData(94) = 26 Or Define_820SI.RealTimeData(94) = 27 Then
                            If Define_820SI.RealTimeData(96) = 255 Then
                                lbl_Status_ATS.Text = "L1" & lbl_Status_ATS.Text
                            Else
                                lbl_Status_ATS.Text = "L1-" & Define_820SI.RealTimeData(96) + 1 & lbl_Status_ATS.Text
                            End If
                        Else
                            If Define_820SI.RealTimeData(97) = 255 Then
                                lbl_Status_ATS.Text = "L2" & lbl_Status_ATS.Text
                            Else
                                lbl_Status_ATS.Text = "L2-" & Define_820SI.RealTimeData(97) + 1 & lbl_Status_ATS.Text
                            End If
                        End If
                    End If
                End If

            ElseIf SharedFun.BitByteN(Define_820SI.RealTimeData(95), 15) Then
                ' With a minute countdown, the tag uses word 96 or 97 unchanged, with no added one
                ' and no 255 case. Code 27 with word 96 = 2 and word 95 = &H8001 gives "Opening
                ' L1-2", then the status text, four spaces and DisplayTime_min(1).
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, _
                                                     Define_820SI.RealTimeData(94))
                If Define_820SI.RealTimeData(94) = 26 Or Define_820SI.RealTimeData(94) = 27 Or _
              Define_820SI.RealTimeData(94) = 28 Or Define_820SI.RealTimeData(94) = 29 Then
                    If Language <> _Language.英文 Then
                        If Define_820SI.RealTimeData(94) = 26 Or Define_820SI.RealTimeData(94) = 27 Then
                            lbl_Status_ATS.Text = "L1-" & Define_820SI.RealTimeData(96) & lbl_Status_ATS.Text
                        Else
                            lbl_Status_ATS.Text = "L2-" & Define_820SI.RealTimeData(97) & lbl_Status_ATS.Text
                        End If
                    Else
                        If Define_820SI.RealTimeData(94) = 26 Then
                            lbl_Status_ATS.Text = "Closing L1-" & Define_820SI.RealTimeData(96) & lbl_Status_ATS.Text
                        ElseIf Define_820SI.RealTimeData(94) = 27 Then
                            lbl_Status_ATS.Text = "Opening L1-" & Define_820SI.RealTimeData(96) & lbl_Status_ATS.Text
                        ElseIf Define_820SI.RealTimeData(94) = 28 Then
                            lbl_Status_ATS.Text = "Closing L2-" & Define_820SI.RealTimeData(97) & lbl_Status_ATS.Text
                        Else
                            lbl_Status_ATS.Text = "Opening L2-" & Define_820SI.RealTimeData(97) & lbl_Status_ATS.Text
                        End If

                    End If
                End If
                ' The countdown goes after any load tag, four spaces after the status text.
                lbl_Status_ATS.Text = lbl_Status_ATS.Text & Space(4) & SharedFun.DisplayTime_min(Define_820SI.RealTimeData(95) And &H7FFF)

            Else
                ' The seconds countdown uses the same tag rules as the minute case above, then
                ' DisplayTime_sec on the whole of word 95.
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, _
                                                      Define_820SI.RealTimeData(94))
                If Define_820SI.RealTimeData(94) = 26 Or Define_820SI.RealTimeData(94) = 27 Or _
             Define_820SI.RealTimeData(94) = 28 Or Define_820SI.RealTimeData(94) = 29 Then
                    If Language <> _Language.英文 Then
                        If Define_820SI.RealTimeData(94) = 26 Or Define_820SI.RealTimeData(94) = 27 Then
                            lbl_Status_ATS.Text = "L1-" & Define_820SI.RealTimeData(96) & lbl_Status_ATS.Text
                        Else
                            lbl_Status_ATS.Text = "L2-" & Define_820SI.RealTimeData(97) & lbl_Status_ATS.Text
                        End If
                    Else
                        If Define_820SI.RealTimeData(94) = 26 Then
                            lbl_Status_ATS.Text = "Closing L1-" & Define_820SI.RealTimeData(96) & lbl_Status_ATS.Text
                        ElseIf Define_820SI.RealTimeData(94) = 27 Then
                            lbl_Status_ATS.Text = "Opening L1-" & Define_820SI.RealTimeData(96) & lbl_Status_ATS.Text
                        ElseIf Define_820SI.RealTimeData(94) = 28 Then
                            lbl_Status_ATS.Text = "Closing L2-" & Define_820SI.RealTimeData(97) & lbl_Status_ATS.Text
                        Else
                            lbl_Status_ATS.Text = "Opening L2-" & Define_820SI.RealTimeData(97) & lbl_Status_ATS.Text
                        End If

                    End If
                End If
                lbl_Status_ATS.Text = lbl_Status_ATS.Text & Space(4) & SharedFun.DisplayTime_sec(Define_820SI.RealTimeData(95))

            End If

            ' Panels 3 and 4 are shown again on each good tick after the error branch hid them.
            Panel3.Visible = True
            Panel4.Visible = True

            ' Each call passes a word, a bit and a picture. The S1-side pictures take word 1 bits
            ' 9 to 15 and word 3 bits 1 and 2. The calls are not in bit order, so PictureBox3 gets
            ' bit 13 and PictureBox5 gets bit 11.
            SetLed(1, 9, PictureBox1, False)
            SetLed(1, 10, PictureBox2, False)
            SetLed(1, 13, PictureBox3, False)
            SetLed(1, 14, PictureBox4, False)
            SetLed(1, 11, PictureBox5, False)
            SetLed(1, 12, PictureBox6, False)
            SetLed(3, 1, PictureBox7, False)
            SetLed(3, 2, PictureBox8, False)
            SetLed(1, 15, PictureBox22, False)
            ' The S2 side mirrors this with word 2 bits 9 to 15 and word 3 bits 4 and 5, on
            ' different pictures: PictureBox28 takes bit 9 and PictureBox23 takes bit 15.
            SetLed(2, 9, PictureBox28, False)
            SetLed(2, 10, PictureBox16, False)
            SetLed(2, 13, PictureBox15, False)
            SetLed(2, 14, PictureBox14, False)
            SetLed(2, 11, PictureBox13, False)
            SetLed(2, 12, PictureBox12, False)
            SetLed(3, 4, PictureBox11, False)
            SetLed(3, 5, PictureBox10, False)
            SetLed(2, 15, PictureBox23, False)

            '-------------------------------------------------------------------
            '清空警告报警，故障停机项
            Dim lst As List(Of String) = New List(Of String)

            ' Warnings come from word 4 (bits 0 to 8 and bit 11) and from word 12. The list shows
            ' entries in the order of the Add calls, which is not bit order. Word 4 also carries
            ' bits 9 and 12 to 15, which are read into the fault list below.
            If (BitState(RealTimeByteData(4), 0)) Then
                ' A new list is built on each tick, holding GetStr texts in the order of these
                ' tests.
                lst.Add(GetStr(UseStr.S1负载过流警告))
            End If
            If (BitState(RealTimeByteData(4), 1)) Then
                lst.Add(GetStr(UseStr.S2负载过流警告))
            End If

            If (BitState(RealTimeByteData(4), 2)) Then
                lst.Add(GetStr(UseStr.强制分断警告报警))
            End If
            If (BitState(RealTimeByteData(4), 3)) Then
                lst.Add(GetStr(UseStr.过载警报))
            End If

            ' Bit 4 is tested before bit 6, and bit 5 after both, so the two PT entries come out
            ' next to each other.
            If (BitState(RealTimeByteData(4), 4)) Then
                lst.Add(GetStr(UseStr.S1PT断线))
            End If
            If (BitState(RealTimeByteData(4), 6)) Then
                lst.Add(GetStr(UseStr.S2PT断线))
            End If


            If (BitState(RealTimeByteData(4), 5)) Then
                lst.Add(GetStr(UseStr.同步失败警告))
            End If
            If (BitState(RealTimeByteData(4), 7)) Then
                lst.Add(GetStr(UseStr.接地故障警告))
            End If
            If (BitState(RealTimeByteData(4), 11)) Then
                lst.Add(GetStr(UseStr.开关并联报警))
            End If

            ' Word 12 bits 0 to 5 add the 扩展输入模块1 to 6 warnings, and bits 8 to 11 add the 扩展输出模块1
            ' to 4 warnings. Bits 7, 12 and 13 are not read.
            If (BitState(RealTimeByteData(12), 0)) Then
                lst.Add(GetStr(UseStr.扩展输入模块1通信警告))
            End If
            If (BitState(RealTimeByteData(12), 1)) Then
                lst.Add(GetStr(UseStr.扩展输入模块2通信警告))
            End If
            If (BitState(RealTimeByteData(12), 2)) Then
                lst.Add(GetStr(UseStr.扩展输入模块3通信警告))
            End If
            If (BitState(RealTimeByteData(12), 3)) Then
                lst.Add(GetStr(UseStr.扩展输入模块4通信警告))
            End If
            If (BitState(RealTimeByteData(12), 4)) Then
                lst.Add(GetStr(UseStr.扩展输入模块5通信警告))
            End If
            If (BitState(RealTimeByteData(12), 5)) Then
                lst.Add(GetStr(UseStr.扩展输入模块6通信警告))
            End If
            If (BitState(RealTimeByteData(12), 8)) Then
                lst.Add(GetStr(UseStr.扩展输出模块1通信警告))
            End If
            If (BitState(RealTimeByteData(12), 9)) Then
                lst.Add(GetStr(UseStr.扩展输出模块2通信警告))
            End If
            If (BitState(RealTimeByteData(12), 10)) Then
                lst.Add(GetStr(UseStr.扩展输出模块3通信警告))
            End If
            If (BitState(RealTimeByteData(12), 11)) Then
                lst.Add(GetStr(UseStr.扩展输出模块4通信警告))
            End If
            ' Bits 14 and 15 are added before bit 6, which is tested after them.
            If (BitState(RealTimeByteData(12), 14)) Then
                lst.Add(GetStr(UseStr.外部设备1投切失败警告))
            End If
            If (BitState(RealTimeByteData(12), 15)) Then
                lst.Add(GetStr(UseStr.外部设备2投切失败警告))
            End If

            If (BitState(RealTimeByteData(12), 6)) Then
                lst.Add(GetStr(UseStr.负载开关脱扣))
            End If

            ' Bit 8 of word 4 is added last even though it comes from the same word as the first
            ' entries. Bit 10 of word 4 feeds neither list.
            If (BitState(RealTimeByteData(4), 8)) Then
                lst.Add(GetStr(UseStr.电压采样断线))
            End If

            ' The list is rebuilt only when the count changes or an entry is missing. This keeps
            ' the selection and scroll position of an unchanged list instead of clearing it every
            ' tick. An equal count with every entry present counts as unchanged, even if the order
            ' differs.
            If (lst.Count <> ListBox1.Items.Count) Then
                ListBox1.Items.Clear()
                ListBox1.Items.AddRange(lst.ToArray)
            Else
                For Each str As String In lst
                    If Not ListBox1.Items.Contains(str) Then
                        ListBox1.Items.Clear()
                        ListBox1.Items.AddRange(lst.ToArray)
                        ' Exit For stops at the first missing string, because one rebuild already
                        ' brings in the whole new list.
                        Exit For
                    End If
                Next
            End If
            ' While warnings exist, Label57 switches between yellow and white on each tick, so it
            ' blinks at the Timer1 interval.
            If ListBox1.Items.Count > 0 Then
                ' The count is read from the ListBox after any rebuild, so with three warnings the
                ' header shows the 警告报警 text followed by "(3)".
                Label57.Text = GetStr(UseStr.警告报警) & "(" & ListBox1.Items.Count & ")"
                If Label57.BackColor <> Color.Yellow Then
                    Label57.BackColor = Color.Yellow
                Else
                    Label57.BackColor = Color.White
                End If
            Else
                ' With no warnings the header shows "(0)", but BackColor is left unchanged and
                ' keeps the colour of the last blink.
                Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            End If

            lst.Clear()

            ' Faults come from word 3 bits 1 to 15, word 4 bits 9 and 12 to 15, and word 11. The
            ' same lst is reused after Clear.
            If (BitState(RealTimeByteData(3), 1)) Then
                ' Word 3 bit 0 is not read. Bits 1 and 2 come first, then 4 and 5, then 3, so the
                ' S1 and S2 close and open failures stay together.
                lst.Add(GetStr(UseStr.S1合闸失败))
            End If
            If (BitState(RealTimeByteData(3), 2)) Then
                lst.Add(GetStr(UseStr.S1分闸失败))
            End If
            If (BitState(RealTimeByteData(3), 4)) Then
                lst.Add(GetStr(UseStr.S2合闸失败))
            End If
            If (BitState(RealTimeByteData(3), 5)) Then
                lst.Add(GetStr(UseStr.S2分闸失败))
            End If
            If (BitState(RealTimeByteData(3), 3)) Then
                lst.Add(GetStr(UseStr.接地故障))
            End If
            If (BitState(RealTimeByteData(3), 6)) Then
                lst.Add(GetStr(UseStr.QS1接地过流故障))
            End If
            If (BitState(RealTimeByteData(3), 7)) Then
                lst.Add(GetStr(UseStr.QS2接地过流故障))
            End If
            If (BitState(RealTimeByteData(3), 8)) Then
                lst.Add(GetStr(UseStr.S1负载过流故障))
            End If
            If (BitState(RealTimeByteData(3), 9)) Then
                lst.Add(GetStr(UseStr.S2负载过流故障))
            End If
            If (BitState(RealTimeByteData(3), 10)) Then
                lst.Add(GetStr(UseStr.强制分断故障报警))
            End If
            If (BitState(RealTimeByteData(3), 11)) Then
                lst.Add(GetStr(UseStr.S1发电机组故障))
            End If
            If (BitState(RealTimeByteData(3), 12)) Then
                lst.Add(GetStr(UseStr.S2发电机组故障))
            End If
            If (BitState(RealTimeByteData(3), 13)) Then
                lst.Add(GetStr(UseStr.开关脱扣报警))
            End If
            If (BitState(RealTimeByteData(3), 14)) Then
                lst.Add(GetStr(UseStr.同步失败故障))
            End If
            If (BitState(RealTimeByteData(3), 15)) Then
                lst.Add(GetStr(UseStr.QTIE开关脱扣故障))
            End If

            ' Word 4 bits 14 and 15 join the fault list here. Bits 12, 13 and 9 follow after the
            ' word 11 entries.
            If (BitState(RealTimeByteData(4), 14)) Then
                lst.Add(GetStr(UseStr.QS1开关脱扣故障))
            End If
            If (BitState(RealTimeByteData(4), 15)) Then
                lst.Add(GetStr(UseStr.QS2开关脱扣故障))
            End If


            ' Word 11 uses the same bit layout as word 12 in the warning list: bits 0 to 5, 8 to
            ' 11, 14 and 15. Bits 12 and 13 are read at the end.
            If (BitState(RealTimeByteData(11), 0)) Then
                lst.Add(GetStr(UseStr.扩展输入模块1通信故障))
            End If
            If (BitState(RealTimeByteData(11), 1)) Then
                lst.Add(GetStr(UseStr.扩展输入模块2通信故障))
            End If
            If (BitState(RealTimeByteData(11), 2)) Then
                lst.Add(GetStr(UseStr.扩展输入模块3通信故障))
            End If
            If (BitState(RealTimeByteData(11), 3)) Then
                lst.Add(GetStr(UseStr.扩展输入模块4通信故障))
            End If
            If (BitState(RealTimeByteData(11), 4)) Then
                lst.Add(GetStr(UseStr.扩展输入模块5通信故障))
            End If
            If (BitState(RealTimeByteData(11), 5)) Then
                lst.Add(GetStr(UseStr.扩展输入模块6通信故障))
            End If
            If (BitState(RealTimeByteData(11), 8)) Then
                lst.Add(GetStr(UseStr.扩展输出模块1通信故障))
            End If
            If (BitState(RealTimeByteData(11), 9)) Then
                lst.Add(GetStr(UseStr.扩展输出模块2通信故障))
            End If
            If (BitState(RealTimeByteData(11), 10)) Then
                lst.Add(GetStr(UseStr.扩展输出模块3通信故障))
            End If
            If (BitState(RealTimeByteData(11), 11)) Then
                lst.Add(GetStr(UseStr.扩展输出模块4通信故障))
            End If
            If (BitState(RealTimeByteData(11), 14)) Then
                lst.Add(GetStr(UseStr.外部设备1投切失败故障))
            End If
            If (BitState(RealTimeByteData(11), 15)) Then
                lst.Add(GetStr(UseStr.外部设备2投切失败故障))
            End If

            If (BitState(RealTimeByteData(4), 12)) Then
                lst.Add(GetStr(UseStr.QTIE合闸失败))
            End If
            If (BitState(RealTimeByteData(4), 13)) Then
                lst.Add(GetStr(UseStr.QTIE分闸失败))
            End If

            If (BitState(RealTimeByteData(4), 9)) Then
                lst.Add(GetStr(UseStr.发电机组故障))
            End If

            ' Word 11 bits 12 and 13 are added last, after the word 4 entries.
            If (BitState(RealTimeByteData(11), 12)) Then
                lst.Add(GetStr(UseStr.S1逆功率故障))
            End If
            If (BitState(RealTimeByteData(11), 13)) Then
                lst.Add(GetStr(UseStr.S2逆功率故障))
            End If


            ' This is the same count-then-contents check as the warning list, applied to ListBox2.
            If lst.Count <> ListBox2.Items.Count Then
                ListBox2.Items.Clear()
                ListBox2.Items.AddRange(lst.ToArray)
            Else
                For Each str As String In lst
                    If Not ListBox2.Items.Contains(str) Then
                        ListBox2.Items.Clear()
                        ListBox2.Items.AddRange(lst.ToArray)
                        Exit For
                    End If
                Next
            End If
            ' This is the same blink as the warning header, in red.
            If ListBox2.Items.Count > 0 Then
                ' For example, two faults give the 故障报警 text followed by "(2)".
                Label10.Text = GetStr(UseStr.故障报警) & "(" & ListBox2.Items.Count & ")"
                If Label10.BackColor <> Color.Red Then
                    Label10.BackColor = Color.Red
                Else
                    Label10.BackColor = Color.White
                End If
            Else
                Label10.Text = GetStr(UseStr.故障报警) & "(0)"
            End If

            '-----------------------------------------------------------------------------
            LabelIn1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                                     Define_820SI.BigConfig_3000.ConfigList(0).ModValue)
            ' Input n takes its function from ConfigList index 2·(n−1), so LabelIn5 reads
            ' ConfigList(8). The odd entries in between are not read for inputs.
            LabelIn2.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                                     Define_820SI.BigConfig_3000.ConfigList(2).ModValue)
            LabelIn3.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                                     Define_820SI.BigConfig_3000.ConfigList(4).ModValue)
            LabelIn4.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                                     Define_820SI.BigConfig_3000.ConfigList(6).ModValue)
            LabelIn5.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                        Define_820SI.BigConfig_3000.ConfigList(8).ModValue)
            LabelIn6.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                         Define_820SI.BigConfig_3000.ConfigList(10).ModValue)
            LabelIn7.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                         Define_820SI.BigConfig_3000.ConfigList(12).ModValue)
            LabelIn8.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                         Define_820SI.BigConfig_3000.ConfigList(14).ModValue)
            LabelIn9.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                         Define_820SI.BigConfig_3000.ConfigList(16).ModValue)
            LabelIn10.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                         Define_820SI.BigConfig_3000.ConfigList(18).ModValue)
            LabelIn11.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                           Define_820SI.BigConfig_3000.ConfigList(20).ModValue)
            ' Input 12 reads ConfigList(22), the highest even entry used for inputs.
            LabelIn12.Text = GetDisplayStr(Input_C, Input_TW, Input_E, _
                           Define_820SI.BigConfig_3000.ConfigList(22).ModValue)

            ' These two labels have fixed text. Unlike the programmable inputs, they are not taken
            ' from the configuration list.
            LabelInS1.Text = GetStr(UseStr.MS1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.MS2开关合闸状态)


            ' Inputs 1 to 12 are bits 0 to 11 of word 5. The two breaker inputs use word 7 bits 4
            ' and 5, the same bits behind the PM1 and PM2 images.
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
            SetInput(7, 4, PictureBoxInS1)
            SetInput(7, 5, PictureBoxInS2)

            '---------------------------------------------------------------
            LabelOut1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
                      Define_820SI.BigConfig_3200.ConfigList(1).ModValue)
            ' Output labels read BigConfig_3200, not the BigConfig_3000 list used for inputs.
            LabelOut2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
                        Define_820SI.BigConfig_3200.ConfigList(3).ModValue)
            LabelOut3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
                 Define_820SI.BigConfig_3200.ConfigList(5).ModValue)
            LabelOut4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
             Define_820SI.BigConfig_3200.ConfigList(7).ModValue)
            LabelOut5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
              Define_820SI.BigConfig_3200.ConfigList(9).ModValue)
            LabelOut6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
              Define_820SI.BigConfig_3200.ConfigList(11).ModValue)
            LabelOut7.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
                    Define_820SI.BigConfig_3200.ConfigList(13).ModValue)
            LabelOut8.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
                  Define_820SI.BigConfig_3200.ConfigList(15).ModValue)
            LabelOut9.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
                   Define_820SI.BigConfig_3200.ConfigList(17).ModValue)
            LabelOut10.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
                 Define_820SI.BigConfig_3200.ConfigList(19).ModValue)
            LabelOut11.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
           Define_820SI.BigConfig_3200.ConfigList(21).ModValue)
            LabelOut12.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
           Define_820SI.BigConfig_3200.ConfigList(23).ModValue)
            ' Output 13 takes ConfigList(25), the highest entry this method reads from
            ' BigConfig_3200.
            LabelOut13.Text = GetDisplayStr(Output_C, Output_TW, Output_E, _
           Define_820SI.BigConfig_3200.ConfigList(25).ModValue)

            ' Output n shows ConfigList(2n−1) and passes it together with entry 2n−2. For example,
            ' output 4 uses entries 7 and 6 and bit 3 of word 6. Output 13 uses bit 14, not 12;
            ' bits 12 and 13 of word 6 are skipped.
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(1).ModValue, _
                         Define_820SI.BigConfig_3200.ConfigList(0).ModValue, _
                         6, 0, PictureBoxOut1, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(3).ModValue, _
                         Define_820SI.BigConfig_3200.ConfigList(2).ModValue, _
                         6, 1, PictureBoxOut2, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(5).ModValue, _
                         Define_820SI.BigConfig_3200.ConfigList(4).ModValue, _
                         6, 2, PictureBoxOut3, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(7).ModValue, _
                         Define_820SI.BigConfig_3200.ConfigList(6).ModValue, _
                         6, 3, PictureBoxOut4, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(9).ModValue, _
                         Define_820SI.BigConfig_3200.ConfigList(8).ModValue, _
                         6, 4, PictureBoxOut5, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(11).ModValue, _
                          Define_820SI.BigConfig_3200.ConfigList(10).ModValue, _
                          6, 5, PictureBoxOut6, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(13).ModValue, _
                          Define_820SI.BigConfig_3200.ConfigList(12).ModValue, _
                          6, 6, PictureBoxOut7, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(15).ModValue, _
                          Define_820SI.BigConfig_3200.ConfigList(14).ModValue, _
                          6, 7, PictureBoxOut8, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(17).ModValue, _
                          Define_820SI.BigConfig_3200.ConfigList(16).ModValue, _
                          6, 8, PictureBoxOut9, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(19).ModValue, _
                          Define_820SI.BigConfig_3200.ConfigList(18).ModValue, _
                          6, 9, PictureBoxOut10, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(21).ModValue, _
                          Define_820SI.BigConfig_3200.ConfigList(20).ModValue, _
                          6, 10, PictureBoxOut11, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(23).ModValue, _
                          Define_820SI.BigConfig_3200.ConfigList(22).ModValue, _
                          6, 11, PictureBoxOut12, True)
            SetLedOutPut(Define_820SI.BigConfig_3200.ConfigList(25).ModValue, _
                          Define_820SI.BigConfig_3200.ConfigList(24).ModValue, _
                          6, 14, PictureBoxOut13, True)

            ' Each output's two buttons receive the same function code as its label, from the same
            ' odd entries 1 to 25.
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(1).ModValue, BtnA_1, BtnB_1)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(3).ModValue, BtnA_2, BtnB_2)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(5).ModValue, BtnA_3, BtnB_3)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(7).ModValue, BtnA_4, BtnB_4)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(9).ModValue, BtnA_5, BtnB_5)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(11).ModValue, BtnA_6, BtnB_6)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(13).ModValue, BtnA_7, BtnB_7)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(15).ModValue, BtnA_8, BtnB_8)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(17).ModValue, BtnA_9, BtnB_9)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(19).ModValue, BtnA_10, BtnB_10)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(21).ModValue, BtnA_11, BtnB_11)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(23).ModValue, BtnA_12, BtnB_12)
            RemoteOutput(Define_820SI.BigConfig_3200.ConfigList(25).ModValue, BtnA_13, BtnB_13)

            '控制器版本-------------------------------------------------------
            Label75.Text = ContrMonitorName
            ' These strings are copied as they are and refilled on every good tick, which replaces
            ' the dashes set by the error branch.
            Label66.Text = ContrMonitorSofVersion
            Label59.Text = ContrMonitorSofVersionDate
            Label58.Text = ContrMonitorHardVersion
            Label54.Text = ContrMonitorHardVersionDate
            ' Words 100 to 106 are shown as "20yy-MM-dd(w) HH:mm:ss", with word 103 in the
            ' parentheses. Every field except word 103 is padded to two digits, so 7 becomes "07".
            ' Word 100 needs to be 0 to 99 for a four-digit year.
            Label21.Text = "20" & Format(Define_820SI.RealTimeData(100), "00") & "-" & _
                            Format(Define_820SI.RealTimeData(101), "00") & "-" & _
                            Format(Define_820SI.RealTimeData(102), "00") & "(" & Define_820SI.RealTimeData(103) & ") " & _
                               Format(Define_820SI.RealTimeData(104), "00") & ":" & _
                            Format(Define_820SI.RealTimeData(105), "00") & ":" & _
                            Format(Define_820SI.RealTimeData(106), "00")

            ' Label23 is hidden on every good tick and is shown nowhere in this method.
            Label23.Visible = False

            ' The parallel mode text is shown only for a HAT821SI. Word 107 values 0 to 3 select
            ' the text. Any other value leaves Label24 as the last tick set it.
            If ContrMonitorName = "HAT821SI" Then
                ' Each value is tested in turn, and each match sets Visible and the text for the
                ' current language. The four texts match entries 03, 05, 06 and 07 of the input
                ' function tables.
                If (Define_820SI.RealTimeData(107)) = 0 Then
                    Label24.Visible = True
                    If Language = _Language.简体中文 Then
                        Label24.Text = "非并联"
                    ElseIf Language = _Language.繁体中文 Then
                        Label24.Text = "非並聯"
                    Else
                        Label24.Text = "Non-Parallel"
                    End If
                ElseIf (Define_820SI.RealTimeData(107)) = 1 Then
                    Label24.Visible = True
                    If Language = _Language.简体中文 Then
                        Label24.Text = "手动自动并联"
                    ElseIf Language = _Language.繁体中文 Then
                        Label24.Text = "手動自動並聯"
                    Else
                        Label24.Text = "Manu/Auto Parallel"
                    End If
                ElseIf (Define_820SI.RealTimeData(107)) = 2 Then
                    Label24.Visible = True
                    If Language = _Language.简体中文 Then
                        Label24.Text = "自动并联"
                    ElseIf Language = _Language.繁体中文 Then
                        Label24.Text = "自動並聯"
                    Else
                        Label24.Text = "Auto Parallel"
                    End If
                ElseIf (Define_820SI.RealTimeData(107)) = 3 Then
                    Label24.Visible = True
                    If Language = _Language.简体中文 Then
                        Label24.Text = "手动并联"
                    ElseIf Language = _Language.繁体中文 Then
                        Label24.Text = "手動並聯"
                    Else
                        Label24.Text = "Manu Parallel"
                    End If
                End If
            Else
                ' For any other controller name, the parallel mode label is hidden. The error
                ' branch leaves it as it was.
                Label24.Visible = False
            End If

            ' Label41 follows bit 12 of word 0 and Label42 follows bit 13. The error branch does
            ' not touch either label, so they keep their last state while the link is down.
            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(0), 12)) Then
                Label41.Visible = True
            Else
                Label41.Visible = False
            End If
            If (SharedFun.BitByteN(Define_820SI.RealTimeByteData(0), 13)) Then
                Label42.Visible = True
            Else
                Label42.Visible = False
            End If


        End If

    End Sub
#End Region

End Class
