' Builds the display text for the extended output monitor form. GetValuePh turns a raw 16-bit
' phase reading into a degree string. Linguister sets the caption of the extended output module
' group box and of all 48 output labels, A1 to C16, from the current Language value. Linguister
' writes every caption in each branch, so calling it again after Language changes fully replaces
' the earlier text.
Imports NorleNix
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

#Region "私有函数"

    '获取相位角值
    Private Function GetValuePh(ByVal value As UInt16) As String

        ' The two reserved codes are checked before any scaling, so 0x7FFF and 0x7FFE never reach
        ' the numeric path and become fixed marker strings with a degree sign instead of numbers.
        If value = &H7FFF Then '正无穷
            Return "++++°"
        ElseIf value = &H7FFE Then '负无穷
            Return "####°"
        Else
            ' The word is converted by SharedFun.Cint16 and then divided by 10, so the reading is
            ' treated as tenths of a degree. Format "0.#" keeps at most one decimal and drops a
            ' zero fraction: a converted 1234 gives "123.4°" and 900 gives "90°".
            Return CStr(Format(SharedFun.Cint16(value) / 10, "0.#") + "°")
        End If

    End Function
    ''' <summary>设置LABEL的显示信息</summary>
    Private Sub Linguister()
        ' Language 0 selects simplified Chinese and 2 selects traditional Chinese. Every other
        ' value, including 1 and any unexpected number, falls through to the English captions.
        If Language = 0 Then
            Me.GroupBox0.Text = "扩展输出模块"

            ' Groups A, B and C each number their outputs 1 to 16 with identical text, so a
            ' caption alone does not show which group a label belongs to.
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

            ' Group B repeats the group A captions exactly. A wording change here must be repeated
            ' in the other groups and in the other language branches to stay consistent.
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

            ' The last group in this branch. If a label is added here but not to the other
            ' branches, it keeps whatever text it had before whenever one of those languages is
            ' active.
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

        ElseIf Language = 2 Then
            ' The traditional Chinese branch mirrors the simplified branch label for label. Keep
            ' both branches in step when labels are added or renamed.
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

        Else
            ' In the English fallback, the labels add a space before the number, for example "EXP
            ' Output 1". The Chinese captions append the digit directly to the text.
            Me.GroupBox0.Text = "EXP Output"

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

            ' Group C closes the English set. Every branch assigns the same 49 controls: one group
            ' box and 48 labels.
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

        End If
    End Sub
#End Region

End Class
