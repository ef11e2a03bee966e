' Refreshes the extended-input monitoring form on each Timer1 tick. It either blanks every switch
' picture or fills labels and switch pictures from current data. While ComData_Err or Com_Err is
' set, or ContrMonitorName differs from ContrConfigName, every PictureBox in Panel1 to Panel3
' shows the 开关_断 resource image, and the labels keep the text they last had. Otherwise 48 labels
' are formatted through GetDisplayStr, and 48 picture boxes are passed to SetInput with group
' numbers 20, 21 and 22. GetValuePh turns a 16-bit value into a degree string, with two reserved
' marker values.
Imports NorleNix.Measure
Imports NorleNix.Device
Imports NorleNix.Report
Imports NorleNix.Event
Imports NorleNix.Action
Imports NorleNix.Common
Imports NorleNix.SharedFun
Imports NorleNix.Language

Partial Public Class Frm_WatchExtendInput4_6
    Inherits Form

    ''' <summary>
    ''' Runs on the UI thread at the timer's interval, so the whole display is rebuilt from shared
    ''' state on every tick rather than on change.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Or does not short-circuit, so all three conditions are evaluated on every tick; any one
        ' of them being true is enough to take the blanking branch.
        If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then

            ' Each loop casts every child of the panel to PictureBox, so these panels must hold
            ' only PictureBox controls or the loop throws when it reaches another control type.
            For Each PB_0 As PictureBox In Panel1.Controls
                PB_0.Image = My.Resources.开关_断
            Next
            For Each PB_0 As PictureBox In Panel2.Controls
                PB_0.Image = My.Resources.开关_断
            Next
            For Each PB_0 As PictureBox In Panel3.Controls
                PB_0.Image = My.Resources.开关_断
            Next

        Else

            '输入端口_0
            LabelInA1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(123).ModValue)
            ' Every label passes the same Input_C, Input_TW and Input_E values, and only the
            ' ModValue from ConfigList changes. The index climbs by 2 per label: A1 reads 123,
            ' this one reads 125, and A16 reads 153.
            LabelInA2.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(125).ModValue)
            LabelInA3.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(127).ModValue)
            LabelInA4.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(129).ModValue)
            LabelInA5.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(131).ModValue)
            LabelInA6.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(133).ModValue)
            LabelInA7.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(135).ModValue)
            LabelInA8.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(137).ModValue)
            LabelInA9.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(139).ModValue)
            LabelInA10.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(141).ModValue)
            LabelInA11.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(143).ModValue)
            LabelInA12.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(145).ModValue)
            LabelInA13.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(147).ModValue)
            LabelInA14.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(149).ModValue)
            LabelInA15.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(151).ModValue)
            LabelInA16.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(153).ModValue)
            ' The B group starts 40 indices above the A group, at 163. B1 to B16 read 163 to 193
            ' in steps of 2, which leaves 155 to 161 unread.
            LabelInB1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(163).ModValue)
            LabelInB2.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(165).ModValue)
            LabelInB3.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(167).ModValue)
            LabelInB4.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(169).ModValue)
            LabelInB5.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(171).ModValue)
            LabelInB6.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(173).ModValue)
            LabelInB7.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(175).ModValue)
            LabelInB8.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(177).ModValue)
            LabelInB9.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(179).ModValue)
            LabelInB10.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(181).ModValue)
            LabelInB11.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(183).ModValue)
            LabelInB12.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(185).ModValue)
            LabelInB13.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(187).ModValue)
            LabelInB14.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(189).ModValue)
            LabelInB15.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(191).ModValue)
            LabelInB16.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(193).ModValue)
            ' The C group again starts 40 higher, at 203. C1 to C16 read 203 to 233 in steps of 2.
            LabelInC1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(203).ModValue)
            LabelInC2.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(205).ModValue)
            LabelInC3.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(207).ModValue)
            LabelInC4.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(209).ModValue)
            LabelInC5.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(211).ModValue)
            LabelInC6.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(213).ModValue)
            LabelInC7.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(215).ModValue)
            LabelInC8.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(217).ModValue)
            LabelInC9.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(219).ModValue)
            LabelInC10.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(221).ModValue)
            LabelInC11.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(223).ModValue)
            LabelInC12.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(225).ModValue)
            LabelInC13.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(227).ModValue)
            LabelInC14.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(229).ModValue)
            LabelInC15.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(231).ModValue)
            LabelInC16.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(233).ModValue)

            ' The first argument selects the group (20 for the A row, 21 for B, 22 for C), and the
            ' second runs from 0 to 15 in label order. PictureBoxInA1 pairs with index 0, and
            ' PictureBoxInA16 pairs with index 15.
            SetInput(20, 0, PictureBoxInA1)
            SetInput(20, 1, PictureBoxInA2)
            SetInput(20, 2, PictureBoxInA3)
            SetInput(20, 3, PictureBoxInA4)
            SetInput(20, 4, PictureBoxInA5)
            SetInput(20, 5, PictureBoxInA6)
            SetInput(20, 6, PictureBoxInA7)
            SetInput(20, 7, PictureBoxInA8)
            SetInput(20, 8, PictureBoxInA9)
            SetInput(20, 9, PictureBoxInA10)
            SetInput(20, 10, PictureBoxInA11)
            SetInput(20, 11, PictureBoxInA12)
            SetInput(20, 12, PictureBoxInA13)
            SetInput(20, 13, PictureBoxInA14)
            SetInput(20, 14, PictureBoxInA15)
            SetInput(20, 15, PictureBoxInA16)

            '输入端子_1
            SetInput(21, 0, PictureBoxInB1)
            ' Same pattern for the B row under group 21. Keeping index n−1 paired with
            ' PictureBoxInBn is what keeps each picture aligned with its LabelInBn text.
            SetInput(21, 1, PictureBoxInB2)
            SetInput(21, 2, PictureBoxInB3)
            SetInput(21, 3, PictureBoxInB4)
            SetInput(21, 4, PictureBoxInB5)
            SetInput(21, 5, PictureBoxInB6)
            SetInput(21, 6, PictureBoxInB7)
            SetInput(21, 7, PictureBoxInB8)
            SetInput(21, 8, PictureBoxInB9)
            SetInput(21, 9, PictureBoxInB10)
            SetInput(21, 10, PictureBoxInB11)
            SetInput(21, 11, PictureBoxInB12)
            SetInput(21, 12, PictureBoxInB13)
            SetInput(21, 13, PictureBoxInB14)
            SetInput(21, 14, PictureBoxInB15)
            SetInput(21, 15, PictureBoxInB16)

            '输入端子_2
            SetInput(22, 0, PictureBoxInC1)
            ' Same pattern for the C row under group 22, with indices 0 to 15 matching
            ' PictureBoxInC1 to PictureBoxInC16.
            SetInput(22, 1, PictureBoxInC2)
            SetInput(22, 2, PictureBoxInC3)
            SetInput(22, 3, PictureBoxInC4)
            SetInput(22, 4, PictureBoxInC5)
            SetInput(22, 5, PictureBoxInC6)
            SetInput(22, 6, PictureBoxInC7)
            SetInput(22, 7, PictureBoxInC8)
            SetInput(22, 8, PictureBoxInC9)
            SetInput(22, 9, PictureBoxInC10)
            SetInput(22, 10, PictureBoxInC11)
            SetInput(22, 11, PictureBoxInC12)
            SetInput(22, 12, PictureBoxInC13)
            SetInput(22, 13, PictureBoxInC14)
            SetInput(22, 14, PictureBoxInC15)
            SetInput(22, 15, PictureBoxInC16)

        End If
    End Sub
    ''' <summary>
    ''' Produces a degree string from a raw 16-bit value. Two exact values return fixed marker
    ''' strings, and every other value is scaled down by 10.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UInt16) As String


        ' The markers are checked before any conversion, so 0x7FFF and 0x7FFE never reach the
        ' numeric formatting path.
        If value = &H7FFF Then
            Return "++++°"
        ElseIf value = &H7FFE Then
            Return "####°"
        Else
            ' Division yields a Double, and the "0.#" pattern keeps at most one decimal and drops
            ' a trailing zero. If Cint16 returns 253, the text is "25.3°"; if it returns 250, the
            ' text is "25°".
            Return Format(Cint16(value) / 10, "0.#") & "°"
        End If

    End Function
End Class
