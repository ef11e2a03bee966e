' Sets shared ComCmd flags and switches Timer1 on when the form loads, and off again when it
' closes.
Imports NorleNix.Common
Partial Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendOutput_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_WatchExtendOutput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfigOnce = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Calls the tick handler directly, so the first tick runs at load instead of after one
        ' timer interval.
        Timer1_Tick(sender, e)
        Linguister()
    End Sub


End Class
