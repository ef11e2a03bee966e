' On every tick of Timer1, the form refreshes a monitoring view of three groups of sixteen inputs,
' labelled A, B and C. If a communication flag is raised or the monitored and configured names
' differ, every picture box in the three panels is reset to the 开关_断 image and nothing else is
' touched. Otherwise each group's labels get their text from GetDisplayStr, and each group's
' picture boxes are passed to SetInput. GetValuePh formats a raw unsigned reading as a one-decimal
' value with a degree sign, using two sentinel values.
Imports NorleNix

Partial Public Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires on each Timer1 interval, so all the work here is repeated on every tick. The body
    ''' reads only shared state (error flags, names, ParaSet_860S and BigConfig_4500) and writes
    ''' only control properties.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' VB's Or evaluates every operand, so all three conditions are checked on each tick. The
        ' name comparison means data is shown only when the monitored device name matches the
        ' configured one; any mismatch is treated like a communication error.
        If (ComData_Err = True Or Com_Err = True) Or ContrMonitorName <> ContrConfigName Then
            Dim pictureBox As PictureBox
            ' The loop variable is typed PictureBox, so every control inside Panel1, Panel2 and
            ' Panel3 must be a PictureBox. Any other control type placed in these panels would
            ' fail the implicit cast on this loop.
            For Each pictureBox In Panel1.Controls
                pictureBox.Image = My.Resources.开关_断
            Next
            For Each pictureBox In Panel2.Controls
                pictureBox.Image = My.Resources.开关_断
            Next
            For Each pictureBox In Panel3.Controls
                pictureBox.Image = My.Resources.开关_断
            Next
            ' The early return leaves every label with whatever text it had on the last good tick.
            ' Only the images are reset.
            Return
        End If
        ' All 48 labels share the same three ParaSet_860S settings and differ only in the
        ' ConfigList entry they pass. Group A uses the odd entries 3 to 33: label An reads entry 1
        ' + 2n, so A1 reads 3 and A16 reads 33.
        LabelInA1.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(3).ModValue)
        LabelInA2.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(5).ModValue)
        LabelInA3.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(7).ModValue)
        LabelInA4.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(9).ModValue)
        LabelInA5.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(11).ModValue)
        LabelInA6.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(13).ModValue)
        LabelInA7.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(15).ModValue)
        LabelInA8.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(17).ModValue)
        LabelInA9.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(19).ModValue)
        LabelInA10.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(21).ModValue)
        LabelInA11.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(23).ModValue)
        LabelInA12.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(25).ModValue)
        LabelInA13.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(27).ModValue)
        LabelInA14.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(29).ModValue)
        LabelInA15.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(31).ModValue)
        LabelInA16.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(33).ModValue)
        ' Group B follows the same stride of 2, offset by 40 from group A: label Bn reads entry 41
        ' + 2n, so B1 reads 43 and B16 reads 73.
        LabelInB1.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(43).ModValue)
        LabelInB2.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(45).ModValue)
        LabelInB3.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(47).ModValue)
        LabelInB4.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(49).ModValue)
        LabelInB5.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(51).ModValue)
        LabelInB6.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(53).ModValue)
        LabelInB7.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(55).ModValue)
        LabelInB8.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(57).ModValue)
        LabelInB9.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(59).ModValue)
        LabelInB10.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(61).ModValue)
        LabelInB11.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(63).ModValue)
        LabelInB12.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(65).ModValue)
        LabelInB13.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(67).ModValue)
        LabelInB14.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(69).ModValue)
        LabelInB15.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(71).ModValue)
        LabelInB16.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(73).ModValue)
        ' Group C is offset by another 40: label Cn reads entry 81 + 2n, so C1 reads 83 and C16
        ' reads 113.
        LabelInC1.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(83).ModValue)
        LabelInC2.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(85).ModValue)
        LabelInC3.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(87).ModValue)
        LabelInC4.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(89).ModValue)
        LabelInC5.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(91).ModValue)
        LabelInC6.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(93).ModValue)
        LabelInC7.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(95).ModValue)
        LabelInC8.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(97).ModValue)
        LabelInC9.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(99).ModValue)
        LabelInC10.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(101).ModValue)
        LabelInC11.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(103).ModValue)
        LabelInC12.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(105).ModValue)
        LabelInC13.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(107).ModValue)
        LabelInC14.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(109).ModValue)
        LabelInC15.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(111).ModValue)
        LabelInC16.Text = GetDisplayStr(ParaSet_860S.Input_C, ParaSet_860S.Input_TW, ParaSet_860S.Input_E, BigConfig_4500.ConfigList(113).ModValue)
        ' Each call passes a group number, a position from 0 to 15 and the matching picture box.
        ' The first argument is 14 for group A, 15 for B and 16 for C. The position is one less
        ' than the suffix on the control name, so PictureBoxInA1 gets position 0.
        SetInput(14, 0, PictureBoxInA1)
        SetInput(14, 1, PictureBoxInA2)
        SetInput(14, 2, PictureBoxInA3)
        SetInput(14, 3, PictureBoxInA4)
        SetInput(14, 4, PictureBoxInA5)
        SetInput(14, 5, PictureBoxInA6)
        SetInput(14, 6, PictureBoxInA7)
        SetInput(14, 7, PictureBoxInA8)
        SetInput(14, 8, PictureBoxInA9)
        SetInput(14, 9, PictureBoxInA10)
        SetInput(14, 10, PictureBoxInA11)
        SetInput(14, 11, PictureBoxInA12)
        SetInput(14, 12, PictureBoxInA13)
        SetInput(14, 13, PictureBoxInA14)
        SetInput(14, 14, PictureBoxInA15)
        SetInput(14, 15, PictureBoxInA16)
        ' Group B's sixteen picture boxes use group number 15, with positions 0 to 15.
        SetInput(15, 0, PictureBoxInB1)
        SetInput(15, 1, PictureBoxInB2)
        SetInput(15, 2, PictureBoxInB3)
        SetInput(15, 3, PictureBoxInB4)
        SetInput(15, 4, PictureBoxInB5)
        SetInput(15, 5, PictureBoxInB6)
        SetInput(15, 6, PictureBoxInB7)
        SetInput(15, 7, PictureBoxInB8)
        SetInput(15, 8, PictureBoxInB9)
        SetInput(15, 9, PictureBoxInB10)
        SetInput(15, 10, PictureBoxInB11)
        SetInput(15, 11, PictureBoxInB12)
        SetInput(15, 12, PictureBoxInB13)
        SetInput(15, 13, PictureBoxInB14)
        SetInput(15, 14, PictureBoxInB15)
        SetInput(15, 15, PictureBoxInB16)
        ' Group C's sixteen picture boxes use group number 16, with positions 0 to 15.
        SetInput(16, 0, PictureBoxInC1)
        SetInput(16, 1, PictureBoxInC2)
        SetInput(16, 2, PictureBoxInC3)
        SetInput(16, 3, PictureBoxInC4)
        SetInput(16, 4, PictureBoxInC5)
        SetInput(16, 5, PictureBoxInC6)
        SetInput(16, 6, PictureBoxInC7)
        SetInput(16, 7, PictureBoxInC8)
        SetInput(16, 8, PictureBoxInC9)
        SetInput(16, 9, PictureBoxInC10)
        SetInput(16, 10, PictureBoxInC11)
        SetInput(16, 11, PictureBoxInC12)
        SetInput(16, 12, PictureBoxInC13)
        SetInput(16, 13, PictureBoxInC14)
        SetInput(16, 14, PictureBoxInC15)
        SetInput(16, 15, PictureBoxInC16)
    End Sub

    ''' <summary>
    ''' Turns a raw 16-bit reading into text in tenths with a trailing degree sign (ChrW(176)). Two
    ''' reserved values are checked first and return marker strings instead of a number.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UShort) As String
        ' 32767 is the largest positive Int16 value, and here it is displayed as "++++°" rather
        ' than as 3276.7.
        If value = 32767 Then
            Return "++++" & ChrW(176)
        End If
        ' 32766 is the second reserved value and is displayed as "####°". The order of these
        ' checks does not matter because they are exact matches on different values.
        If value = 32766 Then
            Return "####" & ChrW(176)
        End If
        ' The Cint16 result is divided by 10 and formatted with "0.#", which prints at most one
        ' decimal and drops a trailing zero. For example, if Cint16 returns 235 the text is
        ' "23.5°", and if it returns 230 the text is "23°".
        Return Format(Cint16(value) / 10.0, "0.#") & ChrW(176)
    End Function

End Class
