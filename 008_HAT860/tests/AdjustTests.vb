Imports System.Windows.Forms

Public Class AdjustTests
    Public Sub New()
        Ui.Setup()
    End Sub

    ''' <summary>
    ''' Opens the form with Show so that its load code runs before the test touches any control.
    ''' JZCSFlag is set on the shared Common module only after Show, so it is in place for every
    ''' later click and tick.
    ''' </summary>
    Private Function OpenAdjust() As frm_Adjust
        Dim f As New frm_Adjust
        f.Show()
        Common.JZCSFlag = True
        Return f
    End Function

    <Fact>
    Public Sub CalibrationFactor_WithinRange_IsWrittenByTheLoop()
        Using peer As New LinkPeer
            Dim f = OpenAdjust()
            ' The measured value is 200 in RealTimeData(3) and the old factor is 1000 in
            ' JZCSData(7). With a reference of 220, the expected new factor is 1000 × 220 / 200 =
            ' 1100, written to 9007 by a function 6 (write single register) request.
            RealTimeData(3) = 200
            JZCSData(7) = 1000
            Ui.Find(Of NumericUpDown)(f, "NumericUpDownUA1").Value = 220
            Ui.Click(Ui.Find(Of Button)(f, "ButtonUA1"))
            ' The click only queues the write. WriteJZData holds the target address until
            ' Main_Cycle sends it and sets it back to 0.
            Assert.Equal(9007UI, Common.ComCmd.WriteJZData)
            Ui.Model.Main_Cycle()
            Assert.Contains(Tuple.Create(9007, 1100), Ui.Frames(peer, 6))
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CalibrationFactor_OutOfRange_IsRefusedAndNotWritten()
        Using peer As New LinkPeer
            Dim f = OpenAdjust()
            For i = 0 To 5
                RealTimeData(i) = 200
            Next
            For Each k In {1, 2, 3, 7, 8, 9}
                JZCSData(k) = 1000
            Next
            ' Each reference is taken over a measured 200 and an old factor of 1000. That gives
            ' UAB1 2000, UBC1 and UCA1 1000, UA1 1050, and UB1 and UC1 1000, so only UAB1 is out
            ' of range.
            Ui.Find(Of NumericUpDown)(f, "NumericUpDownUAB1").Value = 400   '系数 2000，超出 1300
            Ui.Find(Of NumericUpDown)(f, "NumericUpDownUBC1").Value = 200
            Ui.Find(Of NumericUpDown)(f, "NumericUpDownUCA1").Value = 200
            Ui.Find(Of NumericUpDown)(f, "NumericUpDownUA1").Value = 210
            Ui.Find(Of NumericUpDown)(f, "NumericUpDownUB1").Value = 200
            Ui.Find(Of NumericUpDown)(f, "NumericUpDownUC1").Value = 200
            Ui.Click(Ui.Find(Of Button)(f, "ButtonU1All"))
            ' The queue still starts at the first address. JZDataBuf(0) holds 65535 for the
            ' refused factor and the error provider marks its control, so the loop skips 9001
            ' while 9002 and 9007 still go out.
            Assert.Equal(9001UI, Common.ComCmd.WriteJZData)
            Assert.Equal(65535L, JZDataBuf(0))
            Assert.NotEqual("", f.Err.GetError(Ui.Find(Of NumericUpDown)(f, "NumericUpDownUAB1")))
            Ui.Model.Main_Cycle()
            Dim writes = Ui.Frames(peer, 6)
            Assert.DoesNotContain(writes, Function(w) w.Item1 = 9001 Or (w.Item1 >= 9004 And w.Item1 <= 9006))
            Assert.Contains(Tuple.Create(9002, 1000), writes)
            Assert.Contains(Tuple.Create(9007, 1050), writes)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Calibration_LinkError_ShowsNoValuesAndLocksButtons()
        Dim f = OpenAdjust()
        Common.Com_Err = True
        ' Timer1_Tick is private, so reflection calls it directly instead of waiting for the
        ' form's timer.
        Dim tick = f.GetType().GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        tick.Invoke(f, {f, EventArgs.Empty})
        Assert.Equal("---", Ui.Find(Of Label)(f, "LabelUA1").Text)
        Assert.False(Ui.Find(Of Button)(f, "ButtonUA1").Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub RestoreDefaultReferences_PhaseOneIs220()
        Dim f = OpenAdjust()
        ' UA1 is moved off its default first, so reading 220 afterwards proves that Button50 reset
        ' it. The values 220 and 380 are what InitXSValue sets before LoadXSValue copies them into
        ' the controls.
        Ui.Find(Of NumericUpDown)(f, "NumericUpDownUA1").Value = 5
        Ui.Click(Ui.Find(Of Button)(f, "Button50"))
        Assert.Equal(220D, Ui.Find(Of NumericUpDown)(f, "NumericUpDownUA1").Value)
        Assert.Equal(380D, Ui.Find(Of NumericUpDown)(f, "NumericUpDownUAB1").Value)
        f.Close()
    End Sub

    <Fact>
    Public Sub ConfirmDialog_AnswerIsSentAsRemoteCommand()
        ' Each answer is checked on a fresh dialog. OK queues remote command 27 and sets WorkNum
        ' to 8, so the next Main_Cycle runs step 9, the same step the loop tests drive with
        ' RunStep(9). No queues 28.
        Using c As New frmConfirm
            c.Show()
            Ui.Click(c.OKButton)
            Assert.Equal(27UI, Common.ComCmd.RemoteControl)
            Assert.Equal(8, Common.WorkNum)
        End Using
        Using c As New frmConfirm
            c.Show()
            Ui.Click(c.NoButton)
            Assert.Equal(28UI, Common.ComCmd.RemoteControl)
        End Using
    End Sub
End Class
