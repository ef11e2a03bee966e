' Sets shared ComCmd flags and starts Timer1 when the form loads, then clears RMonitorConfig and
' stops the timer when it closes.
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendInput1_3_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_WatchExtendInput1_3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfigOnce = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Calling the tick handler directly runs its work once at load instead of waiting for the
        ' first timer interval.
        Timer1_Tick(sender, e)
        Linguister()
    End Sub

End Class
