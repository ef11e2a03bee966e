' Shows the live state of three expansion output modules, A, B and C, with 16 outputs each, as LED
' pictures and as labels in the chosen display language. On each tick, Timer1_Tick first checks
' the shared communication error flags and the two controller names. If any of them fails, every
' picture in the three panels is grayed. Otherwise each LED is redrawn from a pair of values in
' BigConfig_4300, BigConfig_4400 or BigConfig_4500 through SetLedOutPut. Linguister sets the
' captions from the shared Language value, and GetValuePh formats a raw 16-bit reading as tenths
' of a degree.
Imports NorleNix.SharedFun
Imports NorleNix.Common

Partial Public Class Frm_WatchExtendOutput_835S
    Inherits Form

    ''' <summary>
    ''' Runs on every tick and redraws all 48 output LEDs at once. This file only reads the flags,
    ''' names and configuration lists, and never writes them, so the picture can only be as fresh as
    ''' the last time other code filled them.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Any of three conditions forces the gray state: a data error, a link error, or a
        ' monitored controller name that differs from the configured one. With `Or`, all three
        ' operands are evaluated every tick. A single failing condition is enough to blank the
        ' whole display, so values that may be stale or that belong to another controller are
        ' never shown.
        If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then
            ' Every child of the three panels is cast to PictureBox here, so each panel must hold
            ' only PictureBox controls. Labels must live elsewhere. Gray images replace whatever
            ' the last good tick drew, and the next good tick redraws every LED.
            For Each pic As PictureBox In Panel1.Controls
                pic.Image = My.Resources.LED_Gray
            Next

            ' Same graying pass for the second panel.
            For Each pic As PictureBox In Panel2.Controls
                pic.Image = My.Resources.LED_Gray
            Next

            ' Same graying pass for the third panel.
            For Each pic As PictureBox In Panel3.Controls
                pic.Image = My.Resources.LED_Gray
            Next
        Else
            ' Reused for all 48 calls below. Both are overwritten before each call, so no value
            ' carries over from one output to the next.
            Dim mbit As UInt16
            Dim mValue As UInt16
            ' 扩展输出A
            mbit = BigConfig_4300.ConfigList(4).ModValue
            ' Module A reads BigConfig_4300. Output n takes mbit from entry 2n+2 and mValue from
            ' entry 2n+1. Output 1 reads entries 4 and 3, and output 16 reads entries 34 and 33,
            ' so ConfigList must reach index 34. Entries 0 to 2 are not read here.
            mValue = BigConfig_4300.ConfigList(3).ModValue
            ' The third argument is the same for all 16 outputs of a module: 18 for A, 19 for B
            ' and 20 for C. The fourth is the zero-based output position, n-1. The last argument
            ' is True for every call in this method.
            SetLedOutPut(mbit, mValue, 18, 0, PictureBoxOutA1, True) '可编程输出口1
            mbit = BigConfig_4300.ConfigList(6).ModValue
            mValue = BigConfig_4300.ConfigList(5).ModValue
            SetLedOutPut(mbit, mValue, 18, 1, PictureBoxOutA2, True) '可编程输出口2
            mbit = BigConfig_4300.ConfigList(8).ModValue
            mValue = BigConfig_4300.ConfigList(7).ModValue
            SetLedOutPut(mbit, mValue, 18, 2, PictureBoxOutA3, True) '可编程输出口3
            mbit = BigConfig_4300.ConfigList(10).ModValue
            mValue = BigConfig_4300.ConfigList(9).ModValue
            SetLedOutPut(mbit, mValue, 18, 3, PictureBoxOutA4, True) '可编程输出口4
            mbit = BigConfig_4300.ConfigList(12).ModValue
            mValue = BigConfig_4300.ConfigList(11).ModValue
            SetLedOutPut(mbit, mValue, 18, 4, PictureBoxOutA5, True) '可编程输出口5
            mbit = BigConfig_4300.ConfigList(14).ModValue
            mValue = BigConfig_4300.ConfigList(13).ModValue
            SetLedOutPut(mbit, mValue, 18, 5, PictureBoxOutA6, True) '可编程输出口6
            mbit = BigConfig_4300.ConfigList(16).ModValue
            mValue = BigConfig_4300.ConfigList(15).ModValue
            SetLedOutPut(mbit, mValue, 18, 6, PictureBoxOutA7, True) '可编程输出口7
            mbit = BigConfig_4300.ConfigList(18).ModValue
            mValue = BigConfig_4300.ConfigList(17).ModValue
            ' Output 8 follows the same rule: entries 2*8+2 = 18 and 2*8+1 = 17, position 7.
            SetLedOutPut(mbit, mValue, 18, 7, PictureBoxOutA8, True) '可编程输出口8
            mbit = BigConfig_4300.ConfigList(20).ModValue
            mValue = BigConfig_4300.ConfigList(19).ModValue
            SetLedOutPut(mbit, mValue, 18, 8, PictureBoxOutA9, True) '可编程输出口9
            mbit = BigConfig_4300.ConfigList(22).ModValue
            mValue = BigConfig_4300.ConfigList(21).ModValue
            SetLedOutPut(mbit, mValue, 18, 9, PictureBoxOutA10, True)  '可编程输出口10
            mbit = BigConfig_4300.ConfigList(24).ModValue
            mValue = BigConfig_4300.ConfigList(23).ModValue
            SetLedOutPut(mbit, mValue, 18, 10, PictureBoxOutA11, True) '可编程输出口11
            mbit = BigConfig_4300.ConfigList(26).ModValue
            mValue = BigConfig_4300.ConfigList(25).ModValue
            SetLedOutPut(mbit, mValue, 18, 11, PictureBoxOutA12, True) '可编程输出口12
            mbit = BigConfig_4300.ConfigList(28).ModValue
            mValue = BigConfig_4300.ConfigList(27).ModValue
            SetLedOutPut(mbit, mValue, 18, 12, PictureBoxOutA13, True) '可编程输出口13
            mbit = BigConfig_4300.ConfigList(30).ModValue
            mValue = BigConfig_4300.ConfigList(29).ModValue
            SetLedOutPut(mbit, mValue, 18, 13, PictureBoxOutA14, True) '可编程输出口14
            mbit = BigConfig_4300.ConfigList(32).ModValue
            mValue = BigConfig_4300.ConfigList(31).ModValue
            SetLedOutPut(mbit, mValue, 18, 14, PictureBoxOutA15, True) '可编程输出口15
            mbit = BigConfig_4300.ConfigList(34).ModValue
            mValue = BigConfig_4300.ConfigList(33).ModValue
            ' Last output of module A: entries 34 and 33, position 15. Any new output would need
            ' entries 36 and 35 and a new picture box.
            SetLedOutPut(mbit, mValue, 18, 15, PictureBoxOutA16, True) '可编程输出口16

            ' 扩展输出B
            mbit = BigConfig_4400.ConfigList(4).ModValue
            ' Module B uses the same index pairs as A, but reads them from BigConfig_4400 and
            ' passes 19 as the third argument. Output 1 again uses entries 4 and 3 with position
            ' 0.
            mValue = BigConfig_4400.ConfigList(3).ModValue
            SetLedOutPut(mbit, mValue, 19, 0, PictureBoxOutB1, True) '可编程输出口1
            mbit = BigConfig_4400.ConfigList(6).ModValue
            mValue = BigConfig_4400.ConfigList(5).ModValue
            SetLedOutPut(mbit, mValue, 19, 1, PictureBoxOutB2, True) '可编程输出口2
            mbit = BigConfig_4400.ConfigList(8).ModValue
            mValue = BigConfig_4400.ConfigList(7).ModValue
            SetLedOutPut(mbit, mValue, 19, 2, PictureBoxOutB3, True) '可编程输出口3
            mbit = BigConfig_4400.ConfigList(10).ModValue
            mValue = BigConfig_4400.ConfigList(9).ModValue
            SetLedOutPut(mbit, mValue, 19, 3, PictureBoxOutB4, True) '可编程输出口4
            mbit = BigConfig_4400.ConfigList(12).ModValue
            mValue = BigConfig_4400.ConfigList(11).ModValue
            SetLedOutPut(mbit, mValue, 19, 4, PictureBoxOutB5, True) '可编程输出口5
            mbit = BigConfig_4400.ConfigList(14).ModValue
            mValue = BigConfig_4400.ConfigList(13).ModValue
            SetLedOutPut(mbit, mValue, 19, 5, PictureBoxOutB6, True) '可编程输出口6
            mbit = BigConfig_4400.ConfigList(16).ModValue
            mValue = BigConfig_4400.ConfigList(15).ModValue
            SetLedOutPut(mbit, mValue, 19, 6, PictureBoxOutB7, True) '可编程输出口7
            mbit = BigConfig_4400.ConfigList(18).ModValue
            mValue = BigConfig_4400.ConfigList(17).ModValue
            ' Output 8 of module B again reads entries 18 and 17, the same as module A.
            SetLedOutPut(mbit, mValue, 19, 7, PictureBoxOutB8, True) '可编程输出口8
            mbit = BigConfig_4400.ConfigList(20).ModValue
            mValue = BigConfig_4400.ConfigList(19).ModValue
            SetLedOutPut(mbit, mValue, 19, 8, PictureBoxOutB9, True) '可编程输出口9
            mbit = BigConfig_4400.ConfigList(22).ModValue
            mValue = BigConfig_4400.ConfigList(21).ModValue
            SetLedOutPut(mbit, mValue, 19, 9, PictureBoxOutB10, True) '可编程输出口10
            mbit = BigConfig_4400.ConfigList(24).ModValue
            mValue = BigConfig_4400.ConfigList(23).ModValue
            SetLedOutPut(mbit, mValue, 19, 10, PictureBoxOutB11, True)  '可编程输出口11
            mbit = BigConfig_4400.ConfigList(26).ModValue
            mValue = BigConfig_4400.ConfigList(25).ModValue
            SetLedOutPut(mbit, mValue, 19, 11, PictureBoxOutB12, True) '可编程输出口12
            mbit = BigConfig_4400.ConfigList(28).ModValue
            mValue = BigConfig_4400.ConfigList(27).ModValue
            SetLedOutPut(mbit, mValue, 19, 12, PictureBoxOutB13, True) '可编程输出口13
            mbit = BigConfig_4400.ConfigList(30).ModValue
            mValue = BigConfig_4400.ConfigList(29).ModValue
            SetLedOutPut(mbit, mValue, 19, 13, PictureBoxOutB14, True) '可编程输出口14
            mbit = BigConfig_4400.ConfigList(32).ModValue
            mValue = BigConfig_4400.ConfigList(31).ModValue
            SetLedOutPut(mbit, mValue, 19, 14, PictureBoxOutB15, True) '可编程输出口15
            mbit = BigConfig_4400.ConfigList(34).ModValue
            mValue = BigConfig_4400.ConfigList(33).ModValue
            ' Last output of module B, entries 34 and 33 with position 15.
            SetLedOutPut(mbit, mValue, 19, 15, PictureBoxOutB16, True) '可编程输出口16

            ' 扩展输出C
            mbit = BigConfig_4500.ConfigList(4).ModValue
            ' Module C repeats the pattern with BigConfig_4500 and passes 20. All three
            ' configuration objects must therefore expose at least 35 ConfigList entries.
            mValue = BigConfig_4500.ConfigList(3).ModValue
            SetLedOutPut(mbit, mValue, 20, 0, PictureBoxOutC1, True) '可编程输出口1
            mbit = BigConfig_4500.ConfigList(6).ModValue
            mValue = BigConfig_4500.ConfigList(5).ModValue
            SetLedOutPut(mbit, mValue, 20, 1, PictureBoxOutC2, True) '可编程输出口2
            mbit = BigConfig_4500.ConfigList(8).ModValue
            mValue = BigConfig_4500.ConfigList(7).ModValue
            SetLedOutPut(mbit, mValue, 20, 2, PictureBoxOutC3, True) '可编程输出口3
            mbit = BigConfig_4500.ConfigList(10).ModValue
            mValue = BigConfig_4500.ConfigList(9).ModValue
            SetLedOutPut(mbit, mValue, 20, 3, PictureBoxOutC4, True) '可编程输出口4
            mbit = BigConfig_4500.ConfigList(12).ModValue
            mValue = BigConfig_4500.ConfigList(11).ModValue
            SetLedOutPut(mbit, mValue, 20, 4, PictureBoxOutC5, True) '可编程输出口5
            mbit = BigConfig_4500.ConfigList(14).ModValue
            mValue = BigConfig_4500.ConfigList(13).ModValue
            SetLedOutPut(mbit, mValue, 20, 5, PictureBoxOutC6, True) '可编程输出口6
            mbit = BigConfig_4500.ConfigList(16).ModValue
            mValue = BigConfig_4500.ConfigList(15).ModValue
            SetLedOutPut(mbit, mValue, 20, 6, PictureBoxOutC7, True) '可编程输出口7
            mbit = BigConfig_4500.ConfigList(18).ModValue
            mValue = BigConfig_4500.ConfigList(17).ModValue
            ' Output 8 of module C again reads entries 18 and 17, with position 7.
            SetLedOutPut(mbit, mValue, 20, 7, PictureBoxOutC8, True) '可编程输出口8
            mbit = BigConfig_4500.ConfigList(20).ModValue
            mValue = BigConfig_4500.ConfigList(19).ModValue
            SetLedOutPut(mbit, mValue, 20, 8, PictureBoxOutC9, True) '可编程输出口9
            mbit = BigConfig_4500.ConfigList(22).ModValue
            mValue = BigConfig_4500.ConfigList(21).ModValue
            SetLedOutPut(mbit, mValue, 20, 9, PictureBoxOutC10, True)   '可编程输出口10
            mbit = BigConfig_4500.ConfigList(24).ModValue
            mValue = BigConfig_4500.ConfigList(23).ModValue
            SetLedOutPut(mbit, mValue, 20, 10, PictureBoxOutC11, True) '可编程输出口11
            mbit = BigConfig_4500.ConfigList(26).ModValue
            mValue = BigConfig_4500.ConfigList(25).ModValue
            SetLedOutPut(mbit, mValue, 20, 11, PictureBoxOutC12, True) '可编程输出口12
            mbit = BigConfig_4500.ConfigList(28).ModValue
            mValue = BigConfig_4500.ConfigList(27).ModValue
            SetLedOutPut(mbit, mValue, 20, 12, PictureBoxOutC13, True) '可编程输出口13
            mbit = BigConfig_4500.ConfigList(30).ModValue
            mValue = BigConfig_4500.ConfigList(29).ModValue
            SetLedOutPut(mbit, mValue, 20, 13, PictureBoxOutC14, True) '可编程输出口14
            mbit = BigConfig_4500.ConfigList(32).ModValue
            mValue = BigConfig_4500.ConfigList(31).ModValue
            SetLedOutPut(mbit, mValue, 20, 14, PictureBoxOutC15, True) '可编程输出口15
            mbit = BigConfig_4500.ConfigList(34).ModValue
            mValue = BigConfig_4500.ConfigList(33).ModValue
            ' Last output of module C and the last of the 48 calls. Each tick reads 96
            ' configuration values in total.
            SetLedOutPut(mbit, mValue, 20, 15, PictureBoxOutC16, True) '可编程输出口16

        End If

    End Sub

    ''' <summary>
    ''' Turns a raw 16-bit reading into text in tenths of a degree. Two reserved codes are checked
    ''' before any arithmetic so they are never shown as numbers.
    ''' </summary>
    Private Function GetValuePh(value As UInt16) As String
        ' 0x7FFF (32767) is shown as "++++°" rather than as 3276.7.
        If value = &H7FFFS Then Return "++++" + "°"
        ' 0x7FFE (32766) is shown as "####°". Both markers keep the degree sign, so the text has
        ' the same shape as a normal reading.
        If value = &H7FFES Then Return "####" + "°"
        ' Cint16's result is divided by 10, and the "0.#" format keeps at most one decimal place
        ' and drops a trailing zero. For example, 123 gives "12.3°", 120 gives "12°" and 0 gives
        ' "0°".
        Return Format(Cint16(value) / 10, "0.#") + "°"
    End Function

    ''' <summary>
    ''' Sets the group title and all 48 label captions from the shared Language value, so it must
    ''' run again whenever that value changes. It does not touch the LED pictures.
    ''' </summary>
    Private Sub Linguister()
        ' Language 0 selects the Simplified Chinese captions.
        If Language = 0 Then
            GroupBox0.Text = "扩展输出模块"

            ' Numbering starts at 1 and matches the LED whose position argument in Timer1_Tick is
            ' one lower. For example, label 1 goes with position 0.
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

            ' Module B labels restart at 1 and use the same text as module A. Only the label's
            ' place on the form tells the modules apart.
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

            ' Module C labels also restart at 1 with the same text.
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
            ' Every other Language value falls through to English, including 1 and any value
            ' outside the expected range. An unknown setting therefore still fills every caption.
            GroupBox0.Text = "EXP Output"

            ' The English captions follow the same numbering, 1 to 16 for each module, and are
            ' again identical across A, B and C.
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

        End If

    End Sub

End Class
