''' <summary>
''' Edits one 40-entry block of Define_881.BigConfig_4500.ConfigList for the input extension module
''' numbered by the form's Tag. In each block, entry 0 is the enable flag, 1 the communication-fail
''' action, and 2 the module address. Then 16 input pairs follow: function indexes at odd offsets 3
''' to 33 (ComboBox1 to ComboBox31) and type indexes at even offsets 4 to 34 (ComboBox2 to
''' ComboBox32). ReadValue copies the block into the controls and WriteValue copies it back.
''' Loading, becoming visible and Enabled changes run one or the other, chosen by ReadValueFlag, and
''' closing always writes. JC_ITEM rejects a nonzero function already chosen on another input.
''' </summary>
Public Class Frm_ExtendInput

    ''' <summary>
    ''' Module n's entries start at n * 40. For example, index 2 uses entries 80 to 119, of which 80
    ''' to 114 are read and written. index * blockSize is computed in UShort, so an index above 1638
    ''' overflows.
    ''' </summary>
    Private blockSize As UShort = 40 '一个输入口含有40个参数
    ''' <summary>
    ''' Zero-based. Captions show index + 1, so index 0 is titled module 1.
    ''' </summary>
    Private index As UShort = 0    '代表几号输入口

    ''' <summary>
    ''' initUI fills both arrays. JC_ITEM relies on the order of Combo_Input, where array position +
    ''' 1 is the input number shown in its warning.
    ''' </summary>
    Private Combo_Input(), Combo_Type() As ComboBox
    ' Set while ReadValue runs: under Mono a message box disables and re-enables this form.
    Private reading As Boolean

    ''' <summary>
    ''' Runs on both disabling and enabling. The reading guard stops an Enabled change during
    ''' ReadValue from re-entering ReadValue or running WriteValue, which would copy partly loaded
    ''' controls back into the table.
    ''' </summary>
    Private Sub Frm_ExtendInput_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If reading Then Exit Sub
        If NorleNix.Common.ReadValueFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub
    ''' <summary>
    ''' Reacts only when the form becomes visible; hiding it neither reads nor writes.
    ''' </summary>
    Private Sub Frm_ExtendInput_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            If NorleNix.Common.ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes back regardless of ReadValueFlag.
    ''' </summary>
    Private Sub Frm_ExtendInput_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_ExtendInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tag must hold something CUShort can convert. A Tag of Nothing converts to 0, which gives
        ' module 1.
        index = CUShort(Me.Tag) '窗体的Tag为序号

        ' initUI must come before ReadValue, because ReadValue sets SelectedIndex on the boxes and
        ' walks the Combo_Input array that initUI builds.
        initUI()

        ReadValue()
    End Sub

    Private Sub initUI()
        Combo_Input = New ComboBox() _
                      {ComboBox1, ComboBox3, ComboBox5, ComboBox7, ComboBox9, _
                       ComboBox11, ComboBox13, ComboBox15, ComboBox17, ComboBox19, _
                        ComboBox21, ComboBox23, ComboBox25, ComboBox27, ComboBox29, ComboBox31}

        Combo_Type = New ComboBox() _
                      {ComboBox2, ComboBox4, ComboBox6, ComboBox8, ComboBox10, _
                       ComboBox12, ComboBox14, ComboBox16, ComboBox18, ComboBox20, _
                        ComboBox22, ComboBox24, ComboBox26, ComboBox28, ComboBox30, ComboBox32}

        ' Chooses caption text for simplified Chinese, traditional Chinese, or English for any
        ' other language setting.
        If NorleNix.Common.Language = NorleNix.Common._Language.简体中文 Then
            Me.CheckBox1.Text = "输入口扩展模块 " & (index + 1)
            Me.Label17.Text = "通信模块地址"
            Me.Label0.Text = "通信失败动作"
        ElseIf NorleNix.Common.Language = NorleNix.Common._Language.繁体中文 Then

            Me.CheckBox1.Text = "輸入口扩展模块 " & (index + 1)
            Me.Label17.Text = "通信模塊地址"
            Me.Label0.Text = "通信失敗動作"
        Else
            Me.CheckBox1.Text = "Extend Inputs " & (index + 1)
            Me.Label17.Text = "Com. Module Address"
            Me.Label0.Text = "Com. Fail Act"
        End If

        ' ComboBox0 is not cleared before its items are added, unlike the 32 input boxes below.
        Call NorleNix.SharedFun.AddComboItem(Me.ComboBox0, _
                                      ParaSet_881.BreakAction_C, _
                                      ParaSet_881.BreakAction_TW, _
                                      ParaSet_881.BreakAction_E) '通信失败动作

        For Each c As ComboBox In Combo_Input
            ' Clearing first discards any items a box already holds, so item indexes line up with
            ' the stored values.
            c.Items.Clear()
            Call NorleNix.SharedFun.AddComboItem(c, _
                                          ParaSet_881.Input_C, _
                                          ParaSet_881.Input_TW, _
                                          ParaSet_881.Input_E)
            NorleNix.SharedFun.SetCombobox_DroplistWidth(c)
        Next

        For Each d As ComboBox In Combo_Type
            d.Items.Clear()
            Call NorleNix.SharedFun.AddComboItem(d, _
                                          ParaSet_881.Input_Type_C, _
                                          ParaSet_881.Input_Type_TW, _
                                          ParaSet_881.Input_Type_E)
            NorleNix.SharedFun.SetCombobox_DroplistWidth(d)
        Next
    End Sub

    Private Sub ReadValue()
        ' Finally runs even after the Catch shows its message box and exits, so reading stays True
        ' while that box is open and is reset afterwards.
        reading = True
        Try
            ' Function boxes are loaded before type boxes. Each function assignment fires
            ' SelectedIndexChanged and so JC_ITEM, which compares it with boxes already loaded;
            ' the others are set to item 0 first. A duplicate in the table therefore raises
            ' the warning during loading.
            Me.CheckBox1.Checked = IIf(Define_881.BigConfig_4500.ConfigList(0 + index * blockSize).IndataValue = 1, True, False)
            ' Panel0 is set directly as well, because assigning Checked raises CheckedChanged only
            ' when the value actually changes. Any stored value other than 1 leaves the box
            ' unchecked and the panel disabled.
            Me.Panel0.Enabled = IIf(Define_881.BigConfig_4500.ConfigList(0 + index * blockSize).IndataValue = 1, True, False)
            ' SelectedIndex throws if the stored value is below -1 or not less than the item
            ' count. The catch then skips this and every later control; once the function boxes
            ' are reset below, those not yet loaded keep item 0.
            Me.ComboBox0.SelectedIndex = Define_881.BigConfig_4500.ConfigList(1 + index * blockSize).IndataValue
            Me.EditConfig_1.CValue = Define_881.BigConfig_4500.ConfigList(2 + index * blockSize).IndataValue
            For Each c As ComboBox In Combo_Input
                c.SelectedIndex = 0
            Next
            Me.ComboBox1.SelectedIndex = Define_881.BigConfig_4500.ConfigList(3 + index * blockSize).IndataValue : Me.ComboBox3.SelectedIndex = Define_881.BigConfig_4500.ConfigList(5 + index * blockSize).IndataValue
            Me.ComboBox5.SelectedIndex = Define_881.BigConfig_4500.ConfigList(7 + index * blockSize).IndataValue : Me.ComboBox7.SelectedIndex = Define_881.BigConfig_4500.ConfigList(9 + index * blockSize).IndataValue
            Me.ComboBox9.SelectedIndex = Define_881.BigConfig_4500.ConfigList(11 + index * blockSize).IndataValue : Me.ComboBox11.SelectedIndex = Define_881.BigConfig_4500.ConfigList(13 + index * blockSize).IndataValue
            Me.ComboBox13.SelectedIndex = Define_881.BigConfig_4500.ConfigList(15 + index * blockSize).IndataValue : Me.ComboBox15.SelectedIndex = Define_881.BigConfig_4500.ConfigList(17 + index * blockSize).IndataValue
            Me.ComboBox17.SelectedIndex = Define_881.BigConfig_4500.ConfigList(19 + index * blockSize).IndataValue : Me.ComboBox19.SelectedIndex = Define_881.BigConfig_4500.ConfigList(21 + index * blockSize).IndataValue
            Me.ComboBox21.SelectedIndex = Define_881.BigConfig_4500.ConfigList(23 + index * blockSize).IndataValue : Me.ComboBox23.SelectedIndex = Define_881.BigConfig_4500.ConfigList(25 + index * blockSize).IndataValue
            Me.ComboBox25.SelectedIndex = Define_881.BigConfig_4500.ConfigList(27 + index * blockSize).IndataValue : Me.ComboBox27.SelectedIndex = Define_881.BigConfig_4500.ConfigList(29 + index * blockSize).IndataValue
            Me.ComboBox29.SelectedIndex = Define_881.BigConfig_4500.ConfigList(31 + index * blockSize).IndataValue : Me.ComboBox31.SelectedIndex = Define_881.BigConfig_4500.ConfigList(33 + index * blockSize).IndataValue

            ' Type boxes have no SelectedIndexChanged handler, so their values load without a
            ' duplicate check.
            Me.ComboBox2.SelectedIndex = Define_881.BigConfig_4500.ConfigList(4 + index * blockSize).IndataValue : Me.ComboBox4.SelectedIndex = Define_881.BigConfig_4500.ConfigList(6 + index * blockSize).IndataValue
            Me.ComboBox6.SelectedIndex = Define_881.BigConfig_4500.ConfigList(8 + index * blockSize).IndataValue : Me.ComboBox8.SelectedIndex = Define_881.BigConfig_4500.ConfigList(10 + index * blockSize).IndataValue
            Me.ComboBox10.SelectedIndex = Define_881.BigConfig_4500.ConfigList(12 + index * blockSize).IndataValue : Me.ComboBox12.SelectedIndex = Define_881.BigConfig_4500.ConfigList(14 + index * blockSize).IndataValue
            Me.ComboBox14.SelectedIndex = Define_881.BigConfig_4500.ConfigList(16 + index * blockSize).IndataValue : Me.ComboBox16.SelectedIndex = Define_881.BigConfig_4500.ConfigList(18 + index * blockSize).IndataValue
            Me.ComboBox18.SelectedIndex = Define_881.BigConfig_4500.ConfigList(20 + index * blockSize).IndataValue : Me.ComboBox20.SelectedIndex = Define_881.BigConfig_4500.ConfigList(22 + index * blockSize).IndataValue
            Me.ComboBox22.SelectedIndex = Define_881.BigConfig_4500.ConfigList(24 + index * blockSize).IndataValue : Me.ComboBox24.SelectedIndex = Define_881.BigConfig_4500.ConfigList(26 + index * blockSize).IndataValue
            Me.ComboBox26.SelectedIndex = Define_881.BigConfig_4500.ConfigList(28 + index * blockSize).IndataValue : Me.ComboBox28.SelectedIndex = Define_881.BigConfig_4500.ConfigList(30 + index * blockSize).IndataValue
            Me.ComboBox30.SelectedIndex = Define_881.BigConfig_4500.ConfigList(32 + index * blockSize).IndataValue : Me.ComboBox32.SelectedIndex = Define_881.BigConfig_4500.ConfigList(34 + index * blockSize).IndataValue
        Catch ex As Exception
            ' The error message names the form via Me.Text.
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
            Exit Sub
        Finally
            reading = False
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same offsets as ReadValue. If an assignment throws, entries already written keep
    ''' their new values and all later entries keep their old ones. A box with nothing selected
    ''' gives SelectedIndex -1.
    ''' </summary>
    Private Sub WriteValue()
        Try
            ' Stores 1 when the module is enabled and 0 otherwise.
            Define_881.BigConfig_4500.ConfigList(0 + index * blockSize).IndataValue = CUShort(IIf(Me.CheckBox1.Checked, 1, 0)) '是否启用
            Define_881.BigConfig_4500.ConfigList(1 + index * blockSize).IndataValue = Me.ComboBox0.SelectedIndex  '通信失败动作选项
            Define_881.BigConfig_4500.ConfigList(2 + index * blockSize).IndataValue = Me.EditConfig_1.CValue  '通信模块地址
            Define_881.BigConfig_4500.ConfigList(3 + index * blockSize).IndataValue = Me.ComboBox1.SelectedIndex : Define_881.BigConfig_4500.ConfigList(5 + index * blockSize).IndataValue = Me.ComboBox3.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(7 + index * blockSize).IndataValue = Me.ComboBox5.SelectedIndex : Define_881.BigConfig_4500.ConfigList(9 + index * blockSize).IndataValue = Me.ComboBox7.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(11 + index * blockSize).IndataValue = Me.ComboBox9.SelectedIndex : Define_881.BigConfig_4500.ConfigList(13 + index * blockSize).IndataValue = Me.ComboBox11.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(15 + index * blockSize).IndataValue = Me.ComboBox13.SelectedIndex : Define_881.BigConfig_4500.ConfigList(17 + index * blockSize).IndataValue = Me.ComboBox15.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(19 + index * blockSize).IndataValue = Me.ComboBox17.SelectedIndex : Define_881.BigConfig_4500.ConfigList(21 + index * blockSize).IndataValue = Me.ComboBox19.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(23 + index * blockSize).IndataValue = Me.ComboBox21.SelectedIndex : Define_881.BigConfig_4500.ConfigList(25 + index * blockSize).IndataValue = Me.ComboBox23.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(27 + index * blockSize).IndataValue = Me.ComboBox25.SelectedIndex : Define_881.BigConfig_4500.ConfigList(29 + index * blockSize).IndataValue = Me.ComboBox27.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(31 + index * blockSize).IndataValue = Me.ComboBox29.SelectedIndex : Define_881.BigConfig_4500.ConfigList(33 + index * blockSize).IndataValue = Me.ComboBox31.SelectedIndex

            Define_881.BigConfig_4500.ConfigList(4 + index * blockSize).IndataValue = Me.ComboBox2.SelectedIndex : Define_881.BigConfig_4500.ConfigList(6 + index * blockSize).IndataValue = Me.ComboBox4.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(8 + index * blockSize).IndataValue = Me.ComboBox6.SelectedIndex : Define_881.BigConfig_4500.ConfigList(10 + index * blockSize).IndataValue = Me.ComboBox8.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(12 + index * blockSize).IndataValue = Me.ComboBox10.SelectedIndex : Define_881.BigConfig_4500.ConfigList(14 + index * blockSize).IndataValue = Me.ComboBox12.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(16 + index * blockSize).IndataValue = Me.ComboBox14.SelectedIndex : Define_881.BigConfig_4500.ConfigList(18 + index * blockSize).IndataValue = Me.ComboBox16.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(20 + index * blockSize).IndataValue = Me.ComboBox18.SelectedIndex : Define_881.BigConfig_4500.ConfigList(22 + index * blockSize).IndataValue = Me.ComboBox20.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(24 + index * blockSize).IndataValue = Me.ComboBox22.SelectedIndex : Define_881.BigConfig_4500.ConfigList(26 + index * blockSize).IndataValue = Me.ComboBox24.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(28 + index * blockSize).IndataValue = Me.ComboBox26.SelectedIndex : Define_881.BigConfig_4500.ConfigList(30 + index * blockSize).IndataValue = Me.ComboBox28.SelectedIndex
            Define_881.BigConfig_4500.ConfigList(32 + index * blockSize).IndataValue = Me.ComboBox30.SelectedIndex : Define_881.BigConfig_4500.ConfigList(34 + index * blockSize).IndataValue = Me.ComboBox32.SelectedIndex

        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
    End Sub

    Private Sub JC_ITEM(ByVal ComBox1 As ComboBox)
        Dim I As Byte
        For I = 0 To 15
            If ComBox1 Is Combo_Input(I) Then
                Exit For
            End If
        Next I
        For II As Byte = 0 To 15
            If I = II Then
                Continue For
            Else
                If ComBox1.SelectedIndex = Combo_Input(II).SelectedIndex Then
                    If ComBox1.SelectedIndex > 0 Then
                        MsgBox(Common_881.Info(ParaSet_881.info_Text.同样的设置已经存在输入口) & " " & (II + 1), MsgBoxStyle.Exclamation, Common_881.Info(ParaSet_881.info_Text.警告))
                        ' Tag holds the last accepted index; a Tag of Nothing converts to 0.
                        ' Reverting raises SelectedIndexChanged again, which re-enters this method
                        ' with the old value and stores it back in Tag.
                        ComBox1.SelectedIndex = CInt(ComBox1.Tag)
                        Exit Sub
                    End If
                End If
            End If
        Next II
        ' Records the new index as the accepted one only after no conflict is found.
        ComBox1.Tag = ComBox1.SelectedIndex
    End Sub

    ''' <summary>
    ''' Each of the 16 function boxes forwards its own change to JC_ITEM in the same way.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        JC_ITEM(ComboBox1)
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        JC_ITEM(ComboBox3)
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        JC_ITEM(ComboBox5)
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        JC_ITEM(ComboBox7)
    End Sub

    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        JC_ITEM(ComboBox9)
    End Sub

    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        JC_ITEM(ComboBox11)
    End Sub

    Private Sub ComboBox13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox13.SelectedIndexChanged
        JC_ITEM(ComboBox13)
    End Sub

    Private Sub ComboBox15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox15.SelectedIndexChanged
        JC_ITEM(ComboBox15)
    End Sub

    Private Sub ComboBox17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox17.SelectedIndexChanged
        JC_ITEM(ComboBox17)
    End Sub

    Private Sub ComboBox19_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox19.SelectedIndexChanged
        JC_ITEM(ComboBox19)
    End Sub

    Private Sub ComboBox21_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox21.SelectedIndexChanged
        JC_ITEM(ComboBox21)
    End Sub

    Private Sub ComboBox23_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox23.SelectedIndexChanged
        JC_ITEM(ComboBox23)
    End Sub

    Private Sub ComboBox25_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox25.SelectedIndexChanged
        JC_ITEM(ComboBox25)
    End Sub

    Private Sub ComboBox27_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox27.SelectedIndexChanged
        JC_ITEM(ComboBox27)
    End Sub

    Private Sub ComboBox29_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox29.SelectedIndexChanged
        JC_ITEM(ComboBox29)
    End Sub

    Private Sub ComboBox31_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox31.SelectedIndexChanged
        JC_ITEM(ComboBox31)
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Enables the input settings only while the module is enabled.
        Panel0.Enabled = CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' Handles both the form's and Panel0's MouseEnter. In either case focus moves to CheckBox1,
    ''' taking it away from any combo box that held it.
    ''' </summary>
    Private Sub Panel0_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter, Panel0.MouseEnter
        CheckBox1.Focus()
    End Sub

End Class
