' On load, sets shared ComCmd flags and starts Timer1 polling; on close, clears the monitor flag
' and stops the timer.
Imports NorleNix.Common.ComCmd

Partial Public Class Frm_WatchExtendInput4_6
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendInput4_6_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_WatchExtendInput4_6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfigOnce = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Runs one tick at once, so the first refresh doesn't wait a full timer interval.
        Timer1_Tick(sender, e)
        Linguister()
    End Sub
End Class
