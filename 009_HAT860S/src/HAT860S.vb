Imports NorleNix
Imports System.Windows.Forms

''' <summary>
''' HAT860S：HAT860 加同步。参数组、工作循环、存取文件同 HAT860；输入口/输出口功能为同步型，
''' 树中多“同步”节点；自定义组合输出、扩展输入口、扩展输出口监控打开本机型的窗口。
''' </summary>
Public Class HAT860S
    Inherits HAT860.HAT860

    Public Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        MyBase.New(_Name, ifSetContrName)
        ' The shared ParaSet_860 tables are replaced after the base constructor runs, so every
        ' later use in the process sees the sync input and output function lists.
        ParaSet_860.Input_C = ParaSet_860S.Input_Sync_C
        ParaSet_860.Input_TW = ParaSet_860S.Input_Sync_TW
        ParaSet_860.Input_E = ParaSet_860S.Input_Sync_E
        ParaSet_860.Output_C = ParaSet_860S.Output_Sync_C
        ParaSet_860.Output_TW = ParaSet_860S.Output_Sync_TW
        ParaSet_860.Output_E = ParaSet_860S.Output_Sync_E
    End Sub

    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        MyBase.LoadTree(TV)
        Dim text As String
        ' Both Chinese variants share the same node text, and every other language gets Sync.
        If Language = _Language.简体中文 Or Language = _Language.繁体中文 Then
            text = "同步"
        Else
            text = "Sync"
        End If
        With TV.Nodes("模块配置").Nodes
            ' The sync node goes right after 开关设置 as its sibling. If that key were absent,
            ' IndexOfKey would give −1 and the node would land first.
            .Insert(.IndexOfKey("开关设置") + 1, "同步", text)
        End With
    End Sub

    Public Overrides Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
        Dim own As Form = Nothing
        ' Only these nodes open this model's own screens. Any other node falls through to the base
        ' handler untouched.
        Select Case e.Node.Name
            Case "自定义组合输出1-2", "自定义组合输出3-4", "自定义组合输出5-6"
                own = New Frm_Out_Relay_Com
                ' The tag keeps only the pair part of the key, such as 1-2.
                own.Tag = Replace(e.Node.Name, "自定义组合输出", "")
            Case "扩展输入口1-3"
                own = New Frm_WatchExtendInput1_3
            Case "扩展输入口4-6"
                own = New Frm_WatchExtendInput4_6
            Case "扩展输出口"
                own = New Frm_WatchExtendOutput
        End Select
        If own Is Nothing Then
            MyBase.TreeViewEvents(e)
            Exit Sub
        End If
        ' The previous screen is closed first, so only one MDI child stays open at a time.
        If fr IsNot Nothing Then
            fr.Close()
            fr = Nothing
        End If
        TopLable.Text = e.Node.Text
        fr = own
        fr.Text = e.Node.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()
    End Sub
End Class
