' Part of the adjustment form that writes a chosen date to the device and keeps a set of default
' voltage, current and version values. The date button fills JZDataBuf and then sets
' ComCmd.WriteJZData to a target address, but only when that field is zero. The default values
' live in shared fields, so every instance of the form sees the same copy. InitXSValue fills those
' fields with fixed defaults, LoadXSValue copies them into the numeric controls, and SaveXSValue
' reads the controls back into the fields.
Imports NorleNix.Common

Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        ShowPassWordInPutAdjust()
        ' A nonzero WriteJZData makes the click return early, so JZDataBuf is only rebuilt when
        ' the field is zero.
        If (ComCmd.WriteJZData <> 0) Then
            Exit Sub
        End If

        ' ReDim without Preserve discards the old buffer and makes three elements, indexes 0 to 2,
        ' for year, month and day. The buffer is filled before WriteJZData is set, so the address
        ' is never set while the buffer is incomplete.
        ReDim JZDataBuf(2)
        JZDataBuf(0) = DateTimePicker1.Value.Year
        JZDataBuf(1) = DateTimePicker1.Value.Month
        JZDataBuf(2) = DateTimePicker1.Value.Day

        '保存时间
        ComCmd.WriteJZData = CUInt(12 + Addr_ModuleInfo)
    End Sub

    ''' <summary>
    ''' Shared fields keep their values for as long as the application runs, even after the form is
    ''' closed.
    ''' </summary>
    Private Shared Default_UA1 As UInt16
    Private Shared Default_UB1 As UInt16
    Private Shared Default_UC1 As UInt16
    Private Shared Default_UAB1 As UInt16
    Private Shared Default_UBC1 As UInt16
    Private Shared Defalut_UCA1 As UInt16
    Private Shared Default_UA2 As UInt16
    Private Shared Default_UB2 As UInt16
    Private Shared Default_UC2 As UInt16
    Private Shared Default_UAB2 As UInt16
    Private Shared Default_UBC2 As UInt16
    Private Shared Default_UCA2 As UInt16
    Private Shared I1A As Double
    Private Shared I1B As Double
    Private Shared I1C As Double
    Private Shared I1N As Double
    Private Shared I2A As Double
    Private Shared I2B As Double
    Private Shared I2C As Double
    Private Shared I2N As Double
    Private Shared Version_No As Double

    ''' <summary>
    ''' Setting NumericUpDown.Value outside the control's Minimum and Maximum throws
    ''' ArgumentOutOfRangeException, so each control's range must include the stored value.
    ''' </summary>
    Private Sub LoadXSValue()
        NumericUpDownUAB1.Value = Default_UAB1
        NumericUpDownUBC1.Value = Default_UBC1
        NumericUpDownUCA1.Value = Defalut_UCA1
        NumericUpDownUA1.Value = Default_UA1
        NumericUpDownUB1.Value = Default_UB1
        NumericUpDownUC1.Value = Default_UC1
        NumericUpDownUAB2.Value = Default_UAB2
        NumericUpDownUBC2.Value = Default_UBC2
        NumericUpDownUCA2.Value = Default_UCA2
        NumericUpDownUA2.Value = Default_UA2
        NumericUpDownUB2.Value = Default_UB2
        NumericUpDownUC2.Value = Default_UC2
        NumericUpDownI1A.Value = CDec(I1A)
        NumericUpDownI1B.Value = CDec(I1B)
        NumericUpDownI1C.Value = CDec(I1C)
        NumericUpDownI1N.Value = CDec(I1N)
        NumericUpDownI2A.Value = CDec(I2A)
        NumericUpDownI2B.Value = CDec(I2B)
        NumericUpDownI2C.Value = CDec(I2C)
        NumericUpDownI2N.Value = CDec(I2N)
        NumericUpDown15.Value = CDec(Version_No)
    End Sub

    ''' <summary>
    ''' CUShort rounds to the nearest even number on a tie, so 220.5 becomes 220 and 221.5 becomes
    ''' 222. Values outside 0 to 65535 throw OverflowException.
    ''' </summary>
    Private Sub SaveXSValue()
        Default_UAB1 = CUShort(NumericUpDownUAB1.Value)
        Default_UBC1 = CUShort(NumericUpDownUBC1.Value)
        Defalut_UCA1 = CUShort(NumericUpDownUCA1.Value)
        Default_UA1 = CUShort(NumericUpDownUA1.Value)
        Default_UB1 = CUShort(NumericUpDownUB1.Value)
        Default_UC1 = CUShort(NumericUpDownUC1.Value)
        Default_UAB2 = CUShort(NumericUpDownUAB2.Value)
        Default_UBC2 = CUShort(NumericUpDownUBC2.Value)
        Default_UCA2 = CUShort(NumericUpDownUCA2.Value)
        Default_UA2 = CUShort(NumericUpDownUA2.Value)
        Default_UB2 = CUShort(NumericUpDownUB2.Value)
        Default_UC2 = CUShort(NumericUpDownUC2.Value)
        I1A = CDbl(NumericUpDownI1A.Value)
        I1B = CDbl(NumericUpDownI1B.Value)
        I1C = CDbl(NumericUpDownI1C.Value)
        I1N = CDbl(NumericUpDownI1N.Value)
        I2A = CDbl(NumericUpDownI2A.Value)
        I2B = CDbl(NumericUpDownI2B.Value)
        I2C = CDbl(NumericUpDownI2C.Value)
        I2N = CDbl(NumericUpDownI2N.Value)
    End Sub

    ''' <summary>
    ''' Both groups get the same defaults: 380 for the paired voltages, 220 for the single ones, and
    ''' 500 for every current.
    ''' </summary>
    Private Sub InitXSValue()
        Default_UAB1 = 380
        Default_UBC1 = 380
        Defalut_UCA1 = 380
        Default_UA1 = 220
        Default_UB1 = 220
        Default_UC1 = 220
        Default_UAB2 = 380
        Default_UBC2 = 380
        Default_UCA2 = 380
        Default_UA2 = 220
        Default_UB2 = 220
        Default_UC2 = 220
        I1A = 500
        I1B = 500
        I1C = 500
        I1N = 500
        I2A = 500
        I2B = 500
        I2C = 500
        I2N = 500
        Version_No = 1
    End Sub

    ''' <summary>
    ''' InitXSValue must run first, or LoadXSValue would show the old values again.
    ''' </summary>
    Private Sub Button50_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        InitXSValue()
        LoadXSValue()
    End Sub
End Class
