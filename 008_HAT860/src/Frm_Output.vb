' Keeps 26 entries of BigConfig_3200.ConfigList in sync with 26 combo boxes, storing each entry's
' value as the selected item index. Box n pairs with list index n-1. Odd boxes get the OutputAv
' item lists and map to the even indexes 0 to 24, and even boxes get the Output lists and map to
' the odd indexes 1 to 25. Load fills the lists and then reads. Enabling, disabling or showing the
' form reads or writes according to the shared Common.ReadValueFlag, and closing writes.
' ReadValueFailed links ReadValue to WriteValue, so a failed read blocks every write until a later
' read succeeds.
Imports NorleNix
Public Class Frm_Output
    ''' <summary>
    ''' Set by ReadValue and checked by WriteValue, so boxes that were only partly loaded are never
    ''' copied back into ConfigList.
    ''' </summary>
    Private ReadValueFailed As Boolean = False


    ''' <summary>
    ''' Runs on both transitions, enabling and disabling, because unlike the VisibleChanged handler
    ''' it does not check the new state.
    ''' </summary>
    Private Sub Frm_Output_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Common.ReadValueFlag is global state owned outside this form, and it alone chooses the
        ' direction of the copy, ConfigList to boxes or boxes to ConfigList.
        If (Common.ReadValueFlag = True) Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    Private Sub Frm_Output_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Writes back on close whatever Common.ReadValueFlag holds, unless the last ReadValue failed.
        WriteValue()
    End Sub

    ''' <summary>
    ''' initUI must run before ReadValue, because setting SelectedIndex on a box whose list is still
    ''' empty throws for any index of 0 or more, which would set ReadValueFailed.
    ''' </summary>
    Private Sub Frm_Output_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initUI()
        ReadValue()
    End Sub

    Private Sub initUI()
        '-----------------------------------------------------------------------
        '初始化 配置继电器 LIST选择框
        ComboBox1.Items.Clear()
        ' Every list is cleared before it is filled, so calling initUI again rebuilds the lists
        ' instead of appending duplicate items.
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
        ComboBox13.Items.Clear()
        ComboBox14.Items.Clear()
        ComboBox15.Items.Clear()
        ComboBox16.Items.Clear()
        ComboBox17.Items.Clear()
        ComboBox18.Items.Clear()
        ComboBox19.Items.Clear()
        ComboBox20.Items.Clear()
        ComboBox21.Items.Clear()
        ComboBox22.Items.Clear()
        ComboBox23.Items.Clear()
        ComboBox24.Items.Clear()
        ComboBox25.Items.Clear()
        ComboBox26.Items.Clear()


        '根据机组型号和语言动态更改相关菜单项文本
        AddComboItem(Me.ComboBox1, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        ' All thirteen odd-numbered boxes get the same OutputAv lists, so an index stored in any
        ' even ConfigList entry means the same item in each of them.
        AddComboItem(Me.ComboBox3, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        AddComboItem(Me.ComboBox5, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        AddComboItem(Me.ComboBox7, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        AddComboItem(Me.ComboBox9, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        AddComboItem(Me.ComboBox11, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        AddComboItem(Me.ComboBox13, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        AddComboItem(Me.ComboBox15, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        AddComboItem(Me.ComboBox17, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        AddComboItem(Me.ComboBox19, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        AddComboItem(Me.ComboBox21, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        AddComboItem(Me.ComboBox23, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        AddComboItem(Me.ComboBox25, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)

        ' The thirteen even-numbered boxes share the Output lists; their selections are stored in
        ' the odd ConfigList entries 1 to 25.
        AddComboItem(Me.ComboBox2, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox4, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox6, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox8, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox10, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox12, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox14, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox16, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox18, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox20, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox22, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox24, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        AddComboItem(Me.ComboBox26, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)


        ' Only the two Chinese settings have their own caption, and any other value of
        ' Common.Language falls through to the English text.
        If Common.Language = Common._Language.简体中文 Then
            Me.GroupBox3.Text = "模块继电器输出(无源输出)"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.GroupBox3.Text = "模塊繼電器輸出(無源輸出)"
        Else
            Me.GroupBox3.Text = "Relay Output(Volts Free)"
        End If

        '设置下拉列表的最大编辑宽度 
        SetCombobox_DroplistWidth(Me.ComboBox1)
        ' Each of the 26 boxes is passed once, after all item lists have been added.
        SetCombobox_DroplistWidth(Me.ComboBox2)
        SetCombobox_DroplistWidth(Me.ComboBox3)
        SetCombobox_DroplistWidth(Me.ComboBox4)
        SetCombobox_DroplistWidth(Me.ComboBox5)
        SetCombobox_DroplistWidth(Me.ComboBox6)
        SetCombobox_DroplistWidth(Me.ComboBox7)
        SetCombobox_DroplistWidth(Me.ComboBox8)
        SetCombobox_DroplistWidth(Me.ComboBox9)
        SetCombobox_DroplistWidth(Me.ComboBox10)
        SetCombobox_DroplistWidth(Me.ComboBox11)
        SetCombobox_DroplistWidth(Me.ComboBox12)
        SetCombobox_DroplistWidth(Me.ComboBox13)
        SetCombobox_DroplistWidth(Me.ComboBox14)

        SetCombobox_DroplistWidth(Me.ComboBox15)
        SetCombobox_DroplistWidth(Me.ComboBox16)
        SetCombobox_DroplistWidth(Me.ComboBox17)
        SetCombobox_DroplistWidth(Me.ComboBox18)
        SetCombobox_DroplistWidth(Me.ComboBox19)
        SetCombobox_DroplistWidth(Me.ComboBox20)
        SetCombobox_DroplistWidth(Me.ComboBox21)
        SetCombobox_DroplistWidth(Me.ComboBox22)
        SetCombobox_DroplistWidth(Me.ComboBox23)
        SetCombobox_DroplistWidth(Me.ComboBox24)
        SetCombobox_DroplistWidth(Me.ComboBox25)
        SetCombobox_DroplistWidth(Me.ComboBox26)


    End Sub

    Private Sub ReadValue()
        ' Cleared at the start, so one successful read lifts the write block left by an earlier
        ' failure.
        ReadValueFailed = False
        Try
            ' The stored value is used directly as the item position: if ConfigList(0).IndataValue
            ' is 3, ComboBox1 shows its fourth item. A value at or beyond the item count throws,
            ' and the catch then skips every assignment after it, so later boxes keep their
            ' previous selection.
            ComboBox1.SelectedIndex = (BigConfig_3200.ConfigList(0).IndataValue)
            ComboBox3.SelectedIndex = (BigConfig_3200.ConfigList(2).IndataValue)
            ComboBox5.SelectedIndex = (BigConfig_3200.ConfigList(4).IndataValue)
            ComboBox7.SelectedIndex = (BigConfig_3200.ConfigList(6).IndataValue)
            ComboBox9.SelectedIndex = (BigConfig_3200.ConfigList(8).IndataValue)
            ComboBox11.SelectedIndex = (BigConfig_3200.ConfigList(10).IndataValue)
            ComboBox13.SelectedIndex = (BigConfig_3200.ConfigList(12).IndataValue)
            ComboBox15.SelectedIndex = (BigConfig_3200.ConfigList(14).IndataValue)
            ComboBox17.SelectedIndex = (BigConfig_3200.ConfigList(16).IndataValue)
            ComboBox19.SelectedIndex = (BigConfig_3200.ConfigList(18).IndataValue)
            ComboBox21.SelectedIndex = (BigConfig_3200.ConfigList(20).IndataValue)
            ComboBox23.SelectedIndex = (BigConfig_3200.ConfigList(22).IndataValue)
            ComboBox25.SelectedIndex = (BigConfig_3200.ConfigList(24).IndataValue)

            ' The even boxes are loaded after all the odd ones. Each assignment here also raises
            ' SelectedIndexChanged on the shared handler below.
            ComboBox2.SelectedIndex = (BigConfig_3200.ConfigList(1).IndataValue)
            ComboBox2.SelectedIndex = (BigConfig_3200.ConfigList(1).IndataValue)
            ComboBox4.SelectedIndex = (BigConfig_3200.ConfigList(3).IndataValue)
            ComboBox6.SelectedIndex = (BigConfig_3200.ConfigList(5).IndataValue)
            ComboBox8.SelectedIndex = (BigConfig_3200.ConfigList(7).IndataValue)
            ComboBox10.SelectedIndex = (BigConfig_3200.ConfigList(9).IndataValue)
            ComboBox12.SelectedIndex = (BigConfig_3200.ConfigList(11).IndataValue)
            ComboBox14.SelectedIndex = (BigConfig_3200.ConfigList(13).IndataValue)
            ComboBox16.SelectedIndex = (BigConfig_3200.ConfigList(15).IndataValue)
            ComboBox18.SelectedIndex = (BigConfig_3200.ConfigList(17).IndataValue)

            ComboBox20.SelectedIndex = (BigConfig_3200.ConfigList(19).IndataValue)
            ComboBox22.SelectedIndex = (BigConfig_3200.ConfigList(21).IndataValue)
            ComboBox24.SelectedIndex = (BigConfig_3200.ConfigList(23).IndataValue)
            ComboBox26.SelectedIndex = (BigConfig_3200.ConfigList(25).IndataValue)

        Catch ex As Exception
            ' After this, every WriteValue call returns at once until the next ReadValue succeeds,
            ' and that includes the write done on close.
            ReadValueFailed = True
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        ' Returning before the Try leaves ConfigList untouched, so a bad read cannot push stale
        ' box selections over the stored values.
        If ReadValueFailed Then Exit Sub
        Try

            ' CUShort turns the zero-based selection into the stored value, so selecting the third
            ' item writes 2. With nothing selected, SelectedIndex is -1, and CUShort(-1) throws an
            ' OverflowException. The catch then shows the message with all earlier entries already
            ' written and all later ones unchanged.
            BigConfig_3200.ConfigList(0).IndataValue() = CUShort(ComboBox1.SelectedIndex)
            BigConfig_3200.ConfigList(2).IndataValue() = CUShort(ComboBox3.SelectedIndex)
            BigConfig_3200.ConfigList(4).IndataValue() = CUShort(ComboBox5.SelectedIndex)
            BigConfig_3200.ConfigList(6).IndataValue() = CUShort(ComboBox7.SelectedIndex)
            BigConfig_3200.ConfigList(8).IndataValue() = CUShort(ComboBox9.SelectedIndex)
            BigConfig_3200.ConfigList(10).IndataValue() = CUShort(ComboBox11.SelectedIndex)
            BigConfig_3200.ConfigList(12).IndataValue() = CUShort(ComboBox13.SelectedIndex)
            BigConfig_3200.ConfigList(14).IndataValue() = CUShort(ComboBox15.SelectedIndex)
            BigConfig_3200.ConfigList(16).IndataValue() = CUShort(ComboBox17.SelectedIndex)
            BigConfig_3200.ConfigList(18).IndataValue() = CUShort(ComboBox19.SelectedIndex)
            BigConfig_3200.ConfigList(20).IndataValue() = CUShort(ComboBox21.SelectedIndex)
            BigConfig_3200.ConfigList(22).IndataValue() = CUShort(ComboBox23.SelectedIndex)
            BigConfig_3200.ConfigList(24).IndataValue() = CUShort(ComboBox25.SelectedIndex)

            ' The odd ConfigList entries are written from the even boxes in ascending order, after
            ' all the even entries.
            BigConfig_3200.ConfigList(1).IndataValue() = CUShort(ComboBox2.SelectedIndex)
            BigConfig_3200.ConfigList(1).IndataValue() = CUShort(ComboBox2.SelectedIndex)
            BigConfig_3200.ConfigList(3).IndataValue() = CUShort(ComboBox4.SelectedIndex)
            BigConfig_3200.ConfigList(5).IndataValue() = CUShort(ComboBox6.SelectedIndex)
            BigConfig_3200.ConfigList(7).IndataValue() = CUShort(ComboBox8.SelectedIndex)
            BigConfig_3200.ConfigList(9).IndataValue() = CUShort(ComboBox10.SelectedIndex)
            BigConfig_3200.ConfigList(11).IndataValue() = CUShort(ComboBox12.SelectedIndex)
            BigConfig_3200.ConfigList(13).IndataValue() = CUShort(ComboBox14.SelectedIndex)
            BigConfig_3200.ConfigList(15).IndataValue() = CUShort(ComboBox16.SelectedIndex)
            BigConfig_3200.ConfigList(17).IndataValue() = CUShort(ComboBox18.SelectedIndex)
            BigConfig_3200.ConfigList(19).IndataValue() = CUShort(ComboBox20.SelectedIndex)
            BigConfig_3200.ConfigList(21).IndataValue() = CUShort(ComboBox22.SelectedIndex)
            BigConfig_3200.ConfigList(23).IndataValue() = CUShort(ComboBox24.SelectedIndex)
            BigConfig_3200.ConfigList(25).IndataValue() = CUShort(ComboBox26.SelectedIndex)
        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Hiding the form returns early, so only the change to visible triggers a read or a write.
    ''' </summary>
    Private Sub Frm_Output_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Then
            Exit Sub
        End If
        If (Common.ReadValueFlag = True) Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub


    ''' <summary>
    ''' One handler serves all thirteen even-numbered boxes that hold the Output lists. It also
    ''' fires when ReadValue sets their selections, not only when the user changes them.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged, ComboBox20.SelectedIndexChanged, ComboBox18.SelectedIndexChanged, ComboBox16.SelectedIndexChanged, ComboBox14.SelectedIndexChanged, ComboBox12.SelectedIndexChanged, ComboBox10.SelectedIndexChanged, ComboBox8.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox26.SelectedIndexChanged, ComboBox24.SelectedIndexChanged, ComboBox22.SelectedIndexChanged, ComboBox2.SelectedIndexChanged

        Dim cob As ComboBox
        ' The sender tells which of the thirteen boxes raised the event. CType throws an
        ' InvalidCastException if the sender is not a ComboBox.
        cob = CType(sender, ComboBox)



    End Sub

End Class
