' Sets the shared ComCmd.RMonitorConfig flag and starts Timer1 while the form is open, then clears
' the flag and stops the timer on close.
Imports System.Windows.Forms
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendInput4_6
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendInput4_6_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Me.Timer1.Enabled = False
    End Sub

    Private Sub Frm_WatchExtendInput4_6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Calls the tick handler directly so the first update runs now rather than after the first
        ' timer interval.
        Timer1_Tick(sender, e)
        Call Linguister()
    End Sub

End Class
