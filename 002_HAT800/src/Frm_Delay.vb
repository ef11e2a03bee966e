' Shows six delay settings from slots 0 to 5 of the shared Define.IndataConfig array in the
' EditConfig editors and copies edits back into that array. On load it hides the fifth and sixth
' editors for two controller configurations, sets captions for the current language, then reads.
' Closing the form writes back. Becoming visible reads or writes, depending on
' NorleNix.Common.ReadValueFlag.
Imports NorleNix

Public Class Frm_Delay

  Private Sub Frm_Delay_EnabledChanged(sender As Object, e As System.EventArgs) Handles Me.EnabledChanged


  End Sub

  Private Sub Frm_Delay_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    ' Saves the editor values into the shared array as the form closes, so edits are kept.
    WriteValue()

  End Sub

  Private Sub Frm_Delay_Load(sender As Object, e As System.EventArgs) Handles Me.Load

    ' Hiding only affects display: ReadValue and WriteValue still use slots 4 and 5 for every
    ' configuration.
    If NorleNix.Common.ContrConfigName = "HAT821" Or NorleNix.Common.ContrConfigName = "HAT821S" Then
      EditConfig_5.Visible = False
      EditConfig_6.Visible = False
    Else
      EditConfig_5.Visible = True
      EditConfig_6.Visible = True
    End If

    Linguister()

    ReadValue()

  End Sub

  Private Sub ReadValue()

    Try

      ' Each editor EditConfig_n maps to array index n-1.
      EditConfig_1.CValue = Define.IndataConfig(0)
      EditConfig_2.CValue = Define.IndataConfig(1)
      EditConfig_3.CValue = Define.IndataConfig(2)
      EditConfig_4.CValue = Define.IndataConfig(3)
      EditConfig_5.CValue = Define.IndataConfig(4)
      EditConfig_6.CValue = Define.IndataConfig(5)

    Catch ex As Exception
      MsgBox(Me.Text + " - " + "ReadValue() Error!", MsgBoxStyle.Information, "提示")
    End Try
  End Sub

  Private Sub WriteValue()

    Try

      ' CUShort throws when a value falls outside 0 to 65535. For example, if EditConfig_3 holds
      ' 70000, slots 0 and 1 are already updated, slots 2 to 5 stay unchanged, and the error box
      ' appears.
      Define.IndataConfig(0) = CUShort(EditConfig_1.CValue)
      Define.IndataConfig(1) = CUShort(EditConfig_2.CValue)
      Define.IndataConfig(2) = CUShort(EditConfig_3.CValue)
      Define.IndataConfig(3) = CUShort(EditConfig_4.CValue)
      Define.IndataConfig(4) = CUShort(EditConfig_5.CValue)
      Define.IndataConfig(5) = CUShort(EditConfig_6.CValue)

    Catch ex As Exception
      MsgBox(Me.Text + " - " + "WriteValue() Error!", MsgBoxStyle.Information, "提示")
    End Try
  End Sub

  Private Sub Linguister()
    ' Any language other than the two Chinese variants gets the English captions.
    If NorleNix.Common.Language = Common._Language.简体中文 Then


      GroupBox1.Text = "交流电延时"

      EditConfig_1.CName = "S1电压正常延时"
      EditConfig_2.CName = "S1电压异常延时"
      EditConfig_3.CName = "S2电压正常延时"
      EditConfig_4.CName = "S2电压异常延时"
      EditConfig_5.CName = "S3电压正常延时"
      EditConfig_6.CName = "S3电压异常延时"

    ElseIf NorleNix.Common.Language = Common._Language.繁体中文 Then


      GroupBox1.Text = "交流電延時"

      EditConfig_1.CName = "S1電壓正常延時"
      EditConfig_2.CName = "S1電壓异常延時"
      EditConfig_3.CName = "S2電壓正常延時"
      EditConfig_4.CName = "S2電壓异常延時"
      EditConfig_5.CName = "S3電壓正常延時"
      EditConfig_6.CName = "S3電壓异常延時"


    Else


      GroupBox1.Text = "AC Delay"

      EditConfig_1.CName = "S1 Available Delay"
      EditConfig_2.CName = "S1 UnavailableDelay"
      EditConfig_3.CName = "S2 Available Delay"
      EditConfig_4.CName = "S2 UnavailableDelay"
      EditConfig_5.CName = "S3 Available Delay"
      EditConfig_6.CName = "S3 UnavailableDelay"

    End If

  End Sub

  Private Sub Frm_Delay_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged

    ' This runs only when the form becomes visible. A true flag reloads the editors from the
    ' array. A false flag pushes the current editor values into the array.
    If Me.Visible Then
      If NorleNix.Common.ReadValueFlag Then
        ReadValue()
      Else
        WriteValue()
      End If
    End If
  End Sub

End Class
