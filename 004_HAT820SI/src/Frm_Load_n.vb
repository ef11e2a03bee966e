' Edits one page of six load switches in the shared table BigConfig_4021; each switch has an S1
' and an S2 group, an S1 and an S2 priority, and a text description. The form's Tag becomes MyTag,
' which selects the page and offsets every entry by 120 * MyTag. Load fills the lists and captions
' through Linguister, and then ReadValue copies the table into the controls. WriteValue copies the
' controls back on close and, depending on Common.ReadValueFlag, when the form is re-enabled or
' shown. Empty descriptions show a grey localized prompt, and the text-box handlers keep that
' prompt from being stored or checked as real text.
Option Explicit On
Imports NorleNix
Imports NorleNix.Common

Public Class Frm_Load_n
    ''' <summary>
    ''' Page number. GroupBox0 has titles only for 0 to 3, and the switch captions run from
    ''' MyTag*6+1 to MyTag*6+6.
    ''' </summary>
    Private MyTag As Integer = 0  '每个窗体中限定的TAG值
    Private InitName As String
    ''' <summary>
    ''' ReadValueFlag sets the direction: True reloads the controls from BigConfig_4021, False
    ''' commits the controls into it.
    ''' </summary>
    Private Sub Frm_Load_n_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Whichever direction runs, the other is not touched: a read discards control edits that
        ' were not written, and a write overwrites this page's table entries.
        If NorleNix.Common.ReadValueFlag = True Then ReadValue() Else WriteValue()
    End Sub

    Private Sub Frm_Load_n_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing always commits, whatever ReadValueFlag says.
        WriteValue()
    End Sub

    Private Sub Frm_Load_n_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MyTag has to be set before Linguister and ReadValue, which both use it. Linguister must
        ' run before ReadValue so the combo boxes already hold items when SelectedIndex is
        ' assigned.
        MyTag = Me.Tag
        Linguister()
        ReadValue()
    End Sub

    ''' <summary>
    ''' Switch k on this page (k = 1..6) uses entries 120*MyTag + 20(k-1) of BigConfig_4021 (4020 起):
    ''' +1 S1 group, +2 S1 priority, +3 S2 group, +4 S2 priority, +10 description. For example, page 2,
    ''' switch 3: base 280, S1 group at 281, description at 290.
    ''' </summary>
    Private Sub ReadValue()
        Try
            Dim addr As UInt16
            ' Description of switch 1 is 10 on page 0; the later boxes step by 20, up to 110 for
            ' switch 6.
            addr = 10 + MyTag * 120
            ' Config2Str is given the start entry and a count of 10, and its result is trimmed.
            ' Each Text assignment fires that box's TextChanged handler.
            TextBox1.Text = Config2Str(BigConfig_4021, addr, 10, False).Trim
            addr = 30 + MyTag * 120
            TextBox2.Text = Config2Str(BigConfig_4021, addr, 10, False).Trim
            addr = 50 + MyTag * 120
            TextBox3.Text = Config2Str(BigConfig_4021, addr, 10, False).Trim
            addr = 70 + MyTag * 120
            TextBox4.Text = Config2Str(BigConfig_4021, addr, 10, False).Trim
            addr = 90 + MyTag * 120
            TextBox5.Text = Config2Str(BigConfig_4021, addr, 10, False).Trim
            addr = 110 + MyTag * 120
            TextBox6.Text = Config2Str(BigConfig_4021, addr, 10, False).Trim
            ' An empty description is replaced by the current language's prompt in grey (124, 124,
            ' 124). WriteValue later recognises that prompt and stores an empty string instead.
            If Len(Trim(TextBox1.Text)) = 0 Then
                TextBox1.Text = Info(info_Text.输入描述)
                TextBox1.ForeColor = Color.FromArgb(124, 124, 124)
            Else
                TextBox1.ForeColor = Color.Black
            End If

            If Len(Trim(TextBox2.Text)) = 0 Then
                TextBox2.Text = Info(info_Text.输入描述)
                TextBox2.ForeColor = Color.FromArgb(124, 124, 124)
            Else
                TextBox2.ForeColor = Color.Black
            End If
            If Len(Trim(TextBox3.Text)) = 0 Then
                TextBox3.Text = Info(info_Text.输入描述)
                TextBox3.ForeColor = Color.FromArgb(124, 124, 124)
            Else
                TextBox3.ForeColor = Color.Black
            End If

            If Len(Trim(TextBox4.Text)) = 0 Then
                TextBox4.Text = Info(info_Text.输入描述)
                TextBox4.ForeColor = Color.FromArgb(124, 124, 124)
            Else
                TextBox4.ForeColor = Color.Black
            End If

            If Len(Trim(TextBox5.Text)) = 0 Then
                TextBox5.Text = Info(info_Text.输入描述)
                TextBox5.ForeColor = Color.FromArgb(124, 124, 124)
            Else
                TextBox5.ForeColor = Color.Black
            End If

            If Len(Trim(Me.TextBox6.Text)) = 0 Then
                Me.TextBox6.Text = Info(info_Text.输入描述)
                Me.TextBox6.ForeColor = Color.FromArgb(124, 124, 124)
            Else
                Me.TextBox6.ForeColor = Color.Black
            End If

            ' Group selections sit at +1 (S1) and +3 (S2) of each switch's base, so switch 2 on
            ' page 1 uses entries 141 and 143. A stored value outside the list makes SelectedIndex
            ' throw, and the catch then skips every later combo and all the priority boxes, which
            ' keep their previous values.
            Me.ComboBox1.SelectedIndex = CInt(BigConfig_4021.ConfigList(1 + 120 * (MyTag)).IndataValue)
            Me.ComboBox2.SelectedIndex = CInt(BigConfig_4021.ConfigList(3 + 120 * (MyTag)).IndataValue)
            Me.ComboBox3.SelectedIndex = CInt(BigConfig_4021.ConfigList(21 + 120 * (MyTag)).IndataValue)
            Me.ComboBox4.SelectedIndex = CInt(BigConfig_4021.ConfigList(23 + 120 * (MyTag)).IndataValue)
            Me.ComboBox5.SelectedIndex = CInt(BigConfig_4021.ConfigList(41 + 120 * (MyTag)).IndataValue)
            Me.ComboBox6.SelectedIndex = CInt(BigConfig_4021.ConfigList(43 + 120 * (MyTag)).IndataValue)
            Me.ComboBox7.SelectedIndex = CInt(BigConfig_4021.ConfigList(61 + 120 * (MyTag)).IndataValue)
            Me.ComboBox8.SelectedIndex = CInt(BigConfig_4021.ConfigList(63 + 120 * (MyTag)).IndataValue)
            Me.ComboBox9.SelectedIndex = CInt(BigConfig_4021.ConfigList(81 + 120 * (MyTag)).IndataValue)
            Me.ComboBox10.SelectedIndex = CInt(BigConfig_4021.ConfigList(83 + 120 * (MyTag)).IndataValue)
            Me.ComboBox11.SelectedIndex = CInt(BigConfig_4021.ConfigList(101 + 120 * (MyTag)).IndataValue)
            Me.ComboBox12.SelectedIndex = CInt(BigConfig_4021.ConfigList(103 + 120 * (MyTag)).IndataValue)
            ' Priorities sit at +2 and +4 and pair with the groups above: EditConfig_1 goes with
            ' ComboBox1 (S1), and EditConfig_2 goes with ComboBox2 (S2).
            EditConfig_1.CValue = BigConfig_4021.ConfigList(2 + 120 * (MyTag)).IndataValue
            EditConfig_2.CValue = BigConfig_4021.ConfigList(4 + 120 * (MyTag)).IndataValue
            EditConfig_3.CValue = BigConfig_4021.ConfigList(22 + 120 * (MyTag)).IndataValue
            EditConfig_4.CValue = BigConfig_4021.ConfigList(24 + 120 * (MyTag)).IndataValue
            EditConfig_5.CValue = BigConfig_4021.ConfigList(42 + 120 * (MyTag)).IndataValue
            EditConfig_6.CValue = BigConfig_4021.ConfigList(44 + 120 * (MyTag)).IndataValue
            EditConfig_7.CValue = BigConfig_4021.ConfigList(62 + 120 * (MyTag)).IndataValue
            EditConfig_8.CValue = BigConfig_4021.ConfigList(64 + 120 * (MyTag)).IndataValue
            EditConfig_9.CValue = BigConfig_4021.ConfigList(82 + 120 * (MyTag)).IndataValue
            EditConfig_10.CValue = BigConfig_4021.ConfigList(84 + 120 * (MyTag)).IndataValue
            EditConfig_11.CValue = BigConfig_4021.ConfigList(102 + 120 * (MyTag)).IndataValue
            EditConfig_12.CValue = BigConfig_4021.ConfigList(104 + 120 * (MyTag)).IndataValue
        Catch ex As Exception
            ' The message is the only report; controls loaded before the failure keep their new
            ' values.
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Writes descriptions first, then groups, then priorities, into the entries that ReadValue
    ''' reads. An exception stops the remaining writes, so entries after the failing one keep their
    ''' old values.
    ''' </summary>
    Private Sub WriteValue()
        Try
            Dim addr As UInt16
            ' The prompt is matched in all three languages, not only the current one, so a prompt
            ' left from another language setting is still stored as an empty description. Real
            ' text is passed to Str2Config untrimmed, with the start entry addr and a count of 10.
            If Trim(TextBox1.Text) = info_Text_C(info_Text.输入描述) Or Trim(TextBox1.Text) = info_Text_E(info_Text.输入描述) Or Trim(TextBox1.Text) = info_Text_TW(info_Text.输入描述) Then
                addr = 10 + MyTag * 120
                Str2Config("", BigConfig_4021, addr, 10)
            Else
                addr = 10 + MyTag * 120
                Str2Config(TextBox1.Text, BigConfig_4021, addr, 10)
            End If
            If Trim(TextBox2.Text) = info_Text_C(info_Text.输入描述) Or Trim(TextBox2.Text) = info_Text_E(info_Text.输入描述) Or Trim(TextBox2.Text) = info_Text_TW(info_Text.输入描述) Then
                addr = 30 + MyTag * 120
                Str2Config("", BigConfig_4021, addr, 10)
            Else
                addr = 30 + MyTag * 120
                Str2Config(TextBox2.Text, BigConfig_4021, addr, 10)
            End If

            If Trim(TextBox3.Text) = info_Text_C(info_Text.输入描述) Or Trim(TextBox3.Text) = info_Text_E(info_Text.输入描述) Or Trim(TextBox3.Text) = info_Text_TW(info_Text.输入描述) Then
                addr = 50 + MyTag * 120
                Str2Config("", BigConfig_4021, addr, 10)
            Else
                addr = 50 + MyTag * 120
                Str2Config(TextBox3.Text, BigConfig_4021, addr, 10)
            End If

            If Trim(TextBox4.Text) = info_Text_C(info_Text.输入描述) Or Trim(TextBox4.Text) = info_Text_E(info_Text.输入描述) Or Trim(TextBox4.Text) = info_Text_TW(info_Text.输入描述) Then
                addr = 70 + MyTag * 120
                Str2Config("", BigConfig_4021, addr, 10)
            Else
                addr = 70 + MyTag * 120
                Str2Config(TextBox4.Text, BigConfig_4021, addr, 10)
            End If

            If Trim(TextBox5.Text) = info_Text_C(info_Text.输入描述) Or Trim(TextBox5.Text) = info_Text_E(info_Text.输入描述) Or Trim(TextBox5.Text) = info_Text_TW(info_Text.输入描述) Then
                addr = 90 + MyTag * 120
                Str2Config("", BigConfig_4021, addr, 10)
            Else
                addr = 90 + MyTag * 120
                Str2Config(TextBox5.Text, BigConfig_4021, addr, 10)
            End If

            If Trim(TextBox6.Text) = info_Text_C(info_Text.输入描述) Or Trim(TextBox6.Text) = info_Text_E(info_Text.输入描述) Or Trim(TextBox6.Text) = info_Text_TW(info_Text.输入描述) Then
                addr = 110 + MyTag * 120
                Str2Config("", BigConfig_4021, addr, 10)
            Else
                addr = 110 + MyTag * 120
                Str2Config(TextBox6.Text, BigConfig_4021, addr, 10)
            End If

            ' CUShort throws when a box has no selection (-1), which ends the write at that entry.
            BigConfig_4021.ConfigList(1 + 120 * (MyTag)).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_4021.ConfigList(3 + 120 * (MyTag)).IndataValue = CUShort(ComboBox2.SelectedIndex)
            BigConfig_4021.ConfigList(21 + 120 * (MyTag)).IndataValue = CUShort(ComboBox3.SelectedIndex)
            BigConfig_4021.ConfigList(23 + 120 * (MyTag)).IndataValue = CUShort(ComboBox4.SelectedIndex)
            BigConfig_4021.ConfigList(41 + 120 * (MyTag)).IndataValue = CUShort(ComboBox5.SelectedIndex)
            BigConfig_4021.ConfigList(43 + 120 * (MyTag)).IndataValue = CUShort(ComboBox6.SelectedIndex)
            BigConfig_4021.ConfigList(61 + 120 * (MyTag)).IndataValue = CUShort(ComboBox7.SelectedIndex)
            BigConfig_4021.ConfigList(63 + 120 * (MyTag)).IndataValue = CUShort(ComboBox8.SelectedIndex)
            BigConfig_4021.ConfigList(81 + 120 * (MyTag)).IndataValue = CUShort(ComboBox9.SelectedIndex)
            BigConfig_4021.ConfigList(83 + 120 * (MyTag)).IndataValue = CUShort(ComboBox10.SelectedIndex)
            BigConfig_4021.ConfigList(101 + 120 * (MyTag)).IndataValue = CUShort(ComboBox11.SelectedIndex)
            BigConfig_4021.ConfigList(103 + 120 * (MyTag)).IndataValue = CUShort(ComboBox12.SelectedIndex)
            ' CUShort throws for a value below 0 or above 65535, which ends the write at that
            ' entry.
            BigConfig_4021.ConfigList(2 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_4021.ConfigList(4 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_2.CValue)
            BigConfig_4021.ConfigList(22 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_3.CValue)
            BigConfig_4021.ConfigList(24 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_4.CValue)
            BigConfig_4021.ConfigList(42 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_5.CValue)
            BigConfig_4021.ConfigList(44 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_6.CValue)
            BigConfig_4021.ConfigList(62 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_7.CValue)
            BigConfig_4021.ConfigList(64 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_8.CValue)
            BigConfig_4021.ConfigList(82 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_9.CValue)
            BigConfig_4021.ConfigList(84 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_10.CValue)
            BigConfig_4021.ConfigList(102 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_11.CValue)
            BigConfig_4021.ConfigList(104 + 120 * (MyTag)).IndataValue = CUShort(EditConfig_12.CValue)
        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the twelve group lists and sets the captions by Language. Items are appended rather
    ''' than replaced, and the lists must exist before ReadValue assigns SelectedIndex.
    ''' </summary>
    Private Sub Linguister()
        ' The item order fixes the number that WriteValue stores for a group, because the stored
        ' value is the SelectedIndex.
        SharedFun.AddComboItem(Me.ComboBox1, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)
        SharedFun.AddComboItem(Me.ComboBox2, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)
        SharedFun.AddComboItem(Me.ComboBox3, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)
        SharedFun.AddComboItem(Me.ComboBox4, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)
        SharedFun.AddComboItem(Me.ComboBox5, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)
        SharedFun.AddComboItem(Me.ComboBox6, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)
        SharedFun.AddComboItem(Me.ComboBox7, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)
        SharedFun.AddComboItem(Me.ComboBox8, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)
        SharedFun.AddComboItem(Me.ComboBox9, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)
        SharedFun.AddComboItem(Me.ComboBox10, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)
        SharedFun.AddComboItem(Me.ComboBox11, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)
        SharedFun.AddComboItem(Me.ComboBox12, 负载开关组别_C, 负载开关组别_TW, 负载开关组别_E)

        Me.Label1.Text = "S1"
        Me.Label2.Text = "S2"
        Me.Label3.Text = "S1"
        Me.Label4.Text = "S2"
        Me.Label5.Text = "S1"
        Me.Label6.Text = "S2"
        Me.Label7.Text = "S1"
        Me.Label8.Text = "S2"
        Me.Label9.Text = "S1"
        Me.Label10.Text = "S2"
        Me.Label11.Text = "S1"
        Me.Label12.Text = "S2"
        ' GroupBox0's title is set only for MyTag 0 to 3, so any other page keeps its existing
        ' title. Switch captions count on from the page, so MyTag 2 shows switches 13 to 18.
        If Language = _Language.简体中文 Then
            Select Case MyTag
                Case 0
                    Me.GroupBox0.Text = "负载开关优先级设置 1-6"
                Case 1
                    Me.GroupBox0.Text = "负载开关优先级设置 7-12"
                Case 2
                    Me.GroupBox0.Text = "负载开关优先级设置 13-18"
                Case 3
                    Me.GroupBox0.Text = "负载开关优先级设置 19-24"
            End Select
            Me.GroupBox1.Text = "负载开关 " & CStr(MyTag * 6 + 1)
            Me.GroupBox2.Text = "负载开关 " & CStr(MyTag * 6 + 2)
            Me.GroupBox3.Text = "负载开关 " & CStr(MyTag * 6 + 3)
            Me.GroupBox4.Text = "负载开关 " & CStr(MyTag * 6 + 4)
            Me.GroupBox5.Text = "负载开关 " & CStr(MyTag * 6 + 5)
            Me.GroupBox6.Text = "负载开关 " & CStr(MyTag * 6 + 6)
            Me.EditConfig_1.CName = "优先级"
            Me.EditConfig_2.CName = "优先级"
            Me.EditConfig_3.CName = "优先级"
            Me.EditConfig_4.CName = "优先级"
            Me.EditConfig_5.CName = "优先级"
            Me.EditConfig_6.CName = "优先级"
            Me.EditConfig_7.CName = "优先级"
            Me.EditConfig_8.CName = "优先级"
            Me.EditConfig_9.CName = "优先级"
            Me.EditConfig_10.CName = "优先级"
            Me.EditConfig_11.CName = "优先级"
            Me.EditConfig_12.CName = "优先级"
            Label13.Text = "描述"
            Label14.Text = "描述"
            Label15.Text = "描述"
            Label16.Text = "描述"
            Label17.Text = "描述"
            Label18.Text = "描述"
        ElseIf Language = _Language.繁体中文 Then
            Select Case MyTag
                Case 0
                    Me.GroupBox0.Text = "負載開關優先順序設置 1-6"
                Case 1
                    Me.GroupBox0.Text = "負載開關優先順序設置 7-12"
                Case 2
                    Me.GroupBox0.Text = "負載開關優先順序設置 13-18"
                Case 3
                    Me.GroupBox0.Text = "負載開關優先順序設置 19-24"
            End Select
            Me.GroupBox1.Text = "負載開關 " & CStr(MyTag * 6 + 1)
            Me.GroupBox2.Text = "負載開關" & CStr(MyTag * 6 + 2)
            Me.GroupBox3.Text = "負載開關 " & CStr(MyTag * 6 + 3)
            Me.GroupBox4.Text = "負載開關 " & CStr(MyTag * 6 + 4)
            Me.GroupBox5.Text = "負載開關 " & CStr(MyTag * 6 + 5)
            Me.GroupBox6.Text = "負載開關 " & CStr(MyTag * 6 + 6)
            Me.EditConfig_1.CName = "優先順序"
            Me.EditConfig_2.CName = "優先順序"
            Me.EditConfig_3.CName = "優先順序"
            Me.EditConfig_4.CName = "優先順序"
            Me.EditConfig_5.CName = "優先順序"
            Me.EditConfig_6.CName = "優先順序"
            Me.EditConfig_7.CName = "優先順序"
            Me.EditConfig_8.CName = "優先順序"
            Me.EditConfig_9.CName = "優先順序"
            Me.EditConfig_10.CName = "優先順序"
            Me.EditConfig_11.CName = "優先順序"
            Me.EditConfig_12.CName = "優先順序"
            Label13.Text = "描述"
            Label14.Text = "描述"
            Label15.Text = "描述"
            Label16.Text = "描述"
            Label17.Text = "描述"
            Label18.Text = "描述"
        Else
            Select Case MyTag
                Case 0
                    Me.GroupBox0.Text = "LoadSW Priority Set 1-6"
                Case 1
                    Me.GroupBox0.Text = "LoadSW Priority Set 7-12"
                Case 2
                    Me.GroupBox0.Text = "LoadSW Priority Set 13-18"
                Case 3
                    Me.GroupBox0.Text = "LoadSW Priority Set 19-24"
            End Select
            Me.GroupBox1.Text = "LoadSW " & CStr(MyTag * 6 + 1)
            Me.GroupBox2.Text = "LoadSW " & CStr(MyTag * 6 + 2)
            Me.GroupBox3.Text = "LoadSW " & CStr(MyTag * 6 + 3)
            Me.GroupBox4.Text = "LoadSW " & CStr(MyTag * 6 + 4)
            Me.GroupBox5.Text = "LoadSW " & CStr(MyTag * 6 + 5)
            Me.GroupBox6.Text = "LoadSW " & CStr(MyTag * 6 + 6)
            Me.EditConfig_1.CName = "Priority"
            Me.EditConfig_2.CName = "Priority"
            Me.EditConfig_3.CName = "Priority"
            Me.EditConfig_4.CName = "Priority"
            Me.EditConfig_5.CName = "Priority"
            Me.EditConfig_6.CName = "Priority"
            Me.EditConfig_7.CName = "Priority"
            Me.EditConfig_8.CName = "Priority"
            Me.EditConfig_9.CName = "Priority"
            Me.EditConfig_10.CName = "Priority"
            Me.EditConfig_11.CName = "Priority"
            Me.EditConfig_12.CName = "Priority"
            Label13.Text = "Description"
            Label14.Text = "Description"
            Label15.Text = "Description"
            Label16.Text = "Description"
            Label17.Text = "Description"
            Label18.Text = "Description"
        End If
    End Sub

    Private Sub Frm_Load_n_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            ' Only the change to visible acts; hiding the form neither reads nor writes.
            If NorleNix.Common.ReadValueFlag = True Then ReadValue() Else WriteValue()
        End If
    End Sub

    ''' <summary>
    ''' Entering the form, a panel or a group box moves focus to CheckBox1. A description box being
    ''' edited then loses focus, and its LostFocus handler restores the prompt if the box was left
    ''' empty.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter, Panel1.MouseEnter, GroupBox0.MouseEnter, GroupBox0.MouseEnter, GroupBox1.MouseEnter, GroupBox2.MouseEnter, GroupBox3.MouseEnter, GroupBox4.MouseEnter, GroupBox5.MouseEnter, GroupBox6.MouseEnter, Panel3.MouseEnter, Panel4.MouseEnter, Panel5.MouseEnter, Panel6.MouseEnter, Panel7.MouseEnter, Panel8.MouseEnter
        Me.CheckBox1.Focus()
    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus, TextBox2.LostFocus, TextBox3.LostFocus, TextBox4.LostFocus, TextBox5.LostFocus, TextBox6.LostFocus
        ' Shared by all six description boxes. Empty text, or the prompt in any of the three
        ' languages, is replaced by the current language's prompt in grey; any other text turns
        ' black.
        Dim mytextbox As TextBox = CType(sender, TextBox)
        If Trim(mytextbox.Text) = "" Or Trim(mytextbox.Text) = info_Text_C(info_Text.输入描述) Or Trim(mytextbox.Text) = info_Text_E(info_Text.输入描述) Or Trim(mytextbox.Text) = info_Text_TW(info_Text.输入描述) Then
            mytextbox.Text = Info(info_Text.输入描述)
            mytextbox.ForeColor = Color.FromArgb(124, 124, 124)
        Else
            mytextbox.ForeColor = Color.Black
        End If
    End Sub

    Private Sub TextBox2_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.Click, TextBox2.Click, TextBox3.Click, TextBox4.Click, TextBox5.Click, TextBox6.Click
        ' Clicking a box that shows the prompt clears it to empty black text, so typing starts
        ' blank; real text is left alone. Clearing fires TextChanged, which returns at once on
        ' empty text.
        Dim mytextbox As TextBox = CType(sender, TextBox)
        If Trim(mytextbox.Text) = "" Or Trim(mytextbox.Text) = info_Text_C(info_Text.输入描述) Or Trim(mytextbox.Text) = info_Text_E(info_Text.输入描述) Or Trim(mytextbox.Text) = info_Text_TW(info_Text.输入描述) Then
            mytextbox.Text = ""
            mytextbox.ForeColor = Color.Black
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged, TextBox5.TextChanged, TextBox6.TextChanged
        ' Empty text and the prompt are skipped, so only real input is passed to ChkTxtMaxByteUTF8
        ' with 20.
        Dim mytextbox As TextBox = CType(sender, TextBox)
        If Trim(mytextbox.Text) = "" Or Trim(mytextbox.Text) = info_Text_C(info_Text.输入描述) Or Trim(mytextbox.Text) = info_Text_E(info_Text.输入描述) Or Trim(mytextbox.Text) = info_Text_TW(info_Text.输入描述) Then Exit Sub
        ChkTxtMaxByteUTF8(mytextbox, 20)
    End Sub

End Class
