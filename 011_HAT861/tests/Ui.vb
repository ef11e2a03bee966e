Imports NorleNix
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's frame as FrmMain sets it, the model created the way FrmMain creates it, and a
''' closer for the message boxes the work loop and screens raise (they are modal).
''' </summary>
Friend Module Ui
    Public Model As Global.HAT861.HAT861
    Public Tree As TreeView

    Public Sub Start(Optional ByVal name As String = "HMAT821")
        Common.Language = Common._Language.简体中文
        If Common.Frm_MDI Is Nothing Then
            ' A screen's exception is printed instead of opening the modal error dialog.
            AddHandler Application.ThreadException, Sub(o, e) Console.WriteLine("UI exception: " & e.Exception.ToString())
            Common.Frm_MDI = New Form With {.IsMdiContainer = True}
            Common.TopLable = New Label
            Common.LableModeName = New Label
            Common.ProgressBar = New ToolStripProgressBar
            Common.ButtonCancel = New Button
            Common.inPw = New InPW
            Common.COM = New IO.Ports.SerialPort
            Common.Frm_MDI.Show()
        End If
        If Common.fr IsNot Nothing Then Common.fr.Close()
        Common.fr = New Form
        Model = New Global.HAT861.HAT861(name, True)
        Tree = New TreeView
        Common.Tree = Tree
        Model.LoadTree(Tree)
        Common.OperatePower = 1
        Common.Com_Err = False
        Common.ComData_Err = False
        Common.ContrMonitorName = Common.ContrConfigName
    End Sub

    Public Function Find(ByVal nodes As TreeNodeCollection, ByVal key As String) As TreeNode
        Dim r = nodes.Find(key, True)
        Return If(r.Length > 0, r(0), Nothing)
    End Function

    ''' <summary>Clicks a tree node the way FrmMain hands it on and returns the screen opened.</summary>
    Public Function Open(ByVal key As String) As Form
        Model.TreeViewEvents(New TreeViewEventArgs(Find(Tree.Nodes, key)))
        ' Under Mono a maximized, auto-sizing MDI child keeps re-laying itself out, which starves the
        ' message loop the link code pumps; the tests show the screen at a fixed size instead.
        If Common.fr IsNot Nothing Then
            Common.fr.AutoSize = False
            Common.fr.WindowState = FormWindowState.Normal
        End If
        Return Common.fr
    End Function

    ''' <summary>Runs action while closing every message box it shows; returns their count.</summary>
    Public Function WithMsgBoxes(ByVal action As Action) As Integer
        Dim n As Integer = 0
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If f.GetType().Name.Contains("MessageBox") Then n += 1 : f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return n
    End Function

    ''' <summary>Runs the work loop's step that follows WorkNum (Main_Cycle advances it by one).</summary>
    Public Sub RunStep(ByVal prev As Byte)
        Common.WorkNum = prev
        Model.Main_Cycle()
    End Sub

    ''' <summary>Raises a control's handler as its click would.</summary>
    Public Sub Click(ByVal f As Form, ByVal handler As String, ByVal sender As Control)
        f.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {sender, EventArgs.Empty})
    End Sub

    Public Function Frame(ByVal req() As Byte) As String
        Return String.Join(" ", req.Skip(1).Take(5).Select(Function(b) b.ToString("X2")))
    End Function
End Module
