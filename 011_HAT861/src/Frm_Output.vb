' Edits the 26 entries ConfigList(0) to ConfigList(25) of BigConfig_3200 through 26 combo boxes,
' with ComboBoxN always bound to ConfigList(N - 1). Odd-numbered boxes list the OutputAv arrays
' and even-numbered boxes list the Output arrays. Load fills the lists and then reads the stored
' indexes into the boxes. Enabling, disabling or showing the form reads or writes depending on the
' external ReadValueFlag, and closing writes. The ReadValueFailed field is shared by ReadValue and
' WriteValue: one failed read blocks every write until a later read succeeds.
Imports NorleNix
Imports NorleNix.Common
Imports HAT861.Define_861
Imports HAT861.ParaSet_861
Public Class Frm_Output
    ''' <summary>
    ''' Set only by ReadValue, cleared at its start and raised in its Catch, and checked by
    ''' WriteValue before it touches ConfigList.
    ''' </summary>
    Private ReadValueFailed As Boolean = False

    ''' <summary>
    ''' Fires on both enabling and disabling, and Enabled is never checked, so both transitions take
    ''' the same branch chosen by ReadValueFlag.
    ''' </summary>
    Private Sub Frm_Output_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If ReadValueFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    ''' <summary>
    ''' Closing saves whatever ReadValueFlag says, unless the last ReadValue failed.
    ''' </summary>
    Private Sub Frm_Output_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' WriteValue runs here whatever ReadValueFlag holds; only ReadValueFailed can stop it.
        WriteValue()
    End Sub

    ''' <summary>
    ''' initUI must come first, because ReadValue sets SelectedIndex, which needs the items to be
    ''' present already.
    ''' </summary>
    Private Sub Frm_Output_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        initUI()
        ReadValue()
    End Sub

    Private Sub initUI()
        ' Clearing first makes each box hold only the items added below, with no duplicates from
        ' an earlier fill.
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

        ' The Output arrays are patched in place at entries 16, 82 and 83 before they are copied
        ' into the even-numbered boxes, so this block must stay ahead of those AddComboItem calls.
        ' Any other ContrConfigName leaves those entries as they were. Because the arrays
        ' themselves change, later readers of them see the patched text too.
        If ContrConfigName = "HMAT821" Then
            '没有以下的功能(备用2)
            Output_C(16) = "016 保留"
            Output_TW(16) = "016 保留"
            Output_E(16) = "016 Reserved"
            Output_C(82) = "082 保留"
            Output_TW(82) = "082 保留"
            Output_E(82) = "082 Reserved"
            Output_C(83) = "083 保留"
            Output_TW(83) = "083 保留"
            Output_E(83) = "083 Reserved"
        ElseIf ContrConfigName = "HMAT821S" Then
            Output_C(16) = "016 电气联锁解除"
            Output_TW(16) = "016 電氣聯鎖解除"
            Output_E(16) = "016 InterLock Bypass"
            Output_C(82) = "082 同步失败"
            Output_TW(82) = "082 同步失敗"
            Output_E(82) = "082 Sync Fail"
            Output_C(83) = "083 等待同步"
            Output_TW(83) = "083 等待同步"
            Output_E(83) = "083 Sync Waiting"
        End If
        ' Each call is given three parallel arrays of the same list, and the odd-numbered boxes
        ' all get the OutputAv set, so their item positions match the values stored in the even
        ' ConfigList indexes.
        SharedFun.AddComboItem(ComboBox1, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox3, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox5, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox7, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox9, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox11, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox13, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox15, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox17, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox19, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox21, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox23, OutputAv_C, OutputAv_TW, OutputAv_E)
        SharedFun.AddComboItem(ComboBox25, OutputAv_C, OutputAv_TW, OutputAv_E)

        ' The even-numbered boxes get the Output set, including any entries patched above for the
        ' current ContrConfigName.
        SharedFun.AddComboItem(ComboBox2, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox4, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox6, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox8, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox10, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox12, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox14, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox16, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox18, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox20, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox22, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox24, Output_C, Output_TW, Output_E)
        SharedFun.AddComboItem(ComboBox26, Output_C, Output_TW, Output_E)

        ' Any Language value other than the two Chinese ones falls through to the English caption.
        If Language = _Language.简体中文 Then
            GroupBox3.Text = "模块继电器输出(无源输出)"
        ElseIf Language = _Language.繁体中文 Then
            GroupBox3.Text = "模塊繼電器輸出(無源輸出)"
        Else
            GroupBox3.Text = "Relay Output(Volts Free)"
        End If

        SharedFun.SetCombobox_DroplistWidth(ComboBox1)
        SharedFun.SetCombobox_DroplistWidth(ComboBox2)
        SharedFun.SetCombobox_DroplistWidth(ComboBox3)
        SharedFun.SetCombobox_DroplistWidth(ComboBox4)
        SharedFun.SetCombobox_DroplistWidth(ComboBox5)
        SharedFun.SetCombobox_DroplistWidth(ComboBox6)
        SharedFun.SetCombobox_DroplistWidth(ComboBox7)
        SharedFun.SetCombobox_DroplistWidth(ComboBox8)

        SharedFun.SetCombobox_DroplistWidth(ComboBox9)
        SharedFun.SetCombobox_DroplistWidth(ComboBox10)

        SharedFun.SetCombobox_DroplistWidth(ComboBox11)
        SharedFun.SetCombobox_DroplistWidth(ComboBox12)
        SharedFun.SetCombobox_DroplistWidth(ComboBox13)
        SharedFun.SetCombobox_DroplistWidth(ComboBox14)
        SharedFun.SetCombobox_DroplistWidth(ComboBox15)
        SharedFun.SetCombobox_DroplistWidth(ComboBox16)

        SharedFun.SetCombobox_DroplistWidth(ComboBox17)
        SharedFun.SetCombobox_DroplistWidth(ComboBox18)
        SharedFun.SetCombobox_DroplistWidth(ComboBox19)
        SharedFun.SetCombobox_DroplistWidth(ComboBox20)

        SharedFun.SetCombobox_DroplistWidth(ComboBox21)
        SharedFun.SetCombobox_DroplistWidth(ComboBox22)
        SharedFun.SetCombobox_DroplistWidth(ComboBox23)
        SharedFun.SetCombobox_DroplistWidth(ComboBox24)
        SharedFun.SetCombobox_DroplistWidth(ComboBox25)
        SharedFun.SetCombobox_DroplistWidth(ComboBox26)

    End Sub

    ''' <summary>
    ''' Each stored IndataValue is used directly as a list position, so it must lie between -1 and
    ''' Items.Count - 1. A stored value equal to Items.Count throws. Boxes are set in order, so if
    ''' ConfigList(4) is out of range, ComboBox1 and ComboBox3 already show new values while
    ''' ComboBox5 and every box after it keep their previous selection.
    ''' </summary>
    Private Sub ReadValue()
        ' Clearing the flag first means a successful read makes writes possible again after an
        ' earlier failure.
        ReadValueFailed = False
        Try
            ' The odd-numbered boxes are read first, at the even ConfigList indexes 0, 2, and so
            ' on up to 24.
            ComboBox1.SelectedIndex = BigConfig_3200.ConfigList(0).IndataValue
            ComboBox3.SelectedIndex = BigConfig_3200.ConfigList(2).IndataValue
            ComboBox5.SelectedIndex = BigConfig_3200.ConfigList(4).IndataValue
            ComboBox7.SelectedIndex = BigConfig_3200.ConfigList(6).IndataValue
            ComboBox9.SelectedIndex = BigConfig_3200.ConfigList(8).IndataValue
            ComboBox11.SelectedIndex = BigConfig_3200.ConfigList(10).IndataValue
            ComboBox13.SelectedIndex = BigConfig_3200.ConfigList(12).IndataValue
            ComboBox15.SelectedIndex = BigConfig_3200.ConfigList(14).IndataValue
            ComboBox17.SelectedIndex = BigConfig_3200.ConfigList(16).IndataValue
            ComboBox19.SelectedIndex = BigConfig_3200.ConfigList(18).IndataValue
            ComboBox21.SelectedIndex = BigConfig_3200.ConfigList(20).IndataValue
            ComboBox23.SelectedIndex = BigConfig_3200.ConfigList(22).IndataValue
            ComboBox25.SelectedIndex = BigConfig_3200.ConfigList(24).IndataValue

            ' The even-numbered boxes follow, at the odd ConfigList indexes 1, 3, and so on up to
            ' 25.
            ComboBox2.SelectedIndex = BigConfig_3200.ConfigList(1).IndataValue
            ComboBox2.SelectedIndex = BigConfig_3200.ConfigList(1).IndataValue
            ComboBox4.SelectedIndex = BigConfig_3200.ConfigList(3).IndataValue
            ComboBox6.SelectedIndex = BigConfig_3200.ConfigList(5).IndataValue
            ComboBox8.SelectedIndex = BigConfig_3200.ConfigList(7).IndataValue
            ComboBox10.SelectedIndex = BigConfig_3200.ConfigList(9).IndataValue
            ComboBox12.SelectedIndex = BigConfig_3200.ConfigList(11).IndataValue
            ComboBox14.SelectedIndex = BigConfig_3200.ConfigList(13).IndataValue
            ComboBox16.SelectedIndex = BigConfig_3200.ConfigList(15).IndataValue
            ComboBox18.SelectedIndex = BigConfig_3200.ConfigList(17).IndataValue
            ComboBox20.SelectedIndex = BigConfig_3200.ConfigList(19).IndataValue
            ComboBox22.SelectedIndex = BigConfig_3200.ConfigList(21).IndataValue
            ComboBox24.SelectedIndex = BigConfig_3200.ConfigList(23).IndataValue
            ComboBox26.SelectedIndex = BigConfig_3200.ConfigList(25).IndataValue
        Catch ex As Exception
            ' Errors are only reported, and WriteValue then writes nothing back until a ReadValue
            ' succeeds, so boxes left with a stale or no selection never reach ConfigList.
            ReadValueFailed = True
            ' The message only reports the failure; the form stays open and keeps whatever
            ' selections were applied before the exception.
            MsgBox(Me.Text & " - ReadValue() Error!", vbOKOnly + vbInformation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Writes back in the same index layout as ReadValue. After a failed ReadValue nothing is
    ''' written.
    ''' </summary>
    Private Sub WriteValue()
        ' The gate covers every caller: EnabledChanged, VisibleChanged and FormClosed.
        If ReadValueFailed Then Exit Sub
        Try
            ' SelectedIndex is -1 when a box has no selection, so -1 is what gets stored in that
            ' case.
            BigConfig_3200.ConfigList(0).IndataValue = ComboBox1.SelectedIndex
            BigConfig_3200.ConfigList(2).IndataValue = ComboBox3.SelectedIndex
            BigConfig_3200.ConfigList(4).IndataValue = ComboBox5.SelectedIndex
            BigConfig_3200.ConfigList(6).IndataValue = ComboBox7.SelectedIndex
            BigConfig_3200.ConfigList(8).IndataValue = ComboBox9.SelectedIndex
            BigConfig_3200.ConfigList(10).IndataValue = ComboBox11.SelectedIndex
            BigConfig_3200.ConfigList(12).IndataValue = ComboBox13.SelectedIndex
            BigConfig_3200.ConfigList(14).IndataValue = ComboBox15.SelectedIndex
            BigConfig_3200.ConfigList(16).IndataValue = ComboBox17.SelectedIndex
            BigConfig_3200.ConfigList(18).IndataValue = ComboBox19.SelectedIndex
            BigConfig_3200.ConfigList(20).IndataValue = ComboBox21.SelectedIndex
            BigConfig_3200.ConfigList(22).IndataValue = ComboBox23.SelectedIndex
            BigConfig_3200.ConfigList(24).IndataValue = ComboBox25.SelectedIndex

            ' The odd ConfigList indexes take the even-numbered boxes, matching the pairing used
            ' in ReadValue.
            BigConfig_3200.ConfigList(1).IndataValue = ComboBox2.SelectedIndex
            BigConfig_3200.ConfigList(1).IndataValue = ComboBox2.SelectedIndex
            BigConfig_3200.ConfigList(3).IndataValue = ComboBox4.SelectedIndex
            BigConfig_3200.ConfigList(5).IndataValue = ComboBox6.SelectedIndex
            BigConfig_3200.ConfigList(7).IndataValue = ComboBox8.SelectedIndex
            BigConfig_3200.ConfigList(9).IndataValue = ComboBox10.SelectedIndex
            BigConfig_3200.ConfigList(11).IndataValue = ComboBox12.SelectedIndex
            BigConfig_3200.ConfigList(13).IndataValue = ComboBox14.SelectedIndex
            BigConfig_3200.ConfigList(15).IndataValue = ComboBox16.SelectedIndex
            BigConfig_3200.ConfigList(17).IndataValue = ComboBox18.SelectedIndex
            BigConfig_3200.ConfigList(19).IndataValue = ComboBox20.SelectedIndex
            BigConfig_3200.ConfigList(21).IndataValue = ComboBox22.SelectedIndex
            BigConfig_3200.ConfigList(23).IndataValue = ComboBox24.SelectedIndex
            BigConfig_3200.ConfigList(25).IndataValue = ComboBox26.SelectedIndex
        Catch ex As Exception
            ' Entries are written in order, so any assigned before the exception keep their new
            ' values and the rest keep their old ones.
            MsgBox(Me.Text & " - WriteValue() Error!", vbOKOnly + vbInformation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Only the change to visible triggers a read or write; hiding the form does nothing here.
    ''' </summary>
    Private Sub Frm_Output_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            ' ReadValueFlag chooses the direction: True reloads the boxes from ConfigList, and
            ' False pushes the current selections into it.
            If ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox20.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox18.SelectedIndexChanged, ComboBox16.SelectedIndexChanged, ComboBox14.SelectedIndexChanged, ComboBox12.SelectedIndexChanged, ComboBox10.SelectedIndexChanged, ComboBox26.SelectedIndexChanged, ComboBox24.SelectedIndexChanged, ComboBox22.SelectedIndexChanged
        Dim ctrl As ComboBox = sender
    End Sub

End Class
