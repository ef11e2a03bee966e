
' Sets ComCmd.RMonitorConfig and runs Timer1 while the form is open, then clears both on close;
' loading also clears OnCommunicationSet and runs one tick at once.
Partial Public Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

    Private Sub Frm_WatchExtendOutput_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Me.Timer1.Enabled = False
    End Sub

    Private Sub Frm_WatchExtendOutput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        Me.Timer1.Enabled = True

        ' Fills the first update now rather than waiting one timer interval.
        Timer1_Tick(sender, e)

        Call Linguister()
    End Sub
End Class
