
' Load sets two ComCmd flags, starts Timer1, runs its tick handler once and calls Linguister;
' closing clears ComCmd.RMonitorConfig and stops the timer.
Partial Public Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendOutput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfigOnce = True
        ComCmd.OnCommunicationSet = False

        Timer1.Enabled = True
        ' Calling the handler directly runs the tick's work at once instead of waiting for the
        ' first timer interval.
        Timer1_Tick(sender, e)

        Linguister()

    End Sub

    Private Sub Frm_WatchExtendOutput_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub


End Class
