Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Computes a new calibration offset so the displayed temperature matches the entered value:
    ''' entered×10 minus the live reading plus the stored offset. For example, 25.0 entered, a
    ''' reading of 245 and an offset of 3 give 250−245+3 = 8. A nonzero WriteJZData means a write is
    ''' still pending, so nothing is queued.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click, Button27.Click
        Common_828.ShowPassWordInPutAdjust()
        If (NorleNix.Common.ComCmd.WriteJZData <> 0) Then
            Exit Sub
        End If
        If Define_828.RealTimeData(78) = 0 Or NorleNix.Common.JZCSFlag = False Then Exit Sub

        ReDim Define_828.JZDataBuf(0)

        Dim tempvalue As Integer
        Dim buf As Exception

        Try
            ' The result is wrapped to signed 16-bit and then stored as its unsigned form, so −5
            ' becomes 65531.
            tempvalue = CShort(CShort(NorleNix.SharedFun.Cint16(System.Convert.ToUInt16(NumericUpDown19.Value * 10)) - NorleNix.SharedFun.Cint16(Define_828.RealTimeData(78))) + NorleNix.SharedFun.Cint16(Define_828.JZCSData(18)))
            Define_828.JZDataBuf(0) = NorleNix.SharedFun.Cuint16(CShort(tempvalue))
        Catch buf
            ' 201 falls inside the rejected band below, so any conversion failure ends as the
            ' "error too large" message.
            Define_828.JZDataBuf(0) = 201
        End Try

        ' Accepts only offsets from −200 to 200: raw values 0–200 or 65336 (&HFF38) and above.
        If Define_828.JZDataBuf(0) < &HFF38& And Define_828.JZDataBuf(0) > 200 Then
            MsgBox(Common_828.Info(ParaSet_828.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common_828.Info(ParaSet_828.info_Text.提示))
            Exit Sub
        End If
        ' The target address matches JZCSData index 18, which was read as the current offset.
        NorleNix.Common.ComCmd.WriteJZData = 18 + Mod_Enum_828.Addr_Adjust_9000
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Clears the offset at the same address without needing a live reading.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Common_828.ShowPassWordInPutAdjust()
        If (NorleNix.Common.ComCmd.WriteJZData <> 0) Then
            Exit Sub
        End If
        If NorleNix.Common.JZCSFlag = False Then Exit Sub
        ReDim Define_828.JZDataBuf(0)
        Define_828.JZDataBuf(0) = 0
        NorleNix.Common.ComCmd.WriteJZData = 18 + Mod_Enum_828.Addr_Adjust_9000

    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        Common_828.ShowPassWordInPutAdjust()
        If (NorleNix.Common.ComCmd.WriteJZData <> 0) Then
            Exit Sub
        End If
        ReDim Define_828.JZDataBuf(0)
        Define_828.JZDataBuf(0) = 0
        NorleNix.Common.ComCmd.WriteJZData = 20001
    End Sub

    ''' <summary>
    ''' Sets both flags together.
    ''' </summary>
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        NorleNix.Common.ComCmd.ReWriteChars = True
        NorleNix.Common.ComCmd.WriteChars = True
    End Sub

End Class
