' Converts raw 16-bit readings into degree strings, and sets the captions of the expansion-output
' form for the chosen language. GetValuePh maps two reserved codes to fixed marker strings and
' scales every other value down by ten. Linguister reads the Language value once and writes one
' caption set into GroupBox0 and the 48 labels of banks A, B and C. The two members share no state
' beyond the Language value and the form's own controls.
Imports NorleNix.Common
Imports NorleNix.SharedFun

Partial Public Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns display text for one raw reading; the result ends with a degree sign whichever
    ''' branch is taken.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UInt16) As String
        ' &H7FFF and &H7FFE are tested before any arithmetic, so these two codes never reach the
        ' scaling below and always show as fixed marker strings.
        If (value = &H7FFF) Then
            Return "++++°"
        ElseIf (value = &H7FFE) Then
            Return "####°"
        Else
            ' The value passes through Cint16 and is then divided by ten as floating point. The
            ' "0.#" pattern keeps at most one decimal and drops a zero one, so a Cint16 result of
            ' 253 prints "25.3°" and 250 prints "25°".
            Return Format(Cint16(value) / 10, "0.#") + "°"
        End If
    End Function

    ''' <summary>
    ''' Chooses one of three caption sets by the Language value and writes all 49 texts in one pass.
    ''' The labels must already exist when it runs. Because every text is overwritten, calling it
    ''' again fully switches the captions.
    ''' </summary>
    Private Sub Linguister()
        ' Simplified Chinese set. Only the two Chinese enum members get their own branch, and
        ' every other value falls through to the English branch.
        If Language = _Language.简体中文 Then
            GroupBox0.Text = "扩展输出模块"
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

            ' Bank B reuses the same captions numbered 1 to 16 as bank A, so the caption alone
            ' does not tell the banks apart; keep the three banks in step when renaming.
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

            ' Bank C likewise repeats numbers 1 to 16.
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

        ElseIf Language = _Language.繁体中文 Then
            GroupBox0.Text = "擴展輸出模組"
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

        Else
            ' Default branch for any Language value not matched above; its captions use the "EXP
            ' Output n" form with a space before the number.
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

            ' English captions for bank B restart at 1, matching the Chinese branches.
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
            ' Last of the 48 label assignments. A label added to the form must get a line in all
            ' three branches, or it keeps whatever text it already had whenever Linguister runs.
            LabelOutC16.Text = "EXP Output 16"

        End If
    End Sub

End Class
