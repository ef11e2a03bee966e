Imports System.Windows.Forms

Public Class LoopTests
    Public Sub New()
        Ui.Setup()
    End Sub

    <Fact>
    Public Sub ReadConfigStep_ReadsEveryBlockThroughReadWriteData()
        Using peer As New LinkPeer
            ' Each register maps to its block by address minus base. So 2005 is word 5 of block
            ' 2000, 4499 is word 499 of block 4000, and 6002 is word 2 of block 6000.
            peer.Registers(2005) = 1234
            peer.Registers(4499) = 4321
            peer.Registers(6002) = 2
            Common.ComCmd.RConfig = True
            ' RunStep(3) sets WorkNum to 2, and Main_Cycle increments before running, so step 3 is
            ' the one that runs.
            Ui.RunStep(3)
            Assert.Equal(1234, BigConfig_2000.ConfigList(5).IndataValue)
            Assert.Equal(4321, BigConfig_4000.ConfigList(499).IndataValue)
            Assert.Equal(2, BigConfig_6000.ConfigList(2).IndataValue)
            Assert.Equal(2, BigConfig_6000.ConfigList(2).ModValue)
            Assert.False(Common.ComCmd.RConfig)
            Assert.True(Common.ReadValueFlag)
            ' Function 3 (read holding registers) frames give pairs of start address and word
            ' count.
            Dim reads = Ui.Frames(peer, 3)
            Assert.Contains(Tuple.Create(2000, 40), reads)
            ' At 93 words per frame, the 500 words take six requests (5 × 93 = 465, plus 35). So
            ' only the sum of the counts is checked, not each frame.
            Assert.Contains(Tuple.Create(6000, 3), reads)
            ' 4000 组 500 个字按 USB 每帧 93 个分段读
            Assert.Equal(500, reads.Where(Function(r) r.Item1 >= 4000 And r.Item1 < 4500).Sum(Function(r) r.Item2))
        End Using
    End Sub

    <Fact>
    Public Sub ReadConfigStep_NoAnswer_GoesBackToStepOne()
        Using peer As New LinkPeer
            ' A silent peer never answers. The step gives up, sets WorkNum to 0, and leaves the
            ' local value 7 untouched.
            peer.Silent = True
            BigConfig_2000.ConfigList(5).IndataValue = 7
            Common.ComCmd.RConfig = True
            Ui.RunStep(3)
            Assert.Equal(0, Common.WorkNum)
            Assert.Equal(7, BigConfig_2000.ConfigList(5).IndataValue)
        End Using
    End Sub

    <Fact>
    Public Sub ReadConfigStep_WithoutFontList_ReadsFontListFirst()
        ' With an empty StrWord the step detours: WorkNum becomes 12 and ReadUcode is set. RConfig
        ' stays set, so the configuration read is still pending afterwards.
        ZK.StrWord = ""
        Common.ComCmd.RConfig = True
        Ui.RunStep(3)
        Assert.Equal(12, Common.WorkNum)
        Assert.True(Common.ComCmd.ReadUcode)
        Assert.True(Common.ComCmd.RConfig)
    End Sub

    <Fact>
    Public Sub WriteConfigStep_WritesOnlyChangedWords()
        Using peer As New LinkPeer
            ' Mirror makes every device register equal to its local word. Only the two words
            ' changed afterwards differ, so only they are written with function 6.
            Ui.Mirror(peer)
            BigConfig_2000.ConfigList(3).IndataValue = 66
            BigConfig_6000.ConfigList(1).IndataValue = 3
            Common.ComCmd.WConfig = True
            Ui.RunStep(4)
            Dim writes = Ui.Frames(peer, 6)
            Assert.Contains(Tuple.Create(2003, 66), writes)
            Assert.Contains(Tuple.Create(6001, 3), writes)
            Assert.DoesNotContain(writes, Function(w) w.Item1 = 2000)
            Assert.Equal(66, peer.Registers(2003))
            Assert.False(Common.ComCmd.WConfig)
        End Using
    End Sub

    <Fact>
    Public Sub WriteConfigStep_WithoutWritePower_SendsNothing()
        Using peer As New LinkPeer
            ' OperatePower 3, in place of the 1 set by Setup, blocks writing. The request flag is
            ' still cleared, so the write is not retried.
            Common.OperatePower = 3
            BigConfig_2000.ConfigList(3).IndataValue = 66
            Common.ComCmd.WConfig = True
            Ui.RunStep(4)
            Assert.Empty(Ui.Frames(peer, 6))
            Assert.False(Common.ComCmd.WConfig)
        End Using
    End Sub

    <Fact>
    Public Sub StatusStep_ReadsLiveWordsWhileAMonitorScreenIsOpen()
        Using peer As New LinkPeer
            ' The first run has no monitor screen open. The status word at 500 is read and sets
            ' 公共故障报警, but the live words at 1000 are not requested.
            peer.Registers(500) = 4          '公共故障
            peer.Registers(1000 + 169) = 99
            Ui.RunStep(2)
            Assert.True(Common.公共故障报警)
            Assert.DoesNotContain(Tuple.Create(1000, 93), Ui.Frames(peer, 3))
            ' With RMonitorConfig and times set, the same step also reads the live words, so
            ' register 1169 lands in RealTimeData(169). The frame list holds the requests of both
            ' runs.
            Common.ComCmd.RMonitorConfig = True
            Common.ComCmd.times = 1
            Ui.RunStep(2)
            Assert.Equal(99, RealTimeData(169))
            Assert.Contains(Tuple.Create(500, 42), Ui.Frames(peer, 3))
        End Using
    End Sub

    <Fact>
    Public Sub MonitorButton_RemoteCommandIsSentByTheLoop()
        Using peer As New LinkPeer
            Dim f = Ui.OpenNode("实时监控")
            ' BtnB_1 only queues command 13 and clears RemoteContorlFlag. BtnA_1 sets WorkNum to
            ' 8, so the next cycle runs step 9.
            Ui.Click(Ui.Find(Of Button)(f, "BtnB_1"))
            Assert.Equal(0S, Common.RemoteContorlFlag)
            Assert.Equal(13UI, Common.ComCmd.RemoteControl)
            Ui.Click(Ui.Find(Of Button)(f, "BtnA_1"))
            Assert.Equal(8, Common.WorkNum)
            ' 窗口关闭后命令仍由工作循环下一步发送（Mono 下最大化的 MDI 子窗口在循环的 DoEvents 中反复布局）
            f.Close()
            Model_Cycle()
            ' Command 13 goes out as a function 5 (write single coil) request to coil 15000 + 13 −
            ' 1 = 15012, with FF00h, the Modbus value for on. Afterwards RemoteControl is 0 and
            ' the flag is back to 1.
            Assert.Contains(Tuple.Create(15000 + 13 - 1, &HFF00), Ui.Frames(peer, 5))
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)
            Assert.Equal(1S, Common.RemoteContorlFlag)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorGensetStartStop_SendCoils15008And15009()
        Using peer As New LinkPeer
            ' Each button is clicked on a freshly opened screen that is closed before the cycle.
            ' Comparing the whole array checks both coils, their order, and that no other coil was
            ' written.
            For Each b In {"ButtonStart", "ButtonStop"}
                Dim f = Ui.OpenNode("实时监控")
                Ui.Click(Ui.Find(Of Button)(f, b))
                f.Close()
                Model_Cycle()
            Next
            Assert.Equal({Tuple.Create(15008, &HFF00), Tuple.Create(15009, &HFF00)}, Ui.Frames(peer, 5).ToArray())
        End Using
    End Sub

    Private Shared Sub Model_Cycle()
        Ui.Model.Main_Cycle()
    End Sub

    <Fact>
    Public Sub RemoteCommand_NoAnswer_IsDroppedWithTheQueue()
        Using peer As New LinkPeer
            ' RemoteContorlFlag 1 and a queued command 5 let step 9 send. With no answer, WorkNum
            ' drops to 0, and the next cycle clears the queued command instead of sending it
            ' again.
            peer.Silent = True
            Common.RemoteContorlFlag = 1
            Common.ComCmd.RemoteControl = 5
            Ui.RunStep(9)
            Assert.Equal(0, Common.WorkNum)
            Ui.Model.Main_Cycle()
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)
        End Using
    End Sub

    <Fact>
    Public Sub EventStep_ReadsTheHistoryIntoRecords()
        Using peer As New LinkPeer
            peer.Registers(10000) = 1
            peer.Registers(10002) = &H100 Or 5    '警告事件，第 5 项
            peer.Registers(10002 + 1) = &H318       '年 24 月 3
            Common.ComCmd.ReadEventLog = True
            Ui.RunStep(7)
            Assert.False(Common.ComCmd.ReadEventLog)
            Assert.Single(Mod_Event.EventRecord)
            Assert.Equal("警告事件", Mod_Event.EventRecord(0).EventType)
            Assert.Equal(Mod_Event.警告_Info_C(5), Mod_Event.EventRecord(0).EventItem)
            ' The record words are fetched with one function 3 request of 22 words starting at
            ' 10002, and the read flag is cleared once the record is stored.
            Assert.Contains(Tuple.Create(10002, 22), Ui.Frames(peer, 3))
        End Using
    End Sub

    <Fact>
    Public Sub ReadWriteData_BadCrc_Fails()
        Using peer As New LinkPeer
            ' With every answer's CRC broken, the test expects the request to go out three times,
            ' ReadWriteData to return False, and ComData_Err to be set.
            peer.BadCrc = True
            Assert.False(Common_860.ReadWriteData(1, 3, 2000, 2))
            Assert.True(Common.ComData_Err)
            Assert.Equal(3, Ui.Frames(peer, 3).Count)
        End Using
    End Sub

    ''' <summary>
    ''' 固件 30：描述中有标准字（中）和新字（发），新字写入附加字库一次，重新读字库和配置后原样读回
    ''' </summary>
    <Fact>
    Public Sub Description_WithAnAddedCharacter_IsWrittenOnceAndReadBack()
        Using link As New StandInLink("HAT860", usb:=True)
            Common.ContrMonitorSofVersionNum = 30
            NewReadWriteFont.CommonStr = ""
            Common.WorkNum = 1
            Common.ComCmd.RConfig = True
            Assert.True(Cycle(Function() Not Common.ComCmd.RConfig))
            Define_860.Config_string.控制器描述1 = "Gen 中发"
            Common.ComCmd.WConfig = True
            Assert.True(Cycle(Function() Not Common.ComCmd.WConfig))
            ' CommonStr and the description are both cleared before the last read, so matching
            ' text can only come back from the device.
            NewReadWriteFont.CommonStr = ""
            Define_860.Config_string.控制器描述1 = ""
            Common.ComCmd.RConfig = True
            Assert.True(Cycle(Function() Not Common.ComCmd.RConfig))
            ' The version number is reset before the assertion, so a failing check does not leave
            ' 30 behind for later tests.
            Common.ContrMonitorSofVersionNum = 0
            Assert.Equal("Gen 中发", Define_860.Config_string.控制器描述1)
        End Using
    End Sub

    ''' <summary>
    ''' done is checked before each cycle, so a condition that is already true returns at once.
    ''' After 300 cycles without it, False makes the calling assertion fail.
    ''' </summary>
    Private Shared Function Cycle(ByVal done As Func(Of Boolean)) As Boolean
        For i = 1 To 300
            If done() Then Return True
            Ui.Model.Main_Cycle()
        Next
        Return False
    End Function
End Class
