' Loading the form sets shared ComCmd flags, enables Timer1 and runs one tick at once, while
' closing it clears ComCmd.RMonitorConfig and disables the timer.
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendInput1_3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False

    End Sub

    Private Sub Frm_WatchExtendInput1_3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfigOnce = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Calling the tick handler directly runs the first update now rather than one timer
        ' interval later.
        Timer1_Tick(sender, e)
        Linguister()

    End Sub

End Class
