' Sets the form's visible texts to match the current language and turns raw 16-bit readings into
' degree strings for display. Linguister reads the shared Language value once. It then writes
' GroupBox0 and all 64 output labels (banks A, B, C and D, sixteen each) in Simplified Chinese,
' Traditional Chinese, or English. GetValuePh stands apart from it: it maps two reserved codes to
' fixed marker strings and scales every other value by one tenth.
Imports NorleNix.SharedFun
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a display string ending in a degree sign. The two exact codes 32767 and 32766 are
    ''' tested first, so they never reach the numeric path and always show as fixed markers rather
    ''' than as 3276.7° or 3276.6°.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UInt16) As String
        ' Only an exact match counts, so 32768 and above still go through the scaling below.
        If (value = 32767) Then
            Return "++++°"
        End If
        ' This is checked separately from the code above so that the two markers stay distinct on
        ' screen.
        If (value = 32766) Then
            Return "####°"
        End If
        ' The value goes through Cint16 and the result is divided by 10.0, then formatted with
        ' "0.#", which keeps at most one decimal. A Cint16 result of 253 gives 25.3 and shows as
        ' "25.3°". A result of 250 gives 25.0 and shows as "25°", because the optional # digit and
        ' the decimal point are dropped.
        Return Format((Cint16(value) / 10.0), "0.#") & "°"
    End Function

    ''' <summary>
    ''' Overwrites the header and label texts in place. It must run only once the labels exist, and
    ''' running it again after the language changes simply rewrites every text. Each bank carries
    ''' the same sixteen numbered texts, so the bank letter never appears in a label; only the
    ''' control's position on the form tells A from D.
    ''' </summary>
    Private Sub Linguister()

        ' Simplified Chinese is tested first, and Traditional Chinese next. Any other Language
        ' value, including ones added to the enum later, falls through to the English texts.
        If Language = _Language.简体中文 Then
            Me.GroupBox0.Text = "扩展输出模块"
            LabelOutA1.Text = "可编程输出口1"
            LabelOutA2.Text = "可编程输出口2"
            LabelOutA3.Text = "可编程输出口3"
            LabelOutA4.Text = "可编程输出口4"
            LabelOutA5.Text = "可编程输出口5"
            LabelOutA6.Text = "可编程输出口6"
            LabelOutA7.Text = "可编程输出口7"
            LabelOutA8.Text = "可编程输出口8"
            LabelOutA9.Text = "可编程输出口9"
            LabelOutA10.Text = "可编程输出口10"
            LabelOutA11.Text = "可编程输出口11"
            LabelOutA12.Text = "可编程输出口12"
            LabelOutA13.Text = "可编程输出口13"
            LabelOutA14.Text = "可编程输出口14"
            LabelOutA15.Text = "可编程输出口15"
            LabelOutA16.Text = "可编程输出口16"

            ' Bank B reuses the numbering 1 to 16 from bank A rather than continuing at 17, and
            ' banks C and D below follow the same pattern.
            LabelOutB1.Text = "可编程输出口1"
            LabelOutB2.Text = "可编程输出口2"
            LabelOutB3.Text = "可编程输出口3"
            LabelOutB4.Text = "可编程输出口4"
            LabelOutB5.Text = "可编程输出口5"
            LabelOutB6.Text = "可编程输出口6"
            LabelOutB7.Text = "可编程输出口7"
            LabelOutB8.Text = "可编程输出口8"
            LabelOutB9.Text = "可编程输出口9"
            LabelOutB10.Text = "可编程输出口10"
            LabelOutB11.Text = "可编程输出口11"
            LabelOutB12.Text = "可编程输出口12"
            LabelOutB13.Text = "可编程输出口13"
            LabelOutB14.Text = "可编程输出口14"
            LabelOutB15.Text = "可编程输出口15"
            LabelOutB16.Text = "可编程输出口16"


            LabelOutC1.Text = "可编程输出口1"
            LabelOutC2.Text = "可编程输出口2"
            LabelOutC3.Text = "可编程输出口3"
            LabelOutC4.Text = "可编程输出口4"
            LabelOutC5.Text = "可编程输出口5"
            LabelOutC6.Text = "可编程输出口6"
            LabelOutC7.Text = "可编程输出口7"
            LabelOutC8.Text = "可编程输出口8"
            LabelOutC9.Text = "可编程输出口9"
            LabelOutC10.Text = "可编程输出口10"
            LabelOutC11.Text = "可编程输出口11"
            LabelOutC12.Text = "可编程输出口12"
            LabelOutC13.Text = "可编程输出口13"
            LabelOutC14.Text = "可编程输出口14"
            LabelOutC15.Text = "可编程输出口15"
            LabelOutC16.Text = "可编程输出口16"


            LabelOutD1.Text = "可编程输出口1"
            LabelOutD2.Text = "可编程输出口2"
            LabelOutD3.Text = "可编程输出口3"
            LabelOutD4.Text = "可编程输出口4"
            LabelOutD5.Text = "可编程输出口5"
            LabelOutD6.Text = "可编程输出口6"
            LabelOutD7.Text = "可编程输出口7"
            LabelOutD8.Text = "可编程输出口8"
            LabelOutD9.Text = "可编程输出口9"
            LabelOutD10.Text = "可编程输出口10"
            LabelOutD11.Text = "可编程输出口11"
            LabelOutD12.Text = "可编程输出口12"
            LabelOutD13.Text = "可编程输出口13"
            LabelOutD14.Text = "可编程输出口14"
            LabelOutD15.Text = "可编程输出口15"
            LabelOutD16.Text = "可编程输出口16"

        ElseIf (Language = _Language.繁体中文) Then
            ' Sets the same 65 controls as the Simplified branch, in the same order. Adding or
            ' renaming a label means editing all three branches, or that label keeps whatever text
            ' it had before.
            Me.GroupBox0.Text = "擴展輸出模組"
            LabelOutA1.Text = "可編程輸出口1"
            LabelOutA2.Text = "可編程輸出口2"
            LabelOutA3.Text = "可編程輸出口3"
            LabelOutA4.Text = "可編程輸出口4"
            LabelOutA5.Text = "可編程輸出口5"
            LabelOutA6.Text = "可編程輸出口6"
            LabelOutA7.Text = "可編程輸出口7"
            LabelOutA8.Text = "可編程輸出口8"
            LabelOutA9.Text = "可編程輸出口9"
            LabelOutA10.Text = "可編程輸出口10"
            LabelOutA11.Text = "可編程輸出口11"
            LabelOutA12.Text = "可編程輸出口12"
            LabelOutA13.Text = "可編程輸出口13"
            LabelOutA14.Text = "可編程輸出口14"
            LabelOutA15.Text = "可編程輸出口15"
            LabelOutA16.Text = "可編程輸出口16"

            LabelOutB1.Text = "可編程輸出口1"
            LabelOutB2.Text = "可編程輸出口2"
            LabelOutB3.Text = "可編程輸出口3"
            LabelOutB4.Text = "可編程輸出口4"
            LabelOutB5.Text = "可編程輸出口5"
            LabelOutB6.Text = "可編程輸出口6"
            LabelOutB7.Text = "可編程輸出口7"
            LabelOutB8.Text = "可編程輸出口8"
            LabelOutB9.Text = "可編程輸出口9"
            LabelOutB10.Text = "可編程輸出口10"
            LabelOutB11.Text = "可編程輸出口11"
            LabelOutB12.Text = "可編程輸出口12"
            LabelOutB13.Text = "可編程輸出口13"
            LabelOutB14.Text = "可編程輸出口14"
            LabelOutB15.Text = "可編程輸出口15"
            LabelOutB16.Text = "可編程輸出口16"


            LabelOutC1.Text = "可編程輸出口1"
            LabelOutC2.Text = "可編程輸出口2"
            LabelOutC3.Text = "可編程輸出口3"
            LabelOutC4.Text = "可編程輸出口4"
            LabelOutC5.Text = "可編程輸出口5"
            LabelOutC6.Text = "可編程輸出口6"
            LabelOutC7.Text = "可編程輸出口7"
            LabelOutC8.Text = "可編程輸出口8"
            LabelOutC9.Text = "可編程輸出口9"
            LabelOutC10.Text = "可編程輸出口10"
            LabelOutC11.Text = "可編程輸出口11"
            LabelOutC12.Text = "可編程輸出口12"
            LabelOutC13.Text = "可編程輸出口13"
            LabelOutC14.Text = "可編程輸出口14"
            LabelOutC15.Text = "可編程輸出口15"
            LabelOutC16.Text = "可編程輸出口16"


            LabelOutD1.Text = "可編程輸出口1"
            LabelOutD2.Text = "可編程輸出口2"
            LabelOutD3.Text = "可編程輸出口3"
            LabelOutD4.Text = "可編程輸出口4"
            LabelOutD5.Text = "可編程輸出口5"
            LabelOutD6.Text = "可編程輸出口6"
            LabelOutD7.Text = "可編程輸出口7"
            LabelOutD8.Text = "可編程輸出口8"
            LabelOutD9.Text = "可編程輸出口9"
            LabelOutD10.Text = "可編程輸出口10"
            LabelOutD11.Text = "可編程輸出口11"
            LabelOutD12.Text = "可編程輸出口12"
            LabelOutD13.Text = "可編程輸出口13"
            LabelOutD14.Text = "可編程輸出口14"
            LabelOutD15.Text = "可編程輸出口15"
            LabelOutD16.Text = "可編程輸出口16"

        Else
            ' This is the default branch, so an unrecognised language shows English rather than
            ' leaving the designer texts in place.
            GroupBox0.Text = "EXP Output"
            LabelOutA1.Text = "EXP Output 1"
            LabelOutA2.Text = "EXP Output 2"
            LabelOutA3.Text = "EXP Output 3"
            LabelOutA4.Text = "EXP Output 4"
            LabelOutA5.Text = "EXP Output 5"
            LabelOutA6.Text = "EXP Output 6"
            LabelOutA7.Text = "EXP Output 7"
            LabelOutA8.Text = "EXP Output 8"
            LabelOutA9.Text = "EXP Output 9"
            LabelOutA10.Text = "EXP Output 10"
            LabelOutA11.Text = "EXP Output 11"
            LabelOutA12.Text = "EXP Output 12"
            LabelOutA13.Text = "EXP Output 13"
            LabelOutA14.Text = "EXP Output 14"
            LabelOutA15.Text = "EXP Output 15"
            LabelOutA16.Text = "EXP Output 16"

            LabelOutB1.Text = "EXP Output 1"
            LabelOutB2.Text = "EXP Output 2"
            LabelOutB3.Text = "EXP Output 3"
            LabelOutB4.Text = "EXP Output 4"
            LabelOutB5.Text = "EXP Output 5"
            LabelOutB6.Text = "EXP Output 6"
            LabelOutB7.Text = "EXP Output 7"
            LabelOutB8.Text = "EXP Output 8"
            LabelOutB9.Text = "EXP Output 9"
            LabelOutB10.Text = "EXP Output 10"
            LabelOutB11.Text = "EXP Output 11"
            LabelOutB12.Text = "EXP Output 12"
            LabelOutB13.Text = "EXP Output 13"
            LabelOutB14.Text = "EXP Output 14"
            LabelOutB15.Text = "EXP Output 15"
            LabelOutB16.Text = "EXP Output 16"


            LabelOutC1.Text = "EXP Output 1"
            LabelOutC2.Text = "EXP Output 2"
            LabelOutC3.Text = "EXP Output 3"
            LabelOutC4.Text = "EXP Output 4"
            LabelOutC5.Text = "EXP Output 5"
            LabelOutC6.Text = "EXP Output 6"
            LabelOutC7.Text = "EXP Output 7"
            LabelOutC8.Text = "EXP Output 8"
            LabelOutC9.Text = "EXP Output 9"
            LabelOutC10.Text = "EXP Output 10"
            LabelOutC11.Text = "EXP Output 11"
            LabelOutC12.Text = "EXP Output 12"
            LabelOutC13.Text = "EXP Output 13"
            LabelOutC14.Text = "EXP Output 14"
            LabelOutC15.Text = "EXP Output 15"
            LabelOutC16.Text = "EXP Output 16"


            LabelOutD1.Text = "EXP Output 1"
            LabelOutD2.Text = "EXP Output 2"
            LabelOutD3.Text = "EXP Output 3"
            LabelOutD4.Text = "EXP Output 4"
            LabelOutD5.Text = "EXP Output 5"
            LabelOutD6.Text = "EXP Output 6"
            LabelOutD7.Text = "EXP Output 7"
            LabelOutD8.Text = "EXP Output 8"
            LabelOutD9.Text = "EXP Output 9"
            LabelOutD10.Text = "EXP Output 10"
            LabelOutD11.Text = "EXP Output 11"
            LabelOutD12.Text = "EXP Output 12"
            LabelOutD13.Text = "EXP Output 13"
            LabelOutD14.Text = "EXP Output 14"
            LabelOutD15.Text = "EXP Output 15"
            LabelOutD16.Text = "EXP Output 16"
        End If
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

End Class
