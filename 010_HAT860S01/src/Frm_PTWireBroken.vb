''' <summary>
''' Binds a settings form to the first four entries of BigConfig_4900.ConfigList: an enable flag at
''' index 0 and three numeric values at indices 1 to 3. ReadValue copies those entries into
''' CheckBox1 and the three EditConfig controls, and WriteValue copies them back, storing the
''' checkbox as 1 or 0. Load sets the captions from the shared language setting before the first
''' read. Enabling, disabling or showing the form reads or writes depending on the shared
''' ReadValueFlag, and closing always writes.
''' </summary>
Public Class Frm_PTWireBroken
    Dim InitName As String

    ''' <summary>
    ''' This runs on both enabling and disabling, so the direction of transfer depends only on
    ''' ReadValueFlag at that moment.
    ''' </summary>
    Private Sub Frm_PTWireBroken_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If NorleNix.Common.ReadValueFlag Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub
    Private Sub Frm_PTWireBroken_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_PTWireBroken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        ' Any exception, such as a list with fewer than four entries, shows a message. Controls
        ' assigned before the failure keep their new values.
        Try
            '***********************************SPN_4900 AutoConfig.PTWireBroken******************************************
            CheckBox1.Checked = IIf(BigConfig_4900.ConfigList(0).IndataValue = 1, True, False)
            EditConfig_1.CValue = BigConfig_4900.ConfigList(1).IndataValue
            EditConfig_2.CValue = BigConfig_4900.ConfigList(2).IndataValue
            EditConfig_3.CValue = BigConfig_4900.ConfigList(3).IndataValue
            '-------------------------------------------------------------------------------------------------------
           
        Catch ex As Exception
            MsgBox(Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        ' A failure partway through leaves the earlier entries already overwritten.
        Try
            '***********************************SPN_4900 AutoConfig.PTWireBroken******************************************
            BigConfig_4900.ConfigList(0).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            BigConfig_4900.ConfigList(1).IndataValue = EditConfig_1.CValue
            BigConfig_4900.ConfigList(2).IndataValue = EditConfig_2.CValue
            BigConfig_4900.ConfigList(3).IndataValue = EditConfig_3.CValue
            '-------------------------------------------------------------------------------------------------------
            
        Catch ex As Exception
            MsgBox(Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub Linguister()
        ' Any language other than the two Chinese options falls back to the English captions.
        If NorleNix.Common.Language = NorleNix.Common._Language.简体中文 Then
            CheckBox1.Text = "PT断线通信检测使能"
            EditConfig_1.CName = "综保1模块地址"
            EditConfig_2.CName = "综保2模块地址"
            EditConfig_3.CName = "PT断线延时"


        ElseIf NorleNix.Common.Language = NorleNix.Common._Language.繁体中文 Then
            CheckBox1.Text = "PT斷線通信檢測使能"
            EditConfig_1.CName = "綜保1模組地址"
            EditConfig_2.CName = "綜保2模組地址"
            EditConfig_3.CName = "PT斷線延時"


        Else
            CheckBox1.Text = "PTWireBroken Enable"
            EditConfig_1.CName = "Meter 1 Address"
            EditConfig_2.CName = "Meter 2 Address"
            EditConfig_3.CName = "PT WireBroken Delay"

        End If
    End Sub


    Private Sub EditConfig_3_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub EditConfig_9_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Panel6 is usable only while the enable box is checked. When ReadValue changes the box,
        ' this handler also runs, so the panel follows the loaded flag.
        Panel6.Enabled = CheckBox1.Checked


    End Sub

    Private Sub Frm_PTWireBroken_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Hiding the form does nothing; only becoming visible triggers a read or write.
        If Me.Visible Then
            If NorleNix.Common.ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If

    End Sub

    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter, GroupBox5.MouseEnter, Panel6.MouseEnter
        ' Hovering over any of these containers moves keyboard focus to CheckBox1, taking it from
        ' whichever control held it.
        CheckBox1.Focus()
    End Sub
End Class
