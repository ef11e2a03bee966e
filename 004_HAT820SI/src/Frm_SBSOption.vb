''' <summary>
''' Binds entries of the shared Define_820SI.BigConfig_4000.ConfigList to this form's check boxes,
''' combo boxes and EditConfig controls. ReadValue copies stored values into the controls and
''' WriteValue copies control state back. The global NorleNix.Common.ReadValueFlag picks the
''' direction whenever the form's Enabled changes or it becomes visible. On load, the combo lists
''' are filled in the current language before values are read. On close, values are always written
''' back.
''' </summary>
Public Class Frm_SBSOption
    Dim InitName As String
    Private Sub Frm_SBSOption_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        ' This runs on both enabling and disabling, so either transition re-syncs the controls
        ' with the list in the direction the flag selects.
        If NorleNix.Common.ReadValueFlag Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    Private Sub Frm_SBSOption_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This runs regardless of ReadValueFlag, so the controls' last state always reaches
        ' ConfigList when the form closes.
        WriteValue()
    End Sub

    Private Sub Frm_SBSOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Linguister must run first. A combo box with no items rejects any SelectedIndex other
        ' than -1, so reading first would throw and skip the remaining assignments.
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' Only a stored value of exactly 1 checks the box. For example, 0 or 2 both leave it
            ' unchecked.
            CheckBox1.Checked = IIf(Define_820SI.BigConfig_4000.ConfigList(0).IndataValue = 1, True, False)
            CheckBox2.Checked = IIf(Define_820SI.BigConfig_4000.ConfigList(4).IndataValue = 1, True, False)
            CheckBox3.Checked = IIf(Define_820SI.BigConfig_4000.ConfigList(5).IndataValue = 1, True, False)
            CheckBox5.Checked = IIf(Define_820SI.BigConfig_4000.ConfigList(10).IndataValue = 1, True, False)

            ' The stored value is used directly as the item position. A value outside the list's
            ' range throws, and every assignment after it in this Try block is skipped.
            ComboBox3.SelectedIndex = Define_820SI.BigConfig_4000.ConfigList(12).IndataValue
            ComboBox2.SelectedIndex = Define_820SI.BigConfig_4000.ConfigList(11).IndataValue

            ComboBox1.SelectedIndex = Define_820SI.BigConfig_4000.ConfigList(1).IndataValue

            ' The EditConfig fields load only if all the combo assignments above succeeded,
            ' because one Try block covers the whole sequence.
            EditConfig_1.CValue = Define_820SI.BigConfig_4000.ConfigList(2).IndataValue
            EditConfig_5.CValue = Define_820SI.BigConfig_4000.ConfigList(3).IndataValue
            EditConfig_2.CValue = Define_820SI.BigConfig_4000.ConfigList(6).IndataValue
            EditConfig_3.CValue = Define_820SI.BigConfig_4000.ConfigList(7).IndataValue
            EditConfig_4.CValue = Define_820SI.BigConfig_4000.ConfigList(8).IndataValue
        Catch ex As Exception
            ' Any failure is reduced to this message, and the exception details are discarded.
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' Each check box is stored as 1 or 0, which is the same encoding ReadValue tests with
            ' "= 1".
            Define_820SI.BigConfig_4000.ConfigList(0).IndataValue = IIf(CheckBox1.Checked = True, 1, 0)
            Define_820SI.BigConfig_4000.ConfigList(4).IndataValue = IIf(CheckBox2.Checked = True, 1, 0)
            Define_820SI.BigConfig_4000.ConfigList(5).IndataValue = IIf(CheckBox3.Checked = True, 1, 0)
            Define_820SI.BigConfig_4000.ConfigList(10).IndataValue = IIf(CheckBox5.Checked = True, 1, 0)

            ' If a combo box has nothing selected, SelectedIndex is -1, and that -1 is stored as
            ' is.
            Define_820SI.BigConfig_4000.ConfigList(12).IndataValue = ComboBox3.SelectedIndex
            Define_820SI.BigConfig_4000.ConfigList(11).IndataValue = ComboBox2.SelectedIndex

            Define_820SI.BigConfig_4000.ConfigList(1).IndataValue = ComboBox1.SelectedIndex

            ' These writes use the same index-to-control pairing as ReadValue, so a value written
            ' here reads back into the same field.
            Define_820SI.BigConfig_4000.ConfigList(2).IndataValue = EditConfig_1.CValue
            Define_820SI.BigConfig_4000.ConfigList(3).IndataValue = EditConfig_5.CValue
            Define_820SI.BigConfig_4000.ConfigList(6).IndataValue = EditConfig_2.CValue
            Define_820SI.BigConfig_4000.ConfigList(7).IndataValue = EditConfig_3.CValue
            Define_820SI.BigConfig_4000.ConfigList(8).IndataValue = EditConfig_4.CValue
        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Private Sub Linguister()
        ' Each call adds items to the combo box from the three language variants. The item order
        ' has to match the stored index values that ReadValue and WriteValue exchange with
        ' SelectedIndex.
        NorleNix.SharedFun.AddComboItem(ComboBox1, ParaSet_821SI.逐级投切控制方式_C, ParaSet_821SI.逐级投切控制方式_TW, ParaSet_821SI.逐级投切控制方式_E)
        NorleNix.SharedFun.AddComboItem(ComboBox2, ParaSet_821SI.Action_Alarm_C, ParaSet_821SI.Action_Alarm_TW, ParaSet_821SI.Action_Alarm_E)
        NorleNix.SharedFun.AddComboItem(ComboBox3, ParaSet_821SI.Transfer_C, ParaSet_821SI.Transfer_TW, ParaSet_821SI.Transfer_E)

        If NorleNix.Common.Language = NorleNix.Common._Language.简体中文 Then
            GroupBox0.Text = "逐级投切"
            Label1.Text = "控制方式"
            Label2.Text = "逐级投切失败动作"
            Label3.Text = "手动模式投切设置"

            CheckBox1.Text = "逐级投切控制使能"
            CheckBox2.Text = "开关位置检测使能"
            CheckBox3.Text = "合分闸时间固定使能"
            CheckBox4.Text = "同组合分闸控制使能"
            CheckBox5.Text = "分闸控制使能"

            EditConfig_1.CName = "L1负载优先级个数"
            EditConfig_5.CName = "L2负载优先级个数"
            EditConfig_2.CName = "开关合闸时间"
            EditConfig_3.CName = "开关分闸时间"
            EditConfig_4.CName = "开关转换间隔时间"
        ElseIf NorleNix.Common.Language = NorleNix.Common._Language.繁体中文 Then
            GroupBox0.Text = "逐級投切"
            Label1.Text = "控制方式"
            Label2.Text = "逐級投切失敗動作"
            Label3.Text = "手動模式投切设置"

            CheckBox1.Text = "逐級投切控制使能"
            CheckBox2.Text = "開關位置檢測使能"
            CheckBox3.Text = "合分閘時間固定使能"
            CheckBox4.Text = "同組合分閘控制使能"
            CheckBox5.Text = "分閘控制使能"

            EditConfig_1.CName = "L1負載優先級個數"
            EditConfig_5.CName = "L2負載優先級個數"
            EditConfig_2.CName = "開關合閘時間"
            EditConfig_3.CName = "開關分閘時間"
            EditConfig_4.CName = "開關轉換間隔時間"
        Else
            GroupBox0.Text = "StepByStep"
            Label1.Text = "Control Type"
            Label2.Text = "Transfer Fail Act"
            Label3.Text = "Manual Transfer Set"

            CheckBox1.Text = "StepByStep Transfer"
            CheckBox2.Text = "Switch Position"
            CheckBox3.Text = "Definite C/O Time"
            CheckBox4.Text = "Same Group C/O "
            CheckBox5.Text = "Open Control Enable"

            EditConfig_1.CName = "L1 SW Prio Num"
            EditConfig_5.CName = "L2 SW Prio Num"
            EditConfig_2.CName = "Close Time"
            EditConfig_3.CName = "Open Time"
            EditConfig_4.CName = "Transfer Time"
        End If
    End Sub

    Private Sub Frm_SBSOption_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Nothing happens when the form is hidden. Values are only synced on the transition to
        ' visible.
        If Me.Visible = True Then
            If NorleNix.Common.ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub
End Class
