' On each Timer1 tick, refreshes a monitoring screen of 48 input channels laid out as three groups
' of 16 (A, B, C). If the shared error flags are set, or the monitored controller name differs
' from the configured one, it shows only the 开关_断 image in every picture box. Otherwise it
' rewrites each channel label from entries of BigConfig_4500.ConfigList and updates each channel
' picture through SetInput. All state it reads is shared and comes from the imported modules, not
' from this form. GetValuePh separately turns a raw 16-bit reading into a degree string with one
' optional decimal.
Imports NorleNix.Common
Imports NorleNix.SharedFun

Partial Public Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does all of its work in one of two exclusive branches, so a tick either blanks the pictures
    ''' or refreshes labels and pictures, never both.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' VB's Or does not short-circuit, so all three conditions are evaluated on every tick, and
        ' any one being true selects the blanking branch. The label texts are left untouched in
        ' that branch, so they keep whatever they last showed.
        If (ComData_Err Or Com_Err Or (ContrMonitorName <> ContrConfigName)) Then
            ' Because ctrl is typed PictureBox, each For Each below casts every child of Panel1,
            ' Panel2 and Panel3 to PictureBox. Those panels must therefore hold only picture
            ' boxes, or the loop throws InvalidCastException.
            Dim ctrl As PictureBox

            ' Panel1, Panel2 and Panel3 each get the same image. No per-channel state is consulted
            ' here.
            For Each ctrl In Panel1.Controls
                ctrl.Image = My.Resources.开关_断
            Next

            For Each ctrl In Panel2.Controls
                ctrl.Image = My.Resources.开关_断
            Next

            For Each ctrl In Panel3.Controls
                ctrl.Image = My.Resources.开关_断
            Next
        Else
            ' Group A labels read odd ConfigList indices from 3 to 33, two apart. LabelInA5, for
            ' example, uses 3 + 2 × (5 − 1) = 11. Only ModValue varies per label, and the other
            ' three arguments are the same shared values for every channel.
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

            ' Group B follows the same odd-index pattern shifted by 40. LabelInB5 therefore uses
            ' 11 + 40 = 51, and the group spans 43 to 73.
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

            ' Group C shifts by another 40, spanning 83 to 113, so LabelInC5 uses 91. Adding a
            ' channel means keeping both the group offset and the step of two.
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

            ' The first argument stays fixed within a group: 14 for A, then 15 and 16 for B and C.
            ' The second is the zero-based position while the controls are numbered from 1, so
            ' PictureBoxInA1 gets 0 and PictureBoxInA16 gets 15.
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

            ' This is the same zero-based position mapping as group A, under group argument 15.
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

            ' This is the same zero-based position mapping, under group argument 16, for the last
            ' group.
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
        End If
    End Sub


    ''' <summary>
    ''' Takes an unsigned 16-bit raw value. Two reserved codes map to fixed placeholder strings, and
    ''' any other value becomes a number scaled down by ten with a trailing degree sign.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UInt16) As String
        ' The reserved codes are tested before any conversion, so they are never shown as numbers.
        ' &H7FFF yields "++++°" and &H7FFE yields "####°".
        If (value = &H7FFF) Then
            Return "++++°"
        ElseIf value = &H7FFE Then
            Return "####°"
        Else
            ' The / operator is floating-point division in VB, so a converted value of 253 becomes
            ' 25.3 rather than 25. The "0.#" format then gives at most one decimal, producing
            ' "25.3°".
            Return CStr(Format(Cint16(value) / 10, "0.#")) + "°"
        End If
    End Function

End Class
