''' <summary>
''' Page for the step-by-step switching options. Each control is tied to one fixed slot of
''' Define_881.BigConfig_4000.ConfigList, and ReadValue and WriteValue must keep the same slot for
''' each control.
''' </summary>
Public Class Frm_SBSOption
    Dim InitName As String
    ''' <summary>
    ''' Fires on disabling as well as enabling; NorleNix.Common.ReadValueFlag alone picks the
    ''' direction.
    ''' </summary>
    Private Sub Frm_SBSOption_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If NorleNix.Common.ReadValueFlag Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub


    ''' <summary>
    ''' Closing writes regardless of ReadValueFlag.
    ''' </summary>
    Private Sub Frm_SBSOption_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_SBSOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Linguister passes the three lists to AddComboItem before ReadValue sets their
        ' SelectedIndex. ReadValue needs those items present, because an index at or above
        ' Items.Count throws.
        Linguister()
        ReadValue()
    End Sub
    
    ''' <summary>
    ''' Slot map: CheckBox1–5 use slots 0, 3, 4, 8 and 9; ComboBox1–3 use 1, 10 and 11;
    ''' EditConfig_1–4 use 2, 5, 6 and 7, so slots 0–11 are each used once. A check box is set only
    ''' by an exact 1. The lists are set in the order 3, 2, 1, so if slot 11 is out of range for
    ''' ComboBox3, the throw leaves ComboBox2, ComboBox1 and every EditConfig at their previous
    ''' values.
    ''' </summary>
    Private Sub ReadValue()
        Try
            CheckBox1.Checked = IIf(Define_881.BigConfig_4000.ConfigList(0).IndataValue = 1, True, False)
            CheckBox2.Checked = IIf(Define_881.BigConfig_4000.ConfigList(3).IndataValue = 1, True, False)
            CheckBox3.Checked = IIf(Define_881.BigConfig_4000.ConfigList(4).IndataValue = 1, True, False)
            CheckBox4.Checked = IIf(Define_881.BigConfig_4000.ConfigList(8).IndataValue = 1, True, False)
            CheckBox5.Checked = IIf(Define_881.BigConfig_4000.ConfigList(9).IndataValue = 1, True, False)
            ComboBox3.SelectedIndex = Define_881.BigConfig_4000.ConfigList(11).IndataValue
            ComboBox2.SelectedIndex = Define_881.BigConfig_4000.ConfigList(10).IndataValue
            ComboBox1.SelectedIndex = Define_881.BigConfig_4000.ConfigList(1).IndataValue
            EditConfig_1.CValue = Define_881.BigConfig_4000.ConfigList(2).IndataValue
            EditConfig_2.CValue = Define_881.BigConfig_4000.ConfigList(5).IndataValue
            EditConfig_3.CValue = Define_881.BigConfig_4000.ConfigList(6).IndataValue
            EditConfig_4.CValue = Define_881.BigConfig_4000.ConfigList(7).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors ReadValue slot for slot, writing each check box as 1 or 0. This page keeps no
    ''' failed-read guard, so a write after a failed read still copies every control, including
    ''' those the read skipped.
    ''' </summary>
    Private Sub WriteValue()
        Try
            Define_881.BigConfig_4000.ConfigList(0).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            Define_881.BigConfig_4000.ConfigList(3).IndataValue = IIf(CheckBox2.Checked, 1, 0)
            Define_881.BigConfig_4000.ConfigList(4).IndataValue = IIf(CheckBox3.Checked, 1, 0)
            Define_881.BigConfig_4000.ConfigList(8).IndataValue = IIf(CheckBox4.Checked, 1, 0)
            Define_881.BigConfig_4000.ConfigList(9).IndataValue = IIf(CheckBox5.Checked, 1, 0)
            Define_881.BigConfig_4000.ConfigList(11).IndataValue = ComboBox3.SelectedIndex
            Define_881.BigConfig_4000.ConfigList(10).IndataValue = ComboBox2.SelectedIndex
            Define_881.BigConfig_4000.ConfigList(1).IndataValue = ComboBox1.SelectedIndex
            Define_881.BigConfig_4000.ConfigList(2).IndataValue = EditConfig_1.CValue
            Define_881.BigConfig_4000.ConfigList(5).IndataValue = EditConfig_2.CValue
            Define_881.BigConfig_4000.ConfigList(6).IndataValue = EditConfig_3.CValue
            Define_881.BigConfig_4000.ConfigList(7).IndataValue = EditConfig_4.CValue
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub Linguister()
        ' The three lists get their items here, and Linguister runs only from Load, so this
        ' happens once per form instance.
        NorleNix.SharedFun.AddComboItem(ComboBox1, ParaSet_881.逐级投切控制方式_C, ParaSet_881.逐级投切控制方式_TW, ParaSet_881.逐级投切控制方式_E)
        NorleNix.SharedFun.AddComboItem(ComboBox2, ParaSet_881.Action_C, ParaSet_881.Action_TW, ParaSet_881.Action_E)
        NorleNix.SharedFun.AddComboItem(ComboBox3, ParaSet_881.Transfer_C, ParaSet_881.Transfer_TW, ParaSet_881.Transfer_E)

        ' Any language value other than the two Chinese ones falls to the English captions.
        If NorleNix.Common.Language = NorleNix.Common._Language.简体中文 Then
            Me.GroupBox0.Text = "逐级投切"
            Me.Label1.Text = "控制方式"
            Me.Label2.Text = "逐级投切失败动作"
            Me.Label3.Text = "手动模式投切设置"
            CheckBox1.Text = "逐级投切控制使能"
            CheckBox2.Text = "开关位置检测使能"
            CheckBox3.Text = "合分闸时间固定使能"
            CheckBox4.Text = "同组合分闸控制使能"
            CheckBox5.Text = "分闸控制使能"
            Me.EditConfig_1.CName = "逐级投切优先级个数"
            Me.EditConfig_2.CName = "开关合闸时间"
            Me.EditConfig_3.CName = "开关分闸时间"
            Me.EditConfig_4.CName = "开关转换间隔时间"
        ElseIf NorleNix.Common.Language = NorleNix.Common._Language.繁体中文 Then
            Me.GroupBox0.Text = "逐級投切"
            Me.Label1.Text = "控制方式"
            Me.Label2.Text = "逐級投切失敗動作"
            Me.Label3.Text = "手動模式投切设置"
            CheckBox1.Text = "逐級投切控制使能"
            CheckBox2.Text = "開關位置檢測使能"
            CheckBox3.Text = "合分閘時間固定使能"
            CheckBox4.Text = "同組合分閘控制使能"
            CheckBox5.Text = "分閘控制使能"
            Me.EditConfig_1.CName = "逐級投切優先級個數"
            Me.EditConfig_2.CName = "開關合閘時間"
            Me.EditConfig_3.CName = "開關分閘時間"
            Me.EditConfig_4.CName = "開關轉換間隔時間"
        Else
            Me.GroupBox0.Text = "StepByStep"
            Me.Label1.Text = "Control Type"
            Me.Label2.Text = "Transfer Fail Act"
            Me.Label3.Text = "Manual Transfer Set"
            CheckBox1.Text = "StepByStep Transfer"
            CheckBox2.Text = "Switch Position"
            CheckBox3.Text = "Definite C/O Time"
            CheckBox4.Text = "Same Group C/O "
            CheckBox5.Text = "Open Control Enable"
            Me.EditConfig_1.CName = "StepByStep Prio Num"
            Me.EditConfig_2.CName = "Close Time"
            Me.EditConfig_3.CName = "Open Time"
            Me.EditConfig_4.CName = "Transfer Time"
        End If
    End Sub

    ''' <summary>
    ''' Only the change to visible triggers a read or write; hiding the form does nothing.
    ''' </summary>
    Private Sub Frm_SBSOption_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            If NorleNix.Common.ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub
End Class
