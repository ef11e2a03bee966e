Imports System.Windows.Forms
Imports UserControl

Public Class ScreenTests
    Public Sub New()
        Ui.Setup()
    End Sub

    <Fact>
    Public Sub SettingScreen_ShowsItsWords_AndPutsAnEditBackIntoTheBlock()
        ' Screen row n shows word n − 1 of its block, so EditConfig_2 shows word 1 of block 2400.
        ' Closing the screen writes the edited 77 back.
        BigConfig_2400.ConfigList(1).IndataValue = 42
        Dim f = Ui.OpenNode("发电机设置")
        Dim row2 = Ui.Find(Of EditConfig_)(f, "EditConfig_2")
        Assert.Equal(42, row2.CValue)
        Assert.Equal("发电机组停止延时时间", row2.CName)
        row2.CValue = 77
        f.Close()
        Assert.Equal(77, BigConfig_2400.ConfigList(1).IndataValue)
    End Sub

    <Fact>
    Public Sub SettingScreen_WithoutName_ShowsTheRegisterAddress()
        ' A word without a name is labelled with its register address. EditConfig_3 is word 2 of
        ' block 6000, hence 6002.
        Dim f = Ui.OpenNode("冗余设置")
        Assert.Equal("6002", Ui.Find(Of EditConfig_)(f, "EditConfig_3").CName)
        f.Close()
    End Sub

    <Fact>
    Public Sub ExtendOutputScreen_CoversTheFortyWordsOfItsModule()
        ' Module 3 covers words (3 − 1) × 40 = 80 to 119 of block 4800, so EditConfig_6 is word 80
        ' + 5.
        BigConfig_4800.ConfigList(80 + 5).IndataValue = 9
        Dim f = Ui.OpenNode("扩展输出控制3")
        Dim row = Ui.Find(Of EditConfig_)(f, "EditConfig_6")
        Assert.Equal(9, row.CValue)
        row.CValue = 10
        f.Close()
        Assert.Equal(10, BigConfig_4800.ConfigList(85).IndataValue)
    End Sub

    <Fact>
    Public Sub EnabledToggle_PullsOrPushesTheOpenScreen()
        Dim f = Ui.OpenNode("频率")
        Dim row = Ui.Find(Of EditConfig_)(f, "EditConfig_1")
        ' Toggling Enabled reloads the open screen. With ReadValueFlag False, the row's 600 is
        ' pushed into word 21 of block 2000. With ReadValueFlag True, the block's 500 is pulled
        ' into the row.
        row.CValue = 600
        Common.ReadValueFlag = False
        f.Enabled = False : f.Enabled = True
        Assert.Equal(600, BigConfig_2000.ConfigList(21).IndataValue)
        BigConfig_2000.ConfigList(21).IndataValue = 500
        Common.ReadValueFlag = True
        f.Enabled = False : f.Enabled = True
        Assert.Equal(500, row.CValue)
        f.Close()
    End Sub

    <Fact>
    Public Sub MonitorScreen_StartsAndStopsLiveReading()
        Dim f = Ui.OpenNode("实时监控")
        ' Opening the monitor starts the live read by setting RMonitorConfig, and closing it
        ' clears the flag again.
        Assert.True(Common.ComCmd.RMonitorConfig)
        f.Close()
        Assert.False(Common.ComCmd.RMonitorConfig)
    End Sub

    <Fact>
    Public Sub MonitorScreen_ShowsRemoteOutputButtonsOnlyForRemoteControlledOutputs()
        ' Only the output with ModValue 53 gets a visible remote button. The private Timer1_Tick
        ' is invoked by reflection so that the buttons are laid out at once.
        BigConfig_3200.ConfigList(1).ModValue = 53
        BigConfig_3200.ConfigList(3).ModValue = 11
        Dim f = Ui.OpenNode("实时监控")
        Dim tick = f.GetType().GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        tick.Invoke(f, {f, EventArgs.Empty})
        Assert.True(Ui.Find(Of Button)(f, "BtnA_1").Visible)
        Assert.False(Ui.Find(Of Button)(f, "BtnA_2").Visible)
        Assert.Equal("S1合闸", Ui.Find(Of Button)(f, "ButtonM1").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ExtendInputScreen_ReloadWithSwappedFunctions_ShowsThemWithoutWarning()
        ' ComboBox1 shows word 3 and ComboBox3 shows word 5 of block 4500, each with its selected
        ' index equal to the stored function. Swapping 5 and 7 leaves no duplicate, so Closed, the
        ' count of modal boxes closed by the Ui timer, must not change.
        BigConfig_4500.ConfigList(3).IndataValue = 5
        BigConfig_4500.ConfigList(5).IndataValue = 7
        Dim f = Ui.OpenNode("扩展输入控制1")
        f.AutoSize = False ' as FrmMain does after a node click (Mono loops laying out a self-sizing child)
        BigConfig_4500.ConfigList(3).IndataValue = 7
        BigConfig_4500.ConfigList(5).IndataValue = 5
        Dim shown = Ui.Closed
        Common.ReadValueFlag = True
        f.Enabled = False : f.Enabled = True
        Assert.Equal(shown, Ui.Closed)
        Assert.Equal(7, Ui.Find(Of ComboBox)(f, "ComboBox1").SelectedIndex)
        Assert.Equal(5, Ui.Find(Of ComboBox)(f, "ComboBox3").SelectedIndex)
        f.Close()
        Assert.Equal(7, BigConfig_4500.ConfigList(3).IndataValue)
        Assert.Equal(5, BigConfig_4500.ConfigList(5).IndataValue)
    End Sub

    <Fact>
    Public Sub ExtendInputScreen_ReloadWithRealDuplicate_WarnsAndFallsBackToItemZero()
        BigConfig_4500.ConfigList(3).IndataValue = 5
        BigConfig_4500.ConfigList(5).IndataValue = 7
        Dim f = Ui.OpenNode("扩展输入控制1")
        f.AutoSize = False ' as FrmMain does after a node click (Mono loops laying out a self-sizing child)
        ' Setting both words to 5 is a real duplicate. A warning box appears and is counted,
        ' ComboBox3 falls back to item 0, and closing the screen stores 0. Here the reload is
        ' triggered by toggling Visible.
        BigConfig_4500.ConfigList(5).IndataValue = 5
        Dim shown = Ui.Closed
        Common.ReadValueFlag = True
        f.Visible = False : f.Visible = True
        Assert.True(Ui.Closed > shown)
        Assert.Equal(5, Ui.Find(Of ComboBox)(f, "ComboBox1").SelectedIndex)
        Assert.Equal(0, Ui.Find(Of ComboBox)(f, "ComboBox3").SelectedIndex)
        f.Close()
        Assert.Equal(0, BigConfig_4500.ConfigList(5).IndataValue)
    End Sub

    <Fact>
    Public Sub MonitorScreen_ClosedLoadConfirmation_LeavesNoTimerToSendCancelLater()
        Dim f = Ui.OpenNode("实时监控")
        f.AutoSize = False ' as FrmMain does after a node click (Mono loops laying out a self-sizing child)
        ' Bit 13 of RealTimeByteData(11) makes the tick open the load confirmation, and the bit is
        ' cleared right after. The private confirm field is then read by reflection to check the
        ' dialog's own timer.
        RealTimeByteData(11) = 1 << 13
        Dim tick = f.GetType().GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        tick.Invoke(f, {f, EventArgs.Empty})
        RealTimeByteData(11) = 0
        Dim confirm = CType(f.GetType().GetField("confirm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), frmConfirm)
        ' a timer still running sends the cancel code 28 once the dialog's ten seconds are over
        Assert.False(confirm.Timer1.Enabled)
        f.Close()
    End Sub
End Class
