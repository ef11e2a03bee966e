Partial Public Class frmWatch_832

    ''' <summary>
    ''' ModConfig 下标：系统类型设置、输入口设置、输出口设置
    ''' </summary>
    Private Enum Config
        ''' <summary>
        ''' Each member is an absolute ModConfig index: a section base offset (PY_ACVolt or
        ''' PY_Input) plus the item's position in that section. Output members add no base, so
        ''' Config_Output values are used directly as ModConfig indices.
        ''' </summary>
        AuxModuleType = PY_ACVolt + Config_ACVolt.系统类型设置
        Input_1 = PY_Input + Config_Input.可编程输入口1设置
        Input_2 = PY_Input + Config_Input.可编程输入口2设置
        Input_3 = PY_Input + Config_Input.可编程输入口3设置
        Input_4 = PY_Input + Config_Input.可编程输入口4设置
        Input_5 = PY_Input + Config_Input.可编程输入口5设置
        Input_6 = PY_Input + Config_Input.可编程输入口6设置
        Input_7 = PY_Input + Config_Input.可编程输入口7设置
        Input_8 = PY_Input + Config_Input.可编程输入口8设置
        Output_1 = Config_Output.可编程输出1
        Output_2 = Config_Output.可编程输出2
        Output_3 = Config_Output.可编程输出3
        Output_4 = Config_Output.可编程输出4
        Output_5 = Config_Output.可编程输出5
        Output_6 = Config_Output.可编程输出6
        Output_7 = Config_Output.可编程输出7
        Output_8 = Config_Output.可编程输出8
        Output_9 = Config_Output.可编程输出9
        Output_10 = Config_Output.可编程输出10
        Output_11 = Config_Output.可编程输出11
        Output_12 = Config_Output.可编程输出12
    End Enum

    Private Sub frmWatch_832_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The timer and the RMonitorConfig flag are switched on together here and off together in
        ' FormClosed, so they stay paired for as long as the form is open.
        Timer1.Enabled = True
        ComCmd.RMonitorConfig = True
        CheckBox1.Focus()
    End Sub

    Private Sub frmWatch_832_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub frmWatch_832_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Focus returns to CheckBox1 each time the form becomes visible again, not only on first
        ' load.
        CheckBox1.Focus()
    End Sub

    Private Function GetStr(ByVal _UseStr As UseStr) As String
        ' Only the two Chinese settings have their own tables; any other Language value falls
        ' through to the E table.
        If Language = _Language.简体中文 Then Return UseStr_C(_UseStr)
        If Language = _Language.繁体中文 Then Return UseStr_TW(_UseStr)
        Return UseStr_E(_UseStr)
    End Function

    ''' <summary>
    ''' 输出口设置为"53 遥控"时显示其遥控输出/不输出按钮
    ''' </summary>
    Private Sub RemoteOutput(ByVal Index As Integer, ByVal btn1 As Button, ByVal btn2 As Button)
        ' Index is a ModConfig position. A setting of 53 shows the pair, and any other value hides
        ' both. The second button copies the first, so the pair is never split.
        btn1.Visible = (ModConfig(Index) = 53)
        btn2.Visible = btn1.Visible
    End Sub

    ''' <summary>
    ''' 遥控命令：ComCmd.RemoteControl 为 Fun_05 序号 + 1，工作循环下一步发送
    ''' </summary>
    Private Sub SendRemote(ByVal fun As Fun_05)
        ' The stored command code is the Fun_05 value plus one. A member whose value is 0 is
        ' stored as 1, and one whose value is 4 is stored as 5. WorkNum is set last, after the
        ' flag and the code are in place.
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = fun + 1
        WorkNum = 8
    End Sub

    Private Sub S1Master_Click(sender As Object, e As EventArgs) Handles S1Master.Click
        ' Each source's start, stop and master buttons map one-to-one to a Fun_05 member through
        ' SendRemote. None of them checks the current state first.
        SendRemote(Fun_05.S1主用状态设置)
    End Sub

    Private Sub S2Master_Click(sender As Object, e As EventArgs) Handles S2Master.Click
        SendRemote(Fun_05.S2主用状态设置)
    End Sub

    Private Sub S3Master_Click(sender As Object, e As EventArgs) Handles S3Master.Click
        SendRemote(Fun_05.S3主用状态设置)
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

    Private Sub S3Stop_Click(sender As Object, e As EventArgs) Handles S3Stop.Click
        SendRemote(Fun_05.遥控S3发电机组停机)
    End Sub

    ''' <summary>
    ''' 开关转换按钮：OOO 全部分闸、OOI、OIO、IOO
    ''' </summary>
    Private Sub Switch_Click(sender As Object, e As EventArgs) Handles PictureBox48.Click, PictureBox53.Click, PictureBox54.Click, PictureBox55.Click
        ' Senders are compared by reference. PictureBox55 is the only other wired control, so it
        ' reaches the Else branch and sends the 100 command.
        If sender Is PictureBox48 Then
            SendRemote(Fun_05.遥控开关转换000_全部分闸)
        ElseIf sender Is PictureBox53 Then
            SendRemote(Fun_05.遥控开关转换001)
        ElseIf sender Is PictureBox54 Then
            SendRemote(Fun_05.遥控开关转换010)
        Else
            SendRemote(Fun_05.遥控开关转换100)
        End If
    End Sub

    Private Sub Switch_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox48.MouseEnter, PictureBox53.MouseEnter, PictureBox54.MouseEnter, PictureBox55.MouseEnter
        ' Hovering draws the pressed-button image. MouseLeave sets Image to Nothing, so at rest
        ' the boxes show only what lies behind them.
        CType(sender, PictureBox).Image = My.Resources._大按钮_click
    End Sub

    Private Sub Switch_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox48.MouseLeave, PictureBox53.MouseLeave, PictureBox54.MouseLeave, PictureBox55.MouseLeave
        CType(sender, PictureBox).Image = Nothing
    End Sub
End Class
