' Refreshes a monitoring form for three banks of sixteen inputs, A, B and C, each time Timer1
' ticks. The tick handler first checks shared error flags and whether the monitored controller
' name matches the configured one. On any problem it sets every picture box in Panel1, Panel2 and
' Panel3 to the 开关_断 image. Otherwise it writes a display string into each of the 48 labels from
' Define_860.BigConfig_4500.ConfigList and passes each of the 48 picture boxes to
' Common_860.SetInput. GetValuePh is a separate helper that turns a raw UInt16 reading into a
' degree string with one decimal, except for two sentinel codes.
Imports NorleNix.Resources

Imports NorleNix.Language
Imports NorleNix.Common
Imports System.Drawing

Partial Public Class Frm_WatchExtendInput4_6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No state is kept between ticks: each tick rebuilds every label and image from the shared
    ''' globals, so the form shows whatever those globals hold at tick time.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' VB Or does not short-circuit, so both error flags and the name comparison are all
        ' evaluated on each tick, and any one of them being true sends the form to the fallback
        ' display. In that branch only the images change, and the label texts keep whatever the
        ' last successful tick wrote.
        If ComData_Err Or Com_Err Or (ContrMonitorName <> ContrConfigName) Then
            ' The For Each casts each child of the panel to PictureBox, so the three panels are
            ' expected to hold only picture boxes. The images are reset per panel rather than per
            ' named box, which covers every box the designer placed there.
            For Each p As PictureBox In Panel1.Controls
                p.Image = My.Resources.开关_断
            Next
            ' Panel2 and Panel3 get the same treatment, so the fallback covers all three banks
            ' regardless of which inputs are in use.
            For Each p As PictureBox In Panel2.Controls
                p.Image = My.Resources.开关_断
            Next
            For Each p As PictureBox In Panel3.Controls
                p.Image = My.Resources.开关_断
            Next
        Else
            ' Every label call passes the same three ParaSet_860 values and differs only in the
            ' ConfigList entry, whose ModValue is the value shown. Bank A reads the odd entries
            ' 123 to 153, so label An uses entry 123 + 2 × (n − 1). For example, LabelInA5 reads
            ' 123 + 8 = 131 and LabelInA16 reads 153. Changing the table layout means shifting all
            ' sixteen indices together.
            LabelInA1.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(123).ModValue)
            LabelInA2.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(125).ModValue)
            LabelInA3.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(127).ModValue)
            LabelInA4.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(129).ModValue)
            LabelInA5.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(131).ModValue)
            LabelInA6.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(133).ModValue)
            LabelInA7.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(135).ModValue)
            LabelInA8.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(137).ModValue)
            LabelInA9.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(139).ModValue)
            LabelInA10.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(141).ModValue)
            LabelInA11.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(143).ModValue)
            LabelInA12.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(145).ModValue)
            LabelInA13.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(147).ModValue)
            LabelInA14.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(149).ModValue)
            LabelInA15.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(151).ModValue)
            LabelInA16.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(153).ModValue)

            ' Bank B follows the same step of two, starting 40 entries after bank A: LabelInBn
            ' reads 163 + 2 × (n − 1), so LabelInB10 reads 181.
            LabelInB1.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(163).ModValue)
            LabelInB2.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(165).ModValue)
            LabelInB3.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(167).ModValue)
            LabelInB4.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(169).ModValue)
            LabelInB5.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(171).ModValue)
            LabelInB6.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(173).ModValue)
            LabelInB7.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(175).ModValue)
            LabelInB8.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(177).ModValue)
            LabelInB9.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(179).ModValue)
            LabelInB10.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(181).ModValue)
            LabelInB11.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(183).ModValue)
            LabelInB12.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(185).ModValue)
            LabelInB13.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(187).ModValue)
            LabelInB14.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(189).ModValue)
            LabelInB15.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(191).ModValue)
            LabelInB16.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(193).ModValue)

            ' Bank C starts another 40 entries on, at 203, and ends at 233; LabelInC16 is 203 +
            ' 30.
            LabelInC1.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(203).ModValue)
            LabelInC2.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(205).ModValue)
            LabelInC3.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(207).ModValue)
            LabelInC4.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(209).ModValue)
            LabelInC5.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(211).ModValue)
            LabelInC6.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(213).ModValue)
            LabelInC7.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(215).ModValue)
            LabelInC8.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(217).ModValue)
            LabelInC9.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(219).ModValue)
            LabelInC10.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(221).ModValue)
            LabelInC11.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(223).ModValue)
            LabelInC12.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(225).ModValue)
            LabelInC13.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(227).ModValue)
            LabelInC14.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(229).ModValue)
            LabelInC15.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(231).ModValue)
            LabelInC16.Text = Common_860.GetDisplayStr(ParaSet_860.Input_C, ParaSet_860.Input_TW, ParaSet_860.Input_E, Define_860.BigConfig_4500.ConfigList(233).ModValue)

            ' Image updates are delegated to Common_860.SetInput with a bank code and a position.
            ' Bank A uses code 20 and positions 0 to 15, one less than the box number, so
            ' PictureBoxInA1 gets position 0 and PictureBoxInA16 gets 15.
            Common_860.SetInput(20, 0, PictureBoxInA1)
            Common_860.SetInput(20, 1, PictureBoxInA2)
            Common_860.SetInput(20, 2, PictureBoxInA3)
            Common_860.SetInput(20, 3, PictureBoxInA4)
            Common_860.SetInput(20, 4, PictureBoxInA5)
            Common_860.SetInput(20, 5, PictureBoxInA6)
            Common_860.SetInput(20, 6, PictureBoxInA7)
            Common_860.SetInput(20, 7, PictureBoxInA8)
            Common_860.SetInput(20, 8, PictureBoxInA9)
            Common_860.SetInput(20, 9, PictureBoxInA10)
            Common_860.SetInput(20, 10, PictureBoxInA11)
            Common_860.SetInput(20, 11, PictureBoxInA12)
            Common_860.SetInput(20, 12, PictureBoxInA13)
            Common_860.SetInput(20, 13, PictureBoxInA14)
            Common_860.SetInput(20, 14, PictureBoxInA15)
            Common_860.SetInput(20, 15, PictureBoxInA16)


            ' Bank B uses code 21 with the same 0 to 15 positions. The codes for the three banks
            ' are consecutive, unlike the label indices, which step by 40 between banks.
            Common_860.SetInput(21, 0, PictureBoxInB1)
            Common_860.SetInput(21, 1, PictureBoxInB2)
            Common_860.SetInput(21, 2, PictureBoxInB3)
            Common_860.SetInput(21, 3, PictureBoxInB4)
            Common_860.SetInput(21, 4, PictureBoxInB5)
            Common_860.SetInput(21, 5, PictureBoxInB6)
            Common_860.SetInput(21, 6, PictureBoxInB7)
            Common_860.SetInput(21, 7, PictureBoxInB8)
            Common_860.SetInput(21, 8, PictureBoxInB9)
            Common_860.SetInput(21, 9, PictureBoxInB10)
            Common_860.SetInput(21, 10, PictureBoxInB11)
            Common_860.SetInput(21, 11, PictureBoxInB12)
            Common_860.SetInput(21, 12, PictureBoxInB13)
            Common_860.SetInput(21, 13, PictureBoxInB14)
            Common_860.SetInput(21, 14, PictureBoxInB15)
            Common_860.SetInput(21, 15, PictureBoxInB16)

            ' Bank C uses code 22; PictureBoxInC9, for example, is passed position 8.
            Common_860.SetInput(22, 0, PictureBoxInC1)
            Common_860.SetInput(22, 1, PictureBoxInC2)
            Common_860.SetInput(22, 2, PictureBoxInC3)
            Common_860.SetInput(22, 3, PictureBoxInC4)
            Common_860.SetInput(22, 4, PictureBoxInC5)
            Common_860.SetInput(22, 5, PictureBoxInC6)
            Common_860.SetInput(22, 6, PictureBoxInC7)
            Common_860.SetInput(22, 7, PictureBoxInC8)
            Common_860.SetInput(22, 8, PictureBoxInC9)
            Common_860.SetInput(22, 9, PictureBoxInC10)
            Common_860.SetInput(22, 10, PictureBoxInC11)
            Common_860.SetInput(22, 11, PictureBoxInC12)
            Common_860.SetInput(22, 12, PictureBoxInC13)
            Common_860.SetInput(22, 13, PictureBoxInC14)
            Common_860.SetInput(22, 14, PictureBoxInC15)
            Common_860.SetInput(22, 15, PictureBoxInC16)
        End If
    End Sub

    ''' <summary>
    ''' Maps a raw 16-bit reading to text ending in a degree sign. The two largest positive Int16
    ''' values are reserved codes and are checked on the raw value first. Everything else goes
    ''' through NorleNix.SharedFun.Cint16 and is scaled down by ten.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UInt16) As String
        ' 32767 is returned as a fixed run of plus signs instead of a number, so it never reaches
        ' the scaling below.
        If value = 32767 Then
            Return "++++°"
        ElseIf value = 32766 Then
            Return "####°"
        Else
            ' VB / yields a Double, and the "0.#" format keeps at most one decimal and drops a
            ' zero one. If Cint16 returns 253 the text is 25.3°, and if it returns 250 the text is
            ' 25°.
            Return Format(NorleNix.SharedFun.Cint16(value) / 10, "0.#") + "°"
        End If
    End Function

End Class
