' Edits the controller's synchronization settings held in the shared Define.IndataConfig array
' (indices 44 to 53 and 62). On load it sets captions for the current language, fills the combo
' boxes by language and controller model, and hides panels by model. VH then chooses the layout
' from the model and monitor software version, ReadValue copies array values into the controls,
' and a timer keeps re-running VH. WriteValue copies the controls back into the array when the
' form closes, or when it becomes visible while Common.ReadValueFlag is false.
Imports System.Windows.Forms
Imports NorleNix

Public Class Frm_Sync

    Private Sub Frm_Sync_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        WriteValue()

    End Sub

    Private Sub Frm_Sync_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Linguister()
        ' Items must be added before ReadValue runs, because setting SelectedIndex to a stored
        ' value outside the list's range throws, and the catch then skips every later assignment.
        If Common.Language = Common._Language.简体中文 Then
            ComboBox1.Items.AddRange(Parameter.BreakAction_C)
        ElseIf Common.Language = Common._Language.繁体中文 Then
            ComboBox1.Items.AddRange(Parameter.BreakAction_TW)
        Else
            ComboBox1.Items.AddRange(Parameter.BreakAction_E)
        End If

        ' HAT833S gets its own parallel mode list; every other model, HAT821 included, uses the
        ' 821S list.
        If Common.ContrConfigName = "HAT833S" Then
            SharedFun.AddComboItem(ComboBox2, Parameter.JDMS_833S_C, Parameter.JDMS_833S_TW, Parameter.JDMS_833S_E)
        Else
            SharedFun.AddComboItem(ComboBox2, Parameter.JDMS_821S_C, Parameter.JDMS_821S_TW, Parameter.JDMS_821S_E)
        End If


        If Common.ContrConfigName = "HAT821S" Or Common.ContrConfigName = "HAT821" Then
            Panel8.Visible = True
        Else
            Panel8.Visible = False
        End If

        ' HAT821 hides the voltage-difference and detection-time editors; VH keeps Panel1 hidden
        ' for this model, so this stays consistent after VH runs.
        If Common.ContrConfigName = "HAT821" Then
            Panel1.Visible = False
            Panel5.Visible = False
            Panel6.Visible = False
            EditConfig_1.Visible = False
            EditConfig_5.Visible = False
            EditConfig_2.Visible = False

        End If


        VH()

        ReadValue()
        Timer1.Enabled = True
    End Sub

    Private Sub ReadValue()
        Try


            ' Index 44 drives both ComboBox2 and CheckBox1: for example, a stored 2 selects the
            ' third parallel mode entry and also checks CheckBox1, since any nonzero value counts
            ' as enabled.
            ComboBox1.SelectedIndex = Define.IndataConfig(49)
            ComboBox2.SelectedIndex = Define.IndataConfig(44)
            CheckBox1.Checked = IIf(Define.IndataConfig(44) = 0, False, True)

            '同步电压差使能对应
            CheckBox3.Checked = IIf(Define.IndataConfig(45) = 1, True, False)

            '强制转换使能
            CheckBox2.Checked = IIf(Define.IndataConfig(50) = 1, True, False)

            ''手动同步使能
            CheckBox4.Checked = IIf(Define.IndataConfig(53) = 0, False, True)


            '同步电压差
            EditConfig_1.CValue = Define.IndataConfig(46)
            '同步频率差
            EditConfig_2.CValue = Define.IndataConfig(47)
            '同步相位差
            EditConfig_3.CValue = Define.IndataConfig(48)
            '同步失败延时
            EditConfig_4.CValue = Define.IndataConfig(51)
            '同步合分闸检测时间
            EditConfig_5.CValue = Define.IndataConfig(52)

            '同步电压差
            EditConfig_1.Enabled = CheckBox3.Checked

            ' Any nonzero value checks CheckBox5, but WriteValue stores back only 0 or 1.
            CheckBox5.Checked = IIf(Define.IndataConfig(62) = 0, False, True)


        Catch ex As Exception
            ' Assignments run in order, so an exception leaves every control after the failing one
            ' with its previous value.
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try


    End Sub

    Private Sub WriteValue()
        Try
            Define.IndataConfig(49) = ComboBox1.SelectedIndex

            Define.IndataConfig(45) = IIf(CheckBox3.Checked, 1, 0)

            Define.IndataConfig(50) = IIf(CheckBox2.Checked, 1, 0)
            Define.IndataConfig(46) = EditConfig_1.CValue
            Define.IndataConfig(47) = EditConfig_2.CValue
            Define.IndataConfig(48) = EditConfig_3.CValue
            Define.IndataConfig(51) = EditConfig_4.CValue
            Define.IndataConfig(52) = EditConfig_5.CValue
            ' This matches the condition in VH. Older firmware (HAT821S versions 1 to 19, HAT833S
            ' versions 1 to 15) stores index 44 from CheckBox1 and index 53 from CheckBox4.
            ' Otherwise index 44 takes the combo index and index 53 keeps its current value.
            ' Version 0 takes the newer path; for example, HAT833S version 15 uses the checkboxes,
            ' and 16 uses the combo.
            If (Common.ContrConfigName = "HAT821S" And (Common.ContrMonitorSofVersionInt < 20 And Common.ContrMonitorSofVersionInt > 0)) Or (Common.ContrConfigName = "HAT833S" And (Common.ContrMonitorSofVersionInt < 16 And Common.ContrMonitorSofVersionInt > 0)) Then
                Define.IndataConfig(44) = IIf(CheckBox1.Checked, 1, 0)
                Define.IndataConfig(53) = IIf(CheckBox4.Checked, 1, 0)
            Else
                Define.IndataConfig(44) = ComboBox2.SelectedIndex
            End If

            Define.IndataConfig(62) = IIf(CheckBox5.Checked, 1, 0)


        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try


    End Sub

    ''' <summary>
    ''' For the older-firmware case it shows Panel4 and Panel7 and hides Panel1; otherwise it
    ''' reverses this, except that HAT821 keeps Panel1 hidden.
    ''' </summary>
    Private Sub VH()

        If (Common.ContrConfigName = "HAT821S" And (Common.ContrMonitorSofVersionInt < 20 And Common.ContrMonitorSofVersionInt > 0)) Or (Common.ContrConfigName = "HAT833S" And (Common.ContrMonitorSofVersionInt < 16 And Common.ContrMonitorSofVersionInt > 0)) Then

            Panel4.Visible = True
            Panel7.Visible = True
            Panel1.Visible = False
        Else

            Panel4.Visible = False

            Panel7.Visible = False
            If Common.ContrConfigName = "HAT821" Then
                Panel1.Visible = False

            Else
                Panel1.Visible = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Captions follow Common.Language, and CheckBox4 and EditConfig_5 also change by model.
    ''' </summary>
    Private Sub Linguister()

        If Common.Language = Common._Language.简体中文 Then
            Me.GroupBox2.Text = "同步设置"
            Me.Label1.Text = "并联模式"
            Me.Label3.Text = "同步失败报警动作"
            Me.CheckBox1.Text = "同步切换使能"
            Me.CheckBox3.Text = "同步电压差使能"
            Me.CheckBox2.Text = "同步失败强制转换使能"
            If Common.ContrConfigName = "HAT833S" Then
                Me.CheckBox4.Text = "手动同步使能"
            Else
                Me.CheckBox4.Text = "自动模式下同步使能"
            End If

            Me.EditConfig_1.CName = "同步电压差"
            Me.EditConfig_2.CName = "同步频率差"
            Me.EditConfig_3.CName = "同步相位差"
            Me.EditConfig_4.CName = "同步失败延时"
            Me.EditConfig_5.CName = "同步合分闸检测时间"
            Me.CheckBox5.Text = "同相位切换使能"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.GroupBox2.Text = "同步設置"
            Me.Label1.Text = "并联模式"
            Me.Label3.Text = "同步失敗報警動作"
            Me.CheckBox1.Text = "同步切換使能"
            Me.CheckBox3.Text = "同步電壓差使能"
            Me.CheckBox2.Text = "同步失敗强制轉換使能"
            If Common.ContrConfigName = "HAT833S" Then
                Me.CheckBox4.Text = "手動同步啟用"
            Else
                Me.CheckBox4.Text = "自動模式下同步使能"
            End If
            Me.EditConfig_1.CName = "同步電壓差"
            Me.EditConfig_2.CName = "同步頻率差"
            Me.EditConfig_3.CName = "同步相位差"
            Me.EditConfig_4.CName = "同步失敗延時"
            Me.EditConfig_5.CName = "同步合分閘檢測時間"
            Me.CheckBox5.Text = "同相位切換使能"
        Else
            Me.GroupBox2.Text = "Sync Settings"
            Me.Label1.Text = "Parallel Mode"
            Me.Label3.Text = "Fail to Sync Action"
            Me.CheckBox1.Text = "Sync Enabled"
            Me.CheckBox3.Text = "Volt Difference Enabled"
            Me.CheckBox2.Text = "Transfer in Sync Fail"
            If Common.ContrConfigName = "HAT833S" Then
                Me.CheckBox4.Text = "ManualSync Enabled"
            Else
                Me.CheckBox4.Text = "AutoMode SyncEnable"
            End If

            Me.EditConfig_1.CName = "Voltage Difference"
            Me.EditConfig_2.CName = "Freq Difference"
            Me.EditConfig_3.CName = "Phase Difference"
            Me.EditConfig_4.CName = "Fail to Sync Delay"
            ' For English, the model check below overwrites this caption.
            Me.EditConfig_5.CName = "Sync Transfer Time"

            If Common.ContrConfigName = "HAT833S" Then
                Me.EditConfig_5.CName = "BreakerFeedbackTime"
            Else
                Me.EditConfig_5.CName = "Sync Transfer Time"
            End If

            Me.CheckBox5.Text = "Sync Phase Enabled"
        End If


    End Sub

    ''' <summary>
    ''' Each time the form is shown, ReadValueFlag picks the direction: true refreshes the layout
    ''' and controls from the array, false pushes the current control values into the array.
    ''' </summary>
    Private Sub Frm_Sync_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged

        If Me.Visible = True Then

            If NorleNix.Common.ReadValueFlag = True Then
                VH()
                ReadValue()
            Else
                WriteValue()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Both checkboxes trigger this, but only CheckBox3's state decides whether the
    ''' voltage-difference editor is editable.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged_1(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged, CheckBox4.CheckedChanged

        EditConfig_1.Enabled = CheckBox3.Checked

    End Sub

    ''' <summary>
    ''' Re-running VH on every tick lets the panel layout follow changes to the model name or
    ''' version number while the form is open.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Common.debugPrint(" VH()############################################", False)

        VH()
    End Sub
End Class
