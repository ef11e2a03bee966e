' Edits twelve entries of the shared BigConfig_3200.ConfigList table for one pair of outputs,
' chosen by the form's Tag ("1-2", "3-4" or "5-6"), through twelve combo boxes. On load the boxes
' are filled and then loaded from the table. After that, EnabledChanged and VisibleChanged either
' reload the boxes or store them back, as Common.ReadValueFlag decides, and closing always stores
' them. Each pair owns twelve consecutive entries starting at 24, 36 or 48, with odd-numbered
' boxes on odd entries and even-numbered boxes on even entries. A failed read sets
' ReadValueFailed, which blocks every write until a later read succeeds.
Imports NorleNix

Public Class Frm_Out_Relay_Com
    ''' <summary>
    ''' Cleared at the start of each ReadValue and set when loading throws. WriteValue returns at
    ''' once while it is True, so boxes left half-loaded are never copied into the table.
    ''' </summary>
    Private ReadValueFailed As Boolean = False

    ''' <summary>
    ''' Runs on both enabling and disabling, since Enabled itself is not checked. The global flag
    ''' alone decides whether the boxes are reloaded from the table or saved to it.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If Common.ReadValueFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If

    End Sub

    Private Sub Frm_Out_Relay_Com_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing saves whatever ReadValueFlag says, unless the last ReadValue failed.
        WriteValue()
    End Sub

    Private Sub Frm_Out_Relay_Com_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Items must exist before ReadValue sets SelectedIndex. With empty lists, any index from 0
        ' up would throw and mark the read as failed.
        initUI()
        ReadValue()
    End Sub

    ''' <summary>
    ''' Clears before adding, so a second call does not duplicate items. Odd-numbered boxes take the
    ''' Output lists and even-numbered boxes the OutputAv lists. ReadValue and WriteValue depend on
    ''' this split, because each row pairs one box of each kind on neighbouring table entries.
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

        SharedFun.AddComboItem(ComboBox1, ParaSet_828.Output_C, ParaSet_828.Output_TW, ParaSet_828.Output_E)
        SharedFun.AddComboItem(ComboBox3, ParaSet_828.Output_C, ParaSet_828.Output_TW, ParaSet_828.Output_E)
        SharedFun.AddComboItem(ComboBox5, ParaSet_828.Output_C, ParaSet_828.Output_TW, ParaSet_828.Output_E)
        SharedFun.AddComboItem(ComboBox7, ParaSet_828.Output_C, ParaSet_828.Output_TW, ParaSet_828.Output_E)
        SharedFun.AddComboItem(ComboBox9, ParaSet_828.Output_C, ParaSet_828.Output_TW, ParaSet_828.Output_E)
        SharedFun.AddComboItem(ComboBox11, ParaSet_828.Output_C, ParaSet_828.Output_TW, ParaSet_828.Output_E)

        SharedFun.AddComboItem(ComboBox2, ParaSet_828.OutputAv_C, ParaSet_828.OutputAv_TW, ParaSet_828.OutputAv_E)
        SharedFun.AddComboItem(ComboBox4, ParaSet_828.OutputAv_C, ParaSet_828.OutputAv_TW, ParaSet_828.OutputAv_E)
        SharedFun.AddComboItem(ComboBox6, ParaSet_828.OutputAv_C, ParaSet_828.OutputAv_TW, ParaSet_828.OutputAv_E)
        SharedFun.AddComboItem(ComboBox8, ParaSet_828.OutputAv_C, ParaSet_828.OutputAv_TW, ParaSet_828.OutputAv_E)
        SharedFun.AddComboItem(ComboBox10, ParaSet_828.OutputAv_C, ParaSet_828.OutputAv_TW, ParaSet_828.OutputAv_E)
        SharedFun.AddComboItem(ComboBox12, ParaSet_828.OutputAv_C, ParaSet_828.OutputAv_TW, ParaSet_828.OutputAv_E)

        ' Only the group caption is localized here; any Language value other than the two Chinese
        ' ones falls through to the English text.
        If Language = _Language.简体中文 Then
            GroupBox3.Text = "自定义组合输出配置内容"
        ElseIf Language = _Language.繁体中文 Then
            GroupBox3.Text = "自定義組合輸出配置內容"
        Else
            GroupBox3.Text = "Custom Combined Outputs"
        End If

    End Sub


    ''' <summary>
    ''' Copies the tagged pair's twelve table entries into the boxes' SelectedIndex and shows the
    ''' pair's two numbers in the labels. A tag other than the three listed matches no case, so
    ''' nothing changes. If an entry is out of range for its box, the ComboBox throws. Boxes set
    ''' before that point keep their new values, the rest keep their old ones, and ReadValueFailed
    ''' then stops later writes.
    ''' </summary>
    Private Sub ReadValue()
        ReadValueFailed = False
        Try

            Dim tagStr As String = Me.Tag
            Select Case tagStr
                Case "1-2"
                    ' The integers are converted to text by assignment, so the labels show the two
                    ' output numbers of the pair.
                    Label1.Text = 1
                    Label2.Text = 2
                    ' Row layout: for base B (24, 36 or 48) and row k from 0 to 5, box 2k+1 uses
                    ' entry B+2k+1 and box 2k+2 uses entry B+2k. For example, with tag "3-4"
                    ' ComboBox7 is row 3, so its entry is 36+6+1 = 43, which matches the next
                    ' case.
                    ComboBox1.SelectedIndex = BigConfig_3200.ConfigList(25).IndataValue
                    ComboBox3.SelectedIndex = BigConfig_3200.ConfigList(27).IndataValue
                    ComboBox5.SelectedIndex = BigConfig_3200.ConfigList(29).IndataValue
                    ComboBox7.SelectedIndex = BigConfig_3200.ConfigList(31).IndataValue
                    ComboBox9.SelectedIndex = BigConfig_3200.ConfigList(33).IndataValue
                    ComboBox11.SelectedIndex = BigConfig_3200.ConfigList(35).IndataValue

                    ComboBox2.SelectedIndex = BigConfig_3200.ConfigList(24).IndataValue
                    ComboBox4.SelectedIndex = BigConfig_3200.ConfigList(26).IndataValue
                    ComboBox6.SelectedIndex = BigConfig_3200.ConfigList(28).IndataValue
                    ComboBox8.SelectedIndex = BigConfig_3200.ConfigList(30).IndataValue
                    ComboBox10.SelectedIndex = BigConfig_3200.ConfigList(32).IndataValue
                    ComboBox12.SelectedIndex = BigConfig_3200.ConfigList(34).IndataValue

                Case "3-4"
                    Label1.Text = 3
                    Label2.Text = 4
                    ComboBox1.SelectedIndex = BigConfig_3200.ConfigList(37).IndataValue
                    ComboBox3.SelectedIndex = BigConfig_3200.ConfigList(39).IndataValue
                    ComboBox5.SelectedIndex = BigConfig_3200.ConfigList(41).IndataValue
                    ComboBox7.SelectedIndex = BigConfig_3200.ConfigList(43).IndataValue
                    ComboBox9.SelectedIndex = BigConfig_3200.ConfigList(45).IndataValue
                    ComboBox11.SelectedIndex = BigConfig_3200.ConfigList(47).IndataValue

                    ComboBox2.SelectedIndex = BigConfig_3200.ConfigList(36).IndataValue
                    ComboBox4.SelectedIndex = BigConfig_3200.ConfigList(38).IndataValue
                    ComboBox6.SelectedIndex = BigConfig_3200.ConfigList(40).IndataValue
                    ComboBox8.SelectedIndex = BigConfig_3200.ConfigList(42).IndataValue
                    ComboBox10.SelectedIndex = BigConfig_3200.ConfigList(44).IndataValue
                    ComboBox12.SelectedIndex = BigConfig_3200.ConfigList(46).IndataValue

                Case "5-6"
                    Label1.Text = 5
                    Label2.Text = 6
                    ComboBox1.SelectedIndex = BigConfig_3200.ConfigList(49).IndataValue
                    ComboBox3.SelectedIndex = BigConfig_3200.ConfigList(51).IndataValue
                    ComboBox5.SelectedIndex = BigConfig_3200.ConfigList(53).IndataValue
                    ComboBox7.SelectedIndex = BigConfig_3200.ConfigList(55).IndataValue
                    ComboBox9.SelectedIndex = BigConfig_3200.ConfigList(57).IndataValue
                    ComboBox11.SelectedIndex = BigConfig_3200.ConfigList(59).IndataValue

                    ComboBox2.SelectedIndex = BigConfig_3200.ConfigList(48).IndataValue
                    ComboBox4.SelectedIndex = BigConfig_3200.ConfigList(50).IndataValue
                    ComboBox6.SelectedIndex = BigConfig_3200.ConfigList(52).IndataValue
                    ComboBox8.SelectedIndex = BigConfig_3200.ConfigList(54).IndataValue
                    ComboBox10.SelectedIndex = BigConfig_3200.ConfigList(56).IndataValue
                    ComboBox12.SelectedIndex = BigConfig_3200.ConfigList(58).IndataValue

            End Select
        Catch ex As Exception
            ' The message names the form by its caption only; the exception text is not shown.
            ReadValueFailed = True
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    ''' <summary>
    ''' Reverse of ReadValue using the same index map, so the two must be changed together. A box
    ''' with no selection writes -1 into its entry. An unrecognized tag writes nothing.
    ''' </summary>
    Private Sub WriteValue()
        If ReadValueFailed Then Exit Sub
        Try

            Dim tagStr As String = Me.Tag
            Select Case tagStr
                Case "1-2"
                    ' After a failed ReadValue nothing is written (see ReadValueFailed), so boxes
                    ' left with a stale or no selection never reach the table.
                    BigConfig_3200.ConfigList(25).IndataValue = ComboBox1.SelectedIndex
                    BigConfig_3200.ConfigList(27).IndataValue = ComboBox3.SelectedIndex
                    BigConfig_3200.ConfigList(29).IndataValue = ComboBox5.SelectedIndex
                    BigConfig_3200.ConfigList(31).IndataValue = ComboBox7.SelectedIndex
                    BigConfig_3200.ConfigList(33).IndataValue = ComboBox9.SelectedIndex
                    BigConfig_3200.ConfigList(35).IndataValue = ComboBox11.SelectedIndex

                    BigConfig_3200.ConfigList(24).IndataValue = ComboBox2.SelectedIndex
                    BigConfig_3200.ConfigList(26).IndataValue = ComboBox4.SelectedIndex
                    BigConfig_3200.ConfigList(28).IndataValue = ComboBox6.SelectedIndex
                    BigConfig_3200.ConfigList(30).IndataValue = ComboBox8.SelectedIndex
                    BigConfig_3200.ConfigList(32).IndataValue = ComboBox10.SelectedIndex
                    BigConfig_3200.ConfigList(34).IndataValue = ComboBox12.SelectedIndex

                Case "3-4"
                    BigConfig_3200.ConfigList(37).IndataValue = ComboBox1.SelectedIndex
                    BigConfig_3200.ConfigList(39).IndataValue = ComboBox3.SelectedIndex
                    BigConfig_3200.ConfigList(41).IndataValue = ComboBox5.SelectedIndex
                    BigConfig_3200.ConfigList(43).IndataValue = ComboBox7.SelectedIndex
                    BigConfig_3200.ConfigList(45).IndataValue = ComboBox9.SelectedIndex
                    BigConfig_3200.ConfigList(47).IndataValue = ComboBox11.SelectedIndex


                    BigConfig_3200.ConfigList(36).IndataValue = ComboBox2.SelectedIndex
                    BigConfig_3200.ConfigList(38).IndataValue = ComboBox4.SelectedIndex
                    BigConfig_3200.ConfigList(40).IndataValue = ComboBox6.SelectedIndex
                    BigConfig_3200.ConfigList(42).IndataValue = ComboBox8.SelectedIndex
                    BigConfig_3200.ConfigList(44).IndataValue = ComboBox10.SelectedIndex
                    BigConfig_3200.ConfigList(46).IndataValue = ComboBox12.SelectedIndex

                Case "5-6"
                    BigConfig_3200.ConfigList(49).IndataValue = ComboBox1.SelectedIndex
                    BigConfig_3200.ConfigList(51).IndataValue = ComboBox3.SelectedIndex
                    BigConfig_3200.ConfigList(53).IndataValue = ComboBox5.SelectedIndex
                    BigConfig_3200.ConfigList(55).IndataValue = ComboBox7.SelectedIndex
                    BigConfig_3200.ConfigList(57).IndataValue = ComboBox9.SelectedIndex
                    BigConfig_3200.ConfigList(59).IndataValue = ComboBox11.SelectedIndex

                    BigConfig_3200.ConfigList(48).IndataValue = ComboBox2.SelectedIndex
                    BigConfig_3200.ConfigList(50).IndataValue = ComboBox4.SelectedIndex
                    BigConfig_3200.ConfigList(52).IndataValue = ComboBox6.SelectedIndex
                    BigConfig_3200.ConfigList(54).IndataValue = ComboBox8.SelectedIndex
                    BigConfig_3200.ConfigList(56).IndataValue = ComboBox10.SelectedIndex
                    BigConfig_3200.ConfigList(58).IndataValue = ComboBox12.SelectedIndex
            End Select
        Catch ex As Exception
            ' A write error does not set ReadValueFailed, so later triggers try to write again.
            ' Entries before the failing one are already stored.
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    ''' <summary>
    ''' Acts only when the form becomes visible. Hiding it neither reads nor writes, so changes made
    ''' while it is shown are stored only at the next write trigger, such as closing.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible = True Then
            If Common.ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Handles the six Output boxes despite its name. It only casts the sender and stores nothing,
    ''' so selections reach the table only through WriteValue.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox11.SelectedIndexChanged
        Dim cmb As ComboBox = sender



    End Sub

End Class
