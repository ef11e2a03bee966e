Imports System.Windows.Forms

Public Class MonitorTests
    Public Sub New()
        Ui.Setup()
    End Sub

    <Fact>
    Public Sub MonitorScreen_StartsLiveReading_ShowsTheWords_AndStopsOnClose()
        Using peer As New LinkPeer
            peer.Registers(1080) = 276             ' battery 27.6 V
            peer.Registers(500 + 7) = &H10US       ' S1 switch closed
            peer.Registers(1100) = 24
            peer.Registers(1101) = 3
            peer.Registers(1102) = 5
            Dim f = CType(Ui.OpenNode("实时监控"), frmWatch828)
            Assert.True(Common.ComCmd.RMonitorConfig)
            Assert.True(f.Timer1.Enabled)
            Ui.RunStep(2)
            Assert.Equal(276US, RealTimeData(80))
            Ui.Pump(f.Timer1.Interval * 3)
            Assert.Equal("27.6V", f.Label22.Text)
            Assert.True(f.Led1.Visible)
            Assert.StartsWith("2024-03-05", f.Label21.Text)
            Assert.True(f.ButtonM1.Enabled)
            ' a wrong model name blanks the screen
            Common.ContrMonitorName = "HAT860"
            Ui.Pump(f.Timer1.Interval * 3)
            Assert.Equal("---", f.Label22.Text)
            Assert.False(f.ButtonM1.Enabled)
            f.Close()
            Assert.False(Common.ComCmd.RMonitorConfig)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorButtons_SendTheirRemoteCommandsThroughTheLoop()
        Using peer As New LinkPeer
            peer.Registers(3205) = 53              ' output 3 is remote-controlled
            Dim f = CType(Ui.OpenNode("实时监控"), frmWatch828)
            Ui.RunStep(2)
            Ui.Pump(f.Timer1.Interval * 3)
            Assert.True(f.BtnB_3.Visible)
            Assert.False(f.BtnB_4.Visible)

            f.ButtonM1.PerformClick()
            ' ButtonM1 sets WorkNum to 8 at once. Each click is followed by a main cycle, so every
            ' command leaves as its own function-5 frame in click order.
            Assert.Equal(8, CInt(Common.WorkNum))
            WorkMain_828.Main_BigCycle()
            f.BtnB_3.PerformClick()
            WorkMain_828.Main_BigCycle()
            f.Button12.PerformClick()
            WorkMain_828.Main_BigCycle()
            Assert.Equal({Tuple.Create(15034, &HFF00), Tuple.Create(15014, 0), Tuple.Create(15004, &HFF00)}, Ui.Frames(peer, 5).ToArray())
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PowerScreen_ShowsLiveWordsScaled()
        Dim f = CType(Ui.OpenNode("电力监控1"), Frm_Power_828)
        Assert.True(Common.ComCmd.RMonitorConfig)
        RealTimeData(3) = 229
        RealTimeData(40) = 1234
        f.Timer1_Tick(Nothing, EventArgs.Empty)
        Dim list = f.Controls.OfType(Of ListView).Single()
        Assert.Equal("S1 U1", list.Items(3).Text)
        ' A list row's index matches its RealTimeData index, so row 3 shows 229 and row 40 shows
        ' 1234 as 123.4.
        Assert.Equal("229", list.Items(3).SubItems(1).Text)
        Assert.Equal("123.4", list.Items(40).SubItems(1).Text)
        Assert.Equal("1006", list.Items(6).Text)
        ' With Com_Err set, the next tick replaces the values with ---.
        Common.Com_Err = True
        f.Timer1_Tick(Nothing, EventArgs.Empty)
        Assert.Equal("---", list.Items(3).SubItems(1).Text)
        f.Close()
        Assert.False(Common.ComCmd.RMonitorConfig)
    End Sub
End Class
