Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>HAT835S：自己的工作循环、三电源历史记录窗口、扩展输出口监控</summary>
Public Class Hat835sTests
    ''' <summary>
    ''' xUnit creates a new instance of this class for each test, so the constructor gives every
    ''' test a fresh model and fresh shared state.
    ''' </summary>
    Private Model As Global.HAT835S.HAT835S
    Private Closer As Timer

    Public Sub New()
        ' Any form left open by an earlier test is closed before the shared Common fields are
        ' rebuilt.
        If Common.fr IsNot Nothing AndAlso Not Common.fr.IsDisposed Then Common.fr.Close()
        Common.Frm_MDI = New Form With {.IsMdiContainer = True}
        Common.Frm_MDI.Show()
        Common.Tree = New TreeView
        Common.ProgressBar = New ToolStripProgressBar
        Common.ButtonCancel = New Button
        Common.TopLable = New Label
        Common.LableModeName = New Label
        Common.COM = New IO.Ports.SerialPort
        Common.fr = New Form
        Common.Language = Common._Language.简体中文
        Model = New Global.HAT835S.HAT835S("HAT835S", True)
        Common.ContrMonitorName = "HAT835S"
        Common.Com_Err = False
        Common.ComData_Err = False
        Common.ComCmd = New Common.Cmd
        Common.OperatePower = 1
        Common.ModAddr = 1
        Common.RemoteContorlFlag = 1
        ' Every 100 ms this closes any modal form, so message boxes raised by the loop or by a
        ' screen do not block the test.
        Closer = New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.Modal Then f.Close()
                                    Next
                                End Sub
        Closer.Start()
    End Sub

    Private Function Open(ByVal key As String) As Form
        Model.LoadTree(Common.Tree)
        ' The node is built directly instead of being looked up in the tree, so TreeViewEvents
        ' sees only its Name.
        Model.TreeViewEvents(New TreeViewEventArgs(New TreeNode(key) With {.Name = key}))
        ' Mono：最大化且 AutoSize 的 MDI 子窗体在工作循环的 DoEvents 中会反复重排滚动条（不停止），测试中关闭 AutoSize
        Common.fr.AutoSize = False
        Return Common.fr
    End Function

    <Fact>
    Public Sub TreeNodes_OpenTheSynchronisingModelsScreens()
        ' Opening the extended-output screen is expected to set RMonitorConfig. Opening a screen
        ' handled by the base class, here "延时", is expected to clear it again.
        Assert.IsType(Of Frm_Event_835S)(Open("历史记录"))
        Assert.IsType(Of Frm_WatchExtendOutput_835S)(Open("扩展输出口"))
        Assert.True(Common.ComCmd.RMonitorConfig)
        Assert.IsType(Of Global.HAT835.Frm_Delay)(Open("延时"))
        Assert.False(Common.ComCmd.RMonitorConfig)
        Assert.Same(Common.Frm_MDI, Common.fr.MdiParent)
    End Sub

    <Fact>
    Public Sub EventScreen_ReadButtonLetsTheLoopReadThreeSourceRecords()
        Using peer As New LinkPeer
            ' The test places two 24-word records starting at register 10002. The assertions read
            ' row 0 of the grid and expect the values placed in the second record, at 10002 + 24.
            peer.Registers(10000) = 2
            peer.Registers(10001) = 0
            peer.Registers(10002) = &H1                 '记录 1：动作事件 QS2合闸输出
            peer.Registers(10002 + 3) = &H1E07          '分秒 07:30
            peer.Registers(10002 + 24) = &H200          '记录 2：故障事件 QS1合闸失败
            peer.Registers(10002 + 24 + 19) = 231       'VA3
            ' The grid shows this register divided by 100, so 4998 appears as "49.98".
            peer.Registers(10002 + 24 + 22) = 4998      '频率3
            peer.Registers(10002 + 24 + 23) = 4         'S3电压过高
            Dim f = Open("历史记录")
            Find(Of Button)(f, "Button1").PerformClick()
            Assert.True(Common.ComCmd.ReadEventLog)
            Model.Main_Cycle()
            Assert.False(Common.ComCmd.ReadEventLog)
            Dim grid = Find(Of DataGridView)(f, "DataGridView1")
            Assert.Equal({"故障事件", "QS1合闸失败", "231", "49.98", "S3电压过高"}, {1, 2, 10, 18, 23}.Select(Function(c) CStr(grid.Item(c, 0).Value)))
            ' A low count byte of 48 means both 24-word records were fetched in one function-3
            ' read starting at 10002.
            Assert.Contains(peer.Requests, Function(r) r(1) = 3 AndAlso r(2) * 256 + r(3) = 10002 AndAlso r(5) = 48)
        End Using
    End Sub

    <Fact>
    Public Sub MainCycle_RunsTheOwnLoopThatSendsRemoteCommands()
        Using peer As New LinkPeer
            ' With WorkNum set to 8, the loop sends exactly one request. That request has function
            ' 5, address bytes 3A 9C (15004) and value FF 00, and afterwards RemoteControl is
            ' cleared to 0.
            Common.ComCmd.RemoteControl = 5
            Common.WorkNum = 8
            Model.Main_Cycle()
            Dim r = peer.Requests.Single()
            Assert.Equal({5, &H3A, &H9C, &HFF, 0}, r.Skip(1).Take(5).Select(Function(x) CInt(x)))
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)
        End Using
    End Sub

    ''' <summary>
    ''' First throws if the form has no control with this name at any depth.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function
End Class
