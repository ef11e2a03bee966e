Imports NorleNix.Common

''' <summary>
''' 数据校准：电压校准。新系数 = 输入的实测值 × 当前系数 ÷ 实时读数，700-1300 之内写入，
''' 否则提示误差太大。系数在 Addr_Adjust_9000 起（UAB1…UCA1 为 1-3，UAB2…UCA2 为 4-6，
''' UA1…UC1 为 7-9，UA2…UC2 为 10-12），实时读数在监控区（UAB1…UC1 为 0-5，UAB2…UC2 为 20-25）。
''' </summary>
Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each row holds the channel's button, its input for the measured value, its live label, an
    ''' index into RealTimeData, and the factor's offset (1 to 12) used both in JZCSData and after
    ''' Addr_Adjust_9000. Rows are not sorted by offset (source 2 line voltages, 4 to 6, come before
    ''' phase voltages, 7 to 9), so callers search by column rather than by position. A new array is
    ''' built on every call.
    ''' </summary>
    Private Function Channels() As Object()()
        Return New Object()() {
            New Object() {ButtonUAB1, NumericUpDownUAB1, LabelAB1, 0, 1},
            New Object() {ButtonUBC1, NumericUpDownUBC1, LabelBC1, 1, 2},
            New Object() {ButtonUCA1, NumericUpDownUCA1, LabelCA1, 2, 3},
            New Object() {ButtonUAB2, NumericUpDownUAB2, LabelAB2, 20, 4},
            New Object() {ButtonUBC2, NumericUpDownUBC2, LabelBC2, 21, 5},
            New Object() {ButtonUCA2, NumericUpDownUCA2, LabelCA2, 22, 6},
            New Object() {ButtonUA1, NumericUpDownUA1, LabelUA1, 3, 7},
            New Object() {ButtonUB1, NumericUpDownUB1, LabelUB1, 4, 8},
            New Object() {ButtonUC1, NumericUpDownUC1, LabelUC1, 5, 9},
            New Object() {ButtonUA2, NumericUpDownUA2, LabelA2, 23, 10},
            New Object() {ButtonUB2, NumericUpDownUB2, LabelB2, 24, 11},
            New Object() {ButtonUC2, NumericUpDownUC2, LabelC2, 25, 12}}
    End Function

    ''' <summary>
    ''' Version_No is 0 only until InitXSValue first sets it to 1, so defaults are filled on the
    ''' first open and later opens show what SaveXSValue kept. WorkNum is forced to 4 unless it is
    ''' already 5, and the read flags are set before the timer starts so the first tick has data
    ''' coming.
    ''' </summary>
    Private Sub frm_Adjust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Version_No = 0 Then InitXSValue()
        LoadXSValue()
        If WorkNum <> 5 Then
            WorkNum = 4
        End If
        ComCmd.ReadJZData = True
        ComCmd.RMonitorConfig = True
        DateTimePicker1.Value = Now
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Stops requesting calibration data and copies the inputs into the shared fields for the next
    ''' open.
    ''' </summary>
    Private Sub frm_Adjust_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.ReadJZData = False
        SaveXSValue()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Live values count only when neither error flag is set and the monitored controller's
        ' name matches the configured one. Otherwise every label shows "---" and every button is
        ' disabled, whatever JZCSFlag holds.
        Dim ok As Boolean = Not (ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName)
        For Each ch In Channels()
            ' Column 3 picks the live reading, so the ButtonUAB2 row shows RealTimeData(20).
            CType(ch(2), Label).Text = IIf(ok, CStr(RealTimeData(ch(3))), "---")
            CType(ch(0), Button).Enabled = ok And JZCSFlag
        Next
        ButtonU1All.Enabled = ok And JZCSFlag
        ButtonU2All.Enabled = ok And JZCSFlag
        ButtonU1Default.Enabled = ok And JZCSFlag
        ButtonU2Default.Enabled = ok And JZCSFlag
    End Sub

    ''' <summary>
    ''' 新系数；读数为 0 或超出 700-1300 时为 65535（不写）
    ''' </summary>
    Private Function NewFactor(ByVal ch As Object()) As UInt16
        ' The factor scales as measured × current ÷ reading. With a measured 230, factor 1000 and
        ' reading 220, 230000 / 220 = 1045.45, and CLng gives 1045, which lies in the band. A
        ' measured 400 gives 1818 and returns 65535. A zero reading returns before the division.
        Dim reading As UInt16 = RealTimeData(ch(3))
        If reading = 0 Then Return 65535
        Dim v As Long = CLng(CType(ch(1), NumericUpDown).Value * JZCSData(ch(4)) / reading)
        If v >= 700 And v <= 1300 Then Return CUShort(v)
        Return 65535
    End Function

    '单项校准
    Private Sub ButtonU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUAB1.Click, ButtonUBC1.Click, ButtonUCA1.Click, ButtonUAB2.Click, ButtonUBC2.Click, ButtonUCA2.Click, ButtonUA1.Click, ButtonUB1.Click, ButtonUC1.Click, ButtonUA2.Click, ButtonUB2.Click, ButtonUC2.Click
        ' Only one calibration write may be pending. Any nonzero value means the loop has not yet
        ' sent the last one.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        Dim ch = Channels().First(Function(c) c(0) Is sender)
        ' No message here: a zero reading or no calibration permission just ends the click.
        If RealTimeData(ch(3)) = 0 Or JZCSFlag = False Then Exit Sub
        Dim f As UInt16 = NewFactor(ch)
        If f <> 65535 Then
            ' One word goes in the buffer, and the address is set last. The UA1 row (offset 7)
            ' queues 9007 in the tests.
            ReDim JZDataBuf(0)
            JZDataBuf(0) = f
            ComCmd.WriteJZData = Addr_Adjust_9000 + ch(4)
            Err.SetError(ch(1), "")
        Else
            ' A refused factor queues nothing and only shows the message.
            MsgBox(Common_881.Info(ParaSet_881.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_881.Info(ParaSet_881.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' 一组九个系数：线电压三项、另一路线电压三项（65535 不写）、相电压三项
    ''' </summary>
    Private Sub WriteGroup(ByVal firstAdjust As Integer, ByVal useDefault As Boolean)
        ' Slot k is written at firstAdjust + k. With 1, slots 0-2 are UAB1…UCA1, 3-5 (source 2
        ' line) stay 65535, and 6-8 are UA1…UC1. With 4, slots 0-2 are source 2 line, 3-5 (source
        ' 1 phase) stay 65535, and 6-8 are UA2…UC2.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If JZCSFlag = False Then Exit Sub
        ReDim JZDataBuf(8)
        For k = 0 To 8
            JZDataBuf(k) = 65535
            If k >= 3 And k <= 5 Then Continue For
            Dim ch = Channels().First(Function(c) CInt(c(4)) = firstAdjust + k)
            If useDefault Then
                JZDataBuf(k) = 1000
            Else
                JZDataBuf(k) = NewFactor(ch)
                ' A refused channel is marked on its input but keeps 65535 in its slot. The block
                ' is still queued for the other slots.
                If JZDataBuf(k) = 65535 Then
                    Err.SetError(ch(1), Common_881.Info(ParaSet_881.info_Text.误差太大_不能写入))
                Else
                    Err.SetError(ch(1), "")
                End If
            End If
        Next
        ' Defaults of 1000 need no per-input message, so all marks are removed.
        If useDefault Then Err.Clear()
        ComCmd.WriteJZData = Addr_Adjust_9000 + firstAdjust
    End Sub

    ''' <summary>
    ''' ButtonU1All and ButtonU1Default start at offset 1, and the two U2 buttons start at offset 4.
    ''' </summary>
    Private Sub ButtonU1All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU1All.Click
        WriteGroup(1, False)
    End Sub

    Private Sub ButtonU2All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU2All.Click
        WriteGroup(4, False)
    End Sub

    Private Sub ButtonU1Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU1Default.Click
        WriteGroup(1, True)
    End Sub

    Private Sub ButtonU2Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU2Default.Click
        WriteGroup(4, True)
    End Sub
End Class
