' Runs the calibration screen for the device. A timer refreshes readings from
' Define_835.RealTimeData and enables or disables every button based on the communication state.
' Each button handler turns a user-entered target into a ratio, target × JZCSData(k) / reading,
' and accepts it only within 700–1300. An accepted ratio is placed in the shared
' Define_835.JZDataBuf, and then Common.ComCmd.WriteJZData is set to Addr_Adjust_9000 + k to hand
' the request over. The buffer must be filled before WriteJZData is set, and most handlers refuse
' to start while WriteJZData is still nonzero.
Imports NorleNix
Imports NorleNix.Common

Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Polls the shared flags and readings on every tick, so the labels and button states follow
    ''' the link and device state without other code having to notify the form.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' If either error flag is set, or the connected device's name differs from the configured
        ' one, all readings become "---" and the write buttons are disabled. No calibration can
        ' then be started from values that do not belong to the configured device.
        If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then
            Me.Label4.Text = "---"
            Me.Label5.Text = "---"
            Me.Label6.Text = "---"

            Me.Label7.Text = "---"
            Me.Label10.Text = "---"
            Me.Label12.Text = "---"

            Me.Label23.Text = "---"
            Me.Label25.Text = "---"
            Me.Label27.Text = "---"

            Me.Label31.Text = "---"
            Me.Label30.Text = "---"
            Me.Label29.Text = "---"

            Me.Label58.Text = "---"
            Me.Label64.Text = "---"
            Me.Label66.Text = "---"
            Me.Label68.Text = "---"
            Me.Label70.Text = "---"
            Me.Label72.Text = "---"

            Me.Label39.Text = "---"
            Me.Label52.Text = "---"

            Me.Label53.Text = "---"
            Me.Label42.Text = "---"
            Me.Label44.Text = "---"


            Me.Label46.Text = "---"
            Me.Label50.Text = "---"

            ' This list mirrors the one in the Else branch that re-enables the buttons. A button
            ' added to one list but not the other stays disabled after recovery, or stays usable
            ' during errors.
            Me.Button1.Enabled = False
            Me.Button2.Enabled = False
            Me.Button3.Enabled = False
            Me.Button4.Enabled = False
            Me.Button5.Enabled = False
            Me.Button6.Enabled = False
            Me.Button7.Enabled = False
            Me.Button8.Enabled = False
            Me.Button9.Enabled = False
            Me.Button10.Enabled = False
            Me.Button11.Enabled = False
            Me.Button12.Enabled = False
            Me.Button13.Enabled = False
            Me.Button14.Enabled = False
            Me.Button15.Enabled = False
            Me.Button16.Enabled = False
            Me.Button24.Enabled = False
            Me.Button23.Enabled = False
            Me.Button22.Enabled = False
            Me.Button21.Enabled = False
            Me.Button18.Enabled = False
            Me.Button17.Enabled = False
            Me.Button30.Enabled = False
            Me.Button20.Enabled = False

            '清除校准系数
            Me.Button19.Enabled = False

            '三相电压 标定
            Me.Button25.Enabled = False
            Me.Button26.Enabled = False
            Me.Button27.Enabled = False
            Me.Button28.Enabled = False

            '清除校准系数
            Me.Button29.Enabled = False

            Me.Button31.Enabled = False
            Me.Button32.Enabled = False
            Me.Button33.Enabled = False

            '一次写入所有
            Me.Button31.Enabled = False

            '功率系数写入
            Me.Button27.Enabled = False

            '延时系数写入
            Me.Button28.Enabled = False
            Me.Button29.Enabled = False
            Me.Button34.Enabled = False
            Me.Button35.Enabled = False
            Me.Button32.Enabled = False
            Me.Button33.Enabled = False
        Else

            Me.Button1.Enabled = True
            Me.Button2.Enabled = True
            Me.Button3.Enabled = True
            Me.Button4.Enabled = True
            Me.Button5.Enabled = True
            Me.Button6.Enabled = True
            Me.Button7.Enabled = True
            Me.Button8.Enabled = True
            Me.Button9.Enabled = True
            Me.Button10.Enabled = True
            Me.Button11.Enabled = True
            Me.Button12.Enabled = True
            Me.Button13.Enabled = True
            Me.Button14.Enabled = True
            Me.Button15.Enabled = True
            Me.Button16.Enabled = True
            Me.Button24.Enabled = True
            Me.Button23.Enabled = True
            Me.Button22.Enabled = True
            Me.Button21.Enabled = True
            Me.Button18.Enabled = True
            Me.Button17.Enabled = True
            Me.Button30.Enabled = True
            Me.Button20.Enabled = True

            '清除校准系数
            Me.Button19.Enabled = True

            '三相电压 标定
            Me.Button25.Enabled = True
            Me.Button26.Enabled = True
            Me.Button27.Enabled = True
            Me.Button28.Enabled = True

            '清除校准系数
            Me.Button29.Enabled = True

            Me.Button31.Enabled = True
            Me.Button32.Enabled = True
            Me.Button33.Enabled = True

            '一次写入所有
            Me.Button31.Enabled = True

            '功率系数写入
            Me.Button27.Enabled = True

            '延时系数写入
            Me.Button28.Enabled = True
            Me.Button29.Enabled = True
            Me.Button34.Enabled = True
            Me.Button35.Enabled = True
            Me.Button32.Enabled = True
            Me.Button33.Enabled = True


            ' Each label group shows the same RealTimeData entries that the matching handlers
            ' divide by. Indices 3–5 go with Button1–3, 0–2 with Button4–6, 23–25 with
            ' Button16/15/14, and 20–22 with Button13/12/10. The user therefore sees the exact
            ' reading a ratio will be based on.
            Me.Label4.Text = CStr(Define_835.RealTimeData(3))
            Me.Label5.Text = CStr(Define_835.RealTimeData(4))
            Me.Label6.Text = CStr(Define_835.RealTimeData(5))

            Me.Label7.Text = CStr(Define_835.RealTimeData(0))
            Me.Label10.Text = CStr(Define_835.RealTimeData(1))
            Me.Label12.Text = CStr(Define_835.RealTimeData(2))

            Me.Label23.Text = CStr(Define_835.RealTimeData(23))
            Me.Label25.Text = CStr(Define_835.RealTimeData(24))
            Me.Label27.Text = CStr(Define_835.RealTimeData(25))

            Me.Label31.Text = CStr(Define_835.RealTimeData(20))
            Me.Label30.Text = CStr(Define_835.RealTimeData(21))
            Me.Label29.Text = CStr(Define_835.RealTimeData(22))


            Me.Label58.Text = CStr(Define_835.RealTimeData(13))
            Me.Label64.Text = CStr(Define_835.RealTimeData(14))
            Me.Label66.Text = CStr(Define_835.RealTimeData(15))
            Me.Label68.Text = CStr(Define_835.RealTimeData(10))
            Me.Label70.Text = CStr(Define_835.RealTimeData(11))
            Me.Label72.Text = CStr(Define_835.RealTimeData(12))


            ' These entries are stored scaled by ten, so a raw 253 is shown as "25.3". None of
            ' them is used in any ratio on this form.
            Me.Label42.Text = Format(Define_835.RealTimeData(40) / 10, "0.0")
            Me.Label44.Text = Format(Define_835.RealTimeData(41) / 10, "0.0")


            Me.Label46.Text = Format(Define_835.RealTimeData(42) / 10, "0.0")
            Me.Label50.Text = Format(Define_835.RealTimeData(43) / 10, "0.0")

            Me.Label53.Text = Format(Define_835.RealTimeData(80) / 10, "0.0")

            ' The version text and date are shown exactly as held in the monitor fields, with no
            ' conversion.
            Me.Label39.Text = ContrMonitorHardVersion
            Me.Label52.Text = ContrMonitorHardVersionDate


        End If
    End Sub


    ''' <summary>
    ''' Writes a single channel: reading index 3 with factor JZCSData(7). Example: target 220,
    ''' factor 1000 and reading 210 give 220 × 1000 / 210 ≈ 1047.6, which is in range, so offset 7
    ''' is queued. With a reading of 150 the ratio is about 1466.7, and a message box rejects it
    ''' instead.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Call ShowPassWordInPutAdjust()

        ' A nonzero WriteJZData means an earlier request has not been cleared yet. Returning here
        ' keeps the shared JZDataBuf from being resized and overwritten while that request still
        ' refers to it.
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub


        ' A zero reading would make the division below fail. When JZCSFlag is False the handler
        ' does not use JZCSData at all, so nothing is queued in either case.
        If Define_835.RealTimeData(3) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ' One element is enough because this request carries only the value for the single address
        ' set below.
        ReDim Define_835.JZDataBuf(0)
        Define_835.JZDataBuf(0) = (NumericUpDown1.Value * Define_835.JZCSData(7)) / Define_835.RealTimeData(3)

        ' The 700–1300 window is the acceptance rule shared by every handler on this form. A ratio
        ' outside it is never queued.
        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then

            ' The offset added to Addr_Adjust_9000 equals the JZCSData index used in the ratio (7
            ' here). WriteJZData is assigned only after the buffer holds its value, because a
            ' nonzero value is what marks the request as ready.
            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 7
            ' Removes any error icon that an earlier bulk write (Button11) left on this input,
            ' since its value has now been accepted.
            Me.Err.SetError(Me.NumericUpDown1, "")
        Else
            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))

        End If



    End Sub

    ''' <summary>
    ''' Runs on each close of the form. It clears ReadJZData and then calls SaveXSValue, whatever
    ''' state the calibration buttons were left in.
    ''' </summary>
    Private Sub frm_Adjust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ComCmd.ReadJZData = False
        SaveXSValue()
    End Sub


    ''' <summary>
    ''' Follows the same pattern as Button1, using reading index 4 and JZCSData(8), queued at offset
    ''' 8.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub

        If Define_835.RealTimeData(4) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_835.JZDataBuf(0)

        Define_835.JZDataBuf(0) = (NumericUpDown2.Value * Define_835.JZCSData(8)) / Define_835.RealTimeData(4)

        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then
            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 8
            Me.Err.SetError(Me.NumericUpDown2, "")
        Else
            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))
        End If


    End Sub


    ''' <summary>
    ''' Follows the same pattern as Button1, using reading index 5 and JZCSData(9), queued at offset
    ''' 9.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub


        If Define_835.RealTimeData(5) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_835.JZDataBuf(0)

        Define_835.JZDataBuf(0) = (NumericUpDown3.Value * Define_835.JZCSData(9)) / Define_835.RealTimeData(5)

        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then

            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 9
            Me.Err.SetError(Me.NumericUpDown3, "")
        Else
            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))
        End If

    End Sub
    '标定 复位
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub

        If Common.JZCSFlag = False Then Exit Sub

        ' Resets nine slots in one request. Buffer index i maps to address offset i + 1, so slots
        ' 0–2 and 6–8 cover offsets 1–3 and 7–9, and slots 3–5 cover offsets 4–6.
        ReDim Define_835.JZDataBuf(8)

        ' 1000 is the centre of the 700–1300 window that the single-channel handlers accept.
        Define_835.JZDataBuf(0) = 1000
        Define_835.JZDataBuf(1) = 1000
        Define_835.JZDataBuf(2) = 1000

        '保证不清零
        Define_835.JZDataBuf(3) = 65535
        Define_835.JZDataBuf(4) = 65535
        Define_835.JZDataBuf(5) = 65535

        Define_835.JZDataBuf(6) = 1000
        Define_835.JZDataBuf(7) = 1000
        Define_835.JZDataBuf(8) = 1000

        ' Starting at offset 1 rather than 0 follows the i + 1 mapping, so JZDataBuf(0) lands on
        ' the same address that Button4 writes alone.
        Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 0 + 1
        ' Clear removes every error icon on the form at once, because all reset values are in
        ' range.
        Me.Err.Clear()

    End Sub
    '写入
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        ' Bulk write: computes the ratio for six readings and queues one nine-value request
        ' starting at offset 1. A bad channel does not stop the others.
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub

        If Common.JZCSFlag = False Then Exit Sub

        ' Uses the same slot layout as Button8. Slots 0–2 take readings 0–2 with JZCSData(1–3),
        ' slots 6–8 take readings 3–5 with JZCSData(7–9), and slots 3–5 are fixed.
        ReDim Define_835.JZDataBuf(8)


        ' A zero reading cannot be divided by, so this slot receives 65535 instead of a ratio.
        ' That is the same value given to slots 3–5.
        If Define_835.RealTimeData(3) = 0 Then
            Define_835.JZDataBuf(6) = 65535
        Else
            Define_835.JZDataBuf(6) = (NumericUpDown1.Value * Define_835.JZCSData(7)) / Define_835.RealTimeData(3)

            ' Out-of-range ratios are not reported by message box here. An error icon marks the
            ' offending input, and the slot falls back to 65535, so the other channels are still
            ' written. Example: target 220, factor 1000 and reading 150 give about 1466.7, which
            ' is flagged.
            If Define_835.JZDataBuf(6) >= 700 And Define_835.JZDataBuf(6) <= 1300 Then
                Me.Err.SetError(Me.NumericUpDown1, "")
            Else
                Me.Err.SetError(Me.NumericUpDown1, Info(ParaSet_835.info_Text.误差太大_不能写入))
                ' The icon is placed on the left of each input so it stays visible next to the
                ' control it refers to.
                Me.Err.SetIconAlignment(Me.NumericUpDown1, ErrorIconAlignment.MiddleLeft)
                Define_835.JZDataBuf(6) = 65535

            End If
        End If

        If Define_835.RealTimeData(4) = 0 Then
            Define_835.JZDataBuf(7) = 65535
        Else

            Define_835.JZDataBuf(7) = (NumericUpDown2.Value * Define_835.JZCSData(8)) / Define_835.RealTimeData(4)

            If Define_835.JZDataBuf(7) >= 700 And Define_835.JZDataBuf(7) <= 1300 Then
                Me.Err.SetError(Me.NumericUpDown2, "")
            Else
                Me.Err.SetError(Me.NumericUpDown2, Info(ParaSet_835.info_Text.误差太大_不能写入))
                Me.Err.SetIconAlignment(Me.NumericUpDown2, ErrorIconAlignment.MiddleLeft)
                Define_835.JZDataBuf(7) = 65535

            End If
        End If

        If Define_835.RealTimeData(5) = 0 Then
            Define_835.JZDataBuf(8) = 65535
        Else

            Define_835.JZDataBuf(8) = (NumericUpDown3.Value * Define_835.JZCSData(9)) / Define_835.RealTimeData(5)

            If Define_835.JZDataBuf(8) >= 700 And Define_835.JZDataBuf(8) <= 1300 Then
                Me.Err.SetError(Me.NumericUpDown3, "")
            Else
                Me.Err.SetError(Me.NumericUpDown3, Info(ParaSet_835.info_Text.误差太大_不能写入))
                Me.Err.SetIconAlignment(Me.NumericUpDown3, ErrorIconAlignment.MiddleLeft)
                Define_835.JZDataBuf(8) = 65535

            End If
        End If

        '保证不清零
        Define_835.JZDataBuf(3) = 65535
        Define_835.JZDataBuf(4) = 65535
        Define_835.JZDataBuf(5) = 65535

        '电流

        If Define_835.RealTimeData(0) = 0 Then
            Define_835.JZDataBuf(0) = 65535
        Else


            Define_835.JZDataBuf(0) = (NumericUpDown4.Value * Define_835.JZCSData(1)) / Define_835.RealTimeData(0)

            If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then
                Me.Err.SetError(Me.NumericUpDown4, "")
            Else
                Me.Err.SetError(Me.NumericUpDown4, Info(ParaSet_835.info_Text.误差太大_不能写入))
                Me.Err.SetIconAlignment(Me.NumericUpDown4, ErrorIconAlignment.MiddleLeft)
                Define_835.JZDataBuf(0) = 65535

            End If
        End If

        If Define_835.RealTimeData(1) = 0 Then
            Define_835.JZDataBuf(1) = 65535
        Else


            Define_835.JZDataBuf(1) = (NumericUpDown5.Value * Define_835.JZCSData(2)) / Define_835.RealTimeData(1)

            If Define_835.JZDataBuf(1) >= 700 And Define_835.JZDataBuf(1) <= 1300 Then
                Me.Err.SetError(Me.NumericUpDown5, "")
            Else
                Me.Err.SetError(Me.NumericUpDown5, Info(ParaSet_835.info_Text.误差太大_不能写入))
                Me.Err.SetIconAlignment(Me.NumericUpDown5, ErrorIconAlignment.MiddleLeft)
                Define_835.JZDataBuf(1) = 65535

            End If
        End If

        If Define_835.RealTimeData(2) = 0 Then
            Define_835.JZDataBuf(2) = 65535
        Else

            Define_835.JZDataBuf(2) = (NumericUpDown6.Value * Define_835.JZCSData(3)) / Define_835.RealTimeData(2)

            If Define_835.JZDataBuf(2) >= 700 And Define_835.JZDataBuf(2) <= 1300 Then
                Me.Err.SetError(Me.NumericUpDown6, "")
            Else
                Me.Err.SetError(Me.NumericUpDown6, Info(ParaSet_835.info_Text.误差太大_不能写入))
                Me.Err.SetIconAlignment(Me.NumericUpDown6, ErrorIconAlignment.MiddleLeft)
                Define_835.JZDataBuf(2) = 65535

            End If
        End If
        ' The request is queued whenever JZCSFlag is set, even if every computed slot ended up as
        ' 65535.
        Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 0 + 1

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        Call ShowPassWordInPutAdjust()

        ' Uses reading index 0 with JZCSData(1) and is queued at offset 1, the same address where
        ' the bulk write and reset requests start.
        If Define_835.RealTimeData(0) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_835.JZDataBuf(0)

        Define_835.JZDataBuf(0) = (NumericUpDown4.Value * Define_835.JZCSData(1)) / Define_835.RealTimeData(0)

        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then

            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 1
            Me.Err.SetError(Me.NumericUpDown4, "")
        Else
            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))
        End If


    End Sub
    '三相电流
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub


        ' Uses reading index 1 with JZCSData(2) and is queued at offset 2, which is slot 1 in the
        ' bulk layout.
        If Define_835.RealTimeData(1) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_835.JZDataBuf(0)

        Define_835.JZDataBuf(0) = (NumericUpDown5.Value * Define_835.JZCSData(2)) / Define_835.RealTimeData(1)

        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then

            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 2
            Me.Err.SetError(Me.NumericUpDown5, "")
        Else
            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))
        End If

    End Sub

    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub


        ' Uses reading index 2 with JZCSData(3) and is queued at offset 3, which is slot 2 in the
        ' bulk layout.
        If Define_835.RealTimeData(2) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_835.JZDataBuf(0)

        Define_835.JZDataBuf(0) = (NumericUpDown6.Value * Define_835.JZCSData(3)) / Define_835.RealTimeData(2)

        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then

            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 3
            Me.Err.SetError(Me.NumericUpDown6, "")
        Else
            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))
        End If
    End Sub



    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub

        ' Uses reading index 23 with JZCSData(10) and is queued at offset 10. Offsets 10–12 lie
        ' outside the nine slots filled by Button8 and Button11, so only these single-channel
        ' handlers write them.
        If Define_835.RealTimeData(23) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_835.JZDataBuf(0)

        Define_835.JZDataBuf(0) = (NumericUpDown7.Value * Define_835.JZCSData(10)) / Define_835.RealTimeData(23)

        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then

            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 10
            Me.Err.SetError(Me.NumericUpDown7, "")
        Else
            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))

        End If
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub

        ' Uses reading index 24 with JZCSData(11) and is queued at offset 11. The target comes
        ' from NumericUpDown12.
        If Define_835.RealTimeData(24) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_835.JZDataBuf(0)

        Define_835.JZDataBuf(0) = (NumericUpDown12.Value * Define_835.JZCSData(11)) / Define_835.RealTimeData(24)

        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then

            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 11
            Me.Err.SetError(Me.NumericUpDown12, "")
        Else

            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))
        End If

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub

        ' Uses reading index 25 with JZCSData(12) and is queued at offset 12. The target comes
        ' from NumericUpDown11.
        If Define_835.RealTimeData(25) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_835.JZDataBuf(0)

        Define_835.JZDataBuf(0) = (NumericUpDown11.Value * Define_835.JZCSData(12)) / Define_835.RealTimeData(25)

        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then

            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 12
            Me.Err.SetError(Me.NumericUpDown11, "")
        Else

            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))
        End If

    End Sub

    '电压调整
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Call ShowPassWordInPutAdjust()

        ' Uses reading index 20 with JZCSData(4) and is queued at offset 4. Bulk writes and resets
        ' fill this address, slot 3, with 65535 rather than a ratio.
        If Define_835.RealTimeData(20) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_835.JZDataBuf(0)

        Define_835.JZDataBuf(0) = (NumericUpDown10.Value * Define_835.JZCSData(4)) / Define_835.RealTimeData(20)

        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then

            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 4
            Me.Err.SetError(Me.NumericUpDown10, "")
        Else

            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub


        ' Uses reading index 21 with JZCSData(5) and is queued at offset 5. Bulk writes and resets
        ' fill this address, slot 4, with 65535.
        If Define_835.RealTimeData(21) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_835.JZDataBuf(0)

        Define_835.JZDataBuf(0) = (NumericUpDown9.Value * Define_835.JZCSData(5)) / Define_835.RealTimeData(21)

        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then

            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 5
            Me.Err.SetError(Me.NumericUpDown9, "")
        Else

            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Call ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub

        ' Uses reading index 22 with JZCSData(6) and is queued at offset 6. Bulk writes and resets
        ' fill this address, slot 5, with 65535.
        If Define_835.RealTimeData(22) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_835.JZDataBuf(0)

        Define_835.JZDataBuf(0) = (NumericUpDown8.Value * Define_835.JZCSData(6)) / Define_835.RealTimeData(22)

        If Define_835.JZDataBuf(0) >= 700 And Define_835.JZDataBuf(0) <= 1300 Then

            Common.ComCmd.WriteJZData = Mod_Enum_835.Addr_Adjust_9000 + 6
            Me.Err.SetError(Me.NumericUpDown8, "")
        Else
            MsgBox(Info(ParaSet_835.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_835.info_Text.提示))
        End If
    End Sub
End Class
