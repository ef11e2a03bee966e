Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 程序的外围（MDI 窗体、树、进度条、标签、串口对象），按程序的方式创建机型类，
''' 并用定时器关闭工作循环弹出的提示框。
''' </summary>
Module Ui
    Public Model As Global.HAT860.HAT860
    ''' <summary>
    ''' This is a Windows Forms timer, so its ticks run on the UI thread whenever messages are
    ''' pumped, including inside a modal dialog's own loop.
    ''' </summary>
    Private Closer As Timer
    ''' <summary>关闭的提示框个数</summary>
    Public Closed As Integer

    Public Sub Setup()
        ' Setup runs from each test class constructor. It disposes the previous timer and MDI form
        ' and rebuilds all shared Common state before each test.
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
        Common.fr = Nothing
        Common.Language = Common._Language.简体中文
        ' The model is built the way the program builds it. The flags after it return to known
        ' values: no link or data errors, OperatePower 1, ModAddr 1, and RemoteContorlFlag 1,
        ' which the remote command tests rely on.
        Model = New Global.HAT860.HAT860("HAT860", True)
        Common.ContrMonitorName = "HAT860"
        Common.Com_Err = False
        Common.ComData_Err = False
        Common.ComCmd = New Common.Cmd
        Common.ReadValueFlag = False
        Common.OperatePower = 1
        Common.ModAddr = 1
        Common.RemoteContorlFlag = 1
        ' A nonempty StrWord keeps the configuration read from detouring to the font-list step.
        ZK.StrWord = "中"
        Closer = New Timer With {.Interval = 100}
        ' Every 100 ms each modal form is closed and counted in Closed. The form list is copied
        ' first because closing a form changes OpenForms.
        AddHandler Closer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.Modal Then f.Close() : Closed += 1
                                    Next
                                End Sub
        Closer.Start()
    End Sub

    ''' <summary>运行工作循环第 n 步（循环先加一再执行）</summary>
    Public Sub RunStep(ByVal n As Integer)
        ' CByte(n − 1) needs n from 1 to 256; n = 0 throws OverflowException.
        Common.WorkNum = CByte(n - 1)
        Model.Main_Cycle()
    End Sub

    ''' <summary>按程序的方式打开树节点对应的窗口</summary>
    Public Function OpenNode(ByVal key As String) As Form
        Model.LoadTree(Common.Tree)
        ' Find searches all levels by node key, and First throws when the key is missing.
        Dim node = Common.Tree.Nodes.Find(key, True).First()
        Model.TreeViewEvents(New TreeViewEventArgs(node))
        Return Common.fr
    End Function

    ''' <summary>设备收到的某功能码请求：（地址，数量或值）</summary>
    Public Function Frames(ByVal peer As LinkPeer, ByVal fn As Byte) As List(Of Tuple(Of Integer, Integer))
        SyncLock peer.Requests
            ' Bytes 1 to 5 of each request are the function, the address high and low bytes, and
            ' the value high and low bytes. For example, 23h and 2Fh give 35 × 256 + 47 = 9007.
            ' The list is copied inside the lock.
            Return peer.Requests.Where(Function(r) r(1) = fn).Select(Function(r) Tuple.Create(r(2) * 256 + r(3), r(4) * 256 + r(5))).ToList()
        End SyncLock
    End Function

    Public Function Find(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        ' Nested controls are searched too, and First throws when no control has the name.
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function

    ''' <summary>按下按钮（与用户点击相同的 Click 事件）</summary>
    Public Sub Click(ByVal b As Button)
        ' OnClick is protected, so reflection raises Click directly, even for a disabled or hidden
        ' button.
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    Public Function Blocks() As BigConfig()
        Return {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000, BigConfig_3200,
                BigConfig_3400, BigConfig_4000, BigConfig_4500, BigConfig_4800, BigConfig_5000, BigConfig_6000}
    End Function

    ''' <summary>设备寄存器与本地参数相同</summary>
    Public Sub Mirror(ByVal peer As LinkPeer)
        ' Copies each local word into the peer register at its address, so a later write step
        ' finds nothing changed.
        For Each b In Blocks()
            For Each c In b.ConfigList
                peer.Registers(c.Address) = c.IndataValue
            Next
        Next
    End Sub
End Module
