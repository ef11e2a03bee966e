' Turns operator-entered reference values into device calibration coefficients, queues them for
' writing, and sets the form's captions for the chosen language. Each handler returns at once
' while ComCmd.WriteJZData is nonzero. Otherwise it fills the shared array JZDataBuf and only then
' assigns a register address to ComCmd.WriteJZData, so the buffer is complete before that
' assignment. A coefficient is the entered value times a stored factor from JZCSData, divided by
' the matching live reading in RealTimeData, capped at 65535. It is accepted only from 700 to
' 1300, and 1000 is the value the restore handlers write. Calibration handlers also need JZCSFlag
' set, while the version and date handlers do not.
Imports NorleNix.Common.Common
Imports NorleNix.Common
Partial Public Class frmAdjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 设置S2AD0值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' A nonzero WriteJZData means an address is still pending, and returning here stops this
        ' click from overwriting JZDataBuf underneath it.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ' A zero live reading would be the divisor below, so the handler exits silently instead,
        ' as it also does when JZCSFlag is False. Or evaluates both sides, which is harmless
        ' because neither side has effects.
        If RealTimeData(21) = 0 Or JZCSFlag = False Then Exit Sub
        ' One slot, because only the single register at UBC2系数 is written.
        ReDim JZDataBuf(0)
        ' Example: entered 230, JZCSData(5) = 1000 and reading 225 give 230 * 1000 / 225 ≈ 1022,
        ' which is accepted. A reading of 150 gives about 1533, which is refused. Math.Min only
        ' keeps the result within the 16-bit maximum 65535.
        JZDataBuf(0) = Math.Min((NumericUpDown9.Value * JZCSData(5)) / RealTimeData(21), 65535)
        ' The window 700 to 1300 is ±30% around 1000, the value the restore handlers write, so
        ' readings far from the entered value are rejected.
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ' Assigning the address is what queues the write, so it must follow the buffer fill
            ' above.
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UBC2系数
            ' An empty message removes any error icon a Set All pass left on this input.
            Err.SetError(NumericUpDown9, "")
        Else
            ' When out of range, nothing is queued and any existing error icon on the input stays
            ' as it was.
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' 设置S2AD1值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If RealTimeData(11) = 0 Or JZCSFlag = False Then Exit Sub
        ReDim JZDataBuf(0)
        ' Same scheme as Button12, for the S3 register UBC3系数, pairing JZCSData(38) with
        ' RealTimeData(11).
        JZDataBuf(0) = Math.Min((NumericUpDown21.Value * JZCSData(38)) / RealTimeData(11), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UBC3系数
            Err.SetError(NumericUpDown21, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' 设置S2BD0值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If RealTimeData(22) = 0 Or JZCSFlag = False Then Exit Sub
        ReDim JZDataBuf(0)
        ' JZCSData(6) over RealTimeData(22) is the same pair Button7 uses for its slot 2, so both
        ' handlers agree on this coefficient.
        JZDataBuf(0) = Math.Min((NumericUpDown8.Value * JZCSData(6)) / RealTimeData(22), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UCA2系数
            Err.SetError(NumericUpDown8, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' 设置S2BD1值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If RealTimeData(12) = 0 Or JZCSFlag = False Then Exit Sub
        ReDim JZDataBuf(0)
        ' Same scheme for the S3 register UCA3系数, pairing JZCSData(39) with RealTimeData(12).
        JZDataBuf(0) = Math.Min((NumericUpDown20.Value * JZCSData(39)) / RealTimeData(12), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UCA3系数
            Err.SetError(NumericUpDown20, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub
    ''' <summary>
    ''' Set All for S2 builds nine consecutive words starting at UAB2系数 and queues them as one
    ''' write. Each slot is validated on its own, and a rejected slot is sent as 65535 instead of
    ''' stopping the batch.
    ''' </summary>
    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If JZCSFlag = False Then Exit Sub
        ' Nine slots map to consecutive registers from UAB2系数, and slots 3 to 5 get no
        ' computation.
        ReDim JZDataBuf(8)
        ' A zero reading does not abort the batch. The slot becomes 65535 and the other slots are
        ' still written.
        If RealTimeData(23) = 0 Then
            JZDataBuf(6) = 65535
        Else
            ' Slot 6 pairs JZCSData(10) with RealTimeData(23). Slots 7 and 8 follow with indexes
            ' 11/24 and 12/25.
            JZDataBuf(6) = Math.Min((NumericUpDown7.Value * JZCSData(10)) / RealTimeData(23), 65535)
            If JZDataBuf(6) >= 700 And JZDataBuf(6) <= 1300 Then
                Err.SetError(NumericUpDown7, "")
            Else
                ' Unlike the single-value handlers, a rejected slot gets an error icon beside its
                ' input instead of a message box, and the icon is placed on the left.
                Err.SetError(NumericUpDown7, Info(Parameter.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown7, ErrorIconAlignment.MiddleLeft)
                ' Replacing the rejected value with 65535 lets the rest of the batch go out
                ' without that coefficient.
                JZDataBuf(6) = 65535
            End If
        End If
        If RealTimeData(24) = 0 Then
            JZDataBuf(7) = 65535
        Else
            JZDataBuf(7) = Math.Min((NumericUpDown12.Value * JZCSData(11)) / RealTimeData(24), 65535)
            If JZDataBuf(7) >= 700 And JZDataBuf(7) <= 1300 Then
                Err.SetError(NumericUpDown12, "")
            Else
                Err.SetError(NumericUpDown12, Info(Parameter.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown12, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(7) = 65535
            End If
        End If
        If RealTimeData(25) = 0 Then
            JZDataBuf(8) = 65535
        Else
            JZDataBuf(8) = Math.Min((NumericUpDown11.Value * JZCSData(12)) / RealTimeData(25), 65535)
            If JZDataBuf(8) >= 700 And JZDataBuf(8) <= 1300 Then
                Err.SetError(NumericUpDown11, "")
            Else
                Err.SetError(NumericUpDown11, Info(Parameter.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown11, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(8) = 65535
            End If
        End If
        ' Both S2 handlers send slots 3 to 5 as 65535, so this group never places a calibrated
        ' value in these three registers.
        JZDataBuf(3) = 65535
        JZDataBuf(4) = 65535
        JZDataBuf(5) = 65535
        If RealTimeData(20) = 0 Then
            JZDataBuf(0) = 65535
        Else
            ' Slot 0 pairs JZCSData(4) with RealTimeData(20). Slots 1 and 2 repeat the Button12
            ' and Button10 formulas.
            JZDataBuf(0) = Math.Min((NumericUpDown10.Value * JZCSData(4)) / RealTimeData(20), 65535)
            If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
                Err.SetError(NumericUpDown10, "")
            Else
                Err.SetError(NumericUpDown10, Info(Parameter.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown10, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(0) = 65535
            End If
        End If
        If RealTimeData(21) = 0 Then
            JZDataBuf(1) = 65535
        Else
            JZDataBuf(1) = Math.Min((NumericUpDown9.Value * JZCSData(5)) / RealTimeData(21), 65535)
            If JZDataBuf(1) >= 700 And JZDataBuf(1) <= 1300 Then
                Err.SetError(NumericUpDown9, "")
            Else
                Err.SetError(NumericUpDown9, Info(Parameter.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown9, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(1) = 65535
            End If
        End If
        If RealTimeData(22) = 0 Then
            JZDataBuf(2) = 65535
        Else
            JZDataBuf(2) = Math.Min((NumericUpDown8.Value * JZCSData(6)) / RealTimeData(22), 65535)
            If JZDataBuf(2) >= 700 And JZDataBuf(2) <= 1300 Then
                Err.SetError(NumericUpDown8, "")
            Else
                Err.SetError(NumericUpDown8, Info(Parameter.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown8, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(2) = 65535
            End If
        End If
        ' The write is queued even when every slot ended up as 65535.
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UAB2系数
    End Sub
    ''' <summary>
    ''' Sets every caption for the current Language. Any value other than the two Chinese ones falls
    ''' back to the English branch.
    ''' </summary>
    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            GroupBox1.Text = "数据校准"
            GroupBox2.Text = "S1"
            Button1.Text = "设置"
            Button2.Text = "设置"
            Button3.Text = "设置"
            Button4.Text = "设置"
            Button5.Text = "设置"
            Button6.Text = "设置"
            Button11.Text = "一键设置"
            Button8.Text = "恢复默认"
            GroupBox3.Text = "S2"
            Button16.Text = "设置"
            Button15.Text = "设置"
            Button14.Text = "设置"
            Button13.Text = "设置"
            Button12.Text = "设置"
            Button10.Text = "设置"
            Button7.Text = "一键设置"
            Button9.Text = "恢复默认"
            GroupBox8.Text = "S3"
            Button36.Text = "设置"
            Button35.Text = "设置"
            Button34.Text = "设置"
            Button33.Text = "设置"
            Button32.Text = "设置"
            Button31.Text = "设置"
            Button28.Text = "一键设置"
            Button29.Text = "恢复默认"

            GroupBox4.Text = "电流"
            Button24.Text = "设置"
            Button23.Text = "设置"
            Button22.Text = "设置"
            Button21.Text = "设置"
            Button18.Text = "恢复默认"
            Button17.Text = "一键设置"

            GroupBox5.Text = "电池电压"
            Label38.Text = "电压"
            Button30.Text = "设置"
            Button20.Text = "恢复默认"
            Button19.Text = "一键设置"
            GroupBox7.Text = "硬件版本信息"
            Label49.Text = "硬件版本"
            LblC_11.Text = "发布日期"
            Button25.Text = "设置"
            Button26.Text = "设置"
            Button50.Text = "恢复默认校准值"
        ElseIf Language = _Language.繁体中文 Then
            GroupBox1.Text = "數據校準"
            GroupBox2.Text = "S1"
            Button1.Text = "設置"
            Button2.Text = "設置"
            Button3.Text = "設置"
            Button4.Text = "設置"
            Button5.Text = "設置"
            Button6.Text = "設置"
            Button11.Text = "一鍵設置"
            Button8.Text = "恢復默認"
            GroupBox3.Text = "S2"
            Button16.Text = "設置"
            Button15.Text = "設置"
            Button14.Text = "設置"
            Button13.Text = "設置"
            Button12.Text = "設置"
            Button10.Text = "設置"
            Button7.Text = "一鍵設置"
            Button9.Text = "恢復默認"
            GroupBox8.Text = "S3"
            Button36.Text = "設置"
            Button35.Text = "設置"
            Button34.Text = "設置"
            Button33.Text = "設置"
            Button32.Text = "設置"
            Button31.Text = "設置"
            Button28.Text = "壹鍵設置"
            Button29.Text = "恢復默認"

            GroupBox4.Text = "電流"
            Button24.Text = "設置"
            Button23.Text = "設置"
            Button22.Text = "設置"
            Button21.Text = "設置"
            Button18.Text = "恢復默認"
            Button17.Text = "一鍵設置"

            GroupBox5.Text = "電池電壓"
            Label38.Text = "電壓"
            Button30.Text = "設置"
            Button20.Text = "恢復默認"
            Button19.Text = "一鍵設置"
            GroupBox7.Text = "硬件版本信息"
            Label49.Text = "硬件版本"
            LblC_11.Text = "發布日期"
            Button25.Text = "設置"
            Button26.Text = "設置"
            Button50.Text = "恢復默認校準值"
        Else
            GroupBox1.Text = "Data Adjust"
            GroupBox2.Text = "S1"
            Button1.Text = "Set"
            Button2.Text = "Set"
            Button3.Text = "Set"
            Button4.Text = "Set"
            Button5.Text = "Set"
            Button6.Text = "Set"
            Button11.Text = "Set All"
            Button8.Text = "Default"
            GroupBox3.Text = "S2"
            Button16.Text = "Set"
            Button15.Text = "Set"
            Button14.Text = "Set"
            Button13.Text = "Set"
            Button12.Text = "Set"
            Button10.Text = "Set"
            Button7.Text = "Set All"
            Button9.Text = "Default"
            GroupBox8.Text = "S3"
            Button36.Text = "Set"
            Button35.Text = "Set"
            Button34.Text = "Set"
            Button33.Text = "Set"
            Button32.Text = "Set"
            Button31.Text = "Set"
            Button29.Text = "Default"
            Button28.Text = "Set All"
            GroupBox4.Text = "Current"
            Button24.Text = "Set"
            Button23.Text = "Set"
            Button22.Text = "Set"
            Button21.Text = "Set"
            Button18.Text = "Default"
            Button17.Text = "Set All"
            GroupBox5.Text = "Battery Voltage"
            Label38.Text = "Volt."
            Button30.Text = "Set"
            Button20.Text = "Default"
            Button19.Text = "Set All"
            GroupBox7.Text = "Hardware Information"
            Label49.Text = "Version"
            LblC_11.Text = "Issue Date"
            Button25.Text = "Set"
            Button26.Text = "Set"
            Button50.Text = "Restore default calibration"
        End If
        ' Called once after whichever branch ran, so it sees the captions just assigned.
        ResizedFlowLayoutPanel()
    End Sub


    ''' <summary>
    ''' 恢复S2校准初始值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If JZCSFlag = False Then Exit Sub
        ' Uses the same nine-slot layout as Button7. The six calibrated registers go back to 1000,
        ' while slots 3 to 5 stay 65535, as in Set All.
        ReDim JZDataBuf(8)
        JZDataBuf(0) = 1000
        JZDataBuf(1) = 1000
        JZDataBuf(2) = 1000
        JZDataBuf(3) = 65535
        JZDataBuf(4) = 65535
        JZDataBuf(5) = 65535
        JZDataBuf(6) = 1000
        JZDataBuf(7) = 1000
        JZDataBuf(8) = 1000
        ' Starts at the same address Set All uses, so restore and Set All cover the same register
        ' block.
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UAB2系数

        ' Clearing the provider removes every error icon on the form, including icons on other
        ' groups' inputs.
        Err.Clear()
    End Sub

    ''' <summary>
    ''' 恢复S3校准初始值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If JZCSFlag = False Then Exit Sub
        ' Six slots from UAB3系数, each reset to 1000. Unlike the S2 restore, this block has no
        ' 65535 gaps.
        ReDim JZDataBuf(5)
        JZDataBuf(0) = 1000
        JZDataBuf(1) = 1000
        JZDataBuf(2) = 1000
        JZDataBuf(3) = 1000
        JZDataBuf(4) = 1000
        JZDataBuf(5) = 1000
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UAB3系数
        Err.Clear()
    End Sub

    ''' <summary>
    ''' 设置S1CT0值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ' RealTimeData(40) is the divisor below, so a zero reading exits with no message.
        If RealTimeData(40) = 0 Or JZCSFlag = False Then Exit Sub
        ReDim JZDataBuf(0)
        ' Current coefficients multiply the entered value by 10 before the same ratio. Example:
        ' entered 5.0, JZCSData(13) = 100 and reading 49 give 5.0 * 10 * 100 / 49 ≈ 1020, which is
        ' accepted.
        JZDataBuf(0) = Math.Min(((NumericUpDown13.Value * 10 * JZCSData(13))) / RealTimeData(40), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.IA系数
            Err.SetError(NumericUpDown13, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' 设置S1CT1值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If RealTimeData(41) = 0 Or JZCSFlag = False Then Exit Sub
        ReDim JZDataBuf(0)
        ' Same ×10 scheme for IB系数, pairing JZCSData(14) with RealTimeData(41).
        JZDataBuf(0) = Math.Min(((NumericUpDown18.Value * 10 * JZCSData(14))) / RealTimeData(41), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.IB系数
            Err.SetError(NumericUpDown18, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' 设置S1CT2值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If RealTimeData(42) = 0 Or JZCSFlag = False Then Exit Sub
        ReDim JZDataBuf(0)
        ' Same ×10 scheme for IC系数, pairing JZCSData(15) with RealTimeData(42).
        JZDataBuf(0) = Math.Min(((NumericUpDown17.Value * 10 * JZCSData(15))) / RealTimeData(42), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.IC系数
            Err.SetError(NumericUpDown17, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' 设置S1CT3值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If RealTimeData(43) = 0 Or JZCSFlag = False Then Exit Sub
        ReDim JZDataBuf(0)
        ' Same ×10 scheme for IN系数, pairing JZCSData(16) with RealTimeData(43).
        JZDataBuf(0) = Math.Min(((NumericUpDown16.Value * 10 * JZCSData(16))) / RealTimeData(43), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.IN系数
            Err.SetError(NumericUpDown16, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' 恢复电流校准初始值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If JZCSFlag = False Then Exit Sub
        ' Four consecutive registers from IA系数, the same block Button17 writes, so restore and Set
        ' All cover the same current coefficients.
        ReDim JZDataBuf(3)
        JZDataBuf(0) = 1000
        JZDataBuf(1) = 1000
        JZDataBuf(2) = 1000
        JZDataBuf(3) = 1000
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.IA系数
        Err.Clear()
    End Sub

    ''' <summary>
    ''' 一键设置电流校准值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If JZCSFlag = False Then Exit Sub
        ' Four slots in the order of the single handlers Button24, Button23, Button22 and
        ' Button21, each using the same factor and reading as that handler.
        ReDim JZDataBuf(3)
        ' A zero reading sends 65535 for this slot, and the other current slots are still
        ' computed.
        If RealTimeData(40) = 0 Then
            JZDataBuf(0) = 65535
        Else
            JZDataBuf(0) = Math.Min(((NumericUpDown13.Value * 10 * JZCSData(13))) / RealTimeData(40), 65535)
            If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
                Err.SetError(NumericUpDown13, "")
            Else
                ' A rejected current slot is marked beside its input, and the batch continues with
                ' 65535 in its place.
                Err.SetError(NumericUpDown13, Info(Parameter.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown13, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(0) = 65535
            End If
        End If

        If RealTimeData(41) = 0 Then
            JZDataBuf(1) = 65535
        Else
            JZDataBuf(1) = Math.Min(((NumericUpDown18.Value * 10 * JZCSData(14))) / RealTimeData(41), 65535)
            If JZDataBuf(1) >= 700 And JZDataBuf(1) <= 1300 Then
                Err.SetError(NumericUpDown18, "")
            Else
                Err.SetError(NumericUpDown18, Info(Parameter.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown18, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(1) = 65535
            End If
        End If

        If RealTimeData(42) = 0 Then
            JZDataBuf(2) = 65535
        Else
            JZDataBuf(2) = Math.Min(((NumericUpDown17.Value * 10 * JZCSData(15))) / RealTimeData(42), 65535)
            If JZDataBuf(2) >= 700 And JZDataBuf(2) <= 1300 Then
                Err.SetError(NumericUpDown17, "")
            Else
                Err.SetError(NumericUpDown17, Info(Parameter.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown17, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(2) = 65535
            End If
        End If

        If RealTimeData(43) = 0 Then
            JZDataBuf(3) = 65535
        Else
            JZDataBuf(3) = Math.Min(((NumericUpDown16.Value * 10 * JZCSData(16))) / RealTimeData(43), 65535)
            If JZDataBuf(3) >= 700 And JZDataBuf(3) <= 1300 Then
                Err.SetError(NumericUpDown16, "")
            Else
                Err.SetError(NumericUpDown16, Info(Parameter.info_Text.误差太大_不能写入))
                Err.SetIconAlignment(NumericUpDown16, ErrorIconAlignment.MiddleLeft)
                JZDataBuf(3) = 65535
            End If
        End If
        ' Queued even if all four slots were rejected or had zero readings.
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.IA系数
    End Sub

    ''' <summary>
    ''' 设置电池电压校准值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ' RealTimeData(80) is the divisor below, so a zero reading exits with no message.
        If RealTimeData(80) = 0 Or JZCSFlag = False Then Exit Sub
        ReDim JZDataBuf(0)
        ' Battery voltage uses the same ×10 scaling, pairing JZCSData(17) with RealTimeData(80),
        ' and is written to a single register.
        JZDataBuf(0) = Math.Min(((NumericUpDown14.Value * 10 * JZCSData(17))) / RealTimeData(80), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.电池电压系数
            Err.SetError(NumericUpDown14, "")
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' 恢复电池电压校准初始值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If JZCSFlag = False Then Exit Sub
        ' Only the battery register is reset, and error icons are left unchanged here.
        ReDim JZDataBuf(0)
        JZDataBuf(0) = 1000
        ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.电池电压系数
    End Sub

    ''' <summary>
    ''' 设置电池电压校准值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        If RealTimeData(80) = 0 Or JZCSFlag = False Then Exit Sub
        ReDim JZDataBuf(0)
        ' Same computation and target register as Button30. On success this handler does not clear
        ' the error icon on NumericUpDown14.
        JZDataBuf(0) = Math.Min(((NumericUpDown14.Value * 10 * JZCSData(17))) / RealTimeData(80), 65535)
        If JZDataBuf(0) >= 700 And JZDataBuf(0) <= 1300 Then
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.电池电压系数
        Else
            MsgBox(Info(Parameter.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' 设置硬件版本号
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        ' No JZCSFlag check, because this write uses no JZCSData factor.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ReDim JZDataBuf(0)
        ' The version is stored in tenths, so an entry of 1.2 is sent as 12.
        JZDataBuf(0) = NumericUpDown15.Value * 10
        ' A fixed address is used here rather than an offset from Addr_CompanyJZ.
        ComCmd.WriteJZData = &H26B6
    End Sub


    ''' <summary>
    ''' 设置发布日期
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ' Three words, year, month and day, go to consecutive registers starting at &H26B8.
        ReDim JZDataBuf(2)
        ' The full year number is sent, not a two-digit form, and any year from DateTimePicker
        ' fits in an unsigned 16-bit word.
        JZDataBuf(0) = CUShort(DateTimePicker1.Value.Year)
        JZDataBuf(1) = CUShort(DateTimePicker1.Value.Month)
        JZDataBuf(2) = CUShort(DateTimePicker1.Value.Day)
        ComCmd.WriteJZData = &H26B8
    End Sub

End Class
