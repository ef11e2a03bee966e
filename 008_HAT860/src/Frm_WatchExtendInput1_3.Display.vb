' Refreshes a monitoring form that shows three groups of sixteen inputs, reading only shared state
' from NorleNix.Common, BigConfig_4500 and Common_860 on each Timer1 tick. If a communication
' error flag is set, or the monitored and configured controller names differ, every picture box in
' Panel1, Panel2 and Panel3 gets the 开关_断 image. In that case the labels keep whatever text they
' last had. Otherwise each label gets its text from GetDisplayStr using a ModValue from
' BigConfig_4500.ConfigList, and each picture box is passed to Common_860.SetInput with a group
' number and a position. GetValuePh turns a raw 16-bit reading into text with one optional decimal
' and a degree sign.
Imports NorleNix.Panel
Imports HAT860.Define_860
Imports NorleNix.Common
Imports NorleNix

Partial Public Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every Timer1 tick, so the display is only as fresh as the timer interval, and each
    ''' tick redraws all groups in full rather than only changed inputs.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Or rather than OrElse means all three tests are evaluated every tick. A controller name
        ' mismatch is handled like a communication fault, so readings are never shown when the
        ' monitored name differs from the configured one.
        If (NorleNix.Common.ComData_Err) Or (NorleNix.Common.Com_Err = True) Or (NorleNix.Common.ContrMonitorName <> NorleNix.Common.ContrConfigName) Then
            Dim c As PictureBox
            ' Only images are reset in this branch. Label texts stay as the last successful
            ' refresh wrote them, so stale numbers can remain visible beside the off images.
            For Each c In Me.Panel1.Controls
                c.Image = My.Resources.开关_断
            Next
            For Each c In Me.Panel2.Controls
                c.Image = My.Resources.开关_断
            Next
            For Each c In Me.Panel3.Controls
                c.Image = My.Resources.开关_断
            Next
        Else
            ' Group A labels read odd ConfigList entries: LabelInA n uses index 2n+1, so LabelInA1
            ' reads 3 and LabelInA16 reads 33. Input_C, Input_TW and Input_E are the same for
            ' every label, so only the ModValue differs between them.
            LabelInA1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(3).ModValue)
            LabelInA2.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(5).ModValue)
            LabelInA3.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(7).ModValue)
            LabelInA4.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(9).ModValue)
            LabelInA5.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(11).ModValue)
            LabelInA6.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(13).ModValue)
            LabelInA7.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(15).ModValue)
            LabelInA8.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(17).ModValue)
            LabelInA9.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(19).ModValue)
            LabelInA10.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(21).ModValue)
            LabelInA11.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(23).ModValue)
            LabelInA12.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(25).ModValue)
            LabelInA13.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(27).ModValue)
            LabelInA14.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(29).ModValue)
            LabelInA15.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(31).ModValue)
            LabelInA16.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(33).ModValue)

            ' Group B is offset by 40 from group A: LabelInB n uses index 2n+41, for example
            ' LabelInB5 reads 51. Adding or moving an input means keeping this stride of 2 and
            ' this offset in step with the layout of ConfigList.
            LabelInB1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(43).ModValue)
            LabelInB2.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(45).ModValue)
            LabelInB3.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(47).ModValue)
            LabelInB4.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(49).ModValue)
            LabelInB5.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(51).ModValue)
            LabelInB6.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(53).ModValue)
            LabelInB7.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(55).ModValue)
            LabelInB8.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(57).ModValue)
            LabelInB9.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(59).ModValue)
            LabelInB10.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(61).ModValue)
            LabelInB11.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(63).ModValue)
            LabelInB12.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(65).ModValue)
            LabelInB13.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(67).ModValue)
            LabelInB14.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(69).ModValue)
            LabelInB15.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(71).ModValue)
            LabelInB16.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(73).ModValue)

            ' Group C is offset by a further 40: LabelInC n uses index 2n+81, so LabelInC1 reads
            ' 83 and LabelInC16 reads 113, the highest index used here.
            LabelInC1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(83).ModValue)
            LabelInC2.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(85).ModValue)
            LabelInC3.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(87).ModValue)
            LabelInC4.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(89).ModValue)
            LabelInC5.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(91).ModValue)
            LabelInC6.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(93).ModValue)
            LabelInC7.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(95).ModValue)
            LabelInC8.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(97).ModValue)
            LabelInC9.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(99).ModValue)
            LabelInC10.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(101).ModValue)
            LabelInC11.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(103).ModValue)
            LabelInC12.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(105).ModValue)
            LabelInC13.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(107).ModValue)
            LabelInC14.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(109).ModValue)
            LabelInC15.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(111).ModValue)
            LabelInC16.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(113).ModValue)

            ' The first argument selects the group (14 for A, 15 for B, 16 for C) and the second
            ' is the zero-based position, so PictureBoxInA n is passed n-1. A mismatch would show
            ' one input's state on another input's picture box.
            Common_860.SetInput(14, 0, PictureBoxInA1)
            Common_860.SetInput(14, 1, PictureBoxInA2)
            Common_860.SetInput(14, 2, PictureBoxInA3)
            Common_860.SetInput(14, 3, PictureBoxInA4)
            Common_860.SetInput(14, 4, PictureBoxInA5)
            Common_860.SetInput(14, 5, PictureBoxInA6)
            Common_860.SetInput(14, 6, PictureBoxInA7)
            Common_860.SetInput(14, 7, PictureBoxInA8)
            Common_860.SetInput(14, 8, PictureBoxInA9)
            Common_860.SetInput(14, 9, PictureBoxInA10)
            Common_860.SetInput(14, 10, PictureBoxInA11)
            Common_860.SetInput(14, 11, PictureBoxInA12)
            Common_860.SetInput(14, 12, PictureBoxInA13)
            Common_860.SetInput(14, 13, PictureBoxInA14)
            Common_860.SetInput(14, 14, PictureBoxInA15)
            Common_860.SetInput(14, 15, PictureBoxInA16)

            ' Group B uses 15 with the same positions 0 to 15, so PictureBoxInB1 is position 0 and
            ' PictureBoxInB16 is position 15.
            Common_860.SetInput(15, 0, PictureBoxInB1)
            Common_860.SetInput(15, 1, PictureBoxInB2)
            Common_860.SetInput(15, 2, PictureBoxInB3)
            Common_860.SetInput(15, 3, PictureBoxInB4)
            Common_860.SetInput(15, 4, PictureBoxInB5)
            Common_860.SetInput(15, 5, PictureBoxInB6)
            Common_860.SetInput(15, 6, PictureBoxInB7)
            Common_860.SetInput(15, 7, PictureBoxInB8)
            Common_860.SetInput(15, 8, PictureBoxInB9)
            Common_860.SetInput(15, 9, PictureBoxInB10)
            Common_860.SetInput(15, 10, PictureBoxInB11)
            Common_860.SetInput(15, 11, PictureBoxInB12)
            Common_860.SetInput(15, 12, PictureBoxInB13)
            Common_860.SetInput(15, 13, PictureBoxInB14)
            Common_860.SetInput(15, 14, PictureBoxInB15)
            Common_860.SetInput(15, 15, PictureBoxInB16)

            ' Group C uses 16. As with the other groups, the position always equals the control's
            ' number minus one, running from 0 to 15.
            Common_860.SetInput(16, 0, PictureBoxInC1)
            Common_860.SetInput(16, 1, PictureBoxInC2)
            Common_860.SetInput(16, 2, PictureBoxInC3)
            Common_860.SetInput(16, 3, PictureBoxInC4)
            Common_860.SetInput(16, 4, PictureBoxInC5)
            Common_860.SetInput(16, 5, PictureBoxInC6)
            Common_860.SetInput(16, 6, PictureBoxInC7)
            Common_860.SetInput(16, 7, PictureBoxInC8)
            Common_860.SetInput(16, 8, PictureBoxInC9)
            Common_860.SetInput(16, 9, PictureBoxInC10)
            Common_860.SetInput(16, 10, PictureBoxInC11)
            Common_860.SetInput(16, 11, PictureBoxInC12)
            Common_860.SetInput(16, 12, PictureBoxInC13)
            Common_860.SetInput(16, 13, PictureBoxInC14)
            Common_860.SetInput(16, 14, PictureBoxInC15)
            Common_860.SetInput(16, 15, PictureBoxInC16)
        End If

    End Sub

    ''' <summary>
    ''' Two reserved raw values are checked before any conversion so that they never reach the
    ''' arithmetic. &amp;H7FFF (32767) and &amp;H7FFE (32766) each map to a fixed marker string
    ''' instead of a number.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UInt16) As String

        If (value = &H7FFF) Then
            Return "++++°"
        ElseIf (value = &H7FFE) Then
            Return "####°"
        Else
            ' Every other value goes through SharedFun.Cint16, is divided by 10 and is formatted
            ' with "0.#", which drops a zero tenth. If Cint16 yields 253 the text is "25.3°", and
            ' if it yields 250 the text is "25°".
            Return Format(SharedFun.Cint16(value) / 10, "0.#") + "°"
        End If
    End Function

End Class
