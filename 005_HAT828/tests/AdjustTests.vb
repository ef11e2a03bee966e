Imports System.Windows.Forms

Public Class AdjustTests
    Public Sub New()
        Ui.Setup()
    End Sub

    ''' <summary>
    ''' Sets all 32 calibration registers from 9000 to 1000 so that every factor reads 1000, then
    ''' opens the form under the MDI parent. It runs loop step 5 to fill JZCSData and pumps three
    ''' timer ticks so the labels show the live values.
    ''' </summary>
    Private Shared Function OpenAdjust(ByVal peer As LinkPeer) As frm_Adjust
        For i = 0 To 31
            peer.Registers(9000 + i) = 1000
        Next
        Dim f As New frm_Adjust With {.MdiParent = Common.Frm_MDI}
        f.Show()
        Assert.True(Common.ComCmd.ReadJZData)
        Ui.RunStep(5)
        Assert.True(Common.JZCSFlag)
        Assert.Equal(1000US, JZCSData(7))
        Ui.Pump(f.Timer1.Interval * 3)
        Return f
    End Function

    <Fact>
    Public Sub CalibrationFactor_InRange_IsWrittenByTheLoop()
        Using peer As New LinkPeer
            RealTimeData(3) = 220
            Dim f = OpenAdjust(peer)
            Assert.Equal("220", f.Label4.Text)
            f.NumericUpDown1.Value = 230
            f.Button1.PerformClick()
            Assert.Equal(9007UI, Common.ComCmd.WriteJZData)
            Assert.Equal(1045L, JZDataBuf(0))
            WorkMain_828.Main_BigCycle()
            Assert.Equal({Tuple.Create(9007, 1045)}, Ui.Frames(peer, 6).ToArray())
            ' After the single function-6 frame has been sent, the pending write goes back to 0.
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
            f.Close()
            Assert.False(Common.ComCmd.ReadJZData)
        End Using
    End Sub

    <Fact>
    Public Sub CalibrationFactor_OutOfRange_IsMarkedAndNotWritten()
        Using peer As New LinkPeer
            RealTimeData(0) = 380
            RealTimeData(3) = 220
            Dim f = OpenAdjust(peer)
            f.NumericUpDown4.Value = 600           ' 600 × 1000 / 380 = 1579, above 1300
            f.NumericUpDown1.Value = 230
            f.Button11.PerformClick()
            Assert.Equal(65535L, JZDataBuf(0))
            Assert.Equal(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), f.Err.GetError(f.NumericUpDown4))
            Assert.Equal("", f.Err.GetError(f.NumericUpDown1))
            WorkMain_828.Main_BigCycle()
            ' only the accepted slot (offset 7) goes out; 65535 slots are skipped
            Assert.Equal({Tuple.Create(9007, 1045)}, Ui.Frames(peer, 6).ToArray())
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CalibrationWrite_WithoutCalibrationRight_IsRefusedByTheLoop()
        Using peer As New LinkPeer
            RealTimeData(3) = 220
            Dim f = OpenAdjust(peer)
            f.Button1.PerformClick()
            Common.OperatePower = 2                ' may write config, not calibrate
            WorkMain_828.Main_BigCycle()
            Assert.Empty(Ui.Frames(peer, 6))
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DateTimeScreen_SetsTheControllerClockThroughTheLoop()
        Using peer As New LinkPeer
            Dim f = CType(Ui.OpenNode("日期/时间及累计数据"), Frm_DateTime)
            f.DateTimePicker1.Value = New Date(2024, 3, 5)
            f.DateTimePicker2.Value = New Date(2024, 3, 5, 13, 45, 30)
            f.TimeSet_Command.PerformClick()
            WorkMain_828.Main_BigCycle()
            Assert.Equal({Tuple.Create(1100, 24), Tuple.Create(1101, 3), Tuple.Create(1102, 5), Tuple.Create(1103, &HFFFF),
                          Tuple.Create(1104, 13), Tuple.Create(1105, 45), Tuple.Create(1106, 30)}, Ui.Frames(peer, 6).ToArray())
            f.Close()
        End Using
    End Sub
End Class
