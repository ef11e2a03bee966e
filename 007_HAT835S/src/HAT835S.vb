Imports NorleNix
Imports System.Windows.Forms

''' <summary>
''' HAT835S：带同步功能的 HAT835。目录树、参数组、文件保存与装入同 HAT835；
''' 工作循环为 WorkMain_835S，历史记录（三电源 24 字记录）为 Mod_Event_835S / Frm_Event_835S，
''' 扩展输出口监控为 Frm_WatchExtendOutput_835S。
''' </summary>
Public Class HAT835S
    Inherits Global.HAT835.HAT835

    Public Sub New(_Name As String, Optional ifSetContrName As Boolean = True)
        MyBase.New(_Name, ifSetContrName)
    End Sub

    ''' <summary>
    ''' Only the history and extended-output keys are handled here, and every other key goes to the
    ''' base class. The current form is closed and cleared before the new one is created.
    ''' </summary>
    Public Overrides Sub TreeViewEvents(e As System.Windows.Forms.TreeViewEventArgs)
        Select Case e.Node.Name
            Case "历史记录", "扩展输出口"
                If fr IsNot Nothing Then
                    fr.Close()
                    fr = Nothing
                End If
                TopLable.Text = e.Node.Text
                If e.Node.Name = "历史记录" Then
                    fr = New Frm_Event_835S()
                Else
                    fr = New Frm_WatchExtendOutput_835S()
                End If
                ' The new screen is shown as a maximised MDI child of Frm_MDI, with no control
                ' box, and it is stored in fr.
                fr.Text = e.Node.Text
                fr.AutoScroll = True
                fr.AutoSize = True
                fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
                fr.MdiParent = Frm_MDI
                fr.ControlBox = False
                fr.WindowState = FormWindowState.Maximized
                fr.Show()
            Case Else
                MyBase.TreeViewEvents(e)
        End Select
    End Sub

    ''' <summary>
    ''' Overriding this sends every Main_Cycle call, including the ones the tests make, into
    ''' WorkMain_835S.Main_BigCycle instead of the base loop.
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        WorkMain_835S.Main_BigCycle()
    End Sub
End Class
