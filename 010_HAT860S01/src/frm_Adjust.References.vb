' Holds the calibration reference values for this adjustment form in Shared fields, so they live
' outside any single form instance and are seen by every instance. InitXSValue fills the fields
' with fixed defaults. LoadXSValue copies the fields into the NumericUpDown controls, and
' SaveXSValue copies the controls back into the fields. A separate button stages a year/month/day
' write by filling JZDataBuf and then setting ComCmd.WriteJZData to a target address.
Imports HAT860S01.Mod_Enum_860S01
Imports NorleNix.Common
Imports HAT860S01.Define_860S01
Imports HAT860S01.Common_860S01

Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Voltage references for channel 1 and channel 2: line-to-line (AB, BC, CA) and phase (A, B,
    ''' C). Because they are Shared, all instances of the form read and write the same values.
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

    ''' <summary>
    ''' Current references per phase and neutral for both channels, kept as Double. Version_No is
    ''' filled into NumericUpDown15 by LoadXSValue, but SaveXSValue does not read it back.
    ''' </summary>
    Private Shared I1A As Double
    Private Shared I1B As Double
    Private Shared I1C As Double
    Private Shared I1N As Double
    Private Shared I2A As Double
    Private Shared I2B As Double
    Private Shared I2C As Double
    Private Shared I2N As Double
    Private Shared Version_No As Double


#Region "修改记录"
    ''' <summary>
    ''' ShowPassWordInPutAdjust opens the password dialog only for Admin or AdjustConfig operators.
    ''' The code below runs for every caller.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        ShowPassWordInPutAdjust()

        ' The date is staged only while WriteJZData is zero. This keeps a request that is already
        ' set from having its buffer replaced underneath it.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ' The new three-element buffer holds the year, the month and the day as plain numbers, in
        ' that order.
        JZDataBuf = New Long(2) {}
        JZDataBuf(0) = DateTimePicker1.Value.Year
        JZDataBuf(1) = DateTimePicker1.Value.Month
        JZDataBuf(2) = DateTimePicker1.Value.Day
        ' The address is assigned last, once all three buffer entries are filled. A nonzero
        ' WriteJZData therefore never goes with a half-filled buffer.
        ComCmd.WriteJZData = Addr_ModuleInfo + 12
    End Sub
#End Region

#Region "校准调试系数"
    ''' <summary>
    ''' Assigning a value outside a NumericUpDown's Minimum–Maximum range throws
    ''' ArgumentOutOfRangeException, so the control ranges must cover the stored values.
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
    ''' <summary>
    ''' The Decimal control values are converted implicitly. A value outside 0–65535 throws
    ''' OverflowException on the UInt16 fields, and fractional parts are rounded.
    ''' </summary>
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
    ''' Defaults: 380 for line-to-line voltages, 220 for phase voltages, 500.0 for every current and
    ''' 1.0 for the version.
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

        I1A = 500.0
        I1B = 500.0
        I1C = 500.0
        I1N = 500.0

        I2A = 500.0
        I2B = 500.0
        I2C = 500.0
        I2N = 500.0
        Version_No = 1.0
    End Sub
    ''' <summary>
    ''' The fields are reset first and then pushed to the controls. Swapping the two calls would
    ''' show the old values.
    ''' </summary>
    Private Sub Button50_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        InitXSValue()

        LoadXSValue()
    End Sub

#End Region


End Class
