' Drives the extended-output monitor form. A timer tick repaints the output status pictures, and a
' language routine relabels the same outputs. The outputs come in three groups of sixteen, A, B
' and C, and each group has its own panel, picture boxes and labels. The tick reads their values
' from pairs of entries in Define_860S01.BigConfig_4700.ConfigList. When a communication error
' flag is set, or the monitored controller name differs from the configured one, every picture is
' grayed instead of being driven by values. Both routines read shared state such as Language and
' the error flags rather than arguments.
Imports NorleNix.Measure
Imports NorleNix.Common
Imports NorleNix.SharedFun

Partial Public Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

    '###################################################################################################
    '###################################################################################################
    '动态显示
#Region "定时器"
    ''' <summary>
    ''' Runs on each Timer1 tick, so the display is refreshed from whatever values are current at
    ''' that moment. The two branches are exclusive. Either every picture in the three panels is set
    ''' to the gray LED, or the 48 SetLedOutPut calls run. A picture grayed by an error is therefore
    ''' redrawn from values on the first tick after the condition clears.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Or is the non-short-circuit operator here, so all three conditions are evaluated on
        ' every tick, and any one of them being true is enough to gray the display. A controller
        ' name mismatch is treated the same as a communication error, so in that case no
        ' ConfigList values are passed to SetLedOutPut.
        If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then
            ' The loop variable is typed PictureBox, so each child of the panel is cast to
            ' PictureBox. Each panel must therefore hold only PictureBoxes for the loop to
            ' complete. The same loop is repeated for Panel1, Panel2 and Panel3.
            For Each lb As PictureBox In Panel1.Controls
                lb.Image = My.Resources.LED_Gray
            Next
            For Each lb As PictureBox In Panel2.Controls
                lb.Image = My.Resources.LED_Gray
            Next
            For Each lb As PictureBox In Panel3.Controls
                lb.Image = My.Resources.LED_Gray
            Next
        Else
            ' Group A, outputs 1 to 16. Output n passes ConfigList(2n+2) first and
            ' ConfigList(2n+1) second, so the higher index of each pair comes first. The third
            ' argument, 17, is shared by the whole group. The fourth argument counts 0 to 15, one
            ' less than the output number. For example, PictureBoxOutA10 has n = 10, so it passes
            ' ConfigList(22) and ConfigList(21) with 17 and 9. Every call passes True last.
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(4).ModValue, Define_860S01.BigConfig_4700.ConfigList(3).ModValue, 17, 0, PictureBoxOutA1, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(6).ModValue, Define_860S01.BigConfig_4700.ConfigList(5).ModValue, 17, 1, PictureBoxOutA2, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(8).ModValue, Define_860S01.BigConfig_4700.ConfigList(7).ModValue, 17, 2, PictureBoxOutA3, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(10).ModValue, Define_860S01.BigConfig_4700.ConfigList(9).ModValue, 17, 3, PictureBoxOutA4, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(12).ModValue, Define_860S01.BigConfig_4700.ConfigList(11).ModValue, 17, 4, PictureBoxOutA5, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(14).ModValue, Define_860S01.BigConfig_4700.ConfigList(13).ModValue, 17, 5, PictureBoxOutA6, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(16).ModValue, Define_860S01.BigConfig_4700.ConfigList(15).ModValue, 17, 6, PictureBoxOutA7, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(18).ModValue, Define_860S01.BigConfig_4700.ConfigList(17).ModValue, 17, 7, PictureBoxOutA8, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(20).ModValue, Define_860S01.BigConfig_4700.ConfigList(19).ModValue, 17, 8, PictureBoxOutA9, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(22).ModValue, Define_860S01.BigConfig_4700.ConfigList(21).ModValue, 17, 9, PictureBoxOutA10, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(24).ModValue, Define_860S01.BigConfig_4700.ConfigList(23).ModValue, 17, 10, PictureBoxOutA11, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(26).ModValue, Define_860S01.BigConfig_4700.ConfigList(25).ModValue, 17, 11, PictureBoxOutA12, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(28).ModValue, Define_860S01.BigConfig_4700.ConfigList(27).ModValue, 17, 12, PictureBoxOutA13, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(30).ModValue, Define_860S01.BigConfig_4700.ConfigList(29).ModValue, 17, 13, PictureBoxOutA14, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(32).ModValue, Define_860S01.BigConfig_4700.ConfigList(31).ModValue, 17, 14, PictureBoxOutA15, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(34).ModValue, Define_860S01.BigConfig_4700.ConfigList(33).ModValue, 17, 15, PictureBoxOutA16, True)

            ' Group B repeats the group A layout shifted forty entries up, with 18 in place of 17.
            ' Output n reads ConfigList(2n+42) and ConfigList(2n+41). PictureBoxOutB5 therefore
            ' uses ConfigList(52) and ConfigList(51) with 18 and 4. Entries 35 to 42 lie between
            ' the two groups and are not read here.
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(44).ModValue, Define_860S01.BigConfig_4700.ConfigList(43).ModValue, 18, 0, PictureBoxOutB1, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(46).ModValue, Define_860S01.BigConfig_4700.ConfigList(45).ModValue, 18, 1, PictureBoxOutB2, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(48).ModValue, Define_860S01.BigConfig_4700.ConfigList(47).ModValue, 18, 2, PictureBoxOutB3, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(50).ModValue, Define_860S01.BigConfig_4700.ConfigList(49).ModValue, 18, 3, PictureBoxOutB4, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(52).ModValue, Define_860S01.BigConfig_4700.ConfigList(51).ModValue, 18, 4, PictureBoxOutB5, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(54).ModValue, Define_860S01.BigConfig_4700.ConfigList(53).ModValue, 18, 5, PictureBoxOutB6, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(56).ModValue, Define_860S01.BigConfig_4700.ConfigList(55).ModValue, 18, 6, PictureBoxOutB7, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(58).ModValue, Define_860S01.BigConfig_4700.ConfigList(57).ModValue, 18, 7, PictureBoxOutB8, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(60).ModValue, Define_860S01.BigConfig_4700.ConfigList(59).ModValue, 18, 8, PictureBoxOutB9, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(62).ModValue, Define_860S01.BigConfig_4700.ConfigList(61).ModValue, 18, 9, PictureBoxOutB10, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(64).ModValue, Define_860S01.BigConfig_4700.ConfigList(63).ModValue, 18, 10, PictureBoxOutB11, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(66).ModValue, Define_860S01.BigConfig_4700.ConfigList(65).ModValue, 18, 11, PictureBoxOutB12, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(68).ModValue, Define_860S01.BigConfig_4700.ConfigList(67).ModValue, 18, 12, PictureBoxOutB13, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(70).ModValue, Define_860S01.BigConfig_4700.ConfigList(69).ModValue, 18, 13, PictureBoxOutB14, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(72).ModValue, Define_860S01.BigConfig_4700.ConfigList(71).ModValue, 18, 14, PictureBoxOutB15, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(74).ModValue, Define_860S01.BigConfig_4700.ConfigList(73).ModValue, 18, 15, PictureBoxOutB16, True)

            ' Group C shifts another forty entries, to ConfigList(2n+82) and ConfigList(2n+81),
            ' with 19 as the third argument. PictureBoxOutC16 gives indices 114 and 113 with 19
            ' and 15, the highest index read on a tick. Adding an output or group means keeping
            ' this stride, the pair order and the 0-based fourth argument in step.
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(84).ModValue, Define_860S01.BigConfig_4700.ConfigList(83).ModValue, 19, 0, PictureBoxOutC1, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(86).ModValue, Define_860S01.BigConfig_4700.ConfigList(85).ModValue, 19, 1, PictureBoxOutC2, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(88).ModValue, Define_860S01.BigConfig_4700.ConfigList(87).ModValue, 19, 2, PictureBoxOutC3, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(90).ModValue, Define_860S01.BigConfig_4700.ConfigList(89).ModValue, 19, 3, PictureBoxOutC4, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(92).ModValue, Define_860S01.BigConfig_4700.ConfigList(91).ModValue, 19, 4, PictureBoxOutC5, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(94).ModValue, Define_860S01.BigConfig_4700.ConfigList(93).ModValue, 19, 5, PictureBoxOutC6, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(96).ModValue, Define_860S01.BigConfig_4700.ConfigList(95).ModValue, 19, 6, PictureBoxOutC7, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(98).ModValue, Define_860S01.BigConfig_4700.ConfigList(97).ModValue, 19, 7, PictureBoxOutC8, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(100).ModValue, Define_860S01.BigConfig_4700.ConfigList(99).ModValue, 19, 8, PictureBoxOutC9, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(102).ModValue, Define_860S01.BigConfig_4700.ConfigList(101).ModValue, 19, 9, PictureBoxOutC10, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(104).ModValue, Define_860S01.BigConfig_4700.ConfigList(103).ModValue, 19, 10, PictureBoxOutC11, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(106).ModValue, Define_860S01.BigConfig_4700.ConfigList(105).ModValue, 19, 11, PictureBoxOutC12, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(108).ModValue, Define_860S01.BigConfig_4700.ConfigList(107).ModValue, 19, 12, PictureBoxOutC13, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(110).ModValue, Define_860S01.BigConfig_4700.ConfigList(109).ModValue, 19, 13, PictureBoxOutC14, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(112).ModValue, Define_860S01.BigConfig_4700.ConfigList(111).ModValue, 19, 14, PictureBoxOutC15, True)
            Call SetLedOutPut(Define_860S01.BigConfig_4700.ConfigList(114).ModValue, Define_860S01.BigConfig_4700.ConfigList(113).ModValue, 19, 15, PictureBoxOutC16, True)
        End If
    End Sub

    ''' <summary>
    ''' Converts a raw unsigned 16-bit reading to text ending in a degree sign. The two exact values
    ''' 32767 and 32766 are tested first and return fixed marker strings, so they never reach the
    ''' scaling step. Every other value goes through Cint16, is divided by 10 and is then formatted.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UShort) As String
        If value = 32767 Then Return "++++°"
        If value = 32766 Then Return "####°"
        ' The "0.#" pattern keeps at most one decimal and drops a trailing zero. If Cint16 yields
        ' 253, the quotient is 25.3 and the text is "25.3°"; if it yields 250, the text is "25°".
        ' The / operator produces a Double, so the tenth is kept rather than truncated.
        Return Format(Cint16(value) / 10, "0.#") & "°"
    End Function
#End Region

#Region "语言设置"
    ''' <summary>
    ''' Sets the caption of GroupBox0 and the 48 output labels from the current Language value. Only
    ''' control texts change; the picture boxes and the tick logic are not touched. Running it again
    ''' simply overwrites the same texts.
    ''' </summary>
    Private Sub Linguister()
        ' Only the two Chinese values are tested by name. Every other Language value falls through
        ' to the English branch at the end.
        If Language = _Language.简体中文 Then
            GroupBox0.Text = "扩展输出模块"

            LabelOutA1.Text = "可编程输出口1"
            LabelOutA2.Text = "可编程输出口2"
            LabelOutA3.Text = "可编程输出口3"
            LabelOutA4.Text = "可编程输出口4"
            LabelOutA5.Text = "可编程输出口5"
            LabelOutA6.Text = "可编程输出口6"
            LabelOutA7.Text = "可编程输出口7"
            LabelOutA8.Text = "可编程输出口8"
            LabelOutA9.Text = "可编程输出口9"
            LabelOutA10.Text = "可编程输出口10"
            LabelOutA11.Text = "可编程输出口11"
            LabelOutA12.Text = "可编程输出口12"
            LabelOutA13.Text = "可编程输出口13"
            LabelOutA14.Text = "可编程输出口14"
            LabelOutA15.Text = "可编程输出口15"
            LabelOutA16.Text = "可编程输出口16"

            ' Group B labels restart at 1 and carry the same texts as group A, so on screen the
            ' groups differ only by which labels hold them, not by the text.
            LabelOutB1.Text = "可编程输出口1"
            LabelOutB2.Text = "可编程输出口2"
            LabelOutB3.Text = "可编程输出口3"
            LabelOutB4.Text = "可编程输出口4"
            LabelOutB5.Text = "可编程输出口5"
            LabelOutB6.Text = "可编程输出口6"
            LabelOutB7.Text = "可编程输出口7"
            LabelOutB8.Text = "可编程输出口8"
            LabelOutB9.Text = "可编程输出口9"
            LabelOutB10.Text = "可编程输出口10"
            LabelOutB11.Text = "可编程输出口11"
            LabelOutB12.Text = "可编程输出口12"
            LabelOutB13.Text = "可编程输出口13"
            LabelOutB14.Text = "可编程输出口14"
            LabelOutB15.Text = "可编程输出口15"
            LabelOutB16.Text = "可编程输出口16"

            ' Group C also reuses the numbers 1 to 16, so the same label text appears three times
            ' in each language.
            LabelOutC1.Text = "可编程输出口1"
            LabelOutC2.Text = "可编程输出口2"
            LabelOutC3.Text = "可编程输出口3"
            LabelOutC4.Text = "可编程输出口4"
            LabelOutC5.Text = "可编程输出口5"
            LabelOutC6.Text = "可编程输出口6"
            LabelOutC7.Text = "可编程输出口7"
            LabelOutC8.Text = "可编程输出口8"
            LabelOutC9.Text = "可编程输出口9"
            LabelOutC10.Text = "可编程输出口10"
            LabelOutC11.Text = "可编程输出口11"
            LabelOutC12.Text = "可编程输出口12"
            LabelOutC13.Text = "可编程输出口13"
            LabelOutC14.Text = "可编程输出口14"
            LabelOutC15.Text = "可编程输出口15"
            LabelOutC16.Text = "可编程输出口16"
        ElseIf Language = _Language.繁体中文 Then
            ' Traditional Chinese branch. It makes the same 49 assignments in the same order as
            ' the simplified branch, and only the characters differ.
            GroupBox0.Text = "擴展輸出模組"

            LabelOutA1.Text = "可編程輸出口1"
            LabelOutA2.Text = "可編程輸出口2"
            LabelOutA3.Text = "可編程輸出口3"
            LabelOutA4.Text = "可編程輸出口4"
            LabelOutA5.Text = "可編程輸出口5"
            LabelOutA6.Text = "可編程輸出口6"
            LabelOutA7.Text = "可編程輸出口7"
            LabelOutA8.Text = "可編程輸出口8"
            LabelOutA9.Text = "可編程輸出口9"
            LabelOutA10.Text = "可編程輸出口10"
            LabelOutA11.Text = "可編程輸出口11"
            LabelOutA12.Text = "可編程輸出口12"
            LabelOutA13.Text = "可編程輸出口13"
            LabelOutA14.Text = "可編程輸出口14"
            LabelOutA15.Text = "可編程輸出口15"
            LabelOutA16.Text = "可編程輸出口16"

            LabelOutB1.Text = "可編程輸出口1"
            LabelOutB2.Text = "可編程輸出口2"
            LabelOutB3.Text = "可編程輸出口3"
            LabelOutB4.Text = "可編程輸出口4"
            LabelOutB5.Text = "可編程輸出口5"
            LabelOutB6.Text = "可編程輸出口6"
            LabelOutB7.Text = "可編程輸出口7"
            LabelOutB8.Text = "可編程輸出口8"
            LabelOutB9.Text = "可編程輸出口9"
            LabelOutB10.Text = "可編程輸出口10"
            LabelOutB11.Text = "可編程輸出口11"
            LabelOutB12.Text = "可編程輸出口12"
            LabelOutB13.Text = "可編程輸出口13"
            LabelOutB14.Text = "可編程輸出口14"
            LabelOutB15.Text = "可編程輸出口15"
            LabelOutB16.Text = "可編程輸出口16"

            LabelOutC1.Text = "可編程輸出口1"
            LabelOutC2.Text = "可編程輸出口2"
            LabelOutC3.Text = "可編程輸出口3"
            LabelOutC4.Text = "可編程輸出口4"
            LabelOutC5.Text = "可編程輸出口5"
            LabelOutC6.Text = "可編程輸出口6"
            LabelOutC7.Text = "可編程輸出口7"
            LabelOutC8.Text = "可編程輸出口8"
            LabelOutC9.Text = "可編程輸出口9"
            LabelOutC10.Text = "可編程輸出口10"
            LabelOutC11.Text = "可編程輸出口11"
            LabelOutC12.Text = "可編程輸出口12"
            LabelOutC13.Text = "可編程輸出口13"
            LabelOutC14.Text = "可編程輸出口14"
            LabelOutC15.Text = "可編程輸出口15"
            LabelOutC16.Text = "可編程輸出口16"
        Else
            ' English fallback. Its labels put a space before the number, unlike the Chinese
            ' texts. A control left out of any branch would keep whatever text it already had in
            ' that language, so all three branches must set the same 49 controls.
            GroupBox0.Text = "EXP Output"

            LabelOutA1.Text = "EXP Output 1"
            LabelOutA2.Text = "EXP Output 2"
            LabelOutA3.Text = "EXP Output 3"
            LabelOutA4.Text = "EXP Output 4"
            LabelOutA5.Text = "EXP Output 5"
            LabelOutA6.Text = "EXP Output 6"
            LabelOutA7.Text = "EXP Output 7"
            LabelOutA8.Text = "EXP Output 8"
            LabelOutA9.Text = "EXP Output 9"
            LabelOutA10.Text = "EXP Output 10"
            LabelOutA11.Text = "EXP Output 11"
            LabelOutA12.Text = "EXP Output 12"
            LabelOutA13.Text = "EXP Output 13"
            LabelOutA14.Text = "EXP Output 14"
            LabelOutA15.Text = "EXP Output 15"
            LabelOutA16.Text = "EXP Output 16"

            LabelOutB1.Text = "EXP Output 1"
            LabelOutB2.Text = "EXP Output 2"
            LabelOutB3.Text = "EXP Output 3"
            LabelOutB4.Text = "EXP Output 4"
            LabelOutB5.Text = "EXP Output 5"
            LabelOutB6.Text = "EXP Output 6"
            LabelOutB7.Text = "EXP Output 7"
            LabelOutB8.Text = "EXP Output 8"
            LabelOutB9.Text = "EXP Output 9"
            LabelOutB10.Text = "EXP Output 10"
            LabelOutB11.Text = "EXP Output 11"
            LabelOutB12.Text = "EXP Output 12"
            LabelOutB13.Text = "EXP Output 13"
            LabelOutB14.Text = "EXP Output 14"
            LabelOutB15.Text = "EXP Output 15"
            LabelOutB16.Text = "EXP Output 16"

            ' As in the Chinese branches, group C reuses the texts "EXP Output 1" to "EXP Output
            ' 16" that groups A and B already show.
            LabelOutC1.Text = "EXP Output 1"
            LabelOutC2.Text = "EXP Output 2"
            LabelOutC3.Text = "EXP Output 3"
            LabelOutC4.Text = "EXP Output 4"
            LabelOutC5.Text = "EXP Output 5"
            LabelOutC6.Text = "EXP Output 6"
            LabelOutC7.Text = "EXP Output 7"
            LabelOutC8.Text = "EXP Output 8"
            LabelOutC9.Text = "EXP Output 9"
            LabelOutC10.Text = "EXP Output 10"
            LabelOutC11.Text = "EXP Output 11"
            LabelOutC12.Text = "EXP Output 12"
            LabelOutC13.Text = "EXP Output 13"
            LabelOutC14.Text = "EXP Output 14"
            LabelOutC15.Text = "EXP Output 15"
            LabelOutC16.Text = "EXP Output 16"
        End If
    End Sub
#End Region
    '###################################################################################################

End Class
