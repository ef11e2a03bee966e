' Holds the calibration reference values for the adjustment form in Shared fields, so they outlive
' any one form instance. The values are line and phase voltages and four currents for two groups,
' plus a version number. InitXSValue sets the defaults, LoadXSValue copies the fields into the
' NumericUpDown controls, and SaveXSValue copies them back. Init must run before Load for a reset
' to appear on screen. Button26 queues a calibration-date write by filling JZDataBuf and then
' setting ComCmd.WriteJZData.
Imports NorleNix.Common

Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 调校管理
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
    '写入校准数:
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        ShowPassWordInPutAdjust()
        ' Any nonzero WriteJZData makes the click return without touching the buffer, so a write
        ' already set up is not overwritten.
        If ComCmd.WriteJZData <> 0 Then
            Return
        End If
        ' ReDim gives three elements, indices 0 to 2, for year, month and day.
        ReDim JZDataBuf(2)
        JZDataBuf(0) = DateTimePicker1.Value.Year
        JZDataBuf(1) = DateTimePicker1.Value.Month
        JZDataBuf(2) = DateTimePicker1.Value.Day
        ' The buffer is filled before this assignment, so it is complete by the time WriteJZData
        ' is set; the value is 12 past Mod_Enum_881.Addr_ModuleInfo.
        ComCmd.WriteJZData = 12 + Mod_Enum_881.Addr_ModuleInfo
    End Sub

    ''' <summary>
    ''' Setting Value outside a control's Minimum to Maximum range throws
    ''' ArgumentOutOfRangeException, so each control must admit the stored values, for example 380,
    ''' 220 and 500 after InitXSValue.
    ''' </summary>
    Private Sub LoadXSValue()
        NumericUpDownUAB1.Value = Default_UAB1 '线电压
        NumericUpDownUBC1.Value = Default_UBC1
        NumericUpDownUCA1.Value = Defalut_UCA1

        NumericUpDownUA1.Value = Default_UA1 '三相
        NumericUpDownUB1.Value = Default_UB1
        NumericUpDownUC1.Value = Default_UC1

        NumericUpDownUAB2.Value = Default_UAB2 '线电压
        NumericUpDownUBC2.Value = Default_UBC2
        NumericUpDownUCA2.Value = Default_UCA2

        NumericUpDownUA2.Value = Default_UA2 '三相
        NumericUpDownUB2.Value = Default_UB2
        NumericUpDownUC2.Value = Default_UC2

        NumericUpDownI1A.Value = I1A
        NumericUpDownI1B.Value = I1B
        NumericUpDownI1C.Value = I1C
        NumericUpDownI1N.Value = I1N

        NumericUpDownI2A.Value = I2A
        NumericUpDownI2B.Value = I2B
        NumericUpDownI2C.Value = I2C
        NumericUpDownI2N.Value = I2N

        NumericUpDown15.Value = Version_No
    End Sub

    Private Sub SaveXSValue()
        Default_UAB1 = NumericUpDownUAB1.Value
        Default_UBC1 = NumericUpDownUBC1.Value
        Defalut_UCA1 = NumericUpDownUCA1.Value

        Default_UA1 = NumericUpDownUA1.Value
        Default_UB1 = NumericUpDownUB1.Value
        Default_UC1 = NumericUpDownUC1.Value

        Default_UAB2 = NumericUpDownUAB2.Value
        Default_UBC2 = NumericUpDownUBC2.Value
        Default_UCA2 = NumericUpDownUCA2.Value

        Default_UA2 = NumericUpDownUA2.Value
        Default_UB2 = NumericUpDownUB2.Value
        Default_UC2 = NumericUpDownUC2.Value

        I1A = NumericUpDownI1A.Value
        I1B = NumericUpDownI1B.Value
        I1C = NumericUpDownI1C.Value
        I1N = NumericUpDownI1N.Value

        I2A = NumericUpDownI2A.Value
        I2B = NumericUpDownI2B.Value
        I2C = NumericUpDownI2C.Value
        I2N = NumericUpDownI2N.Value
    End Sub
    ''' <summary>
    ''' The line voltages of 380 and phase voltages of 220 agree for three-phase supply, since 220
    ''' times the square root of 3 is about 381.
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
    ''' Resets every field to its default and then shows the defaults in the controls.
    ''' </summary>
    Private Sub Button50_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        InitXSValue()
        LoadXSValue()
    End Sub
End Class
