' Edits six custom combined-output entries for one pair of outputs, chosen by the form's Tag
' ("1-2", "3-4" or "5-6"), by mapping twelve combo box selections to twelve consecutive slots of
' the shared IndataConfig array. On load, and whenever the form becomes visible while
' ReadValueFlag is set, initUI rebuilds the item lists for the controller model and language, then
' ReadValue copies the stored indices into the selections. initUI has to run first because a
' selection can only point at items that already exist. On closing, and when the form becomes
' visible with ReadValueFlag clear, WriteValue copies the selections back into IndataConfig.
Imports NorleNix.Common

Public Class Frm_Out_Relay_Com
    Private Sub Frm_Out_Relay_Com_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

    End Sub
    ''' <summary>
    ''' Saving on close means edits reach IndataConfig even if the form is never shown again.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub
    ''' <summary>
    ''' Lists are filled before values are read. With empty lists, any stored index other than -1
    ''' would fail and end in ReadValue's error message.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        initUI()
        ReadValue()
    End Sub

#Region "---Function---"
    ''' <summary>
    ''' Any ContrConfigName other than the four names tested falls through to the 833 lists, so an
    ''' unknown model still gets a full set of choices.
    ''' </summary>
    Private Sub initUI()
        Dim Output_XXX_C, Output_XXX_E, output_XXX_TW As String()
        If ContrConfigName = "HAT821" Then
            Output_XXX_C = Output_821_C
            output_XXX_TW = Output_821_TW
            Output_XXX_E = Output_821_E
        ElseIf ContrConfigName = "HAT821S" Then
            Output_XXX_C = Output_821Sync_C
            output_XXX_TW = Output_821Sync_TW
            Output_XXX_E = Output_821Sync_E
        ElseIf ContrConfigName = "HAT832" Then
            Output_XXX_C = Output_832_C
            output_XXX_TW = Output_832_TW
            Output_XXX_E = Output_832_E
        ElseIf ContrConfigName = "HAT833S" Then
            Output_XXX_C = Output_833S_C
            output_XXX_TW = Output_833S_TW
            Output_XXX_E = Output_833S_E
        Else
            Output_XXX_C = Output_833_C
            output_XXX_TW = Output_833_TW
            Output_XXX_E = Output_833_E
        End If


        ' Clearing first keeps repeated calls from VisibleChanged from appending a second copy of
        ' every item.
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
        ' Only the two Chinese language values are tested; every other language gets the English
        ' caption and lists.
        If Language = _Language.简体中文 Then
            Me.GroupBox3.Text = "自定义组合输出配置内容"
            ' Odd-numbered boxes take the model-specific output list chosen above.
            ComboBox1.Items.AddRange(Output_XXX_C)
            ComboBox3.Items.AddRange(Output_XXX_C)
            ComboBox5.Items.AddRange(Output_XXX_C)
            ComboBox7.Items.AddRange(Output_XXX_C)
            ComboBox9.Items.AddRange(Output_XXX_C)
            ComboBox11.Items.AddRange(Output_XXX_C)

            ' Even-numbered boxes take the OutputAndAV list, which is the same for every
            ' controller model.
            ComboBox2.Items.AddRange(OutputAndAV_C)
            ComboBox4.Items.AddRange(OutputAndAV_C)
            ComboBox6.Items.AddRange(OutputAndAV_C)
            ComboBox8.Items.AddRange(OutputAndAV_C)
            ComboBox10.Items.AddRange(OutputAndAV_C)
            ComboBox12.Items.AddRange(OutputAndAV_C)

        ElseIf Language = _Language.繁体中文 Then
            Me.GroupBox3.Text = "自定義組合輸出配置內容"
            ComboBox1.Items.AddRange(output_XXX_TW)
            ComboBox3.Items.AddRange(output_XXX_TW)
            ComboBox5.Items.AddRange(output_XXX_TW)
            ComboBox7.Items.AddRange(output_XXX_TW)
            ComboBox9.Items.AddRange(output_XXX_TW)
            ComboBox11.Items.AddRange(output_XXX_TW)

            ComboBox2.Items.AddRange(OutputAndAV_TW)
            ComboBox4.Items.AddRange(OutputAndAV_TW)
            ComboBox6.Items.AddRange(OutputAndAV_TW)
            ComboBox8.Items.AddRange(OutputAndAV_TW)
            ComboBox10.Items.AddRange(OutputAndAV_TW)
            ComboBox12.Items.AddRange(OutputAndAV_TW)
        Else
            Me.GroupBox3.Text = "Custom Combined Outputs"
            ComboBox1.Items.AddRange(Output_XXX_E)
            ComboBox3.Items.AddRange(Output_XXX_E)
            ComboBox5.Items.AddRange(Output_XXX_E)
            ComboBox7.Items.AddRange(Output_XXX_E)
            ComboBox9.Items.AddRange(Output_XXX_E)
            ComboBox11.Items.AddRange(Output_XXX_E)

            ComboBox2.Items.AddRange(OutputAndAV_E)
            ComboBox4.Items.AddRange(OutputAndAV_E)
            ComboBox6.Items.AddRange(OutputAndAV_E)
            ComboBox8.Items.AddRange(OutputAndAV_E)
            ComboBox10.Items.AddRange(OutputAndAV_E)
            ComboBox12.Items.AddRange(OutputAndAV_E)
        End If
    End Sub
    ''' <summary>
    ''' Each tag owns a block of twelve slots starting at 190, 202 or 214. Entry n (1 to 6) puts
    ''' ComboBox(2n) at base+2(n-1) and ComboBox(2n-1) one slot higher. For example, with tag "3-4"
    ''' and n = 2, ComboBox4 reads 204 and ComboBox3 reads 205. WriteValue uses the same layout, so
    ''' the two must be changed together.
    ''' </summary>
    Private Sub ReadValue()
        Try
            Dim _tag As String = CType(Me.Tag, String)
            ' A Tag matching none of the cases changes neither the labels nor the selections. The
            ' same Tag in WriteValue writes nothing.
            Select Case _tag
                Case "1-2"
                    ' The labels show the two output numbers of the pair being edited.
                    Label1.Text = CType(1, String)
                    Label2.Text = CType(2, String)
                    ' The stored number is used directly as the list position. A value at or past
                    ' the list's item count throws, and the rest of this case is skipped. The
                    ' boxes already set keep their new selection, and the remaining boxes keep
                    ' their old one.
                    ComboBox1.SelectedIndex = CType(IndataConfig(191), Integer)
                    ComboBox3.SelectedIndex = CType(IndataConfig(193), Integer)
                    ComboBox5.SelectedIndex = CType(IndataConfig(195), Integer)
                    ComboBox7.SelectedIndex = CType(IndataConfig(197), Integer)
                    ComboBox9.SelectedIndex = CType(IndataConfig(199), Integer)
                    ComboBox11.SelectedIndex = CType(IndataConfig(201), Integer)

                    ComboBox2.SelectedIndex = CType(IndataConfig(190), Integer)
                    ComboBox4.SelectedIndex = CType(IndataConfig(192), Integer)
                    ComboBox6.SelectedIndex = CType(IndataConfig(194), Integer)
                    ComboBox8.SelectedIndex = CType(IndataConfig(196), Integer)
                    ComboBox10.SelectedIndex = CType(IndataConfig(198), Integer)
                    ComboBox12.SelectedIndex = CType(IndataConfig(200), Integer)
                Case "3-4"
                    Label1.Text = CType(3, String)
                    Label2.Text = CType(4, String)
                    ComboBox1.SelectedIndex = CType(IndataConfig(203), Integer)
                    ComboBox3.SelectedIndex = CType(IndataConfig(205), Integer)
                    ComboBox5.SelectedIndex = CType(IndataConfig(207), Integer)
                    ComboBox7.SelectedIndex = CType(IndataConfig(209), Integer)
                    ComboBox9.SelectedIndex = CType(IndataConfig(211), Integer)
                    ComboBox11.SelectedIndex = CType(IndataConfig(213), Integer)

                    ComboBox2.SelectedIndex = CType(IndataConfig(202), Integer)
                    ComboBox4.SelectedIndex = CType(IndataConfig(204), Integer)
                    ComboBox6.SelectedIndex = CType(IndataConfig(206), Integer)
                    ComboBox8.SelectedIndex = CType(IndataConfig(208), Integer)
                    ComboBox10.SelectedIndex = CType(IndataConfig(210), Integer)
                    ComboBox12.SelectedIndex = CType(IndataConfig(212), Integer)
                Case "5-6"
                    Label1.Text = CType(5, String)
                    Label2.Text = CType(6, String)
                    ComboBox1.SelectedIndex = CType(IndataConfig(215), Integer)
                    ComboBox3.SelectedIndex = CType(IndataConfig(217), Integer)
                    ComboBox5.SelectedIndex = CType(IndataConfig(219), Integer)
                    ComboBox7.SelectedIndex = CType(IndataConfig(221), Integer)
                    ComboBox9.SelectedIndex = CType(IndataConfig(223), Integer)
                    ComboBox11.SelectedIndex = CType(IndataConfig(225), Integer)

                    ComboBox2.SelectedIndex = CType(IndataConfig(214), Integer)
                    ComboBox4.SelectedIndex = CType(IndataConfig(216), Integer)
                    ComboBox6.SelectedIndex = CType(IndataConfig(218), Integer)
                    ComboBox8.SelectedIndex = CType(IndataConfig(220), Integer)
                    ComboBox10.SelectedIndex = CType(IndataConfig(222), Integer)
                    ComboBox12.SelectedIndex = CType(IndataConfig(224), Integer)
            End Select
        Catch ex As Exception
            ' Any failure is only reported in a message box and is not rethrown, so the form stays
            ' open with whatever was loaded before the failure.
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Writing mirrors ReadValue's slot layout, and each slot holds a UInt16 list position. With
    ''' nothing selected, SelectedIndex is -1, which UInt16 cannot hold. Under Visual Basic's
    ''' default overflow checking, that conversion throws, so slots earlier in the case are already
    ''' updated and the later ones keep their old values.
    ''' </summary>
    Private Sub WriteValue()
        Try
            Dim _tag As String = CType(Me.Tag, String)
            Select Case _tag
                Case "1-2"
                    ' The slot receives the position in the list, not the item text, so the stored
                    ' meaning depends on the list order set in initUI.
                    IndataConfig(191) = CType(ComboBox1.SelectedIndex, UInt16)
                    IndataConfig(193) = CType(ComboBox3.SelectedIndex, UInt16)
                    IndataConfig(195) = CType(ComboBox5.SelectedIndex, UInt16)
                    IndataConfig(197) = CType(ComboBox7.SelectedIndex, UInt16)
                    IndataConfig(199) = CType(ComboBox9.SelectedIndex, UInt16)
                    IndataConfig(201) = CType(ComboBox11.SelectedIndex, UInt16)

                    IndataConfig(190) = CType(ComboBox2.SelectedIndex, UInt16)
                    IndataConfig(192) = CType(ComboBox4.SelectedIndex, UInt16)
                    IndataConfig(194) = CType(ComboBox6.SelectedIndex, UInt16)
                    IndataConfig(196) = CType(ComboBox8.SelectedIndex, UInt16)
                    IndataConfig(198) = CType(ComboBox10.SelectedIndex, UInt16)
                    IndataConfig(200) = CType(ComboBox12.SelectedIndex, UInt16)
                Case "3-4"
                    IndataConfig(203) = CType(ComboBox1.SelectedIndex, UInt16)
                    IndataConfig(205) = CType(ComboBox3.SelectedIndex, UInt16)
                    IndataConfig(207) = CType(ComboBox5.SelectedIndex, UInt16)
                    IndataConfig(209) = CType(ComboBox7.SelectedIndex, UInt16)
                    IndataConfig(211) = CType(ComboBox9.SelectedIndex, UInt16)
                    IndataConfig(213) = CType(ComboBox11.SelectedIndex, UInt16)

                    IndataConfig(202) = CType(ComboBox2.SelectedIndex, UInt16)
                    IndataConfig(204) = CType(ComboBox4.SelectedIndex, UInt16)
                    IndataConfig(206) = CType(ComboBox6.SelectedIndex, UInt16)
                    IndataConfig(208) = CType(ComboBox8.SelectedIndex, UInt16)
                    IndataConfig(210) = CType(ComboBox10.SelectedIndex, UInt16)
                    IndataConfig(212) = CType(ComboBox12.SelectedIndex, UInt16)
                Case "5-6"
                    IndataConfig(215) = CType(ComboBox1.SelectedIndex, UInt16)
                    IndataConfig(217) = CType(ComboBox3.SelectedIndex, UInt16)
                    IndataConfig(219) = CType(ComboBox5.SelectedIndex, UInt16)
                    IndataConfig(221) = CType(ComboBox7.SelectedIndex, UInt16)
                    IndataConfig(223) = CType(ComboBox9.SelectedIndex, UInt16)
                    IndataConfig(225) = CType(ComboBox11.SelectedIndex, UInt16)

                    IndataConfig(214) = CType(ComboBox2.SelectedIndex, UInt16)
                    IndataConfig(216) = CType(ComboBox4.SelectedIndex, UInt16)
                    IndataConfig(218) = CType(ComboBox6.SelectedIndex, UInt16)
                    IndataConfig(220) = CType(ComboBox8.SelectedIndex, UInt16)
                    IndataConfig(222) = CType(ComboBox10.SelectedIndex, UInt16)
                    IndataConfig(224) = CType(ComboBox12.SelectedIndex, UInt16)
            End Select
        Catch ex As Exception
            ' As in ReadValue, the error is shown and swallowed, and the form closes or stays
            ' visible as usual.
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
#End Region

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    ''' <summary>
    ''' Only a change to visible does anything; hiding the form neither reads nor writes.
    ''' ReadValueFlag decides the direction. When set, the lists are rebuilt and reloaded so a
    ''' changed model or language takes effect. When clear, the current selections are saved
    ''' instead.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If (Me.Visible) Then
            ' Rebuilding the lists clears every selection, so this branch relies on ReadValue to
            ' restore them from IndataConfig.
            If ReadValueFlag Then
                initUI()
                ReadValue()
            Else
                ' The lists are not rebuilt here, so the saved positions refer to the lists built
                ' the last time initUI ran.
                WriteValue()
            End If
        End If
    End Sub
End Class
