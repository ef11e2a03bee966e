' Sets the visible text of this form's group box and its forty-eight input labels to simplified
' Chinese, traditional Chinese or English, according to the shared Common.Language setting. The
' work sits in one private method, Linguister, which reads the setting once per call and writes
' every caption through a single If/ElseIf/Else chain, with nothing cached. The labels fall into
' three banks named A, B and C of sixteen each, and each bank carries the numbers 1 to 16 rather
' than a running count. Because the method only assigns Text, calling it again after the language
' changes relabels the form in place.
Imports System.Windows.Forms
Imports NorleNix
Partial Public Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no parameters and returns nothing; its only input is Common.Language and its only
    ''' effect is on control captions. Each of the three branches assigns the same forty-nine
    ''' controls, so whichever branch runs, no control keeps text from an earlier language.
    ''' </summary>
    Private Sub Linguister()
        ' Only the two Chinese enum values get their own branch; any other value drops through to
        ' the English captions at the end.
        If Common.Language = Common._Language.简体中文 Then
            Me.GroupBox0.Text = "扩展输入模块"
            ' Captions carry only the port number and no bank letter, so input 5 of bank A and
            ' input 5 of bank B show identical text.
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

            ' Bank B restarts its numbering at 1 instead of continuing at 17. When adding or
            ' renaming a label, keep the same numbering in all three language branches, or the
            ' languages will disagree.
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

        ElseIf Common.Language = Common._Language.繁体中文 Then
            ' The traditional-script branch mirrors the simplified one label for label. A control
            ' added to one branch must be added to both others, since a missed assignment leaves
            ' that label showing whatever text it held before.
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
            ' English is the fallback for every language value not matched above. The group box
            ' heading and each label share the "EXP Input" stem, and the labels add a space and
            ' the port number. For example, LabelInC16 shows "EXP Input 16".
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

            ' Bank C, the last of the three, again runs from 1 to 16, matching banks A and B.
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
            Me.LabelInC16.Text = "EXP Input 16"
        End If

    End Sub

End Class
