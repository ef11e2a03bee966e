' Refreshes the extended-output monitor view on each Timer1 tick, using shared state: two error
' flags, a monitored and a configured name, the three Output_ values and entries of
' BigConfig_4800.ConfigList. When any fault condition holds, every picture box in Panel1, Panel2
' and Panel3 is reset to a single image, and the labels are left untouched. Otherwise 48 outputs,
' in three banks of sixteen (A, B, C), each get a label text from GetDisplayStr and an indicator
' image from SetLedOutPut. For each output, both calls read the same even-numbered config entry.
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' VB's Or evaluates all three operands without short-circuiting. The else branch runs only
        ' when both error flags are False and the monitored name equals the configured one. A
        ' single true flag or a name mismatch sends the tick into the reset branch.
        If ComData_Err Or Com_Err Or (Not (ContrMonitorName = ContrConfigName)) Then
            Dim pTemp4 As PictureBox
            ' The loop variable is typed PictureBox, so each control in Panel1 is cast as it is
            ' visited. The panel must hold only PictureBox controls, or the cast raises
            ' InvalidCastException. The LabelOut texts are not cleared here, so they keep their
            ' values from the last tick that took the else branch.
            For Each pTemp4 In Panel1.Controls
                pTemp4.Image = My.Resources.Green_Ulight
            Next
            Dim pTemp5 As PictureBox
            ' Panel2 and Panel3 are reset the same way and have the same PictureBox-only
            ' precondition. All three banks therefore show the same image while the fault lasts.
            For Each pTemp5 In Panel2.Controls
                pTemp5.Image = My.Resources.Green_Ulight
            Next
            Dim pTemp6 As PictureBox
            For Each pTemp6 In Panel3.Controls
                pTemp6.Image = My.Resources.Green_Ulight
            Next
        Else
            ' For output n, the bank A labels read ConfigList(4 + 2*(n-1)): A1 uses 4, A2 uses 6
            ' and A16 uses 34. Output_C, Output_TW and Output_E are passed unchanged to every
            ' call, so only the config value differs from label to label.
            LabelOutA1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(4).ModValue())
            LabelOutA2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(6).ModValue())
            LabelOutA3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(8).ModValue())
            LabelOutA4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(10).ModValue())
            LabelOutA5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(12).ModValue())
            LabelOutA6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(14).ModValue())
            LabelOutA7.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(16).ModValue())
            LabelOutA8.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(18).ModValue())
            LabelOutA9.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(20).ModValue())
            LabelOutA10.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(22).ModValue())
            LabelOutA11.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(24).ModValue())
            LabelOutA12.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(26).ModValue())
            LabelOutA13.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(28).ModValue())
            LabelOutA14.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(30).ModValue())
            LabelOutA15.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(32).ModValue())
            LabelOutA16.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(34).ModValue())

            ' Bank B starts 40 entries after bank A. Output n uses 44 + 2*(n-1), so B1 uses 44 and
            ' B16 uses 74. No call in this method reads entries 35 through 42.
            LabelOutB1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(44).ModValue())
            LabelOutB2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(46).ModValue())
            LabelOutB3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(48).ModValue())
            LabelOutB4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(50).ModValue())
            LabelOutB5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(52).ModValue())
            LabelOutB6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(54).ModValue())
            LabelOutB7.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(56).ModValue())
            LabelOutB8.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(58).ModValue())
            LabelOutB9.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(60).ModValue())
            LabelOutB10.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(62).ModValue())
            LabelOutB11.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(64).ModValue())
            LabelOutB12.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(66).ModValue())
            LabelOutB13.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(68).ModValue())
            LabelOutB14.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(70).ModValue())
            LabelOutB15.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(72).ModValue())
            LabelOutB16.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(74).ModValue())

            ' Bank C keeps the same 40-entry step. Output n uses 84 + 2*(n-1), giving 84 for C1
            ' and 114 for C16. Entries 75 through 82 are not read.
            LabelOutC1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(84).ModValue())
            LabelOutC2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(86).ModValue())
            LabelOutC3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(88).ModValue())
            LabelOutC4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(90).ModValue())
            LabelOutC5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(92).ModValue())
            LabelOutC6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(94).ModValue())
            LabelOutC7.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(96).ModValue())
            LabelOutC8.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(98).ModValue())
            LabelOutC9.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(100).ModValue())
            LabelOutC10.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(102).ModValue())
            LabelOutC11.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(104).ModValue())
            LabelOutC12.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(106).ModValue())
            LabelOutC13.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(108).ModValue())
            LabelOutC14.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(110).ModValue())
            LabelOutC15.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(112).ModValue())
            LabelOutC16.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(114).ModValue())

            ' Each indicator call passes, in order, the output's even entry, the odd entry just
            ' below it, a per-bank constant, the zero-based output position and the target picture
            ' box. For A1 these are entries 4 and 3, constant 17 and position 0. The final True is
            ' the same in all 48 calls. When adding or moving an output, keep this first index
            ' equal to the index its label reads.
            SetLedOutPut(BigConfig_4800.ConfigList(4).ModValue(), BigConfig_4800.ConfigList(3).ModValue(), 17, 0, PictureBoxOutA1, True)

            SetLedOutPut(BigConfig_4800.ConfigList(6).ModValue(), BigConfig_4800.ConfigList(5).ModValue(), 17, 1, PictureBoxOutA2, True)

            SetLedOutPut(BigConfig_4800.ConfigList(8).ModValue(), BigConfig_4800.ConfigList(7).ModValue(), 17, 2, PictureBoxOutA3, True)

            SetLedOutPut(BigConfig_4800.ConfigList(10).ModValue(), BigConfig_4800.ConfigList(9).ModValue(), 17, 3, PictureBoxOutA4, True)

            SetLedOutPut(BigConfig_4800.ConfigList(12).ModValue(), BigConfig_4800.ConfigList(11).ModValue(), 17, 4, PictureBoxOutA5, True)

            SetLedOutPut(BigConfig_4800.ConfigList(14).ModValue(), BigConfig_4800.ConfigList(13).ModValue(), 17, 5, PictureBoxOutA6, True)

            SetLedOutPut(BigConfig_4800.ConfigList(16).ModValue(), BigConfig_4800.ConfigList(15).ModValue(), 17, 6, PictureBoxOutA7, True)

            SetLedOutPut(BigConfig_4800.ConfigList(18).ModValue(), BigConfig_4800.ConfigList(17).ModValue(), 17, 7, PictureBoxOutA8, True)

            SetLedOutPut(BigConfig_4800.ConfigList(20).ModValue(), BigConfig_4800.ConfigList(19).ModValue(), 17, 8, PictureBoxOutA9, True)

            SetLedOutPut(BigConfig_4800.ConfigList(22).ModValue(), BigConfig_4800.ConfigList(21).ModValue(), 17, 9, PictureBoxOutA10, True)

            SetLedOutPut(BigConfig_4800.ConfigList(24).ModValue(), BigConfig_4800.ConfigList(23).ModValue(), 17, 10, PictureBoxOutA11, True)

            SetLedOutPut(BigConfig_4800.ConfigList(26).ModValue(), BigConfig_4800.ConfigList(25).ModValue(), 17, 11, PictureBoxOutA12, True)

            SetLedOutPut(BigConfig_4800.ConfigList(28).ModValue(), BigConfig_4800.ConfigList(27).ModValue(), 17, 12, PictureBoxOutA13, True)

            SetLedOutPut(BigConfig_4800.ConfigList(30).ModValue(), BigConfig_4800.ConfigList(29).ModValue(), 17, 13, PictureBoxOutA14, True)

            SetLedOutPut(BigConfig_4800.ConfigList(32).ModValue(), BigConfig_4800.ConfigList(31).ModValue(), 17, 14, PictureBoxOutA15, True)

            ' A16 closes bank A with entries 34 and 33 at position 15, which is the highest
            ' position any bank uses.
            SetLedOutPut(BigConfig_4800.ConfigList(34).ModValue(), BigConfig_4800.ConfigList(33).ModValue(), 17, 15, PictureBoxOutA16, True)

            ' Bank B uses constant 18, and its positions restart at 0. For example, B5 reads
            ' entries 52 and 51 at position 4.
            SetLedOutPut(BigConfig_4800.ConfigList(44).ModValue(), BigConfig_4800.ConfigList(43).ModValue(), 18, 0, PictureBoxOutB1, True)

            SetLedOutPut(BigConfig_4800.ConfigList(46).ModValue(), BigConfig_4800.ConfigList(45).ModValue(), 18, 1, PictureBoxOutB2, True)

            SetLedOutPut(BigConfig_4800.ConfigList(48).ModValue(), BigConfig_4800.ConfigList(47).ModValue(), 18, 2, PictureBoxOutB3, True)

            SetLedOutPut(BigConfig_4800.ConfigList(50).ModValue(), BigConfig_4800.ConfigList(49).ModValue(), 18, 3, PictureBoxOutB4, True)

            SetLedOutPut(BigConfig_4800.ConfigList(52).ModValue(), BigConfig_4800.ConfigList(51).ModValue(), 18, 4, PictureBoxOutB5, True)

            SetLedOutPut(BigConfig_4800.ConfigList(54).ModValue(), BigConfig_4800.ConfigList(53).ModValue(), 18, 5, PictureBoxOutB6, True)

            SetLedOutPut(BigConfig_4800.ConfigList(56).ModValue(), BigConfig_4800.ConfigList(55).ModValue(), 18, 6, PictureBoxOutB7, True)

            SetLedOutPut(BigConfig_4800.ConfigList(58).ModValue(), BigConfig_4800.ConfigList(57).ModValue(), 18, 7, PictureBoxOutB8, True)

            SetLedOutPut(BigConfig_4800.ConfigList(60).ModValue(), BigConfig_4800.ConfigList(59).ModValue(), 18, 8, PictureBoxOutB9, True)

            SetLedOutPut(BigConfig_4800.ConfigList(62).ModValue(), BigConfig_4800.ConfigList(61).ModValue(), 18, 9, PictureBoxOutB10, True)

            SetLedOutPut(BigConfig_4800.ConfigList(64).ModValue(), BigConfig_4800.ConfigList(63).ModValue(), 18, 10, PictureBoxOutB11, True)

            SetLedOutPut(BigConfig_4800.ConfigList(66).ModValue(), BigConfig_4800.ConfigList(65).ModValue(), 18, 11, PictureBoxOutB12, True)

            SetLedOutPut(BigConfig_4800.ConfigList(68).ModValue(), BigConfig_4800.ConfigList(67).ModValue(), 18, 12, PictureBoxOutB13, True)

            SetLedOutPut(BigConfig_4800.ConfigList(70).ModValue(), BigConfig_4800.ConfigList(69).ModValue(), 18, 13, PictureBoxOutB14, True)

            SetLedOutPut(BigConfig_4800.ConfigList(72).ModValue(), BigConfig_4800.ConfigList(71).ModValue(), 18, 14, PictureBoxOutB15, True)

            SetLedOutPut(BigConfig_4800.ConfigList(74).ModValue(), BigConfig_4800.ConfigList(73).ModValue(), 18, 15, PictureBoxOutB16, True)

            ' Bank C uses constant 19. For output n, the pair is 84 + 2*(n-1) and the entry before
            ' it, so C9 reads entries 100 and 99 at position 8.
            SetLedOutPut(BigConfig_4800.ConfigList(84).ModValue(), BigConfig_4800.ConfigList(83).ModValue(), 19, 0, PictureBoxOutC1, True)

            SetLedOutPut(BigConfig_4800.ConfigList(86).ModValue(), BigConfig_4800.ConfigList(85).ModValue(), 19, 1, PictureBoxOutC2, True)

            SetLedOutPut(BigConfig_4800.ConfigList(88).ModValue(), BigConfig_4800.ConfigList(87).ModValue(), 19, 2, PictureBoxOutC3, True)

            SetLedOutPut(BigConfig_4800.ConfigList(90).ModValue(), BigConfig_4800.ConfigList(89).ModValue(), 19, 3, PictureBoxOutC4, True)

            SetLedOutPut(BigConfig_4800.ConfigList(92).ModValue(), BigConfig_4800.ConfigList(91).ModValue(), 19, 4, PictureBoxOutC5, True)

            SetLedOutPut(BigConfig_4800.ConfigList(94).ModValue(), BigConfig_4800.ConfigList(93).ModValue(), 19, 5, PictureBoxOutC6, True)

            SetLedOutPut(BigConfig_4800.ConfigList(96).ModValue(), BigConfig_4800.ConfigList(95).ModValue(), 19, 6, PictureBoxOutC7, True)

            SetLedOutPut(BigConfig_4800.ConfigList(98).ModValue(), BigConfig_4800.ConfigList(97).ModValue(), 19, 7, PictureBoxOutC8, True)

            SetLedOutPut(BigConfig_4800.ConfigList(100).ModValue(), BigConfig_4800.ConfigList(99).ModValue(), 19, 8, PictureBoxOutC9, True)

            SetLedOutPut(BigConfig_4800.ConfigList(102).ModValue(), BigConfig_4800.ConfigList(101).ModValue(), 19, 9, PictureBoxOutC10, True)

            SetLedOutPut(BigConfig_4800.ConfigList(104).ModValue(), BigConfig_4800.ConfigList(103).ModValue(), 19, 10, PictureBoxOutC11, True)

            SetLedOutPut(BigConfig_4800.ConfigList(106).ModValue(), BigConfig_4800.ConfigList(105).ModValue(), 19, 11, PictureBoxOutC12, True)

            SetLedOutPut(BigConfig_4800.ConfigList(108).ModValue(), BigConfig_4800.ConfigList(107).ModValue(), 19, 12, PictureBoxOutC13, True)

            SetLedOutPut(BigConfig_4800.ConfigList(110).ModValue(), BigConfig_4800.ConfigList(109).ModValue(), 19, 13, PictureBoxOutC14, True)

            SetLedOutPut(BigConfig_4800.ConfigList(112).ModValue(), BigConfig_4800.ConfigList(111).ModValue(), 19, 14, PictureBoxOutC15, True)

            ' C16 reads entries 114 and 113. ConfigList must therefore have an element at index
            ' 114, or this branch cannot complete.
            SetLedOutPut(BigConfig_4800.ConfigList(114).ModValue(), BigConfig_4800.ConfigList(113).ModValue(), 19, 15, PictureBoxOutC16, True)

        End If

    End Sub
End Class
