' Keeps a sensor setup form in step with entries of Define_860S01.BigConfig_3600.ConfigList. Entry
' 0 holds the fan-control flag as 1 or 0, entries 1 to 3 hold three numbers, and entry 5 holds the
' curve type index. The form loads these on start. When it is enabled or shown, ReadValueFlag
' decides whether to reload them or write them back, and closing always writes. A button hands the
' selected curve to a curve dialog through the shared CurveDefine.
Option Explicit On

Imports NorleNix
Imports NorleNix.Common

Public Class frm_Sensor

   ''' <summary>
   ''' This fires whether Enabled turns on or off, so either change syncs the values in the
   ''' direction ReadValueFlag picks.
   ''' </summary>
   Private Sub frm_Sensor_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
      If ReadValueFlag = True Then
         ReadValue()
      Else
         WriteValue()
      End If

   End Sub
   ''' <summary>
   ''' This runs whatever ReadValueFlag says, so edits still reach the config list when the form
   ''' closes.
   ''' </summary>
   Private Sub frm_Sensor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
      WriteValue()

   End Sub

   Private Sub frm_Sensor_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
      ' Hiding the form does not sync.
      If Me.Visible = True Then
         If ReadValueFlag = True Then
            ReadValue()
         Else
            WriteValue()
         End If
      End If


   End Sub

   Private Sub frm_Sensor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Linguister()
      ReadValue()

   End Sub

   Private Sub ReadValue()
      Try

         ' The stored number is used directly as the combo index. A value outside the item range
         ' throws, the catch shows a message, and the controls below are not updated.
         ComboBox1.SelectedIndex = Define_860S01.BigConfig_3600.ConfigList(5).IndataValue
         CheckBox1.Checked = IIf(Define_860S01.BigConfig_3600.ConfigList(0).IndataValue = 1, True, False)
         ' Panel5 follows the fan flag here, as it does in the CheckBox1 handler.
         Panel5.Enabled = IIf(Define_860S01.BigConfig_3600.ConfigList(0).IndataValue = 1, True, False)
         EditConfig_0.CValue = Define_860S01.BigConfig_3600.ConfigList(1).IndataValue
         EditConfig_1.CValue = Define_860S01.BigConfig_3600.ConfigList(2).IndataValue
         EditConfig_2.CValue = Define_860S01.BigConfig_3600.ConfigList(3).IndataValue

      Catch ex As Exception
         MsgBox(Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
      End Try

   End Sub

   Private Sub WriteValue()
      Try
         Dim i As Integer
         Define_860S01.BigConfig_3600.ConfigList(5).IndataValue = ComboBox1.SelectedIndex
         Define_860S01.BigConfig_3600.ConfigList(0).IndataValue = IIf(CheckBox1.Checked = True, 1, 0)
         Define_860S01.BigConfig_3600.ConfigList(1).IndataValue = EditConfig_0.CValue
         Define_860S01.BigConfig_3600.ConfigList(2).IndataValue = EditConfig_1.CValue
         Define_860S01.BigConfig_3600.ConfigList(3).IndataValue = EditConfig_2.CValue
         Dim Index As Integer = ComboBox1.SelectedIndex
         ' Only curve type 1 rewrites entries 6 to 21; any other index leaves them as they were.
         Select Case Index
            Case 1
               For i = 0 To 7
                  ' Each curve string is read as eight 5-character fields, where field i starts at
                  ' character i*5+1 (i=2 reads characters 11 to 15). Row 0 fills entries 6 to 13
                  ' and row 1 fills entries 14 to 21. Val gives 0 for a field with no leading
                  ' number.
                  Define_860S01.BigConfig_3600.ConfigList(6 + i).IndataValue = Val(Mid(Mod_SersorPoint.Edit_TemIn_Curve(0, ComboBox1.SelectedIndex), i * 5 + 1, 5))
                  Define_860S01.BigConfig_3600.ConfigList(14 + i).IndataValue = Val(Mid(Mod_SersorPoint.Edit_TemIn_Curve(1, ComboBox1.SelectedIndex), i * 5 + 1, 5))
               Next i
         End Select
      Catch ex As Exception
         MsgBox(Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
      End Try
   End Sub

#Region "控制界面字符串"
   Private Sub Linguister()
      SharedFun.AddComboItem(Me.ComboBox1, ParaSet_860S01.Temperature_C, ParaSet_860S01.Temperature_TW, ParaSet_860S01.Temperature_E)
      If Language = _Language.简体中文 Then
         Label1.Text = "曲线类型"
         CheckBox1.Text = "风机控制"
         EditConfig_0.CName = "设置值"
         EditConfig_1.CName = "返回值"
         EditConfig_2.CName = "延时值"
      ElseIf Language = _Language.繁体中文 Then
         Label1.Text = "曲線類型"
         CheckBox1.Text = "風機控制"
         EditConfig_0.CName = "設置值"
         EditConfig_1.CName = "返回值"
         EditConfig_2.CName = "延時值"
      Else
         Label1.Text = "Curve Type"
         CheckBox1.Text = "Fan control"
         EditConfig_0.CName = "Set Value"
         EditConfig_1.CName = "Return"
         EditConfig_2.CName = "Delay"
      End If
   End Sub


#End Region

   Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
      Panel5.Enabled = CheckBox1.Checked

   End Sub

   
   Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
      ' The selection is passed to the dialog through the shared CurveDefine, not as arguments.
      Define_860S01.CurveDefine.Curve_Index = ComboBox1.SelectedIndex
      Define_860S01.CurveDefine.Curve_Name = ComboBox1.Text
      Define_860S01.CurveDefine.Curve_Type = Define_860S01._Curve_Type.温度
      ' Index 2 marks a user curve. Other indexes leave the earlier flags, but index 0 cannot
      ' reach here because the button is then disabled.
      Select Case ComboBox1.SelectedIndex
         Case 1
            Define_860S01.CurveDefine.Curve_User = False
            Define_860S01.CurveDefine.Curve_Pro = False
            Define_860S01.CurveDefine.Curve_DefineName = Define_860S01._Curve_DefineName.自定义电阻曲线
         Case 2
            Define_860S01.CurveDefine.Curve_User = True
            Define_860S01.CurveDefine.Curve_Pro = False
            Define_860S01.CurveDefine.Curve_DefineName = Define_860S01._Curve_DefineName.自定义电阻曲线
      End Select

      Dim frm_Curve1 As New Frm_curve
      frm_Curve1.ShowDialog()
      ' The dialog may change Curve_Index, so the combo takes it back after the dialog closes.
      ComboBox1.SelectedIndex = Define_860S01.CurveDefine.Curve_Index
      frm_Curve1.Close()
      frm_Curve1.Dispose()
   End Sub

   Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
      ' Index 0 has no curve to edit.
      If ComboBox1.SelectedIndex = 0 Then
         Button1.Enabled = False
      Else
         Button1.Enabled = True
      End If
   End Sub
End Class
