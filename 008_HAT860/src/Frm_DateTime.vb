' Collects clock and numeric settings from pickers and spin boxes and posts each one as a write
' request through shared state, sending nothing itself. Every button handler follows the same
' order: call Common_860.ShowPassWordInPutAdjust, quit if NorleNix.Common.ComCmd.WriteJZData is
' already nonzero, resize and fill Define_860.JZDataBuf, set Define_860.JZFFFFEnable, and finally
' store Mod_Enum_860.Addr_Monitor plus a per-setting offset in WriteJZData. The handlers leave
' WriteJZData nonzero, so later clicks do nothing until it is set back to 0. Values wider than 16
' bits go out as a low word followed by a high word.
Partial Public Class Frm_DateTime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DateTimePicker1 supplies only the date part and DateTimePicker2 only the time part of what
    ''' TimeSet_Command_Click writes, so the two pickers are set independently.
    ''' </summary>
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' In this file CheckBox1 serves only as the control that Panel1_MouseEnter moves focus to.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' In this file's handlers each NumericUpDown feeds exactly one request. Some requests carry
    ''' one value split into two 16-bit words, some carry a split 32-bit value plus a second spin
    ''' box's value, and some carry two plain values.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown20 As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Builds a seven-word buffer from the two pickers: two-digit year, month, day, the constant
    ''' &amp;HFFFF, then hour, minute and second.
    ''' </summary>
    Private Sub TimeSet_Command_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeSet_Command.Click
        ' The password prompt runs before the busy check, so it appears even when the click then
        ' ends without doing anything.
        Call Common_860.ShowPassWordInPutAdjust()
        ' WriteJZData serves both as the request slot and as the busy test: a nonzero value means
        ' a request posted by one of these handlers is still in place, so the buffer must be left
        ' alone.
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ' ReDim takes the upper bound, so JZDataBuf(6) has indexes 0 to 6, seven words. Each
        ' handler sizes the buffer to exactly the words it fills and drops the earlier contents.
        ReDim Define_860.JZDataBuf(6)
        ' Substring(2) drops the first two characters of the four-digit year string, and Val turns
        ' the rest into a number. A year ending in 07 gives Val("07") = 7.
        Define_860.JZDataBuf(0) = Val(DateTimePicker1.Value.Year.ToString.Substring(2))
        Define_860.JZDataBuf(1) = DateTimePicker1.Value.Month
        Define_860.JZDataBuf(2) = DateTimePicker1.Value.Day
        Define_860.JZDataBuf(3) = &HFFFF
        Define_860.JZDataBuf(4) = DateTimePicker2.Value.Hour
        Define_860.JZDataBuf(5) = DateTimePicker2.Value.Minute
        Define_860.JZDataBuf(6) = DateTimePicker2.Value.Second
        Define_860.JZFFFFEnable = True
        ' The offset after Addr_Monitor is all that tells one setting's request from another.
        ' WriteJZData is set last, so the buffer and JZFFFFEnable are complete by the time the
        ' slot turns nonzero.
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 100
    End Sub

    ''' <summary>
    ''' Same seven-word layout and offset as TimeSet_Command_Click, but the values come from the PC
    ''' clock instead of the pickers.
    ''' </summary>
    Private Sub PCTime_Command_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCTime_Command.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(6)
        ' Uses the PC clock, with Now read once so the date and time fields come from the same
        ' instant.
        Dim pcNow As DateTime = Now
        Define_860.JZDataBuf(0) = Val(pcNow.Year.ToString.Substring(2))
        Define_860.JZDataBuf(1) = pcNow.Month
        Define_860.JZDataBuf(2) = pcNow.Day
        Define_860.JZDataBuf(3) = &HFFFF
        Define_860.JZDataBuf(4) = pcNow.Hour
        Define_860.JZDataBuf(5) = pcNow.Minute
        Define_860.JZDataBuf(6) = pcNow.Second
        Define_860.JZFFFFEnable = True
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 100
    End Sub

    ''' <summary>
    ''' Sends NumericUpDown2, then NumericUpDown1, as plain words followed by a zero word, with
    ''' JZFFFFEnable cleared. Button12_Click is the only other handler here that clears it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(2)
        Define_860.JZDataBuf(0) = NumericUpDown2.Value
        Define_860.JZDataBuf(1) = NumericUpDown1.Value
        Define_860.JZDataBuf(2) = 0
        Define_860.JZFFFFEnable = False
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 155
    End Sub

    ''' <summary>
    ''' Four words: NumericUpDown4 as a low word then a high word, NumericUpDown3 as one word, and a
    ''' trailing zero. Button3, Button15 and Button14 use the same layout with their own spin boxes
    ''' and offsets.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(3)
        ' And 65535 keeps the low 16 bits and >> 16 keeps the rest, both after the Decimal Value
        ' is converted to Long. For 70000 this gives 4464 and 1, since 1 * 65536 + 4464 = 70000.
        Define_860.JZDataBuf(0) = NumericUpDown4.Value And 65535
        Define_860.JZDataBuf(1) = NumericUpDown4.Value >> 16
        Define_860.JZDataBuf(2) = NumericUpDown3.Value
        Define_860.JZDataBuf(3) = 0

        Define_860.JZFFFFEnable = True
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 117
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(3)
        Define_860.JZDataBuf(0) = NumericUpDown8.Value And 65535
        Define_860.JZDataBuf(1) = NumericUpDown8.Value >> 16
        Define_860.JZDataBuf(2) = NumericUpDown7.Value
        Define_860.JZDataBuf(3) = 0

        Define_860.JZFFFFEnable = True
        ' The four-word blocks at offsets 117 and 121 are four apart, matching the four words each
        ' carries.
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 121
    End Sub

    ''' <summary>
    ''' Multiplies the spin box value by 10 before splitting it, so a value with one decimal place
    ''' travels as an integer: 12.5 becomes 125, giving low word 125 and high word 0. Button5 to
    ''' Button7 do the same for NumericUpDown10 to NumericUpDown12.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(1)
        Define_860.JZDataBuf(0) = (NumericUpDown9.Value * 10) And 65535
        Define_860.JZDataBuf(1) = (NumericUpDown9.Value * 10) >> 16
        Define_860.JZFFFFEnable = True
        ' The two-word requests in this file use offsets 125 to 137 in steps of 2, so button order
        ' does not match offset order.
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 125
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(1)
        Define_860.JZDataBuf(0) = (NumericUpDown10.Value * 10) And 65535
        Define_860.JZDataBuf(1) = (NumericUpDown10.Value * 10) >> 16
        Define_860.JZFFFFEnable = True
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 129
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(1)
        Define_860.JZDataBuf(0) = (NumericUpDown11.Value * 10) And 65535
        Define_860.JZDataBuf(1) = (NumericUpDown11.Value * 10) >> 16
        Define_860.JZFFFFEnable = True
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 127
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(1)
        Define_860.JZDataBuf(0) = (NumericUpDown12.Value * 10) And 65535
        Define_860.JZDataBuf(1) = (NumericUpDown12.Value * 10) >> 16
        Define_860.JZFFFFEnable = True
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 131
    End Sub

    ''' <summary>
    ''' Unlike Button4 to Button7, this handler does not scale the value by 10. NumericUpDown13 is
    ''' split as a whole number, and any fractional part is lost in the conversion to Long.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(1)
        Define_860.JZDataBuf(0) = NumericUpDown13.Value And 65535
        Define_860.JZDataBuf(1) = NumericUpDown13.Value >> 16
        Define_860.JZFFFFEnable = True
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 133
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(1)
        Define_860.JZDataBuf(0) = NumericUpDown14.Value And 65535
        Define_860.JZDataBuf(1) = NumericUpDown14.Value >> 16
        Define_860.JZFFFFEnable = True
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 135
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(1)
        Define_860.JZDataBuf(0) = NumericUpDown17.Value And 65535
        Define_860.JZDataBuf(1) = NumericUpDown17.Value >> 16
        Define_860.JZFFFFEnable = True
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 137
    End Sub

    ''' <summary>
    ''' Moving focus to CheckBox1 takes it off whichever picker or spin box held it as soon as the
    ''' pointer enters Panel1, so that control stops receiving keyboard and mouse-wheel input.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        CheckBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same shape as Button1_Click: NumericUpDown18, then NumericUpDown16, then a zero word, with
    ''' JZFFFFEnable False, at offset 114.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(2)
        Define_860.JZDataBuf(0) = NumericUpDown18.Value
        Define_860.JZDataBuf(1) = NumericUpDown16.Value
        Define_860.JZDataBuf(2) = 0
        Define_860.JZFFFFEnable = False
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 114
    End Sub

    ''' <summary>
    ''' Same four-word layout as Button2_Click for NumericUpDown22 and NumericUpDown21, at offset
    ''' 158. Button14 uses 162, again four apart.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(3)
        Define_860.JZDataBuf(0) = NumericUpDown22.Value And 65535
        Define_860.JZDataBuf(1) = NumericUpDown22.Value >> 16
        Define_860.JZDataBuf(2) = NumericUpDown21.Value
        Define_860.JZDataBuf(3) = 0

        Define_860.JZFFFFEnable = True
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 158
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Call Common_860.ShowPassWordInPutAdjust()
        If NorleNix.Common.ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim Define_860.JZDataBuf(3)
        Define_860.JZDataBuf(0) = NumericUpDown20.Value And 65535
        Define_860.JZDataBuf(1) = NumericUpDown20.Value >> 16
        Define_860.JZDataBuf(2) = NumericUpDown19.Value
        Define_860.JZDataBuf(3) = 0

        Define_860.JZFFFFEnable = True
        NorleNix.Common.ComCmd.WriteJZData = Mod_Enum_860.Addr_Monitor + 162
    End Sub

End Class
