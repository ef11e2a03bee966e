' A settings page that shows twelve entries of BigConfig_3200.ConfigList in twelve combo boxes and
' copies the choices back. The form's Tag picks the block of entries: "1-2" uses 26–37, "3-4" uses
' 38–49 and "5-6" uses 50–61. On load the page fills the boxes and then reads. Enabling, disabling
' or showing the page reads or writes depending on ReadValueFlag, and closing always tries to
' write. ReadValueFailed ties ReadValue to WriteValue, so a read that stopped partway is never
' written back over the table.
Imports NorleNix
Imports NorleNix.Common
Public Class Frm_Out_Relay_Com
    ''' <summary>
    ''' Cleared at the start of each ReadValue and set when it throws. While it is True, WriteValue
    ''' returns without touching ConfigList.
    ''' </summary>
    Private ReadValueFailed As Boolean = False

    ''' <summary>
    ''' This runs on both transitions, when Enabled turns True and when it turns False.
    ''' ReadValueFlag alone decides the direction, so disabling the page can load values into it
    ''' just as enabling can.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged


        If ReadValueFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub
    ''' <summary>
    ''' Closing the page writes the current choices back, whatever ReadValueFlag is, unless the last
    ''' ReadValue failed.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub
    ''' <summary>
    ''' initUI must come first. Setting SelectedIndex to anything but -1 on a box with no items
    ''' throws ArgumentOutOfRangeException, which would make the first ReadValue fail and block
    ''' writes.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initUI()
        ReadValue()
    End Sub


    ''' <summary>
    ''' Each box is cleared before it is filled, so calling this again does not add duplicate items.
    ''' Odd-numbered boxes get the Output lists and even-numbered boxes get the OutputAv lists. A
    ''' stored value is valid only if it is below the number of items in its box.
    ''' </summary>
    Private Sub initUI()
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        ComboBox4.Items.Clear()
        ComboBox5.Items.Clear()
        ComboBox6.Items.Clear()
        ComboBox7.Items.Clear()
        ComboBox8.Items.Clear()
        ComboBox9.Items.Clear()
        ComboBox10.Items.Clear()
        ComboBox11.Items.Clear()
        ComboBox12.Items.Clear()

        'output
        Call SharedFun.AddComboItem(ComboBox1, ParaSet_881.Output_C, ParaSet_881.Output_TW, ParaSet_881.Output_E)
        Call SharedFun.AddComboItem(ComboBox3, ParaSet_881.Output_C, ParaSet_881.Output_TW, ParaSet_881.Output_E)
        Call SharedFun.AddComboItem(ComboBox5, ParaSet_881.Output_C, ParaSet_881.Output_TW, ParaSet_881.Output_E)
        Call SharedFun.AddComboItem(ComboBox7, ParaSet_881.Output_C, ParaSet_881.Output_TW, ParaSet_881.Output_E)
        Call SharedFun.AddComboItem(ComboBox9, ParaSet_881.Output_C, ParaSet_881.Output_TW, ParaSet_881.Output_E)
        Call SharedFun.AddComboItem(ComboBox11, ParaSet_881.Output_C, ParaSet_881.Output_TW, ParaSet_881.Output_E)
        'OutputAv
        Call SharedFun.AddComboItem(ComboBox2, ParaSet_881.OutputAv_C, ParaSet_881.OutputAv_TW, ParaSet_881.OutputAv_E)
        Call SharedFun.AddComboItem(ComboBox4, ParaSet_881.OutputAv_C, ParaSet_881.OutputAv_TW, ParaSet_881.OutputAv_E)
        Call SharedFun.AddComboItem(ComboBox6, ParaSet_881.OutputAv_C, ParaSet_881.OutputAv_TW, ParaSet_881.OutputAv_E)
        Call SharedFun.AddComboItem(ComboBox8, ParaSet_881.OutputAv_C, ParaSet_881.OutputAv_TW, ParaSet_881.OutputAv_E)
        Call SharedFun.AddComboItem(ComboBox10, ParaSet_881.OutputAv_C, ParaSet_881.OutputAv_TW, ParaSet_881.OutputAv_E)
        Call SharedFun.AddComboItem(ComboBox12, ParaSet_881.OutputAv_C, ParaSet_881.OutputAv_TW, ParaSet_881.OutputAv_E)

        ' Only the two named Chinese Language values get their own caption. Any other value falls
        ' through to the English text.
        If Common.Language = Common._Language.简体中文 Then
            GroupBox3.Text = "自定义组合输出配置内容"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            GroupBox3.Text = "自定義組合輸出配置內容"
        Else
            GroupBox3.Text = "Custom Combined Outputs"
        End If
    End Sub

    ''' <summary>
    ''' If Tag is Nothing or is not one of the three strings, no case matches. Nothing is loaded, no
    ''' error is raised, and ReadValueFailed stays False, so a later WriteValue also matches no
    ''' case.
    ''' </summary>
    Private Sub ReadValue()
        ReadValueFailed = False
        Try
            Dim str As String = Me.Tag
            Select Case str
                Case "1-2"
                    ' The labels show the pair number taken from the Tag. The integers are
                    ' converted to label text.
                    Label1.Text = 1
                    Label2.Text = 2
                    ' The mapping inside each block: box 2k-1 reads base+2k-1 and box 2k reads
                    ' base+2k-2, with base 26 here. So ComboBox5 reads 26+5=31 and ComboBox6 reads
                    ' 26+4=30. In each pair of entries, the Output box takes the higher index.
                    ComboBox1.SelectedIndex = BigConfig_3200.ConfigList(27).IndataValue
                    ComboBox3.SelectedIndex = BigConfig_3200.ConfigList(29).IndataValue
                    ComboBox5.SelectedIndex = BigConfig_3200.ConfigList(31).IndataValue
                    ComboBox7.SelectedIndex = BigConfig_3200.ConfigList(33).IndataValue
                    ComboBox9.SelectedIndex = BigConfig_3200.ConfigList(35).IndataValue
                    ComboBox11.SelectedIndex = BigConfig_3200.ConfigList(37).IndataValue

                    ' Setting SelectedIndex raises SelectedIndexChanged whenever the index
                    ' actually changes, so the odd boxes' handler also runs during a read.
                    ComboBox2.SelectedIndex = BigConfig_3200.ConfigList(26).IndataValue
                    ComboBox4.SelectedIndex = BigConfig_3200.ConfigList(28).IndataValue
                    ComboBox6.SelectedIndex = BigConfig_3200.ConfigList(30).IndataValue
                    ComboBox8.SelectedIndex = BigConfig_3200.ConfigList(32).IndataValue
                    ComboBox10.SelectedIndex = BigConfig_3200.ConfigList(34).IndataValue
                    ComboBox12.SelectedIndex = BigConfig_3200.ConfigList(36).IndataValue
                ' Same pattern with base 38. For example, ComboBox11 reads 38+11=49 and ComboBox12
                ' reads 38+10=48.
                Case "3-4"
                    Label1.Text = 3
                    Label2.Text = 4
                    ComboBox1.SelectedIndex = BigConfig_3200.ConfigList(39).IndataValue
                    ComboBox3.SelectedIndex = BigConfig_3200.ConfigList(41).IndataValue
                    ComboBox5.SelectedIndex = BigConfig_3200.ConfigList(43).IndataValue
                    ComboBox7.SelectedIndex = BigConfig_3200.ConfigList(45).IndataValue
                    ComboBox9.SelectedIndex = BigConfig_3200.ConfigList(47).IndataValue
                    ComboBox11.SelectedIndex = BigConfig_3200.ConfigList(49).IndataValue

                    ComboBox2.SelectedIndex = BigConfig_3200.ConfigList(38).IndataValue
                    ComboBox4.SelectedIndex = BigConfig_3200.ConfigList(40).IndataValue
                    ComboBox6.SelectedIndex = BigConfig_3200.ConfigList(42).IndataValue
                    ComboBox8.SelectedIndex = BigConfig_3200.ConfigList(44).IndataValue
                    ComboBox10.SelectedIndex = BigConfig_3200.ConfigList(46).IndataValue
                    ComboBox12.SelectedIndex = BigConfig_3200.ConfigList(48).IndataValue
                ' Same pattern with base 50, which ends at entry 61 for ComboBox11.
                Case "5-6"
                    Label1.Text = 5
                    Label2.Text = 6
                    ComboBox1.SelectedIndex = BigConfig_3200.ConfigList(51).IndataValue
                    ComboBox3.SelectedIndex = BigConfig_3200.ConfigList(53).IndataValue
                    ComboBox5.SelectedIndex = BigConfig_3200.ConfigList(55).IndataValue
                    ComboBox7.SelectedIndex = BigConfig_3200.ConfigList(57).IndataValue
                    ComboBox9.SelectedIndex = BigConfig_3200.ConfigList(59).IndataValue
                    ComboBox11.SelectedIndex = BigConfig_3200.ConfigList(61).IndataValue

                    ComboBox2.SelectedIndex = BigConfig_3200.ConfigList(50).IndataValue
                    ComboBox4.SelectedIndex = BigConfig_3200.ConfigList(52).IndataValue
                    ComboBox6.SelectedIndex = BigConfig_3200.ConfigList(54).IndataValue
                    ComboBox8.SelectedIndex = BigConfig_3200.ConfigList(56).IndataValue
                    ComboBox10.SelectedIndex = BigConfig_3200.ConfigList(58).IndataValue
                    ComboBox12.SelectedIndex = BigConfig_3200.ConfigList(60).IndataValue
            End Select

        Catch ex As Exception
            ' A stored value outside a box's item range throws here. The boxes after it in the
            ' case keep their old selection, so WriteValue is skipped until a ReadValue succeeds.
            ReadValueFailed = True
            ' The flag is already set before the message box appears, so a close or write
            ' triggered while it is open is still blocked.
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub
    ''' <summary>
    ''' Mirror of ReadValue. Each case must use the same box-to-index pairs as the matching read
    ''' case, or values would be saved into their neighbour's entry.
    ''' </summary>
    Private Sub WriteValue()
        ' Without this guard, boxes a failed read never reached would keep the previous block's
        ' selection, and that value would be saved under the current Tag.
        If ReadValueFailed Then Exit Sub
        Try

            Dim str As String = Me.Tag
            Select Case str
                Case "1-2"


                    ' After a failed ReadValue nothing is written (see ReadValueFailed), so boxes
                    ' left with a stale or no selection never reach the table.
                    BigConfig_3200.ConfigList(27).IndataValue = ComboBox1.SelectedIndex
                    ' A box with no selection has SelectedIndex -1, and that value is assigned to
                    ' its entry like any other.
                    BigConfig_3200.ConfigList(29).IndataValue = ComboBox3.SelectedIndex
                    BigConfig_3200.ConfigList(31).IndataValue = ComboBox5.SelectedIndex
                    BigConfig_3200.ConfigList(33).IndataValue = ComboBox7.SelectedIndex
                    BigConfig_3200.ConfigList(35).IndataValue = ComboBox9.SelectedIndex
                    BigConfig_3200.ConfigList(37).IndataValue = ComboBox11.SelectedIndex

                    BigConfig_3200.ConfigList(26).IndataValue = ComboBox2.SelectedIndex
                    BigConfig_3200.ConfigList(28).IndataValue = ComboBox4.SelectedIndex
                    BigConfig_3200.ConfigList(30).IndataValue = ComboBox6.SelectedIndex
                    BigConfig_3200.ConfigList(32).IndataValue = ComboBox8.SelectedIndex
                    BigConfig_3200.ConfigList(34).IndataValue = ComboBox10.SelectedIndex
                    BigConfig_3200.ConfigList(36).IndataValue = ComboBox12.SelectedIndex
                Case "3-4"
                    ' Base 38 again. ComboBox1 to 39 and ComboBox2 to 38 follow the same odd/even
                    ' rule as the read.
                    BigConfig_3200.ConfigList(39).IndataValue = ComboBox1.SelectedIndex
                    BigConfig_3200.ConfigList(41).IndataValue = ComboBox3.SelectedIndex
                    BigConfig_3200.ConfigList(43).IndataValue = ComboBox5.SelectedIndex
                    BigConfig_3200.ConfigList(45).IndataValue = ComboBox7.SelectedIndex
                    BigConfig_3200.ConfigList(47).IndataValue = ComboBox9.SelectedIndex
                    BigConfig_3200.ConfigList(49).IndataValue = ComboBox11.SelectedIndex

                    BigConfig_3200.ConfigList(38).IndataValue = ComboBox2.SelectedIndex
                    BigConfig_3200.ConfigList(40).IndataValue = ComboBox4.SelectedIndex
                    BigConfig_3200.ConfigList(42).IndataValue = ComboBox6.SelectedIndex
                    BigConfig_3200.ConfigList(44).IndataValue = ComboBox8.SelectedIndex
                    BigConfig_3200.ConfigList(46).IndataValue = ComboBox10.SelectedIndex
                    BigConfig_3200.ConfigList(48).IndataValue = ComboBox12.SelectedIndex
                Case "5-6"
                    ' Base 50. A Tag that changes between a read and a write sends the current
                    ' boxes to the new block's entries.
                    BigConfig_3200.ConfigList(51).IndataValue = ComboBox1.SelectedIndex
                    BigConfig_3200.ConfigList(53).IndataValue = ComboBox3.SelectedIndex
                    BigConfig_3200.ConfigList(55).IndataValue = ComboBox5.SelectedIndex
                    BigConfig_3200.ConfigList(57).IndataValue = ComboBox7.SelectedIndex
                    BigConfig_3200.ConfigList(59).IndataValue = ComboBox9.SelectedIndex
                    BigConfig_3200.ConfigList(61).IndataValue = ComboBox11.SelectedIndex

                    BigConfig_3200.ConfigList(50).IndataValue = ComboBox2.SelectedIndex
                    BigConfig_3200.ConfigList(52).IndataValue = ComboBox4.SelectedIndex
                    BigConfig_3200.ConfigList(54).IndataValue = ComboBox6.SelectedIndex
                    BigConfig_3200.ConfigList(56).IndataValue = ComboBox8.SelectedIndex
                    BigConfig_3200.ConfigList(58).IndataValue = ComboBox10.SelectedIndex
                    BigConfig_3200.ConfigList(60).IndataValue = ComboBox12.SelectedIndex
            End Select

        Catch ex As Exception
            ' A failed write leaves ReadValueFailed unchanged. Entries assigned before the failing
            ' line in the case have already been changed.
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    ''' <summary>
    ''' Only the transition to visible acts. Hiding the page does nothing, unlike EnabledChanged,
    ''' which acts on both changes.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            If ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to the six odd-numbered Output boxes, not to
    ''' ComboBox2. Because ReadValue sets their indices, any code placed here also runs during every
    ''' read.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox11.SelectedIndexChanged
        Dim ComboxTmp As ComboBox = sender


    End Sub
End Class
