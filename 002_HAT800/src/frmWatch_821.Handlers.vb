Partial Public Class frmWatch_821

    Private Sub frmWatch_821_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' 开始实时读取
        Timer1.Enabled = True
        ' Set on load and cleared again in FormClosed, where Timer1 is also stopped, so the flag
        ' and the timer are switched as a pair.
        ComCmd.RMonitorConfig = True
        CheckBox1.Focus()
    End Sub

    Private Sub frmWatch_821_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Function GetStr(ByVal _UseStr As UseStr) As String
        If Language = _Language.简体中文 Then Return UseStr_C(_UseStr)
        If Language = _Language.繁体中文 Then Return UseStr_TW(_UseStr)
        ' Any language other than the two Chinese choices falls back to the English table.
        Return UseStr_E(_UseStr)
    End Function

    ''' <summary>
    ''' 输出口设置为"53 遥控"时显示其遥控输出/不输出按钮
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As Integer, ByVal btn1 As Button, ByVal btn2 As Button)
        btn1.Visible = (ModConfig(Index) = 53)
        ' btn2 copies btn1's visibility, so the pair is always shown or hidden together.
        btn2.Visible = btn1.Visible
    End Sub
End Class
