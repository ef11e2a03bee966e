' Handles the calibration buttons of the adjust form. Each Set, Set All or Default handler shows a
' password prompt, fills the shared array Define_828.JZDataBuf with one value per slot, and then
' stores a start address in Common.ComCmd.WriteJZData as the pending write request. Each handler
' that writes returns at once while WriteJZData is nonzero, so that field and the buffer act as a
' single request slot, and the buffer must be complete before the address is stored. A calibration
' value is the entered target times a stored coefficient in JZCSData divided by a live reading in
' RealTimeData, and it is accepted only from 700 to 1300. Linguister sets the captions by
' language, and the XSValue routines keep the input boxes and module-level target variables in
' step.
Option Strict Off
Option Explicit On
Imports NorleNix.Show
Imports NorleNix.Circuit.Convert
Imports NorleNix.Edit
Imports NorleNix.Edit.DrawPage
Imports NorleNix


Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set All for the six S2 boxes. It builds nine slots starting at 4 + Addr_Adjust_9000. Each
    ''' slot's index plus 4 equals the JZCSData index it uses, so slot 0 uses JZCSData(4) and slot 6
    ''' uses JZCSData(10). A rejected channel does not stop the write: it gets 65535 and an error
    ''' icon, and the other slots are still sent.
    ''' </summary>
    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The prompt is shown before either guard, so it appears even when a request is already
        ' pending.
        Common_828.ShowPassWordInPutAdjust()
        ' A nonzero value means an earlier request is still set, and returning here keeps its
        ' buffer from being overwritten.
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        ' Every calibration handler in this file stops here when JZCSFlag is False; only Button25
        ' and Button26 skip this check.
        If Common.JZCSFlag = False Then Exit Sub

        ' ReDim without Preserve discards the old contents and gives indices 0 through 8, all zero
        ' until set below.
        ReDim Define_828.JZDataBuf(8)
        ' A zero reading would be the divisor in the formula, so the slot gets 65535 instead of a
        ' computed value.
        If Define_828.RealTimeData(23) = 0 Then  '是否采样
            Define_828.JZDataBuf(6) = 65535  '0xFFFF
        Else
            ' The new value is target × JZCSData(10) ÷ reading, rounded by Convert.ToInt64 to the
            ' nearest whole number with halves going to even. For example, target 220, coefficient
            ' 1000 and reading 215 give 1023.26, which is stored as 1023.
            Define_828.JZDataBuf(6) = Convert.ToInt64(NumericUpDown7.Value * Define_828.JZCSData(10) / Define_828.RealTimeData(23))
            ' Only 700 to 1300 is accepted, so target 220, coefficient 1000 and reading 150 give
            ' 1467, which is rejected. Passing an empty string clears any earlier error icon on
            ' this box.
            If Define_828.JZDataBuf(6) >= 700 And Define_828.JZDataBuf(6) <= 1300 Then
                Err.SetError(NumericUpDown7, "")
            Else
                Err.SetError(NumericUpDown7, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown7, ErrorIconAlignment.MiddleLeft)
                ' The rejected result is replaced with 65535, so it is never sent, while the other
                ' slots of this request still are.
                Define_828.JZDataBuf(6) = 65535
            End If
        End If

        If Define_828.RealTimeData(24) = 0 Then  '是否采样
            Define_828.JZDataBuf(7) = 65535  '0xFFFF
        Else
            ' This is the same rule for slot 7, using NumericUpDown12, JZCSData(11) and reading
            ' 24.
            Define_828.JZDataBuf(7) = Convert.ToInt64(NumericUpDown12.Value * Define_828.JZCSData(11) / Define_828.RealTimeData(24))
            If Define_828.JZDataBuf(7) >= 700 And Define_828.JZDataBuf(7) <= 1300 Then
                Err.SetError(NumericUpDown12, "")
            Else
                Err.SetError(NumericUpDown12, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown12, ErrorIconAlignment.MiddleLeft)
                Define_828.JZDataBuf(7) = 65535
            End If
        End If

        If Define_828.RealTimeData(25) = 0 Then  '是否采样
            Define_828.JZDataBuf(8) = 65535  '0xFFFF
        Else
            ' This is the same rule for slot 8, using NumericUpDown11, JZCSData(12) and reading
            ' 25.
            Define_828.JZDataBuf(8) = Convert.ToInt64(NumericUpDown11.Value * Define_828.JZCSData(12) / Define_828.RealTimeData(25))
            If Define_828.JZDataBuf(8) >= 700 And Define_828.JZDataBuf(8) <= 1300 Then
                Err.SetError(NumericUpDown11, "")
            Else
                Err.SetError(NumericUpDown11, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown11, ErrorIconAlignment.MiddleLeft)
                Define_828.JZDataBuf(8) = 65535
            End If
        End If


        ' Slots 3 to 5 are never computed by this handler and always hold 65535, the same filler
        ' used for skipped or rejected channels.
        Define_828.JZDataBuf(3) = 65535
        Define_828.JZDataBuf(4) = 65535
        Define_828.JZDataBuf(5) = 65535

        If Define_828.RealTimeData(20) = 0 Then  '是否采样
            Define_828.JZDataBuf(0) = 65535  '0xFFFF
        Else
            ' Slot 0 uses JZCSData(4), which matches the 4 added to Addr_Adjust_9000 below; slots
            ' 1 and 2 follow with 5 and 6.
            Define_828.JZDataBuf(0) = Convert.ToInt64(NumericUpDown10.Value * Define_828.JZCSData(4) / Define_828.RealTimeData(20))
            If Define_828.JZDataBuf(0) >= 700 And Define_828.JZDataBuf(0) <= 1300 Then
                Err.SetError(NumericUpDown10, "")
            Else
                Err.SetError(NumericUpDown10, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown10, ErrorIconAlignment.MiddleLeft)
                Define_828.JZDataBuf(0) = 65535
            End If
        End If

        If Define_828.RealTimeData(21) = 0 Then  '是否采样
            Define_828.JZDataBuf(1) = 65535  '0xFFFF
        Else
            Define_828.JZDataBuf(1) = Convert.ToInt64(NumericUpDown9.Value * Define_828.JZCSData(5) / Define_828.RealTimeData(21))
            If Define_828.JZDataBuf(1) >= 700 And Define_828.JZDataBuf(1) <= 1300 Then
                Err.SetError(NumericUpDown9, "")
            Else
                Err.SetError(NumericUpDown9, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown9, ErrorIconAlignment.MiddleLeft)
                Define_828.JZDataBuf(1) = 65535
            End If
        End If

        If Define_828.RealTimeData(22) = 0 Then  '是否采样
            Define_828.JZDataBuf(2) = 65535  '0xFFFF
        Else
            Define_828.JZDataBuf(2) = Convert.ToInt64(NumericUpDown8.Value * Define_828.JZCSData(6) / Define_828.RealTimeData(22))
            If Define_828.JZDataBuf(2) >= 700 And Define_828.JZDataBuf(2) <= 1300 Then
                Err.SetError(NumericUpDown8, "")
            Else
                Err.SetError(NumericUpDown8, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown8, ErrorIconAlignment.MiddleLeft)
                Define_828.JZDataBuf(2) = 65535
            End If
        End If

        ' This is stored only after all nine slots are final. From here on every writing handler
        ' returns early until WriteJZData is zero again.
        Common.ComCmd.WriteJZData = 4 + Mod_Enum_828.Addr_Adjust_9000
    End Sub
    ''' <summary>
    ''' Sets the captions of the buttons, groups and labels. Common.Language 0 gives simplified
    ''' Chinese, 2 gives traditional Chinese, and any other value gives English. GroupBox2 and
    ''' GroupBox3 read S1 and S2 in every language.
    ''' </summary>
    Private Sub Linguister()
        If Common.Language = 0 Then
            GroupBox1.Text = "数据校准"
            GroupBox2.Text = "S1"
            Button1.Text = "设置"
            Button2.Text = "设置"
            Button3.Text = "设置"
            Button4.Text = "设置"
            Button5.Text = "设置"
            Button6.Text = "设置"
            Button11.Text = "一键设置"
            Button8.Text = "恢复默认"
            GroupBox3.Text = "S2"
            Button16.Text = "设置"
            Button15.Text = "设置"
            Button14.Text = "设置"
            Button13.Text = "设置"
            Button12.Text = "设置"
            Button10.Text = "设置"
            Button7.Text = "一键设置"
            Button9.Text = "恢复默认"
            Button31.Text = "设置"
            Button33.Text = "一键设置"
            Button32.Text = "恢复默认"
            GroupBox4.Text = "电流"
            Button24.Text = "设置"
            Button23.Text = "设置"
            Button22.Text = "设置"
            Button21.Text = "设置"
            Button18.Text = "恢复默认"
            Button17.Text = "一键设置"
            GroupBox5.Text = "电池电压"
            Label38.Text = "电压"
            Button30.Text = "设置"
            Button20.Text = "恢复默认"
            Button19.Text = "一键设置"
            GroupBox6.Text = "温度传感器"
            Label48.Text = "电阻"
            Button29.Text = "设置"
            Button28.Text = "恢复默认"
            Button27.Text = "一键设置"
            GroupBox7.Text = "硬件版本信息"
            Label49.Text = "硬件版本"
            LblC_11.Text = "发布日期"
            Button25.Text = "设置"
            Button26.Text = "设置"
            Button35.Text = "重建点阵字库"
            Button50.Text = "恢复默认校准值"
        ElseIf Common.Language = 2 Then
            GroupBox1.Text = "數據校準"
            GroupBox2.Text = "S1"
            Button1.Text = "設置"
            Button2.Text = "設置"
            Button3.Text = "設置"
            Button4.Text = "設置"
            Button5.Text = "設置"
            Button6.Text = "設置"
            Button11.Text = "一鍵設置"
            Button8.Text = "恢復默認"
            GroupBox3.Text = "S2"
            Button16.Text = "設置"
            Button15.Text = "設置"
            Button14.Text = "設置"
            Button13.Text = "設置"
            Button12.Text = "設置"
            Button10.Text = "設置"
            Button7.Text = "一鍵設置"
            Button9.Text = "恢復默認"
            Button31.Text = "設置"
            Button33.Text = "一鍵設置"
            Button32.Text = "恢復默認"
            GroupBox4.Text = "電流"
            Button24.Text = "設置"
            Button23.Text = "設置"
            Button22.Text = "設置"
            Button21.Text = "設置"
            Button18.Text = "恢復默認"
            Button17.Text = "一鍵設置"
            GroupBox5.Text = "電池電壓"
            Label38.Text = "電壓"
            Button30.Text = "設置"
            Button20.Text = "恢復默認"
            Button19.Text = "一鍵設置"
            GroupBox6.Text = "溫度傳感器"
            Label48.Text = "電阻"
            Button29.Text = "設置"
            Button28.Text = "恢復默認"
            Button27.Text = "一鍵設置"
            GroupBox7.Text = "硬件版本信息"
            Label49.Text = "硬件版本"
            LblC_11.Text = "發布日期"
            Button25.Text = "設置"
            Button26.Text = "設置"
            Button35.Text = "重建點陣字庫"
            Button50.Text = "恢復默認校準值"
        Else
            GroupBox1.Text = "Data Adjust"
            GroupBox2.Text = "S1"
            Button1.Text = "Set"
            Button2.Text = "Set"
            Button3.Text = "Set"
            Button4.Text = "Set"
            Button5.Text = "Set"
            Button6.Text = "Set"
            Button11.Text = "Set All"
            Button8.Text = "Default"
            GroupBox3.Text = "S2"
            Button16.Text = "Set"
            Button15.Text = "Set"
            Button14.Text = "Set"
            Button13.Text = "Set"
            Button12.Text = "Set"
            Button10.Text = "Set"
            Button7.Text = "Set All"
            Button9.Text = "Default"
            Button31.Text = "Set"
            Button33.Text = "Set All"
            Button32.Text = "Default"
            GroupBox4.Text = "Current"
            Button24.Text = "Set"
            Button23.Text = "Set"
            Button22.Text = "Set"
            Button21.Text = "Set"
            Button18.Text = "Default"
            Button17.Text = "Set All"
            GroupBox5.Text = "Battery Voltage"
            Label38.Text = "Volt."
            Button30.Text = "Set"
            Button20.Text = "Default"
            Button19.Text = "Set All"
            GroupBox6.Text = "Temperature Sensors"
            Label48.Text = "Res."
            Button29.Text = "Set"
            Button28.Text = "Default"
            Button27.Text = "Set All"
            GroupBox7.Text = "Hardware Information"
            Label49.Text = "Version"
            LblC_11.Text = "Issue Date"
            Button25.Text = "Set"
            Button26.Text = "Set"
            Button35.Text = "Rebuild Bitmap Font Library"
            Button50.Text = "Restore default calibration"
        End If
    End Sub


    ''' <summary>
    ''' Default for the S2 group. It writes 1000 to the six slots that Button7 computes and 65535 to
    ''' slots 3 to 5, using the same nine-slot layout and start address. It needs no live reading
    ''' and does no range check.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        If Common.JZCSFlag = False Then Exit Sub

        ReDim Define_828.JZDataBuf(8)
        Define_828.JZDataBuf(0) = 1000
        Define_828.JZDataBuf(1) = 1000
        Define_828.JZDataBuf(2) = 1000
        Define_828.JZDataBuf(3) = 65535
        Define_828.JZDataBuf(4) = 65535
        Define_828.JZDataBuf(5) = 65535
        Define_828.JZDataBuf(6) = 1000
        Define_828.JZDataBuf(7) = 1000
        Define_828.JZDataBuf(8) = 1000

        Common.ComCmd.WriteJZData = 4 + Mod_Enum_828.Addr_Adjust_9000

        ' This clears every error icon on the provider, not only those on the S2 boxes.
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Writes a single value of 1000 at 31 + Addr_Adjust_9000, the same start address as the
    ''' Default buttons but with one slot.
    ''' </summary>
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        If Common.JZCSFlag = False Then Exit Sub

        ReDim Define_828.JZDataBuf(0)
        Define_828.JZDataBuf(0) = 1000
        Common.ComCmd.WriteJZData = 31 + Mod_Enum_828.Addr_Adjust_9000

        Err.Clear()
    End Sub

    ''' <summary>
    ''' Single-channel Set for NumericUpDown13. Unlike Set All, it returns silently on a zero
    ''' reading or a False JZCSFlag. A result outside 700 to 1300 shows a message box and stores no
    ''' request.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        ' This guard runs before the division, so RealTimeData(40) is never zero when it is used
        ' as the divisor.
        If Define_828.RealTimeData(40) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_828.JZDataBuf(0)
        ' The target is multiplied by 10 before the ratio. For example, target 500, coefficient
        ' 1000 and reading 4950 give 5000000 ÷ 4950 = 1010.1, which is stored as 1010.
        Define_828.JZDataBuf(0) = Convert.ToInt64(NumericUpDown13.Value * 10 * Define_828.JZCSData(13) / Define_828.RealTimeData(40))
        If Define_828.JZDataBuf(0) >= 700 And Define_828.JZDataBuf(0) <= 1300 Then
            ' The request is stored only on success. A rejected value leaves JZDataBuf
            ' reallocated, but nothing is pending.
            Common.ComCmd.WriteJZData = 13 + Mod_Enum_828.Addr_Adjust_9000
            Err.SetError(NumericUpDown13, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Works the same as Button24, but for NumericUpDown18, reading 41, JZCSData(14) and address 14
    ''' + Addr_Adjust_9000.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        If Define_828.RealTimeData(41) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_828.JZDataBuf(0)

        Define_828.JZDataBuf(0) = Convert.ToInt64(NumericUpDown18.Value * 10 * Define_828.JZCSData(14) / Define_828.RealTimeData(41))
        If Define_828.JZDataBuf(0) >= 700 And Define_828.JZDataBuf(0) <= 1300 Then
            Common.ComCmd.WriteJZData = 14 + Mod_Enum_828.Addr_Adjust_9000
            Err.SetError(NumericUpDown18, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub


    ''' <summary>
    ''' Works the same as Button24, but for NumericUpDown17, reading 42, JZCSData(15) and address 15
    ''' + Addr_Adjust_9000.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        If Define_828.RealTimeData(42) = 0 Or Common.JZCSFlag = False Then Exit Sub

        ReDim Define_828.JZDataBuf(0)

        Define_828.JZDataBuf(0) = Convert.ToInt64(NumericUpDown17.Value * 10 * Define_828.JZCSData(15) / Define_828.RealTimeData(42))
        If Define_828.JZDataBuf(0) >= 700 And Define_828.JZDataBuf(0) <= 1300 Then
            Common.ComCmd.WriteJZData = 15 + Mod_Enum_828.Addr_Adjust_9000
            Err.SetError(NumericUpDown17, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Default for the three current channels: 1000 in three slots starting at 13 +
    ''' Addr_Adjust_9000, the same addresses that Button24, Button23 and Button22 write one at a
    ''' time.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        If Common.JZCSFlag = False Then Exit Sub

        ' Three slots are used here, while Button17 sends four from the same start address.
        ReDim Define_828.JZDataBuf(2)

        Define_828.JZDataBuf(0) = 1000
        Define_828.JZDataBuf(1) = 1000
        Define_828.JZDataBuf(2) = 1000

        Common.ComCmd.WriteJZData = Mod_Enum_828.Addr_Adjust_9000 + 13
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Set All for the currents. It applies Button7's per-slot rule with Button24's ×10 scaling,
    ''' filling slots 0 to 2 from NumericUpDown13, 18 and 17 with readings 40 to 42 and JZCSData 13
    ''' to 15. A rejected channel becomes 65535 and gets an error icon.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        If Common.JZCSFlag = False Then Exit Sub

        ReDim Define_828.JZDataBuf(3)

        If Define_828.RealTimeData(40) = 0 Then
            Define_828.JZDataBuf(0) = 65535
        Else
            Define_828.JZDataBuf(0) = Convert.ToInt64(NumericUpDown13.Value * 10 * Define_828.JZCSData(13) / Define_828.RealTimeData(40))
            If Define_828.JZDataBuf(0) >= 700 And Define_828.JZDataBuf(0) <= 1300 Then
                Err.SetError(NumericUpDown13, "")
            Else
                Err.SetError(NumericUpDown13, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown13, ErrorIconAlignment.MiddleLeft)
                Define_828.JZDataBuf(0) = 65535
            End If
        End If

        If Define_828.RealTimeData(41) = 0 Then
            Define_828.JZDataBuf(1) = 65535
        Else
            Define_828.JZDataBuf(1) = Convert.ToInt64(NumericUpDown18.Value * 10 * Define_828.JZCSData(14) / Define_828.RealTimeData(41))
            If Define_828.JZDataBuf(1) >= 700 And Define_828.JZDataBuf(1) <= 1300 Then
                Err.SetError(NumericUpDown18, "")
            Else
                Err.SetError(NumericUpDown18, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown18, ErrorIconAlignment.MiddleLeft)
                Define_828.JZDataBuf(1) = 65535
            End If
        End If

        If Define_828.RealTimeData(42) = 0 Then
            Define_828.JZDataBuf(2) = 65535
        Else
            Define_828.JZDataBuf(2) = Convert.ToInt64(NumericUpDown17.Value * 10 * Define_828.JZCSData(15) / Define_828.RealTimeData(42))
            If Define_828.JZDataBuf(2) >= 700 And Define_828.JZDataBuf(2) <= 1300 Then
                Err.SetError(NumericUpDown17, "")
            Else
                Err.SetError(NumericUpDown17, Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown17, ErrorIconAlignment.MiddleLeft)
                Define_828.JZDataBuf(2) = 65535
            End If
        End If
        ' Slot 3 is always 65535; no box value feeds it here.
        Define_828.JZDataBuf(3) = 65535

        ' Set last, after all four slots are filled, at the same address as Button24's single
        ' write.
        Common.ComCmd.WriteJZData = 13 + Mod_Enum_828.Addr_Adjust_9000
    End Sub

    ''' <summary>
    ''' Set for the battery voltage: NumericUpDown14 × 10 × JZCSData(17) ÷ RealTimeData(80), written
    ''' at 17 + Addr_Adjust_9000 only when it falls in 700 to 1300. For example, target 27.6,
    ''' coefficient 1000 and reading 270 give 276000 ÷ 270 = 1022.2, which is stored as 1022.
    ''' </summary>
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        If Define_828.RealTimeData(80) = 0 Or Common.JZCSFlag = False Then Exit Sub
        ReDim Define_828.JZDataBuf(0)
        Define_828.JZDataBuf(0) = Convert.ToInt64(NumericUpDown14.Value * 10 * Define_828.JZCSData(17) / Define_828.RealTimeData(80))
        If Define_828.JZDataBuf(0) >= 700 And Define_828.JZDataBuf(0) <= 1300 Then
            Common.ComCmd.WriteJZData = 17 + Mod_Enum_828.Addr_Adjust_9000
            Err.SetError(NumericUpDown14, "")
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Battery default: one value of 1000 at the same address as Button30. Unlike Button9, it
    ''' leaves the error icons as they are.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        If Common.JZCSFlag = False Then Exit Sub
        ReDim Define_828.JZDataBuf(0)
        Define_828.JZDataBuf(0) = 1000
        Common.ComCmd.WriteJZData = 17 + Mod_Enum_828.Addr_Adjust_9000
    End Sub

    ''' <summary>
    ''' Set All for the battery does the same calculation and single-slot write as Button30. Unlike
    ''' Button30, it does not clear the error icon on NumericUpDown14 on success.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        If Define_828.RealTimeData(80) = 0 Or Common.JZCSFlag = False Then Exit Sub
        ReDim Define_828.JZDataBuf(0)
        Define_828.JZDataBuf(0) = Convert.ToInt64(NumericUpDown14.Value * 10 * Define_828.JZCSData(17) / Define_828.RealTimeData(80))
        If Define_828.JZDataBuf(0) >= 700 And Define_828.JZDataBuf(0) <= 1300 Then
            Common.ComCmd.WriteJZData = 17 + Mod_Enum_828.Addr_Adjust_9000
        Else
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
        End If

    End Sub

    ''' <summary>
    ''' Writes the hardware version to 10 + Addr_ModuleInfo as the entered value times 10, rounded,
    ''' so 1.2 becomes 12. It checks only for a pending request, not JZCSFlag or any range.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        ReDim Define_828.JZDataBuf(0)
        Define_828.JZDataBuf(0) = Convert.ToInt64(NumericUpDown15.Value * 10)

        Common.ComCmd.WriteJZData = 10 + Mod_Enum_828.Addr_ModuleInfo
    End Sub

    ''' <summary>
    ''' Writes the issue date as three slots (year, month, day) starting at 12 + Addr_ModuleInfo.
    ''' The year is stored as its full number, not as two digits.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Common_828.ShowPassWordInPutAdjust()
        If Common.ComCmd.WriteJZData <> 0 Then Exit Sub
        ReDim Define_828.JZDataBuf(2)

        Define_828.JZDataBuf(0) = DateTimePicker1.Value.Year
        Define_828.JZDataBuf(1) = DateTimePicker1.Value.Month
        Define_828.JZDataBuf(2) = DateTimePicker1.Value.Day

        Common.ComCmd.WriteJZData = 12 + Mod_Enum_828.Addr_ModuleInfo
    End Sub

    ''' <summary>
    ''' Copies the stored targets into their boxes. This pairing, such as NumericUpDown10 with
    ''' Gen_U12, is what ties each box to its calibration slot in the handlers above. Setting
    ''' NumericUpDown.Value outside the box's Minimum and Maximum raises
    ''' ArgumentOutOfRangeException, so the stored values must fit those limits.
    ''' </summary>
    Private Sub LoadXSValue()
        NumericUpDown4.Value = Mains_U12
        NumericUpDown5.Value = Mains_U23
        NumericUpDown6.Value = Mains_U31
        NumericUpDown1.Value = Mains_U1
        NumericUpDown2.Value = Mains_U2
        NumericUpDown3.Value = Mains_U3

        NumericUpDown10.Value = Gen_U12
        NumericUpDown9.Value = Gen_U23
        NumericUpDown8.Value = Gen_U31
        NumericUpDown7.Value = Gen_U1
        NumericUpDown12.Value = Gen_U2
        NumericUpDown11.Value = Gen_U3

        NumericUpDown20.Value = S3_U1

        NumericUpDown13.Value = Load_I1
        NumericUpDown18.Value = Load_I2
        NumericUpDown17.Value = Load_I3
        NumericUpDown16.Value = Load_IN

        NumericUpDown14.Value = Voltage_B

        NumericUpDown15.Value = Version_No

        NumericUpDown19.Value = Sensor_Temp
    End Sub
    ''' <summary>
    ''' Works in reverse of LoadXSValue, reading each box back into its variable. Version_No is
    ''' loaded but not saved here, so a change in NumericUpDown15 stays only in the box.
    ''' </summary>
    Private Sub SaveXSValue() '重新给变量赋值
        Mains_U12 = NumericUpDown4.Value
        Mains_U23 = NumericUpDown5.Value
        Mains_U31 = NumericUpDown6.Value
        Mains_U1 = NumericUpDown1.Value
        Mains_U2 = NumericUpDown2.Value
        Mains_U3 = NumericUpDown3.Value

        Gen_U12 = NumericUpDown10.Value
        Gen_U23 = NumericUpDown9.Value
        Gen_U31 = NumericUpDown8.Value
        Gen_U1 = NumericUpDown7.Value
        Gen_U2 = NumericUpDown12.Value
        Gen_U3 = NumericUpDown11.Value

        S3_U1 = NumericUpDown20.Value

        Load_I1 = NumericUpDown13.Value
        Load_I2 = NumericUpDown18.Value
        Load_I3 = NumericUpDown17.Value
        Load_IN = NumericUpDown16.Value

        Voltage_B = NumericUpDown14.Value

        Sensor_Temp = NumericUpDown19.Value
    End Sub
    ''' <summary>
    ''' Resets the targets to fixed values: 380 for the U12, U23 and U31 variables, 220 for U1 to U3
    ''' and S3_U1, 500 for the four loads, 300 for the sensors, 27.6 for both voltages and 1 for the
    ''' version. It only sets variables, so LoadXSValue must follow for the boxes to change.
    ''' </summary>
    Private Sub InitXSValue()
        Mains_U12 = 380
        Mains_U23 = 380
        Mains_U31 = 380
        Mains_U1 = 220
        Mains_U2 = 220
        Mains_U3 = 220

        Gen_U12 = 380
        Gen_U23 = 380
        Gen_U31 = 380
        Gen_U1 = 220
        Gen_U2 = 220
        Gen_U3 = 220

        S3_U1 = 220

        Load_I1 = 500
        Load_I2 = 500
        Load_I3 = 500
        Load_IN = 500

        Sensor_Temp = 300
        ' Sensor_Pressure through Sensor_Flexible2 and Voltage_D are reset too, though LoadXSValue
        ' puts none of them in a box.
        Sensor_Pressure = 300
        Sensor_Level = 300
        Sensor_Flexible1 = 300
        Sensor_Flexible2 = 300

        Voltage_B = 27.6
        Voltage_D = 27.6

        Version_No = 1
    End Sub


    ''' <summary>
    ''' Restores the entered targets, not the device: nothing is put into JZDataBuf or WriteJZData.
    ''' The reset must come before the load, or the boxes would show the old values.
    ''' </summary>
    Private Sub Button50_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button50.Click
        InitXSValue()
        LoadXSValue()

    End Sub

    ''' <summary>
    ''' Runs the same two steps but has no Handles clause, so it runs only if code attaches it to an
    ''' event with AddHandler.
    ''' </summary>
    Private Sub Button50_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        InitXSValue()
        LoadXSValue()
    End Sub
End Class
