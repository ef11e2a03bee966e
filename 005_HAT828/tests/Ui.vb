Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's surroundings as FrmMain sets them (MDI window, tree, progress bar, labels, serial
''' port object), the model created as the program creates it, and a timer that answers the
''' message boxes the work loop shows.
''' </summary>
Module Ui
    Public Model As Global.HAT828.HAT828
    Private Closer As Timer

    Public Sub Setup()
        If Closer IsNot Nothing Then Closer.Dispose()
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
        Model = New Global.HAT828.HAT828("HAT828", True)
        Common.ContrMonitorName = "HAT828"
        Common.Com_Err = False
        Common.ComData_Err = False
        Common.ComCmd = New Common.Cmd
        Common.ReadValueFlag = False
        Common.OperatePower = 1
        Common.JZCSFlag = False
        Common.ModAddr = 1
        ZK.StrWord = "中"
        Closer = New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.Modal Then f.Close()
                                    Next
                                End Sub
        Closer.Start()
    End Sub

    ''' <summary>Runs work loop step n (the loop adds one before it runs a step).</summary>
    Public Sub RunStep(ByVal n As Integer)
        Common.WorkNum = CByte(n - 1)
        WorkMain_828.Main_BigCycle()
    End Sub

    Public Sub Pump(ByVal ms As Integer)
        Dim t0 = Date.Now
        While (Date.Now - t0).TotalMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Opens the screen of the tree node with this key, as the program's node click does.</summary>
    Public Function OpenNode(ByVal key As String) As Form
        Model.LoadTree(Common.Tree)
        Dim node = Common.Tree.Nodes.Find(key, True).First()
        Model.TreeViewEvents(New TreeViewEventArgs(node))
        Return Common.fr
    End Function

    ''' <summary>Function code, address and value (or count) of the requests the peer got.</summary>
    Public Function Frames(ByVal peer As LinkPeer, ByVal fn As Byte) As List(Of Tuple(Of Integer, Integer))
        SyncLock peer.Requests
            Return peer.Requests.Where(Function(r) r(1) = fn).Select(Function(r) Tuple.Create(r(2) * 256 + r(3), r(4) * 256 + r(5))).ToList()
        End SyncLock
    End Function

    Public Function Find(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function
End Module
