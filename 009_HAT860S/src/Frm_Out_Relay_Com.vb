' Edits twelve entries of Define_860.BigConfig_3200.ConfigList for one pair of outputs, chosen by
' the form's Tag ("1-2", "3-4" or "5-6"), through twelve drop-down lists whose selected index is
' the stored value. Load fills the lists, then copies the stored values into them. Enabling,
' disabling or showing the form either loads the lists or saves them back, depending on
' Common.ReadValueFlag, and closing calls WriteValue. ReadValueFailed links the two directions: a
' failed load blocks every save until a later load succeeds, so partly filled lists are not
' written back.
Imports NorleNix
Public Class Frm_Out_Relay_Com
    ''' <summary>
    ''' Set by ReadValue when it throws and cleared at the start of each ReadValue; WriteValue does
    ''' nothing while it is True.
    ''' </summary>
    Private ReadValueFailed As Boolean = False

    Private Sub Frm_Out_Relay_Com_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' EnabledChanged fires on both enabling and disabling, so each change in either direction
        ' runs a full read or write.
        If Common.ReadValueFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    ''' <summary>
    ''' Closing saves whatever ReadValueFlag holds, unless the last ReadValue failed.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' WriteValue copies the lists into the ConfigList slots picked by Tag and returns at once
        ' if the last ReadValue failed.
        WriteValue()
    End Sub

    Private Sub Frm_Out_Relay_Com_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' initUI must run before ReadValue: setting SelectedIndex to any value of 0 or more on a
        ' list with no items throws, which would set ReadValueFailed and block saving.
        initUI()
        ReadValue()
    End Sub
    Private Sub initUI()
        ' Clearing first keeps a second call from appending the item sets again and shifting
        ' nothing but the item count.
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
        ' Odd-numbered lists all get the Output item set and even-numbered lists the OutputAv set,
        ' and the position of an item in its set is the number stored in ConfigList.
        SharedFun.AddComboItem(ComboBox1, ParaSet_860S.Output_C, ParaSet_860S.Output_TW, ParaSet_860S.Output_E)
        SharedFun.AddComboItem(ComboBox3, ParaSet_860S.Output_C, ParaSet_860S.Output_TW, ParaSet_860S.Output_E)
        SharedFun.AddComboItem(ComboBox5, ParaSet_860S.Output_C, ParaSet_860S.Output_TW, ParaSet_860S.Output_E)
        SharedFun.AddComboItem(ComboBox7, ParaSet_860S.Output_C, ParaSet_860S.Output_TW, ParaSet_860S.Output_E)
        SharedFun.AddComboItem(ComboBox9, ParaSet_860S.Output_C, ParaSet_860S.Output_TW, ParaSet_860S.Output_E)
        SharedFun.AddComboItem(ComboBox11, ParaSet_860S.Output_C, ParaSet_860S.Output_TW, ParaSet_860S.Output_E)

        SharedFun.AddComboItem(ComboBox2, ParaSet_860S.OutputAv_C, ParaSet_860S.OutputAv_TW, ParaSet_860S.OutputAv_E)
        SharedFun.AddComboItem(ComboBox4, ParaSet_860S.OutputAv_C, ParaSet_860S.OutputAv_TW, ParaSet_860S.OutputAv_E)
        SharedFun.AddComboItem(ComboBox6, ParaSet_860S.OutputAv_C, ParaSet_860S.OutputAv_TW, ParaSet_860S.OutputAv_E)
        SharedFun.AddComboItem(ComboBox8, ParaSet_860S.OutputAv_C, ParaSet_860S.OutputAv_TW, ParaSet_860S.OutputAv_E)
        SharedFun.AddComboItem(ComboBox10, ParaSet_860S.OutputAv_C, ParaSet_860S.OutputAv_TW, ParaSet_860S.OutputAv_E)
        SharedFun.AddComboItem(ComboBox12, ParaSet_860S.OutputAv_C, ParaSet_860S.OutputAv_TW, ParaSet_860S.OutputAv_E)

        ' Only the group caption is localised here; any language other than the two Chinese
        ' variants falls through to English.
        If Common.Language = Common._Language.简体中文 Then
            Me.GroupBox3.Text = "自定义组合输出配置内容"

        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.GroupBox3.Text = "自定義組合輸出配置內容"
        Else
            Me.GroupBox3.Text = "Custom Combined Outputs"
        End If
    End Sub

    Private Sub ReadValue()
        ' Cleared before reading, so one successful read re-enables saving after an earlier
        ' failure.
        ReadValueFailed = False
        Try
            Dim tagstr As String
            tagstr = CType(Tag, String)
            ' Each pair uses a block of 12 consecutive slots starting at 26, 38 or 50. ComboBox 2k
            ' maps to base + 2(k-1), and ComboBox 2k-1 maps to the slot after it. For example,
            ' ComboBox5 under "3-4" gives k=3, so 38+4+1 = 43. A Tag matching no case (including
            ' Nothing) leaves every list unchanged and raises no error.
            Select Case tagstr


                Case "1-2"
                    ' The integers are converted to strings implicitly. The two labels show which
                    ' output numbers the Tag selects.
                    Label1.Text = 1
                    Label2.Text = 2
                    ' A stored value at or above the list's item count throws. Lists later in the
                    ' case then keep their previous selections, and the Catch marks the read as
                    ' failed.
                    Me.ComboBox1.SelectedIndex = Define_860.BigConfig_3200.ConfigList(27).IndataValue
                    Me.ComboBox3.SelectedIndex = Define_860.BigConfig_3200.ConfigList(29).IndataValue
                    Me.ComboBox5.SelectedIndex = Define_860.BigConfig_3200.ConfigList(31).IndataValue
                    Me.ComboBox7.SelectedIndex = Define_860.BigConfig_3200.ConfigList(33).IndataValue
                    Me.ComboBox9.SelectedIndex = Define_860.BigConfig_3200.ConfigList(35).IndataValue
                    Me.ComboBox11.SelectedIndex = Define_860.BigConfig_3200.ConfigList(37).IndataValue
                    Me.ComboBox2.SelectedIndex = Define_860.BigConfig_3200.ConfigList(26).IndataValue
                    Me.ComboBox4.SelectedIndex = Define_860.BigConfig_3200.ConfigList(28).IndataValue
                    Me.ComboBox6.SelectedIndex = Define_860.BigConfig_3200.ConfigList(30).IndataValue
                    Me.ComboBox8.SelectedIndex = Define_860.BigConfig_3200.ConfigList(32).IndataValue
                    Me.ComboBox10.SelectedIndex = Define_860.BigConfig_3200.ConfigList(34).IndataValue
                    Me.ComboBox12.SelectedIndex = Define_860.BigConfig_3200.ConfigList(36).IndataValue
                Case "3-4"
                    Label1.Text = 3
                    Label2.Text = 4
                    Me.ComboBox1.SelectedIndex = Define_860.BigConfig_3200.ConfigList(39).IndataValue
                    Me.ComboBox3.SelectedIndex = Define_860.BigConfig_3200.ConfigList(41).IndataValue
                    Me.ComboBox5.SelectedIndex = Define_860.BigConfig_3200.ConfigList(43).IndataValue
                    Me.ComboBox7.SelectedIndex = Define_860.BigConfig_3200.ConfigList(45).IndataValue
                    Me.ComboBox9.SelectedIndex = Define_860.BigConfig_3200.ConfigList(47).IndataValue
                    Me.ComboBox11.SelectedIndex = Define_860.BigConfig_3200.ConfigList(49).IndataValue
                    Me.ComboBox2.SelectedIndex = Define_860.BigConfig_3200.ConfigList(38).IndataValue
                    Me.ComboBox4.SelectedIndex = Define_860.BigConfig_3200.ConfigList(40).IndataValue
                    Me.ComboBox6.SelectedIndex = Define_860.BigConfig_3200.ConfigList(42).IndataValue
                    Me.ComboBox8.SelectedIndex = Define_860.BigConfig_3200.ConfigList(44).IndataValue
                    Me.ComboBox10.SelectedIndex = Define_860.BigConfig_3200.ConfigList(46).IndataValue
                    Me.ComboBox12.SelectedIndex = Define_860.BigConfig_3200.ConfigList(48).IndataValue
                Case "5-6"
                    Label1.Text = 5
                    Label2.Text = 6
                    Me.ComboBox1.SelectedIndex = Define_860.BigConfig_3200.ConfigList(51).IndataValue
                    Me.ComboBox3.SelectedIndex = Define_860.BigConfig_3200.ConfigList(53).IndataValue
                    Me.ComboBox5.SelectedIndex = Define_860.BigConfig_3200.ConfigList(55).IndataValue
                    Me.ComboBox7.SelectedIndex = Define_860.BigConfig_3200.ConfigList(57).IndataValue
                    Me.ComboBox9.SelectedIndex = Define_860.BigConfig_3200.ConfigList(59).IndataValue
                    Me.ComboBox11.SelectedIndex = Define_860.BigConfig_3200.ConfigList(61).IndataValue
                    Me.ComboBox2.SelectedIndex = Define_860.BigConfig_3200.ConfigList(50).IndataValue
                    Me.ComboBox4.SelectedIndex = Define_860.BigConfig_3200.ConfigList(52).IndataValue
                    Me.ComboBox6.SelectedIndex = Define_860.BigConfig_3200.ConfigList(54).IndataValue
                    Me.ComboBox8.SelectedIndex = Define_860.BigConfig_3200.ConfigList(56).IndataValue
                    Me.ComboBox10.SelectedIndex = Define_860.BigConfig_3200.ConfigList(58).IndataValue
                    Me.ComboBox12.SelectedIndex = Define_860.BigConfig_3200.ConfigList(60).IndataValue
            End Select
        Catch ex As Exception
            ' Once this is set, enabling, showing or closing the form writes nothing until
            ' ReadValue runs again without error.
            ReadValueFailed = True
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Private Sub WriteValue()
        ' Skipping the save keeps lists that were only partly loaded from overwriting ConfigList
        ' with stale or default indexes.
        If ReadValueFailed Then Exit Sub
        Try
            Dim tagstr As String
            tagstr = CType(Tag, String)
            ' The slot mapping must stay identical to the one in ReadValue, or values would be
            ' saved into a different slot than they were loaded from.
            Select Case tagstr


                Case "1-2"
                    ' A list with no selection has SelectedIndex -1, which is out of range for
                    ' UShort. The conversion then throws, and the Catch below handles it.
                    Define_860.BigConfig_3200.ConfigList(27).IndataValue = CType(Me.ComboBox1.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(29).IndataValue = CType(Me.ComboBox3.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(31).IndataValue = CType(Me.ComboBox5.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(33).IndataValue = CType(Me.ComboBox7.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(35).IndataValue = CType(Me.ComboBox9.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(37).IndataValue = CType(Me.ComboBox11.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(26).IndataValue = CType(Me.ComboBox2.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(28).IndataValue = CType(Me.ComboBox4.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(30).IndataValue = CType(Me.ComboBox6.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(32).IndataValue = CType(Me.ComboBox8.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(34).IndataValue = CType(Me.ComboBox10.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(36).IndataValue = CType(Me.ComboBox12.SelectedIndex, UShort)
                Case "3-4"
                    Define_860.BigConfig_3200.ConfigList(39).IndataValue = CType(Me.ComboBox1.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(41).IndataValue = CType(Me.ComboBox3.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(43).IndataValue = CType(Me.ComboBox5.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(45).IndataValue = CType(Me.ComboBox7.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(47).IndataValue = CType(Me.ComboBox9.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(49).IndataValue = CType(Me.ComboBox11.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(38).IndataValue = CType(Me.ComboBox2.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(40).IndataValue = CType(Me.ComboBox4.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(42).IndataValue = CType(Me.ComboBox6.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(44).IndataValue = CType(Me.ComboBox8.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(46).IndataValue = CType(Me.ComboBox10.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(48).IndataValue = CType(Me.ComboBox12.SelectedIndex, UShort)
                Case "5-6"
                    Define_860.BigConfig_3200.ConfigList(51).IndataValue = CType(Me.ComboBox1.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(53).IndataValue = CType(Me.ComboBox3.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(55).IndataValue = CType(Me.ComboBox5.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(57).IndataValue = CType(Me.ComboBox7.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(59).IndataValue = CType(Me.ComboBox9.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(61).IndataValue = CType(Me.ComboBox11.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(50).IndataValue = CType(Me.ComboBox2.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(52).IndataValue = CType(Me.ComboBox4.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(54).IndataValue = CType(Me.ComboBox6.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(56).IndataValue = CType(Me.ComboBox8.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(58).IndataValue = CType(Me.ComboBox10.SelectedIndex, UShort)
                    Define_860.BigConfig_3200.ConfigList(60).IndataValue = CType(Me.ComboBox12.SelectedIndex, UShort)

            End Select

        Catch ex As Exception
            ' Slots assigned before the failing line keep their new values and later ones keep
            ' their old values, because there is no rollback. ReadValueFailed is not set here, so
            ' later saves are still attempted.
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    Private Sub Frm_Out_Relay_Com_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Only the change to visible triggers a read or write; hiding the form does nothing here.
        If Me.Visible = True Then
            If Common.ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox11.SelectedIndexChanged
        Dim txt As ComboBox = CType(sender, ComboBox)
    End Sub

End Class
