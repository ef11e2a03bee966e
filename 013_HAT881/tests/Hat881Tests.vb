Imports NorleNix
Imports HAT881
Imports Xunit
Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' These tests share global state (Common, the BigConfig blocks, Ui), so parallel runs are disabled
''' and each test begins with Ui.Init.
''' </summary>
Public Class Hat881Tests

    ''' <summary>
    ''' Byte 1 of a recorded request is its function code. The matches are copied under the list's
    ''' lock, so the caller gets its own list.
    ''' </summary>
    Private Shared Function Frames(ByVal peer As LinkPeer, ByVal fn As Byte) As List(Of Byte())
        SyncLock peer.Requests
            Return peer.Requests.Where(Function(r) r(1) = fn).ToList()
        End SyncLock
    End Function

    ''' <summary>
    ''' The start address is big-endian in bytes 2 and 3, so 0x0A, 0xF7 gives 2807.
    ''' </summary>
    Private Shared Function AddrOf_(ByVal r() As Byte) As Integer
        Return r(2) * 256 + r(3)
    End Function

    ''' <summary>The device holds what the blocks hold now, so a write step sends only edits.</summary>
    Private Shared Sub Mirror(ByVal peer As LinkPeer)
        ' After this, the peer's registers equal every block's current values, so any difference a
        ' write step finds comes from an edit the test makes.
        For Each b In {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000,
                       BigConfig_3200, BigConfig_3400, BigConfig_4000, BigConfig_4500, BigConfig_4800, BigConfig_5000}
            For Each c In b.ConfigList
                peer.Registers(c.Address) = c.IndataValue
            Next
        Next
    End Sub

    ''' <summary>
    ''' Depth-first, parent before children, so the order is stable for comparing two trees.
    ''' </summary>
    Private Shared Sub AllNodes(ByVal nodes As TreeNodeCollection, ByVal acc As List(Of TreeNode))
        For Each n As TreeNode In nodes
            acc.Add(n)
            AllNodes(n.Nodes, acc)
        Next
    End Sub

    <Theory>
    <InlineData(Common._Language.繁体中文)>
    <InlineData(Common._Language.英文)>
    Public Sub Tree_OtherLanguagesHaveTheSameNodes(ByVal lang As Common._Language)
        ' The tree built with the default language gives the reference node names. Names stay the
        ' same in other languages while the texts change, so Open("开关") still works and the form
        ' caption takes the translated node text.
        Ui.Init()
        Dim keys As New List(Of TreeNode)
        AllNodes(Ui.TV.Nodes, keys)
        Ui.Init(lang)
        Dim nodes As New List(Of TreeNode)
        AllNodes(Ui.TV.Nodes, nodes)
        Assert.Equal(keys.Select(Function(n) n.Name), nodes.Select(Function(n) n.Name))
        Assert.IsType(Of Frm_ATS)(Ui.Open("开关"))
        Assert.Equal(Ui.TV.Nodes.Find("开关", True)(0).Text, Common.fr.Text)
    End Sub

    <Fact>
    Public Sub Tree_EveryNodeOpensItsScreen()
        ' The node is added by hand, as the program adds it only under calibration permission.
        Ui.Init()
        '程序按校准权限在模块校准下加入数据校准
        Ui.TV.Nodes("模块校准").Nodes.Add("数据校准", "数据校准")
        Dim nodes As New List(Of TreeNode)
        AllNodes(Ui.TV.Nodes, nodes)
        Assert.Contains(nodes, Function(n) n.Name = "开关")
        For Each n In nodes
            Dim f = Ui.Open(n.Name)
            Assert.True(f IsNot Nothing, n.Name)
            Assert.True(f.Visible, n.Name)
            Select Case n.Name
                Case "逐级投切" : Assert.IsType(Of Frm_SBSOption)(f)
                ' Tag is the zero-based group or module index, so "负载19-24" is group 3 and
                ' "扩展输入控制6" is module 5.
                Case "负载1-6" : Assert.IsType(Of Frm_Load_n)(f) : Assert.Equal(0, CInt(f.Tag))
                Case "负载19-24" : Assert.IsType(Of Frm_Load_n)(f) : Assert.Equal(3, CInt(f.Tag))
                Case "扩展输入控制6" : Assert.IsType(Of Frm_ExtendInput)(f) : Assert.Equal(5, CInt(f.Tag))
                Case "扩展输出控制3" : Assert.IsType(Of Frm_ExtendOutput)(f) : Assert.Equal(2, CInt(f.Tag))
                Case "扩展输出口" : Assert.IsType(Of Frm_WatchExtendOutput)(f)
                Case "实时监控" : Assert.IsType(Of frmWatch880)(f)
                Case "开关" : Assert.IsType(Of Frm_ATS)(f)
                Case "数据校准" : Assert.IsType(Of frm_Adjust)(f)
            End Select
        Next
    End Sub

    <Fact>
    Public Sub SettingsScreen_EditLandsInItsBlockOnClose()
        Ui.Init()
        Dim f = CType(Ui.Open("延时"), Frm_Delay)
        Dim row = f.Controls(0).Controls.OfType(Of UserControl.EditConfig_).First()
        Assert.Equal(CLng(BigConfig_2000.ConfigList(0).IndataValue), row.CValue)
        ' The edit reaches the block only when the screen closes, and opening another screen
        ' closes it.
        row.CValue = 33
        Ui.Open("频率")
        Assert.Equal(CUShort(33), BigConfig_2000.ConfigList(0).IndataValue)

        '扩展输出模块 3 的第一个参数是 4800 组第 80 个
        Dim o = CType(Ui.Open("扩展输出控制3"), Frm_ExtendOutput)
        o.Controls(0).Controls.OfType(Of UserControl.EditConfig_).First().CValue = 7
        Ui.Open("模块设置")
        Assert.Equal(CUShort(7), BigConfig_4800.ConfigList(80).IndataValue)
        ' The check that index 0 is unchanged shows module 3 wrote at its own offset, not at the
        ' start of the block.
        Assert.NotEqual(CUShort(7), BigConfig_4800.ConfigList(0).IndataValue)

        '逐级投切（008 的窗口）：控制方式在 4000 组第 1 个
        Dim s = CType(Ui.Open("逐级投切"), Frm_SBSOption)
        s.ComboBox1.SelectedIndex = 1
        Ui.Open("模块设置")
        Assert.Equal(CUShort(1), BigConfig_4000.ConfigList(1).IndataValue)
    End Sub

    <Fact>
    Public Sub SaveThenLoad_GivesTheBlocksBack()
        Ui.Init()
        Ui.Open("延时")
        BigConfig_2200.ConfigList(5).IndataValue = 1234
        BigConfig_4000.ConfigList(499).IndataValue = 4321
        BigConfig_5000.ConfigList(3).IndataValue = 9
        ' The snapshot is taken after the edits to other blocks. The 99 written after saving must
        ' come back as the saved value.
        Dim before = {BigConfig_2000, BigConfig_4500, BigConfig_4800}.SelectMany(Function(b) b.ConfigList.Select(Function(c) c.IndataValue)).ToArray()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hgm")
        Try
            Assert.True(Ui.Model.SaveFile(file))
            BigConfig_2200.ConfigList(5).IndataValue = 0
            BigConfig_4000.ConfigList(499).IndataValue = 0
            BigConfig_5000.ConfigList(3).IndataValue = 0
            BigConfig_2000.ConfigList(1).IndataValue = 99
            Assert.True(Ui.Model.LoadFile(file))
            Assert.Equal(CUShort(1234), BigConfig_2200.ConfigList(5).IndataValue)
            Assert.Equal(CUShort(4321), BigConfig_4000.ConfigList(499).IndataValue)
            Assert.Equal(CUShort(9), BigConfig_5000.ConfigList(3).IndataValue)
            Assert.Equal(before, {BigConfig_2000, BigConfig_4500, BigConfig_4800}.SelectMany(Function(b) b.ConfigList.Select(Function(c) c.IndataValue)).ToArray())
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub SaveAndLoad_RefuseWrongNameAndFileWithoutPasswordFlag()
        Ui.Init()
        Ui.Open("延时")
        ' A name without the .hgm extension is refused before anything is written.
        Assert.False(Ui.Model.SaveFile(IO.Path.Combine(IO.Path.GetTempPath(), "x.txt")))
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hgm")
        ' A well-formed file that lacks the password flag is refused, and its 77 must not reach
        ' the block.
        IO.File.WriteAllText(file, "<Controller><Config><Config_2000><N0001 Value=""77""/></Config_2000></Config></Controller>")
        Try
            Assert.False(Ui.Model.LoadFile(file))
            Assert.NotEqual(CUShort(77), BigConfig_2000.ConfigList(0).IndataValue)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ReadConfigStep_ReadsEveryBlockFromTheDevice()
        Ui.Init()
        Using peer As New LinkPeer
            ' A register address maps to block start plus list index: 2003 is index 3 of the 2000
            ' block, 4499 is index 499 of the 4000 block, and 5029 is index 29 of the 5000 block.
            peer.Registers(2003) = 11
            peer.Registers(4499) = 22
            peer.Registers(5029) = 33
            ZK.StrWord = "测"
            Common.ComCmd.RConfig = True
            Common.WorkNum = 2
            Ui.Model.Main_Cycle()
            Assert.False(Common.ComCmd.RConfig)
            Assert.Equal(CUShort(11), BigConfig_2000.ConfigList(3).IndataValue)
            Assert.Equal(CUShort(22), BigConfig_4000.ConfigList(499).IndataValue)
            Assert.Equal(CUShort(33), BigConfig_5000.ConfigList(29).IndataValue)
            Dim starts = Frames(peer, 3).Select(AddressOf AddrOf_).ToList()
            ' Each of the twelve block start addresses must appear as the start of some function-3
            ' request.
            For Each a In {2000, 2200, 2400, 2600, 2800, 3000, 3200, 3400, 4000, 4500, 4800, 5000}
                Assert.Contains(a, starts)
            Next
            Assert.True(Common.ReadValueFlag)
        End Using
    End Sub

    <Fact>
    Public Sub ReadConfigStep_FailedReadRestartsTheLoop()
        Ui.Init()
        Using peer As New LinkPeer
            ' With no answer, the step resets WorkNum to 0 and the block keeps the 10 it held
            ' after Ui.Init.
            peer.Silent = True
            ZK.StrWord = "测"
            Common.ComCmd.RConfig = True
            Common.WorkNum = 2
            Ui.Model.Main_Cycle()
            Assert.Equal(CByte(0), Common.WorkNum)
            Assert.Equal(CUShort(10), BigConfig_2000.ConfigList(0).IndataValue)
        End Using
    End Sub

    <Fact>
    Public Sub WriteConfigStep_WritesOnlyEditedWords()
        Ui.Init()
        Using peer As New LinkPeer
            Mirror(peer)
            ' Index 7 of the 2800 block is register 2807, the only word that differs from the
            ' mirror.
            BigConfig_2800.ConfigList(7).IndataValue = 125
            ZK.StrWord = "测"
            Common.OperatePower = 1
            Common.ComCmd.WConfig = True
            Common.WorkNum = 3
            Ui.Model.Main_Cycle()
            Assert.False(Common.ComCmd.WConfig)
            Dim w = Frames(peer, 6).Where(Function(r) AddrOf_(r) = 2807).ToList()
            Assert.Single(w)
            Assert.Equal(125, w(0)(4) * 256 + w(0)(5))
            Assert.Equal(CUShort(125), peer.Registers(2807))
            ' No write may touch the unchanged blocks below 2800.
            Assert.DoesNotContain(Frames(peer, 6), Function(r) AddrOf_(r) >= 2000 And AddrOf_(r) < 2800)
        End Using
    End Sub

    <Fact>
    Public Sub WriteConfigStep_WithoutRightsWritesNothing()
        Ui.Init()
        Using peer As New LinkPeer
            Mirror(peer)
            BigConfig_2800.ConfigList(7).IndataValue = 125
            ZK.StrWord = "测"
            ' Power level 3 stops the write, yet the request flag is still cleared.
            Common.OperatePower = 3
            Common.ComCmd.WConfig = True
            Common.WorkNum = 3
            Ui.Model.Main_Cycle()
            Assert.False(Common.ComCmd.WConfig)
            Assert.Empty(Frames(peer, 6))
        End Using
    End Sub

    <Fact>
    Public Sub StatusStep_CopiesStatusWordsAndAlarms_FailureRestarts()
        Ui.Init()
        Using peer As New LinkPeer
            ' Status registers start at 500, so 541 lands in RealTimeByteData(41). The value &H4
            ' in register 500 sets the common fault flag but not the warning flag.
            peer.Registers(500) = &H4
            peer.Registers(541) = 77
            Common.WorkNum = 1
            Ui.Model.Main_Cycle()
            Assert.Equal(CUShort(77), RealTimeByteData(41))
            Assert.True(Common.公共故障报警)
            Assert.False(Common.公共警告报警)
            ' A bad CRC resets WorkNum to 0 and sets ComData_Err.
            peer.BadCrc = True
            Common.WorkNum = 1
            Ui.Model.Main_Cycle()
            Assert.Equal(CByte(0), Common.WorkNum)
            Assert.True(Common.ComData_Err)
        End Using
    End Sub

    <Fact>
    Public Sub Monitor_StartsLiveReadingAndShowsStatus()
        Ui.Init()
        Array.Clear(RealTimeByteData, 0, RealTimeByteData.Length)
        Array.Clear(RealTimeData, 0, RealTimeData.Length)
        RealTimeData(88) = 2
        BigConfig_3200.ConfigList(1).ModValue = 53
        BigConfig_3200.ConfigList(3).ModValue = 0
        Dim w = CType(Ui.Open("实时监控"), frmWatch880)
        Assert.True(Common.ComCmd.RMonitorConfig)
        ' The timer is stopped and Timer1_Tick is invoked through reflection, so exactly one
        ' update runs, in order, before the asserts.
        w.Timer1.Stop()
        Dim tick = GetType(frmWatch880).GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        tick.Invoke(w, {w, EventArgs.Empty})
        Assert.StartsWith("S1电压正常", w.lbl_Status_S1.Text)
        Assert.True(w.BtnA_1.Visible)
        Assert.False(w.BtnA_2.Visible)
        ' Opening another screen closes the monitor, which clears the live-read flag.
        Ui.Open("模块设置")
        Assert.False(Common.ComCmd.RMonitorConfig)
    End Sub

    <Fact>
    Public Sub Monitor_AnsweredLoadTransferPromptSendsNoLaterCancel()
        Ui.Init()
        Array.Clear(RealTimeByteData, 0, RealTimeByteData.Length)
        Dim w = CType(Ui.Open("实时监控"), frmWatch880)
        w.Timer1.Stop()
        '最大化的子窗体在 Mono 下使 DoEvents 不返回
        w.WindowState = FormWindowState.Normal
        ' Bit 13 of status word 11 raises the frmConfirm prompt. The Tick call does not return
        ' while it is open, so a 100 ms UI timer clicks OK from inside that wait.
        RealTimeByteData(11) = 1 << 13
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each c In Application.OpenForms.OfType(Of frmConfirm)().ToList()
                                        c.OKButton.PerformClick()
                                    Next
                                End Sub
        answer.Start()
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(frmWatch880).GetMethod("Timer1_Tick", flags).Invoke(w, {w, EventArgs.Empty})
        answer.Dispose()
        Assert.Equal(27UI, Common.ComCmd.RemoteControl)
        Common.ComCmd.RemoteControl = 0
        ' The prompt's own 10 s timeout passes; a prompt left alive would now send Cancel (28).
        Dim prompt = GetType(frmWatch880).GetField("confirm", flags).GetValue(w)
        ' Setting the prompt's start time to Date.MinValue puts its timeout in the past. Pumping
        ' messages for 500 ms then lets any live prompt act, and RemoteControl must stay 0.
        GetType(frmConfirm).GetField("timer", flags).SetValue(prompt, Date.MinValue)
        Dim until = Now.AddMilliseconds(500)
        While Now < until
            Application.DoEvents()
        End While
        Assert.Equal(0UI, Common.ComCmd.RemoteControl)
        RealTimeByteData(11) = 0
        Ui.Open("模块设置")
    End Sub

    ''' <summary>Clicks a monitor button, closes the screen and runs one loop step.</summary>
    Private Shared Function ClickAndRun(ByVal peer As LinkPeer, ByVal pick As Func(Of frmWatch880, Button)) As Byte()
        Dim w = CType(Ui.Open("实时监控"), frmWatch880)
        w.Timer1.Stop()
        Dim b = pick(w)
        ' The parent is enabled and the button shown by hand because their state normally follows
        ' live data. The click must set WorkNum to 8.
        b.Parent.Enabled = True
        b.Visible = True
        b.PerformClick()
        Assert.Equal(CByte(8), Common.WorkNum)
        '最大化的子窗体在 Mono 下使 DoEvents 不返回，发送前先关闭
        Common.fr.Close()
        Common.fr = Nothing
        Ui.Model.Main_Cycle()
        ' The last function-5 request is the command the loop step sent.
        Return Frames(peer, 5).Last()
    End Function

    <Fact>
    Public Sub DateTimeScreen_SyncWithPcWritesTheTime()
        Ui.Init()
        Using peer As New LinkPeer
            Dim f = CType(Ui.Open("日期/时间及累计数据"), Frm_DateTime)
            Common.OperatePower = 1
            ' Syncing with the PC queues seven words at 1100 to 1106, and the second word is the
            ' month.
            f.PCTime_Command.PerformClick()
            Common.fr.Close()
            Common.fr = Nothing
            Ui.Model.Main_Cycle()
            Dim w = Frames(peer, 6)
            Assert.Equal(Enumerable.Range(1100, 7), w.Select(Function(r) AddrOf_(r)))
            Assert.Equal(Now.Month, w(1)(4) * 256 + w(1)(5))
        End Using
    End Sub

    <Fact>
    Public Sub MonitorButtons_QueueRemoteCommandsThatTheLoopSends()
        Ui.Init()
        Using peer As New LinkPeer
            Dim f = ClickAndRun(peer, Function(w) w.ButtonBO)
            ' The coil address is 15000 + command − 1, and &HFF00 sets it. After sending, the loop
            ' clears RemoteControl.
            Assert.Equal(15000 + frmWatch880.RemoteCmd.旁路分闸 - 1, AddrOf_(f))
            Assert.Equal(&HFF00, f(4) * 256 + f(5))
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)

            '输出口 3 的 B 键：置 0（功能码 5 写 0000），遥控号 &HC + 3
            f = ClickAndRun(peer, Function(w) w.BtnB_3)
            ' &HC + 3 = &HF = 15, so the address is 15014, and the value 0 clears the coil.
            Assert.Equal(15000 + &HF - 1, AddrOf_(f))
            Assert.Equal(0, f(4) * 256 + f(5))
            Assert.Equal(CShort(1), Common.RemoteContorlFlag)

            '手动：遥控号 5，置 0
            f = ClickAndRun(peer, Function(w) w.Button11)
            Assert.Equal(15000 + 5 - 1, AddrOf_(f))
            Assert.Equal(0, f(4) * 256 + f(5))
        End Using
    End Sub

    <Fact>
    Public Sub Calibration_FactorInBandIsWrittenOutOfBandIsRefused()
        Ui.Init()
        Using peer As New LinkPeer
            Using f As New frm_Adjust
                f.Show()
                f.Timer1.Stop()
                Common.JZCSFlag = True
                ' JZCSData(7) is the UA1 factor and RealTimeData(3) its reading: 230 × 1000 ÷ 220
                ' gives 1045 at 9007.
                JZCSData(7) = 1000
                RealTimeData(3) = 220
                f.NumericUpDownUA1.Value = 230
                f.ButtonUA1.Enabled = True
                f.ButtonUA1.PerformClick()
                Assert.Equal(9007UI, Common.ComCmd.WriteJZData)
                Assert.Equal(1045L, JZDataBuf(0))
                Common.OperatePower = 1
                ' With power level 1, one loop step sends the word as a single function-6 write
                ' and clears WriteJZData.
                Ui.Model.Main_Cycle()
                Dim w = Frames(peer, 6).Single()
                Assert.Equal(9007, AddrOf_(w))
                Assert.Equal(1045, w(4) * 256 + w(5))
                Assert.Equal(0UI, Common.ComCmd.WriteJZData)

                Ui.Closed.Clear()
                ' 400 × 1000 ÷ 220 is about 1818, outside 700-1300, so nothing is queued.
                ' Ui.Closed must be non-empty afterward.
                f.NumericUpDownUA1.Value = 400
                f.ButtonUA1.PerformClick()
                Assert.Equal(0UI, Common.ComCmd.WriteJZData)
                Assert.NotEmpty(Ui.Closed)
                f.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CalibrationGroup_SkipsOtherSourceAndRefusedFactors()
        Ui.Init()
        Using f As New frm_Adjust
            f.Show()
            f.Timer1.Stop()
            Common.JZCSFlag = True
            ' All readings are 200 with factors of 1000. UBC1 at 210 gives 1050, UCA1 at 900 gives
            ' 4500 and is refused as 65535, and slots 3-5 are the skipped source 2 line factors.
            For k = 1 To 12 : JZCSData(k) = 1000 : Next
            For Each i In {0, 1, 2, 3, 4, 5} : RealTimeData(i) = 200 : Next
            f.NumericUpDownUAB1.Value = 200
            f.NumericUpDownUBC1.Value = 210
            f.NumericUpDownUCA1.Value = 900
            f.NumericUpDownUA1.Value = 200
            f.NumericUpDownUB1.Value = 200
            f.NumericUpDownUC1.Value = 200
            f.ButtonU1All.Enabled = True
            f.ButtonU1All.PerformClick()
            Assert.Equal(9001UI, Common.ComCmd.WriteJZData)
            Assert.Equal({1000L, 1050L, 65535L, 65535L, 65535L, 65535L, 1000L, 1000L, 1000L}, JZDataBuf)
            Common.ComCmd.WriteJZData = 0
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ReadWriteData_BadCrcAndSilenceFail()
        Ui.Init()
        Using peer As New LinkPeer
            peer.Registers(2000) = 5
            ' Reads one register at 2000 with function 3, and the value arrives in InData(0).
            Assert.True(Common_881.ReadWriteData(1, 3, 2000, 1))
            Assert.Equal(CUShort(5), InData(0))
            peer.BadCrc = True
            Assert.False(Common_881.ReadWriteData(1, 3, 2000, 1))
            Assert.True(Common.ComData_Err)
            peer.BadCrc = False
            peer.Silent = True
            ' A silent peer also fails a single-register write (function 6 with value 9).
            Assert.False(Common_881.ReadWriteData(1, 6, 2000, 9))
        End Using
    End Sub

    <Fact>
    Public Sub ReadWriteData_LongReadIsSplitIntoFrames()
        Ui.Init()
        Using peer As New LinkPeer
            For i = 0 To 239 : peer.Registers(4500 + i) = CUShort(i) : Next
            ' 240 registers go out as frames of at most 93: starts 4500, 4593 and 4686, sizes 93,
            ' 93 and 54.
            Assert.True(Common_881.ReadWriteData(1, 3, 4500, 240))
            Assert.Equal(CUShort(239), InData(239))
            Assert.Equal({4500, 4593, 4686}, Frames(peer, 3).Select(AddressOf AddrOf_).ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' 固件 30：描述中有字库已有的字（中）和新字（发），字库只重写一次，重新读字库和配置后原样读回
    ''' </summary>
    <Fact>
    Public Sub Description_WithANewCharacter_IsWrittenOnceAndReadBack()
        Ui.Init()
        Using link As New StandInLink("HAT881", usb:=True)
            Common.ContrMonitorSofVersionNum = 30
            Common.OperatePower = 1
            ZK.StrWord = ""
            Common.WorkNum = 1
            Common.ComCmd.RConfig = True
            ' Each phase loops until the request flag clears: read config, write the description,
            ' then read it back after ZK.StrWord and the description are emptied.
            Assert.True(Cycle(Function() Not Common.ComCmd.RConfig))
            Define_881.Config_string.控制器描述1 = "Gen 中发"
            Common.ComCmd.WConfig = True
            Assert.True(Cycle(Function() Not Common.ComCmd.WConfig))
            ZK.StrWord = ""
            Define_881.Config_string.控制器描述1 = ""
            Common.ComCmd.RConfig = True
            Assert.True(Cycle(Function() Not Common.ComCmd.RConfig))
            Common.ContrMonitorSofVersionNum = 0
            Assert.Equal("Gen 中发", Define_881.Config_string.控制器描述1)
        End Using
    End Sub

    ''' <summary>
    ''' The condition is checked before each step, so an already-true condition returns True without
    ''' a step. False means it stayed false through 300 steps.
    ''' </summary>
    Private Shared Function Cycle(ByVal done As Func(Of Boolean)) As Boolean
        For i = 1 To 300
            If done() Then Return True
            Ui.Model.Main_Cycle()
        Next
        Return False
    End Function
End Class
