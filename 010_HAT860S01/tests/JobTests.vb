Imports NorleNix
Imports HAT860S01
Imports HAT860S01.Define_860S01
Imports Xunit

''' <summary>
''' 本机型的各项工作：树节点打开页面、页面编辑写入参数块、保存/读取文件、工作循环读写配置、
''' 传感器曲线、事件记录、远程命令、校准写入。
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Walks the whole tree and opens every node. Each node must produce a visible form whose
    ''' caption equals the node text, and n.Name is given as the message so a failure names the
    ''' node.
    ''' </summary>
    <Fact>
    Public Sub Tree_EveryNodeOpensItsScreen()
        Dim c = NewController()
        Dim all As New List(Of TreeNode)
        ' The lambda refers to walk itself. That works because walk is captured and already
        ' assigned by the time it is first called, so it recurses through every level in
        ' pre-order.
        Dim walk As Action(Of TreeNodeCollection) = Sub(ns)
                                                        For Each n As TreeNode In ns
                                                            all.Add(n)
                                                            walk(n.Nodes)
                                                        Next
                                                    End Sub
        walk(Tree.Nodes)
        Assert.Equal(44, all.Count)
        For Each n In all
            c.TreeViewEvents(New TreeViewEventArgs(n))
            Assert.True(Common.fr IsNot Nothing, n.Name)
            Assert.True(Common.fr.Visible, n.Name)
            Assert.Equal(n.Text, Common.fr.Text)
        Next
        Click(c, "风机控制")
        Assert.IsType(Of frm_Sensor)(Common.fr)
        ' The third extended-input node opens the shared form with Tag 2, so the number in the
        ' node text maps to a zero-based index.
        Click(c, "扩展输入控制3")
        Assert.IsType(Of Frm_ExtendInput)(Common.fr)
        Assert.Equal(2, CInt(Common.fr.Tag))
        Click(c, "PT断线通信检测设置")
        Assert.IsType(Of Frm_PTWireBroken)(Common.fr)
        Common.fr.Close()
    End Sub

    <Fact>
    Public Sub Tree_FollowsLanguage()
        Common.Language = Common._Language.英文
        Dim tv As New TreeView
        Call New Global.HAT860S01.HAT860S01("HAT860-S01", True).LoadTree(tv)
        Assert.Equal("Module", tv.Nodes("模块配置").Text)
        Common.Language = Common._Language.繁体中文
        Call New Global.HAT860S01.HAT860S01("HAT860-S01", True).LoadTree(tv)
        Assert.Equal("模塊配置", tv.Nodes("模块配置").Text)
        Common.Language = Common._Language.简体中文
    End Sub

    ''' <summary>
    ''' Leaving a screen writes its edits back into its block, so each assert after a Click checks
    ''' the screen just left. The control-name mapping is EditConfig_n → parameter n − 1 from the
    ''' screen's first parameter. For example, EditConfig_4 on the 2400 screen is 2403
    ''' (ConfigList(3)), and EditConfig_12 on a screen starting at 3248 is 3259.
    ''' </summary>
    <Fact>
    Public Sub Screen_EditLandsInBlock()
        Dim c = NewController()
        ' 第一版的页面：PT断线（4900）
        Click(c, "PT断线通信检测设置")
        Assert.Equal(CLng(BigConfig_4900.ConfigList(2).IndataValue), Ctl(Of UserControl.EditConfig_)("EditConfig_2").CValue)
        Ctl(Of UserControl.EditConfig_)("EditConfig_2").CValue = 7
        Ctl(Of CheckBox)("CheckBox1").Checked = False
        ' 代码生成的页面：开关设置（2400），行 k 为参数 k
        Click(c, "开关设置")
        Assert.Equal(7US, BigConfig_4900.ConfigList(2).IndataValue)
        ' Unchecking CheckBox1 stores 0 in 4900 item 0.
        Assert.Equal(0US, BigConfig_4900.ConfigList(0).IndataValue)
        Assert.Equal(CStr(2403), Ctl(Of UserControl.EditConfig_)("EditConfig_4").CName)
        Ctl(Of UserControl.EditConfig_)("EditConfig_4").CValue = 321
        ' 负载开关 7-12：4000 参数 80 起
        Click(c, "负载7-12")
        Assert.Equal(321US, BigConfig_2400.ConfigList(3).IndataValue)
        Assert.Equal(CStr(4080), Ctl(Of UserControl.EditConfig_)("EditConfig_1").CName)
        Ctl(Of UserControl.EditConfig_)("EditConfig_1").CValue = 99
        ' 自定义组合输出 5-6：3200 参数 48 起
        Click(c, "自定义组合输出5-6")
        Assert.Equal(99US, BigConfig_4000.ConfigList(80).IndataValue)
        Assert.Equal(CStr(3259), Ctl(Of UserControl.EditConfig_)("EditConfig_12").CName)
        Ctl(Of UserControl.EditConfig_)("EditConfig_12").CValue = 5
        ' 模块设置：控制器描述
        Click(c, "模块设置")
        Assert.Equal(5US, BigConfig_3200.ConfigList(59).IndataValue)
        Ctl(Of TextBox)("TextBox1").Text = "S01"
        Click(c, "历史记录")
        ' The description typed on the module screen reaches Config_string only after another node
        ' is opened.
        Assert.Equal("S01", Config_string.控制器描述1)
    End Sub

    ''' <summary>
    ''' Disabling then re-enabling the form makes it sync. With ReadValueFlag True the controls take
    ''' the block values (55); with False the block takes the control values (66).
    ''' </summary>
    <Fact>
    Public Sub Screen_FollowsReadValueFlag()
        Dim c = NewController()
        Click(c, "扩展输出控制2")
        ' 读入（如读取配置、打开文件之后）
        BigConfig_4700.ConfigList(42).IndataValue = 55
        Common.ReadValueFlag = True
        Common.fr.Enabled = False : Common.fr.Enabled = True
        Assert.Equal(55L, Ctl(Of UserControl.EditConfig_)("EditConfig_3").CValue)
        ' 取回（如保存文件之前）
        Ctl(Of UserControl.EditConfig_)("EditConfig_3").CValue = 66
        Common.ReadValueFlag = False
        Common.fr.Enabled = False : Common.fr.Enabled = True
        Assert.Equal(66US, BigConfig_4700.ConfigList(42).IndataValue)
        Common.fr.Close()
    End Sub

    ''' <summary>
    ''' Each picture byte i holds i Mod 256, so the value found at a position shows where in the
    ''' list it came from after the round trip.
    ''' </summary>
    <Fact>
    Public Sub File_SaveThenLoadGivesBlocksBack()
        Dim c = NewController()
        Click(c, "历史记录")
        BigConfig_2000.ConfigList(3).IndataValue = 11
        BigConfig_3600.ConfigList(21).IndataValue = 222
        BigConfig_4700.ConfigList(119).IndataValue = 4444
        BigConfig_4900.ConfigList(29).IndataValue = 9
        Config_string.控制器描述1 = "S01 机组"
        PicDefine.ListPicDataStr.Clear()
        For i = 0 To 3839
            PicDefine.ListPicDataStr.Add(CUInt(i Mod 256))
        Next
        Dim f = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hgm")
        Try
            Assert.True(c.SaveFile(f))
            Dim saved = AllValues()
            Dim c2 = NewController()
            Click(c2, "历史记录")
            PicDefine.ListPicDataStr.Clear()
            Config_string.控制器描述1 = ""
            ' A fresh controller plus the cleared picture and description must differ from the
            ' snapshot. This proves that the later equality comes from LoadFile rather than from
            ' values left over.
            Assert.NotEqual(saved, AllValues())
            Assert.True(c2.LoadFile(f))
            Assert.Equal(saved, AllValues())
            Assert.Equal("S01 机组", Config_string.控制器描述1)
            Assert.Equal(3840, PicDefine.ListPicDataStr.Count)
            Assert.Equal(CByte(241 Mod 256), PicDefine.PicData(1, 1))
            Assert.True(Common.isLoadPicture)
        Finally
            IO.File.Delete(f)
        End Try
        ' 不是 .hgm 的文件名不写
        Assert.False(c.SaveFile(IO.Path.Combine(IO.Path.GetTempPath(), "x.txt")))
        ' A missing file is reported as False rather than thrown.
        Assert.False(c.LoadFile(IO.Path.Combine(IO.Path.GetTempPath(), "nothing-here.hgm")))
        Common.fr.Close()
    End Sub

    ''' <summary>
    ''' Joins every IndataValue of all 13 blocks, in block and list order, into one comma-separated
    ''' string. Comparing two snapshots therefore checks every word at once.
    ''' </summary>
    Private Function AllValues() As String
        Dim sb As New Text.StringBuilder
        For Each b In {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000,
                       BigConfig_3200, BigConfig_3400, BigConfig_3600, BigConfig_4000, BigConfig_4500, BigConfig_4700, BigConfig_4900}
            For Each x In b.ConfigList
                sb.Append(x.IndataValue).Append(",")
            Next
        Next
        Return sb.ToString()
    End Function

    <Fact>
    Public Sub Loop_ReadConfigFillsEveryBlock()
        NewController()
        Using peer As New LinkPeer
            For Each b In {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000,
                           BigConfig_3200, BigConfig_3400, BigConfig_3600, BigConfig_4000, BigConfig_4500, BigConfig_4700, BigConfig_4900}
                For Each x In b.ConfigList
                    ' Each register holds its own address Mod 1000, so a value read back shows its
                    ' origin: 2005 gives 5, 4259 gives 259 and 4929 gives 929.
                    peer.Registers(x.Address) = CUShort(x.Address Mod 1000)
                Next
            Next
            Assert.True(WorkMain_860S01.ReadModConfig(False))
            Assert.Equal(5US, BigConfig_2000.ConfigList(5).IndataValue)
            Assert.Equal(259US, BigConfig_4000.ConfigList(259).ModValue)
            Assert.Equal(819US, BigConfig_4700.ConfigList(119).IndataValue)
            Assert.Equal(929US, BigConfig_4900.ConfigList(29).IndataValue)
            ' 每个请求都是功能码 3；4000 块 260 个字分 93、93、74 三帧
            Dim reads = peer.Requests.Where(Function(r) r(2) * 256 + r(3) >= 4000 And r(2) * 256 + r(3) < 4500).ToList()
            Assert.Equal({4000, 4093, 4186}, reads.Select(Function(r) r(2) * 256 + r(3)).ToArray())
            ' The 260 words arrive as 93 + 93 + 74, starting at 4000, 4093 and 4186.
            Assert.Equal({93, 93, 74}, reads.Select(Function(r) r(4) * 256 + r(5)).ToArray())
            Assert.True(peer.Requests.All(Function(r) r(1) = 3))
        End Using
    End Sub

    <Fact>
    Public Sub Loop_WriteConfigWritesOnlyChangedWords()
        NewController()
        Common.CancelFlag = False
        Using peer As New LinkPeer
            LoadPeer(peer, BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000,
                     BigConfig_3200, BigConfig_3400, BigConfig_3600, BigConfig_4000, BigConfig_4500, BigConfig_4700, BigConfig_4900)
            BigConfig_3600.ConfigList(1).IndataValue = 77
            BigConfig_4900.ConfigList(3).IndataValue = 30
            Assert.True(WorkMain_860S01.WriteConfig())
            ' Function 6 writes a single register. Only the two words changed after LoadPeer
            ' appear, at block base plus index: 3600 + 1 and 4900 + 3.
            Dim writes = peer.Requests.Where(Function(r) r(1) = 6).ToList()
            Assert.Equal({3601, 4903}, writes.Select(Function(r) r(2) * 256 + r(3)).ToArray())
            Assert.Equal(77US, peer.Registers(3601))
            Assert.Equal(30US, peer.Registers(4903))
        End Using
    End Sub

    ''' <summary>
    ''' Starting at WorkNum 1, one cycle polls status and moves to 2. Bit &amp;H4 in register 500
    ''' raises the fault alarm but not the warning, and register 517 lands in RealTimeByteData(17).
    ''' </summary>
    <Fact>
    Public Sub Loop_StatusPollRunsThroughMainCycle()
        Dim c = NewController()
        Using peer As New LinkPeer
            peer.Registers(500) = &H4
            peer.Registers(517) = &H8
            Common.WorkNum = 1
            c.Main_Cycle()
            Assert.Equal(2, Common.WorkNum)
            Assert.True(Common.公共故障报警)
            Assert.False(Common.公共警告报警)
            Assert.Equal(8US, RealTimeByteData(17))
            ' Skip(1) drops the slave byte and Prepend(1) puts a fixed 1 in its place. The checked
            ' bytes are therefore function 3, address &H01F4 = 500 and count 20.
            Assert.Equal({1, 3, 1, &HF4, 0, 20}, peer.Requests(0).Take(6).Select(Function(b) CInt(b)).Skip(1).Prepend(1).ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Curve_Index 1 selects column 1 of Edit_TemIn_Curve. Opening the editor shows 200 at row 0,
    ''' column 7, taken from the 3600 block.
    ''' </summary>
    <Fact>
    Public Sub Sensor_CurveEditedIsStoredInBlock3600()
        Dim c = NewController()
        CurveDefine.Curve_Index = 1
        CurveDefine.Curve_Name = "1"
        Dim fc As New Frm_curve
        fc.Show()
        Dim grid = CType(fc.Controls(0), DataGridView)
        ' 打开时取 3600 参数 6-21 中的点
        Assert.Equal(CUShort(200), CUShort(grid.Rows(0).Cells(7).Value))
        For i = 0 To 7
            grid.Rows(0).Cells(i).Value = 10 * (i + 1)
            grid.Rows(1).Cells(i).Value = 5 * (i + 1)
        Next
        fc.BtnOK.PerformClick()
        fc.Close()
        ' The eight points of row 0 become eight zero-padded five-digit fields: 10 → "00010" … 80
        ' → "00080".
        Assert.Equal("0001000020000300004000050000600007000080", Mod_SersorPoint.Edit_TemIn_Curve(0, 1))
        ' 风机控制页面曲线类型为 1 时，关闭页面把曲线点写入参数 6-21
        Click(c, "风机控制")
        ' Curve type 1 on the fan-control screen is what lets leaving the screen copy rows 0 and 1
        ' into parameters 6–13 and 14–21.
        Assert.Equal(1, Ctl(Of ComboBox)("ComboBox1").SelectedIndex)
        Click(c, "历史记录")
        For i = 0 To 7
            Assert.Equal(CUShort(10 * (i + 1)), BigConfig_3600.ConfigList(6 + i).IndataValue)
            Assert.Equal(CUShort(5 * (i + 1)), BigConfig_3600.ConfigList(14 + i).IndataValue)
        Next
        Common.fr.Close()
    End Sub

    <Fact>
    Public Sub Event_S3RecordDecoded()
        NewController()
        Using peer As New LinkPeer
            peer.Registers(10000) = 2 : peer.Registers(10001) = 0
            ' Each record is 24 words. Traced through the asserts, the time words pack two byte
            ' fields each. &H718 gives month 07 (high) and year 24 (low), &H90F gives hour 9 and
            ' day 15, and &H2D1E gives second 45 and minute 30. 123 shows as "12.3", 5000 as
            ' "50.00", and word 23 = 4 picks Volt_status3 index 4.
            Dim rec() As Integer = {&H102, &H718, &H90F, &H2D1E, 220, 221, 222, 230, 231, 232, 123, 0, 0, 5000, 4990, 95, 10, 1, &H302, 240, 241, 242, 5010, 4}
            For i = 0 To 23
                peer.Registers(10002 + i) = CUShort(rec(i))
                peer.Registers(10026 + i) = 0
            Next
            Assert.True(ReadEventlogF())
            ' 少于 199 条时倒序显示，第一条记录在最后
            Dim r = EventRecord(1)
            Assert.Equal("警告事件", r.EventType)
            Assert.Equal("强制分断警告报警", r.EventItem)
            Assert.Equal("2024-07-15 09:30:45", r.EventTime)
            Assert.Equal("12.3", r.IA)
            Assert.Equal("50.00", r.Frequency1)
            Assert.Equal("6554.6", r.kW)
            Assert.Equal("S1电压正常", r.VoltStatus1)
            Assert.Equal("S2电压无", r.VoltStatus2)
            Assert.Equal("240", r.VA3)
            Assert.Equal("242", r.VC3)
            Assert.Equal("50.10", r.Frequency3)
            Assert.Equal("S3电压过高", r.VoltStatus3)
            Assert.Equal("动作事件", EventRecord(0).EventType)
            ' 一次读出两条记录 48 个字
            Assert.Equal(48, peer.Requests(1)(5))
        End Using
    End Sub

    ''' <summary>
    ''' The list entry gives MoreEvent_SmallAddr, so the detail read must follow the list read. Word
    ''' 17 of the detail, &amp;H203, puts 3 ("无") in the S1 status and 2 ("正常") in the S2 status.
    ''' </summary>
    <Fact>
    Public Sub BlackBox_EventListAndDetailRead()
        NewController()
        Using peer As New LinkPeer
            peer.Registers(30000) = 1 : peer.Registers(30001) = 0
            peer.Registers(30002) = 4 : peer.Registers(30003) = &H718 : peer.Registers(30004) = &H90F : peer.Registers(30005) = &H2D1E
            peer.Registers(30006) = 23456
            peer.Registers(30006 + 17) = &H203
            Assert.True(ReadMoreEventlog_Big())
            Assert.Equal("手动操作按键分闸", MoreEventRecord_Big(0).EventType)
            Assert.Equal("2024-07-15", MoreEventRecord_Big(0).EventDate)
            Assert.Equal("09:30:45", MoreEventRecord_Big(0).EventTime)
            Assert.True(ReadMoreEventlog_Small(MoreEventRecord_Big(0).MoreEvent_SmallAddr))
            Assert.Equal("23.4", MoreEventRecord_Small(0).VA1)
            Assert.Equal("S1电压无", MoreEventRecord_Small(0).S1电压情况)
            Assert.Equal("S2电压正常", MoreEventRecord_Small(0).S2电压情况)
        End Using
    End Sub

    <Fact>
    Public Sub Monitor_StartsLiveReadAndSendsRemoteCommand()
        Dim c = NewController()
        Using peer As New LinkPeer
            Click(c, "实时监控")
            Assert.True(Common.ComCmd.RMonitorConfig)
            ' Timer1 显示状态字
            RealTimeByteData(2) = &H1A
            ' Row k of the grid shows register 500 + k, with its value as four hex digits: &H1A
            ' becomes "001A".
            CType(Common.fr, frmWatch860S01).Timer1_Tick(Nothing, EventArgs.Empty)
            Dim grid = Common.fr.Controls.OfType(Of DataGridView)().First()
            Assert.Equal("502", grid.Rows(2).Cells(0).Value)
            Assert.Equal("001A", grid.Rows(2).Cells(1).Value)
            Ctl(Of Button)("BtnCmd3").PerformClick()
            Assert.Equal(8, Common.WorkNum)
            c.Main_Cycle()
            Dim req = peer.Requests.Last()
            ' Function 5 writes one coil at &H3A9A = 15002 with FF00, the Modbus value for ON.
            ' Afterwards RemoteControl is cleared.
            Assert.Equal({5, &H3A, &H9A, &HFF, 0}, req.Skip(1).Take(5).Select(Function(b) CInt(b)).ToArray())
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)
            Click(c, "历史记录")
            Assert.False(Common.ComCmd.RMonitorConfig)
            Common.fr.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Calibration_TimeWrittenByLoop()
        Dim c = NewController()
        Common.OperatePower = 1
        Using peer As New LinkPeer
            Click(c, "日期/时间及累计数据")
            CType(Common.fr, Frm_DateTime).SetTime(New Date(2026, 12, 14, 15, 4, 5))
            c.Main_Cycle()
            ' One cycle writes seven words from 1100: two-digit year, month, day, &HFFFF, hour,
            ' minute, second. WriteJZData returns to 0 once they are sent.
            Assert.Equal({26US, 12US, 14US, &HFFFFUS, 15US, 4US, 5US}, Enumerable.Range(1100, 7).Select(Function(a) peer.Registers(a)).ToArray())
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
            Common.fr.Close()
        End Using
    End Sub

    ''' <summary>
    ''' WriteGroup does nothing while JZCSFlag is False, so the cycle's coefficient read, started at
    ''' WorkNum 4, must set it before the button is pressed.
    ''' </summary>
    <Fact>
    Public Sub Calibration_DefaultButtonWrites1000ThroughLoop()
        Dim c = NewController()
        Common.OperatePower = 1
        Common.JZCSFlag = False
        ' 上一次校准写入已完成（日期/时间的写入会置 True）
        Define_860S01.JZFFFFEnable = False
        Using peer As New LinkPeer
            ' 可校准的权限下 FrmMain.AddAdjustNode 在模块校准下加数据校准
            FindNode("模块校准").Nodes.Add("数据校准", "数据校准")
            Click(c, "数据校准")
            Assert.IsType(Of frm_Adjust)(Common.fr)
            ' 第 5 步读校准系数 9000 起 32 个字
            Common.WorkNum = 4
            c.Main_Cycle()
            Assert.True(Common.JZCSFlag)
            Ctl(Of Button)("ButtonU1Default").PerformClick()
            c.Main_Cycle()
            Dim writes = peer.Requests.Where(Function(r) r(1) = 6).Select(Function(r) {r(2) * 256 + r(3), r(4) * 256 + r(5)}).ToList()
            ' Slots holding 65535 are skipped, so only six single-register writes go out, each
            ' carrying 1000, and 9004–9006 are left alone.
            Assert.Equal({9001, 9002, 9003, 9007, 9008, 9009}, writes.Select(Function(w) w(0)).ToArray())
            Assert.True(writes.All(Function(w) w(1) = 1000))
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
            Common.fr.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Save and load must work with no form opened after NewController.
    ''' </summary>
    <Fact>
    Public Sub File_SaveAndOpenWithNoScreenOpen()
        Dim c = NewController()
        Dim f = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hgm")
        Try
            Assert.True(c.SaveFile(f))
            Assert.True(c.LoadFile(f))
        Finally
            IO.File.Delete(f)
        End Try
    End Sub
End Class
