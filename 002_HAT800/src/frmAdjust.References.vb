' Moves a set of shared adjustment values (mains, generator and S3 voltages, load currents,
' Voltage_B, Version_No) between module-level variables and the form's NumericUpDown controls.
' LoadXSValue copies the variables into the controls, SaveXSValue copies them back, and
' InitXSValue resets the variables to defaults, so a reset needs InitXSValue followed by
' LoadXSValue. Button28 turns the entered S3 voltages, stored coefficients and live readings into
' six correction ratios in Define.JZDataBuf, then requests a write through
' Common.ComCmd.WriteJZData. ResizedFlowLayoutPanel hides and reorders groups for the HAT821 and
' HAT821S configurations.
Imports NorleNix
Partial Public Class frmAdjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are declared WithEvents so that Handles clauses can bind to them. Control
    ''' numbers do not follow the variable order, so LoadXSValue and SaveXSValue hold the only
    ''' pairing of controls to values.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Button28 uses this provider to mark each S3 input whose computed ratio falls outside 700 to
    ''' 1300.
    ''' </summary>
    Friend WithEvents Err As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown23 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown24 As System.Windows.Forms.NumericUpDown
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button50 As System.Windows.Forms.Button

    ''' <summary>
    ''' Writes each shared variable into its control. NumericUpDown throws
    ''' ArgumentOutOfRangeException when a value lies outside the control's Minimum and Maximum, so
    ''' the defaults must fit the designer ranges.
    ''' </summary>
    Private Sub LoadXSValue()
        Me.NumericUpDown4.Value = Mains_U12
        Me.NumericUpDown5.Value = Mains_U23
        Me.NumericUpDown6.Value = Mains_U31


        Me.NumericUpDown1.Value = Mains_U1
        Me.NumericUpDown2.Value = Mains_U2
        Me.NumericUpDown3.Value = Mains_U3

        Me.NumericUpDown10.Value = Gen_U12
        Me.NumericUpDown9.Value = Gen_U23
        Me.NumericUpDown8.Value = Gen_U31

        Me.NumericUpDown7.Value = Gen_U1
        Me.NumericUpDown12.Value = Gen_U2
        Me.NumericUpDown11.Value = Gen_U3

        Me.NumericUpDown22.Value = S3_U12
        Me.NumericUpDown21.Value = S3_U23
        Me.NumericUpDown20.Value = S3_U31

        Me.NumericUpDown19.Value = S3_U1
        Me.NumericUpDown24.Value = S3_U2
        Me.NumericUpDown23.Value = S3_U3

        Me.NumericUpDown13.Value = Load_I1
        Me.NumericUpDown18.Value = Load_I2
        Me.NumericUpDown17.Value = Load_I3
        Me.NumericUpDown16.Value = Load_IN

        Me.NumericUpDown14.Value = Voltage_B

        ' Version_No is loaded here, but SaveXSValue has no matching line, so changes to this
        ' control are not copied back by SaveXSValue.
        NumericUpDown15.Value = Version_No

    End Sub

    ''' <summary>
    ''' Reverses LoadXSValue using the same control pairs. Each Decimal control value is converted
    ''' to its variable's type on assignment.
    ''' </summary>
    Private Sub SaveXSValue()

        Mains_U12 = Me.NumericUpDown4.Value
        Mains_U23 = Me.NumericUpDown5.Value
        Mains_U31 = Me.NumericUpDown6.Value


        Mains_U1 = Me.NumericUpDown1.Value
        Mains_U2 = Me.NumericUpDown2.Value
        Mains_U3 = Me.NumericUpDown3.Value

        Gen_U12 = Me.NumericUpDown10.Value
        Gen_U23 = Me.NumericUpDown9.Value
        Gen_U31 = Me.NumericUpDown8.Value

        Gen_U1 = Me.NumericUpDown7.Value
        Gen_U2 = Me.NumericUpDown12.Value
        Gen_U3 = Me.NumericUpDown11.Value

        S3_U12 = Me.NumericUpDown22.Value
        S3_U23 = Me.NumericUpDown21.Value
        S3_U31 = Me.NumericUpDown20.Value

        S3_U1 = Me.NumericUpDown19.Value
        S3_U2 = Me.NumericUpDown24.Value
        S3_U3 = Me.NumericUpDown23.Value

        Load_I1 = Me.NumericUpDown13.Value
        Load_I2 = Me.NumericUpDown18.Value
        Load_I3 = Me.NumericUpDown17.Value
        Load_IN = Me.NumericUpDown16.Value

        Voltage_B = Me.NumericUpDown14.Value

    End Sub
    ''' <summary>
    ''' Changes only the variables; the controls keep showing old values until LoadXSValue runs. The
    ''' Sensor_* values and Voltage_D are reset here even though no control on this form shows them.
    ''' </summary>
    Private Sub InitXSValue()
        Mains_U12 = 380
        Mains_U23 = 380
        Mains_U31 = 380

        Mains_U1 = 220
        Mains_U2 = 220
        Mains_U3 = 220

        Gen_U12 = 380
        Gen_U23 = 380
        Gen_U31 = 380

        Gen_U1 = 220
        Gen_U2 = 220
        Gen_U3 = 220

        S3_U12 = 380
        S3_U23 = 380
        S3_U31 = 380

        S3_U1 = 220
        S3_U2 = 220
        S3_U3 = 220

        Load_I1 = 500
        Load_I2 = 500
        Load_I3 = 500
        Load_IN = 500

        Sensor_Temp = 300
        Sensor_Pressure = 300
        Sensor_Level = 300
        Sensor_Flexible1 = 300
        Sensor_Flexible2 = 300

        Voltage_B = 27.6
        Voltage_D = 27.6
        Version_No = 1

    End Sub

    ''' <summary>
    ''' Init must run before Load, or the controls would show the values from before the reset.
    ''' </summary>
    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        InitXSValue()
        LoadXSValue()
    End Sub

    ''' <summary>
    ''' Applies only to the two HAT821 configurations; all other configurations keep the designer
    ''' layout unchanged.
    ''' </summary>
    Private Sub ResizedFlowLayoutPanel()
        If Common.ContrConfigName = "HAT821" Or Common.ContrConfigName = "HAT821S" Then
            GroupBox4.Visible = False
            GroupBox5.Visible = False
            GroupBox8.Visible = False
            ' GroupBox5 is hidden, but its height still sizes the panel. Adding 20 gives a margin
            ' below the visible groups.
            FlowLayoutPanel1.Height = GroupBox2.Height + GroupBox5.Height + 20
            GroupBox1.Height = FlowLayoutPanel1.Height + 50
            ' Moves the control at index 5 to flow position 1. This depends on the order in which
            ' the panel's controls were added, so adding or removing children shifts which group
            ' moves.
            FlowLayoutPanel1.Controls.SetChildIndex(FlowLayoutPanel1.Controls.Item(5), 1)
            ' Places the reset button 30 pixels below the resized outer group.
            Button50.Top = GroupBox1.Height + 30
        End If
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        ' A nonzero WriteJZData means an earlier write request is still pending, so a new buffer
        ' is not built over it.
        If Common.ComCmd.WriteJZData <> 0 Then Return
        If Not Common.JZCSFlag Then Return
        ' UShort(5) allocates six elements, indices 0 to 5: 0 to 2 for the line-to-line channels
        ' and 3 to 5 for the phase channels.
        Define.JZDataBuf = New UShort(5) {}

        ' A zero reading would divide by zero, so the channel is sent as 65535 and left out of the
        ' ratio check.
        If Define.RealTimeData(13) = 0 Then
            Define.JZDataBuf(3) = 65535
        Else
            ' Ratio = entered value × stored coefficient ÷ live reading, capped at 65535 and
            ' rounded into a UShort. For example, 220 × 1000 ÷ 200 = 1100, which passes. With a
            ' reading of 100 the result is 2200, which fails.
            Define.JZDataBuf(3) = Math.Min(NumericUpDown19.Value * Define.JZCSData(40) / Define.RealTimeData(13), 65535)
            ' Only ratios from 700 to 1300 are accepted. A ratio outside this window clears the
            ' channel to 65535 and puts an error icon on its input.
            If Define.JZDataBuf(3) >= 700 And Define.JZDataBuf(3) <= 1300 Then
                Err.SetError(NumericUpDown19, "")
            Else
                Err.SetError(NumericUpDown19, Info(Parameter.info_Text.误差太大_不能写入))
                Me.Err.SetIconAlignment(NumericUpDown19, ErrorIconAlignment.MiddleLeft)
                Define.JZDataBuf(3) = 65535
            End If
        End If
        ' The same steps repeat for the other channels: U2 uses coefficient 41 and reading 14, and
        ' U3 uses coefficient 42 and reading 15.
        If Define.RealTimeData(14) = 0 Then
            Define.JZDataBuf(4) = 65535
        Else
            Define.JZDataBuf(4) = Math.Min(NumericUpDown24.Value * Define.JZCSData(41) / Define.RealTimeData(14), 65535)
            If Define.JZDataBuf(4) >= 700 And Define.JZDataBuf(4) <= 1300 Then
                Err.SetError(NumericUpDown24, "")
            Else
                Err.SetError(NumericUpDown24, Info(Parameter.info_Text.误差太大_不能写入))
                Me.Err.SetIconAlignment(NumericUpDown24, ErrorIconAlignment.MiddleLeft)
                Define.JZDataBuf(4) = 65535
            End If
        End If
        If Define.RealTimeData(15) = 0 Then
            Define.JZDataBuf(5) = 65535
        Else
            Define.JZDataBuf(5) = Math.Min(NumericUpDown23.Value * Define.JZCSData(42) / Define.RealTimeData(15), 65535)
            If Define.JZDataBuf(5) >= 700 And Define.JZDataBuf(5) <= 1300 Then
                Err.SetError(NumericUpDown23, "")
            Else
                Err.SetError(NumericUpDown23, Info(Parameter.info_Text.误差太大_不能写入))
                Me.Err.SetIconAlignment(NumericUpDown23, ErrorIconAlignment.MiddleLeft)
                Define.JZDataBuf(5) = 65535
            End If
        End If
        ' The line-to-line channels U12, U23 and U31 use coefficients 37 to 39, readings 10 to 12
        ' and buffer slots 0 to 2.
        If Define.RealTimeData(10) = 0 Then
            Define.JZDataBuf(0) = 65535
        Else
            Define.JZDataBuf(0) = Math.Min(NumericUpDown22.Value * Define.JZCSData(37) / Define.RealTimeData(10), 65535)
            If Define.JZDataBuf(0) >= 700 And Define.JZDataBuf(0) <= 1300 Then
                Err.SetError(NumericUpDown22, "")
            Else
                Err.SetError(NumericUpDown22, Info(Parameter.info_Text.误差太大_不能写入))
                Me.Err.SetIconAlignment(NumericUpDown22, ErrorIconAlignment.MiddleLeft)
                Define.JZDataBuf(0) = 65535
            End If
        End If
        If Define.RealTimeData(11) = 0 Then
            Define.JZDataBuf(1) = 65535
        Else
            Define.JZDataBuf(1) = Math.Min(NumericUpDown21.Value * Define.JZCSData(38) / Define.RealTimeData(11), 65535)
            If Define.JZDataBuf(1) >= 700 And Define.JZDataBuf(1) <= 1300 Then
                Err.SetError(NumericUpDown21, "")
            Else
                Err.SetError(NumericUpDown21, Info(Parameter.info_Text.误差太大_不能写入))
                Me.Err.SetIconAlignment(NumericUpDown21, ErrorIconAlignment.MiddleLeft)
                Define.JZDataBuf(1) = 65535
            End If
        End If
        If Define.RealTimeData(12) = 0 Then
            Define.JZDataBuf(2) = 65535
        Else
            Define.JZDataBuf(2) = Math.Min(NumericUpDown20.Value * Define.JZCSData(39) / Define.RealTimeData(12), 65535)
            If Define.JZDataBuf(2) >= 700 And Define.JZDataBuf(2) <= 1300 Then
                Err.SetError(NumericUpDown20, "")
            Else
                Err.SetError(NumericUpDown20, Info(Parameter.info_Text.误差太大_不能写入))
                Me.Err.SetIconAlignment(NumericUpDown20, ErrorIconAlignment.MiddleLeft)
                Define.JZDataBuf(2) = 65535
            End If
        End If

        ' Storing the target address requests the write. Channels rejected above are still sent,
        ' as 65535. While this value stays nonzero, later clicks return at the first check.
        Common.ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UAB3系数

    End Sub

    ''' <summary>
    ''' Runs the same Init then Load steps as Button50_Click, but this declaration has no Handles
    ''' clause, so it binds to no event.
    ''' </summary>
    Private Sub Button50_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InitXSValue()
        LoadXSValue()
    End Sub
End Class
