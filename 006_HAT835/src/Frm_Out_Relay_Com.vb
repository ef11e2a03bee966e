' Binds twelve combo boxes, in six pairs, to a block of twelve entries in the shared
' Define_835.BigConfig_3200.ConfigList, chosen by the form's Tag ("1-2", "3-4" or "5-6"). On Load,
' initUI fills the item lists and ReadValue then copies each stored IndataValue into a box's
' SelectedIndex. WriteValue copies the selected positions back into the same entries. The
' EnabledChanged and VisibleChanged handlers use Common.ReadValueFlag to choose between reading
' and writing, and closing the form always writes. The ReadValueFailed field is shared by
' ReadValue and WriteValue, so a failed read blocks every later write.
Imports System
Imports System.Windows.Forms
Imports NorleNix


Public Class Frm_Out_Relay_Com
    ''' <summary>
    ''' Set to True only by ReadValue's Catch and reset to False at the start of each ReadValue
    ''' call. While it is True, the enable, visibility and close handlers all reach WriteValue and
    ''' return without writing anything.
    ''' </summary>
    Private ReadValueFailed As Boolean = False
    ''' <summary>
    ''' This runs on both enabling and disabling, with no check of the new state, so each transition
    ''' does a full read or a full write depending on Common.ReadValueFlag.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        If (Common.ReadValueFlag) Then ReadValue() Else WriteValue()
    End Sub

    ''' <summary>
    ''' Unlike the enable and visibility handlers, this write ignores Common.ReadValueFlag.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the form saves the current selections back to the shared list, unless the last
        ' ReadValue failed.
        Call WriteValue()
    End Sub

    ''' <summary>
    ''' Order matters here: the item lists must exist before ReadValue sets SelectedIndex. Setting
    ''' SelectedIndex on an empty combo box to anything but -1 throws, which would land in
    ''' ReadValue's Catch and block writes.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call initUI()
        Call ReadValue()
    End Sub

    Private Sub initUI()

        ' Clearing first means repeated calls rebuild the lists instead of appending duplicate
        ' items.
        Me.ComboBox1.Items.Clear()
        Me.ComboBox2.Items.Clear()

        Me.ComboBox3.Items.Clear()
        Me.ComboBox4.Items.Clear()

        Me.ComboBox5.Items.Clear()
        Me.ComboBox6.Items.Clear()

        Me.ComboBox7.Items.Clear()
        Me.ComboBox8.Items.Clear()

        Me.ComboBox9.Items.Clear()
        Me.ComboBox10.Items.Clear()

        Me.ComboBox11.Items.Clear()
        Me.ComboBox12.Items.Clear()


        ' The odd-numbered boxes get the Output_ item set and the even-numbered boxes get the
        ' OutputAv_ set. ReadValue and WriteValue store item positions, so reordering either set
        ' changes what every stored value means.
        SharedFun.AddComboItem(Me.ComboBox1, ParaSet_835.Output_C, ParaSet_835.Output_TW, ParaSet_835.Output_E)
        SharedFun.AddComboItem(Me.ComboBox3, ParaSet_835.Output_C, ParaSet_835.Output_TW, ParaSet_835.Output_E)
        SharedFun.AddComboItem(Me.ComboBox5, ParaSet_835.Output_C, ParaSet_835.Output_TW, ParaSet_835.Output_E)
        SharedFun.AddComboItem(Me.ComboBox7, ParaSet_835.Output_C, ParaSet_835.Output_TW, ParaSet_835.Output_E)
        SharedFun.AddComboItem(Me.ComboBox9, ParaSet_835.Output_C, ParaSet_835.Output_TW, ParaSet_835.Output_E)
        SharedFun.AddComboItem(Me.ComboBox11, ParaSet_835.Output_C, ParaSet_835.Output_TW, ParaSet_835.Output_E)

        SharedFun.AddComboItem(Me.ComboBox2, ParaSet_835.OutputAv_C, ParaSet_835.OutputAv_TW, ParaSet_835.OutputAv_E)
        SharedFun.AddComboItem(Me.ComboBox4, ParaSet_835.OutputAv_C, ParaSet_835.OutputAv_TW, ParaSet_835.OutputAv_E)
        SharedFun.AddComboItem(Me.ComboBox6, ParaSet_835.OutputAv_C, ParaSet_835.OutputAv_TW, ParaSet_835.OutputAv_E)
        SharedFun.AddComboItem(Me.ComboBox8, ParaSet_835.OutputAv_C, ParaSet_835.OutputAv_TW, ParaSet_835.OutputAv_E)
        SharedFun.AddComboItem(Me.ComboBox10, ParaSet_835.OutputAv_C, ParaSet_835.OutputAv_TW, ParaSet_835.OutputAv_E)
        SharedFun.AddComboItem(Me.ComboBox12, ParaSet_835.OutputAv_C, ParaSet_835.OutputAv_TW, ParaSet_835.OutputAv_E)

        ' Any language value other than the two matched here gets the English caption.
        If Common.Language = Common._Language.简体中文 Then
            Me.GroupBox3.Text = "自定义组合输出配置内容"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.GroupBox3.Text = "自定義組合輸出配置內容"
        Else
            Me.GroupBox3.Text = "Custom Combined Outputs"
        End If
    End Sub

    ''' <summary>
    ''' The Tag selects a base index: 24 for "1-2", 36 for "3-4" and 48 for "5-6". For pair k (1 to
    ''' 6), the odd box 2k-1 uses base+2(k-1)+1 and the even box 2k uses base+2(k-1). For example,
    ''' with Tag "3-4", ComboBox5 is k=3 and reads entry 36+4+1=41.
    ''' </summary>
    Private Sub ReadValue()
        ' Cleared first, so a successful read re-enables writing after an earlier failure.
        ReadValueFailed = False
        Try
            Dim tag As String
            ' A Tag that matches none of the three cases, including no Tag at all, selects no
            ' Case. In that case nothing is loaded, no error is raised and the labels keep their
            ' previous text.
            tag = Me.Tag

            Select Case tag
                Case "1-2"
                    ' The integer literals become the label text "1" and "2". The labels are set
                    ' only here, during a read, so after an unmatched Tag they can show stale
                    ' numbers.
                    Me.Label1.Text = 1
                    Me.Label2.Text = 2

                    ' SelectedIndex accepts -1, which clears the selection, or a value from 0 up
                    ' to the item count minus one. Any other stored value throws and jumps to the
                    ' Catch, leaving the boxes above already set and the ones below unchanged.
                    Me.ComboBox1.SelectedIndex = Define_835.BigConfig_3200.ConfigList(25).IndataValue
                    Me.ComboBox3.SelectedIndex = Define_835.BigConfig_3200.ConfigList(27).IndataValue
                    Me.ComboBox5.SelectedIndex = Define_835.BigConfig_3200.ConfigList(29).IndataValue
                    Me.ComboBox7.SelectedIndex = Define_835.BigConfig_3200.ConfigList(31).IndataValue
                    Me.ComboBox9.SelectedIndex = Define_835.BigConfig_3200.ConfigList(33).IndataValue
                    Me.ComboBox11.SelectedIndex = Define_835.BigConfig_3200.ConfigList(35).IndataValue

                    Me.ComboBox2.SelectedIndex = Define_835.BigConfig_3200.ConfigList(24).IndataValue
                    Me.ComboBox4.SelectedIndex = Define_835.BigConfig_3200.ConfigList(26).IndataValue
                    Me.ComboBox6.SelectedIndex = Define_835.BigConfig_3200.ConfigList(28).IndataValue
                    Me.ComboBox8.SelectedIndex = Define_835.BigConfig_3200.ConfigList(30).IndataValue
                    Me.ComboBox10.SelectedIndex = Define_835.BigConfig_3200.ConfigList(32).IndataValue
                    Me.ComboBox12.SelectedIndex = Define_835.BigConfig_3200.ConfigList(34).IndataValue

                ' Same layout as "1-2", shifted up by 12 entries.
                Case "3-4"
                    Me.Label1.Text = 3
                    Me.Label2.Text = 4

                    Me.ComboBox1.SelectedIndex = Define_835.BigConfig_3200.ConfigList(37).IndataValue
                    Me.ComboBox3.SelectedIndex = Define_835.BigConfig_3200.ConfigList(39).IndataValue
                    Me.ComboBox5.SelectedIndex = Define_835.BigConfig_3200.ConfigList(41).IndataValue
                    Me.ComboBox7.SelectedIndex = Define_835.BigConfig_3200.ConfigList(43).IndataValue
                    Me.ComboBox9.SelectedIndex = Define_835.BigConfig_3200.ConfigList(45).IndataValue
                    Me.ComboBox11.SelectedIndex = Define_835.BigConfig_3200.ConfigList(47).IndataValue

                    Me.ComboBox2.SelectedIndex = Define_835.BigConfig_3200.ConfigList(36).IndataValue
                    Me.ComboBox4.SelectedIndex = Define_835.BigConfig_3200.ConfigList(38).IndataValue
                    Me.ComboBox6.SelectedIndex = Define_835.BigConfig_3200.ConfigList(40).IndataValue
                    Me.ComboBox8.SelectedIndex = Define_835.BigConfig_3200.ConfigList(42).IndataValue
                    Me.ComboBox10.SelectedIndex = Define_835.BigConfig_3200.ConfigList(44).IndataValue
                    Me.ComboBox12.SelectedIndex = Define_835.BigConfig_3200.ConfigList(46).IndataValue


                ' Same layout again, shifted up by 24 entries from "1-2".
                Case "5-6"
                    Me.Label1.Text = 5
                    Me.Label2.Text = 6

                    Me.ComboBox1.SelectedIndex = Define_835.BigConfig_3200.ConfigList(49).IndataValue
                    Me.ComboBox3.SelectedIndex = Define_835.BigConfig_3200.ConfigList(51).IndataValue
                    Me.ComboBox5.SelectedIndex = Define_835.BigConfig_3200.ConfigList(53).IndataValue
                    Me.ComboBox7.SelectedIndex = Define_835.BigConfig_3200.ConfigList(55).IndataValue
                    Me.ComboBox9.SelectedIndex = Define_835.BigConfig_3200.ConfigList(57).IndataValue
                    Me.ComboBox11.SelectedIndex = Define_835.BigConfig_3200.ConfigList(59).IndataValue

                    Me.ComboBox2.SelectedIndex = Define_835.BigConfig_3200.ConfigList(48).IndataValue
                    Me.ComboBox4.SelectedIndex = Define_835.BigConfig_3200.ConfigList(50).IndataValue
                    Me.ComboBox6.SelectedIndex = Define_835.BigConfig_3200.ConfigList(52).IndataValue
                    Me.ComboBox8.SelectedIndex = Define_835.BigConfig_3200.ConfigList(54).IndataValue
                    Me.ComboBox10.SelectedIndex = Define_835.BigConfig_3200.ConfigList(56).IndataValue
                    Me.ComboBox12.SelectedIndex = Define_835.BigConfig_3200.ConfigList(58).IndataValue

            End Select

        Catch ex As Exception
            ' Any failure is reported in a message box, and WriteValue is skipped until a ReadValue
            ' succeeds. Nothing is rolled back, and no value is retried.
            ReadValueFailed = True
            ' The message is built from the form's own Text, so it names the form that failed.
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    ''' <summary>
    ''' The Tag-to-index mapping here must mirror ReadValue entry for entry. If an index changes in
    ''' one method but not the other, values are read from one entry and saved to another.
    ''' </summary>
    Private Sub WriteValue()
        ' This guard skips the Try block, so no write and no message happen while a read failure
        ' stands.
        If ReadValueFailed Then Exit Sub
        Try
            Dim tag As String
            tag = Me.Tag
            Select Case tag
                Case "1-2"
                    ' The item position is stored, not its text. After a failed ReadValue nothing is
                    ' written (see ReadValueFailed), so boxes left with a stale or no selection
                    ' never reach the table.
                    Define_835.BigConfig_3200.ConfigList(25).IndataValue = Me.ComboBox1.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(27).IndataValue = Me.ComboBox3.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(29).IndataValue = Me.ComboBox5.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(31).IndataValue = Me.ComboBox7.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(33).IndataValue = Me.ComboBox9.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(35).IndataValue = Me.ComboBox11.SelectedIndex

                    ' Even-numbered boxes write to the even entries of the block, 24 to 34,
                    ' matching ReadValue.
                    Define_835.BigConfig_3200.ConfigList(24).IndataValue = Me.ComboBox2.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(26).IndataValue = Me.ComboBox4.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(28).IndataValue = Me.ComboBox6.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(30).IndataValue = Me.ComboBox8.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(32).IndataValue = Me.ComboBox10.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(34).IndataValue = Me.ComboBox12.SelectedIndex


                ' Entries 36 to 47, matching ReadValue's "3-4" case.
                Case "3-4"
                    Define_835.BigConfig_3200.ConfigList(37).IndataValue = Me.ComboBox1.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(39).IndataValue = Me.ComboBox3.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(41).IndataValue = Me.ComboBox5.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(43).IndataValue = Me.ComboBox7.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(45).IndataValue = Me.ComboBox9.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(47).IndataValue = Me.ComboBox11.SelectedIndex

                    Define_835.BigConfig_3200.ConfigList(36).IndataValue = Me.ComboBox2.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(38).IndataValue = Me.ComboBox4.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(40).IndataValue = Me.ComboBox6.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(42).IndataValue = Me.ComboBox8.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(44).IndataValue = Me.ComboBox10.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(46).IndataValue = Me.ComboBox12.SelectedIndex

                ' Entries 48 to 59, matching ReadValue's "5-6" case.
                Case "5-6"
                    Define_835.BigConfig_3200.ConfigList(49).IndataValue = Me.ComboBox1.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(51).IndataValue = Me.ComboBox3.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(53).IndataValue = Me.ComboBox5.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(55).IndataValue = Me.ComboBox7.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(57).IndataValue = Me.ComboBox9.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(59).IndataValue = Me.ComboBox11.SelectedIndex

                    Define_835.BigConfig_3200.ConfigList(48).IndataValue = Me.ComboBox2.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(50).IndataValue = Me.ComboBox4.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(52).IndataValue = Me.ComboBox6.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(54).IndataValue = Me.ComboBox8.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(56).IndataValue = Me.ComboBox10.SelectedIndex
                    Define_835.BigConfig_3200.ConfigList(58).IndataValue = Me.ComboBox12.SelectedIndex
            End Select

        Catch ex As Exception
            ' A write failure does not set ReadValueFailed, and entries assigned before the
            ' exception stay written.
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    ''' <summary>
    ''' Only becoming visible acts; hiding does nothing. Selections changed before a hide are saved
    ''' only by a later show while Common.ReadValueFlag is False, by an EnabledChanged, or by
    ''' closing the form.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            If Common.ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox1.SelectedIndexChanged
        Dim cb As ComboBox = CType(sender, ComboBox)

    End Sub

End Class
