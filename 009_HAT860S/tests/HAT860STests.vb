Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' HAT860S 自己的工作：同步型名称表、“同步”节点、本机型的窗口；其余同 HAT860（008 的测试）。
''' </summary>
Public Class HAT860STests
    ''' <summary>
    ''' xUnit creates a new instance of the class for each test method, so this is built fresh per
    ''' test. Parallel runs are disabled above because every test rewrites the shared Common state.
    ''' </summary>
    Private ReadOnly Model As Global.HAT860S.HAT860S

    ''' <summary>
    ''' Resets the global Common state before the model is built. It disposes any earlier MDI form,
    ''' replaces the controls and serial port, clears the current screen and selects Simplified
    ''' Chinese, so results don't depend on earlier tests.
    ''' </summary>
    Public Sub New()
        If Common.Frm_MDI IsNot Nothing Then Common.Frm_MDI.Dispose()
        Common.Frm_MDI = New Form With {.IsMdiContainer = True}
        Common.Frm_MDI.Show()
        Common.Tree = New TreeView
        Common.ProgressBar = New ToolStripProgressBar
        Common.ButtonCancel = New Button
        Common.TopLable = New Label
        Common.LableModeName = New Label
        Common.COM = New IO.Ports.SerialPort
        Common.fr = Nothing
        Common.Language = Common._Language.简体中文
        Common.ComCmd = New Common.Cmd
        Common.ReadValueFlag = False
        Model = New Global.HAT860S.HAT860S("HAT860S", True)
    End Sub

    ''' <summary>
    ''' Rebuilds the tree, then sends the first node whose key matches, searched at any depth, to
    ''' the model's tree handler. The opened form is read back from Common.fr.
    ''' </summary>
    Private Function OpenNode(ByVal key As String) As Form
        Model.LoadTree(Common.Tree)
        Model.TreeViewEvents(New TreeViewEventArgs(Common.Tree.Nodes.Find(key, True).First()))
        Return Common.fr
    End Function

    <Fact>
    Public Sub Model_UsesTheSyncInputAndOutputTables()
        Assert.Equal("03 非并联", ParaSet_860.Input_C(3))
        Assert.Equal("82 同步失败", ParaSet_860.Output_C(82))
        Assert.Same(ParaSet_860.Input_E, Global.HAT860S.ParaSet_860S.Input_E)
        ' Building a plain HAT860 puts its own tables back, so index 3 then reads "03 保留". The
        ' order of these asserts matters.
        Dim plain As New Global.HAT860.HAT860("HAT860", True)
        Assert.Equal("03 保留", ParaSet_860.Input_C(3))
    End Sub

    <Fact>
    Public Sub SyncNode_FollowsTheSwitchNode_AndOpensTheSyncScreen()
        Model.LoadTree(Common.Tree)
        Dim nodes = Common.Tree.Nodes("模块配置").Nodes
        Assert.Equal(nodes.IndexOfKey("开关设置") + 1, nodes.IndexOfKey("同步"))
        Assert.IsType(Of Frm_Sync)(OpenNode("同步"))
        Assert.Equal("同步", Common.TopLable.Text)
        Common.fr.Close()
    End Sub

    <Fact>
    Public Sub OwnScreens_OpenForTheirNodes_OthersAsHAT860()
        Assert.IsType(Of Global.HAT860S.Frm_WatchExtendOutput)(OpenNode("扩展输出口"))
        Assert.IsType(Of Global.HAT860S.Frm_WatchExtendInput1_3)(OpenNode("扩展输入口1-3"))
        Assert.IsType(Of Frm_Gen)(OpenNode("发电机设置"))
        Dim f = OpenNode("自定义组合输出3-4")
        Assert.IsType(Of Global.HAT860S.Frm_Out_Relay_Com)(f)
        Assert.Equal("3-4", f.Tag)
        Assert.Same(Common.Frm_MDI, f.MdiParent)
        f.Close()
    End Sub

    <Fact>
    Public Sub OwnCombinedOutputScreen_PutsAnEditIntoHAT860sBlock()
        ' Seeds register 45 of the shared block before the screen opens, so the combo shows 2.
        ' After the combo is set to 4, the assert following Close expects 4 in the same block.
        BigConfig_3200.ConfigList(45).IndataValue = 2
        Dim f = CType(OpenNode("自定义组合输出3-4"), Global.HAT860S.Frm_Out_Relay_Com)
        Assert.Equal(2, f.ComboBox7.SelectedIndex)
        f.ComboBox7.SelectedIndex = 4
        f.Close()
        Assert.Equal(4, BigConfig_3200.ConfigList(45).IndataValue)
    End Sub
End Class
