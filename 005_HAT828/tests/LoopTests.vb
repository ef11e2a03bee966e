''' <summary>
''' Tests the controller communication loop one step at a time against a LinkPeer's registers. Each
''' test seeds registers or block values, raises a ComCmd flag, runs one step through Ui.RunStep and
''' checks the frames the peer received, grouped by function, along with what is left behind. Step 3
''' reads the eight configuration blocks, or first the font when none is known. Step 4 writes only
''' the changed words, steps 7 and 8 read and clear the event log, and a bad CRC reply fails its
''' step.
''' </summary>
Public Class LoopTests
    Public Sub New()
        Ui.Setup()
    End Sub

    ''' <summary>
    ''' The eight blocks are in address order, which is the order of the read frames asserted below.
    ''' </summary>
    Private Shared Function Blocks() As BigConfig()
        Return {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000, BigConfig_3200, BigConfig_3400}
    End Function

    <Fact>
    Public Sub ReadConfigStep_ReadsEveryBlockFromTheController()
        Using peer As New LinkPeer
            For Each b In Blocks()
                For Each c In b.ConfigList
                    ' Each register holds its address minus 1990 (2000 gives 10), so every word
                    ' has its own value and a misplaced word shows up.
                    peer.Registers(c.Address) = CUShort(c.Address - 1990)
                Next
            Next
            Common.ComCmd.RConfig = True
            Ui.RunStep(3)
            Assert.False(Common.ComCmd.RConfig)
            Assert.Equal(New Integer() {2000, 2200, 2400, 2600, 2800, 3000, 3200, 3400}, Ui.Frames(peer, 3).Select(Function(f) f.Item1).ToArray())
            ' For read frames Item2 is the word count, so block 2000 is fetched in a single
            ' 43-word request.
            Assert.Equal(43, Ui.Frames(peer, 3)(0).Item2)
            For Each b In Blocks()
                For Each c In b.ConfigList
                    Assert.Equal(CUShort(c.Address - 1990), c.IndataValue)
                    ' After a read, both copies of each word match the controller.
                    Assert.Equal(c.IndataValue, c.ModValue)
                Next
            Next
            Assert.Equal("HAT828", Common.LableModeName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadConfigStep_DescriptionEndingInHalfAPair_IsReadBack()
        Using peer As New LinkPeer
            ' "a" and ten "中" packed as the program packs them (FA00 per 中), cut at 20 bytes, so
            ' the last byte is the first half of a pair
            string_Conversion_A("a" & StrDup(10, "中"c), BigConfig_3400, 15)
            For Each b In Blocks()
                For Each c In b.ConfigList
                    peer.Registers(c.Address) = c.IndataValue
                Next
            Next
            ' The last register of the description holds FA00, which is only the first half of a 中
            ' pair.
            Assert.Equal(&HFA00US, peer.Registers(BigConfig_3400.ConfigList(24).Address))
            Common.ComCmd.RConfig = True
            Ui.RunStep(3)
            Assert.True(Common.ReadValueFlag)
            ' The dangling half is dropped, so nine 中 come back, and the read still counts as
            ' successful.
            Assert.Equal("a" & StrDup(9, "中"c), Config_string.控制器描述1)
        End Using
    End Sub

    <Fact>
    Public Sub ReadConfigStep_FirstReadsTheFontWhenItIsNotKnown()
        Using peer As New LinkPeer
            peer.Registers(20000) = 1
            peer.Registers(20001) = 2
            peer.Registers(20004) = AscW("中")
            peer.Registers(20005) = AscW("文")
            ' An empty StrWord makes step 3 switch WorkNum to 12 and leave RConfig raised instead
            ' of reading blocks.
            ZK.StrWord = ""
            Common.ComCmd.RConfig = True
            Ui.RunStep(3)
            Assert.Equal(12, CInt(Common.WorkNum))
            Assert.True(Common.ComCmd.RConfig)
            Ui.RunStep(13)
            ' Register 20000 = 1 ends up as ZK_Num_CustomHZ, and the codes at 20004 and 20005
            ' become the text.
            Assert.Equal("中文", ZK.StrWord)
            Assert.Equal(1, ZK.ZK_Num_CustomHZ)
        End Using
    End Sub

    <Fact>
    Public Sub WriteConfigStep_WritesOnlyTheChangedWords()
        Using peer As New LinkPeer
            For Each b In Blocks()
                For Each c In b.ConfigList
                    peer.Registers(c.Address) = c.IndataValue
                Next
            Next
            BigConfig_2200.ConfigList(3).IndataValue = 7
            BigConfig_3000.ConfigList(0).IndataValue = 12
            Common.ComCmd.WConfig = True
            Ui.RunStep(4)
            Assert.False(Common.ComCmd.WConfig)
            ' Only the two edited words go out, as function-6 frames of address and value, and the
            ' peer register takes the new value.
            Assert.Equal({Tuple.Create(2203, 7), Tuple.Create(3000, 12)}, Ui.Frames(peer, 6).ToArray())
            Assert.Equal(7US, peer.Registers(2203))
        End Using
    End Sub

    <Fact>
    Public Sub WriteConfigStep_WithoutWriteRight_SendsNothing()
        Using peer As New LinkPeer
            BigConfig_2200.ConfigList(3).IndataValue = 7
            ' With OperatePower 3 no request reaches the peer, but WConfig is still cleared, so
            ' the write is not retried.
            Common.OperatePower = 3
            Common.ComCmd.WConfig = True
            Ui.RunStep(4)
            Assert.False(Common.ComCmd.WConfig)
            Assert.Empty(peer.Requests)
        End Using
    End Sub

    <Fact>
    Public Sub BadReply_FailsTheStep_AndTheNextCycleClearsPendingCommands()
        Using peer As New LinkPeer
            ' A corrupted CRC makes ReadWriteData return False and set ComData_Err. The next step
            ' then leaves WorkNum at 0.
            peer.BadCrc = True
            Assert.False(Common_828.ReadWriteData(1, 3, 2000, 2))
            Assert.True(Common.ComData_Err)
            Common.ComCmd.RemoteControl = 9
            Ui.RunStep(2)
            Assert.Equal(0, CInt(Common.WorkNum))
            ' The next main cycle drops the pending remote command (9) instead of sending it.
            WorkMain_828.Main_BigCycle()
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)
        End Using
    End Sub

    <Fact>
    Public Sub EventLogSteps_ReadDecodesRecordsIntoHistoryScreen_ClearZeroesTheLog()
        Using peer As New LinkPeer
            ' One record: 10002 packs type and item, 10003 packs year and month, and the measured
            ' words follow from 10006.
            peer.Registers(10000) = 1
            peer.Registers(10002) = &H101US        ' 警告事件, item 1
            peer.Registers(10003) = &H318US        ' 2024-03
            peer.Registers(10006) = 231            ' VA1
            peer.Registers(10012) = 1234           ' IA in tenths
            peer.Registers(10015) = 5000           ' Frequency1 in hundredths
            Dim f = CType(Ui.OpenNode("历史记录"), Frm_Event)
            f.BtnRead.PerformClick()
            Assert.True(Common.ComCmd.ReadEventLog)
            Ui.RunStep(7)
            Assert.False(Common.ComCmd.ReadEventLog)
            Assert.Equal(1, f.Grid.Rows.Count)
            Dim row = f.Grid.Rows(0)
            Assert.Equal("警告事件", row.Cells("EventType").Value)
            Assert.Equal("S2负载过流警告", row.Cells("EventItem").Value)
            Assert.StartsWith("2024-03-", CStr(row.Cells("EventTime").Value))
            Assert.Equal("231", row.Cells("VA1").Value)
            ' 1234 tenths is shown as 123.4, and 5000 hundredths as 50.00 with two decimals.
            Assert.Equal("123.4", row.Cells("IA").Value)
            Assert.Equal("50.00", row.Cells("Frequency1").Value)

            Common.ComCmd.ClrEventLog = True
            ' Step 8 zeroes the record count in the controller and also empties the open grid.
            Ui.RunStep(8)
            Assert.Equal(0US, peer.Registers(10000))
            Assert.Equal(0, f.Grid.Rows.Count)
            f.Close()
        End Using
    End Sub
End Class
