' Sets the shared ComCmd.RMonitorConfig flag and runs Timer1 while this form is open, then clears
' the flag and stops the timer when it closes.
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendOutput_835
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendOutput_835_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_WatchExtendOutput_835_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Runs the first tick at once, so the form does not wait a full timer interval for its
        ' first update.
        Call Timer1_Tick(sender, e)

        Linguister()

    End Sub

End Class
