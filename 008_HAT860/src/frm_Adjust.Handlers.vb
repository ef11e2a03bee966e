Imports NorleNix
Imports NorleNix.Common

''' <summary>
''' 数据校准：实时值与参考值算出新系数（参考值 × 当前系数 ÷ 实时值，1000 为不修正），
''' 在 700–1300 之内才写入（WriteJZData = 9000 + 系数序号，由工作循环第 6 步写入）。
''' S1：线电压 实时数据 0-2 / 系数 1-3，相电压 实时数据 3-5 / 系数 7-9；
''' S2：线电压 实时数据 20-22 / 系数 4-6，相电压 实时数据 23-25 / 系数 10-12。
''' </summary>
Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitXSValue runs only when Version_No is 0, and LoadXSValue runs after it. The two ComCmd
    ''' flags set here stay on until FormClosing clears them, and the date picker starts at the
    ''' current time.
    ''' </summary>
    Private Sub frm_Adjust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '首次打开时使用默认参考值
        If Version_No = 0 Then InitXSValue()
        LoadXSValue()
        ComCmd.ReadJZData = True
        ComCmd.RMonitorConfig = True
        DateTimePicker1.Value = Now
    End Sub

    ''' <summary>
    ''' Clears the two flags that Load set before SaveXSValue runs, so they are already off even if
    ''' saving throws.
    ''' </summary>
    Private Sub frm_Adjust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ComCmd.ReadJZData = False
        ComCmd.RMonitorConfig = False
        SaveXSValue()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Readings and write buttons are live only when there is no communication or data error
        ' and the monitored controller name equals the configured one. Otherwise all 18 buttons
        ' are disabled and every reading shows ---, so no coefficient can be written from those
        ' readings.
        Dim ok As Boolean = Not (ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName)
        For Each b As Button In New Button() {ButtonUAB1, ButtonUBC1, ButtonUCA1, ButtonUA1, ButtonUB1, ButtonUC1, ButtonUAB2, ButtonUBC2, ButtonUCA2, ButtonUA2, ButtonUB2, ButtonUC2, ButtonU1All, ButtonU2All, ButtonU1Default, ButtonU2Default, Button25, Button26}
            b.Enabled = ok
        Next
        If Not ok Then
            LabelAB1.Text = "---"
            LabelBC1.Text = "---"
            LabelCA1.Text = "---"
            LabelUA1.Text = "---"
            LabelUB1.Text = "---"
            LabelUC1.Text = "---"
            LabelAB2.Text = "---"
            LabelBC2.Text = "---"
            LabelCA2.Text = "---"
            LabelA2.Text = "---"
            LabelB2.Text = "---"
            LabelC2.Text = "---"
            LabelI1A.Text = "---"
            LabelI1B.Text = "---"
            LabelI1C.Text = "---"
            LabelI1N.Text = "---"
            Label39.Text = "---"
            Label52.Text = "---"
        Else
            ' Voltages are shown as whole numbers through CUInt, which rounds rather than
            ' truncates. Currents are held in tenths, so RealTimeData(40) = 1234 shows as 123.4.
            LabelAB1.Text = CUInt(RealTimeData(0))
            LabelBC1.Text = CUInt(RealTimeData(1))
            LabelCA1.Text = CUInt(RealTimeData(2))
            LabelUA1.Text = CUInt(RealTimeData(3))
            LabelUB1.Text = CUInt(RealTimeData(4))
            LabelUC1.Text = CUInt(RealTimeData(5))
            LabelAB2.Text = CUInt(RealTimeData(20))
            LabelBC2.Text = CUInt(RealTimeData(21))
            LabelCA2.Text = CUInt(RealTimeData(22))
            LabelA2.Text = CUInt(RealTimeData(23))
            LabelB2.Text = CUInt(RealTimeData(24))
            LabelC2.Text = CUInt(RealTimeData(25))
            LabelI1A.Text = Format(RealTimeData(40) / 10, "0.0")
            LabelI1B.Text = Format(RealTimeData(41) / 10, "0.0")
            LabelI1C.Text = Format(RealTimeData(42) / 10, "0.0")
            LabelI1N.Text = Format(RealTimeData(43) / 10, "0.0")
            ' ModuleData(10) is also in tenths (12 shows as V1.2). ModuleData 12 to 14 are printed
            ' as two-digit fields joined by dashes, so 5, 3 and 9 show as 05-03-09.
            Label39.Text = "V" & Format(ModuleData(10) / 10, "0.0")
            Label52.Text = Format(ModuleData(12), "00") & "-" & Format(ModuleData(13), "00") & "-" & Format(ModuleData(14), "00")
        End If
    End Sub

    ''' <summary>
    ''' 新系数；实时值为 0 或超出 700–1300 时为 65535（不写）
    ''' </summary>
    Private Function NewFactor(ByVal num As NumericUpDown, ByVal live As Integer, ByVal jz As Integer) As Long
        ' A zero reading returns the do-not-write value 65535 before the division and leaves the
        ' error icon unchanged. Otherwise: reference 230, coefficient 1000 and reading 220 give
        ' 1045.45, rounded to 1045 and accepted. Reading 100 with reference 230 gives 2300, which
        ' is out of range, so the input is marked and 65535 is returned.
        If RealTimeData(live) = 0 Then Return 65535
        Dim v As Long = num.Value * JZCSData(jz) / RealTimeData(live)
        If v >= 700 And v <= 1300 Then
            Err.SetError(num, "")
            Return v
        End If
        Err.SetError(num, Info(ParaSet_860.info_Text.误差太大_不能写入))
        Err.SetIconAlignment(num, ErrorIconAlignment.MiddleLeft)
        Return 65535
    End Function

    ''' <summary>单个系数</summary>
    Private Sub WriteOne(ByVal num As NumericUpDown, ByVal live As Integer, ByVal jz As Integer)
        ' Only one coefficient write can be pending: the click is ignored while WriteJZData is
        ' non-zero, and also when JZCSFlag is off or the reading is 0.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If RealTimeData(live) = 0 Or JZCSFlag = False Then Exit Sub
        Dim v As Long = NewFactor(num, live, jz)
        If v = 65535 Then
            MsgBox(Info(ParaSet_860.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_860.info_Text.提示))
            Exit Sub
        End If
        ' The one-element buffer is filled before WriteJZData is set, so the value is in place
        ' when the write is flagged. For example, ButtonUA1 passes coefficient 7, which gives
        ' 9007.
        ReDim JZDataBuf(0)
        JZDataBuf(0) = v
        ComCmd.WriteJZData = 9000 + jz
    End Sub

    ''' <summary>
    ''' 一组 9 个系数（线电压 3 个、另一路 3 个不写、相电压 3 个），从 9000 + first 起写入
    ''' </summary>
    Private Sub WriteGroup(ByVal first As Integer, ByVal ParamArray slots() As Long)
        ' Same guards as WriteOne. slots must hold at least nine values, and any extra values are
        ' ignored. 65535 in a slot marks a coefficient that is not written, whether passed
        ' directly or returned by NewFactor, so the rest of the group is still written.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If JZCSFlag = False Then Exit Sub
        ReDim JZDataBuf(8)
        For k = 0 To 8
            JZDataBuf(k) = slots(k)
        Next
        ' first = 1 covers 9001–9009 and first = 4 covers 9004–9012. Slots 4–6 are therefore
        ' coefficients 4–6 for S1 and 7–9 for S2, which are the other path's coefficients.
        ComCmd.WriteJZData = 9000 + first
    End Sub

    Private Sub ButtonUAB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUAB1.Click
        WriteOne(NumericUpDownUAB1, 0, 1)
    End Sub
    Private Sub ButtonUBC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUBC1.Click
        WriteOne(NumericUpDownUBC1, 1, 2)
    End Sub
    Private Sub ButtonUCA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUCA1.Click
        WriteOne(NumericUpDownUCA1, 2, 3)
    End Sub
    Private Sub ButtonUA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUA1.Click
        WriteOne(NumericUpDownUA1, 3, 7)
    End Sub
    Private Sub ButtonUB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUB1.Click
        WriteOne(NumericUpDownUB1, 4, 8)
    End Sub
    Private Sub ButtonUC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUC1.Click
        WriteOne(NumericUpDownUC1, 5, 9)
    End Sub
    Private Sub ButtonUAB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUAB2.Click
        WriteOne(NumericUpDownUAB2, 20, 4)
    End Sub
    Private Sub ButtonUBC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUBC2.Click
        WriteOne(NumericUpDownUBC2, 21, 5)
    End Sub
    Private Sub ButtonUCA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUCA2.Click
        WriteOne(NumericUpDownUCA2, 22, 6)
    End Sub
    Private Sub ButtonUA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUA2.Click
        WriteOne(NumericUpDownUA2, 23, 10)
    End Sub
    Private Sub ButtonUB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUB2.Click
        WriteOne(NumericUpDownUB2, 24, 11)
    End Sub
    Private Sub ButtonUC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUC2.Click
        WriteOne(NumericUpDownUC2, 25, 12)
    End Sub

    '一键设置 S1（9001-9009，9004-9006 不写）
    Private Sub ButtonU1All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU1All.Click
        ' The guard is repeated before the NewFactor calls so that a blocked click sets no error
        ' icons, here and in ButtonU2All. Unlike WriteOne, an out-of-range value shows no message
        ' box, only the icon on its input.
        If ComCmd.WriteJZData <> 0 Or JZCSFlag = False Then Exit Sub
        WriteGroup(1, NewFactor(NumericUpDownUAB1, 0, 1), NewFactor(NumericUpDownUBC1, 1, 2), NewFactor(NumericUpDownUCA1, 2, 3),
                   65535, 65535, 65535,
                   NewFactor(NumericUpDownUA1, 3, 7), NewFactor(NumericUpDownUB1, 4, 8), NewFactor(NumericUpDownUC1, 5, 9))
    End Sub

    '一键设置 S2（9004-9012，9007-9009 不写）
    Private Sub ButtonU2All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU2All.Click
        If ComCmd.WriteJZData <> 0 Or JZCSFlag = False Then Exit Sub
        WriteGroup(4, NewFactor(NumericUpDownUAB2, 20, 4), NewFactor(NumericUpDownUBC2, 21, 5), NewFactor(NumericUpDownUCA2, 22, 6),
                   65535, 65535, 65535,
                   NewFactor(NumericUpDownUA2, 23, 10), NewFactor(NumericUpDownUB2, 24, 11), NewFactor(NumericUpDownUC2, 25, 12))
    End Sub

    '恢复默认：系数写回 1000
    Private Sub ButtonU1Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU1Default.Click
        ' 1000 is the no-correction coefficient. Err.Clear runs whether or not WriteGroup actually
        ' queued the write.
        WriteGroup(1, 1000, 1000, 1000, 65535, 65535, 65535, 1000, 1000, 1000)
        Err.Clear()
    End Sub

    Private Sub ButtonU2Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU2Default.Click
        WriteGroup(4, 1000, 1000, 1000, 65535, 65535, 65535, 1000, 1000, 1000)
        Err.Clear()
    End Sub
End Class
