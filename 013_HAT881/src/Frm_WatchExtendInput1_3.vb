' Sets the shared RMonitorConfig flag on load and clears it on close, with Timer1 running only
' while the form is open.
Imports System.Windows.Forms

Partial Public Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendInput1_3_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        NorleNix.Common.ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_WatchExtendInput1_3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NorleNix.Common.ComCmd.RMonitorConfig = True
        NorleNix.Common.ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Runs the tick handler once directly, so the first tick's work happens at load instead of
        ' after the first timer interval.
        Timer1_Tick(sender, e)
        Linguister()
    End Sub
End Class
