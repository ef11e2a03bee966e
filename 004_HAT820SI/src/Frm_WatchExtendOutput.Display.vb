' Refreshes a monitoring form's extended-output view on every timer tick. It reads per-output
' values from the shared BigConfig_4800.ConfigList, along with status flags and names that other
' code keeps current. When a communication error flag is set, or the monitored controller name
' differs from the configured one, every picture box in the four panels is reset to one image and
' the tick ends. Otherwise each output in groups A, B and C (sixteen each) gets a label from
' GetDisplayStr and an indicator from SetLedOutPut. A fourth group, D, is refreshed only when
' SofVersion is at least 11. A fixed index stride makes each output's label and indicator read the
' same list entry.
Imports NorleNix.Common


Partial Public Class Frm_WatchExtendOutput
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Runs on every Timer1 tick and rebuilds the view from the current shared state, so nothing is
	''' carried between ticks except what the controls still show. The fault branch and the normal
	''' branch never both run: because of the Exit Sub, labels and GroupBox4's Enabled state change
	''' only when none of the fault conditions hold.
	''' </summary>
	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

		' Typed as PictureBox, so the For Each loops below cast every child of Panel1 to Panel4 to
		' PictureBox. Any other kind of control placed in those panels would make that cast throw
		' InvalidCastException at runtime.
		Dim obj As PictureBox

		' Or does not short-circuit, so all three conditions are evaluated on every tick. A
		' mismatch between ContrMonitorName and ContrConfigName is handled exactly like a
		' communication error, so no label or indicator is refreshed from the list while the names
		' differ.
		If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then
			'通信故障

			For Each obj In Panel1.Controls
				' Every picture box gets the same Green_Ulight resource regardless of its group,
				' giving one uniform look while the fault condition holds; the loops for Panel2,
				' Panel3 and Panel4 do the same.
				obj.Image = My.Resources.Green_Ulight
			Next

			For Each obj In Panel2.Controls
				obj.Image = My.Resources.Green_Ulight
			Next

			For Each obj In Panel3.Controls
				obj.Image = My.Resources.Green_Ulight
			Next

			For Each obj In Panel4.Controls
				obj.Image = My.Resources.Green_Ulight
			Next

			' Leaving here keeps every LabelOut text at whatever it showed last and leaves
			' GroupBox4's Enabled state as it was; only the panel images are reset on this path.
			Exit Sub
		End If

		' Group A labels read the even entries 4 to 34: output n (1 to 16) uses ConfigList(2 +
		' 2n), so LabelOutA1 reads 4 and LabelOutA16 reads 34. GetDisplayStr receives the three
		' Output_ values plus that entry's ModValue and returns the text to show. ConfigList must
		' hold entries at least up to index 114 for groups A to C to be read without going out of
		' range.
		LabelOutA1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(4).ModValue)
		LabelOutA2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(6).ModValue)
		LabelOutA3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(8).ModValue)
		LabelOutA4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(10).ModValue)
		LabelOutA5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(12).ModValue)
		LabelOutA6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(14).ModValue)
		LabelOutA7.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(16).ModValue)
		LabelOutA8.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(18).ModValue)
		LabelOutA9.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(20).ModValue)
		LabelOutA10.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(22).ModValue)
		LabelOutA11.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(24).ModValue)
		LabelOutA12.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(26).ModValue)
		LabelOutA13.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(28).ModValue)
		LabelOutA14.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(30).ModValue)
		LabelOutA15.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(32).ModValue)
		LabelOutA16.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(34).ModValue)

		' Group B sits 40 entries after group A: output n uses ConfigList(42 + 2n), so B1 reads 44
		' and B16 reads 74. Entries 35 to 42 are not read anywhere in this method.
		LabelOutB1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(44).ModValue)
		LabelOutB2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(46).ModValue)
		LabelOutB3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(48).ModValue)
		LabelOutB4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(50).ModValue)
		LabelOutB5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(52).ModValue)
		LabelOutB6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(54).ModValue)
		LabelOutB7.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(56).ModValue)
		LabelOutB8.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(58).ModValue)
		LabelOutB9.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(60).ModValue)
		LabelOutB10.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(62).ModValue)
		LabelOutB11.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(64).ModValue)
		LabelOutB12.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(66).ModValue)
		LabelOutB13.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(68).ModValue)
		LabelOutB14.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(70).ModValue)
		LabelOutB15.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(72).ModValue)
		LabelOutB16.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(74).ModValue)

		' Group C keeps the same 40-entry step: output n uses ConfigList(82 + 2n), running from 84
		' for C1 up to 114 for C16.
		LabelOutC1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(84).ModValue)
		LabelOutC2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(86).ModValue)
		LabelOutC3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(88).ModValue)
		LabelOutC4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(90).ModValue)
		LabelOutC5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(92).ModValue)
		LabelOutC6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(94).ModValue)
		LabelOutC7.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(96).ModValue)
		LabelOutC8.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(98).ModValue)
		LabelOutC9.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(100).ModValue)
		LabelOutC10.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(102).ModValue)
		LabelOutC11.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(104).ModValue)
		LabelOutC12.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(106).ModValue)
		LabelOutC13.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(108).ModValue)
		LabelOutC14.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(110).ModValue)
		LabelOutC15.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(112).ModValue)
		LabelOutC16.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(114).ModValue)

		' Each indicator call first passes the same even entry the matching label used, then the
		' odd entry just before it. It then passes a group number (20 for A, 21 for B, 22 for C,
		' 43 for D) and a position from 0 to 15, which is one less than the output's number. For
		' example, PictureBoxOutA1 gets entries 4 and 3 with position 0, and PictureBoxOutA16 gets
		' entries 34 and 33 with position 15. The final True is the same on every call in this
		' method.
		SetLedOutPut(BigConfig_4800.ConfigList(4).ModValue, BigConfig_4800.ConfigList(3).ModValue, 20, 0, PictureBoxOutA1, True)
		SetLedOutPut(BigConfig_4800.ConfigList(6).ModValue, BigConfig_4800.ConfigList(5).ModValue, 20, 1, PictureBoxOutA2, True)
		SetLedOutPut(BigConfig_4800.ConfigList(8).ModValue, BigConfig_4800.ConfigList(7).ModValue, 20, 2, PictureBoxOutA3, True)
		SetLedOutPut(BigConfig_4800.ConfigList(10).ModValue, BigConfig_4800.ConfigList(9).ModValue, 20, 3, PictureBoxOutA4, True)
		SetLedOutPut(BigConfig_4800.ConfigList(12).ModValue, BigConfig_4800.ConfigList(11).ModValue, 20, 4, PictureBoxOutA5, True)
		SetLedOutPut(BigConfig_4800.ConfigList(14).ModValue, BigConfig_4800.ConfigList(13).ModValue, 20, 5, PictureBoxOutA6, True)
		SetLedOutPut(BigConfig_4800.ConfigList(16).ModValue, BigConfig_4800.ConfigList(15).ModValue, 20, 6, PictureBoxOutA7, True)
		SetLedOutPut(BigConfig_4800.ConfigList(18).ModValue, BigConfig_4800.ConfigList(17).ModValue, 20, 7, PictureBoxOutA8, True)
		SetLedOutPut(BigConfig_4800.ConfigList(20).ModValue, BigConfig_4800.ConfigList(19).ModValue, 20, 8, PictureBoxOutA9, True)
		SetLedOutPut(BigConfig_4800.ConfigList(22).ModValue, BigConfig_4800.ConfigList(21).ModValue, 20, 9, PictureBoxOutA10, True)
		SetLedOutPut(BigConfig_4800.ConfigList(24).ModValue, BigConfig_4800.ConfigList(23).ModValue, 20, 10, PictureBoxOutA11, True)
		SetLedOutPut(BigConfig_4800.ConfigList(26).ModValue, BigConfig_4800.ConfigList(25).ModValue, 20, 11, PictureBoxOutA12, True)
		SetLedOutPut(BigConfig_4800.ConfigList(28).ModValue, BigConfig_4800.ConfigList(27).ModValue, 20, 12, PictureBoxOutA13, True)
		SetLedOutPut(BigConfig_4800.ConfigList(30).ModValue, BigConfig_4800.ConfigList(29).ModValue, 20, 13, PictureBoxOutA14, True)
		SetLedOutPut(BigConfig_4800.ConfigList(32).ModValue, BigConfig_4800.ConfigList(31).ModValue, 20, 14, PictureBoxOutA15, True)
		SetLedOutPut(BigConfig_4800.ConfigList(34).ModValue, BigConfig_4800.ConfigList(33).ModValue, 20, 15, PictureBoxOutA16, True)

		' Group B indicators pair entry 42 + 2n with entry 41 + 2n under group number 21, so B1
		' uses 44 and 43, and B16 uses 74 and 73.
		SetLedOutPut(BigConfig_4800.ConfigList(44).ModValue, BigConfig_4800.ConfigList(43).ModValue, 21, 0, PictureBoxOutB1, True)
		SetLedOutPut(BigConfig_4800.ConfigList(46).ModValue, BigConfig_4800.ConfigList(45).ModValue, 21, 1, PictureBoxOutB2, True)
		SetLedOutPut(BigConfig_4800.ConfigList(48).ModValue, BigConfig_4800.ConfigList(47).ModValue, 21, 2, PictureBoxOutB3, True)
		SetLedOutPut(BigConfig_4800.ConfigList(50).ModValue, BigConfig_4800.ConfigList(49).ModValue, 21, 3, PictureBoxOutB4, True)
		SetLedOutPut(BigConfig_4800.ConfigList(52).ModValue, BigConfig_4800.ConfigList(51).ModValue, 21, 4, PictureBoxOutB5, True)
		SetLedOutPut(BigConfig_4800.ConfigList(54).ModValue, BigConfig_4800.ConfigList(53).ModValue, 21, 5, PictureBoxOutB6, True)
		SetLedOutPut(BigConfig_4800.ConfigList(56).ModValue, BigConfig_4800.ConfigList(55).ModValue, 21, 6, PictureBoxOutB7, True)
		SetLedOutPut(BigConfig_4800.ConfigList(58).ModValue, BigConfig_4800.ConfigList(57).ModValue, 21, 7, PictureBoxOutB8, True)
		SetLedOutPut(BigConfig_4800.ConfigList(60).ModValue, BigConfig_4800.ConfigList(59).ModValue, 21, 8, PictureBoxOutB9, True)
		SetLedOutPut(BigConfig_4800.ConfigList(62).ModValue, BigConfig_4800.ConfigList(61).ModValue, 21, 9, PictureBoxOutB10, True)
		SetLedOutPut(BigConfig_4800.ConfigList(64).ModValue, BigConfig_4800.ConfigList(63).ModValue, 21, 10, PictureBoxOutB11, True)
		SetLedOutPut(BigConfig_4800.ConfigList(66).ModValue, BigConfig_4800.ConfigList(65).ModValue, 21, 11, PictureBoxOutB12, True)
		SetLedOutPut(BigConfig_4800.ConfigList(68).ModValue, BigConfig_4800.ConfigList(67).ModValue, 21, 12, PictureBoxOutB13, True)
		SetLedOutPut(BigConfig_4800.ConfigList(70).ModValue, BigConfig_4800.ConfigList(69).ModValue, 21, 13, PictureBoxOutB14, True)
		SetLedOutPut(BigConfig_4800.ConfigList(72).ModValue, BigConfig_4800.ConfigList(71).ModValue, 21, 14, PictureBoxOutB15, True)
		SetLedOutPut(BigConfig_4800.ConfigList(74).ModValue, BigConfig_4800.ConfigList(73).ModValue, 21, 15, PictureBoxOutB16, True)

		' Group C indicators pair entry 82 + 2n with entry 81 + 2n under group number 22, so C1
		' uses 84 and 83, and C16 uses 114 and 113.
		SetLedOutPut(BigConfig_4800.ConfigList(84).ModValue, BigConfig_4800.ConfigList(83).ModValue, 22, 0, PictureBoxOutC1, True)
		SetLedOutPut(BigConfig_4800.ConfigList(86).ModValue, BigConfig_4800.ConfigList(85).ModValue, 22, 1, PictureBoxOutC2, True)
		SetLedOutPut(BigConfig_4800.ConfigList(88).ModValue, BigConfig_4800.ConfigList(87).ModValue, 22, 2, PictureBoxOutC3, True)
		SetLedOutPut(BigConfig_4800.ConfigList(90).ModValue, BigConfig_4800.ConfigList(89).ModValue, 22, 3, PictureBoxOutC4, True)
		SetLedOutPut(BigConfig_4800.ConfigList(92).ModValue, BigConfig_4800.ConfigList(91).ModValue, 22, 4, PictureBoxOutC5, True)
		SetLedOutPut(BigConfig_4800.ConfigList(94).ModValue, BigConfig_4800.ConfigList(93).ModValue, 22, 5, PictureBoxOutC6, True)
		SetLedOutPut(BigConfig_4800.ConfigList(96).ModValue, BigConfig_4800.ConfigList(95).ModValue, 22, 6, PictureBoxOutC7, True)
		SetLedOutPut(BigConfig_4800.ConfigList(98).ModValue, BigConfig_4800.ConfigList(97).ModValue, 22, 7, PictureBoxOutC8, True)
		SetLedOutPut(BigConfig_4800.ConfigList(100).ModValue, BigConfig_4800.ConfigList(99).ModValue, 22, 8, PictureBoxOutC9, True)
		SetLedOutPut(BigConfig_4800.ConfigList(102).ModValue, BigConfig_4800.ConfigList(101).ModValue, 22, 9, PictureBoxOutC10, True)
		SetLedOutPut(BigConfig_4800.ConfigList(104).ModValue, BigConfig_4800.ConfigList(103).ModValue, 22, 10, PictureBoxOutC11, True)
		SetLedOutPut(BigConfig_4800.ConfigList(106).ModValue, BigConfig_4800.ConfigList(105).ModValue, 22, 11, PictureBoxOutC12, True)
		SetLedOutPut(BigConfig_4800.ConfigList(108).ModValue, BigConfig_4800.ConfigList(107).ModValue, 22, 12, PictureBoxOutC13, True)
		SetLedOutPut(BigConfig_4800.ConfigList(110).ModValue, BigConfig_4800.ConfigList(109).ModValue, 22, 13, PictureBoxOutC14, True)
		SetLedOutPut(BigConfig_4800.ConfigList(112).ModValue, BigConfig_4800.ConfigList(111).ModValue, 22, 14, PictureBoxOutC15, True)
		SetLedOutPut(BigConfig_4800.ConfigList(114).ModValue, BigConfig_4800.ConfigList(113).ModValue, 22, 15, PictureBoxOutC16, True)

		' Group D is refreshed only when SofVersion is 11 or more, and in that case ConfigList
		' must also hold entries up to index 154. The check is made on every tick, so a change in
		' SofVersion shows on the next tick without reopening the form.
		If (SofVersion >= 11) Then
			GroupBox4.Enabled = True

			' Group D labels use ConfigList(122 + 2n), the same 40-entry step on from group C,
			' running from 124 for D1 up to 154 for D16.
			LabelOutD1.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(124).ModValue)
			LabelOutD2.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(126).ModValue)
			LabelOutD3.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(128).ModValue)
			LabelOutD4.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(130).ModValue)
			LabelOutD5.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(132).ModValue)
			LabelOutD6.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(134).ModValue)
			LabelOutD7.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(136).ModValue)
			LabelOutD8.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(138).ModValue)
			LabelOutD9.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(140).ModValue)
			LabelOutD10.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(142).ModValue)
			LabelOutD11.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(144).ModValue)
			LabelOutD12.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(146).ModValue)
			LabelOutD13.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(148).ModValue)
			LabelOutD14.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(150).ModValue)
			LabelOutD15.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(152).ModValue)
			LabelOutD16.Text = GetDisplayStr(Output_C, Output_TW, Output_E, BigConfig_4800.ConfigList(154).ModValue)

			' Group D indicators take their first argument from the same entry as the matching D
			' label, with group number 43 and positions 0 to 15. For example, PictureBoxOutD1
			' reads entry 124 at position 0, and PictureBoxOutD16 reads entry 154 at position 15.
			SetLedOutPut(BigConfig_4800.ConfigList(124).ModValue, BigConfig_4800.ConfigList(83).ModValue, 43, 0, PictureBoxOutD1, True)
			SetLedOutPut(BigConfig_4800.ConfigList(126).ModValue, BigConfig_4800.ConfigList(85).ModValue, 43, 1, PictureBoxOutD2, True)
			SetLedOutPut(BigConfig_4800.ConfigList(128).ModValue, BigConfig_4800.ConfigList(87).ModValue, 43, 2, PictureBoxOutD3, True)
			SetLedOutPut(BigConfig_4800.ConfigList(130).ModValue, BigConfig_4800.ConfigList(89).ModValue, 43, 3, PictureBoxOutD4, True)
			SetLedOutPut(BigConfig_4800.ConfigList(132).ModValue, BigConfig_4800.ConfigList(91).ModValue, 43, 4, PictureBoxOutD5, True)
			SetLedOutPut(BigConfig_4800.ConfigList(134).ModValue, BigConfig_4800.ConfigList(93).ModValue, 43, 5, PictureBoxOutD6, True)
			SetLedOutPut(BigConfig_4800.ConfigList(136).ModValue, BigConfig_4800.ConfigList(95).ModValue, 43, 6, PictureBoxOutD7, True)
			SetLedOutPut(BigConfig_4800.ConfigList(138).ModValue, BigConfig_4800.ConfigList(97).ModValue, 43, 7, PictureBoxOutD8, True)
			SetLedOutPut(BigConfig_4800.ConfigList(140).ModValue, BigConfig_4800.ConfigList(99).ModValue, 43, 8, PictureBoxOutD9, True)
			SetLedOutPut(BigConfig_4800.ConfigList(142).ModValue, BigConfig_4800.ConfigList(101).ModValue, 43, 9, PictureBoxOutD10, True)
			SetLedOutPut(BigConfig_4800.ConfigList(144).ModValue, BigConfig_4800.ConfigList(103).ModValue, 43, 10, PictureBoxOutD11, True)
			SetLedOutPut(BigConfig_4800.ConfigList(146).ModValue, BigConfig_4800.ConfigList(105).ModValue, 43, 11, PictureBoxOutD12, True)
			SetLedOutPut(BigConfig_4800.ConfigList(148).ModValue, BigConfig_4800.ConfigList(107).ModValue, 43, 12, PictureBoxOutD13, True)
			SetLedOutPut(BigConfig_4800.ConfigList(150).ModValue, BigConfig_4800.ConfigList(109).ModValue, 43, 13, PictureBoxOutD14, True)
			SetLedOutPut(BigConfig_4800.ConfigList(152).ModValue, BigConfig_4800.ConfigList(111).ModValue, 43, 14, PictureBoxOutD15, True)
			SetLedOutPut(BigConfig_4800.ConfigList(154).ModValue, BigConfig_4800.ConfigList(113).ModValue, 43, 15, PictureBoxOutD16, True)
		Else
			' Below version 11 the group box is only disabled. The D labels and indicators are not
			' cleared, so they keep whatever they last displayed, or their designer defaults if
			' the version was never 11 or more.
			GroupBox4.Enabled = False
		End If


	End Sub

End Class
