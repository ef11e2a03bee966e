Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 程序环境（按 FrmMain 的设置：MDI 窗口、目录树、进度条、标签、串口对象），按程序的方式创建机型，
''' 并用定时器关闭工作循环弹出的消息框。
''' </summary>
Module Ui
    ''' <summary>
    ''' Setup assigns this, and RunStep and OpenNode both call through it, so Setup must run before
    ''' either of them.
    ''' </summary>
    Public Model As Global.HAT835.HAT835
    Private Closer As Timer

    Public Sub Setup(Optional ByVal model835 As Global.HAT835.HAT835 = Nothing)
        ' Disposing the previous timer stops the modal-closing handler added by an earlier Setup
        ' from running alongside the new one.
        If Closer IsNot Nothing Then Closer.Dispose()
        If Common.fr IsNot Nothing AndAlso Not Common.fr.IsDisposed Then Common.fr.Close()
        ' The old MDI container is disposed before a new one is made, so each Setup starts with a
        ' fresh parent window and a fresh tree, progress bar, labels and port.
        If Common.Frm_MDI IsNot Nothing Then Common.Frm_MDI.Dispose()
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
        ' A model passed in by the caller is used as given. Otherwise a new HAT835 named "HAT835"
        ' is built.
        Model = If(model835, New Global.HAT835.HAT835("HAT835", True))
        ' Making the monitored name equal to the configured name lets screens such as
        ' Frm_Event_835S enable their controls, because they require the two names to match and
        ' both error flags to be False.
        Common.ContrMonitorName = Common.ContrConfigName
        Common.Com_Err = False
        Common.ComData_Err = False
        Common.ComCmd = New Common.Cmd
        Common.ReadValueFlag = False
        Common.OperatePower = 1
        Common.JZCSFlag = False
        Common.ModAddr = 1
        Common.RemoteContorlFlag = 1
        Common.ContrMonitorSofVersionNum = 20
        ZK.StrWord = "中"
        ' Every 100 ms this closes any open modal form, so message boxes raised inside the work
        ' loop do not block a test. ToList takes a snapshot first, so closing a form does not
        ' change the collection being enumerated.
        Closer = New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.Modal Then f.Close()
                                    Next
                                End Sub
        Closer.Start()
    End Sub

    ''' <summary>运行工作循环第 n 步（循环先加一再执行）</summary>
    Public Sub RunStep(ByVal n As Integer)
        ' The loop adds one to WorkNum before it runs a step, so the stored value is one less than
        ' the step wanted. For example, RunStep(3) stores 2. CByte throws for n = 0 or n > 256.
        Common.WorkNum = CByte(n - 1)
        Model.Main_Cycle()
    End Sub

    ''' <summary>按程序的节点点击打开该键名节点的窗口</summary>
    Public Function OpenNode(ByVal key As String) As Form
        ' The tree is loaded only on first use. Later calls reuse the nodes that are already
        ' there.
        If Common.Tree.Nodes.Count = 0 Then Model.LoadTree(Common.Tree)
        Dim node = FindNode(Common.Tree.Nodes, key)
        ' A key not found in the tree still gets a bare node whose Name is the key, so
        ' TreeViewEvents can dispatch on the name alone.
        If node Is Nothing Then node = New TreeNode(key) With {.Name = key}
        Model.TreeViewEvents(New TreeViewEventArgs(node))
        ' Mono：最大化且 AutoSize 的 MDI 子窗体在工作循环的 DoEvents 中会反复重排滚动条（不停止），测试中关闭 AutoSize
        If Common.fr IsNot Nothing Then Common.fr.AutoSize = False
        ' This returns whatever form TreeViewEvents left in Common.fr.
        Return Common.fr
    End Function

    ''' <summary>键名为 key 的节点（任一层）</summary>
    Public Function FindNode(ByVal nodes As TreeNodeCollection, ByVal key As String) As TreeNode
        ' The search is depth-first and checks a node before its children. The first node whose
        ' Name matches is returned, and Nothing is returned if no node matches.
        For Each n As TreeNode In nodes
            If n.Name = key Then Return n
            Dim c = FindNode(n.Nodes, key)
            If c IsNot Nothing Then Return c
        Next
        Return Nothing
    End Function

    ''' <summary>对端收到的某功能码请求：地址与数值（或个数）</summary>
    Public Function Frames(ByVal peer As LinkPeer, ByVal fn As Byte) As List(Of Tuple(Of Integer, Integer))
        ' The lock is held until ToList has copied the matching requests. In each request, byte 1
        ' is the function code, bytes 2 and 3 are the big-endian address and bytes 4 and 5 are the
        ' value or count. For example, 0x27 and 0x12 give 10002.
        SyncLock peer.Requests
            Return peer.Requests.Where(Function(r) r(1) = fn).Select(Function(r) Tuple.Create(r(2) * 256 + r(3), r(4) * 256 + r(5))).ToList()
        End SyncLock
    End Function

    Public Function Row(ByVal f As Control, ByVal k As Integer) As UserControl.EditConfig_
        ' The search covers all descendant controls. First throws if no control named
        ' "EditConfig_" followed by k exists.
        Return CType(f.Controls.Find("EditConfig_" & k, True).First(), UserControl.EditConfig_)
    End Function

    Public Function Find(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function

    Public Function AllBlocks() As BigConfig()
        ' The fifteen parameter blocks are returned in ascending address order.
        Return {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000, BigConfig_3200, BigConfig_3400, BigConfig_3600,
                BigConfig_4000, BigConfig_4100, BigConfig_4200, BigConfig_4300, BigConfig_4400, BigConfig_4500}
    End Function
End Module
