' Edits twelve entries of the shared Define_861.BigConfig_3200.ConfigList table for one pair of
' outputs. The form's Tag string picks the pair: "1-2", "3-4" or "5-6". On Load, initUI fills the
' twelve combo boxes, then ReadValue copies table values into their SelectedIndex, and WriteValue
' copies the selections back. The EnabledChanged and VisibleChanged handlers run one direction or
' the other depending on the external ReadValueFlag, while FormClosed always attempts a write. The
' ReadValueFailed field links read and write: a failed read blocks every write until a later read
' succeeds.
Imports NorleNix.Common

Public Class Frm_Out_Relay_Com
    ''' <summary>
    ''' Set only when ReadValue throws, and cleared at the start of each ReadValue. While it is
    ''' True, WriteValue returns at once, so boxes that were only partly loaded from the table
    ''' cannot overwrite it.
    ''' </summary>
    Private ReadValueFailed As Boolean = False
#Region "Private Methods"
    Private Sub Frm_Out_Relay_Com_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' ReadValueFlag is not declared in this class. True reloads the boxes from the table, and
        ' False pushes the current selections into it. Unlike the VisibleChanged handler, this
        ' runs on both enabling and disabling.
        If (ReadValueFlag = True) Then
            Call ReadValue()
        Else
            Call WriteValue()
        End If
    End Sub

    ''' <summary>
    ''' Closing saves whatever ReadValueFlag holds, unless the last ReadValue failed.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs WriteValue whatever ReadValueFlag holds, so only ReadValueFailed can stop the save.
        ' With a Tag outside the three cases, nothing is written.
        Call WriteValue()
    End Sub
    Private Sub Frm_Out_Relay_Com_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' initUI must come first. ReadValue sets SelectedIndex, which needs the items in place;
        ' with empty boxes any stored value above -1 is out of range and ends in the catch.
        Call initUI()
        Call ReadValue()
    End Sub
    Private Sub initUI()
        ' Clearing first leaves each box holding exactly the items AddComboItem adds, even if
        ' items were placed there at design time.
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

        ' Odd-numbered boxes get the Output_ lists and even-numbered boxes the OutputAv_ lists.
        ' ReadValue and WriteValue keep the same split: odd boxes map to odd table indices and
        ' even boxes to even ones.
        Call NorleNix.SharedFun.AddComboItem(ComboBox1, ParaSet_861.Output_C, ParaSet_861.Output_TW, ParaSet_861.Output_E)
        Call NorleNix.SharedFun.AddComboItem(ComboBox3, ParaSet_861.Output_C, ParaSet_861.Output_TW, ParaSet_861.Output_E)
        Call NorleNix.SharedFun.AddComboItem(ComboBox5, ParaSet_861.Output_C, ParaSet_861.Output_TW, ParaSet_861.Output_E)
        Call NorleNix.SharedFun.AddComboItem(ComboBox7, ParaSet_861.Output_C, ParaSet_861.Output_TW, ParaSet_861.Output_E)
        Call NorleNix.SharedFun.AddComboItem(ComboBox9, ParaSet_861.Output_C, ParaSet_861.Output_TW, ParaSet_861.Output_E)
        Call NorleNix.SharedFun.AddComboItem(ComboBox11, ParaSet_861.Output_C, ParaSet_861.Output_TW, ParaSet_861.Output_E)

        Call NorleNix.SharedFun.AddComboItem(ComboBox2, ParaSet_861.OutputAv_C, ParaSet_861.OutputAv_TW, ParaSet_861.OutputAv_E)
        Call NorleNix.SharedFun.AddComboItem(ComboBox4, ParaSet_861.OutputAv_C, ParaSet_861.OutputAv_TW, ParaSet_861.OutputAv_E)
        Call NorleNix.SharedFun.AddComboItem(ComboBox6, ParaSet_861.OutputAv_C, ParaSet_861.OutputAv_TW, ParaSet_861.OutputAv_E)
        Call NorleNix.SharedFun.AddComboItem(ComboBox8, ParaSet_861.OutputAv_C, ParaSet_861.OutputAv_TW, ParaSet_861.OutputAv_E)
        Call NorleNix.SharedFun.AddComboItem(ComboBox10, ParaSet_861.OutputAv_C, ParaSet_861.OutputAv_TW, ParaSet_861.OutputAv_E)
        Call NorleNix.SharedFun.AddComboItem(ComboBox12, ParaSet_861.OutputAv_C, ParaSet_861.OutputAv_TW, ParaSet_861.OutputAv_E)

        ' Only the GroupBox3 caption is localized here. Any language other than the two Chinese
        ' variants falls through to the English caption.
        If NorleNix.Common.Language = NorleNix.Common._Language.简体中文 Then
            Me.GroupBox3.Text = "自定义组合输出配置内容"
        ElseIf NorleNix.Common.Language = NorleNix.Common._Language.繁体中文 Then
            Me.GroupBox3.Text = "自定義組合輸出配置內容"
        Else
            Me.GroupBox3.Text = "Custom Combined Outputs"
        End If
    End Sub

    Private Sub ReadValue()
        ' Reset first so that a successful read re-enables writing after an earlier failure.
        ReadValueFailed = False
        Try
            ' A Tag of Nothing, or any string other than the three cases, matches no case and
            ' leaves labels and selections unchanged without raising an error.
            Dim strtag As String = CType(Me.Tag, String)
            Select Case strtag
                Case "1-2"
                    ' The integer is converted implicitly to the text "1". The two labels show
                    ' which output pair the form is editing.
                    Me.Label1.Text = 1
                    Me.Label2.Text = 2
                    ' Each pair owns a block of twelve consecutive entries starting at 26, 38 or
                    ' 50. Box 2k-1 reads entry base+2k-1 and box 2k reads entry base+2k-2. For
                    ' example, in "1-2" ComboBox1 (k=1) reads 27 and ComboBox2 reads 26.
                    Me.ComboBox1.SelectedIndex = Define_861.BigConfig_3200.ConfigList(27).IndataValue
                    Me.ComboBox3.SelectedIndex = Define_861.BigConfig_3200.ConfigList(29).IndataValue
                    Me.ComboBox5.SelectedIndex = Define_861.BigConfig_3200.ConfigList(31).IndataValue
                    Me.ComboBox7.SelectedIndex = Define_861.BigConfig_3200.ConfigList(33).IndataValue
                    Me.ComboBox9.SelectedIndex = Define_861.BigConfig_3200.ConfigList(35).IndataValue
                    Me.ComboBox11.SelectedIndex = Define_861.BigConfig_3200.ConfigList(37).IndataValue
                    Me.ComboBox2.SelectedIndex = Define_861.BigConfig_3200.ConfigList(26).IndataValue
                    Me.ComboBox4.SelectedIndex = Define_861.BigConfig_3200.ConfigList(28).IndataValue
                    Me.ComboBox6.SelectedIndex = Define_861.BigConfig_3200.ConfigList(30).IndataValue
                    Me.ComboBox8.SelectedIndex = Define_861.BigConfig_3200.ConfigList(32).IndataValue
                    Me.ComboBox10.SelectedIndex = Define_861.BigConfig_3200.ConfigList(34).IndataValue
                    Me.ComboBox12.SelectedIndex = Define_861.BigConfig_3200.ConfigList(36).IndataValue
                Case "3-4"
                    Me.Label1.Text = 3
                    Me.Label2.Text = 4
                    ' Same layout with base 38. For example, ComboBox5 (k=3) reads 38+5=43 and
                    ' ComboBox6 reads 38+4=42.
                    Me.ComboBox1.SelectedIndex = Define_861.BigConfig_3200.ConfigList(39).IndataValue
                    Me.ComboBox3.SelectedIndex = Define_861.BigConfig_3200.ConfigList(41).IndataValue
                    Me.ComboBox5.SelectedIndex = Define_861.BigConfig_3200.ConfigList(43).IndataValue
                    Me.ComboBox7.SelectedIndex = Define_861.BigConfig_3200.ConfigList(45).IndataValue
                    Me.ComboBox9.SelectedIndex = Define_861.BigConfig_3200.ConfigList(47).IndataValue
                    Me.ComboBox11.SelectedIndex = Define_861.BigConfig_3200.ConfigList(49).IndataValue
                    Me.ComboBox2.SelectedIndex = Define_861.BigConfig_3200.ConfigList(38).IndataValue
                    Me.ComboBox4.SelectedIndex = Define_861.BigConfig_3200.ConfigList(40).IndataValue
                    Me.ComboBox6.SelectedIndex = Define_861.BigConfig_3200.ConfigList(42).IndataValue
                    Me.ComboBox8.SelectedIndex = Define_861.BigConfig_3200.ConfigList(44).IndataValue
                    Me.ComboBox10.SelectedIndex = Define_861.BigConfig_3200.ConfigList(46).IndataValue
                    Me.ComboBox12.SelectedIndex = Define_861.BigConfig_3200.ConfigList(48).IndataValue
                Case "5-6"
                    Me.Label1.Text = 5
                    Me.Label2.Text = 6
                    ' Same layout with base 50, covering entries 50 to 61.
                    Me.ComboBox1.SelectedIndex = Define_861.BigConfig_3200.ConfigList(51).IndataValue
                    Me.ComboBox3.SelectedIndex = Define_861.BigConfig_3200.ConfigList(53).IndataValue
                    Me.ComboBox5.SelectedIndex = Define_861.BigConfig_3200.ConfigList(55).IndataValue
                    Me.ComboBox7.SelectedIndex = Define_861.BigConfig_3200.ConfigList(57).IndataValue
                    Me.ComboBox9.SelectedIndex = Define_861.BigConfig_3200.ConfigList(59).IndataValue
                    Me.ComboBox11.SelectedIndex = Define_861.BigConfig_3200.ConfigList(61).IndataValue
                    Me.ComboBox2.SelectedIndex = Define_861.BigConfig_3200.ConfigList(50).IndataValue
                    Me.ComboBox4.SelectedIndex = Define_861.BigConfig_3200.ConfigList(52).IndataValue
                    Me.ComboBox6.SelectedIndex = Define_861.BigConfig_3200.ConfigList(54).IndataValue
                    Me.ComboBox8.SelectedIndex = Define_861.BigConfig_3200.ConfigList(56).IndataValue
                    Me.ComboBox10.SelectedIndex = Define_861.BigConfig_3200.ConfigList(58).IndataValue
                    Me.ComboBox12.SelectedIndex = Define_861.BigConfig_3200.ConfigList(60).IndataValue
            End Select
        Catch ex As Exception
            ' Boxes assigned before the failing line keep their new selections, and later boxes
            ' keep their old ones; this mixed state is why writing is then blocked. SelectedIndex
            ' throws when a stored value is below -1 or not less than the box's item count.
            ReadValueFailed = True
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Private Sub WriteValue()
        If ReadValueFailed Then Exit Sub
        Try
            ' Uses the same Tag cases and index mapping as ReadValue. A change to an index in one
            ' method must be mirrored in the other, or values will be read from one entry and
            ' saved to another.
            Dim strtag As String = CType(Me.Tag, String)
            Select Case strtag
                Case "1-2"
                    ' After a failed ReadValue nothing is written (see ReadValueFailed), so boxes
                    ' left with a stale or no selection never reach the table.
                    Define_861.BigConfig_3200.ConfigList(27).IndataValue = Me.ComboBox1.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(29).IndataValue = Me.ComboBox3.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(31).IndataValue = Me.ComboBox5.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(33).IndataValue = Me.ComboBox7.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(35).IndataValue = Me.ComboBox9.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(37).IndataValue = Me.ComboBox11.SelectedIndex
                    ' A box with no selection has SelectedIndex -1, and that -1 is stored in the
                    ' entry as is.
                    Define_861.BigConfig_3200.ConfigList(26).IndataValue = Me.ComboBox2.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(28).IndataValue = Me.ComboBox4.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(30).IndataValue = Me.ComboBox6.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(32).IndataValue = Me.ComboBox8.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(34).IndataValue = Me.ComboBox10.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(36).IndataValue = Me.ComboBox12.SelectedIndex
                Case "3-4"
                    ' Pair 3-4 writes entries 38 to 49, matching the read mapping with base 38.
                    Define_861.BigConfig_3200.ConfigList(39).IndataValue = Me.ComboBox1.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(41).IndataValue = Me.ComboBox3.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(43).IndataValue = Me.ComboBox5.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(45).IndataValue = Me.ComboBox7.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(47).IndataValue = Me.ComboBox9.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(49).IndataValue = Me.ComboBox11.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(38).IndataValue = Me.ComboBox2.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(40).IndataValue = Me.ComboBox4.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(42).IndataValue = Me.ComboBox6.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(44).IndataValue = Me.ComboBox8.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(46).IndataValue = Me.ComboBox10.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(48).IndataValue = Me.ComboBox12.SelectedIndex
                Case "5-6"
                    ' Pair 5-6 writes entries 50 to 61, matching the read mapping with base 50.
                    Define_861.BigConfig_3200.ConfigList(51).IndataValue = Me.ComboBox1.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(53).IndataValue = Me.ComboBox3.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(55).IndataValue = Me.ComboBox5.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(57).IndataValue = Me.ComboBox7.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(59).IndataValue = Me.ComboBox9.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(61).IndataValue = Me.ComboBox11.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(50).IndataValue = Me.ComboBox2.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(52).IndataValue = Me.ComboBox4.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(54).IndataValue = Me.ComboBox6.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(56).IndataValue = Me.ComboBox8.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(58).IndataValue = Me.ComboBox10.SelectedIndex
                    Define_861.BigConfig_3200.ConfigList(60).IndataValue = Me.ComboBox12.SelectedIndex
            End Select
        Catch ex As Exception
            ' Entries written before the failure keep their new values. Unlike ReadValue, a
            ' failure here sets no flag, so later writes are still attempted.
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Private Sub GroupBox6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    Private Sub Frm_Out_Relay_Com_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Acts only when the form becomes visible. Hiding it neither reads nor writes.
        If (Me.Visible = True) Then
            If (ReadValueFlag = True) Then
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox11.SelectedIndexChanged
        Dim currComboBox As ComboBox = CType(sender, ComboBox)
    End Sub
#End Region

End Class
