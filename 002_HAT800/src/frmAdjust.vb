Imports NorleNix

Partial Public Class frmAdjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so these values belong to the class and outlive any single form instance.
    ''' </summary>
    Private Shared Mains_U12 As UShort = 380
    Private Shared Mains_U23 As UShort = 380
    Private Shared Mains_U31 As UShort = 380
    Private Shared Mains_U1 As UShort = 220
    Private Shared Mains_U2 As UShort = 220
    Private Shared Mains_U3 As UShort = 220
    Private Shared Gen_U12 As UShort = 380
    Private Shared Gen_U23 As UShort = 380
    Private Shared Gen_U31 As UShort = 380
    Private Shared Gen_U1 As UShort = 220
    Private Shared Gen_U2 As UShort = 220
    Private Shared Gen_U3 As UShort = 220
    Private Shared S3_U12 As UShort = 380
    Private Shared S3_U23 As UShort = 380
    Private Shared S3_U31 As UShort = 380
    Private Shared S3_U1 As UShort = 220
    Private Shared S3_U2 As UShort = 220
    Private Shared S3_U3 As UShort = 220
    ''' <summary>
    ''' These fields are Double, unlike the UShort voltage groups above, so they can hold fractions
    ''' such as 27.6, while the UShort fields take only whole numbers from 0 to 65535.
    ''' </summary>
    Private Shared Load_I1 As Double = 500
    Private Shared Load_I2 As Double = 500
    Private Shared Load_I3 As Double = 500
    Private Shared Load_IN As Double = 500
    Private Shared Sensor_Temp As Double = 300
    Private Shared Sensor_Pressure As Double = 300
    Private Shared Sensor_Level As Double = 300
    Private Shared Sensor_Flexible1 As Double = 300
    Private Shared Sensor_Flexible2 As Double = 300
    Private Shared Voltage_B As Double = 27.6
    Private Shared Voltage_D As Double = 27.6
    Private Shared Version_No As Double = 1


    ''' <summary>
    ''' Runs once as the form opens. It fills the inputs, applies the display language, picks the
    ''' work mode and raises the ComCmd read and monitor flags that the Timer1 ticks and the write
    ''' buttons run alongside.
    ''' </summary>
    Private Sub frmAdjust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Values are loaded before Linguister runs and saved again in FormClosing.
        LoadXSValue()
        Linguister()
        ' Mode 5 is left unchanged, and any other mode is switched to 4.
        If WorkNum <> 5 Then
            WorkNum = 4
        End If
        ' ReadJZData is set here and cleared in FormClosing, so it stays on only while the form is
        ' open.
        ComCmd.ReadJZData = True
        ' This flag is raised together with ReadJZData, but FormClosing lowers only ReadJZData, so
        ' this one stays set after the form closes.
        ComCmd.RMonitorConfig = True
        ' The date picker is reset to the current time on every load.
        DateTimePicker1.Value = Now
        ' Prepending an empty string turns the panel height into text for debugPrint.
        debugPrint("" & FlowLayoutPanel1.Height, False)
    End Sub

    ''' <summary>
    ''' On each tick one of two whole branches runs, chosen by the two error flags and the
    ''' controller-name match: either everything is blanked and locked, or every reading is
    ''' refreshed and every button is unlocked.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' While communication has failed or the monitored controller name differs from the
        ' configured one, readings show "---" and every write button is disabled. This means no
        ' factor can be computed from stale or mismatched readings.
        If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then
            Label4.Text = "---"
            Label5.Text = "---"
            Label6.Text = "---"
            Label7.Text = "---"
            Label10.Text = "---"
            Label12.Text = "---"
            '2
            Label23.Text = "---"
            Label25.Text = "---"
            Label27.Text = "---"
            '3
            Label31.Text = "---"
            Label30.Text = "---"
            Label29.Text = "---"
            '5
            Label39.Text = "---"
            '6
            Label52.Text = "---"
            '9
            Label61.Text = "---"
            Label63.Text = "---"
            Label65.Text = "---"
            '11
            Label69.Text = "---"
            Label68.Text = "---"
            Label67.Text = "---"
            Label42.Text = "---"
            Label44.Text = "---"
            Label46.Text = "---"
            Label50.Text = "---"
            Label53.Text = "---"

            
            ' Buttons are listed in screen groups. A button added to the form must be added both
            ' here and in the Else list, or it stays writable during a fault or stays disabled
            ' once the fault clears.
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

            Button28.Enabled = False
            Button29.Enabled = False

            Button31.Enabled = False
            Button32.Enabled = False
            Button33.Enabled = False
            Button34.Enabled = False
            Button35.Enabled = False
            Button36.Enabled = False
        Else
            ' Buttons are re-enabled on each tick once the data is good again, so they follow the
            ' connection state without a separate event.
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

            Button28.Enabled = True
            Button29.Enabled = True

            Button31.Enabled = True
            Button32.Enabled = True
            Button33.Enabled = True
            Button34.Enabled = True
            Button35.Enabled = True
            Button36.Enabled = True

            'U
            Label4.Text = CUInt(RealTimeData(3))
            ' CUInt rounds to the nearest whole number with ties going to even, so 230.5 shows as
            ' 230 and 231.5 as 232. The write buttons divide by RealTimeData itself, not by this
            ' label text.
            Label5.Text = CUInt(RealTimeData(4))
            Label6.Text = CUInt(RealTimeData(5))
            ' Label7, Label10 and Label12 show RealTimeData(0) to (2), the readings that Buttons 4
            ' to 6 and slots 0 to 2 of the batch write divide by. Label4 to Label6 show (3) to
            ' (5), used by Buttons 1 to 3.
            Label7.Text = CUInt(RealTimeData(0))
            Label10.Text = CUInt(RealTimeData(1))
            Label12.Text = CUInt(RealTimeData(2))
            '2路U
            Label23.Text = CUInt(RealTimeData(23))
            ' Label23, Label25 and Label27 show RealTimeData(23) to (25), the readings that
            ' Buttons 16, 15 and 14 divide by.
            Label25.Text = CUInt(RealTimeData(24))
            Label27.Text = CUInt(RealTimeData(25))
            '3路U
            Label31.Text = CUInt(RealTimeData(20))
            ' Label31, Label30 and Label29 show RealTimeData(20) to (22). Label31's reading is the
            ' divisor for Button13.
            Label30.Text = CUInt(RealTimeData(21))
            Label29.Text = CUInt(RealTimeData(22))
            '9Uab
            Label61.Text = CUInt(RealTimeData(13))
            ' Label61, Label63 and Label65 carry the readings that Buttons 36, 35 and 34 divide
            ' by.
            Label63.Text = CUInt(RealTimeData(14))
            Label65.Text = CUInt(RealTimeData(15))
            '11
            Label69.Text = CUInt(RealTimeData(10))
            ' Label69 shows RealTimeData(10), which Button33 divides by, and Label68 and Label67
            ' follow with 11 and 12.
            Label68.Text = CUInt(RealTimeData(11))
            Label67.Text = CUInt(RealTimeData(12))

            ' These readings arrive in tenths, e.g. 2305 shows as "230.5".
            Label42.Text = Format(RealTimeData(40) / 10, "0.0")
            Label44.Text = Format(RealTimeData(41) / 10, "0.0")
            Label46.Text = Format(RealTimeData(42) / 10, "0.0")
            Label50.Text = Format(RealTimeData(43) / 10, "0.0")
            ' Index 80 is scaled like 40 to 43. The two lines below use ModuleData: index 10 in
            ' tenths with a "V" prefix, so 276 shows "V27.6", and indexes 12 to 14 as two-digit
            ' fields joined by dashes, so 5, 3 and 9 show "05-03-09".
            Label53.Text = Format(RealTimeData(80) / 10, "0.0")
            '5路
            Label39.Text = "V" & Format(ModuleData(10) / 10, "0.0")
            '6路
            Label52.Text = Format(ModuleData(12), "00") & "-" & Format(ModuleData(13), "00") & "-" & Format(ModuleData(14), "00")

        End If
    End Sub

''' <summary>
''' Computes one factor from NumericUpDown1 and the Label4 reading, then queues it. Buttons 2 to 6
''' and the group-2 and group-3 buttons further down repeat these steps, each with its own input,
''' reading, JZCSData index and command.
''' </summary>
Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' A nonzero WriteJZData means a write is still pending on JZDataBuf; replacing the buffer now
    ' would change what that write sends.
    If ComCmd.WriteJZData Then Exit Sub
    ' The live reading is the divisor below, and the calculation scales JZCSData, so it runs only
    ' with a nonzero reading and with JZCSFlag set.
    If RealTimeData(3) = 0 Or JZCSFlag = False Then
        ' If either guard fails, the click does nothing: the buffer, the pending flag and the
        ' field marks stay untouched.
        Exit Sub
    End If
    ' A single slot; the command code set below differs per button and is what tells the channels
    ' apart.
    ReDim JZDataBuf(0)
    ' New factor = entered reference × current factor ÷ live reading, so 1000 means no correction.
    ' Example: reference 230, current factor 1000 and reading 220 give about 1045, which is inside
    ' the window and accepted.
    JZDataBuf(0) = Math.Min(NumericUpDown1.Value * JZCSData(7) / RealTimeData(3), 65535)
    ' 700 to 1300 is the ±30% window around 1000; a result outside it is refused with a message
    ' and nothing is sent.
    If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
        ' The command code is 9000 plus the JZCSData index used in the calculation (9007 with
        ' JZCSData(7)); keep the two in step when adding or moving a channel.
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UA1系数
        ' Clears a mark a batch write may have left on this field after refusing it.
        Err.SetError(NumericUpDown1, "")
    Else
        ' On refusal nothing is queued and the field's Err mark is left as it was, whereas
        ' Button11 marks a refused field instead of showing a message.
        MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
    End If

End Sub

''' <summary>
''' FormClosing fires while the controls still exist, so SaveXSValue runs before the form is
''' disposed.
''' </summary>
Private Sub frmAdjust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    ' Pairs with the load handler, which switched ReadJZData on; it is cleared before the values
    ' are saved.
    ComCmd.ReadJZData = False
    SaveXSValue()
End Sub

''' <summary>
''' Works on the channel read in Label5 with NumericUpDown2, the same computation Button11 puts into
''' slot 7.
''' </summary>
Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    If ComCmd.WriteJZData Then Exit Sub
    If RealTimeData(4) = 0 Or JZCSFlag = False Then
        Exit Sub
    End If
    ReDim JZDataBuf(0)
    ' Math.Min caps the result at 65535 before the range test. For example, reference 400, factor
    ' 1000 and a reading of 1 give 400000, which is capped to 65535 and then refused.
    JZDataBuf(0) = Math.Min(NumericUpDown2.Value * JZCSData(8) / RealTimeData(4), 65535)
    ' The lower edge is inclusive. Reference 231, factor 1000 and reading 330 give exactly 700 and
    ' pass, while a reading of 331 gives about 697.9 and is refused.
    If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UB1系数
        Err.SetError(NumericUpDown2, "")
    Else
        MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))

    End If
End Sub

''' <summary>
''' Works on the channel read in Label6 with NumericUpDown3, the same computation Button11 puts into
''' slot 8.
''' </summary>
Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    If ComCmd.WriteJZData Then Exit Sub
    If RealTimeData(5) = 0 Or JZCSFlag = False Then
        Exit Sub
    End If
    ReDim JZDataBuf(0)
    JZDataBuf(0) = Math.Min(NumericUpDown3.Value * JZCSData(9) / RealTimeData(5), 65535)
    ' The upper edge is inclusive too: reference 260, factor 1000 and reading 200 give exactly
    ' 1300 and are accepted.
    If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UC1系数
        Err.SetError(NumericUpDown3, "")
    Else
        MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
    End If
End Sub

''' <summary>
''' Queues a nine-value write that reads no input and no reading, which is why only the pending
''' write and JZCSFlag are checked.
''' </summary>
Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
    If ComCmd.WriteJZData Then Exit Sub
    If JZCSFlag = False Then
        Exit Sub
    End If
    ' Same nine-slot layout as the batch write. Slots 0–2 and 6–8 get 1000, the factor that leaves
    ' a reading unchanged, and slots 3–5 get 65535.
    ReDim JZDataBuf(8)
    JZDataBuf(0) = 1000
    JZDataBuf(1) = 1000
    JZDataBuf(2) = 1000
    JZDataBuf(3) = 65535
    JZDataBuf(4) = 65535
    JZDataBuf(5) = 65535
    JZDataBuf(6) = 1000
    JZDataBuf(7) = 1000
    JZDataBuf(8) = 1000
    ' This is the same command Button4 and Button11 set. Here JZDataBuf holds nine values rather
    ' than Button4's one.
    ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UAB1系数
    ' Removes every field mark left by an earlier batch write, since all values were just
    ' replaced.
    Err.Clear()

End Sub

''' <summary>
''' Computes every input in one pass and queues all of them together. Unlike the single buttons, it
''' never stops on a zero reading or a bad result and never shows a message box; refused inputs get
''' only a field mark.
''' </summary>
Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
    If ComCmd.WriteJZData Then Exit Sub
    ' JZCSFlag is still required because every computed slot scales a JZCSData factor.
    If JZCSFlag = False Then
        Exit Sub
    End If
    ' Nine-slot write under code 9001: slot n carries the factor scaled from JZCSData(n + 1).
    ' Slots 0–2 come from NumericUpDown4–6 and slots 6–8 from NumericUpDown1–3.
    ReDim JZDataBuf(8)
    If RealTimeData(3) = 0 Then
        ' A slot with a zero reading or an out-of-range result is sent as 65535 instead of a
        ' computed factor, so the other channels still go out in the same write.
        JZDataBuf(6) = 65535
    Else
        ' Uses the same formula as Button1, written into slot 6 instead of slot 0.
        JZDataBuf(6) = Math.Min(NumericUpDown1.Value * JZCSData(7) / RealTimeData(3), 65535)
        If JZDataBuf(6) >= 700 And JZDataBuf(6) <= 1300 Then
            Err.SetError(NumericUpDown1, "")
        Else
            ' Out-of-range entries are marked on their own field instead of raising a message box,
            ' so several refused fields can show at once and the rest of the batch continues.
            Err.SetError(NumericUpDown1, Info(Parameter.info_Text.误差太大_不能写入))
            Err.SetIconAlignment(NumericUpDown1, ErrorIconAlignment.MiddleLeft)
            JZDataBuf(6) = 65535
        End If
    End If
    ' Slot 7 mirrors Button2: NumericUpDown2 times JZCSData(8), divided by RealTimeData(4).
    If RealTimeData(4) = 0 Then
        JZDataBuf(7) = 65535
    Else
        JZDataBuf(7) = Math.Min(NumericUpDown2.Value * JZCSData(8) / RealTimeData(4), 65535)
        If JZDataBuf(7) >= 700 And JZDataBuf(7) <= 1300 Then
            Err.SetError(NumericUpDown2, "")
        Else
            Err.SetError(NumericUpDown2, Info(Parameter.info_Text.误差太大_不能写入))
            Err.SetIconAlignment(NumericUpDown2, ErrorIconAlignment.MiddleLeft)
            JZDataBuf(7) = 65535
        End If
    End If
    ' Slot 8 mirrors Button3: NumericUpDown3 times JZCSData(9), divided by RealTimeData(5).
    If RealTimeData(5) = 0 Then
        JZDataBuf(8) = 65535
    Else
        JZDataBuf(8) = Math.Min(NumericUpDown3.Value * JZCSData(9) / RealTimeData(5), 65535)
        If JZDataBuf(8) >= 700 And JZDataBuf(8) <= 1300 Then
            Err.SetError(NumericUpDown3, "")
        Else
            Err.SetError(NumericUpDown3, Info(Parameter.info_Text.误差太大_不能写入))
            Err.SetIconAlignment(NumericUpDown3, ErrorIconAlignment.MiddleLeft)
            JZDataBuf(8) = 65535
        End If
    End If
    ' Slots 3–5 are never computed here and always go out as 65535.
    JZDataBuf(3) = 65535
    JZDataBuf(4) = 65535
    JZDataBuf(5) = 65535
    ' Slots 0 to 2 mirror Buttons 4 to 6 with NumericUpDown4 to 6. The order in which the slots
    ' are filled has no effect, since each slot is assigned on its own path.
    If RealTimeData(0) = 0 Then
        JZDataBuf(0) = 65535
    Else
        JZDataBuf(0) = Math.Min(NumericUpDown4.Value * JZCSData(1) / RealTimeData(0), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            Err.SetError(NumericUpDown4, "")
        Else
            Err.SetError(NumericUpDown4, Info(Parameter.info_Text.误差太大_不能写入))
            Err.SetIconAlignment(NumericUpDown4, ErrorIconAlignment.MiddleLeft)
            JZDataBuf(0) = 65535
        End If
    End If
    If RealTimeData(1) = 0 Then
        JZDataBuf(1) = 65535
    Else
        ' For example, reference 400, factor 1000 and reading 280 give about 1428.6, so
        ' NumericUpDown5 gets a mark and slot 1 goes out as 65535, while slots 0 and 2 keep their
        ' own results.
        JZDataBuf(1) = Math.Min(NumericUpDown5.Value * JZCSData(2) / RealTimeData(1), 65535)
        If JZDataBuf(1) >= 700 And JZDataBuf(1) <= 1300 Then
            Err.SetError(NumericUpDown5, "")
        Else
            Err.SetError(NumericUpDown5, Info(Parameter.info_Text.误差太大_不能写入))
            Err.SetIconAlignment(NumericUpDown5, ErrorIconAlignment.MiddleLeft)
            JZDataBuf(1) = 65535
        End If
    End If
    If RealTimeData(2) = 0 Then
        JZDataBuf(2) = 65535
    Else
        JZDataBuf(2) = Math.Min(NumericUpDown6.Value * JZCSData(3) / RealTimeData(2), 65535)
        If JZDataBuf(2) >= 700 And JZDataBuf(2) <= 1300 Then
            Err.SetError(NumericUpDown6, "")
        Else
            Err.SetError(NumericUpDown6, Info(Parameter.info_Text.误差太大_不能写入))
            Err.SetIconAlignment(NumericUpDown6, ErrorIconAlignment.MiddleLeft)
            JZDataBuf(2) = 65535
        End If
    End If
    ' WriteJZData is set last, so the write is marked pending only after all nine slots hold their
    ' values. It is set even when every slot ended up as 65535.
    ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UAB1系数
End Sub

''' <summary>
''' Works on the channel read in Label7 with NumericUpDown4 and JZCSData(1), under the same command
''' as the nine-value writes but with a one-slot buffer.
''' </summary>
Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
    If ComCmd.WriteJZData Then Exit Sub
    If RealTimeData(0) = 0 Or JZCSFlag = False Then
        Exit Sub
    End If
    ReDim JZDataBuf(0)
    JZDataBuf(0) = Math.Min(NumericUpDown4.Value * JZCSData(1) / RealTimeData(0), 65535)
    If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UAB1系数
        Err.SetError(NumericUpDown4, "")
    Else
        MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
    End If

End Sub

''' <summary>
''' Works on the Label10 reading with NumericUpDown5 and JZCSData(2), matching slot 1 of the batch
''' write.
''' </summary>
Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
    If ComCmd.WriteJZData Then Exit Sub
    If RealTimeData(1) = 0 Or JZCSFlag = False Then
        Exit Sub
    End If
    ReDim JZDataBuf(0)
    JZDataBuf(0) = Math.Min(NumericUpDown5.Value * JZCSData(2) / RealTimeData(1), 65535)
    If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UBC1系数
        Err.SetError(NumericUpDown5, "")
    Else
        MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
    End If
End Sub

''' <summary>
''' Works on the Label12 reading with NumericUpDown6 and JZCSData(3), matching slot 2 of the batch
''' write.
''' </summary>
Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
    If ComCmd.WriteJZData Then Exit Sub
    If RealTimeData(2) = 0 Or JZCSFlag = False Then
        Exit Sub
    End If
    ReDim JZDataBuf(0)
    JZDataBuf(0) = Math.Min(NumericUpDown6.Value * JZCSData(3) / RealTimeData(2), 65535)
    If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UCA1系数
        Err.SetError(NumericUpDown6, "")
    Else
        MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
    End If
End Sub

    ''' <summary>
    ''' The group-2 channels start here: NumericUpDown7 against the Label23 reading with
    ''' JZCSData(10). Buttons 15 and 14 continue with indexes 11 and 12. None of these are part of
    ''' Button11's batch.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If ComCmd.WriteJZData Then Exit Sub
        If RealTimeData(23) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        JZDataBuf(0) = Math.Min(NumericUpDown7.Value * JZCSData(10) / RealTimeData(23), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UA2系数
            Err.SetError(NumericUpDown7, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Group-3 channel: NumericUpDown19 against the Label61 reading with JZCSData(40). Buttons 35
    ''' and 34 continue with 41 and 42.
    ''' </summary>
    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        If ComCmd.WriteJZData Then Exit Sub
        If RealTimeData(13) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        JZDataBuf(0) = Math.Min(NumericUpDown19.Value * JZCSData(40) / RealTimeData(13), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UA3系数
            Err.SetError(NumericUpDown19, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Uses NumericUpDown12 against the Label25 reading with JZCSData(11).
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If ComCmd.WriteJZData Then Exit Sub
        If RealTimeData(24) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        JZDataBuf(0) = Math.Min(NumericUpDown12.Value * JZCSData(11) / RealTimeData(24), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UB2系数
            Err.SetError(NumericUpDown12, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Uses NumericUpDown24 against the Label63 reading with JZCSData(41).
    ''' </summary>
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        If ComCmd.WriteJZData Then Exit Sub
        If RealTimeData(14) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        JZDataBuf(0) = Math.Min(NumericUpDown24.Value * JZCSData(41) / RealTimeData(14), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UB3系数
            Err.SetError(NumericUpDown24, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Uses NumericUpDown11 against the Label27 reading with JZCSData(12).
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If ComCmd.WriteJZData Then Exit Sub
        If RealTimeData(25) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        JZDataBuf(0) = Math.Min(NumericUpDown11.Value * JZCSData(12) / RealTimeData(25), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UC2系数
            Err.SetError(NumericUpDown11, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub
    ''' <summary>
    ''' Uses NumericUpDown23 against the Label65 reading with JZCSData(42).
    ''' </summary>
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        If ComCmd.WriteJZData Then Exit Sub
        If RealTimeData(15) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        JZDataBuf(0) = Math.Min(NumericUpDown23.Value * JZCSData(42) / RealTimeData(15), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UC3系数
            Err.SetError(NumericUpDown23, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

''' <summary>
''' Uses NumericUpDown10 against the Label31 reading. It takes JZCSData(4), the index right after
''' the 1 to 3 that Buttons 4 to 6 use.
''' </summary>
Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
    If ComCmd.WriteJZData Then Exit Sub
    If RealTimeData(20) = 0 Or JZCSFlag = False Then
        Exit Sub
    End If
    ReDim JZDataBuf(0)
    JZDataBuf(0) = Math.Min(NumericUpDown10.Value * JZCSData(4) / RealTimeData(20), 65535)
    If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UAB2系数
        Err.SetError(NumericUpDown10, "")
    Else
        MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
    End If
End Sub

    ''' <summary>
    ''' Uses NumericUpDown22 against the Label69 reading with JZCSData(37).
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If ComCmd.WriteJZData Then Exit Sub
        If RealTimeData(10) = 0 Or JZCSFlag = False Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        JZDataBuf(0) = Math.Min(NumericUpDown22.Value * JZCSData(37) / RealTimeData(10), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UAB3系数
            Err.SetError(NumericUpDown22, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

End Class
