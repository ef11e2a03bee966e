' Handles a calibration write button. After a password prompt and two guards, it turns each of six
' entered target values into a ratio against a live reading and a scale value, range-checks it,
' and stores it in a six-slot buffer. A slot that is rejected or cannot be computed gets the
' &HFFFF marker, and its input box gets an error icon. WriteJZData is assigned last, once every
' slot is settled.
Imports NorleNix.Common
Imports NorleNix.Common.ComCmd
Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the range error beside the up-down whose ratio failed. SetError with an empty string
    ''' clears it for that control on a later successful click.
    ''' </summary>
    Friend WithEvents Err As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' NumericUpDown22, 23 and 24 feed buffer slots 0, 1 and 2. NumericUpDown20, 19 and 21 feed
    ''' slots 3, 4 and 5.
    ''' </summary>
    Friend WithEvents NumericUpDown24 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown23 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown20 As System.Windows.Forms.NumericUpDown

    Private Sub Button33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button33.Click

        Common_835.ShowPassWordInPutAdjust()
        ' While WriteJZData is non-zero, for example after the assignment at the end of this
        ' method, a click returns here without touching the buffer.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If JZCSFlag = False Then Exit Sub
        ' ReDim discards earlier contents and gives indices 0 to 5, one per channel.
        ReDim JZDataBuf(5)

        ' A zero reading would make the division fail, so the slot gets the marker instead.
        If RealTimeData(13) = 0 Then
            JZDataBuf(3) = &HFFFF
        Else
            ' Example: a value of 220 with JZCSData(16) = 1000 and RealTimeData(13) = 200 gives
            ' 1100, which lies within 700 to 1300 and is kept. A reading of 100 gives 2200, which
            ' is rejected. Convert.ToInt64 rounds the Decimal result to the nearest integer, with
            ' ties going to even.
            JZDataBuf(3) = System.Convert.ToInt64(NumericUpDown20.Value * CInt(JZCSData(16)) / CInt(RealTimeData(13)))
            If JZDataBuf(3) >= 700 And JZDataBuf(3) <= 1300 Then
                Err.SetError(NumericUpDown20, "")
            Else
                Err.SetError(NumericUpDown20, Common_835.Info(ParaSet_835.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown20, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
                JZDataBuf(3) = &HFFFF
            End If
        End If

        If RealTimeData(14) = 0 Then
            JZDataBuf(4) = &HFFFF
        Else
            JZDataBuf(4) = System.Convert.ToInt64(NumericUpDown19.Value * CInt(JZCSData(17)) / CInt(RealTimeData(14)))
            If JZDataBuf(4) >= 700 And JZDataBuf(4) <= 1300 Then
                Err.SetError(NumericUpDown19, "")
            Else
                Err.SetError(NumericUpDown19, Common_835.Info(ParaSet_835.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown19, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
                JZDataBuf(4) = &HFFFF
            End If
        End If

        If RealTimeData(15) = 0 Then
            JZDataBuf(5) = &HFFFF
        Else
            JZDataBuf(5) = System.Convert.ToInt64(NumericUpDown21.Value * CInt(JZCSData(18)) / CInt(RealTimeData(15)))
            If JZDataBuf(5) >= 700 And JZDataBuf(5) <= 1300 Then
                Err.SetError(NumericUpDown21, "")
            Else
                Err.SetError(NumericUpDown21, Common_835.Info(ParaSet_835.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown21, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
                JZDataBuf(5) = &HFFFF
            End If
        End If

        ' This block repeats the same pattern for the lower slots. Slot i uses RealTimeData(10+i)
        ' and JZCSData(13+i).
        If RealTimeData(10) = 0 Then
            JZDataBuf(0) = &HFFFF
        Else
            JZDataBuf(0) = System.Convert.ToInt64(NumericUpDown22.Value * CInt(JZCSData(13)) / CInt(RealTimeData(10)))
            If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
                Err.SetError(NumericUpDown22, "")
            Else
                Err.SetError(NumericUpDown22, Common_835.Info(ParaSet_835.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown22, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
                JZDataBuf(0) = &HFFFF
            End If
        End If

        If RealTimeData(11) = 0 Then
            JZDataBuf(1) = &HFFFF
        Else
            JZDataBuf(1) = System.Convert.ToInt64(NumericUpDown23.Value * CInt(JZCSData(14)) / CInt(RealTimeData(11)))
            If JZDataBuf(1) >= 700 And JZDataBuf(1) <= 1300 Then
                Err.SetError(NumericUpDown23, "")
            Else
                Err.SetError(NumericUpDown23, Common_835.Info(ParaSet_835.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown23, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
                JZDataBuf(1) = &HFFFF
            End If
        End If

        If RealTimeData(12) = 0 Then
            JZDataBuf(2) = &HFFFF
        Else
            JZDataBuf(2) = System.Convert.ToInt64(NumericUpDown24.Value * CInt(JZCSData(15)) / CInt(RealTimeData(12)))
            If JZDataBuf(2) >= 700 And JZDataBuf(2) <= 1300 Then
                Err.SetError(NumericUpDown24, "")
            Else
                Err.SetError(NumericUpDown24, Common_835.Info(ParaSet_835.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown24, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
                JZDataBuf(2) = &HFFFF
            End If
        End If

        ' Out-of-range slots do not stop this assignment. They are left holding the marker while
        ' the valid slots keep their ratios.
        ComCmd.WriteJZData = CUInt(0 + Mod_Enum_835.Addr_Adjust_9000 + 13)
    End Sub
End Class
