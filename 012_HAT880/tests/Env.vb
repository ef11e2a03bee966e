Imports System.Windows.Forms
Imports NorleNix
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test setup as FrmMain does it: the UI fields of Common, the model created by name, tree nodes
''' clicked through TreeViewEvents, and the message boxes the work loop shows closed automatically.
''' </summary>
Friend Module Env
    Private Hooked As Boolean

    Private Sub Hook()
        If Hooked Then Exit Sub
        Hooked = True
        AddHandler Application.ThreadException, Sub(s, e) Console.WriteLine("UI thread exception: " & e.Exception.Message)
    End Sub

    Public Function NewModel(Optional ByVal name As String = "HAT880") As Global.HAT880.HAT880
        Hook()
        Common.Language = Common._Language.简体中文
        If Common.Frm_MDI Is Nothing Then Common.Frm_MDI = New Form With {.IsMdiContainer = True, .Size = New Drawing.Size(1600, 1200)}
        Common.Frm_MDI.Show()
        Common.Tree = New TreeView
        Common.ProgressBar = New ToolStripProgressBar With {.Maximum = 100}
        Common.ButtonCancel = New Button
        Common.TopLable = New Label
        Common.LableModeName = New Label
        Common.COM = New IO.Ports.SerialPort
        Common.Com_Err = False
        Common.ComData_Err = False
        Common.ReadValueFlag = False
        Common.OperatePower = 1
        Common.SofVersion = 30
        Common.ContrMonitorSofVersionNum = 20
        Common.ModAddr = 1
        Common.RemoteContorlFlag = 1
        If Common.fr IsNot Nothing AndAlso Not Common.fr.IsDisposed Then Common.fr.Close()
        Common.fr = New Form
        Global.HAT820.Mod_RWWord.ZK.StrWord = "字"
        Dim m As New Global.HAT880.HAT880(name, True)
        Common.ComCmd = New Common.Cmd
        Common.ContrMonitorName = name
        Return m
    End Function

    Public Function Tree(ByVal m As Global.HAT880.HAT880) As TreeView
        Dim tv As New TreeView
        m.LoadTree(tv)
        Return tv
    End Function

    Public Function AllNodes(ByVal nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ''' <summary>Clicks the node with this key; returns the screen now in Common.fr</summary>
    Public Function Open(ByVal m As Global.HAT880.HAT880, ByVal key As String) As Form
        Dim node = Tree(m).Nodes.Find(key, True)(0)
        m.TreeViewEvents(New TreeViewEventArgs(node))
        ' as FrmMain does after a node click: Mono loops laying out a self-sizing maximized child
        If Common.fr IsNot Nothing Then Common.fr.AutoSize = False
        Return Common.fr
    End Function

    Public Function Row(ByVal f As Form, ByVal k As Integer) As UserControl.EditConfig_
        Return CType(f.Controls.Find("EditConfig_" & k, True)(0), UserControl.EditConfig_)
    End Function

    Public Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Runs the action while a timer closes any message box it shows</summary>
    Public Sub ClosingMessages(ByVal action As Action)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.GetType().FullName.Contains("MessageBox") Then f.Close()
                                   Next
                               End Sub
            t.Start()
            action()
            t.Stop()
        End Using
    End Sub

    ''' <summary>Runs one work-loop step: WorkNum is the step before it</summary>
    Public Sub LoopStep(ByVal m As Global.HAT880.HAT880, ByVal stepNum As Byte)
        Common.WorkNum = stepNum - 1
        ClosingMessages(Sub() m.Main_Cycle())
    End Sub

    Public Function Frames(ByVal peer As LinkPeer, ByVal fn As Byte) As List(Of Byte())
        SyncLock peer.Requests
            Return peer.Requests.Where(Function(r) r(1) = fn).ToList()
        End SyncLock
    End Function

    Public Function Addr(ByVal frame() As Byte) As Integer
        Return frame(2) * 256 + frame(3)
    End Function

    Public Function Word(ByVal frame() As Byte) As Integer
        Return frame(4) * 256 + frame(5)
    End Function
End Module
