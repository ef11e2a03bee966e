' Redraws the whole monitoring form on each Timer1 tick from shared real-time words and
' configuration lists. When ComData_Err or Com_Err is set, or ContrConfigName differs from
' ContrMonitorName, every indicator is reset to a neutral image, command buttons are disabled,
' status texts become dashes and both alarm lists are emptied. Otherwise the tick rebuilds the
' view in a fixed order. It sets the load and QTIE layout from ConfigList(13) and the firmware
' number, then the G1–G3 buttons, the PicLed and PM pictures from RealTimeByteData bits, the timed
' status texts from RealTimeData word pairs, the two alarm lists, the programmable input and
' output rows, and last the controller identity and clock. Nothing is cached between ticks except
' what the controls hold themselves, such as list contents and the alternating label colours.
Imports NorleNix.Comm
Imports NorleNix.Common
Imports NorleNix.SharedFun
Imports NorleNix.Define
Imports NorleNix.LanguageSet
Imports NorleNix.FSO
Partial Public Class frmWatch_835
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both branches of this handler write the same set of controls. A control that the live branch
    ''' starts to drive needs a matching reset in the error branch, or it keeps showing its last
    ''' live value while the link is down.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The name check means that being connected to a controller other than the configured one
        ' is handled exactly like a lost link. `Or` evaluates all three operands, but none of them
        ' has side effects.
        If (ComData_Err Or Com_Err Or (ContrConfigName <> ContrMonitorName)) Then
            ' PicLed1, PicLed3, PicLed4 and PM1–PM3 get the same images the live branch uses when
            ' their bits are clear. Led1–Led3 are hidden, as they are there for a clear bit.
            PicLed1.Image = My.Resources.c1
            PicLed3.Image = My.Resources.c1
            PicLed4.Image = My.Resources.c1
            PictureBox29.Image = My.Resources.LED_Gray
            PictureBox30.Image = My.Resources.LED_Gray
            Led1.Visible = False
            Led2.Visible = False
            Led3.Visible = False
            PM1.Image = My.Resources.开关_竖上左开
            PM2.Image = My.Resources.开关_竖上右开
            PM3.Image = My.Resources.开关_竖上右开
            ' PictureBox38 is shown exactly when PictureBox34 is hidden, and PictureBox39 exactly
            ' when PictureBox36 is hidden. The same pairing holds in every ConfigList(13) case of
            ' the live branch.
            PictureBox34.Visible = False
            PictureBox36.Visible = False
            PictureBox38.Visible = True
            PictureBox39.Visible = True

            Label32.Visible = False
            Label33.Visible = False
            ' Every command button is disabled here. The live branch re-enables Button11, 12, 14,
            ' 21 and 18 unconditionally, but the G1–G3 pairs and Button1–5 only under the
            ' conditions it checks.
            Button11.Enabled = False
            Button12.Enabled = False
            Button14.Enabled = False
            Button21.Enabled = False
            ButtonG1Start.Enabled = False
            ButtonG1Stop.Enabled = False
            ButtonG2Start.Enabled = False
            ButtonG2Stop.Enabled = False
            ButtonG3Start.Enabled = False
            ButtonG3Stop.Enabled = False
            Button18.Enabled = False
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False

            ' Panel3 and Panel4 stay hidden until the live branch shows them again on the next
            ' good tick.
            Panel3.Visible = False
            Panel4.Visible = False
            Label95.Visible = False
            Label22.Visible = False

            ' These placeholders last only until the next good tick, because the live branch
            ' rewrites every status label on each pass.
            lbl_Status_S1.Text = "  - - -"
            lbl_Status_S2.Text = "  - - -"
            lbl_Status_S3.Text = "  - - -"

            lbl_Status_Gen.Text = "  - - -"
            lbl_Status_ATS.Text = "  - - -"
            Label36.Text = "  - - -"
            Label37.Text = "  - - -"


            ' The input and output labels fall back to the fixed default names from GetStr. The
            ' live branch replaces them with the names of the functions configured in
            ' BigConfig_3000 and BigConfig_3200.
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

            LabelInS1.Text = GetStr(UseStr.MS1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.MS2开关合闸状态)
            LabelInS3.Text = GetStr(UseStr.MS3开关合闸状态)

            ' `m` is typed PictureBox, so every control in Panel5 must be a PictureBox. Adding any
            ' other control type to that panel would throw an InvalidCastException on this loop.
            Dim m As PictureBox
            For Each m In Panel5.Controls

                m.Image = My.Resources.开关_断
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

            ' Same rule for Panel6: any non-PictureBox child would raise an InvalidCastException
            ' here.
            Dim n As PictureBox
            For Each n In Panel6.Controls
                n.Image = My.Resources.LED_Gray
            Next
            ' The identity and clock labels are cleared so no stale controller data is shown; they
            ' are refilled at the end of the live branch.
            Label75.Text = "---"
            Label66.Text = "---"
            Label59.Text = "---"
            Label58.Text = "---"
            Label54.Text = "---"
            Label21.Text = "---"

            ' Emptying the lists guarantees that, after recovery, the first good tick finds a
            ' count mismatch whenever any alarm is active and refills the lists from scratch.
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            Label57.Text = GetStr(UseStr.警告报警) & "(0)"
            Label10.Text = GetStr(UseStr.故障报警) & "(0)"


        Else
            ' ci counts how many of ConfigList(9), (10) and (11) are set to 1, from 0 to 3. The
            ' count decides how the G1–G3 start and stop buttons are enabled and labelled.
            Dim ci As Integer


            ' These five buttons depend only on the link being good, not on any configuration
            ' value.
            Button11.Enabled = True
            Button12.Enabled = True
            Button14.Enabled = True
            Button21.Enabled = True

            Button18.Enabled = True

            ' ContrMonitorSofVersionNum selects between two numberings of ConfigList(13). From
            ' version 13 on, the middle group is shifted up by one and a fourth group 15–18
            ' exists. For example, ModValue 4 shows all three loads on version 13 or later, but
            ' hides PictureBox41 and Label35 on version 12.
            If ContrMonitorSofVersionNum < 13 Then
                ' A ModValue outside the listed cases matches no branch, so the load pictures and
                ' labels keep whatever the previous tick set.
                Select Case BigConfig_2000.ConfigList(13).ModValue
                    Case 0, 1, 2, 3
                        PictureBox40.Visible = True
                        PictureBox20.Visible = True
                        PictureBox41.Visible = True
                        Label34.Visible = True
                        Label18.Visible = True
                        Label35.Visible = True
                        Label34.Text = "Load1"
                        Label18.Text = "Load2"
                        Label35.Text = "Load3"
                    Case 4, 6, 7, 8, 9, 10
                        PictureBox40.Visible = True
                        PictureBox20.Visible = True
                        PictureBox41.Visible = False
                        Label34.Visible = True
                        Label18.Visible = True
                        Label35.Visible = False
                        Label34.Text = "Load1"
                        Label18.Text = "Load2"
                        Label35.Text = "Load3"
                    ' In this group PictureBox40 and Label34 are hidden, and the texts shift so
                    ' the two visible loads read Load1 and Load2 from left to right.
                    Case 11, 12, 13
                        PictureBox40.Visible = False
                        PictureBox20.Visible = True
                        PictureBox41.Visible = True
                        Label34.Visible = False
                        Label18.Visible = True
                        Label35.Visible = True
                        Label34.Text = "Load1"
                        Label18.Text = "Load1"
                        Label35.Text = "Load2"
                End Select
            Else
                ' The newer numbering keeps the same three layouts shifted by one value and adds
                ' 15–18. In that group the middle picture (PictureBox20 and Label18) is hidden and
                ' the outer two read Load1 and Load2.
                Select Case BigConfig_2000.ConfigList(13).ModValue
                    Case 0, 1, 2, 3, 4
                        PictureBox40.Visible = True
                        PictureBox20.Visible = True
                        PictureBox41.Visible = True
                        Label34.Visible = True
                        Label18.Visible = True
                        Label35.Visible = True
                        Label34.Text = "Load1"
                        Label18.Text = "Load2"
                        Label35.Text = "Load3"
                    Case 5, 6, 7, 8, 9, 10, 11
                        PictureBox40.Visible = True
                        PictureBox20.Visible = True
                        PictureBox41.Visible = False
                        Label34.Visible = True
                        Label18.Visible = True
                        Label35.Visible = False
                        Label34.Text = "Load1"
                        Label18.Text = "Load2"
                        Label35.Text = "Load3"
                    Case 12, 13, 14
                        PictureBox40.Visible = False
                        PictureBox20.Visible = True
                        PictureBox41.Visible = True
                        Label34.Visible = False
                        Label18.Visible = True
                        Label35.Visible = True
                        Label34.Text = "Load1"
                        Label18.Text = "Load1"
                        Label35.Text = "Load2"
                    ' Unlike the older numbering, this group hides the middle load but keeps both
                    ' outer ones, so Label35 is given the text Load2.
                    Case 15, 16, 17, 18
                        PictureBox40.Visible = True
                        PictureBox20.Visible = False
                        PictureBox41.Visible = True
                        Label34.Visible = True
                        Label18.Visible = False
                        Label35.Visible = True
                        Label34.Text = "Load1"
                        Label18.Text = "Load2"
                        Label35.Text = "Load2"
                End Select
            End If


            ' Example: ConfigList(9)=1, (10)=0, (11)=1 gives ci=2, which takes the final branch
            ' below and enables the G1 and G3 pairs while disabling G2.
            ci = 0
            If BigConfig_2000.ConfigList(9).ModValue = 1 Then
                ci = ci + 1
            End If
            If BigConfig_2000.ConfigList(10).ModValue = 1 Then
                ci = ci + 1
            End If
            If BigConfig_2000.ConfigList(11).ModValue = 1 Then
                ci = ci + 1
            End If
            ' With exactly one pair configured, only the G1 pair is enabled and it gets the
            ' unnumbered texts, whichever of the three settings is the one set. With only
            ' ConfigList(11)=1, for instance, G1 is enabled and G3 stays disabled.
            If ci = 1 Then
                ButtonG1Start.Enabled = True
                ButtonG1Stop.Enabled = True
                ButtonG2Start.Enabled = False
                ButtonG2Stop.Enabled = False
                ButtonG3Start.Enabled = False
                ButtonG3Stop.Enabled = False
                ButtonG1Start.Text = GetStr(UseStr.发电机组开机)
                ButtonG1Stop.Text = GetStr(UseStr.发电机组停机)
            ElseIf ci = 0 Then
                ButtonG1Start.Enabled = False
                ButtonG1Stop.Enabled = False
                ButtonG2Start.Enabled = False
                ButtonG2Stop.Enabled = False
                ButtonG3Start.Enabled = False
                ButtonG3Stop.Enabled = False
                ButtonG1Start.Text = GetStr(UseStr.发电机组1开机)
                ButtonG1Stop.Text = GetStr(UseStr.发电机组1停机)
            Else
                ' With two or three pairs configured, each pair simply follows its own setting:
                ' ConfigList(9) for G1, (10) for G2 and (11) for G3.
                If BigConfig_2000.ConfigList(9).ModValue = 1 Then
                    ButtonG1Start.Enabled = True
                    ButtonG1Stop.Enabled = True
                Else
                    ButtonG1Start.Enabled = False
                    ButtonG1Stop.Enabled = False
                End If
                If BigConfig_2000.ConfigList(10).ModValue = 1 Then
                    ButtonG2Start.Enabled = True
                    ButtonG2Stop.Enabled = True
                Else
                    ButtonG2Start.Enabled = False
                    ButtonG2Stop.Enabled = False
                End If
                If BigConfig_2000.ConfigList(11).ModValue = 1 Then
                    ButtonG3Start.Enabled = True
                    ButtonG3Stop.Enabled = True
                Else
                    ButtonG3Start.Enabled = False
                    ButtonG3Stop.Enabled = False
                End If
                ' Only the G1 texts switch between the unnumbered and numbered forms; the G2 and
                ' G3 texts are never set in this handler.
                ButtonG1Start.Text = GetStr(UseStr.发电机组1开机)
                ButtonG1Stop.Text = GetStr(UseStr.发电机组1停机)
            End If


            ' Index 0 of RealTimeByteData(1), (2) and (14) drives PicLed1, PicLed3 and PicLed4 in
            ' turn. Those same three words feed the SetLed groups further down.
            If BitByteN(RealTimeByteData(1), 0) Then

                PicLed1.Image = My.Resources.c2
            Else
                PicLed1.Image = My.Resources.c1
            End If

            ' RealTimeByteData(9) is read at several indices across this handler. Indices 0–2
            ' drive PM1–PM3 and the Led1–Led3 markers, indices 3–4 drive the QTIE pictures, and
            ' index 15 drives Label36. Indices 0–2 also feed SetInput for PictureBoxInS1–S3.
            If BitByteN(RealTimeByteData(9), 0) Then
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

            If BitByteN(RealTimeByteData(9), 1) Then

                PM2.Image = My.Resources.开关_竖上右合
                Led2.Visible = True
            Else
                PM2.Image = My.Resources.开关_竖上右开
                Led2.Visible = False
            End If

            If BitByteN(RealTimeByteData(14), 0) Then

                PicLed4.Image = My.Resources.c2
            Else
                PicLed4.Image = My.Resources.c1
            End If

            If BitByteN(RealTimeByteData(9), 2) Then

                PM3.Image = My.Resources.开关_竖上右合
                Led3.Visible = True
            Else
                PM3.Image = My.Resources.开关_竖上右开
                Led3.Visible = False
            End If

            ' The QTIE pictures follow the same version split as the load layout above, so each
            ' ConfigList(13) group shows the matching number of QTIE pictures.
            If ContrMonitorSofVersionNum < 13 Then


                ' Layouts with three loads show both QTIE pictures, taking index 3 for
                ' PictureBox34 and index 4 for PictureBox36.
                If BigConfig_2000.ConfigList(13).ModValue <= 3 Then
                    If BitByteN(RealTimeByteData(9), 3) Then
                        PictureBox34.Image = My.Resources.开关_R
                    Else
                        PictureBox34.Image = My.Resources.开关_横
                    End If

                    If BitByteN(RealTimeByteData(9), 4) Then
                        PictureBox36.Image = My.Resources.开关_R
                    Else
                        PictureBox36.Image = My.Resources.开关_横
                    End If


                    PictureBox34.Visible = True
                    PictureBox36.Visible = True
                    PictureBox38.Visible = False
                    PictureBox39.Visible = False

                    Label32.Text = "QTIE1"
                    Label33.Text = "QTIE2"
                    Label32.Visible = True
                    Label33.Visible = True

                ElseIf BigConfig_2000.ConfigList(13).ModValue = 4 Or BigConfig_2000.ConfigList(13).ModValue = 5 Or BigConfig_2000.ConfigList(13).ModValue = 6 Or BigConfig_2000.ConfigList(13).ModValue = 7 Or BigConfig_2000.ConfigList(13).ModValue = 8 Or BigConfig_2000.ConfigList(13).ModValue = 9 Or BigConfig_2000.ConfigList(13).ModValue = 10 Then
                    If BitByteN(RealTimeByteData(9), 3) Then
                        PictureBox34.Image = My.Resources.开关_R
                    Else
                        PictureBox34.Image = My.Resources.开关_横
                    End If


                    PictureBox34.Visible = True
                    PictureBox36.Visible = False
                    PictureBox38.Visible = False
                    PictureBox39.Visible = True

                    Label32.Text = "QTIE1"
                    Label32.Visible = True
                    Label33.Visible = False

                ElseIf BigConfig_2000.ConfigList(13).ModValue = 11 Or BigConfig_2000.ConfigList(13).ModValue = 12 Or BigConfig_2000.ConfigList(13).ModValue = 13 Then
                    If BitByteN(RealTimeByteData(9), 3) Then
                        PictureBox36.Image = My.Resources.开关_R
                    Else
                        PictureBox36.Image = My.Resources.开关_横
                    End If


                    PictureBox34.Visible = False
                    PictureBox36.Visible = True
                    PictureBox38.Visible = True
                    PictureBox39.Visible = False

                    Label33.Text = "QTIE1"
                    Label32.Visible = False
                    Label33.Visible = True
                End If

            Else
                ' Here 15–18 shares the two-QTIE branch, so those layouts hide the middle load but
                ' show both PictureBox34 and PictureBox36.
                If BigConfig_2000.ConfigList(13).ModValue <= 4 Or (BigConfig_2000.ConfigList(13).ModValue >= 15 And BigConfig_2000.ConfigList(13).ModValue <= 18) Then
                    If BitByteN(RealTimeByteData(9), 3) Then
                        PictureBox34.Image = My.Resources.开关_R
                    Else
                        PictureBox34.Image = My.Resources.开关_横
                    End If

                    If BitByteN(RealTimeByteData(9), 4) Then
                        PictureBox36.Image = My.Resources.开关_R
                    Else
                        PictureBox36.Image = My.Resources.开关_横
                    End If


                    PictureBox34.Visible = True
                    PictureBox36.Visible = True
                    PictureBox38.Visible = False
                    PictureBox39.Visible = False

                    Label32.Text = "QTIE1"
                    Label33.Text = "QTIE2"
                    Label32.Visible = True
                    Label33.Visible = True

                ElseIf BigConfig_2000.ConfigList(13).ModValue = 5 Or BigConfig_2000.ConfigList(13).ModValue = 6 Or BigConfig_2000.ConfigList(13).ModValue = 7 Or BigConfig_2000.ConfigList(13).ModValue = 8 Or BigConfig_2000.ConfigList(13).ModValue = 9 Or BigConfig_2000.ConfigList(13).ModValue = 10 Or BigConfig_2000.ConfigList(13).ModValue = 11 Then
                    If BitByteN(RealTimeByteData(9), 3) Then
                        PictureBox34.Image = My.Resources.开关_R
                    Else
                        PictureBox34.Image = My.Resources.开关_横
                    End If


                    PictureBox34.Visible = True
                    PictureBox36.Visible = False
                    PictureBox38.Visible = False
                    PictureBox39.Visible = True

                    Label32.Text = "QTIE1"
                    Label32.Visible = True
                    Label33.Visible = False

                ElseIf BigConfig_2000.ConfigList(13).ModValue = 12 Or BigConfig_2000.ConfigList(13).ModValue = 13 Or BigConfig_2000.ConfigList(13).ModValue = 14 Then
                    If BitByteN(RealTimeByteData(9), 3) Then
                        PictureBox36.Image = My.Resources.开关_R
                    Else
                        PictureBox36.Image = My.Resources.开关_横
                    End If


                    PictureBox34.Visible = False
                    PictureBox36.Visible = True
                    PictureBox38.Visible = True
                    PictureBox39.Visible = False

                    Label33.Text = "QTIE1"
                    Label32.Visible = False
                    Label33.Visible = True
                End If
            End If

            ' Index 8 of RealTimeByteData(0) decides which of PictureBox29 and PictureBox30 gets
            ' the lit image. While it is set, Button1–5 are disabled; when it is clear, they are
            ' enabled.
            If (BitByteN(RealTimeByteData(0), 8)) Then
                PictureBox29.Image = My.Resources.LED_Gray
                PictureBox30.Image = My.Resources.LED亮

                Button1.Enabled = False
                Button2.Enabled = False
                Button3.Enabled = False
                Button4.Enabled = False
                Button5.Enabled = False

            Else
                PictureBox29.Image = My.Resources.LED亮
                PictureBox30.Image = My.Resources.LED_Gray

                Button1.Enabled = True
                Button2.Enabled = True
                Button3.Enabled = True
                Button4.Enabled = True
                Button5.Enabled = True

            End If



            ' Each status line reads a pair of words: the even word is a code looked up through
            ' GetDisplayStr, and the odd word is a timer. A timer of 0 adds no suffix. With index
            ' 15 set, the low 15 bits go to DisplayTime_min; otherwise the whole word goes to
            ' DisplayTime_sec. Example: &H8005 passes 5 to DisplayTime_min, while &H0005 passes 5
            ' to DisplayTime_sec.
            If RealTimeData(89) = 0 Then
                lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88))
            Else
                If BitByteN(RealTimeData(89), 15) Then
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & DisplayTime_min(RealTimeData(89) And &H7FFF)
                Else
                    lbl_Status_S1.Text = GetDisplayStr(Status_S1_C, Status_S1_TW, Status_S1_E, RealTimeData(88)) & "    " & DisplayTime_sec(RealTimeData(89))
                End If

            End If

            ' Same layout for lbl_Status_S2, with the code in word 90 and the timer in word 91.
            If RealTimeData(91) = 0 Then
                lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90))
            Else
                If BitByteN(RealTimeData(91), 15) Then
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & DisplayTime_min(RealTimeData(91) And &H7FFF)
                Else
                    lbl_Status_S2.Text = GetDisplayStr(Status_S2_C, Status_S2_TW, Status_S2_E, RealTimeData(90)) & "    " & DisplayTime_sec(RealTimeData(91))
                End If
            End If

            ' lbl_Status_S3 reads words 96 and 97, which come after the Gen and ATS pairs rather
            ' than after S2.
            If RealTimeData(97) = 0 Then
                lbl_Status_S3.Text = GetDisplayStr(Status_S3_C, Status_S3_TW, Status_S3_E, RealTimeData(96))
            Else
                If BitByteN(RealTimeData(97), 15) Then
                    lbl_Status_S3.Text = GetDisplayStr(Status_S3_C, Status_S3_TW, Status_S3_E, RealTimeData(96)) & "    " & DisplayTime_min(RealTimeData(97) And &H7FFF)
                Else
                    lbl_Status_S3.Text = GetDisplayStr(Status_S3_C, Status_S3_TW, Status_S3_E, RealTimeData(96)) & "    " & DisplayTime_sec(RealTimeData(97))
                End If
            End If

            ' The Gen line reads its code from word 92 and its timer from word 93.
            If RealTimeData(93) = 0 Then
                lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92))
            Else
                If BitByteN(RealTimeData(93), 15) Then
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & DisplayTime_min(RealTimeData(93) And &H7FFF)
                Else
                    lbl_Status_Gen.Text = GetDisplayStr(Status_Gen_C, Status_Gen_TW, Status_Gen_E, RealTimeData(92)) & "    " & DisplayTime_sec(RealTimeData(93))
                End If
            End If




            ' The ATS line reads its code from word 94 and its timer from word 95.
            If RealTimeData(95) = 0 Then
                lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94))
            Else
                If BitByteN(RealTimeData(95), 15) Then
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & "    " & DisplayTime_min(RealTimeData(95) And &H7FFF)
                Else
                    lbl_Status_ATS.Text = GetDisplayStr(Status_ATS_C, Status_ATS_TW, Status_ATS_E, RealTimeData(94)) & "    " & DisplayTime_sec(RealTimeData(95))
                End If
            End If

            ' Label36 and Label37 exist only for ContrMonitorSofVersionNum 12 or later. On earlier
            ' versions both are hidden, and words 86 and 87 are not read.
            If ContrMonitorSofVersionNum >= 12 Then
                Label36.Visible = True
                If BitByteN(RealTimeByteData(9), 15) Then
                    Label36.Text = GetStr(UseStr.自投自复)
                    Dim seconds As Double
                    ' Words 87 and 86 form one 32-bit count with 87 as the high half. Example:
                    ' 87=1 and 86=0 give 65536 seconds. The arithmetic is done in Double, so the
                    ' sum cannot overflow.
                    seconds = RealTimeData(87) * 65536.0 + RealTimeData(86)
                    ' A count of zero hides Label37 rather than showing a zero time.
                    If seconds = 0 Then
                        Label37.Visible = False
                    Else
                        Dim strTime As Object
                        ' Worked examples: 45 gives "45s", and 125 gives minutes=2 and "2:05s".
                        ' Only the seconds part is zero-padded through Format.
                        If seconds < 60 Then
                            strTime = CStr(seconds) & "s"
                        Else
                            Dim minutes As Double
                            minutes = Int(seconds / 60)
                            If minutes >= 60 Then
                                ' At an hour or more, the hours and remaining minutes are printed
                                ' unpadded. Example: 3725 seconds gives minutes=62, so the text is
                                ' "1:2:05s".
                                strTime = CStr(Int(minutes / 60)) & ":" & CStr(minutes - Int(minutes / 60) * 60) & ":" & Format(seconds Mod 60, "00") & "s"
                            Else
                                strTime = CStr(minutes) & ":" & Format(seconds Mod 60, "00") & "s"
                            End If
                        End If
                        Label37.Visible = True
                        Label37.Text = strTime
                    End If
                Else
                    Label36.Text = GetStr(UseStr.自投不自复)
                    Label37.Visible = False
                End If
            Else
                Label36.Visible = False
                Label37.Visible = False
            End If


            ' These panels are hidden in the error branch, so showing them here on every good tick
            ' restores them after a recovery.
            Panel3.Visible = True
            Panel4.Visible = True

            ' The arguments are a RealTimeByteData word, an index and the target picture. Words 1,
            ' 2 and 14 use indices 9–14, and word 3 supplies indices 1–6 in pairs, one pair after
            ' each group.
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
            SetLed(3, 3, PictureBox11, False)
            SetLed(3, 4, PictureBox10, False)
            SetLed(14, 9, PictureBox22, False)
            SetLed(14, 10, PictureBox23, False)

            SetLed(14, 13, PictureBox25, False)
            SetLed(14, 14, PictureBox26, False)
            SetLed(14, 11, PictureBox31, False)
            SetLed(14, 12, PictureBox27, False)
            SetLed(3, 5, PictureBox24, False)
            SetLed(3, 6, PictureBox21, False)

            ' _com collects the active texts for one list and is reused for the second list after
            ' being cleared. Building the complete set first lets it be compared with the current
            ' list contents before the ListBox is touched.
            Dim _com As New List(Of String)

            ' ListBox1 entries come from indices 0–8 of RealTimeByteData(6), added in index order.
            If BitState(RealTimeByteData(6), 0) Then
                _com.Add(GetStr(UseStr.强制分断警告报警))
            End If
            If BitState(RealTimeByteData(6), 1) Then
                _com.Add(GetStr(UseStr.电池欠压警告))
            End If
            If BitState(RealTimeByteData(6), 2) Then
                _com.Add(GetStr(UseStr.电池过压警告))
            End If
            If BitState(RealTimeByteData(6), 3) Then
                _com.Add(GetStr(UseStr.输入1通信失败警告))
            End If
            If BitState(RealTimeByteData(6), 4) Then
                _com.Add(GetStr(UseStr.输入2通信失败警告))
            End If
            If BitState(RealTimeByteData(6), 5) Then
                _com.Add(GetStr(UseStr.输入3通信失败警告))
            End If
            If BitState(RealTimeByteData(6), 6) Then
                _com.Add(GetStr(UseStr.输出1通信失败警告))
            End If
            If BitState(RealTimeByteData(6), 7) Then
                _com.Add(GetStr(UseStr.输出2通信失败警告))
            End If
            If BitState(RealTimeByteData(6), 8) Then
                _com.Add(GetStr(UseStr.输出3通信失败警告))
            End If
            ' A count change rebuilds the list outright. With an equal count, the loop below
            ' rebuilds only when some text is missing, so a set that only changed its order leaves
            ' the list as it is. Leaving an unchanged list alone keeps the user's selection and
            ' scroll position from one tick to the next.
            If (_com.Count <> ListBox1.Items.Count) Then


                ListBox1.Items.Clear()
                ListBox1.Items.AddRange(_com.ToArray())
            Else
                ' Example: the list holds A and B and _com holds A and C. The counts match, C is
                ' not found, so the list is cleared, refilled with A and C, and the loop stops.
                For Each item As String In _com
                    If Not ListBox1.Items.Contains(item) Then


                        ListBox1.Items.Clear()
                        ListBox1.Items.AddRange(_com.ToArray())
                        Exit For
                    End If
                Next
            End If
            ' While ListBox1 has entries, Label57 shows the count and switches between yellow and
            ' white on every tick, which makes it blink at the timer rate.
            If (ListBox1.Items.Count > 0) Then

                Label57.Text = (GetStr(UseStr.警告报警) & "(" & CStr(ListBox1.Items.Count) & ")")
                If Label57.BackColor <> Color.Yellow Then
                    Label57.BackColor = Color.Yellow
                Else
                    Label57.BackColor = Color.White
                End If
            Else
                Label57.Text = (GetStr(UseStr.警告报警) & "(0)")
            End If
            ' Clearing here is required before the second list is built, or the first list's texts
            ' would also appear in ListBox2 and inflate its count.
            _com.Clear()

            ' ListBox2 texts come from RealTimeByteData(3) and (4). They are added in a fixed
            ' order that is not bit order, so words 3 and 4 are interleaved: for example, index 12
            ' comes before index 11, and word 3 indices 5, 6 and 15 come near the end.
            If BitState(RealTimeByteData(3), 1) Then

                _com.Add(GetStr(UseStr.S1合闸失败))
            End If

            If BitState(RealTimeByteData(3), 2) Then

                _com.Add(GetStr(UseStr.S1分闸失败))
            End If


            If BitState(RealTimeByteData(3), 3) Then

                _com.Add(GetStr(UseStr.S2合闸失败))
            End If


            If BitState(RealTimeByteData(3), 4) Then

                _com.Add(GetStr(UseStr.S2分闸失败))
            End If


            If BitState(RealTimeByteData(3), 12) Then

                _com.Add(GetStr(UseStr.开关脱扣))
            End If


            If BitState(RealTimeByteData(3), 11) Then

                _com.Add(GetStr(UseStr.强制分断故障报警))
            End If


            If BitState(RealTimeByteData(3), 13) Then

                _com.Add(GetStr(UseStr.S1开关脱扣报警))
            End If

            If BitState(RealTimeByteData(3), 14) Then

                _com.Add(GetStr(UseStr.S2开关脱扣报警))
            End If


            If BitState(RealTimeByteData(4), 2) Then

                _com.Add(GetStr(UseStr.S1发电机组故障))
            End If


            If BitState(RealTimeByteData(4), 3) Then

                _com.Add(GetStr(UseStr.S2发电机组故障))
            End If


            If BitState(RealTimeByteData(3), 7) Then

                _com.Add(GetStr(UseStr.QTIE合闸失败))
            End If

            If BitState(RealTimeByteData(3), 8) Then

                _com.Add(GetStr(UseStr.QTIE分闸失败))
            End If

            If BitState(RealTimeByteData(3), 9) Then

                _com.Add(GetStr(UseStr.QTIE2合闸失败))
            End If

            If BitState(RealTimeByteData(3), 10) Then

                _com.Add(GetStr(UseStr.QTIE2分闸失败))
            End If

            If BitState(RealTimeByteData(4), 0) Then

                _com.Add(GetStr(UseStr.QTIE开关脱扣报警))
            End If

            If BitState(RealTimeByteData(4), 1) Then

                _com.Add(GetStr(UseStr.QTIE2开关脱扣报警))
            End If

            If BitState(RealTimeByteData(3), 5) Then

                _com.Add(GetStr(UseStr.S3合闸失败))
            End If

            If BitState(RealTimeByteData(3), 6) Then

                _com.Add(GetStr(UseStr.S3分闸失败))
            End If

            If BitState(RealTimeByteData(3), 15) Then

                _com.Add(GetStr(UseStr.S3开关脱扣报警))
            End If

            If BitState(RealTimeByteData(4), 4) Then

                _com.Add(GetStr(UseStr.S3发电机组故障))
            End If

            If BitState(RealTimeByteData(4), 5) Then

                _com.Add(GetStr(UseStr.输入1通信失败故障))
            End If
            If BitState(RealTimeByteData(4), 6) Then

                _com.Add(GetStr(UseStr.输入2通信失败故障))
            End If
            If BitState(RealTimeByteData(4), 7) Then

                _com.Add(GetStr(UseStr.输入3通信失败故障))
            End If
            If BitState(RealTimeByteData(4), 8) Then

                _com.Add(GetStr(UseStr.输出1通信失败故障))
            End If
            If BitState(RealTimeByteData(4), 9) Then

                _com.Add(GetStr(UseStr.输出2通信失败故障))
            End If
            If BitState(RealTimeByteData(4), 10) Then

                _com.Add(GetStr(UseStr.输出3通信失败故障))
            End If

            ' This uses the same rebuild rule as ListBox1: rebuild on a count change or on any
            ' text that is missing from the list.
            If (_com.Count <> ListBox2.Items.Count) Then
                ListBox2.Items.Clear()
                ListBox2.Items.AddRange(_com.ToArray())
            Else

                For Each item As String In _com
                    If Not ListBox2.Items.Contains(item) Then
                        ListBox2.Items.Clear()
                        ListBox2.Items.AddRange(_com.ToArray())
                        Exit For
                    End If
                Next
            End If
            ' Label10 blinks red and white on each tick while ListBox2 has entries, mirroring
            ' Label57.
            If (ListBox2.Items.Count > 0) Then

                Label10.Text = (GetStr(UseStr.故障报警) & "(" & CStr(ListBox2.Items.Count) & ")")
                If Label10.BackColor <> Color.Red Then
                    Label10.BackColor = Color.Red
                Else
                    Label10.BackColor = Color.White
                End If
            Else
                Label10.Text =
                    (GetStr(UseStr.故障报警) & "(0)")
            End If

            ' Each input label takes its function code from an even entry of BigConfig_3000. Input
            ' n reads ConfigList(2n−2), so input 1 reads entry 0 and input 12 reads entry 22.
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

            ' The three switch input labels always use fixed texts; they have no configurable
            ' function.
            LabelInS1.Text = GetStr(UseStr.MS1开关合闸状态)
            LabelInS2.Text = GetStr(UseStr.MS2开关合闸状态)
            LabelInS3.Text = GetStr(UseStr.MS3开关合闸状态)

            ' RealTimeByteData(7) indices 0–11 drive the twelve programmable input pictures, with
            ' index n−1 for input n.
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

            ' The switch inputs read indices 0–2 of RealTimeByteData(9), the same indices that
            ' select the PM1–PM3 images above.
            SetInput(9, 0, PictureBoxInS1)
            SetInput(9, 1, PictureBoxInS2)
            SetInput(9, 2, PictureBoxInS3)

            ' Output labels use the odd entries of BigConfig_3200, so output n reads
            ' ConfigList(2n−1), from entry 1 up to entry 23.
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

            ' For output n, the call passes ConfigList(2n−1) (the same entry as its label),
            ' ConfigList(2n−2), RealTimeByteData word 8 and index n−1. For example, output 5
            ' passes entries 9 and 8 and index 4.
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

            ' Each output's A and B buttons are handed to RemoteOutput along with the same odd
            ' BigConfig_3200 entry that names the output.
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


            ' The identity labels are copied on every good tick from the shared ContrMonitor
            ' fields filled elsewhere.
            Label75.Text = ContrMonitorName
            Label66.Text = ContrMonitorSofVersion
            Label59.Text = ContrMonitorSofVersionDate
            Label58.Text = ContrMonitorHardVersion
            ' The clock is built from words 100–106. The year word is prefixed with "20", and the
            ' year, month, day, hour, minute and second are each zero-padded to two digits. Word
            ' 103 is placed unpadded in parentheses between the date and the time.
            Label21.Text = "20" & Format(RealTimeData(100), "00") & "-" & Format(RealTimeData(101), "00") & "-" & Format(RealTimeData(102), "00") & "(" & CStr(RealTimeData(103)) & ") " & Format(RealTimeData(104), "00") & ":" & Format(RealTimeData(105), "00") & ":" & Format(RealTimeData(106), "00")

        End If
    End Sub

End Class
