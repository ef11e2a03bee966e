' Shows a dialog for editing twenty PLC function slots, each a user control with two combo boxes,
' labelled function and polarity. On load it fills every control's lists and captions for the
' current language, sets the form's captions, then copies values from the shared
' Mod_PLCReadWrite.PLC_Function_Data array into the selections. Each slot uses four consecutive
' elements of that array, holding two values as low byte then high byte. OK writes the selections
' back before closing, while Cancel closes without touching the array.
Imports NorleNix

Public Class Frm_PLC_Function

    ''' <summary>
    ''' Position in this array decides which slot a control edits: control i reads and writes the
    ''' four elements starting at i*4.
    ''' </summary>
    Dim UC_Funs() As UC_PLC_Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without calling WriteValue, so any changed selections are discarded.
        Me.Close()
    End Sub

    Private Sub Frm_PLC_Function_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reordering this list would swap which data slots the controls show and save.
        UC_Funs = New UC_PLC_Function() {UC_PLC_Function1, UC_PLC_Function2, UC_PLC_Function3, UC_PLC_Function4, UC_PLC_Function5, UC_PLC_Function6, UC_PLC_Function7, _
                                         UC_PLC_Function8, UC_PLC_Function9, UC_PLC_Function10, UC_PLC_Function11, UC_PLC_Function12, UC_PLC_Function13, UC_PLC_Function14, _
                                         UC_PLC_Function15, UC_PLC_Function16, UC_PLC_Function17, UC_PLC_Function18, UC_PLC_Function19, UC_PLC_Function20}
        Dim MyFun As UC_PLC_Function
        For Each MyFun In UC_Funs
            If Common.Language = Common._Language.简体中文 Then
                ' Lists are cleared before AddRange so they hold only the current language's
                ' entries.
                MyFun.ComboBox1.Items.Clear()
                MyFun.ComboBox1.Items.AddRange(ParaSet_835.Input_C)
                MyFun.ComboBox2.Items.Clear()
                MyFun.ComboBox2.Items.AddRange(ParaSet_835.Input_Type_C)
                MyFun.Label1.Text = "功能"
                MyFun.Label2.Text = "极性"
            ElseIf Common.Language = Common._Language.繁体中文 Then
                MyFun.ComboBox1.Items.Clear()
                MyFun.ComboBox1.Items.AddRange(ParaSet_835.Input_TW)
                MyFun.ComboBox2.Items.Clear()
                MyFun.ComboBox2.Items.AddRange(ParaSet_835.Input_Type_TW)
                MyFun.Label1.Text = "功能"
                MyFun.Label2.Text = "極性"
            Else
                MyFun.ComboBox1.Items.Clear()
                MyFun.ComboBox1.Items.AddRange(ParaSet_835.Input_E)
                MyFun.ComboBox2.Items.Clear()
                MyFun.ComboBox2.Items.AddRange(ParaSet_835.Input_Type_E)
                MyFun.Label1.Text = "Function"
                MyFun.Label2.Text = "Polarity"
            End If
        Next
        If Common.Language = Common._Language.简体中文 Then
            Me.Text = "功能函数"
            TabPage1.Text = "功能函数1-4"
            TabPage2.Text = "功能函数5-8"
            TabPage3.Text = "功能函数9-12"
            TabPage4.Text = "功能函数13-16"
            TabPage5.Text = "功能函数17-20"
            Button1.Text = "确定"
            Button2.Text = "取消"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.Text = "功能函數"
            TabPage1.Text = "功能函數1-4"
            TabPage2.Text = "功能函數5-8"
            TabPage3.Text = "功能函數9-12"
            TabPage4.Text = "功能函數13-16"
            TabPage5.Text = "功能函數17-20"
            Button1.Text = "確定"
            Button2.Text = "取消"
        Else
            Me.Text = "Function"
            TabPage1.Text = "PLC Function 1-4"
            TabPage2.Text = "PLC Function 5-8"
            TabPage3.Text = "PLC Function 9-12"
            TabPage4.Text = "PLC Function 13-16"
            TabPage5.Text = "PLC Function 17-20"
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        End If

        ' Runs after the lists are filled, because setting SelectedIndex beyond a combo box's item
        ' count throws ArgumentOutOfRangeException.
        ReadValue()
    End Sub
    Private Sub ReadValue()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim setting As String = ""
        For i = 0 To 19
            ' Low byte plus high byte times 256: for slot 2, elements 8 and 9 holding 3 and 1
            ' select index 3 + 1*256 = 259, and elements 10 and 11 give the polarity.
            UC_Funs(i).ComboBox1.SelectedIndex = Mod_PLCReadWrite.PLC_Function_Data(i * 4) + Mod_PLCReadWrite.PLC_Function_Data(i * 4 + 1) * 256
            UC_Funs(i).ComboBox2.SelectedIndex = Mod_PLCReadWrite.PLC_Function_Data(i * 4 + 2) + Mod_PLCReadWrite.PLC_Function_Data(i * 4 + 3) * 256
        Next
    End Sub

    Private Sub WriteValue()
        Dim i As Integer = 0
        Dim j As Integer = 0
        For i = 0 To 19
            ' Reverses ReadValue: And 255 keeps the low byte and >> 8 the high byte, so index 259
            ' is stored as 3 then 1.
            Mod_PLCReadWrite.PLC_Function_Data(i * 4) = UC_Funs(i).ComboBox1.SelectedIndex And 255
            Mod_PLCReadWrite.PLC_Function_Data(i * 4 + 1) = UC_Funs(i).ComboBox1.SelectedIndex >> 8
            Mod_PLCReadWrite.PLC_Function_Data(i * 4 + 2) = UC_Funs(i).ComboBox2.SelectedIndex And 255
            Mod_PLCReadWrite.PLC_Function_Data(i * 4 + 3) = UC_Funs(i).ComboBox2.SelectedIndex >> 8
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Saves into the shared array before closing, so code reading PLC_Function_Data afterwards
        ' sees the new selections.
        WriteValue()
        Me.Close()
    End Sub
End Class
