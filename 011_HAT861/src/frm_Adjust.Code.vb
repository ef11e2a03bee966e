Imports NorleNix
Imports NorleNix.Common

Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form works on shared state: the shared fields in its other part, the ComCmd request
    ''' flags and the RealTimeData, JZCSData and JZDataBuf arrays that the work loop reads and
    ''' fills.
    ''' </summary>
    Private Sub frm_Adjust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 校准值保存在共享字段中，第一次打开时取默认值
        If Version_No = 0 Then InitXSValue()
        ' Copies the shared fields into the controls, so the values saved when the form last
        ' closed come back.
        LoadXSValue()
        ' Leaves WorkNum at 5 if it is already there and otherwise sets it to 4, which changes the
        ' step the work loop runs next.
        If WorkNum <> 5 Then
            WorkNum = 4
        End If
        ' ReadJZData is cleared again in FormClosing; RMonitorConfig is not cleared here.
        ComCmd.ReadJZData = True
        ComCmd.RMonitorConfig = True
        ' Button26 sends the year, month and day of this picker, so it starts on today's date.
        DateTimePicker1.Value = Now
    End Sub

    Private Sub frm_Adjust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ComCmd.ReadJZData = False
        ' Saving to the shared fields after the flag is cleared lets the next frm_Adjust instance
        ' reload the entered targets.
        SaveXSValue()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' values and words are parallel: label i shows RealTimeData(words(i)). The word numbers
        ' match the ones the single-item buttons pass, for example LabelUA1 and ButtonUA1 both use
        ' word 3.
        Dim values() As Label = {LabelUA1, LabelUB1, LabelUC1, LabelAB1, LabelBC1, LabelCA1, LabelA2, LabelB2, LabelC2, LabelAB2, LabelBC2, LabelCA2}
        Dim words() As Integer = {3, 4, 5, 0, 1, 2, 23, 24, 25, 20, 21, 22}
        ' Live values and the write buttons need three things: no data error, no port error, and a
        ' monitored controller name equal to the configured one.
        Dim ok As Boolean = Not (ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName)
        For Each b In New Button() {ButtonUA1, ButtonUB1, ButtonUC1, ButtonUAB1, ButtonUBC1, ButtonUCA1, ButtonU1All, ButtonU1Default,
                                    ButtonUA2, ButtonUB2, ButtonUC2, ButtonUAB2, ButtonUBC2, ButtonUCA2, ButtonU2All, ButtonU2Default, Button26}
            b.Enabled = ok
        Next
        For i = 0 To values.Length - 1
            ' The raw word is shown as an unsigned integer, and "---" is shown whenever ok is
            ' False.
            values(i).Text = If(ok, CStr(CUInt(RealTimeData(words(i)))), "---")
        Next
    End Sub

    ''' <summary>
    ''' 新系数 = 输入的实际值 × 当前系数(JZCSData) ÷ 实时读数，1000 为不修正；
    ''' 700~1300 之外的结果不写入。读数为0或尚未读到当前系数时返回 65535（不写该项）
    ''' </summary>
    Private Function Factor(ByVal target As NumericUpDown, ByVal csIndex As Integer, ByVal reading As UInt16) As Long
        ' A zero reading would divide by zero, and without JZCSFlag the current factor is not
        ' known. Both cases give the sentinel without marking the control.
        If reading = 0 Or JZCSFlag = False Then Return 65535
        ' Example: factor 1000, reading 220 and target 230 give 230000 / 220 = 1045.45, and CLng
        ' rounds that to 1045. A target of 400 gives 1818, which is refused.
        Dim v As Long = CLng(target.Value * JZCSData(csIndex) / reading)
        If v >= 700 And v <= 1300 Then
            ' Clears any mark left on this control by an earlier refused value.
            Err.SetError(target, "")
            Return v
        End If
        Err.SetError(target, Info(ParaSet_861.info_Text.误差太大_不能写入))
        Return 65535
    End Function

    ''' <summary>
    ''' 单项校准：系数写入 9000 + csIndex
    ''' </summary>
    Private Sub WriteOne(ByVal target As NumericUpDown, ByVal csIndex As Integer, ByVal word As Integer)
        ' A nonzero WriteJZData means a write is still waiting for the work loop, so a second
        ' click is ignored until the loop sets it back to 0.
        If ComCmd.WriteJZData Then Exit Sub
        ' Repeats Factor's guard so that this case exits silently, without the message box below.
        If RealTimeData(word) = 0 Or JZCSFlag = False Then Exit Sub
        Dim v As Long = Factor(target, csIndex, RealTimeData(word))
        If v = 65535 Then
            MsgBox(Info(ParaSet_861.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_861.info_Text.提示))
            Exit Sub
        End If
        ' The buffer must be complete before WriteJZData is assigned, because the nonzero address
        ' is what hands the request to the loop.
        ReDim JZDataBuf(0)
        JZDataBuf(0) = v
        ' For ButtonUA1, csIndex 7 gives address 9007.
        ComCmd.WriteJZData = CUInt(Addr_Adjust_9000 + csIndex)
    End Sub

    ''' <summary>
    ''' 一键设置 / 恢复默认：从 9000 + first 起九项，0-2 为线电压，6-8 为相电压，3-5 为 65535（不写）
    ''' </summary>
    Private Sub WriteGroup(ByVal first As Integer, ByVal lineLine() As NumericUpDown, ByVal lineWords() As Integer,
                           ByVal phase() As NumericUpDown, ByVal phaseFirst As Integer, ByVal phaseWords() As Integer, ByVal toDefault As Boolean)
        ' A refused item does not cancel a group write. Factor leaves 65535 in that slot and marks
        ' its control, and no message box is shown.
        If ComCmd.WriteJZData Then Exit Sub
        If JZCSFlag = False Then Exit Sub
        ' The nine slots cover addresses first..first+8. With first = 1, slots 0-2 go to 9001-9003
        ' and slots 6-8 to 9007-9009. Slots 3-5 would reach the other group's line factors at
        ' 9004-9006, so they carry the 65535 skip value.
        ReDim JZDataBuf(8)
        For k = 0 To 2
            ' The If operator evaluates only the chosen branch, so the default buttons can pass
            ' Nothing for the arrays.
            JZDataBuf(k) = If(toDefault, 1000, Factor(lineLine(k), first + k, RealTimeData(lineWords(k))))
            JZDataBuf(3 + k) = 65535
            JZDataBuf(6 + k) = If(toDefault, 1000, Factor(phase(k), phaseFirst + k, RealTimeData(phaseWords(k))))
        Next
        ' The defaults bypass Factor, so marks left by earlier refused values are removed here.
        If toDefault Then Err.Clear()
        ComCmd.WriteJZData = CUInt(Addr_Adjust_9000 + first)
    End Sub

    Private Sub ButtonUA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUA1.Click
        ' The factor goes to index 7 of JZCSData, and word 3 is the live reading of the same
        ' quantity.
        WriteOne(NumericUpDownUA1, 7, 3)
    End Sub

    Private Sub ButtonUB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUB1.Click
        WriteOne(NumericUpDownUB1, 8, 4)
    End Sub

    Private Sub ButtonUC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUC1.Click
        WriteOne(NumericUpDownUC1, 9, 5)
    End Sub

    Private Sub ButtonUAB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUAB1.Click
        WriteOne(NumericUpDownUAB1, 1, 0)
    End Sub

    Private Sub ButtonUBC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUBC1.Click
        WriteOne(NumericUpDownUBC1, 2, 1)
    End Sub

    Private Sub ButtonUCA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUCA1.Click
        WriteOne(NumericUpDownUCA1, 3, 2)
    End Sub

    Private Sub ButtonUA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUA2.Click
        WriteOne(NumericUpDownUA2, 10, 23)
    End Sub

    Private Sub ButtonUB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUB2.Click
        WriteOne(NumericUpDownUB2, 11, 24)
    End Sub

    Private Sub ButtonUC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUC2.Click
        WriteOne(NumericUpDownUC2, 12, 25)
    End Sub

    Private Sub ButtonUAB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUAB2.Click
        WriteOne(NumericUpDownUAB2, 4, 20)
    End Sub

    Private Sub ButtonUBC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUBC2.Click
        WriteOne(NumericUpDownUBC2, 5, 21)
    End Sub

    Private Sub ButtonUCA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUCA2.Click
        WriteOne(NumericUpDownUCA2, 6, 22)
    End Sub

    Private Sub ButtonU1All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU1All.Click
        ' Group 1 covers line factors 1-3 (readings at words 0-2) and phase factors 7-9 (readings
        ' at words 3-5).
        WriteGroup(1, {NumericUpDownUAB1, NumericUpDownUBC1, NumericUpDownUCA1}, {0, 1, 2}, {NumericUpDownUA1, NumericUpDownUB1, NumericUpDownUC1}, 7, {3, 4, 5}, False)
    End Sub

    Private Sub ButtonU2All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU2All.Click
        ' Group 2 covers line factors 4-6 (words 20-22) and phase factors 10-12 (words 23-25).
        WriteGroup(4, {NumericUpDownUAB2, NumericUpDownUBC2, NumericUpDownUCA2}, {20, 21, 22}, {NumericUpDownUA2, NumericUpDownUB2, NumericUpDownUC2}, 10, {23, 24, 25}, False)
    End Sub

    Private Sub ButtonU1Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU1Default.Click
        ' Writes 1000, the "no correction" factor, to 9001-9003 and 9007-9009.
        WriteGroup(1, Nothing, Nothing, Nothing, 7, Nothing, True)
    End Sub

    Private Sub ButtonU2Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU2Default.Click
        ' The same for group 2: 9004-9006 and 9010-9012.
        WriteGroup(4, Nothing, Nothing, Nothing, 10, Nothing, True)
    End Sub
End Class
