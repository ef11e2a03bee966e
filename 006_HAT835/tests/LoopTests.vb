Imports System.Windows.Forms

''' <summary>工作循环的读配置、写配置、遥控、校准步骤经 ReadWriteData 与控制器（LinkPeer）通讯</summary>
Public Class LoopTests
    Public Sub New()
        Ui.Setup()
    End Sub

    <Fact>
    Public Sub ReadModConfig_ReadsEveryBlockAndThePlcProgram()
        Using peer As New LinkPeer
            For Each b In Ui.AllBlocks()
                For Each c In b.ConfigList
                    peer.Registers(c.Address) = CUShort(c.Address Mod 1000 + 1)
                Next
            Next
            peer.Registers(43000) = 1                       'PLC 逻辑条数
            peer.Registers(43001) = &H1E0A                  '定时器字节 0、1
            peer.Registers(43001 + 120) = &H302             '第 1 行字节 0、1
            peer.Registers(43001 + 127) = &HAB07            '第 1 行字节 14、15
            Assert.True(WorkMain_835.ReadModConfig())
            For Each b In Ui.AllBlocks()
                For Each c In b.ConfigList
                    Assert.Equal(CUShort(c.Address Mod 1000 + 1), c.IndataValue)
                    Assert.Equal(c.IndataValue, c.ModValue)
                Next
            Next
            Assert.Equal(1, PLC_Count)
            Assert.Equal({10, 30}, {PLC_Timer_Data(0), PLC_Timer_Data(1)}.Select(Function(x) CInt(x)))
            Assert.Equal({2, 3, 7, &HAB}, {PLC_Logic_Data(0, 0), PLC_Logic_Data(0, 1), PLC_Logic_Data(0, 14), PLC_Logic_Data(0, 15)}.Select(Function(x) CInt(x)))
            Assert.Equal(3400, Ui.Frames(peer, 3).Select(Function(f) f.Item1).Where(Function(a) a = 3400).Single())
        End Using
    End Sub

    <Fact>
    Public Sub ReadConfig_OfOldFirmwareReadsOnlyTwentyWordsOfTheSwitchBlock()
        Using peer As New LinkPeer
            Common.ContrMonitorSofVersionNum = 11
            Assert.True(BigConfig_2200.ReadConfig())
            Assert.Equal(Tuple.Create(2200, 20), Ui.Frames(peer, 3).Single())
        End Using
    End Sub

    <Fact>
    Public Sub WriteConfig_WritesChangedWordsThenThePlcProgram()
        Using peer As New LinkPeer With {.Flash = True}
            For Each b In Ui.AllBlocks()
                For Each c In b.ConfigList
                    peer.Registers(c.Address) = c.IndataValue
                Next
            Next
            BigConfig_2400.ConfigList(1).IndataValue = 44
            BigConfig_4500.ConfigList(34).IndataValue = 2
            BigConfig_2200.ConfigList(21).IndataValue = 6
            Common.ContrMonitorSofVersionNum = 11
            PLC_Count = 1
            For k = 0 To 15
                PLC_Logic_Data(0, k) = CByte(k + 1)
            Next
            Assert.True(WorkMain_835.WriteConfig())
            Assert.Equal({Tuple.Create(2401, 44), Tuple.Create(4534, 2)}, Ui.Frames(peer, 6).ToArray())
            Dim logic = peer.Requests.Where(Function(r) r(1) = 10 AndAlso r(2) = &H8 AndAlso r(3) = &H4 AndAlso r(4) = &H20 AndAlso r(5) = &HF2).Single()
            Assert.Equal(Enumerable.Range(1, 16).Select(Function(x) CByte(x)).ToArray(), logic.Skip(7).Take(16).ToArray())
            Dim count = peer.Requests.Where(Function(r) r(1) = 10 AndAlso r(5) = 0).First()
            Assert.Equal({CByte(2), CByte(1), CByte(0)}, count.Skip(6).Take(3).ToArray())
            ' a PLC step the controller does not answer fails the write
            peer.Flash = False
            Assert.False(WorkMain_835.WriteConfig())
            Assert.True(Common.ComData_Err)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorButton_RemoteCommandIsSentByTheLoop()
        Using peer As New LinkPeer
            Dim f = Ui.OpenNode("实时监控")
            Assert.True(Common.ComCmd.RMonitorConfig)
            Ui.Find(Of Button)(f, "Button21").PerformClick()
            Ui.OpenNode("延时")
            Assert.False(Common.ComCmd.RMonitorConfig)
            Model_Cycle()
            Assert.Equal(Tuple.Create(15000 + 7, &HFF00), Ui.Frames(peer, 5).Single())
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)
            Common.RemoteContorlFlag = 0
            Common.ComCmd.RemoteControl = 13
            Common.WorkNum = 8
            Model_Cycle()
            Assert.Equal(Tuple.Create(15000 + 12, 0), Ui.Frames(peer, 5).Last())
            Assert.Equal(1S, Common.RemoteContorlFlag)
        End Using
    End Sub

    Private Sub Model_Cycle()
        Ui.Model.Main_Cycle()
    End Sub

    <Fact>
    Public Sub StatusStep_ReadsLiveWordsAndAlarms()
        Using peer As New LinkPeer
            peer.Registers(500) = 4
            peer.Registers(1000 + 9) = 5000
            Common.ComCmd.RMonitorConfig = True
            Common.ComCmd.times = 1
            Ui.RunStep(2)
            Assert.True(Common.公共故障报警)
            Assert.False(Common.公共警告报警)
            Assert.Equal(CUShort(5000), RealTimeData(9))
            Assert.Contains(Tuple.Create(1000, 93), Ui.Frames(peer, 3))
        End Using
    End Sub

    <Fact>
    Public Sub CalibrationButton_WritesTheFactorThroughTheLoop()
        Using peer As New LinkPeer
            peer.Registers(9001) = 1000
            Dim f = Ui.OpenNode("数据校准")
            Assert.True(Common.ComCmd.ReadJZData)
            Ui.RunStep(5)
            Assert.True(Common.JZCSFlag)
            RealTimeData(0) = 400
            Ui.Find(Of NumericUpDown)(f, "NumericUpDown4").Value = 380
            Ui.Find(Of Button)(f, "Button4").PerformClick()
            Assert.Equal(9001UI, Common.ComCmd.WriteJZData)
            Ui.RunStep(1)
            Assert.Equal(Tuple.Create(9001, 950), Ui.Frames(peer, 6).Single())
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
            RealTimeData(0) = 200
            Ui.Find(Of Button)(f, "Button4").PerformClick()
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
        End Using
    End Sub

    <Fact>
    Public Sub ReadWriteData_FailsOnBadChecksumAndOnSilence()
        Using peer As New LinkPeer
            peer.Registers(2000) = 1
            peer.BadCrc = True
            Assert.False(ReadWriteData(1, 3, 2000, 1, 0, -1, 100))
            Assert.True(Common.ComData_Err)
            Assert.Equal(3, Ui.Frames(peer, 3).Count)
            peer.BadCrc = False
            Assert.True(ReadWriteData(1, 3, 2000, 1, 0, -1, 100))
            Assert.False(Common.ComData_Err)
            peer.Silent = True
            Assert.False(ReadWriteData(1, 6, 2000, 5, 0, -1, 100))
        End Using
    End Sub

    <Fact>
    Public Sub FontWrite_FailsWhenTheControllerDoesNotAnswerOrAnswersCorrupt()
        Using peer As New LinkPeer
            Assert.False(ReadWriteZiKu(0, 10, ZK.ChinesePoint_Addr, 2, "0102"))
            Assert.True(Common.ComData_Err)
            Assert.Equal(3, Ui.Frames(peer, 10).Count)
            ' nor when its answers fail their CRC
            peer.Flash = True
            peer.BadCrc = True
            Assert.False(ReadWriteZiKu(0, 10, ZK.ChinesePoint_Addr, 2, "0102"))
        End Using
    End Sub
End Class
