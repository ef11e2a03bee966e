' Edits the settings captioned as PT wire-break detection, held in BigConfig_5000.ConfigList.
' CheckBox1 maps to slot 0, and EditConfig_1 to EditConfig_7 map to slots 1 to 7. Load sets the
' captions through Linguister and then reads. Afterwards, Common.ReadValueFlag picks read or write
' on each enable change and each time the form is shown, and closing always writes. CheckBox1 also
' switches FlowLayoutPanel1 on and off.
Imports NorleNix

Public Class Frm_PTWireBroken
    Private InitName As String

    ''' <summary>
    ''' Fires on disabling as well as enabling; the flag alone decides the direction.
    ''' </summary>
    Private Sub Frm_PTWireBroken_EnabledChanged(sender As Object, e As System.EventArgs) Handles Me.EnabledChanged
        If Common.ReadValueFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    Private Sub Frm_PTWireBroken_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub


    Private Sub Frm_PTWireBroken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()    '翻译
        ReadValue()     '读取

    End Sub

    ''' <summary>
    ''' Slot 0 is treated as a flag: only exactly 1 checks the box, so a stored 2 shows unchecked
    ''' and the next WriteValue stores it back as 0. No failure flag is kept, so after an exception
    ''' here the next write still copies every control, including those the read never reached.
    ''' </summary>
    Private Sub ReadValue()
        Try
            '复选框
            CheckBox1.Checked = IIf(BigConfig_5000.ConfigList(0).IndataValue = 1, True, False)
            '文本编辑框
            EditConfig_1.CValue = BigConfig_5000.ConfigList(1).IndataValue
            EditConfig_2.CValue = BigConfig_5000.ConfigList(2).IndataValue
            EditConfig_3.CValue = BigConfig_5000.ConfigList(3).IndataValue
            EditConfig_4.CValue = BigConfig_5000.ConfigList(4).IndataValue
            EditConfig_5.CValue = BigConfig_5000.ConfigList(5).IndataValue
            EditConfig_6.CValue = BigConfig_5000.ConfigList(6).IndataValue
            EditConfig_7.CValue = BigConfig_5000.ConfigList(7).IndataValue

        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same slot for each control as ReadValue; any field added to one method needs the
    ''' matching line in the other.
    ''' </summary>
    Private Sub WriteValue()
        Try
            '复选框
            BigConfig_5000.ConfigList(0).IndataValue = IIf(CheckBox1.Checked = True, 1, 0)
            '文本编辑框
            BigConfig_5000.ConfigList(1).IndataValue = EditConfig_1.CValue
            BigConfig_5000.ConfigList(2).IndataValue = EditConfig_2.CValue
            BigConfig_5000.ConfigList(3).IndataValue = EditConfig_3.CValue
            BigConfig_5000.ConfigList(4).IndataValue = EditConfig_4.CValue
            BigConfig_5000.ConfigList(5).IndataValue = EditConfig_5.CValue
            BigConfig_5000.ConfigList(6).IndataValue = EditConfig_6.CValue
            BigConfig_5000.ConfigList(7).IndataValue = EditConfig_7.CValue

        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    '翻译函数
    Private Sub Linguister()
        ' Any language value other than the two Chinese ones gets the English captions.
        If Common.Language = Common._Language.简体中文 Then '简体中文
            CheckBox1.Text = "PT断线通信检测使能"
            EditConfig_1.CName = "综保1模块地址"
            EditConfig_2.CName = "综保2模块地址"
            EditConfig_3.CName = "PT断线检测延时"
            EditConfig_4.CName = "最大线电压倍数"
            EditConfig_5.CName = "最大电流倍数"
            EditConfig_6.CName = "线电压幅值差倍数"
            EditConfig_7.CName = "断线复位电压倍数"
        ElseIf Common.Language = Common._Language.繁体中文 Then  ' 繁体中文
            CheckBox1.Text = "PT斷線通信檢測使能"
            EditConfig_1.CName = "綜保1模組地址"
            EditConfig_2.CName = "綜保2模組地址"
            EditConfig_3.CName = "PT斷線檢測延時"
            EditConfig_4.CName = "最大線電壓倍數"
            EditConfig_5.CName = "最大電流倍數"
            EditConfig_6.CName = "線電壓幅值差倍數"
            EditConfig_7.CName = "斷線複位電壓倍數"
        Else    '英文 
            CheckBox1.Text = "PTWireBroken Enable"
            EditConfig_1.CName = "Meter 1 Address"
            EditConfig_2.CName = "Meter 2 Address"
            EditConfig_3.CName = "PT WireBroken Delay"
            EditConfig_4.CName = "Max Line Volt Coff"
            EditConfig_5.CName = "Max Current Coff"
            EditConfig_6.CName = "Difference Coff"
            EditConfig_7.CName = "PT Break Reset Coff"
        End If
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' CheckedChanged fires only when the state actually changes. If ReadValue sets the same
        ' state the designer gave CheckBox1, the panel keeps its designer Enabled value.
        FlowLayoutPanel1.Enabled = CheckBox1.Checked
    End Sub

    Private Sub Frm_PTWireBroken_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Only the change to visible triggers a read or write; hiding the form does nothing.
        If Me.Visible = True Then
            If Common.ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub Panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter, GroupBox5.MouseEnter
        ' Moving the pointer into Panel1 or GroupBox5 pulls focus onto CheckBox1, away from any
        ' EditConfig control that held it.
        CheckBox1.Focus()
    End Sub
End Class
