Imports System.IO
Imports System.Windows.Forms
Imports HAT800
Imports NorleNix
Imports NorleNix.Common
Imports Xunit

''' <summary>
''' The main window's jobs, run as the program runs them: its work timer drives the model's work
''' loop against a device peer on the USB link.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    Private ReadOnly Peer As New LinkPeer
    Private ReadOnly Main As FrmMain

    ''' <summary>
    ''' The peer's words are set before the window starts, so the first poll of the work loop
    ''' already finds them. Power level 1 lets the write tests send, and each test that needs less
    ''' lowers it itself.
    ''' </summary>
    Public Sub New()
        Common.OperatePower = 1
        Peer.Registers(9900 + 16) = 120 'HAT833
        Peer.Registers(20000) = 1
        Peer.Registers(20001) = 1
        Peer.Registers(20004) = &H4E2D
        ' StartMain shows the window and picks the model through the 新建配置 menu. The Assert that
        ' follows waits until the peer has been detected and the work loop has run more than two
        ' steps, so every test starts on a live link.
        Main = StartMain("HAT833")
        ' the link is up once the module is detected and the font table is read
        Assert.True(RunUntil(Function() Common.ContrMonitorName = "HAT833" AndAlso ZK.StrWord <> "" AndAlso WorkNum > 2))
    End Sub

    ''' <summary>
    ''' closeWithNoAlert is raised only around Close and then cleared. Common is shared by all
    ''' tests, which run one at a time.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Common.closeWithNoAlert = True
        Main.Close()
        Common.closeWithNoAlert = False
        Peer.Dispose()
    End Sub

    ''' <summary>
    ''' Find searches every level by key and returns Nothing when no node has it. The calibration
    ''' test relies on that Nothing.
    ''' </summary>
    Private Function Node(ByVal key As String) As TreeNode
        Return Main.TreeView1.Nodes.Find(key, True).FirstOrDefault()
    End Function

    <Fact>
    Public Sub PickedModel_LoadsItsTree_AndANodeOpensItsScreen()
        ' CurrentContr and ContrConfigName must already name HAT833, which the constructor's pick
        ' set.
        Assert.IsType(Of HAT833.HAT833)(CurrentContr)
        Assert.Equal("HAT833", Common.ContrConfigName)
        Main.TreeView1.SelectedNode = Node("模块设置")
        Dim screen = Assert.IsType(Of Frm_Config800)(Common.fr)
        ' ElementAt(1) takes the second EditConfig_ row of the screen's single FlowLayoutPanel.
        ' Its edit must reach IndataConfig at PY_Module + 模块地址 by the time another screen is open.
        Dim row = screen.Controls.OfType(Of FlowLayoutPanel).Single().Controls.OfType(Of UserControl.EditConfig_)().ElementAt(1)
        row.CValue = 7
        Main.TreeView1.SelectedNode = Node("模块监控")
        Assert.IsType(Of frmWatch_833)(Common.fr)
        Assert.Equal(7US, IndataConfig(PY_Module + Config_Module.模块地址))
    End Sub

    ''' <summary>The 额定电压 row of the 市电电源电压 screen (word 2012).</summary>
    Private Function RatedVoltRow() As UserControl.EditConfig_
        Main.TreeView1.SelectedNode = Node("市电电源电压")
        Dim screen = Assert.IsType(Of Frm_Config800)(Common.fr)
        ' Rows follow the Config_ACVolt order from 主用设置, so the row index is 额定电压 minus 主用设置.
        Return screen.Controls.OfType(Of FlowLayoutPanel).Single().Controls.OfType(Of UserControl.EditConfig_)().ElementAt(Config_ACVolt.额定电压 - Config_ACVolt.主用设置)
    End Function

    <Fact>
    Public Sub Read_BringsTheDeviceConfigOntoTheOpenScreen()
        Dim row = RatedVoltRow()
        ' The device word is changed after the screen opens. The row can show 17 only if the read
        ' button fetched it from the peer.
        Peer.Registers(2012) = 17
        Using d As New Dialogs(DialogResult.OK)
            Main.ReadToolStripButton.PerformClick()
            Assert.True(RunUntil(Function() d.Messages.Contains(Info(Parameter.info_Text.读取配置完成))))
        End Using
        Assert.Equal(17L, row.CValue)
    End Sub

    <Fact>
    Public Sub Write_SendsTheEditOnTheOpenScreen_AfterARead()
        ' A read comes first so the screen holds device values. Only the later edit to 230 then
        ' has to reach word 2012.
        Using d As New Dialogs(DialogResult.OK)
            Main.ReadToolStripButton.PerformClick()
            Assert.True(RunUntil(Function() d.Messages.Contains(Info(Parameter.info_Text.读取配置完成))))
        End Using
        ' the confirmation box disables the screen and enables it again under Mono
        RatedVoltRow().CValue = 230
        Using d As New Dialogs(DialogResult.OK)
            Main.WriteToolStripButton.PerformClick()
            ' The ContainsKey check keeps the condition false, rather than indexing a word the
            ' peer does not hold yet.
            Assert.True(RunUntil(Function() Peer.Registers.ContainsKey(2012) AndAlso Peer.Registers(2012) = 230))
        End Using
    End Sub

    ''' <summary>.ci/run makes CUPS's PDF printer the default printer.</summary>
    <Fact>
    Public Sub Print_OnAnOpenScreen_SendsOneJobToTheDefaultPrinter()
        ' lpstat -W all -o lists jobs, and the first space-separated field of each line is taken
        ' as the job id. An empty last line adds an empty id on both sides, so it cancels in the
        ' Except.
        Dim jobs As Func(Of String()) = Function() Process.Start(New ProcessStartInfo("lpstat", "-W all -o") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd().Split(vbLf).Select(Function(l) l.Split(" "c)(0)).ToArray()
        Dim before = jobs()
        RatedVoltRow()
        Using d As New Dialogs(DialogResult.OK)
            Main.打印PToolStripMenuItem.PerformClick()
            Assert.Contains(Info(Parameter.info_Text.打印完毕), d.Messages)
        End Using
        ' Exactly one id is new after printing, so one print gives one job.
        Assert.Single(jobs().Except(before))
    End Sub

    <Fact>
    Public Sub Write_WithoutPermission_IsRefused()
        Common.OperatePower = 0
        ' Dialogs answers OK and gets Nothing as its second argument, the value the password
        ' dialogs in the other tests receive.
        Using d As New Dialogs(DialogResult.OK, Nothing)
            Main.WriteToolStripButton.PerformClick()
            Assert.True(RunUntil(Function() d.Messages.Contains(Info(Parameter.info_Text.密码错误或无权操作))))
        End Using
        ' Bytes 2 and 3 of a request hold the start address high byte first. No function 6 write
        ' may reach word 2000 or above.
        Assert.False(Peer.Requests.Any(Function(r) r(1) = 6 AndAlso r(2) * 256 + r(3) >= 2000))
    End Sub

    <Fact>
    Public Sub MonitorScreen_ShowsAlarmsAndSendsItsRemoteCommand()
        Main.TreeView1.SelectedNode = Node("模块监控")
        Dim watch = Assert.IsType(Of frmWatch_833)(Common.fr)
        ' forced open: bit 2 of status word 504 is the warning, bit 10 of word 503 the fault
        Peer.Registers(503) = 1 << 10
        Peer.Registers(504) = 1 << 2
        Assert.True(RunUntil(Function() watch.ListBox2.Items.Contains("强制分断故障") AndAlso watch.ListBox1.Items.Contains("强制分断警告")))
        ' Only the language changes and the screen is not reselected. The alarm lists must refill
        ' in English on their own.
        Common.Language = Common._Language.英文
        Assert.True(RunUntil(Function() watch.ListBox1.Items.Contains("Forced Open Warn") AndAlso watch.ListBox2.Items.Contains("Forced Open Fault")))
        ' Chinese is restored before the S2 step and for the tests that follow.
        Common.Language = Common._Language.简体中文
        ' the device's system type (word 2007) is 0, which shows the S2 generator buttons
        Assert.True(RunUntil(Function() watch.S2Start.Visible))
        ' Function 5 with FF in byte 4 is a coil-on request.
        watch.S2Start.PerformClick()
        ' Fun_05.遥控S2发电机组开机 is coil 15010
        Assert.True(RunUntil(Function() Peer.Requests.ToList().Any(Function(r) r(1) = 5 AndAlso r(2) * 256 + r(3) = 15010 AndAlso r(4) = &HFF)))
    End Sub

    <Fact>
    Public Sub SaveThenOpen_GivesTheConfigBack_AndAnotherModelsFileIsRefused()
        ' A unique name in the temp folder keeps runs apart.
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hgm")
        IndataConfig(PY_Timer + 3) = 1234
        Using New Dialogs(DialogResult.OK)
            Assert.True(Main.SaveConfigFile(file))
        End Using
        ' Clearing the word makes 1234 visible only if OpenConfigFile loads it back.
        IndataConfig(PY_Timer + 3) = 0
        Assert.True(Main.OpenConfigFile(file))
        Assert.Equal(1234US, IndataConfig(PY_Timer + 3))

        ' Changing only the model name in the saved text is enough to get the file refused with
        ' 请选择正确的控制器型号.
        IO.File.WriteAllText(file, IO.File.ReadAllText(file).Replace("<ConName>HAT833<", "<ConName>HAT860<"))
        Using d As New Dialogs(DialogResult.OK)
            Assert.False(Main.OpenConfigFile(file))
            Assert.Contains(Info(Parameter.info_Text.请选择正确的控制器型号), d.Messages)
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub Hat881_SaveAsThenOpen_GivesItsConfigBack()
        Pick(Main, "HAT881")
        Assert.Equal("HMAT880", Main.ComboBox1.Text)
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hgm")
        ' HAT881 keeps its values in the BigConfig lists, not in IndataConfig.
        HAT881.Define_881.BigConfig_2000.ConfigList(0).IndataValue = 33
        Using New Dialogs(DialogResult.OK)
            Assert.True(Main.SaveConfigFile(file))
        End Using
        HAT881.Define_881.BigConfig_2000.ConfigList(0).IndataValue = 0
        Assert.True(Main.OpenConfigFile(file))
        Assert.Equal(33US, HAT881.Define_881.BigConfig_2000.ConfigList(0).IndataValue)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub ModelPartWrite_AsksForThePassword_AWrongOneWritesNothing()
        Pick(Main, "HAT860")
        Common.OperatePower = 0
        ' With power 0, the write asks for a password, and "config" is the one stored at
        ' OperatePW(0, 0).
        Common.OperatePW(0, 0) = "config"
        ' the device holds the blocks' values, so a write sends only the edit
        For Each b In GetType(HAT860.Define_860).GetFields().Where(Function(x) x.FieldType Is GetType(HAT860.BigConfig))
            For Each c In CType(b.GetValue(Nothing), HAT860.BigConfig).ConfigList
                Peer.Registers(c.Address) = c.IndataValue
            Next
        Next
        HAT860.Define_860.BigConfig_2000.ConfigList(3).IndataValue = 66
        Using d As New Dialogs(DialogResult.OK, "wrong")
            Main.WriteToolStripButton.PerformClick()
            Assert.Contains(Info(Parameter.info_Text.密码错误或无权操作), d.Messages)
            ' Passing 2 makes the wait give up after two seconds. The Assert requires that wait to
            ' run out with word 2003 still unchanged after the wrong password.
            Assert.False(RunUntil(Function() Peer.Registers(2003) = 66, 2))
        End Using
        Using d As New Dialogs(DialogResult.OK, "config")
            Main.WriteToolStripButton.PerformClick()
            Assert.True(RunUntil(Function() Peer.Registers(2003) = 66))
        End Using
    End Sub

    <Fact>
    Public Sub LanguageSwitch_ReloadsTheTreeInThatLanguage()
        ' Node keys stay Chinese while Text follows the language, so one key finds the node in
        ' every language.
        Main.英文EnglishToolStripMenuItem.PerformClick()
        Assert.Equal("Module", Node("模块配置").Text)
        Main.繁体中文ToolStripMenuItem.PerformClick()
        Assert.Equal("模塊配置", Node("模块配置").Text)
        ' Simplified Chinese is restored for later tests.
        Main.简体中文CHSToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub Permission_UnlocksCalibrationOnlyForTheLevelThatAllowsIt()
        Common.OperatePW(0, 0) = "config"
        Common.OperatePW(0, 1) = "adjust"
        ' The "config" level is accepted but does not add the 数据校准 node. Only "adjust" adds it.
        Using New Dialogs(DialogResult.OK, "config")
            Main.PermissionToolStripMenuItem.PerformClick()
        End Using
        Assert.Null(Node("数据校准"))
        Using New Dialogs(DialogResult.OK, "adjust")
            Main.PermissionToolStripMenuItem.PerformClick()
        End Using
        Main.TreeView1.SelectedNode = Node("数据校准")
        Assert.IsType(Of frmAdjust)(Common.fr)
    End Sub

    <Fact>
    Public Sub Connect_DetectsAnotherModel_AndSwitchesToIt()
        Pick(Main, "HAT821")
        Assert.Equal("HAT821", Common.ContrConfigName)
        ' Clearing FirstConnect lets the work loop connect again. It finds HAT833 on the peer,
        ' switches from HAT821 and sets the flag back, with the dialog answered OK.
        Common.FirstConnect = False
        Using New Dialogs(DialogResult.OK)
            Assert.True(RunUntil(Function() Common.FirstConnect))
        End Using
        Assert.Equal("HAT833", Common.ContrConfigName)
        Assert.Equal("HAT833", Main.Label2.Text)
    End Sub

    <Fact>
    Public Sub LinkError_ShowsNotConnected()
        Assert.True(RunUntil(Function() Main.TXTConnToolStripStatusLabel.Text.StartsWith(Info(Parameter.info_Text.已连接))))
        ' Silent stops the peer's replies. Thirty seconds are allowed for the status text to turn
        ' to 未连接.
        Peer.Silent = True
        Assert.True(RunUntil(Function() Main.TXTConnToolStripStatusLabel.Text = Info(Parameter.info_Text.未连接), 30))
    End Sub
End Class
