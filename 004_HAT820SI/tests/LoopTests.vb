Imports System.Windows.Forms

Public Class LoopTests
    Public Sub New()
        ' xUnit builds a new instance for each test, so each test starts from the shared state
        ' that Ui.Setup rebuilds.
        Ui.Setup()
    End Sub

    <Fact>
    Public Sub ReadConfigStep_ReadsEveryBlockThroughReadWriteData()
        Using peer As New LinkPeer
            ' Block 2000 word n sits at register 2000+n, so register 2005 is word 5.
            peer.Registers(2005) = 1234
            ' Block 4021's word 0 is register 4020, so word 479 is register 4499, the last of its
            ' 480 words.
            peer.Registers(4020 + 479) = 4321
            peer.Registers(3400 + 6) = 2
            Common.ComCmd.RConfig = True
            ' RunStep(3) leaves WorkNum at 2, so the cycle's increment lands on the configuration
            ' read.
            Ui.RunStep(3)
            Assert.Equal(1234, BigConfig_2000.ConfigList(5).IndataValue)
            Assert.Equal(4321, BigConfig_4021.ConfigList(479).IndataValue)
            Assert.Equal(2, BigConfig_3400.ConfigList(6).IndataValue)
            Assert.False(Common.ComCmd.RConfig)
            ' Function 3 requests come back as (start register, word count).
            Dim reads = Ui.Frames(peer, 3)
            Assert.Contains(Tuple.Create(2000, 37), reads)
            Assert.Contains(Tuple.Create(5000, 11), reads)
            ' 4021 组 480 个字按 USB 每帧 93 个分段读
            Assert.Equal(480, reads.Where(Function(r) r.Item1 >= 4020 And r.Item1 < 4500).Sum(Function(r) r.Item2))
        End Using
    End Sub

    <Fact>
    Public Sub ReadConfigStep_DescriptionEndingInALeadByte_StillReadsTheLabels()
        Using peer As New LinkPeer
            For k = 0 To 9
                ' &H2020 fills both descriptions with ASCII spaces, so only the word at 3424
                ' carries text.
                peer.Registers(3415 + k) = &H2020
                peer.Registers(4030 + k) = &H2020          ' the first load description, read after it
            Next
            peer.Registers(3424) = &HFA41                  ' bytes 18, 19: "A", then a lead byte with no second byte
            Config_string.负载1描述1 = "old"
            Common.ComCmd.RConfig = True
            Ui.RunStep(3)
            ' Controller description 1 spans registers 3415..3424, twenty bytes; the expected "A"
            ' means the padding and the unpaired lead byte both leave no trace.
            Assert.Equal("A", Config_string.控制器描述1)
            ' The load description read after it must still replace "old", here with an empty
            ' string, and ReadValueFlag must be set, so the dangling byte cannot stop the step.
            Assert.Equal("", Config_string.负载1描述1)
            Assert.True(Common.ReadValueFlag)
        End Using
    End Sub

    <Fact>
    Public Sub ReadConfigStep_NoAnswer_GoesBackToStepOne()
        Using peer As New LinkPeer
            ' With no answer from the peer, the step falls back to WorkNum 0 and leaves the block
            ' value 7 untouched.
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
        ' An empty font list diverts the read step: it moves to step 12, raises ReadUcode and
        ' keeps RConfig pending.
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
            ' Mirroring every block word into the peer makes the two edits below the only words
            ' that differ.
            For Each b In Ui.Blocks()
                For Each c In b.ConfigList
                    peer.Registers(c.Address) = c.IndataValue
                Next
            Next
            BigConfig_2000.ConfigList(3).IndataValue = 66
            BigConfig_4021.ConfigList(244).IndataValue = 3
            Common.ComCmd.WConfig = True
            Ui.RunStep(4)
            Dim writes = Ui.Frames(peer, 6)
            Assert.Contains(Tuple.Create(2003, 66), writes)
            ' Word 244 of block 4021 goes to 4020 + 244 = 4264.
            Assert.Contains(Tuple.Create(4264, 3), writes)
            ' Word 0 kept its mirrored value, so nothing is sent for register 2000.
            Assert.DoesNotContain(writes, Function(w) w.Item1 = 2000)
            Assert.Equal(66, peer.Registers(2003))
            Assert.False(Common.ComCmd.WConfig)
        End Using
    End Sub

    <Fact>
    Public Sub WriteConfigStep_WithoutWritePower_SendsNothing()
        Using peer As New LinkPeer
            ' Setup grants OperatePower 1; with 3 the write step sends no function 6 frame, yet it
            ' still clears WConfig.
            Common.OperatePower = 3
            BigConfig_2000.ConfigList(3).IndataValue = 66
            Common.ComCmd.WConfig = True
            Ui.RunStep(4)
            Assert.Empty(Ui.Frames(peer, 6))
            Assert.False(Common.ComCmd.WConfig)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorScreen_StartsLiveReading_LoopFillsRealTimeData()
        Using peer As New LinkPeer
            ' Live data word n comes from register 1000+n, so RealTimeData(94) reads 1094.
            peer.Registers(1000 + 94) = 5
            ' Register 500 lies in the 44-word read checked below, and bit 2 set there is enough
            ' to raise 公共故障报警.
            peer.Registers(500) = &H4
            Dim f = Ui.OpenNode("实时监控")
            ' Opening the monitor screen switches live reading on; opening another node switches
            ' it off again.
            Assert.True(Common.ComCmd.RMonitorConfig)
            Ui.RunStep(2)
            Assert.Equal(5, RealTimeData(94))
            Assert.True(Common.公共故障报警)
            Assert.Contains(Tuple.Create(500, 44), Ui.Frames(peer, 3))
            Ui.OpenNode("延时")
            Assert.False(Common.ComCmd.RMonitorConfig)
        End Using
    End Sub

    <Theory>
    <InlineData("BtnA_1", 15012, &HFF00)>
    <InlineData("BtnB_1", 15012, 0)>
    Public Sub MonitorButton_RemoteCommandReachesTheLoop(ByVal button As String, ByVal addr As Integer, ByVal value As Integer)
        Using peer As New LinkPeer
            Dim f = Ui.OpenNode("实时监控")
            Ui.Click(Ui.Find(Of Button)(f, button))
            ' The click only queues the command and sets WorkNum to 8. The next cycle increments
            ' to 9 and sends one function 5 frame to 15012: &HFF00 for BtnA, 0 for BtnB. It then
            ' clears RemoteControl and sets RemoteContorlFlag back to 1.
            Assert.Equal(8, Common.WorkNum)
            Ui.Cycle()
            Assert.Equal({Tuple.Create(addr, value)}, Ui.Frames(peer, 5))
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)
            Assert.Equal(1S, Common.RemoteContorlFlag)
        End Using
    End Sub

    <Fact>
    Public Sub LoadControlButton_SendsLoadSwitchCommand()
        Using peer As New LinkPeer
            Dim f = CType(Ui.OpenNode("负载合分闸控制"), Frm_LoadCtr)
            Ui.Click(f.Buttons.First(Function(b) b.Text = "路2负载1合闸控制"))
            Ui.Cycle()
            ' 路2负载1合闸控制 goes out as a single function 5 frame to 15064 with &HFF00.
            Assert.Equal({Tuple.Create(15064, &HFF00)}, Ui.Frames(peer, 5))
        End Using
    End Sub

    <Theory>
    <InlineData("OKButton", 15036)>
    <InlineData("NoButton", 15037)>
    Public Sub ConfirmDialog_SendsWindowConfirmOrCancel(ByVal button As String, ByVal addr As Integer)
        Using peer As New LinkPeer
            Dim c As New frmConfirm
            Ui.Click(Ui.Find(Of Button)(c, button))
            Ui.Cycle()
            ' OK sends &HFF00 to 15036 and No sends it to 15037.
            Assert.Equal({Tuple.Create(addr, &HFF00)}, Ui.Frames(peer, 5))
        End Using
    End Sub

    <Fact>
    Public Sub RegisterRemoteCommand_UsesFunction6()
        Using peer As New LinkPeer
            ' With RemoteContorlFlag at -1, step 9 writes RemoteContorlValue by function 6 to one
            ' register below RemoteControl: 3406 gives (3405, 3).
            Common.RemoteContorlFlag = -1
            Common.RemoteContorlValue = 3
            Common.ComCmd.RemoteControl = 3406
            Ui.RunStep(9)
            Assert.Equal({Tuple.Create(3405, 3)}, Ui.Frames(peer, 6))
        End Using
    End Sub

    <Fact>
    Public Sub CalibrationSteps_ReadCoefficients_WriteSkips65535()
        Using peer As New LinkPeer
            ' Coefficient n is read from register 9000+n, so JZCSData(1) gets 1000 from 9001.
            peer.Registers(9001) = 1000
            Common.ComCmd.ReadJZData = True
            Ui.RunStep(5)
            Assert.Equal(1000, JZCSData(1))
            Assert.True(Common.JZCSFlag)

            ' All 35 buffer entries hold 65535 except index 2, and WriteJZData holds the base
            ' 9000; only entry 2 is sent, to 9002, so entries holding 65535 are skipped.
            ReDim JZDataBuf(34)
            For j = 0 To 34
                JZDataBuf(j) = 65535
            Next
            JZDataBuf(2) = 998
            Common.ComCmd.WriteJZData = 9000
            ' With WorkNum at 0 the next cycle runs step 1, and the pending WriteJZData is still
            ' sent from there.
            Common.WorkNum = 0
            Ui.Cycle()
            Assert.Equal({Tuple.Create(9002, 998)}, Ui.Frames(peer, 6))
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
        End Using
    End Sub

    <Fact>
    Public Sub DateTimeScreen_PcTimeWritesControllerClock()
        Using peer As New LinkPeer
            Common.OperatePower = 1
            Dim f = Ui.OpenNode("日期/时间及累计数据")
            Ui.Click(Ui.Find(Of Button)(f, "PCTime_Command"))
            ' PCTime only sets WriteJZData to base 1100. The cycle then sends seven
            ' single-register writes to 1100..1106, and the fourth, at 1103, carries 65535.
            Assert.Equal(1100UI, Common.ComCmd.WriteJZData)
            Ui.Cycle()
            Dim w = Ui.Frames(peer, 6)
            Assert.Equal(Enumerable.Range(1100, 7), w.Select(Function(x) x.Item1))
            Assert.Equal(65535, w(3).Item2)
        End Using
    End Sub

    <Fact>
    Public Sub EventSteps_ReadShowsRecords_ClearEmptiesLog()
        Using peer As New LinkPeer
            peer.Registers(10000) = 1
            ' The count at 10000 is 1 and the record starts at 10002. Its first word yields the
            ' type shown as 故障事件, and its word 10 (123) is shown in tenths as "12.3".
            peer.Registers(10002) = &H200 Or 1
            peer.Registers(10002 + 10) = 123
            Dim f = CType(Ui.OpenNode("历史记录"), Frm_Event)
            Common.ComCmd.ReadEventLog = True
            Ui.RunStep(7)
            Assert.Equal(1, f.Grid.Rows.Count)
            Assert.Equal("故障事件", f.Grid.Rows(0).Cells(1).Value)
            Assert.Equal("12.3", f.Grid.Rows(0).Cells(10).Value)

            Common.ComCmd.ClrEventLog = True
            ' Clearing writes 0 to 10001, leaves the peer's count at 10000 at zero and empties the
            ' grid.
            Ui.RunStep(8)
            Assert.Equal(0, peer.Registers(10000))
            Assert.Contains(Tuple.Create(10001, 0), Ui.Frames(peer, 6))
            Assert.Equal(0, f.Grid.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub BlackBoxStep_ReadsEventHeadersIntoDataAnalysis()
        Using peer As New LinkPeer
            peer.Registers(30000) = 2
            peer.Registers(30002) = 1
            ' Records sit 1084 words apart from 30002; record 1 holds type 1 and record 2 holds
            ' type 2, and both the list and the grid show record 2 first.
            peer.Registers(30002 + 1084) = 2
            Dim f = Ui.OpenNode("数据分析")
            Common.ComCmd.ReadMoreEventLog_Big = True
            Ui.RunStep(14)
            ' 新的在前
            Assert.Equal({"自动执行S2合闸", "自动执行S1合闸"}, MoreEventRecord_Big.Select(Function(r) r.EventType))
            Assert.Equal("自动执行S2合闸", Ui.Find(Of DataGridView)(f, "DataGridView1").Item(1, 0).Value)
        End Using
    End Sub
End Class
