' Sets shared ComCmd flags and starts a timer when the form loads, running one tick at once, then
' clears a ComCmd flag and stops that timer when the form closes.
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

#Region "Form events"

#Region "Form Closed"
    Private Sub Frm_WatchExtendOutput_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub
#End Region

#Region "Form Load"
    Private Sub Frm_WatchExtendOutput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfigOnce = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Calling the tick handler directly runs its work immediately instead of waiting for the
        ' first timer interval.
        Timer1_Tick(sender, e)
        Linguister()
    End Sub
#End Region

#End Region

End Class
