Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports NorleNix
Imports HAT820
Imports Xunit

''' <summary>The HAT880 model as the program joins it: tree, screens, file, work loop, monitor.</summary>
Public Class Hat880Tests

    Private Shared Function Blocks() As BigConfig()
        Return Global.HAT880.WorkMain_880.Blocks()
    End Function

    Private Shared Function TempFile(ByVal name As String) As String
        ' A new GUID directory per call keeps files from different tests apart.
        Dim d = Path.Combine(Path.GetTempPath(), "hat880" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return Path.Combine(d, name)
    End Function

    ''' <summary>The device holds the same values as the blocks</summary>
    Private Shared Sub Mirror(ByVal peer As LinkPeer)
        ' Each register at a parameter's address gets its local value, so reading back finds no
        ' differences. A later write then sends only the words changed afterwards.
        For Each b In Blocks()
            For Each c In b.ConfigList
                peer.Registers(c.Address) = c.IndataValue
            Next
        Next
    End Sub

    <Fact>
    Public Sub EveryTreeNodeOpensItsScreen()
        ' Both variants lack sensor and communication nodes, and only HAT880S has the 同步 node.
        ' Every node must open a visible window.
        For Each name In {"HAT880", "HAT880S"}
            Dim m = NewModel(name)
            Dim keys = AllNodes(Tree(m).Nodes).Select(Function(n) n.Name).ToList()
            Assert.DoesNotContain("传感器设置", keys)
            Assert.DoesNotContain("通信设置", keys)
            Assert.Equal(name = "HAT880S", keys.Contains("同步"))
            For Each key In keys
                Dim f = Open(m, key)
                Assert.True(f IsNot Nothing AndAlso f.Visible, key)
            Next
            Assert.IsType(Of Global.HAT881.frmWatch880)(Open(m, "实时监控"))
            Assert.IsType(Of Global.HAT880.Frm_Power_880)(Open(m, "电力监控1"))
            Assert.IsType(Of Global.HAT880.Frm_Power_880_2)(Open(m, "电力监控2"))
            Assert.IsType(Of Frm_Stop)(Open(m, "定时不开机"))
            Assert.IsType(Of Frm_StartStop)(Open(m, "定时开停机"))
            ' The last window is closed before the next model is built.
            Common.fr.Close()
        Next
    End Sub

    <Fact>
    Public Sub SyncVariantTakesTheSyncTables_OthersTheNoSyncTables()
        NewModel("HAT880S")
        ' HAT880S selects the sync tables; any other name, even a different case, selects the
        ' no-sync ones.
        Assert.Same(Input_Sync_C, Input_C)
        Assert.Same(Output_Sync_E, Output_E)
        NewModel("hat880s")                                 ' exact, case-sensitive name
        Assert.Same(Input_NoSync_C, Input_C)
    End Sub

    <Fact>
    Public Sub TreeTextFollowsTheLanguage_KeysStay()
        ' Node Name keys stay Chinese while Text follows the language. The language is reset at
        ' the end.
        Dim m = NewModel()
        Common.Language = Common._Language.繁体中文
        Dim tv = Tree(m)
        Assert.Equal("模塊配置", tv.Nodes("模块配置").Text)
        Common.Language = Common._Language.英文
        tv = Tree(m)
        Assert.Equal("Scheduled NotRun", tv.Nodes.Find("定时不开机", True)(0).Text)
        Common.Language = Common._Language.简体中文
    End Sub

    <Fact>
    Public Sub ScheduleScreens_EditTheirOwnWordsOfBlock2600()
        Dim m = NewModel()
        For n = 2 To 7
            ' Schedule n's screen carries tag n - 2. Closing the form stores row 8 at index 24 +
            ' 9(n - 2) + 7, so n = 2 gives 31 and n = 7 gives 76.
            Dim f = Open(m, "定时开机" & n)
            Assert.Equal(n - 2, CInt(f.Tag))
            Row(f, 8).CValue = 100 + n                    ' ninth word of schedule n
            f.Close()
            Assert.Equal(CUShort(100 + n), BigConfig_2600.ConfigList(24 + 9 * (n - 2) + 7).IndataValue)
        Next
        Dim s = Open(m, "定时不开机")
        ' Row 1 of 定时不开机 lands at index 15 of the 2600 group.
        Row(s, 1).CValue = 5
        s.Close()
        Assert.Equal(5US, BigConfig_2600.ConfigList(15).IndataValue)
        Dim r1 = Open(m, "定时开停机")
        Assert.Equal(CLng(BigConfig_2600.ConfigList(0).IndataValue), Row(r1, 1).CValue)
    End Sub

    <Fact>
    Public Sub SaveThenLoad_GivesTheBlocksAndThePictureBack()
        Dim m = NewModel()
        Dim f = Open(m, "延时")
        Row(f, 2).CValue = 77                       ' pulled from the open screen by SaveFile
        Dim k = 0
        For Each b In Blocks()
            ' Each group's last entry gets 1000 + its position, so a mix-up between groups would
            ' show.
            b.ConfigList(b.ConfigList.Count - 1).IndataValue = CUShort(1000 + k)
            k += 1
        Next
        PicDefine.ListPicDataStr.Clear()
        ' The picture is 3840 entries and only entry 5 is non-zero. After loading, the pixel at
        ' column 5, row 7 must be black and row 6 white.
        For i = 0 To 3839
            PicDefine.ListPicDataStr.Add(If(i = 5, &H81UI, 0UI))
        Next
        Dim file = TempFile("a.hgm")
        Assert.True(m.SaveFile(file))
        Dim saved = Blocks().Select(Function(b) b.ConfigList.Select(Function(c) c.IndataValue).ToArray()).ToArray()
        Assert.Equal(77US, BigConfig_2000.ConfigList(1).IndataValue)
        ' The saved file must not hold a 3600 group.
        Assert.DoesNotContain("Config_3600", IO.File.ReadAllText(file))

        ' A fresh model with an empty picture list proves that the values come from the file.
        m = NewModel()
        PicDefine.ListPicDataStr.Clear()
        f = Open(m, "延时")
        Assert.True(m.LoadFile(file))
        Dim loaded = Blocks().Select(Function(b) b.ConfigList.Select(Function(c) c.IndataValue).ToArray()).ToArray()
        Assert.Equal(saved, loaded)
        Assert.Equal(77L, Row(f, 2).CValue)          ' pushed to the open screen
        Assert.Equal(3840, PicDefine.ListPicDataStr.Count)
        Assert.Equal(CByte(&H81), PicDefine.PicData(0, 5))
        Assert.True(Common.isLoadPicture)
        Assert.Equal(Drawing.Color.Black.ToArgb(), PicDefine.userPagePic.GetPixel(5, 7).ToArgb())
        Assert.Equal(Drawing.Color.White.ToArgb(), PicDefine.userPagePic.GetPixel(5, 6).ToArgb())
    End Sub

    <Fact>
    Public Sub SaveRefusesOtherNames_LoadRefusesAFileWithoutThePasswordFlag()
        Dim m = NewModel()
        ' Saving needs a .hgm extension and a name before it.
        Assert.False(m.SaveFile(TempFile("a.txt")))
        Assert.False(m.SaveFile(".hgm"))
        Dim file = TempFile("b.hgm")
        IO.File.WriteAllText(file, "<Controller><Config><Config_2000><N0001 Value=""9""/></Config_2000></Config></Controller>")
        ' A file without IFWriteContrPassword is refused, and group 2000 keeps its default of 10.
        Assert.False(m.LoadFile(file))
        Assert.Equal(10US, BigConfig_2000.ConfigList(0).IndataValue)
    End Sub

    <Fact>
    Public Sub LoadFile_ShortPictureCountsAsNone_ExtraWordsFailTheLoad()
        Dim m = NewModel()
        Open(m, "延时")
        Dim file = TempFile("c.hgm")
        IO.File.WriteAllText(file, "<Controller><Info><IFWriteContrPassword>1</IFWriteContrPassword></Info><Config>" &
                             "<Config_2000><N0001 Value=""9""/></Config_2000><Strs><PicData><N001 Value=""0000FF""/></PicData></Strs></Config></Controller>")
        ' A one-entry picture in the file counts as no picture, so the list is emptied and
        ' isLoadPicture stays False.
        PicDefine.ListPicDataStr.Add(1UI)
        Assert.True(m.LoadFile(file))
        Assert.Equal(9US, BigConfig_2000.ConfigList(0).IndataValue)
        Assert.True(Global.HAT820.Define_820.IFWriteContrPassword)
        Assert.Empty(PicDefine.ListPicDataStr)
        Assert.False(Common.isLoadPicture)

        ' 34 words overflow the 33-word 2000 group, so the load fails.
        Dim words = String.Concat(Enumerable.Range(0, 34).Select(Function(i) "<N" & i & " Value=""1""/>"))
        IO.File.WriteAllText(file, "<Controller><Info><IFWriteContrPassword>0</IFWriteContrPassword></Info><Config>" &
                             "<Config_2000>" & words & "</Config_2000></Config></Controller>")
        Assert.False(m.LoadFile(file))
    End Sub

    <Fact>
    Public Sub ReadConfigStep_ReadsTheEightBlocks()
        Dim m = NewModel()
        Using peer As New LinkPeer
            peer.Registers(2000) = 11
            peer.Registers(3434) = 222
            Common.ComCmd.RConfig = True
            ' LoopStep sets WorkNum to 2, so with RConfig set the cycle runs step 3.
            LoopStep(m, 3)
            Dim reads = Frames(peer, 3)
            Assert.Equal({2000, 2200, 2400, 2600, 2800, 3000, 3200, 3400}, reads.Select(Function(r) Addr(r)).ToArray())
            ' One read per group, with these word counts. Register 3434 is index 34, the last of
            ' the 35 words at 3400.
            Assert.Equal({33, 33, 17, 78, 28, 18, 60, 35}, reads.Select(Function(r) Word(r)).ToArray())
            Assert.Equal(11US, BigConfig_2000.ConfigList(0).IndataValue)
            Assert.Equal(222US, BigConfig_3400.ConfigList(34).IndataValue)
            Assert.True(Common.ReadValueFlag)
            Assert.False(Common.ComCmd.RConfig)
        End Using
    End Sub

    <Fact>
    Public Sub ReadConfigStep_NoReply_KeepsTheBlocksAndStartsOver()
        Dim m = NewModel()
        Using peer As New LinkPeer
            ' With bad CRCs every read fails. The groups keep their defaults, WorkNum returns to 0
            ' and ReadValueFlag stays False.
            peer.BadCrc = True
            peer.Registers(2000) = 11
            Common.ComCmd.RConfig = True
            LoopStep(m, 3)
            Assert.Equal(10US, BigConfig_2000.ConfigList(0).IndataValue)
            Assert.Equal(CByte(0), Common.WorkNum)
            Assert.False(Common.ReadValueFlag)
        End Using
    End Sub

    <Fact>
    Public Sub WriteConfigStep_WritesOnlyTheChangedWords_WithThePower()
        Dim m = NewModel()
        Using peer As New LinkPeer
            ' After mirroring, only 2800 index 4 differs, so exactly one function-6 frame goes to
            ' 2804.
            Mirror(peer)
            BigConfig_2800.ConfigList(4).IndataValue = 321
            BigConfig_3400.ConfigList(5).IndataValue = 7        ' baud rate: kept as the device holds it
            Common.ComCmd.WConfig = True
            LoopStep(m, 4)
            Dim writes = Frames(peer, 6)
            Assert.Single(writes)
            Assert.Equal(2804, Addr(writes(0)))
            Assert.Equal(321, Word(writes(0)))
            Assert.DoesNotContain(3600, Frames(peer, 3).Select(Function(r) Addr(r)))
            Assert.False(Common.ComCmd.WConfig)

            peer.Requests.Clear()
            BigConfig_2800.ConfigList(4).IndataValue = 322
            ' Power level 0 sends no writes, but WConfig is still cleared.
            Common.OperatePower = 0
            Common.ComCmd.WConfig = True
            LoopStep(m, 4)
            Assert.Empty(Frames(peer, 6))
            Assert.False(Common.ComCmd.WConfig)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorScreen_ReadsTheStatusWords_ShowsThem_AndSendsItsCommands()
        Dim m = NewModel()
        Using peer As New LinkPeer
            peer.Registers(503) = &H2                      ' S1 合闸失败
            peer.Registers(1100) = 26
            peer.Registers(1106) = 9
            Dim f = Open(m, "实时监控")
            Assert.True(Common.ComCmd.RMonitorConfig)
            ' Two reads start at 500: a 13-word one from the shared cycle and the 42 words from
            ' WatchStep.
            LoopStep(m, 2)
            Dim reads = Frames(peer, 3).Where(Function(r) Addr(r) = 500).ToList()
            Assert.Equal({13, 42}, reads.Select(Function(r) Word(r)).ToArray())
            ' Timer1_Tick is private, so reflection calls it to refresh the window without waiting
            ' for the timer.
            f.GetType().GetMethod("Timer1_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
            Assert.Contains("S1合闸失败", Ctl(Of ListBox)(f, "ListBox2").Items.Cast(Of String))
            Assert.StartsWith("2026-", Ctl(Of Label)(f, "Label21").Text)
            Assert.EndsWith(":09", Ctl(Of Label)(f, "Label21").Text)

            ' The button sets WorkNum 8. The next cycle sends one function-5 coil write to 15004
            ' with word 0 and clears RemoteControl.
            Ctl(Of Button)(f, "Button11").PerformClick()   ' 手动
            Assert.Equal(CByte(8), Common.WorkNum)
            ClosingMessages(Sub() m.Main_Cycle())
            Dim coil = Frames(peer, 5).Single()
            Assert.Equal(15004, Addr(coil))
            Assert.Equal(0, Word(coil))
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)
            f.Close()
            ' Closing the monitor window clears RMonitorConfig, so WatchStep stops.
            Assert.False(Common.ComCmd.RMonitorConfig)
        End Using
    End Sub
End Class
