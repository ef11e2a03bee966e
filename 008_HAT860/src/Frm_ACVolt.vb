' Edits the AC voltage settings held in BigConfig_2000.ConfigList: rated voltage, the
' voltage-transformer flag with its primary and secondary values, the over- and under-voltage
' enable flags with their set and return values, and the transient under-voltage flag with its
' value. ReadValue copies list entries into the controls and WriteValue copies them back, using
' the same index-to-control pairing. The form reads on load and writes on close, and on each
' Enabled change or each time it becomes visible it picks the direction from Common.ReadValueFlag.
' Each percentage field shows its value alongside the volts it represents relative to the rated
' voltage.
Imports NorleNix

Public Class Frm_ACVolt


    ''' <summary>
    ''' Runs on every Enabled change, whether the form becomes enabled or disabled.
    ''' Common.ReadValueFlag decides whether the controls are refreshed from the list or the list is
    ''' updated from the controls.
    ''' </summary>
    Private Sub Frm_ACVolt_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Common.ReadValueFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the Enabled handler, but only when the form becomes visible. Hiding the
    ''' form neither reads nor writes.
    ''' </summary>
    Private Sub Frm_ACVolt_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            If Common.ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing always writes back, so edits made since the last write are kept in ConfigList.
    ''' </summary>
    Private Sub Frm_ACVolt_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    ''' <summary>
    ''' The texts are set before the values are loaded.
    ''' </summary>
    Private Sub Frm_ACVolt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Linguister()
        ReadValue()
    End Sub

    ''' <summary>
    ''' The list indices used here are 9–15, 17–19, 33 and 34, and they must match WriteValue
    ''' exactly. Any failure, such as a list too short for one of these indices, shows a single
    ''' message, and entries after the failing one are not loaded.
    ''' </summary>
    Private Sub ReadValue()
        Try
            EditConfig_10.CValue = BigConfig_2000.ConfigList(12).IndataValue
            ' Flags are stored as numbers, and only the value 1 shows as checked; 0 or any other
            ' value reads as unchecked.
            CheckBox4.Checked = IIf(BigConfig_2000.ConfigList(9).IndataValue = 1, True, False)
            EditConfig_13.CValue = BigConfig_2000.ConfigList(10).IndataValue
            EditConfig_14.CValue = BigConfig_2000.ConfigList(11).IndataValue


            CheckBox1.Checked = IIf(BigConfig_2000.ConfigList(13).IndataValue = 1, True, False)
            EditConfig_1.CValue = BigConfig_2000.ConfigList(14).IndataValue
            EditConfig_2.CValue = BigConfig_2000.ConfigList(15).IndataValue


            CheckBox2.Checked = IIf(BigConfig_2000.ConfigList(17).IndataValue = 1, True, False)
            EditConfig_4.CValue = BigConfig_2000.ConfigList(18).IndataValue
            EditConfig_5.CValue = BigConfig_2000.ConfigList(19).IndataValue

            CheckBox3.Checked = IIf(BigConfig_2000.ConfigList(33).IndataValue = 1, True, False)
            EditConfig_3.CValue = BigConfig_2000.ConfigList(34).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors ReadValue index for index. Checkboxes are written as 1 or 0, and numeric fields are
    ''' written as their CValue.
    ''' </summary>
    Private Sub WriteValue()
        Try
            BigConfig_2000.ConfigList(12).IndataValue = EditConfig_10.CValue
            BigConfig_2000.ConfigList(9).IndataValue = IIf(CheckBox4.Checked, 1, 0)
            BigConfig_2000.ConfigList(10).IndataValue = EditConfig_13.CValue
            BigConfig_2000.ConfigList(11).IndataValue = EditConfig_14.CValue

            BigConfig_2000.ConfigList(13).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            BigConfig_2000.ConfigList(14).IndataValue = EditConfig_1.CValue
            BigConfig_2000.ConfigList(15).IndataValue = EditConfig_2.CValue

            BigConfig_2000.ConfigList(17).IndataValue = IIf(CheckBox2.Checked, 1, 0)
            BigConfig_2000.ConfigList(18).IndataValue = EditConfig_4.CValue
            BigConfig_2000.ConfigList(19).IndataValue = EditConfig_5.CValue

            BigConfig_2000.ConfigList(33).IndataValue = IIf(CheckBox3.Checked, 1, 0)
            BigConfig_2000.ConfigList(34).IndataValue = EditConfig_3.CValue
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' The set and return fields for over-voltage can be edited only while over-voltage checking is
    ''' turned on.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Panel3.Enabled = CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' The under-voltage fields follow CheckBox2 in the same way.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Panel4.Enabled = CheckBox2.Checked
    End Sub

    ''' <summary>
    ''' Shows the percentage with its voltage equivalent, computed as percent × rated voltage with
    ''' the whole-number division \. For example, 110 with a rated value of 380 gives 41800 \ 100 =
    ''' 418, so the display is "110%(418V)".
    ''' </summary>
    Private Sub EditConfig_1_CValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange
        EditConfig_1.CView = EditConfig_1.CValue & "%(" & EditConfig_1.CValue * EditConfig_10.CValue \ 100 & "V)"
    End Sub

    Private Sub EditConfig_2_CValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConfig_2.CValueChange
        EditConfig_2.CView = EditConfig_2.CValue & "%(" & EditConfig_2.CValue * EditConfig_10.CValue \ 100 & "V)"
    End Sub

    Private Sub EditConfig_4_CValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConfig_4.CValueChange
        EditConfig_4.CView = EditConfig_4.CValue & "%(" & EditConfig_4.CValue * EditConfig_10.CValue \ 100 & "V)"
    End Sub

    Private Sub EditConfig_5_CValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConfig_5.CValueChange
        EditConfig_5.CView = EditConfig_5.CValue & "%(" & EditConfig_5.CValue * EditConfig_10.CValue \ 100 & "V)"
    End Sub

    Private Sub EditConfig_3_CValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConfig_3.CValueChange
        EditConfig_3.CView = EditConfig_3.CValue & "%(" & EditConfig_3.CValue * EditConfig_10.CValue \ 100 & "V)"
    End Sub

    ''' <summary>
    ''' All five percentage displays depend on the rated voltage, so changing it rebuilds each of
    ''' them with the same formula used in their own change handlers.
    ''' </summary>
    Private Sub EditConfig_10_CValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConfig_10.CValueChange
        EditConfig_1.CView = EditConfig_1.CValue & "%(" & EditConfig_1.CValue * EditConfig_10.CValue \ 100 & "V)"
        EditConfig_2.CView = EditConfig_2.CValue & "%(" & EditConfig_2.CValue * EditConfig_10.CValue \ 100 & "V)"
        EditConfig_4.CView = EditConfig_4.CValue & "%(" & EditConfig_4.CValue * EditConfig_10.CValue \ 100 & "V)"
        EditConfig_5.CView = EditConfig_5.CValue & "%(" & EditConfig_5.CValue * EditConfig_10.CValue \ 100 & "V)"
        EditConfig_3.CView = EditConfig_3.CValue & "%(" & EditConfig_3.CValue * EditConfig_10.CValue \ 100 & "V)"

    End Sub

    ''' <summary>
    ''' The first two branches cover the Chinese languages. Every other language value falls to the
    ''' English texts, which also relabel the transformer fields as PT primary and secondary.
    ''' </summary>
    Private Sub Linguister()
        If Common.Language = Common._Language.简体中文 Then
            GroupBox1.Text = "交流电压"
            EditConfig_10.CName = "额定电压"
            CheckBox4.Text = "电压互感器"
            EditConfig_13.CName = "初级"
            EditConfig_14.CName = "次级"
            CheckBox1.Text = "电压过高设置"
            EditConfig_1.CName = "设置值"
            EditConfig_2.CName = "返回值"
            CheckBox2.Text = "电压过低设置"
            EditConfig_4.CName = "设置值"
            EditConfig_5.CName = "返回值"
            CheckBox3.Text = "瞬时欠压检测"
            EditConfig_3.CName = "设置值"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            GroupBox1.Text = "交流電壓"
            EditConfig_10.CName = "額定電壓"
            CheckBox4.Text = "電壓互感器"
            EditConfig_13.CName = "初級"
            EditConfig_14.CName = "次級"
            CheckBox1.Text = "電壓過高設置"
            EditConfig_1.CName = "設置值"
            EditConfig_2.CName = "返回值"
            CheckBox2.Text = "電壓過低設置"
            EditConfig_4.CName = "設置值"
            EditConfig_5.CName = "返回值"
            CheckBox3.Text = "瞬時欠壓檢測"
            EditConfig_3.CName = "設置值"
        Else
            GroupBox1.Text = "AC Supply Voltage"
            EditConfig_10.CName = "Rated Voltage"
            CheckBox1.Text = "Over Voltage Warn"
            EditConfig_1.CName = "Set Value"
            EditConfig_2.CName = "Return"
            CheckBox4.Text = "PT Fitted"
            EditConfig_13.CName = "PT Primary"
            EditConfig_14.CName = "PT Secondary"
            CheckBox2.Text = "Under Voltage Warn"
            EditConfig_4.CName = "Set Value"
            EditConfig_5.CName = "Return"
            CheckBox3.Text = "Transient Under Volt"
            EditConfig_3.CName = "Set Value"

        End If
    End Sub

    ''' <summary>
    ''' The primary and secondary fields can be edited only while the transformer flag is checked.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Panel6.Enabled = CheckBox4.Checked
    End Sub


End Class
