' Refreshes the input-watch display on each Timer1 tick. While either communication error flag is
' set, or the monitored controller name differs from the configured one, every picture box in
' Panel1, Panel2 and Panel3 is set to the 开关_断 image. Otherwise the 48 labels of rows A, B and C
' are rebuilt through GetDisplayStr from Input_C, Input_TW, Input_E and one ConfigList entry each,
' and the 48 matching picture boxes are refreshed through SetInput. The error flags, names, inputs
' and BigConfig_4500 are declared outside this file and are only read here. GetValuePh turns a raw
' 16-bit reading into a degree string with one decimal and two reserved marker values.
Imports NorleNix
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendInput4_6
    Inherits System.Windows.Forms.Form

    '''***********************************************************
    ''' <summary>
    ''' 定时器，处理输入信息显示
    ''' </summary>
    '''************************************************************
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' This is typed as PictureBox so the three loops can set Image directly. Every control in
        ' Panel1 to Panel3 must therefore be a PictureBox, because For Each casts each item to
        ' this type and any other control would raise an InvalidCastException.
        Dim ctl As PictureBox


        ' Or is the non-short-circuit operator here, so all three parts are evaluated, and any one
        ' of them being true selects the error branch. A controller name mismatch is handled
        ' exactly like a link failure, so fresh readings are not drawn while the names differ.
        If (ComData_Err Or Com_Err Or (ContrMonitorName <> ContrConfigName)) Then

            '通讯错误
            For Each ctl In Me.Panel1.Controls
                ' Only images change in this branch; the LabelIn texts keep whatever the last good
                ' tick wrote.
                ctl.Image = My.Resources.开关_断
            Next

            For Each ctl In Me.Panel2.Controls
                ctl.Image = My.Resources.开关_断
            Next

            For Each ctl In Me.Panel3.Controls
                ctl.Image = My.Resources.开关_断
            Next

        Else

            'input A1--A16 
            LabelInA1.Text = GetDisplayStr(Input_C, Input_TW, Input_E, BigConfig_4500.ConfigList(123).ModValue)
            ' Each label in a row reads every second ConfigList entry. Row A uses 121 + 2n for
            ' label n, so A1 reads 123, A2 reads 125 and A16 reads 153.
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

            ' Row B starts 10 entries after A16, at 163, and again steps by two. Label B n uses
            ' 161 + 2n, so B16 reads 193.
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

            ' Row C follows the same pattern from 203: label C n uses 201 + 2n, ending at C16 =
            ' 233. All three rows pass the same Input_C, Input_TW and Input_E, so only the
            ' ConfigList entry differs between labels.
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

            ' Picture boxes are refreshed after the labels. The first argument is 17 for row A, 18
            ' for row B and 19 for row C. The second argument is the zero-based position, so A1
            ' gets 0 and A16 gets 15.
            SetInput(17, 0, PictureBoxInA1)
            SetInput(17, 1, PictureBoxInA2)
            SetInput(17, 2, PictureBoxInA3)
            SetInput(17, 3, PictureBoxInA4)
            SetInput(17, 4, PictureBoxInA5)
            SetInput(17, 5, PictureBoxInA6)
            SetInput(17, 6, PictureBoxInA7)
            SetInput(17, 7, PictureBoxInA8)
            SetInput(17, 8, PictureBoxInA9)
            SetInput(17, 9, PictureBoxInA10)
            SetInput(17, 10, PictureBoxInA11)
            SetInput(17, 11, PictureBoxInA12)
            SetInput(17, 12, PictureBoxInA13)
            SetInput(17, 13, PictureBoxInA14)
            SetInput(17, 14, PictureBoxInA15)
            SetInput(17, 15, PictureBoxInA16)


            ' Row B uses 18 with the same positions 0 to 15.
            SetInput(18, 0, PictureBoxInB1)
            SetInput(18, 1, PictureBoxInB2)
            SetInput(18, 2, PictureBoxInB3)
            SetInput(18, 3, PictureBoxInB4)
            SetInput(18, 4, PictureBoxInB5)
            SetInput(18, 5, PictureBoxInB6)
            SetInput(18, 6, PictureBoxInB7)
            SetInput(18, 7, PictureBoxInB8)
            SetInput(18, 8, PictureBoxInB9)
            SetInput(18, 9, PictureBoxInB10)
            SetInput(18, 10, PictureBoxInB11)
            SetInput(18, 11, PictureBoxInB12)
            SetInput(18, 12, PictureBoxInB13)
            SetInput(18, 13, PictureBoxInB14)
            SetInput(18, 14, PictureBoxInB15)
            SetInput(18, 15, PictureBoxInB16)


            ' Row C uses 19; its sixteen calls mirror rows A and B position for position.
            SetInput(19, 0, PictureBoxInC1)
            SetInput(19, 1, PictureBoxInC2)
            SetInput(19, 2, PictureBoxInC3)
            SetInput(19, 3, PictureBoxInC4)
            SetInput(19, 4, PictureBoxInC5)
            SetInput(19, 5, PictureBoxInC6)
            SetInput(19, 6, PictureBoxInC7)
            SetInput(19, 7, PictureBoxInC8)
            SetInput(19, 8, PictureBoxInC9)
            SetInput(19, 9, PictureBoxInC10)
            SetInput(19, 10, PictureBoxInC11)
            SetInput(19, 11, PictureBoxInC12)
            SetInput(19, 12, PictureBoxInC13)
            SetInput(19, 13, PictureBoxInC14)
            SetInput(19, 14, PictureBoxInC15)
            SetInput(19, 15, PictureBoxInC16)

        End If

    End Sub
#Region "//2012-6-25[AC]"
    ''' <summary>
    ''' 获取相位 (单位:度)
    ''' </summary>
    ''' <param name="value">输入要转换的值</param>
    ''' <returns>工程度量字符串</returns>
    Private Function GetValuePh(ByVal value As UInt16) As String

        ' Both reserved values are tested on the raw unsigned input before any conversion, so they
        ' never reach the division. 32767 and 32766 are the two largest positive values of a
        ' signed 16-bit number.
        If (value = 32767) Then

            ' A marker string is returned in place of a number and keeps the degree sign, like the
            ' numeric results.
            Return "++++°"

        ElseIf (value = 32766) Then

            Return "####°"

        Else
            ' SharedFun.Cint16 converts the raw value first, and dividing by 10 then gives tenths
            ' of a degree. Since an integer divided by 10 has at most one decimal, "0.#" never
            ' rounds and only drops a zero tenth. For example, a converted 1234 gives "123.4°",
            ' 1230 gives "123°", and -45 gives "-4.5°".
            Return Format(SharedFun.Cint16(value) / 10, "0.#") + "°"
        End If


    End Function
#End Region


End Class
