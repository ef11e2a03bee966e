' Edits one pair of custom combined outputs, picked by the form's Tag ("1-2", "3-4" or "5-6"),
' through twelve combo boxes tied to entries 26 to 61 of BigConfig_3200.ConfigList. initUI fills
' the boxes with option lists. ReadValue copies stored indices into each SelectedIndex, and
' WriteValue copies the selections back. Load runs initUI then ReadValue. Later enable and show
' events read or write depending on Common.ReadValueFlag, and closing writes. ReadValueFailed
' links the two: a failed read blocks every write until a later read succeeds.
Imports NorleNix

Public Class Frm_Out_Relay_Com
    ''' <summary>
    ''' Cleared at the start of each ReadValue and set when it throws. While it is set, WriteValue
    ''' returns at once, so boxes that loaded only part of their values can't be copied into the
    ''' table.
    ''' </summary>
    Private ReadValueFailed As Boolean = False

    Private Sub Frm_Out_Relay_Com_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' This fires on both enabling and disabling. Common.ReadValueFlag alone decides the
        ' direction: refresh the boxes from the table, or the table from the boxes.
        If Common.ReadValueFlag = True Then
            Call ReadValue()
        Else
            Call WriteValue()
        End If
    End Sub

    ''' <summary>
    ''' Closing the form stores the current selections into the configuration list, unless the
    ''' last ReadValue failed.
    ''' </summary>
    Private Sub Frm_Out_Relay_Com_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call WriteValue()
    End Sub

    Private Sub Frm_Out_Relay_Com_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' initUI must run first. ReadValue assigns SelectedIndex, which needs the items to be
        ' present already; otherwise the assignment throws and ReadValueFailed is set.
        Call initUI()

        Call ReadValue()
    End Sub

    '=======================================================================
    '@FunctionName	:initUI
    '@Description    :初始化C/TW/E类或/与
    '@version        :v1.0.0
    '@Date           :2011-08-03
    '@Lanuage       :visual Basic 2008
    '=======================================================================
    Private Sub initUI()
        '--C/TW/E--
        ComboBox1.Items.Clear()
        ' All twelve boxes are emptied before anything is added, so calling initUI again doesn't
        ' append a second copy of each list.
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
        '--组合输出SW1到SW6：C/TW/E--
        Call SharedFun.AddComboItem(ComboBox1, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        Call SharedFun.AddComboItem(ComboBox3, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        Call SharedFun.AddComboItem(ComboBox5, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        Call SharedFun.AddComboItem(ComboBox7, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        Call SharedFun.AddComboItem(ComboBox9, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        Call SharedFun.AddComboItem(ComboBox11, ParaSet_860.Output_C, ParaSet_860.Output_TW, ParaSet_860.Output_E)
        Call SharedFun.AddComboItem(ComboBox2, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        Call SharedFun.AddComboItem(ComboBox4, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        Call SharedFun.AddComboItem(ComboBox6, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        Call SharedFun.AddComboItem(ComboBox8, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        Call SharedFun.AddComboItem(ComboBox10, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)
        Call SharedFun.AddComboItem(ComboBox12, ParaSet_860.OutputAv_C, ParaSet_860.OutputAv_TW, ParaSet_860.OutputAv_E)


        ' Any language value other than the simplified-Chinese and English ones falls through to
        ' the traditional-Chinese title.
        If Common.Language = Common._Language.简体中文 Then
            Me.GroupBox3.Text = "自定义组合输出配置内容"
        ElseIf Common.Language = Common._Language.英文 Then
            Me.GroupBox3.Text = "Custom Combined Outputs"
        Else
            Me.GroupBox3.Text = "自定義組合輸出配置內容"
        End If
    End Sub

    '=======================================================================
    '@FunctionName	:ReadValue
    '@Description    :读显示各控件值
    '@version        :v1.0.0
    '@Date           :2008-11-17
    '@Lanuage       :visual Basic 2008
    '=======================================================================
    Private Sub ReadValue()
        ' Reset first so that a good read after an earlier failure allows WriteValue to run again.
        ReadValueFailed = False
        Dim txt As String
        Try
            ' Tag is converted to a string. A Tag that matches none of the three cases selects no
            ' branch, so the boxes and labels keep what they had and no error is raised.
            txt = Me.Tag
            Select Case txt
                Case "1-2"
                    ' The labels show the two output numbers of the pair. The integers become
                    ' label text through implicit conversion.
                    Label1.Text = 1
                    Label2.Text = 2
                    ' Each pair owns twelve consecutive entries starting at base = 26 + 12 × (k −
                    ' 1), where k is 1, 2 or 3 for the pair. Odd box n reads entry base + n, and
                    ' even box n reads base + n − 2. For "1-2" the base is 26: ComboBox1 gets
                    ' entry 27, ComboBox2 gets 26 and ComboBox12 gets 36.
                    ComboBox1.SelectedIndex = BigConfig_3200.ConfigList(27).IndataValue
                    ComboBox3.SelectedIndex = BigConfig_3200.ConfigList(29).IndataValue
                    ComboBox5.SelectedIndex = BigConfig_3200.ConfigList(31).IndataValue
                    ComboBox7.SelectedIndex = BigConfig_3200.ConfigList(33).IndataValue
                    ComboBox9.SelectedIndex = BigConfig_3200.ConfigList(35).IndataValue
                    ComboBox11.SelectedIndex = BigConfig_3200.ConfigList(37).IndataValue

                    ComboBox2.SelectedIndex = BigConfig_3200.ConfigList(26).IndataValue
                    ComboBox4.SelectedIndex = BigConfig_3200.ConfigList(28).IndataValue
                    ComboBox6.SelectedIndex = BigConfig_3200.ConfigList(30).IndataValue
                    ComboBox8.SelectedIndex = BigConfig_3200.ConfigList(32).IndataValue
                    ComboBox10.SelectedIndex = BigConfig_3200.ConfigList(34).IndataValue
                    ComboBox12.SelectedIndex = BigConfig_3200.ConfigList(36).IndataValue
                Case "3-4"
                    Label1.Text = 3
                    Label2.Text = 4
                    ' Same layout with base 38: ComboBox1 gets 39, ComboBox2 gets 38, ComboBox11
                    ' gets 49 and ComboBox12 gets 48.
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
                Case "5-6"
                    Label1.Text = 5
                    Label2.Text = 6
                    ' Base 50, so this pair ends at entry 61 for ComboBox11 and entry 60 for
                    ' ComboBox12.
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
            ' A stored value outside the range of a box's items makes its SelectedIndex assignment
            ' throw. Boxes assigned before that point already show their new values, while later
            ' ones keep their old ones. This mix is why writes are blocked until a clean read.
            ReadValueFailed = True
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    '=======================================================================
    '@FunctionName	:WriteValue
    '@Description    :更新各控件新值到配置数组
    '@version        :v1.0.0
    '@Date           :2008-11-17
    '@Lanuage       :visual Basic 2008
    '=======================================================================
    Private Sub WriteValue()
        ' This guard covers the enable and show handlers as well as closing, so a failed read
        ' keeps all three paths from writing.
        If ReadValueFailed Then Exit Sub
        Dim txt As String
        Try
            txt = Me.Tag
            Select Case txt
                Case "1-2"
                    ' These indices must stay the mirror of ReadValue. After a failed ReadValue
                    ' nothing is written (see ReadValueFailed), so boxes left with a stale or no
                    ' selection never reach the table.
                    BigConfig_3200.ConfigList(27).IndataValue = ComboBox1.SelectedIndex
                    BigConfig_3200.ConfigList(29).IndataValue = ComboBox3.SelectedIndex
                    BigConfig_3200.ConfigList(31).IndataValue = ComboBox5.SelectedIndex
                    BigConfig_3200.ConfigList(33).IndataValue = ComboBox7.SelectedIndex
                    BigConfig_3200.ConfigList(35).IndataValue = ComboBox9.SelectedIndex
                    BigConfig_3200.ConfigList(37).IndataValue = ComboBox11.SelectedIndex

                    ' SelectedIndex is stored unchanged, so each entry holds a position in its
                    ' box's item list rather than the item text. A change to the order of the
                    ' lists built in initUI changes what every stored value means.
                    BigConfig_3200.ConfigList(26).IndataValue = ComboBox2.SelectedIndex
                    BigConfig_3200.ConfigList(28).IndataValue = ComboBox4.SelectedIndex
                    BigConfig_3200.ConfigList(30).IndataValue = ComboBox6.SelectedIndex
                    BigConfig_3200.ConfigList(32).IndataValue = ComboBox8.SelectedIndex
                    BigConfig_3200.ConfigList(34).IndataValue = ComboBox10.SelectedIndex
                    BigConfig_3200.ConfigList(36).IndataValue = ComboBox12.SelectedIndex
                Case "3-4"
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
            ' Unlike ReadValue, a failed write leaves ReadValueFailed untouched. Entries written
            ' before the exception keep their new values, and the next WriteValue tries all of
            ' them again.
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    Private Sub Frm_Out_Relay_Com_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Only becoming visible triggers a read or write; hiding does nothing here. The
        ' EnabledChanged handler, by contrast, acts in both directions.
        If Me.Visible = True Then
            If Common.ReadValueFlag = True Then
                ' ReadValueFlag is checked at the moment the form becomes visible, so the caller
                ' has to set it before showing the form.
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox11.SelectedIndexChanged
        Dim cb As ComboBox = sender

    End Sub

End Class
