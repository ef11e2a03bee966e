' Switches the visible text of an expansion-input monitoring form between Simplified Chinese,
' Traditional Chinese and English. The one private method reads the shared language setting and
' writes a fixed caption to the group box and to three banks of sixteen labels. Banks A, B and C
' get identical texts, numbered 1 to 16 within each bank, so labels in different banks can be told
' apart only by which control shows them, not by their wording. The method keeps no state of its
' own, and each call overwrites whatever text the controls held before.
Imports NorleNix.Common


Partial Public Class Frm_WatchExtendInput4_6
    Inherits System.Windows.Forms.Form

#Region "语言设置函数"

    ''' <summary>
    ''' Sets the caption of GroupBox0 and all 48 input labels, sixteen in each of banks A, B and C,
    ''' in the language held by NorleNix.Common.Language. Text changes only when this runs, so a
    ''' later language change shows only after it is called again.
    ''' </summary>
    Private Sub Linguister()

        ' The branches are tried in order and exactly one runs per call, so every control is
        ' written once whatever value the setting holds.
        If NorleNix.Common.Language = NorleNix.Common._Language.简体中文 Then
            ' In Simplified Chinese the caption reads "extension input module" and each label
            ' reads "programmable input port" followed by its number.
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

            ' Bank B repeats bank A's texts one for one; for example, LabelInB5 gets the same text
            ' as LabelInA5. A label added to any bank needs a line in all three branches, or it
            ' keeps its earlier text after a language switch.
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

            ' Bank C restarts at 1 like bank B, so a Chinese label such as "programmable input
            ' port 3" appears three times on the form.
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
        ElseIf (NorleNix.Common.Language = NorleNix.Common._Language.繁体中文) Then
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

            ' Bank B mirrors bank A here as well, so the texts of any one bank can be edited only
            ' by changing that bank's sixteen lines.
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

            ' Bank C completes the Traditional Chinese set, keeping the 1 to 16 numbering.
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
            ' The English wording is "EXP Input" rather than a literal rendering of the Chinese
            ' "programmable input port", so the languages do not match word for word.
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

            ' English bank B texts are identical to bank A's, following the same pattern as the
            ' Chinese branches.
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

            ' Bank C again numbers from 1, so "EXP Input 1" appears on three labels at once.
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
            ' This is the last of the 48 label writes in this branch. With GroupBox0 written first
            ' in every branch, each call updates 49 controls.
            Me.LabelInC16.Text = "EXP Input 16"
        End If
    End Sub


#End Region

End Class
