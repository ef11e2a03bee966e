' Localizes the captions of a form that shows an expansion input module. One private routine reads
' the shared Common.Language setting and writes fixed text into one group box and 48 labels. The
' labels form three banks, A, B and C, with sixteen each, and every bank is numbered 1 to 16
' again, so each caption appears three times. Only Text is written; nothing is read back from the
' controls.
Imports NorleNix

Partial Public Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overwrites every caption each time it runs, so calling it again after Common.Language
    ''' changes re-localizes the form. It must run after the designer has created the controls,
    ''' because each line dereferences a control field and would throw a NullReferenceException
    ''' while that field is still Nothing.
    ''' </summary>
    Private Sub Linguister()
        ' Only the two Chinese values get their own text. Any other value of Common.Language,
        ' present or later added, falls through to the English branch at the bottom.
        If (Common.Language = Common._Language.简体中文) Then

            ' Simplified Chinese captions. The label text means programmable input port, followed
            ' by its number with no space.
            Me.GroupBox0.Text = "扩展输入模块"
            Me.LabelInA1.Text = "可编程输入口1"
            Me.LabelInA2.Text = "可编程输入口2"
            Me.LabelInA3.Text = "可编程输入口3"
            Me.LabelInA4.Text = "可编程输入口4"
            Me.LabelInA5.Text = "可编程输入口5"
            Me.LabelInA6.Text = "可编程输入口6"
            Me.LabelInA7.Text = "可编程输入口7"
            Me.LabelInA8.Text = "可编程输入口8"
            Me.LabelInA9.Text = "可编程输入口9"
            Me.LabelInA10.Text = "可编程输入口10"
            Me.LabelInA11.Text = "可编程输入口11"
            Me.LabelInA12.Text = "可编程输入口12"
            Me.LabelInA13.Text = "可编程输入口13"
            Me.LabelInA14.Text = "可编程输入口14"
            Me.LabelInA15.Text = "可编程输入口15"
            Me.LabelInA16.Text = "可编程输入口16"

            ' Bank B restarts at 1 rather than continuing from 17, so B1 and A1 read the same.
            ' Changing this numbering means editing the same lines in all three branches to keep
            ' them consistent.
            Me.LabelInB1.Text = "可编程输入口1"
            Me.LabelInB2.Text = "可编程输入口2"
            Me.LabelInB3.Text = "可编程输入口3"
            Me.LabelInB4.Text = "可编程输入口4"
            Me.LabelInB5.Text = "可编程输入口5"
            Me.LabelInB6.Text = "可编程输入口6"
            Me.LabelInB7.Text = "可编程输入口7"
            Me.LabelInB8.Text = "可编程输入口8"
            Me.LabelInB9.Text = "可编程输入口9"
            Me.LabelInB10.Text = "可编程输入口10"
            Me.LabelInB11.Text = "可编程输入口11"
            Me.LabelInB12.Text = "可编程输入口12"
            Me.LabelInB13.Text = "可编程输入口13"
            Me.LabelInB14.Text = "可编程输入口14"
            Me.LabelInB15.Text = "可编程输入口15"
            Me.LabelInB16.Text = "可编程输入口16"


            ' Bank C follows the same pattern, giving 48 label assignments per branch plus the
            ' group box title.
            Me.LabelInC1.Text = "可编程输入口1"
            Me.LabelInC2.Text = "可编程输入口2"
            Me.LabelInC3.Text = "可编程输入口3"
            Me.LabelInC4.Text = "可编程输入口4"
            Me.LabelInC5.Text = "可编程输入口5"
            Me.LabelInC6.Text = "可编程输入口6"
            Me.LabelInC7.Text = "可编程输入口7"
            Me.LabelInC8.Text = "可编程输入口8"
            Me.LabelInC9.Text = "可编程输入口9"
            Me.LabelInC10.Text = "可编程输入口10"
            Me.LabelInC11.Text = "可编程输入口11"
            Me.LabelInC12.Text = "可编程输入口12"
            Me.LabelInC13.Text = "可编程输入口13"
            Me.LabelInC14.Text = "可编程输入口14"
            Me.LabelInC15.Text = "可编程输入口15"
            Me.LabelInC16.Text = "可编程输入口16"
        ElseIf (Common.Language = Common._Language.繁体中文) Then
            ' The Traditional Chinese branch mirrors the simplified one control for control; only
            ' the character forms differ. Adding or renaming a label therefore means touching all
            ' three branches.
            Me.GroupBox0.Text = "擴展輸入模組"
            Me.LabelInA1.Text = "可編程輸入口1"
            Me.LabelInA2.Text = "可編程輸入口2"
            Me.LabelInA3.Text = "可編程輸入口3"
            Me.LabelInA4.Text = "可編程輸入口4"
            Me.LabelInA5.Text = "可編程輸入口5"
            Me.LabelInA6.Text = "可編程輸入口6"
            Me.LabelInA7.Text = "可編程輸入口7"
            Me.LabelInA8.Text = "可編程輸入口8"
            Me.LabelInA9.Text = "可編程輸入口9"
            Me.LabelInA10.Text = "可編程輸入口10"
            Me.LabelInA11.Text = "可編程輸入口11"
            Me.LabelInA12.Text = "可編程輸入口12"
            Me.LabelInA13.Text = "可編程輸入口13"
            Me.LabelInA14.Text = "可編程輸入口14"
            Me.LabelInA15.Text = "可編程輸入口15"
            Me.LabelInA16.Text = "可編程輸入口16"

            Me.LabelInB1.Text = "可編程輸入口1"
            Me.LabelInB2.Text = "可編程輸入口2"
            Me.LabelInB3.Text = "可編程輸入口3"
            Me.LabelInB4.Text = "可編程輸入口4"
            Me.LabelInB5.Text = "可編程輸入口5"
            Me.LabelInB6.Text = "可編程輸入口6"
            Me.LabelInB7.Text = "可編程輸入口7"
            Me.LabelInB8.Text = "可編程輸入口8"
            Me.LabelInB9.Text = "可編程輸入口9"
            Me.LabelInB10.Text = "可編程輸入口10"
            Me.LabelInB11.Text = "可編程輸入口11"
            Me.LabelInB12.Text = "可編程輸入口12"
            Me.LabelInB13.Text = "可編程輸入口13"
            Me.LabelInB14.Text = "可編程輸入口14"
            Me.LabelInB15.Text = "可編程輸入口15"
            Me.LabelInB16.Text = "可編程輸入口16"


            Me.LabelInC1.Text = "可編程輸入口1"
            Me.LabelInC2.Text = "可編程輸入口2"
            Me.LabelInC3.Text = "可編程輸入口3"
            Me.LabelInC4.Text = "可編程輸入口4"
            Me.LabelInC5.Text = "可編程輸入口5"
            Me.LabelInC6.Text = "可編程輸入口6"
            Me.LabelInC7.Text = "可編程輸入口7"
            Me.LabelInC8.Text = "可編程輸入口8"
            Me.LabelInC9.Text = "可編程輸入口9"
            Me.LabelInC10.Text = "可編程輸入口10"
            Me.LabelInC11.Text = "可編程輸入口11"
            Me.LabelInC12.Text = "可編程輸入口12"
            Me.LabelInC13.Text = "可編程輸入口13"
            Me.LabelInC14.Text = "可編程輸入口14"
            Me.LabelInC15.Text = "可編程輸入口15"
            Me.LabelInC16.Text = "可編程輸入口16"
        Else
            ' English fallback. The group title and all labels share the EXP Input prefix, and the
            ' labels put a space before the number, unlike the Chinese captions.
            Me.GroupBox0.Text = "EXP Input"
            Me.LabelInA1.Text = "EXP Input 1"
            Me.LabelInA2.Text = "EXP Input 2"
            Me.LabelInA3.Text = "EXP Input 3"
            Me.LabelInA4.Text = "EXP Input 4"
            Me.LabelInA5.Text = "EXP Input 5"
            Me.LabelInA6.Text = "EXP Input 6"
            Me.LabelInA7.Text = "EXP Input 7"
            Me.LabelInA8.Text = "EXP Input 8"
            Me.LabelInA9.Text = "EXP Input 9"
            Me.LabelInA10.Text = "EXP Input 10"
            Me.LabelInA11.Text = "EXP Input 11"
            Me.LabelInA12.Text = "EXP Input 12"
            Me.LabelInA13.Text = "EXP Input 13"
            Me.LabelInA14.Text = "EXP Input 14"
            Me.LabelInA15.Text = "EXP Input 15"
            Me.LabelInA16.Text = "EXP Input 16"

            ' Bank B again starts from 1 in English, matching the numbering used by the Chinese
            ' branches.
            Me.LabelInB1.Text = "EXP Input 1"
            Me.LabelInB2.Text = "EXP Input 2"
            Me.LabelInB3.Text = "EXP Input 3"
            Me.LabelInB4.Text = "EXP Input 4"
            Me.LabelInB5.Text = "EXP Input 5"
            Me.LabelInB6.Text = "EXP Input 6"
            Me.LabelInB7.Text = "EXP Input 7"
            Me.LabelInB8.Text = "EXP Input 8"
            Me.LabelInB9.Text = "EXP Input 9"
            Me.LabelInB10.Text = "EXP Input 10"
            Me.LabelInB11.Text = "EXP Input 11"
            Me.LabelInB12.Text = "EXP Input 12"
            Me.LabelInB13.Text = "EXP Input 13"
            Me.LabelInB14.Text = "EXP Input 14"
            Me.LabelInB15.Text = "EXP Input 15"
            Me.LabelInB16.Text = "EXP Input 16"

            ' Bank C completes the English set. Each branch assigns exactly the same 49 controls,
            ' so no caption keeps text from a previously applied language.
            Me.LabelInC1.Text = "EXP Input 1"
            Me.LabelInC2.Text = "EXP Input 2"
            Me.LabelInC3.Text = "EXP Input 3"
            Me.LabelInC4.Text = "EXP Input 4"
            Me.LabelInC5.Text = "EXP Input 5"
            Me.LabelInC6.Text = "EXP Input 6"
            Me.LabelInC7.Text = "EXP Input 7"
            Me.LabelInC8.Text = "EXP Input 8"
            Me.LabelInC9.Text = "EXP Input 9"
            Me.LabelInC10.Text = "EXP Input 10"
            Me.LabelInC11.Text = "EXP Input 11"
            Me.LabelInC12.Text = "EXP Input 12"
            Me.LabelInC13.Text = "EXP Input 13"
            Me.LabelInC14.Text = "EXP Input 14"
            Me.LabelInC15.Text = "EXP Input 15"
            ' Only Text changes here. The visibility, size and position of the labels are left as
            ' they were before this routine ran.
            Me.LabelInC16.Text = "EXP Input 16"
        End If
    End Sub

End Class
