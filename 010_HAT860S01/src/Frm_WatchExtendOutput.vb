' Keeps ComCmd.RMonitorConfig set and Timer1 running only while the form is open: loading turns
' both on and refreshes once, and closing turns both off.
Imports NorleNix.Common
Imports NorleNix.Language
Imports NorleNix.ModuleNum

Partial Public Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendOutput_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_WatchExtendOutput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfig = True            '运行监控模式下才有效
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Calling the handler directly fills the display at once rather than after the first timer
        ' interval.
        Timer1_Tick(sender, e)
        Linguister()
    End Sub
End Class
