' Form load sets shared ComCmd flags, starts Timer1 and runs one tick at once, then calls
' Linguister; closing clears ComCmd.RMonitorConfig and stops the timer.
Imports NorleNix.Common
Partial Public Class Frm_WatchExtendInput4_6
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendInput4_6_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        ' Stopping the timer here keeps ticks from running after the form has closed.
        Timer1.Enabled = False
    End Sub


    Private Sub Frm_WatchExtendInput4_6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfigOnce = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Calling the tick handler directly fills the form without waiting one timer interval.
        Timer1_Tick(sender, e)
        Linguister()
    End Sub

End Class
