Imports System.Windows.Forms
Imports NorleNix
Imports HAT820
Imports Xunit

''' <summary>The work loop's steps against the device peer on the USB link.</summary>
Public Class LoopTests

    ''' <summary>
    ''' Returns the nine config blocks in address order, 2000 to 3600 in steps of 200. Mirror and
    ''' the read-step assertions both depend on this order.
    ''' </summary>
    Private Shared Function Blocks() As BigConfig()
        Return {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000, BigConfig_3200, BigConfig_3400, BigConfig_3600}
    End Function

    ''' <summary>The device holds the same values as the blocks</summary>
    Private Shared Sub Mirror(ByVal peer As LinkPeer)
        ' Each word's IndataValue goes into the peer register at that word's own Address. The
        ' device then matches the local copy, so a later write step sees only the words a test
        ' edits afterwards.
        For Each b In Blocks()
            For Each c In b.ConfigList
                peer.Registers(c.Address) = c.IndataValue
            Next
        Next
    End Sub

    ''' <summary>
    ''' With RConfig set, loop step 3 sends one function-3 read per block in address order. Register
    ''' 2000 lands in ConfigList(0) of the 2000 block, and register 3621 in ConfigList(3621 - 3600 =
    ''' 21) of the 3600 block. A register the peer never set reads back as 0 and replaces the local
    ''' word.
    ''' </summary>
    <Fact>
    Public Sub ReadConfigStep_ReadsEveryBlockIntoItsWords()
        Dim m = NewModel()
        Using peer As New LinkPeer
            peer.Registers(2000) = 11
            peer.Registers(3621) = 222
            Common.ComCmd.RConfig = True
            LoopStep(m, 3)
            Dim reads = Frames(peer, 3)
            Assert.Equal({2000, 2200, 2400, 2600, 2800, 3000, 3200, 3400, 3600}, reads.Select(Function(r) Addr(r)).ToArray())
            Assert.Equal({33, 33, 17, 78, 28, 18, 60, 35, 22}, reads.Select(Function(r) Word(r)).ToArray())
            Assert.Equal(11US, BigConfig_2000.ConfigList(0).IndataValue)
            Assert.Equal(222US, BigConfig_3600.ConfigList(21).IndataValue)
            Assert.Equal(0US, BigConfig_2000.ConfigList(1).IndataValue)
            ' A completed read leaves ReadValueFlag set and clears the RConfig request.
            Assert.True(Common.ReadValueFlag)
            Assert.False(Common.ComCmd.RConfig)
        End Using
    End Sub

    ''' <summary>
    ''' ReadModConfig is called directly with SofVersion 20. The 2200 block is then requested as 27
    ''' words instead of 33, and the 2600 block as 23 words instead of 78.
    ''' </summary>
    <Fact>
    Public Sub OlderFirmwareReadsShorter2200And2600Blocks()
        Dim m = NewModel()
        Using peer As New LinkPeer
            Common.SofVersion = 20
            Assert.True(WorkMain_820.ReadModConfig())
            Dim reads = Frames(peer, 3)
            Assert.Equal(27, Word(reads.First(Function(r) Addr(r) = 2200)))
            Assert.Equal(23, Word(reads.First(Function(r) Addr(r) = 2600)))
        End Using
    End Sub

    ''' <summary>
    ''' Only word 4 of the 2800 block differs from the mirrored device, so it goes out as one
    ''' function-6 write to 2800 + 4 = 2804. The changed word 30 of the 2600 block is not sent at
    ''' SofVersion 27, which is why the frame is single.
    ''' </summary>
    <Fact>
    Public Sub WriteConfigStep_WritesOnlyTheChangedWords()
        Dim m = NewModel()
        Using peer As New LinkPeer
            Mirror(peer)
            BigConfig_2800.ConfigList(4).IndataValue = 321
            BigConfig_2600.ConfigList(30).IndataValue = 9       ' interpolation word: only from firmware 28
            Common.SofVersion = 27
            Common.ComCmd.WConfig = True
            LoopStep(m, 4)
            Dim writes = Frames(peer, 6)
            Assert.Single(writes)
            Assert.Equal(2804, Addr(writes(0)))
            Assert.Equal(321, Word(writes(0)))
            Assert.Equal(CUShort(321), peer.Registers(2804))
            Assert.False(Common.ComCmd.WConfig)
        End Using
    End Sub

    ''' <summary>
    ''' With OperatePower 0, no function-6 frame is sent. WConfig is still cleared, so the request
    ''' is dropped rather than left pending.
    ''' </summary>
    <Fact>
    Public Sub WriteConfigStep_NeedsThePower()
        Dim m = NewModel()
        Using peer As New LinkPeer
            Mirror(peer)
            BigConfig_2800.ConfigList(4).IndataValue = 321
            Common.OperatePower = 0
            Common.ComCmd.WConfig = True
            LoopStep(m, 4)
            Assert.Empty(Frames(peer, 6))
            Assert.False(Common.ComCmd.WConfig)
        End Using
    End Sub

    ''' <summary>
    ''' Every reply fails its CRC, so the 2000 block keeps the 10 it had from NewModel. WorkNum
    ''' returns to 0 and ReadValueFlag stays false.
    ''' </summary>
    <Fact>
    Public Sub NoReply_ReadConfigFails_AndTheLoopStartsOver()
        Dim m = NewModel()
        Using peer As New LinkPeer
            peer.BadCrc = True
            peer.Registers(2000) = 11
            Common.ComCmd.RConfig = True
            LoopStep(m, 3)
            Assert.Equal(10US, BigConfig_2000.ConfigList(0).IndataValue)
            Assert.Equal(CByte(0), Common.WorkNum)
            Assert.False(Common.ReadValueFlag)
        End Using
    End Sub

    ''' <summary>
    ''' Depth-first search over child controls. A control of type T is returned without searching
    ''' inside it; any other control has its own children searched.
    ''' </summary>
    Private Shared Function All(Of T As Control)(ByVal c As Control) As IEnumerable(Of T)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) If(TypeOf x Is T, {CType(x, T)}, All(Of T)(x)))
    End Function

    ''' <summary>
    ''' Opening the monitor screen sets RMonitorConfig. Step 2's first four reads start at 500, 524,
    ''' 1000 and 1093 with 13, 1, 93 and 52 words. Register 500 holding 4 has bit 2 set, which
    ''' raises the common-fault flag. Register 1005 shows at list index 1 + 13 + 5 = 19, five past
    ''' the start of the 1000 block. Closing the screen clears the request.
    ''' </summary>
    <Fact>
    Public Sub MonitorScreen_StartsLiveReading_AndShowsTheWords()
        Dim m = NewModel()
        Using peer As New LinkPeer
            peer.Registers(500) = &H4                      ' bit 2: common fault
            peer.Registers(1005) = 230
            Dim f = Open(m, "实时监控")
            Assert.True(Common.ComCmd.RMonitorConfig)
            f.Hide()                                        ' (a shown MDI child makes Mono's DoEvents slow)
            LoopStep(m, 2)
            Dim reads = Frames(peer, 3)
            Assert.Equal({500, 524, 1000, 1093}, reads.Take(4).Select(Function(r) Addr(r)).ToArray())
            Assert.Equal({13, 1, 93, 52}, reads.Take(4).Select(Function(r) Word(r)).ToArray())
            Assert.True(Common.公共故障报警)
            CType(f, Frm_Live820).ShowLive()
            Dim lines = All(Of ListBox)(f).First().Items
            Assert.Equal("1005".PadRight(8) & "230", lines(1 + 13 + 5))
            Common.fr.Close()
            Assert.False(Common.ComCmd.RMonitorConfig)
        End Using
    End Sub

    ''' <summary>
    ''' Each button click sets WorkNum to 8, and one Main_Cycle then sends the pending coil command
    ''' before the next click. 自动 and 手动 both write coil 15004, with FF00 and 0, and the last button
    ''' writes coil 15030. RemoteControl ends at 0.
    ''' </summary>
    <Fact>
    Public Sub MonitorButtons_SendTheirRemoteCommands()
        Dim m = NewModel()
        Using peer As New LinkPeer
            Dim f = Open(m, "实时监控")
            For Each pair In {({"自动", &HFF00}), ({"手动", 0}), ({"遥控开关转换000", &HFF00})}
                Dim b = All(Of Button)(f).First(Function(x) x.Text = pair(0))
                f.Show()
                b.PerformClick()
                Assert.Equal(CByte(8), Common.WorkNum)
                f.Hide()
                ClosingMessages(Sub() m.Main_Cycle())
            Next
            Dim coils = Frames(peer, 5)
            Assert.Equal({15004, 15004, 15030}, coils.Select(Function(r) Addr(r)).ToArray())
            Assert.Equal({&HFF00, 0, &HFF00}, coils.Select(Function(r) Word(r)).ToArray())
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)
            Common.fr.Close()
        End Using
    End Sub

    ''' <summary>
    ''' WriteTime queues seven words for step 6, written to 1100 through 1106 in order. The year is
    ''' written as its last two digits (26), followed by month and day. The fourth word is FFFF, and
    ''' hour, minute and second follow.
    ''' </summary>
    <Fact>
    Public Sub DateTimeScreen_WritesTheClockWords_IncludingTheFFFFWeekWord()
        Dim m = NewModel()
        Using peer As New LinkPeer
            Frm_DateTime.WriteTime(New Date(2026, 5, 7, 8, 9, 10))
            LoopStep(m, 6)
            Dim writes = Frames(peer, 6)
            Assert.Equal(Enumerable.Range(1100, 7).ToArray(), writes.Select(Function(r) Addr(r)).ToArray())
            Assert.Equal({26, 5, 7, &HFFFF, 8, 9, 10}, writes.Select(Function(r) Word(r)).ToArray())
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
        End Using
    End Sub

    ''' <summary>
    ''' Each buffer index maps to 9000 + index. The FFFF entry at index 1 is skipped, leaving writes
    ''' at 9000 and 9002. After OperatePower is set to 2, the count stays at 2, so the second
    ''' request sends nothing.
    ''' </summary>
    <Fact>
    Public Sub CalibrationStep_SkipsFFFFWords_AndNeedsThePower()
        Dim m = NewModel()
        Using peer As New LinkPeer
            ReDim JZDataBuf(2)
            JZDataBuf(0) = 1000 : JZDataBuf(1) = &HFFFF : JZDataBuf(2) = 1002
            Common.ComCmd.WriteJZData = Addr_Adjust_9000
            LoopStep(m, 6)
            Assert.Equal({9000, 9002}, Frames(peer, 6).Select(Function(r) Addr(r)).ToArray())
            Common.OperatePower = 2
            Common.ComCmd.WriteJZData = Addr_Adjust_9000
            LoopStep(m, 6)
            Assert.Equal(2, Frames(peer, 6).Count)
        End Using
    End Sub

    <Fact>
    Public Sub EventLogStep_DecodesARecordFromItsWords()
        Dim m = NewModel()
        Using peer As New LinkPeer
            ' Each word packs two values as (high << 8) Or low. The second to fourth words trace
            ' to the time "2024-03-09 14:30:05": 3/24 gives month and year, 14/9 gives hour and
            ' day, and 5/30 gives second and minute. Scaled fields trace as 123 to 12.3, 5000 to
            ' 50.00, 95 to 0.95 and 1234 to 123.4. VB1 is the sixth word, 221.
            Dim words() As Integer = {(2 << 8) Or 4, (3 << 8) Or 24, (14 << 8) Or 9, (5 << 8) Or 30,
                                      220, 221, 222, 0, 0, 0, 123, 0, 0, 5000, 0, 95, 1234, 0, (3 << 8) Or 2}
            ' Register 10000 holds the record count (1), and the record itself starts at 10002.
            ' The second read is asserted to ask for 19 words, the length of this array.
            peer.Registers(10000) = 1
            For i = 0 To words.Length - 1
                peer.Registers(10002 + i) = CUShort(words(i))
            Next
            Common.ComCmd.ReadEventLog = True
            LoopStep(m, 7)
            Dim r = EventRecord(0)
            Assert.Equal("故障事件", r.EventType)
            Assert.Equal("S1负载过流跳闸", r.EventItem)
            Assert.Equal("2024-03-09 14:30:05", r.EventTime)
            Assert.Equal("221", r.VB1)
            Assert.Equal("12.3", r.IA)
            Assert.Equal("50.00", r.Frequency1)
            Assert.Equal("0.95", r.PF)
            Assert.Equal("123.4", r.kW)
            Assert.Equal("S1电压正常", r.VoltStatus1)
            Assert.Equal("S2电压无", r.VoltStatus2)
            Assert.Equal(19, Word(Frames(peer, 3)(1)))
        End Using
    End Sub

    ''' <summary>
    ''' The count register is left at 0, so the log step fills the history grid with no rows.
    ''' </summary>
    <Fact>
    Public Sub EventLogStep_EmptyLog_ListsNoRow()
        Dim m = NewModel()
        Using peer As New LinkPeer
            Dim f = Open(m, "历史记录")
            f.Hide()
            Common.ComCmd.ReadEventLog = True
            LoopStep(m, 7)
            Assert.Empty(All(Of DataGridView)(f).Single().Rows)
            Common.fr.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Step 8 writes both 10000 and 10001, in that order, and the count register ends at 0.
    ''' </summary>
    <Fact>
    Public Sub ClearEventStep_ZeroesCountAndIndex()
        Dim m = NewModel()
        Using peer As New LinkPeer
            peer.Registers(10000) = 5 : peer.Registers(10001) = 2
            Common.ComCmd.ClrEventLog = True
            LoopStep(m, 8)
            Assert.Equal({10000, 10001}, Frames(peer, 6).Select(Function(r) Addr(r)).ToArray())
            Assert.Equal(0US, peer.Registers(10000))
            Assert.False(Common.ComCmd.ClrEventLog)
        End Using
    End Sub

    ''' <summary>
    ''' Step 14 begins its reads at register 30000 and clears the ReadMoreEventLog_Big request.
    ''' </summary>
    <Fact>
    Public Sub BlackBoxStep_ReadsTheRecordList()
        Dim m = NewModel()
        Using peer As New LinkPeer
            Common.ComCmd.ReadMoreEventLog_Big = True
            LoopStep(m, 14)
            Assert.Equal(30000, Addr(Frames(peer, 3)(0)))
            Assert.False(Common.ComCmd.ReadMoreEventLog_Big)
        End Using
    End Sub
    ''' <summary>
    ''' Opening the communication screen sets OnCommunicationSet, and closing it clears the flag
    ''' again. With both flags set, step 2 reads 9 words from 3405. Row 1 shows 3405 and row 9 shows
    ''' 3413 (3405 + 8). Unlike WriteConfig, WriteComm writes all nine registers, not only the
    ''' edited one.
    ''' </summary>
    <Fact>
    Public Sub CommunicationScreen_ShowsTheDeviceWords_AndWritesTheEditedOnes()
        Dim m = NewModel()
        Open(m, "通信设置")
        Assert.True(Common.ComCmd.OnCommunicationSet)
        Common.fr.Close()
        Assert.False(Common.ComCmd.OnCommunicationSet)
        Using peer As New LinkPeer
            peer.Registers(3405) = 2 : peer.Registers(3413) = 1
            Common.ComCmd.OnCommunicationSet = True
            Common.ComCmd.RMonitorConfig = True
            LoopStep(m, 2)
            Assert.Contains(Frames(peer, 3), Function(r) Addr(r) = 3405 And Word(r) = 9)
            Using f As New Frm_Communication
                f.ShowModValue()
                Assert.Equal(2L, Row(f, 1).CValue)
                Assert.Equal(1L, Row(f, 9).CValue)
                Row(f, 1).CValue = 3
                f.WriteComm()
            End Using
            LoopStep(m, 6)
            Dim writes = Frames(peer, 6)
            Assert.Equal(Enumerable.Range(3405, 9).ToArray(), writes.Select(Function(r) Addr(r)).ToArray())
            Assert.Equal(CUShort(3), peer.Registers(3405))
        End Using
    End Sub

    ''' <summary>
    ''' Firmware 30: a description with a standard (中) and an added (发) character is written
    ''' once with the added font, and a fresh read of the font table and the words gives it back.
    ''' </summary>
    <Fact>
    Public Sub Description_WithAnAddedCharacter_IsWrittenOnceAndReadBack()
        Dim m = NewModel()
        Using link As New StandInLink("HAT820", usb:=True)
            Common.ContrMonitorSofVersionNum = 30
            NewReadWriteFont.CommonStr = ""
            Common.WorkNum = 1
            Common.ComCmd.RConfig = True
            ' Cycle keeps running Main_Cycle until the request flag clears, so each read or write
            ' goes through the full loop.
            Assert.True(Cycle(m, Function() Not Common.ComCmd.RConfig))
            Define_820.Config_string.控制器描述1 = "Gen 中发"
            Common.ComCmd.WConfig = True
            Assert.True(Cycle(m, Function() Not Common.ComCmd.WConfig))
            ' The font text and the description are both cleared before the second read, so the
            ' asserted string can only come back from the device.
            NewReadWriteFont.CommonStr = ""
            Define_820.Config_string.控制器描述1 = ""
            Common.ComCmd.RConfig = True
            Assert.True(Cycle(m, Function() Not Common.ComCmd.RConfig))
            Common.ContrMonitorSofVersionNum = 20
            Assert.Equal("Gen 中发", Define_820.Config_string.控制器描述1)
        End Using
    End Sub

    ''' <summary>
    ''' Runs at most 300 Main_Cycle calls and checks done before each one. It returns False when the
    ''' condition never holds, so a stalled loop fails the assertion instead of hanging.
    ''' </summary>
    Private Shared Function Cycle(ByVal m As Global.HAT820.HAT820, ByVal done As Func(Of Boolean)) As Boolean
        For i = 1 To 300
            If done() Then Return True
            ClosingMessages(Sub() m.Main_Cycle())
        Next
        Return False
    End Function
End Class
