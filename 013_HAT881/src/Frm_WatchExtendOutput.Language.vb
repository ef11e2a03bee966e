' Supplies the text shown on the expansion-output form, in two parts. One part formats raw 16-bit
' angle words for display. The other sets the captions of the group box and of three banks of
' sixteen output labels, named A, B and C. It reads the shared Common.Language setting and writes
' simplified Chinese, traditional Chinese or English text. No state is kept here besides the
' control captions themselves.
Imports NorleNix

Partial Public Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a raw unsigned word into a degree string. Two reserved words become fixed marker
    ''' strings. Any other word goes through SharedFun.Cint16, is divided by 10 and is formatted
    ''' with at most one decimal place.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UInt16) As String   '角度值
        ' The reserved words are compared on the raw unsigned value before any conversion, so
        ' 0x7FFF and 0x7FFE never reach the numeric formatting below.
        If value = &H7FFF Then
            Return "++++" & "°"
        ElseIf value = &H7FFE Then
            Return "####" & "°"
        Else
            ' For example, if SharedFun.Cint16 returns 1234, the result is "123.4°". If it returns
            ' 1230, the "0.#" pattern drops the zero decimal and gives "123°". Format follows the
            ' current culture, so the decimal separator can differ between machines.
            Return Format(SharedFun.Cint16(value) / 10, "0.#") & "°"
        End If
    End Function


    ''' <summary>
    ''' Sets every caption on this form for the active language. Each branch assigns the same 49
    ''' controls: the group box plus labels A1–A16, B1–B16 and C1–C16. Running it again after a
    ''' language change therefore replaces all text. A label added to only one branch would keep
    ''' whatever text it last had when another language is active.
    ''' </summary>
    Private Sub Linguister()
        ' Exact match on the simplified Chinese enum value. Any value that matches neither Chinese
        ' branch falls through to English.
        If Common.Language = Common._Language.简体中文 Then
            Me.GroupBox0.Text = "扩展输出模块"

            ' Bank A is numbered 1 to 16 in its captions.
            Me.LabelOutA1.Text = "可编程输出口1"
            Me.LabelOutA2.Text = "可编程输出口2"
            Me.LabelOutA3.Text = "可编程输出口3"
            Me.LabelOutA4.Text = "可编程输出口4"
            Me.LabelOutA5.Text = "可编程输出口5"
            Me.LabelOutA6.Text = "可编程输出口6"
            Me.LabelOutA7.Text = "可编程输出口7"
            Me.LabelOutA8.Text = "可编程输出口8"
            Me.LabelOutA9.Text = "可编程输出口9"
            Me.LabelOutA10.Text = "可编程输出口10"
            Me.LabelOutA11.Text = "可编程输出口11"
            Me.LabelOutA12.Text = "可编程输出口12"
            Me.LabelOutA13.Text = "可编程输出口13"
            Me.LabelOutA14.Text = "可编程输出口14"
            Me.LabelOutA15.Text = "可编程输出口15"
            Me.LabelOutA16.Text = "可编程输出口16"

            ' Bank B starts again at 1, so its captions are the same strings as bank A's. The
            ' banks can only be told apart by where their labels sit on the form.
            Me.LabelOutB1.Text = "可编程输出口1"
            Me.LabelOutB2.Text = "可编程输出口2"
            Me.LabelOutB3.Text = "可编程输出口3"
            Me.LabelOutB4.Text = "可编程输出口4"
            Me.LabelOutB5.Text = "可编程输出口5"
            Me.LabelOutB6.Text = "可编程输出口6"
            Me.LabelOutB7.Text = "可编程输出口7"
            Me.LabelOutB8.Text = "可编程输出口8"
            Me.LabelOutB9.Text = "可编程输出口9"
            Me.LabelOutB10.Text = "可编程输出口10"
            Me.LabelOutB11.Text = "可编程输出口11"
            Me.LabelOutB12.Text = "可编程输出口12"
            Me.LabelOutB13.Text = "可编程输出口13"
            Me.LabelOutB14.Text = "可编程输出口14"
            Me.LabelOutB15.Text = "可编程输出口15"
            Me.LabelOutB16.Text = "可编程输出口16"

            ' Bank C also restarts at 1 and repeats the same sixteen captions as banks A and B.
            Me.LabelOutC1.Text = "可编程输出口1"
            Me.LabelOutC2.Text = "可编程输出口2"
            Me.LabelOutC3.Text = "可编程输出口3"
            Me.LabelOutC4.Text = "可编程输出口4"
            Me.LabelOutC5.Text = "可编程输出口5"
            Me.LabelOutC6.Text = "可编程输出口6"
            Me.LabelOutC7.Text = "可编程输出口7"
            Me.LabelOutC8.Text = "可编程输出口8"
            Me.LabelOutC9.Text = "可编程输出口9"
            Me.LabelOutC10.Text = "可编程输出口10"
            Me.LabelOutC11.Text = "可编程输出口11"
            Me.LabelOutC12.Text = "可编程输出口12"
            Me.LabelOutC13.Text = "可编程输出口13"
            Me.LabelOutC14.Text = "可编程输出口14"
            Me.LabelOutC15.Text = "可编程输出口15"
            Me.LabelOutC16.Text = "可编程输出口16"

        ElseIf Common.Language = Common._Language.繁体中文 Then
            ' The traditional Chinese branch mirrors the simplified branch line for line, with
            ' only the characters changed.
            Me.GroupBox0.Text = "擴展輸出模組"

            ' Same A/B/C layout and 1–16 numbering as the simplified branch, so the two branches
            ' should be edited together.
            Me.LabelOutA1.Text = "可編程輸出口1"
            Me.LabelOutA2.Text = "可編程輸出口2"
            Me.LabelOutA3.Text = "可編程輸出口3"
            Me.LabelOutA4.Text = "可編程輸出口4"
            Me.LabelOutA5.Text = "可編程輸出口5"
            Me.LabelOutA6.Text = "可編程輸出口6"
            Me.LabelOutA7.Text = "可編程輸出口7"
            Me.LabelOutA8.Text = "可編程輸出口8"
            Me.LabelOutA9.Text = "可編程輸出口9"
            Me.LabelOutA10.Text = "可編程輸出口10"
            Me.LabelOutA11.Text = "可編程輸出口11"
            Me.LabelOutA12.Text = "可編程輸出口12"
            Me.LabelOutA13.Text = "可編程輸出口13"
            Me.LabelOutA14.Text = "可編程輸出口14"
            Me.LabelOutA15.Text = "可編程輸出口15"
            Me.LabelOutA16.Text = "可編程輸出口16"

            Me.LabelOutB1.Text = "可編程輸出口1"
            Me.LabelOutB2.Text = "可編程輸出口2"
            Me.LabelOutB3.Text = "可編程輸出口3"
            Me.LabelOutB4.Text = "可編程輸出口4"
            Me.LabelOutB5.Text = "可編程輸出口5"
            Me.LabelOutB6.Text = "可編程輸出口6"
            Me.LabelOutB7.Text = "可編程輸出口7"
            Me.LabelOutB8.Text = "可編程輸出口8"
            Me.LabelOutB9.Text = "可編程輸出口9"
            Me.LabelOutB10.Text = "可編程輸出口10"
            Me.LabelOutB11.Text = "可編程輸出口11"
            Me.LabelOutB12.Text = "可編程輸出口12"
            Me.LabelOutB13.Text = "可編程輸出口13"
            Me.LabelOutB14.Text = "可編程輸出口14"
            Me.LabelOutB15.Text = "可編程輸出口15"
            Me.LabelOutB16.Text = "可編程輸出口16"

            Me.LabelOutC1.Text = "可編程輸出口1"
            Me.LabelOutC2.Text = "可編程輸出口2"
            Me.LabelOutC3.Text = "可編程輸出口3"
            Me.LabelOutC4.Text = "可編程輸出口4"
            Me.LabelOutC5.Text = "可編程輸出口5"
            Me.LabelOutC6.Text = "可編程輸出口6"
            Me.LabelOutC7.Text = "可編程輸出口7"
            Me.LabelOutC8.Text = "可編程輸出口8"
            Me.LabelOutC9.Text = "可編程輸出口9"
            Me.LabelOutC10.Text = "可編程輸出口10"
            Me.LabelOutC11.Text = "可編程輸出口11"
            Me.LabelOutC12.Text = "可編程輸出口12"
            Me.LabelOutC13.Text = "可編程輸出口13"
            Me.LabelOutC14.Text = "可編程輸出口14"
            Me.LabelOutC15.Text = "可編程輸出口15"
            Me.LabelOutC16.Text = "可編程輸出口16"
        Else
            ' Fallback branch for every other language value, so English is what the user sees
            ' when the setting is neither Chinese variant.
            Me.GroupBox0.Text = "EXP Output"

            ' English captions put a space before the number, unlike the Chinese captions, where
            ' the digit follows the text directly.
            Me.LabelOutA1.Text = "EXP Output 1"
            Me.LabelOutA2.Text = "EXP Output 2"
            Me.LabelOutA3.Text = "EXP Output 3"
            Me.LabelOutA4.Text = "EXP Output 4"
            Me.LabelOutA5.Text = "EXP Output 5"
            Me.LabelOutA6.Text = "EXP Output 6"
            Me.LabelOutA7.Text = "EXP Output 7"
            Me.LabelOutA8.Text = "EXP Output 8"
            Me.LabelOutA9.Text = "EXP Output 9"
            Me.LabelOutA10.Text = "EXP Output 10"
            Me.LabelOutA11.Text = "EXP Output 11"
            Me.LabelOutA12.Text = "EXP Output 12"
            Me.LabelOutA13.Text = "EXP Output 13"
            Me.LabelOutA14.Text = "EXP Output 14"
            Me.LabelOutA15.Text = "EXP Output 15"
            Me.LabelOutA16.Text = "EXP Output 16"

            Me.LabelOutB1.Text = "EXP Output 1"
            Me.LabelOutB2.Text = "EXP Output 2"
            Me.LabelOutB3.Text = "EXP Output 3"
            Me.LabelOutB4.Text = "EXP Output 4"
            Me.LabelOutB5.Text = "EXP Output 5"
            Me.LabelOutB6.Text = "EXP Output 6"
            Me.LabelOutB7.Text = "EXP Output 7"
            Me.LabelOutB8.Text = "EXP Output 8"
            Me.LabelOutB9.Text = "EXP Output 9"
            Me.LabelOutB10.Text = "EXP Output 10"
            Me.LabelOutB11.Text = "EXP Output 11"
            Me.LabelOutB12.Text = "EXP Output 12"
            Me.LabelOutB13.Text = "EXP Output 13"
            Me.LabelOutB14.Text = "EXP Output 14"
            Me.LabelOutB15.Text = "EXP Output 15"
            Me.LabelOutB16.Text = "EXP Output 16"

            ' Bank C closes the fallback branch with the same sixteen captions as banks A and B.
            ' The set of controls assigned here must stay identical to the two branches above.
            Me.LabelOutC1.Text = "EXP Output 1"
            Me.LabelOutC2.Text = "EXP Output 2"
            Me.LabelOutC3.Text = "EXP Output 3"
            Me.LabelOutC4.Text = "EXP Output 4"
            Me.LabelOutC5.Text = "EXP Output 5"
            Me.LabelOutC6.Text = "EXP Output 6"
            Me.LabelOutC7.Text = "EXP Output 7"
            Me.LabelOutC8.Text = "EXP Output 8"
            Me.LabelOutC9.Text = "EXP Output 9"
            Me.LabelOutC10.Text = "EXP Output 10"
            Me.LabelOutC11.Text = "EXP Output 11"
            Me.LabelOutC12.Text = "EXP Output 12"
            Me.LabelOutC13.Text = "EXP Output 13"
            Me.LabelOutC14.Text = "EXP Output 14"
            Me.LabelOutC15.Text = "EXP Output 15"
            Me.LabelOutC16.Text = "EXP Output 16"

        End If
    End Sub
End Class
