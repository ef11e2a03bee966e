' Holds ComCmd.RMonitorConfig true while the form is open and runs Timer1 over that time; closing
' clears the flag and stops the timer.
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendOutput_835S
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendOutput_835S_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_WatchExtendOutput_835S_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Runs the tick handler once now, since the timer's first tick only comes after one
        ' interval.
        Me.Timer1_Tick(sender, e)

        Linguister()
    End Sub
End Class
