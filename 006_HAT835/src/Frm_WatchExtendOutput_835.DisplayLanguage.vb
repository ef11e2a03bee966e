' Refreshes three banks of sixteen LED picture boxes (A, B and C) on a timer, and sets the
' captions of their labels in the current display language. On each Timer1 tick the code does one
' of two things. It either grays every picture box in Panel1, Panel2 and Panel3, or it passes each
' box to SetLedOutPut along with two values from one of three BigConfig lists, a fixed number for
' the bank and the box's position within that bank. The tick handler reads the error flags, the
' two controller names and the lists from the imported modules, and only assigns images itself.
' Linguister changes only label and group box text, and GetValuePh is a standalone formatter that
' turns a raw 16-bit reading into a degree string.
Imports NorleNix
Imports NorleNix.SharedFun
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendOutput_835
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds every LED on each tick instead of tracking what changed, so any state the display
    ''' missed is corrected on the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Any one of three conditions grays the whole display: a data error, a communication
        ' error, or ContrMonitorName differing from ContrConfigName. Or, unlike OrElse, evaluates
        ' all three operands every tick.
        If (ComData_Err) Or (Com_Err) Or (ContrMonitorName <> ContrConfigName) Then
            ' Each loop casts every child control of its panel to PictureBox, so a panel must hold
            ' only picture boxes. Any other control placed there would raise an
            ' InvalidCastException here.
            For Each P01 As PictureBox In Panel1.Controls
                P01.Image = My.Resources.LED_Gray
            Next

            ' Same graying for the second panel. Together the three loops reset every LED, not
            ' just the 48 that the other branch updates.
            For Each P02 As PictureBox In Panel2.Controls
                P02.Image = My.Resources.LED_Gray
            Next

            For Each P03 As PictureBox In Panel3.Controls
                P03.Image = My.Resources.LED_Gray
            Next

        Else
            ' Bank A takes its values from BigConfig_4300 in pairs. Output n passes element 2n+2
            ' as the first argument and element 2n+1 as the second, so output 1 uses 4 and 3, and
            ' output 16 uses 34 and 33. The third argument stays 18 for the whole bank, and the
            ' fourth counts 0 to 15, one less than the output number. Elements 0 to 2 are never
            ' read here.
            SetLedOutPut(BigConfig_4300.ConfigList(4).ModValue, BigConfig_4300.ConfigList(3).ModValue, 18, 0, PictureBoxOutA1, True)
            SetLedOutPut(BigConfig_4300.ConfigList(6).ModValue, BigConfig_4300.ConfigList(5).ModValue, 18, 1, PictureBoxOutA2, True)
            SetLedOutPut(BigConfig_4300.ConfigList(8).ModValue, BigConfig_4300.ConfigList(7).ModValue, 18, 2, PictureBoxOutA3, True)
            SetLedOutPut(BigConfig_4300.ConfigList(10).ModValue, BigConfig_4300.ConfigList(9).ModValue, 18, 3, PictureBoxOutA4, True)
            SetLedOutPut(BigConfig_4300.ConfigList(12).ModValue, BigConfig_4300.ConfigList(11).ModValue, 18, 4, PictureBoxOutA5, True)
            SetLedOutPut(BigConfig_4300.ConfigList(14).ModValue, BigConfig_4300.ConfigList(13).ModValue, 18, 5, PictureBoxOutA6, True)
            SetLedOutPut(BigConfig_4300.ConfigList(16).ModValue, BigConfig_4300.ConfigList(15).ModValue, 18, 6, PictureBoxOutA7, True)
            SetLedOutPut(BigConfig_4300.ConfigList(18).ModValue, BigConfig_4300.ConfigList(17).ModValue, 18, 7, PictureBoxOutA8, True)
            SetLedOutPut(BigConfig_4300.ConfigList(20).ModValue, BigConfig_4300.ConfigList(19).ModValue, 18, 8, PictureBoxOutA9, True)
            SetLedOutPut(BigConfig_4300.ConfigList(22).ModValue, BigConfig_4300.ConfigList(21).ModValue, 18, 9, PictureBoxOutA10, True)
            SetLedOutPut(BigConfig_4300.ConfigList(24).ModValue, BigConfig_4300.ConfigList(23).ModValue, 18, 10, PictureBoxOutA11, True)
            SetLedOutPut(BigConfig_4300.ConfigList(26).ModValue, BigConfig_4300.ConfigList(25).ModValue, 18, 11, PictureBoxOutA12, True)
            SetLedOutPut(BigConfig_4300.ConfigList(28).ModValue, BigConfig_4300.ConfigList(27).ModValue, 18, 12, PictureBoxOutA13, True)
            SetLedOutPut(BigConfig_4300.ConfigList(30).ModValue, BigConfig_4300.ConfigList(29).ModValue, 18, 13, PictureBoxOutA14, True)
            SetLedOutPut(BigConfig_4300.ConfigList(32).ModValue, BigConfig_4300.ConfigList(31).ModValue, 18, 14, PictureBoxOutA15, True)
            SetLedOutPut(BigConfig_4300.ConfigList(34).ModValue, BigConfig_4300.ConfigList(33).ModValue, 18, 15, PictureBoxOutA16, True)

            ' Bank B repeats the same index pattern on BigConfig_4400 with 19 as the third
            ' argument. Output B5, for instance, gets elements 12 and 11 and position 4.
            SetLedOutPut(BigConfig_4400.ConfigList(4).ModValue, BigConfig_4400.ConfigList(3).ModValue, 19, 0, PictureBoxOutB1, True)
            SetLedOutPut(BigConfig_4400.ConfigList(6).ModValue, BigConfig_4400.ConfigList(5).ModValue, 19, 1, PictureBoxOutB2, True)
            SetLedOutPut(BigConfig_4400.ConfigList(8).ModValue, BigConfig_4400.ConfigList(7).ModValue, 19, 2, PictureBoxOutB3, True)
            SetLedOutPut(BigConfig_4400.ConfigList(10).ModValue, BigConfig_4400.ConfigList(9).ModValue, 19, 3, PictureBoxOutB4, True)
            SetLedOutPut(BigConfig_4400.ConfigList(12).ModValue, BigConfig_4400.ConfigList(11).ModValue, 19, 4, PictureBoxOutB5, True)
            SetLedOutPut(BigConfig_4400.ConfigList(14).ModValue, BigConfig_4400.ConfigList(13).ModValue, 19, 5, PictureBoxOutB6, True)
            SetLedOutPut(BigConfig_4400.ConfigList(16).ModValue, BigConfig_4400.ConfigList(15).ModValue, 19, 6, PictureBoxOutB7, True)
            SetLedOutPut(BigConfig_4400.ConfigList(18).ModValue, BigConfig_4400.ConfigList(17).ModValue, 19, 7, PictureBoxOutB8, True)
            SetLedOutPut(BigConfig_4400.ConfigList(20).ModValue, BigConfig_4400.ConfigList(19).ModValue, 19, 8, PictureBoxOutB9, True)
            SetLedOutPut(BigConfig_4400.ConfigList(22).ModValue, BigConfig_4400.ConfigList(21).ModValue, 19, 9, PictureBoxOutB10, True)
            SetLedOutPut(BigConfig_4400.ConfigList(24).ModValue, BigConfig_4400.ConfigList(23).ModValue, 19, 10, PictureBoxOutB11, True)
            SetLedOutPut(BigConfig_4400.ConfigList(26).ModValue, BigConfig_4400.ConfigList(25).ModValue, 19, 11, PictureBoxOutB12, True)
            SetLedOutPut(BigConfig_4400.ConfigList(28).ModValue, BigConfig_4400.ConfigList(27).ModValue, 19, 12, PictureBoxOutB13, True)
            SetLedOutPut(BigConfig_4400.ConfigList(30).ModValue, BigConfig_4400.ConfigList(29).ModValue, 19, 13, PictureBoxOutB14, True)
            SetLedOutPut(BigConfig_4400.ConfigList(32).ModValue, BigConfig_4400.ConfigList(31).ModValue, 19, 14, PictureBoxOutB15, True)
            SetLedOutPut(BigConfig_4400.ConfigList(34).ModValue, BigConfig_4400.ConfigList(33).ModValue, 19, 15, PictureBoxOutB16, True)

            ' Bank C does the same on BigConfig_4500 with 20. Changing how many outputs a bank has
            ' means editing both this call list and the panel contents that the error branch
            ' grays.
            SetLedOutPut(BigConfig_4500.ConfigList(4).ModValue, BigConfig_4500.ConfigList(3).ModValue, 20, 0, PictureBoxOutC1, True)
            SetLedOutPut(BigConfig_4500.ConfigList(6).ModValue, BigConfig_4500.ConfigList(5).ModValue, 20, 1, PictureBoxOutC2, True)
            SetLedOutPut(BigConfig_4500.ConfigList(8).ModValue, BigConfig_4500.ConfigList(7).ModValue, 20, 2, PictureBoxOutC3, True)
            SetLedOutPut(BigConfig_4500.ConfigList(10).ModValue, BigConfig_4500.ConfigList(9).ModValue, 20, 3, PictureBoxOutC4, True)
            SetLedOutPut(BigConfig_4500.ConfigList(12).ModValue, BigConfig_4500.ConfigList(11).ModValue, 20, 4, PictureBoxOutC5, True)
            SetLedOutPut(BigConfig_4500.ConfigList(14).ModValue, BigConfig_4500.ConfigList(13).ModValue, 20, 5, PictureBoxOutC6, True)
            SetLedOutPut(BigConfig_4500.ConfigList(16).ModValue, BigConfig_4500.ConfigList(15).ModValue, 20, 6, PictureBoxOutC7, True)
            SetLedOutPut(BigConfig_4500.ConfigList(18).ModValue, BigConfig_4500.ConfigList(17).ModValue, 20, 7, PictureBoxOutC8, True)
            SetLedOutPut(BigConfig_4500.ConfigList(20).ModValue, BigConfig_4500.ConfigList(19).ModValue, 20, 8, PictureBoxOutC9, True)
            SetLedOutPut(BigConfig_4500.ConfigList(22).ModValue, BigConfig_4500.ConfigList(21).ModValue, 20, 9, PictureBoxOutC10, True)
            SetLedOutPut(BigConfig_4500.ConfigList(24).ModValue, BigConfig_4500.ConfigList(23).ModValue, 20, 10, PictureBoxOutC11, True)
            SetLedOutPut(BigConfig_4500.ConfigList(26).ModValue, BigConfig_4500.ConfigList(25).ModValue, 20, 11, PictureBoxOutC12, True)
            SetLedOutPut(BigConfig_4500.ConfigList(28).ModValue, BigConfig_4500.ConfigList(27).ModValue, 20, 12, PictureBoxOutC13, True)
            SetLedOutPut(BigConfig_4500.ConfigList(30).ModValue, BigConfig_4500.ConfigList(29).ModValue, 20, 13, PictureBoxOutC14, True)
            SetLedOutPut(BigConfig_4500.ConfigList(32).ModValue, BigConfig_4500.ConfigList(31).ModValue, 20, 14, PictureBoxOutC15, True)
            SetLedOutPut(BigConfig_4500.ConfigList(34).ModValue, BigConfig_4500.ConfigList(33).ModValue, 20, 15, PictureBoxOutC16, True)

         End If
    End Sub

    ''' <summary>
    ''' Turns a raw 16-bit phase reading into text with a degree sign. Two reserved codes skip the
    ''' arithmetic and map to fixed marker strings. Every other value goes through Cint16, is
    ''' divided by ten and is then formatted.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UShort) As String

        '相位
        If (value = &H7FFF) Then
            ' &H7FFF (32767) is checked before any conversion, so this code never reaches the
            ' division.
            Return "++++°"
        ElseIf (value = &H7FFE) Then
            ' &H7FFE (32766) likewise gets its own marker instead of a number. Any code one lower
            ' is treated as an ordinary reading.
            Return "####°"

        Else
            ' Dividing by ten gives tenths of a degree. The "0.#" pattern keeps at most one
            ' decimal and drops the point when that decimal is zero: a converted value of 1234
            ' prints as "123.4°" and 900 prints as "90°".
            Return Format(Cint16(value) / 10, "0.#") + "°"
        End If

    End Function

    '设置语言
    Private Sub Linguister()
        ' Picks one of three caption sets from Common.Language: simplified Chinese, traditional
        ' Chinese, or English for any other member of _Language.
        If (Common.Language = Common._Language.简体中文) Then

            ' Each branch must set GroupBox0 and all 48 labels. A label left out of a branch keeps
            ' whatever caption an earlier call gave it.
            GroupBox0.Text = ("扩展输出模块")

            ' Labels are numbered 1 to 16 within each bank, so the caption text alone does not
            ' show which bank a label belongs to.
            LabelOutA1.Text = ("可编程输出口1")
            LabelOutA2.Text = ("可编程输出口2")
            LabelOutA3.Text = ("可编程输出口3")
            LabelOutA4.Text = ("可编程输出口4")
            LabelOutA5.Text = ("可编程输出口5")
            LabelOutA6.Text = ("可编程输出口6")
            LabelOutA7.Text = ("可编程输出口7")
            LabelOutA8.Text = ("可编程输出口8")
            LabelOutA9.Text = ("可编程输出口9")
            LabelOutA10.Text = ("可编程输出口10")
            LabelOutA11.Text = ("可编程输出口11")
            LabelOutA12.Text = ("可编程输出口12")
            LabelOutA13.Text = ("可编程输出口13")
            LabelOutA14.Text = ("可编程输出口14")
            LabelOutA15.Text = ("可编程输出口15")
            LabelOutA16.Text = ("可编程输出口16")

            ' Bank B labels reuse the exact captions of bank A.
            LabelOutB1.Text = ("可编程输出口1")
            LabelOutB2.Text = ("可编程输出口2")
            LabelOutB3.Text = ("可编程输出口3")
            LabelOutB4.Text = ("可编程输出口4")
            LabelOutB5.Text = ("可编程输出口5")
            LabelOutB6.Text = ("可编程输出口6")
            LabelOutB7.Text = ("可编程输出口7")
            LabelOutB8.Text = ("可编程输出口8")
            LabelOutB9.Text = ("可编程输出口9")
            LabelOutB10.Text = ("可编程输出口10")
            LabelOutB11.Text = ("可编程输出口11")
            LabelOutB12.Text = ("可编程输出口12")
            LabelOutB13.Text = ("可编程输出口13")
            LabelOutB14.Text = ("可编程输出口14")
            LabelOutB15.Text = ("可编程输出口15")
            LabelOutB16.Text = ("可编程输出口16")

            ' Bank C labels reuse them as well. Adding an output means adding a label line in all
            ' three language branches.
            LabelOutC1.Text = ("可编程输出口1")
            LabelOutC2.Text = ("可编程输出口2")
            LabelOutC3.Text = ("可编程输出口3")
            LabelOutC4.Text = ("可编程输出口4")
            LabelOutC5.Text = ("可编程输出口5")
            LabelOutC6.Text = ("可编程输出口6")
            LabelOutC7.Text = ("可编程输出口7")
            LabelOutC8.Text = ("可编程输出口8")
            LabelOutC9.Text = ("可编程输出口9")
            LabelOutC10.Text = ("可编程输出口10")
            LabelOutC11.Text = ("可编程输出口11")
            LabelOutC12.Text = ("可编程输出口12")
            LabelOutC13.Text = ("可编程输出口13")
            LabelOutC14.Text = ("可编程输出口14")
            LabelOutC15.Text = ("可编程输出口15")
            LabelOutC16.Text = ("可编程输出口16")


        ElseIf (Common.Language = Common._Language.繁体中文) Then
            ' The traditional Chinese branch mirrors the simplified one label for label, so keep
            ' the two in step.
            GroupBox0.Text = ("擴展輸出模組")

            LabelOutA1.Text = ("可編程輸出口1")
            LabelOutA2.Text = ("可編程輸出口2")
            LabelOutA3.Text = ("可編程輸出口3")
            LabelOutA4.Text = ("可編程輸出口4")
            LabelOutA5.Text = ("可編程輸出口5")
            LabelOutA6.Text = ("可編程輸出口6")
            LabelOutA7.Text = ("可編程輸出口7")
            LabelOutA8.Text = ("可編程輸出口8")
            LabelOutA9.Text = ("可編程輸出口9")
            LabelOutA10.Text = ("可編程輸出口10")
            LabelOutA11.Text = ("可編程輸出口11")
            LabelOutA12.Text = ("可編程輸出口12")
            LabelOutA13.Text = ("可編程輸出口13")
            LabelOutA14.Text = ("可編程輸出口14")
            LabelOutA15.Text = ("可編程輸出口15")
            LabelOutA16.Text = ("可編程輸出口16")

            LabelOutB1.Text = ("可編程輸出口1")
            LabelOutB2.Text = ("可編程輸出口2")
            LabelOutB3.Text = ("可編程輸出口3")
            LabelOutB4.Text = ("可編程輸出口4")
            LabelOutB5.Text = ("可編程輸出口5")
            LabelOutB6.Text = ("可編程輸出口6")
            LabelOutB7.Text = ("可編程輸出口7")
            LabelOutB8.Text = ("可編程輸出口8")
            LabelOutB9.Text = ("可編程輸出口9")
            LabelOutB10.Text = ("可編程輸出口10")
            LabelOutB11.Text = ("可編程輸出口11")
            LabelOutB12.Text = ("可編程輸出口12")
            LabelOutB13.Text = ("可編程輸出口13")
            LabelOutB14.Text = ("可編程輸出口14")
            LabelOutB15.Text = ("可編程輸出口15")
            LabelOutB16.Text = ("可編程輸出口16")

            LabelOutC1.Text = ("可編程輸出口1")
            LabelOutC2.Text = ("可編程輸出口2")
            LabelOutC3.Text = ("可編程輸出口3")
            LabelOutC4.Text = ("可編程輸出口4")
            LabelOutC5.Text = ("可編程輸出口5")
            LabelOutC6.Text = ("可編程輸出口6")
            LabelOutC7.Text = ("可編程輸出口7")
            LabelOutC8.Text = ("可編程輸出口8")
            LabelOutC9.Text = ("可編程輸出口9")
            LabelOutC10.Text = ("可編程輸出口10")
            LabelOutC11.Text = ("可編程輸出口11")
            LabelOutC12.Text = ("可編程輸出口12")
            LabelOutC13.Text = ("可編程輸出口13")
            LabelOutC14.Text = ("可編程輸出口14")
            LabelOutC15.Text = ("可編程輸出口15")
            LabelOutC16.Text = ("可編程輸出口16")

        Else
            ' Fallback branch, reached for every language value not matched above.
            GroupBox0.Text = ("EXP Output")

            ' English captions put a space before the number, while the Chinese captions append it
            ' directly.
            LabelOutA1.Text = ("EXP Output 1")
            LabelOutA2.Text = ("EXP Output 2")
            LabelOutA3.Text = ("EXP Output 3")
            LabelOutA4.Text = ("EXP Output 4")
            LabelOutA5.Text = ("EXP Output 5")
            LabelOutA6.Text = ("EXP Output 6")
            LabelOutA7.Text = ("EXP Output 7")
            LabelOutA8.Text = ("EXP Output 8")
            LabelOutA9.Text = ("EXP Output 9")
            LabelOutA10.Text = ("EXP Output 10")
            LabelOutA11.Text = ("EXP Output 11")
            LabelOutA12.Text = ("EXP Output 12")
            LabelOutA13.Text = ("EXP Output 13")
            LabelOutA14.Text = ("EXP Output 14")
            LabelOutA15.Text = ("EXP Output 15")
            LabelOutA16.Text = ("EXP Output 16")

            LabelOutB1.Text = ("EXP Output 1")
            LabelOutB2.Text = ("EXP Output 2")
            LabelOutB3.Text = ("EXP Output 3")
            LabelOutB4.Text = ("EXP Output 4")
            LabelOutB5.Text = ("EXP Output 5")
            LabelOutB6.Text = ("EXP Output 6")
            LabelOutB7.Text = ("EXP Output 7")
            LabelOutB8.Text = ("EXP Output 8")
            LabelOutB9.Text = ("EXP Output 9")
            LabelOutB10.Text = ("EXP Output 10")
            LabelOutB11.Text = ("EXP Output 11")
            LabelOutB12.Text = ("EXP Output 12")
            LabelOutB13.Text = ("EXP Output 13")
            LabelOutB14.Text = ("EXP Output 14")
            LabelOutB15.Text = ("EXP Output 15")
            LabelOutB16.Text = ("EXP Output 16")

            LabelOutC1.Text = ("EXP Output 1")
            LabelOutC2.Text = ("EXP Output 2")
            LabelOutC3.Text = ("EXP Output 3")
            LabelOutC4.Text = ("EXP Output 4")
            LabelOutC5.Text = ("EXP Output 5")
            LabelOutC6.Text = ("EXP Output 6")
            LabelOutC7.Text = ("EXP Output 7")
            LabelOutC8.Text = ("EXP Output 8")
            LabelOutC9.Text = ("EXP Output 9")
            LabelOutC10.Text = ("EXP Output 10")
            LabelOutC11.Text = ("EXP Output 11")
            LabelOutC12.Text = ("EXP Output 12")
            LabelOutC13.Text = ("EXP Output 13")
            LabelOutC14.Text = ("EXP Output 14")
            LabelOutC15.Text = ("EXP Output 15")
            LabelOutC16.Text = ("EXP Output 16")
        End If
    End Sub

End Class
