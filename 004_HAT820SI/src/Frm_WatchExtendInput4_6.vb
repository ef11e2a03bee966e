' On load the form sets ComCmd flags, starts Timer1 and runs one tick at once; on close it clears
' RMonitorConfig and stops the timer.
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendInput4_6
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendInput4_6_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ComCmd.RMonitorConfig = False

        Timer1.Enabled = False

    End Sub

    Private Sub Frm_WatchExtendInput4_6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ComCmd.RMonitorConfigOnce = True

        ComCmd.OnCommunicationSet = False

        Timer1.Enabled = True

        ' Calling the tick handler directly gives a first update without waiting a full timer
        ' interval.
        Timer1_Tick(sender, e)

        Linguister()
    End Sub
End Class
