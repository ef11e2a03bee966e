' Computes and queues correction coefficients for a connected controller, with a timer keeping the
' live readings and the button states current. Each write button scales a stored coefficient in
' JZCSData by the ratio of a target typed into a NumericUpDown to the live reading in
' RealTimeData. The result is accepted only in the range 700 to 1300. An accepted value goes into
' the shared JZDataBuf, and a register number goes into ComCmd.WriteJZData; the form itself sends
' nothing and only leaves that state behind. Buffer slot, coefficient index and register offset
' line up, so JZCSData(n) is always written at Addr_Adjust_9000 + n.
Option Strict Off
Option Explicit On
Imports NorleNix.Common
Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole display from shared state on every tick instead of keeping its own. An
    ''' error or a controller mismatch therefore shows at once as dashes and locked buttons, and
    ''' recovery unlocks them on the next tick without any other code being involved.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Either communication error flag, or a monitored controller name that differs from the
        ' configured one, blanks every reading and disables every write button. No coefficient can
        ' then be computed from readings taken from a different controller.
        If (ComData_Err = True Or Com_Err = True) Or (ContrMonitorName <> ContrConfigName) Then
            Label4.Text = "---"
            Label5.Text = "---"
            Label6.Text = "---"
            Label7.Text = "---"
            Label10.Text = "---"
            Label12.Text = "---"
            Label23.Text = "---"
            Label25.Text = "---"
            Label27.Text = "---"
            Label31.Text = "---"
            Label30.Text = "---"
            Label29.Text = "---"
            Label39.Text = "---"
            Label52.Text = "---"
            Label53.Text = "---"
            Label55.Text = "---"
            Label58.Text = "---"
            Label42.Text = "---"
            Label44.Text = "---"
            Label46.Text = "---"
            ' The buttons disabled here must match the list re-enabled in the other branch; a
            ' button added to only one list stays stuck enabled or disabled.
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
            Button6.Enabled = False
            Button7.Enabled = False
            Button8.Enabled = False
            Button9.Enabled = False
            Button10.Enabled = False
            Button11.Enabled = False
            Button12.Enabled = False
            Button13.Enabled = False
            Button14.Enabled = False
            Button15.Enabled = False
            Button16.Enabled = False
            Button24.Enabled = False
            Button23.Enabled = False
            Button22.Enabled = False
            Button21.Enabled = False
            Button18.Enabled = False
            Button17.Enabled = False
            Button30.Enabled = False
            Button20.Enabled = False
            Button19.Enabled = False
            Button25.Enabled = False
            Button26.Enabled = False
            Button27.Enabled = False
            Button28.Enabled = False
            Button29.Enabled = False
            Button31.Enabled = False
            Button32.Enabled = False
            Button33.Enabled = False
        Else

            ' Mirror of the disable list above, in the same order, so both branches touch exactly
            ' the same controls.
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
            Button5.Enabled = True
            Button6.Enabled = True
            Button7.Enabled = True
            Button8.Enabled = True
            Button9.Enabled = True
            Button10.Enabled = True
            Button11.Enabled = True
            Button12.Enabled = True
            Button13.Enabled = True
            Button14.Enabled = True
            Button15.Enabled = True
            Button16.Enabled = True
            Button24.Enabled = True
            Button23.Enabled = True
            Button22.Enabled = True
            Button21.Enabled = True
            Button18.Enabled = True
            Button17.Enabled = True
            Button30.Enabled = True
            Button20.Enabled = True
            Button19.Enabled = True
            Button25.Enabled = True
            Button26.Enabled = True
            Button27.Enabled = True
            Button28.Enabled = True
            Button29.Enabled = True
            Button31.Enabled = True
            Button32.Enabled = True
            Button33.Enabled = True

            ' Each label shows the raw reading that a click handler divides by: Label4-6 for
            ' Buttons 1-3, Label7/10/12 for Buttons 4-6, Label23/25/27 for Buttons 16/15/14,
            ' Label31/30/29 for Buttons 13/12/10, and Label58 for Buttons 31 and 33.
            Label4.Text = RealTimeData(3)
            Label5.Text = RealTimeData(4)
            Label6.Text = RealTimeData(5)
            Label7.Text = RealTimeData(0)
            Label10.Text = RealTimeData(1)
            Label12.Text = RealTimeData(2)
            Label23.Text = RealTimeData(23)
            Label25.Text = RealTimeData(24)
            Label27.Text = RealTimeData(25)
            Label31.Text = RealTimeData(20)
            Label30.Text = RealTimeData(21)
            Label29.Text = RealTimeData(22)
            Label58.Text = RealTimeData(13)

            ' These raw values are in tenths and shown with one decimal; for example, 2305
            ' displays as 230.5.
            Label42.Text = Format(RealTimeData(40) / 10, "0.0")
            Label44.Text = Format(RealTimeData(41) / 10, "0.0")
            Label46.Text = Format(RealTimeData(42) / 10, "0.0")
            Label53.Text = Format(RealTimeData(80) / 10, "0.0")
            ' The two special raw values are tested before scaling, so they appear as marker
            ' strings and never as 3276.7 or 6553.5.
            If RealTimeData(78) = 32767 Then
                Label55.Text = "+ + +"
            ElseIf RealTimeData(78) = 65535 Then
                Label55.Text = "# # #"
            Else
                Label55.Text = Format(RealTimeData(78) / 10, "0.0")
            End If
            ' Version text is copied as is, with no scaling, and is blanked to dashes together
            ' with the readings.
            Label39.Text = ContrMonitorHardVersion
            Label52.Text = ContrMonitorHardVersionDate
        End If
    End Sub

    ''' <summary>
    ''' Queues a write of JZCSData(7) from the target in NumericUpDown1 and the reading
    ''' RealTimeData(3). The other single-channel handlers repeat these steps with their own
    ''' indices.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        ' The handlers only ever set this value to a register number. While it is nonzero, any
        ' click does nothing, so JZDataBuf cannot be replaced while a request is standing.
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        ' A zero reading would divide by zero below, and without JZCSFlag the coefficients in
        ' JZCSData are not used. Either case exits with no message.
        If RealTimeData(3) = 0 Or JZCSFlag = False Then Exit Sub

        ' Single-slot buffer: the register number set below alone says where this one value goes.
        ReDim JZDataBuf(0)
        ' New coefficient = target × current coefficient / reading. For example, target 220,
        ' coefficient 1000 and reading 200 give 1100, which is accepted. A reading of 100 would
        ' give 2200, which is rejected.
        JZDataBuf(0) = NumericUpDown1.Value * JZCSData(7) / RealTimeData(3)
        ' The 700 to 1300 window limits a single change to within 30 percent of 1000, the value
        ' Button8 resets coefficients to.
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ' The offset equals the JZCSData index used above, so the register matches the
            ' coefficient that was scaled.
            ComCmd.WriteJZData = 7 + Addr_Adjust_9000
            ' Clears any error icon left on this input by a failed bulk write from Button11.
            Err.SetError(NumericUpDown1, "")
        Else
            ' Single-channel failures show a message box instead of an icon, and nothing is
            ' queued.
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Clears ComCmd.ReadJZData and saves values on every way the form closes.
    ''' </summary>
    Private Sub frm_Adjust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ComCmd.ReadJZData = False
        SaveXSValue()
    End Sub

    ''' <summary>
    ''' Same steps as Button1 for JZCSData(8), NumericUpDown2 and RealTimeData(4), written at offset
    ''' 8.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If RealTimeData(4) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown2.Value * JZCSData(8) / RealTimeData(4)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 8 + Addr_Adjust_9000
            Err.SetError(NumericUpDown2, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button1 for JZCSData(9), NumericUpDown3 and RealTimeData(5), written at offset
    ''' 9.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If RealTimeData(5) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown3.Value * JZCSData(9) / RealTimeData(5)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 9 + Addr_Adjust_9000
            Err.SetError(NumericUpDown3, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Resets the coefficients without using any reading, so only JZCSFlag and a free write slot
    ''' are checked.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If JZCSFlag = False Then Exit Sub

        ' Nine slots are written from Addr_Adjust_9000 + 1, so JZDataBuf(i) lands at the register
        ' of JZCSData(i + 1).
        ReDim JZDataBuf(8)
        JZDataBuf(0) = 1000
        JZDataBuf(1) = 1000
        JZDataBuf(2) = 1000
        ' Slots 3-5 (coefficients 4-6) get 65535, the same value Button11 puts in entries it
        ' leaves out. The rest get 1000.
        JZDataBuf(3) = 65535
        JZDataBuf(4) = 65535
        JZDataBuf(5) = 65535
        JZDataBuf(6) = 1000
        JZDataBuf(7) = 1000
        JZDataBuf(8) = 1000

        ComCmd.WriteJZData = 0 + Addr_Adjust_9000 + 1
        ' Removes every error icon at once, since no input is now tied to a computed value.
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Computes six coefficients in one nine-slot request. Each entry that cannot be computed, or
    ''' fails the range check, is marked 65535 instead of stopping the others.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If JZCSFlag = False Then Exit Sub

        ' Slot layout matches Button8: slot i is written to the register of JZCSData(i + 1).
        ReDim JZDataBuf(8)
        ' A zero reading skips the division and marks the slot, with no icon shown for that input.
        If RealTimeData(3) = 0 Then
            JZDataBuf(6) = 65535
        Else
            ' Same formula as Button1, so the same inputs give the same value in either handler.
            JZDataBuf(6) = NumericUpDown1.Value * JZCSData(7) / RealTimeData(3)
            ok = JZDataBuf(6) >= 700
            ok = ok And JZDataBuf(6) <= 1300
            If ok = True Then
                Err.SetError(NumericUpDown1, "")
            Else
                ' Failures here set an error icon on the input instead of showing a message box,
                ' so several bad entries can be flagged by one click.
                Err.SetError(NumericUpDown1, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown1, ErrorIconAlignment.MiddleLeft)
                ' A failed entry is overwritten with 65535, so the out-of-range value is never
                ' queued.
                JZDataBuf(6) = 65535
            End If
        End If


        ' Slot 7 corresponds to Button2's coefficient 8 and reading 4.
        If RealTimeData(4) = 0 Then
            JZDataBuf(7) = 65535
        Else
            JZDataBuf(7) = NumericUpDown2.Value * JZCSData(8) / RealTimeData(4)
            ok = JZDataBuf(7) >= 700
            ok = ok And JZDataBuf(7) <= 1300
            If ok = True Then
                Err.SetError(NumericUpDown2, "")
            Else
                Err.SetError(NumericUpDown2, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown2, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(7) = 65535
            End If
        End If
        ' Slot 8 corresponds to Button3's coefficient 9 and reading 5.
        If RealTimeData(5) = 0 Then
            JZDataBuf(8) = 65535
        Else
            JZDataBuf(8) = NumericUpDown3.Value * JZCSData(9) / RealTimeData(5)
            ok = JZDataBuf(8) >= 700
            ok = ok And JZDataBuf(8) <= 1300
            If ok = True Then
                Err.SetError(NumericUpDown3, "")
            Else
                Err.SetError(NumericUpDown3, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown3, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(8) = 65535
            End If
        End If

        ' Coefficients 4-6, used by Buttons 13, 12 and 10, are always excluded from the bulk write
        ' and can only be changed one at a time.
        JZDataBuf(3) = 65535
        JZDataBuf(4) = 65535
        JZDataBuf(5) = 65535

        ' Slots 0-2 use NumericUpDown4-6 with readings 0-2, matching Buttons 4-6.
        If RealTimeData(0) = 0 Then
            JZDataBuf(0) = 65535
        Else
            JZDataBuf(0) = NumericUpDown4.Value * JZCSData(1) / RealTimeData(0)
            ok = JZDataBuf(0) >= 700
            ok = ok And JZDataBuf(0) <= 1300
            If ok = True Then
                Err.SetError(NumericUpDown4, "")
            Else
                Err.SetError(NumericUpDown4, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown4, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(0) = 65535
            End If
        End If
        ' Slot 1 corresponds to Button5's coefficient 2 and reading 1.
        If RealTimeData(1) = 0 Then
            JZDataBuf(1) = 65535
        Else
            JZDataBuf(1) = NumericUpDown5.Value * JZCSData(2) / RealTimeData(1)
            ok = JZDataBuf(1) >= 700
            ok = ok And JZDataBuf(1) <= 1300
            If ok = True Then
                Err.SetError(NumericUpDown5, "")
            Else
                Err.SetError(NumericUpDown5, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown5, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(1) = 65535
            End If
        End If
        ' Slot 2 corresponds to Button6's coefficient 3 and reading 2.
        If RealTimeData(2) = 0 Then
            JZDataBuf(2) = 65535
        Else
            JZDataBuf(2) = NumericUpDown6.Value * JZCSData(3) / RealTimeData(2)
            ok = JZDataBuf(2) >= 700
            ok = ok And JZDataBuf(2) <= 1300
            If ok = True Then
                Err.SetError(NumericUpDown6, "")
            Else
                Err.SetError(NumericUpDown6, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown6, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(2) = 65535
            End If
        End If

        ' The request is queued whatever the checks above found; entries that failed are carried
        ' as 65535.
        ComCmd.WriteJZData = 0 + Addr_Adjust_9000 + 1
    End Sub


    ''' <summary>
    ''' Same steps as Button1 for JZCSData(1), NumericUpDown4 and RealTimeData(0), written at offset
    ''' 1.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        ShowPassWordInPutAdjust()
        If RealTimeData(0) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown4.Value * JZCSData(1) / RealTimeData(0)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 1 + Addr_Adjust_9000
            Err.SetError(NumericUpDown4, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button1 for JZCSData(2), NumericUpDown5 and RealTimeData(1), written at offset
    ''' 2.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If RealTimeData(1) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown5.Value * JZCSData(2) / RealTimeData(1)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 2 + Addr_Adjust_9000
            Err.SetError(NumericUpDown5, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button1 for JZCSData(3), NumericUpDown6 and RealTimeData(2), written at offset
    ''' 3.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If RealTimeData(2) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown6.Value * JZCSData(3) / RealTimeData(2)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 3 + Addr_Adjust_9000
            Err.SetError(NumericUpDown6, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button1 for JZCSData(10), NumericUpDown7 and RealTimeData(23), written at
    ''' offset 10.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If RealTimeData(23) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown7.Value * JZCSData(10) / RealTimeData(23)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 10 + Addr_Adjust_9000
            Err.SetError(NumericUpDown7, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Both Button31 and Button33 run this handler, so both queue the same write of JZCSData(31)
    ''' from NumericUpDown20 and RealTimeData(13).
    ''' </summary>
    Private Sub Button311_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click, Button33.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If RealTimeData(13) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown20.Value * JZCSData(31) / RealTimeData(13)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 31 + Addr_Adjust_9000
            Err.SetError(NumericUpDown20, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If

    End Sub

    ''' <summary>
    ''' Same steps as Button1 for JZCSData(11), NumericUpDown12 and RealTimeData(24), written at
    ''' offset 11.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If RealTimeData(24) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown12.Value * JZCSData(11) / RealTimeData(24)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 11 + Addr_Adjust_9000
            Err.SetError(NumericUpDown12, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button1 for JZCSData(12), NumericUpDown11 and RealTimeData(25), written at
    ''' offset 12.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If RealTimeData(25) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown11.Value * JZCSData(12) / RealTimeData(25)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 12 + Addr_Adjust_9000
            Err.SetError(NumericUpDown11, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button1 for JZCSData(4), NumericUpDown10 and RealTimeData(20), written at
    ''' offset 4. This coefficient is outside the bulk write.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If RealTimeData(20) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown10.Value * JZCSData(4) / RealTimeData(20)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 4 + Addr_Adjust_9000
            Err.SetError(NumericUpDown10, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button1 for JZCSData(5), NumericUpDown9 and RealTimeData(21), written at
    ''' offset 5.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If RealTimeData(21) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown9.Value * JZCSData(5) / RealTimeData(21)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 5 + Addr_Adjust_9000
            Err.SetError(NumericUpDown9, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button1 for JZCSData(6), NumericUpDown8 and RealTimeData(22), written at
    ''' offset 6.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim ok As Boolean
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then Exit Sub

        If RealTimeData(22) = 0 Or JZCSFlag = False Then Exit Sub

        ReDim JZDataBuf(0)
        JZDataBuf(0) = NumericUpDown8.Value * JZCSData(6) / RealTimeData(22)
        ok = JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300
        If ok = True Then
            ComCmd.WriteJZData = 6 + Addr_Adjust_9000
            Err.SetError(NumericUpDown8, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If

    End Sub


End Class
