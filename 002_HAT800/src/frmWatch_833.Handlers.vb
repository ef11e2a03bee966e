Partial Public Class frmWatch_833

    ''' <summary>
    ''' Timer1 and ComCmd.RMonitorConfig are switched on together here and off together in
    ''' FormClosed, so the monitor flag is set only while this form is open.
    ''' </summary>
    Private Sub frmWatch_833_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Timer1.Enabled = True
        ComCmd.RMonitorConfig = True
        CheckBox1.Focus()
    End Sub

    Private Sub frmWatch_833_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Chooses the string table by Language: simplified Chinese uses UseStr_C, traditional Chinese
    ''' uses UseStr_TW, and any other value falls through to UseStr_E.
    ''' </summary>
    Private Function GetStr(ByVal _UseStr As UseStr) As String
        If Language = _Language.简体中文 Then Return UseStr_C(_UseStr)
        If Language = _Language.繁体中文 Then Return UseStr_TW(_UseStr)
        Return UseStr_E(_UseStr)
    End Function

    ''' <summary>
    ''' 输出口设置为"53 遥控"时显示其遥控输出/不输出按钮
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As Integer, ByVal btn1 As Button, ByVal btn2 As Button)
        ' Index selects a ModConfig entry. Only the value 53 shows the pair and any other value
        ' hides both; btn2 copies btn1, so the two never differ.
        btn1.Visible = (ModConfig(Index) = 53)
        btn2.Visible = btn1.Visible
    End Sub

    ''' <summary>
    ''' 遥控命令：ComCmd.RemoteControl 为 Fun_05 序号 + 1，工作循环下一步发送
    ''' </summary>
    Private Sub SendRemote(ByVal fun As Fun_05)
        ' The flag and the command code, which is the Fun_05 member plus one, are stored before
        ' WorkNum is set to 8, so the command is complete when the work cycle picks it up.
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = fun + 1
        WorkNum = 8
    End Sub

    Private Sub S1Start_Click(sender As Object, e As EventArgs) Handles S1Start.Click
        SendRemote(Fun_05.遥控S1发电机组开机)
    End Sub

    Private Sub S1Stop_Click(sender As Object, e As EventArgs) Handles S1Stop.Click
        SendRemote(Fun_05.遥控S1发电机组停机)
    End Sub

    Private Sub S2Start_Click(sender As Object, e As EventArgs) Handles S2Start.Click
        SendRemote(Fun_05.遥控S2发电机组开机)
    End Sub

    Private Sub S2Stop_Click(sender As Object, e As EventArgs) Handles S2Stop.Click
        SendRemote(Fun_05.遥控S2发电机组停机)
    End Sub

    Private Sub S3Start_Click(sender As Object, e As EventArgs) Handles S3Start.Click
        SendRemote(Fun_05.遥控S3发电机组开机)
    End Sub

    ''' <summary>
    ''' 开关转换按钮：IOO、OIO、OOI、OOO 全部分闸
    ''' </summary>
    Private Sub Switch_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click, PictureBox8.Click, PictureBox10.Click, PictureBox48.Click
        ' The sender is matched by identity. Of the four boxes wired to this handler, PictureBox48
        ' is the one that reaches the Else branch.
        If sender Is PictureBox7 Then
            SendRemote(Fun_05.遥控开关转换100)
        ElseIf sender Is PictureBox8 Then
            SendRemote(Fun_05.遥控开关转换010)
        ElseIf sender Is PictureBox10 Then
            SendRemote(Fun_05.遥控开关转换001)
        Else
            SendRemote(Fun_05.遥控开关转换000_全部分闸)
        End If
    End Sub

    Private Sub Switch_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox7.MouseEnter, PictureBox8.MouseEnter, PictureBox10.MouseEnter, PictureBox48.MouseEnter
        CType(sender, PictureBox).Image = My.Resources._大按钮_click
    End Sub

    Private Sub Switch_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox7.MouseLeave, PictureBox8.MouseLeave, PictureBox10.MouseLeave, PictureBox48.MouseLeave
        ' Clearing the image on leave means a box shows the button picture only while the pointer
        ' is over it.
        CType(sender, PictureBox).Image = Nothing
    End Sub
End Class
