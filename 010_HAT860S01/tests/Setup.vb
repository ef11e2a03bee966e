Imports NorleNix
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 与 FrmMain 相同地设置公共界面对象，并新建控制器类（参数块回到缺省值）
''' </summary>
Public Module Setup
    ''' <summary>
    ''' Holds the tree built by the latest NewController, which FindNode searches.
    ''' </summary>
    Public Tree As TreeView

    Public Function NewController() As Global.HAT860S01.HAT860S01
        ' The MDI parent and shared controls are made once per process, since Common keeps them
        ' between tests.
        If Common.Frm_MDI Is Nothing Then
            Common.Frm_MDI = New Form With {.IsMdiContainer = True}
            Common.Frm_MDI.Show()
            Common.TopLable = New Label
            Common.LableModeName = New Label
            Common.ButtonCancel = New Button
            Common.ProgressBar = New ToolStripProgressBar
            Common.COM = New IO.Ports.SerialPort
        End If
        ' Closes any page the previous test left open before the shared flags, command and step
        ' number are reset.
        If Common.fr IsNot Nothing Then Common.fr.Close()
        Common.fr = Nothing
        Common.Language = Common._Language.简体中文
        Common.Com_Err = False
        Common.ComData_Err = False
        Common.ContrMonitorName = "HAT860-S01"
        Common.ReadValueFlag = True
        Common.ComCmd = New Common.Cmd
        Common.WorkNum = 1
        Dim c As New Global.HAT860S01.HAT860S01("HAT860-S01", True)
        Tree = New TreeView
        Common.Tree = Tree
        c.LoadTree(Tree)
        Return c
    End Function

    Public Function FindNode(ByVal key As String) As TreeNode
        ' Searches all levels; indexing (0) throws when no node has the key.
        Return Tree.Nodes.Find(key, True)(0)
    End Function

    ''' <summary>
    ''' 如程序点击树节点：打开节点的页面
    ''' </summary>
    Public Sub Click(ByVal c As Global.HAT860S01.HAT860S01, ByVal key As String)
        c.TreeViewEvents(New TreeViewEventArgs(FindNode(key)))
        ' as FrmMain does after a node click: Mono loops laying out a self-sizing maximized child
        If Common.fr IsNot Nothing Then Common.fr.AutoSize = False
    End Sub

    Public Function Ctl(Of T As Control)(ByVal name As String) As T
        ' Finds the first control with that name anywhere on the open page; the cast throws if it
        ' has another type.
        Return CType(Common.fr.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' 设备上的寄存器取参数块当前的本地值
    ''' </summary>
    Public Sub LoadPeer(ByVal peer As LinkPeer, ByVal ParamArray blocks() As Global.HAT860S01.BigConfig)
        ' Copies each item's local IndataValue to the peer register at its Address; a later block
        ' overwrites an earlier one at the same address.
        For Each b In blocks
            For Each c In b.ConfigList
                peer.Registers(c.Address) = c.IndataValue
            Next
        Next
    End Sub
End Module
