' Asks the user to confirm a load-transfer remote command, with texts chosen by Common.Language,
' and stores the answer in shared Common fields before closing. Both answers set RemoteContorlFlag
' to 1 and WorkNum to 8. They differ only in the RemoteControl code: 27 for OK and 28 for cancel.
' If no answer comes within ten seconds, the timer closes the form with the cancel code.
Imports NorleNix
Public Class frmConfirm

    Private timer As DateTime

    Private Sub frmConfirm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The deadline is fixed at load, and Timer1_Tick compares the current time against it on
        ' each tick.
        timer = Now
        timer = timer.AddSeconds(10)
        Timer1.Start()
        If Common.Language = Common._Language.简体中文 Then
            Me.Text = "请确认"
            Me.Label1.Text = "确认负载逐级投切吗"
            Me.OKButton.Text = "确定(&O)"
            Me.NoButton.Text = "取消(&N)"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.Text = "請確認"
            Me.Label1.Text = "確認負載逐級投切嗎?"
            Me.OKButton.Text = "確定(&O)"
            Me.NoButton.Text = "取消(&N)"
        Else
            Me.Text = "Confirm"
            Me.Label1.Text = "Sure Load Transfer?"
            Me.OKButton.Text = "OK(&O)"
            Me.NoButton.Text = "CANCEL(&N)"
        End If
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 27
        Common.WorkNum = 8
        Me.Close()
    End Sub

    Private Sub NoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoButton.Click
        Common.RemoteContorlFlag = 1
        Common.ComCmd.RemoteControl = 28
        Common.WorkNum = 8
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Once the deadline has passed, this does exactly what pressing cancel does.
        If (timer < Now) Then
            Common.RemoteContorlFlag = 1
            Common.ComCmd.RemoteControl = 28
            Common.WorkNum = 8
            Me.Close()
        End If
    End Sub

End Class
