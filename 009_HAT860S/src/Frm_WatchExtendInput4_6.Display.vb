' Refreshes a monitoring page of 48 inputs, laid out as three banks (A, B, C) of sixteen, each
' time Timer1 fires. If the communication or data error flags are set, or the monitored controller
' name differs from the configured one, every PictureBox in Panel1, Panel2 and Panel3 is switched
' to the off-switch image and the labels keep their last text. Otherwise each label's text is
' built by GetDisplayStr from a ModValue in BigConfig_4500.ConfigList, and each PictureBox is
' passed to SetInput with a bank number and a position. GetValuePh turns a raw 16-bit reading into
' a degree string, with two reserved codes shown as fixed markers.
Option Strict Off
Option Explicit On
Imports NorleNix.Resource
Imports NorleNix.Const
Imports NorleNix.Common
Imports NorleNix.SharedFun
Imports NorleNix.LanguageRes.ResSet

Partial Public Class Frm_WatchExtendInput4_6
    Inherits System.Windows.Forms.Form

#Region "定时查询创建"
    ''' <summary>
    ''' Runs on every Timer1 tick, so the page reflects whatever shared state the flags and
    ''' BigConfig_4500 hold at that moment; nothing is cached between ticks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Any one of the three conditions is enough to take the fallback branch, and in that
        ' branch the labels are not touched, so they keep the last values written.
        If (ComData_Err) Or (Com_Err = True) Or (ContrMonitorName <> ContrConfigName) Then
            ' Every child of the panel is cast to PictureBox by the loop variable, so these panels
            ' must contain only PictureBoxes; another control type placed in them would throw here
            ' on the fallback path.
            For Each PictureItem As PictureBox In Panel1.Controls
                PictureItem.Image = My.Resources.开关_断
            Next
            For Each PictureItem As PictureBox In Panel2.Controls
                PictureItem.Image = My.Resources.开关_断
            Next
            For Each PictureItem As PictureBox In Panel3.Controls
                PictureItem.Image = My.Resources.开关_断
            Next
        Else
            ' Bank A labels read every second ConfigList entry from 123 to 153, so label An uses
            ' index 121 + 2n, for example LabelInA5 reads entry 131; the three Input_ arguments
            ' are the same for every label and only the ModValue changes.
            LabelInA1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(123).ModValue)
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

            ' Bank B follows the same stride starting at 163, so LabelInBn uses index 161 + 2n,
            ' for example LabelInB16 reads entry 193.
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


            ' Bank C uses index 201 + 2n, for example LabelInC1 reads 203 and LabelInC16 reads
            ' 233; renumbering a label means keeping this odd-index stride.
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
            ' Bank A PictureBoxes all pass 20 as the first argument, and the second argument runs
            ' 0 to 15, one less than the control's number, so PictureBoxInA1 gets 0 and
            ' PictureBoxInA16 gets 15.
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

            ' Bank B uses 21 as the first argument, with the same 0 to 15 positions as bank A.
            SetInput(21, 0, PictureBoxInB1)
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


            ' Bank C uses 22 as the first argument; the three bank numbers are consecutive,
            ' matching the A, B and C order of the labels above.
            SetInput(22, 0, PictureBoxInC1)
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
    ''' Maps a raw unsigned 16-bit reading to a text value in degrees, with one decimal place at
    ''' most.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UShort) As String
        ' The two reserved codes are checked before any conversion, so they never reach the
        ' division below and always come out as fixed marker strings.
        If value = 32767 Then
            Return "++++°"
        ElseIf value = 32766 Then
            Return "####°"
        Else
            ' The converted value is divided by 10 and formatted with "0.#", which drops a zero
            ' decimal: a result of 253 gives "25.3°" and 250 gives "25°".
            Return Format(Cint16(value) / 10, "0.#") + "°"
        End If
    End Function

#End Region

End Class
