' Keeps a set of five check boxes, two combo boxes and four EditConfig controls in step with fixed
' slots of Define_860S01.BigConfig_4000.ConfigList, copying values in either direction. On load it
' fills the combo items and captions for the current language, then reads the stored values into
' the controls. Closing the form writes the controls back. When the form's enabled state changes,
' or when it becomes visible, Common.ReadValueFlag picks the direction: read when set, write
' otherwise.
Imports NorleNix

Public Class Frm_SBSOption

    Dim InitName As String

    ''' <summary>
    ''' Runs on every change of Enabled, whether it turns on or off, so the shared flag alone
    ''' decides whether the controls or the config list win.
    ''' </summary>
    Private Sub Frm_SBSOption_EnabledChanged(sender As Object, e As System.EventArgs) Handles Me.EnabledChanged

        If Common.ReadValueFlag Then
            ReadValue()
        Else
            WriteValue()
        End If


    End Sub

    ''' <summary>
    ''' Writes back on close so that edits made since the last read are kept in the shared config
    ''' list.
    ''' </summary>
    Private Sub Frm_SBSOption_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()

    End Sub

    Private Sub Frm_SBSOption_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Linguister()


        ' Must follow Linguister: the combo boxes need their items before ReadValue sets
        ' SelectedIndex from stored values.
        ReadValue()
    End Sub
    ''' <summary>
    ''' Check boxes map to slots 0, 3, 4, 8 and 9 and are checked only when the slot holds exactly
    ''' 1, so a stored 2 shows unchecked. Slots 10 and 1 become combo indexes, and slots 2, 5, 6 and
    ''' 7 feed the EditConfig controls.
    ''' </summary>
    Private Sub ReadValue()
        Dim ex As Exception

        Try

            CheckBox1.Checked = IIf(Define_860S01.BigConfig_4000.ConfigList(0).IndataValue = 1, True, False)
            CheckBox2.Checked = IIf(Define_860S01.BigConfig_4000.ConfigList(3).IndataValue = 1, True, False)
            CheckBox3.Checked = IIf(Define_860S01.BigConfig_4000.ConfigList(4).IndataValue = 1, True, False)
            CheckBox4.Checked = IIf(Define_860S01.BigConfig_4000.ConfigList(8).IndataValue = 1, True, False)
            CheckBox5.Checked = IIf(Define_860S01.BigConfig_4000.ConfigList(9).IndataValue = 1, True, False)
            ' An index outside the combo's item range throws. The catch then shows the message,
            ' and every assignment after the failing one is skipped, while earlier ones stay
            ' applied.
            ComboBox2.SelectedIndex = Define_860S01.BigConfig_4000.ConfigList(10).IndataValue
            ComboBox1.SelectedIndex = Define_860S01.BigConfig_4000.ConfigList(1).IndataValue
            EditConfig_1.CValue = Define_860S01.BigConfig_4000.ConfigList(2).IndataValue
            EditConfig_2.CValue = Define_860S01.BigConfig_4000.ConfigList(5).IndataValue
            EditConfig_3.CValue = Define_860S01.BigConfig_4000.ConfigList(6).IndataValue
            EditConfig_4.CValue = Define_860S01.BigConfig_4000.ConfigList(7).IndataValue


        Catch ex

            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, Title:="提示")

        End Try
    End Sub

    ''' <summary>
    ''' Mirrors ReadValue slot for slot. A checked box writes 1 and an unchecked one writes 0, so a
    ''' slot read as 2 comes back as 0 after a write.
    ''' </summary>
    Private Sub WriteValue()
        Dim ex As Exception

        Try

            Define_860S01.BigConfig_4000.ConfigList(0).IndataValue = IIf(CheckBox1.Checked = True, 1, 0)
            Define_860S01.BigConfig_4000.ConfigList(3).IndataValue = IIf(CheckBox2.Checked = True, 1, 0)
            Define_860S01.BigConfig_4000.ConfigList(4).IndataValue = IIf(CheckBox3.Checked = True, 1, 0)
            Define_860S01.BigConfig_4000.ConfigList(8).IndataValue = IIf(CheckBox4.Checked = True, 1, 0)
            Define_860S01.BigConfig_4000.ConfigList(9).IndataValue = IIf(CheckBox5.Checked = True, 1, 0)
            Define_860S01.BigConfig_4000.ConfigList(10).IndataValue = ComboBox2.SelectedIndex
            ' Combo positions are stored as raw indexes, so the meaning of each stored number
            ' depends on the item order added in Linguister.
            Define_860S01.BigConfig_4000.ConfigList(1).IndataValue = ComboBox1.SelectedIndex
            Define_860S01.BigConfig_4000.ConfigList(2).IndataValue = EditConfig_1.CValue
            Define_860S01.BigConfig_4000.ConfigList(5).IndataValue = EditConfig_2.CValue
            Define_860S01.BigConfig_4000.ConfigList(6).IndataValue = EditConfig_3.CValue
            Define_860S01.BigConfig_4000.ConfigList(7).IndataValue = EditConfig_4.CValue


        Catch ex

            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, Title:="提示")

        End Try
    End Sub
    ''' <summary>
    ''' Adds each combo's items through SharedFun.AddComboItem, which is given the simplified,
    ''' traditional and English variants. It then sets captions by Common.Language; any language
    ''' other than the two Chinese values gets the English texts.
    ''' </summary>
    Private Sub Linguister()


        SharedFun.AddComboItem(ComboBox1, ParaSet_860S01.逐级投切控制方式_C, ParaSet_860S01.逐级投切控制方式_TW, ParaSet_860S01.逐级投切控制方式_E)
        SharedFun.AddComboItem(ComboBox2, ParaSet_860S01.Action_C, ParaSet_860S01.Action_TW, ParaSet_860S01.Action_E)


        If Common.Language = Common._Language.简体中文 Then
            GroupBox0.Text = "逐级投切"
            Label1.Text = "控制方式"
            Label2.Text = "负载开关投切失败"


            CheckBox1.Text = "逐级投切控制使能"
            CheckBox2.Text = "开关位置检测使能"
            CheckBox3.Text = "合分闸时间固定使能"
            CheckBox4.Text = "同组合分闸控制使能"
            CheckBox5.Text = "分闸控制使能"


            ComboBox2.Text = "负载开关投切失败动作"
            ComboBox1.Text = "控制方式"

            EditConfig_1.CName = "负载侧开关个数"
            EditConfig_2.CName = "开关合闸时间"
            EditConfig_3.CName = "开关分闸时间"
            EditConfig_4.CName = "开关转换间隔时间"

        ElseIf Common.Language = Common._Language.繁体中文 Then
            GroupBox0.Text = "逐級投切"
            Label1.Text = "控制方式"
            Label2.Text = "負載開關投切失敗"


            CheckBox1.Text = "逐級投切控制使能"
            CheckBox2.Text = "開關位置檢測使能"
            CheckBox3.Text = "合分閘時間固定使能"
            CheckBox4.Text = "同組合分閘控制使能"
            CheckBox5.Text = "分閘控制使能"


            ComboBox2.Text = "負載開關投切失敗動作"
            ComboBox1.Text = "控制方式"


            EditConfig_1.CName = "負載側開關個數"
            EditConfig_2.CName = "開關合閘時間"
            EditConfig_3.CName = "開關分閘時間"
            EditConfig_4.CName = "開關轉換間隔時間"


        Else
            ' Fallback branch for every language value not matched above.
            GroupBox0.Text = "StepByStep"
            Label1.Text = "Control Type"
            Label2.Text = "LoadSW TransferFail"


            CheckBox1.Text = "StepByStep Transfer"
            CheckBox2.Text = "Switch Position"
            CheckBox3.Text = "Definite C/O Time"
            CheckBox4.Text = "Same Group C/O "
            CheckBox5.Text = "Open Control Enable"


            ComboBox2.Text = "LoadSW TransferFail"
            ComboBox1.Text = "Control Type"


            EditConfig_1.CName = "Load Switch Num"
            EditConfig_2.CName = "Close Time"
            EditConfig_3.CName = "Open Time"
            EditConfig_4.CName = "Transfer Time"

        End If

    End Sub



    ''' <summary>
    ''' Acts only when the form becomes visible; hiding it neither reads nor writes.
    ''' </summary>
    Private Sub Frm_SBSOption_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            If Common.ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub
End Class
