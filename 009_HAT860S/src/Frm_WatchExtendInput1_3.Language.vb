' Holds the localization part of a form that shows three blocks of sixteen input labels, labelled
' A, B and C, under a single group box caption. Its one method picks the caption set from the
' shared NorleNix.Common.Language value and writes it straight into the controls' Text properties,
' so the form's designer part must have created GroupBox0 and all LabelIn controls before it runs.
' Otherwise the first assignment hits a Nothing reference and throws. Changing the language later
' means calling the method again, since nothing here reacts to the value changing.
Partial Public Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the group box caption and all 48 labels for the current NorleNix.Common.Language value.
    ''' It only assigns Text, so a control left out of a branch keeps whatever text it had before.
    ''' Any label added to the form needs a line in all three branches.
    ''' </summary>
    Private Sub Linguister()
        ' Only two values get Chinese text: 0 selects simplified and 2 selects traditional. Every
        ' other value, including 1, negative numbers or anything out of range, falls through to
        ' the English Else branch, so an unknown setting never leaves the labels untouched.
        If NorleNix.Common.Language = 0 Then '简体中文
            ' The simplified caption means "expansion input module", and each label reads
            ' "programmable input port" with its number appended directly, with no space.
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

            ' Block B repeats block A's strings exactly, with numbering restarting at 1.
            ' LabelInB1, LabelInA1 and LabelInC1 all show the same caption, so only a label's
            ' position on the form tells the blocks apart.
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

            ' Block C follows the same pattern. LabelInC16 shows port 16, not 48, because the
            ' number in each text is the control's own suffix, not a running count across blocks.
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

        ElseIf NorleNix.Common.Language = 2 Then '繁体中文
            ' The traditional branch mirrors the simplified one line for line, with the same 49
            ' assignments in traditional characters. Keeping both Chinese branches in the same
            ' order makes a missing or mismatched control easy to spot when comparing them.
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
            ' The English wording, "EXP Input", is shorter than the Chinese "programmable input
            ' port" phrasing. A label sized to fit one language's text may therefore look
            ' different in the other.
            Me.GroupBox0.Text = "EXP Input"

            ' Unlike the Chinese strings, the English text has a space before the number. For
            ' example, LabelInA10 becomes "EXP Input 10" here but ends in "输入口10" in the
            ' simplified branch.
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

            ' As in the Chinese branches, block B reuses block A's English captions unchanged, so
            ' the three blocks stay identical in every language.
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

            ' This is the final block of the English fallback. Any new label added to block C
            ' needs its matching line here as well as in both Chinese branches.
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
