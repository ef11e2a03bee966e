' Runs the device communication loop one step per call to Main_BigCycle. WorkNum advances by one
' on each call and selects a step, and most steps act only while their ComCmd request flag is set.
' Step 2 polls live data on every pass; the other steps read or write the configuration,
' calibration data, event logs, fonts and remote commands, and clear their flags when done. A
' failed exchange sets WorkNum to 0, so the next call runs step 1, which clears most requests;
' after step 15 the count wraps, so a normal rotation runs steps 2 to 15.
Imports System.Threading
Imports NorleNix.SharedFun
Imports NorleNix.Common
Public Module WorkMain_860
    Public Event ReadMoreOverEvent_Small()
    ''' <summary>
    ''' Period of the full ReadMonitorConfig refresh in step 2. ComCmd.times counts from 0 to
    ''' interval and then returns to 0, so with 20 the refresh runs once every 21 passes that have
    ''' RMonitorConfig set.
    ''' </summary>
    Public interval As UInt16 = 20
    Public Sub Main_BigCycle()
        Dim j As Integer
        Dim change As Boolean = False
        Dim bitn As UInt16
        Dim byten As UInt16
        Try
            ' A step that sets WorkNum to n makes the next call run step n+1. Setting 0 leads to
            ' step 1, and setting 12 leads to step 13.
            Common.WorkNum = Common.WorkNum + 1 'if one operation have been over,WorkNum+1,Execute the next operation automatically

            ' A pending calibration write overrides the count, so step 6 runs on this very call,
            ' ahead of any other step.
            If Common.ComCmd.WriteJZData > 0 Then Common.WorkNum = 6
            ' Serial settings are brought in line with Common._BaudRate and _Parity before any
            ' exchange, so a change made elsewhere takes effect on the next pass.
            If Common.COM.BaudRate <> Common._BaudRate Then
                Common.COM.BaudRate = Common._BaudRate
                debugPrint("切换了_BaudRate @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            End If
            If Common.COM.Parity <> Common._Parity Then
                Common.COM.Parity = Common._Parity
                debugPrint("切换了_Parity @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            End If
            Select Case Common.WorkNum
                Case 1
                    ' Reached only after a reset to 0. Clears every request listed here but queues
                    ' a font read (ReadUcode) for step 13. Requests not listed, such as event log
                    ' reads, WriteLangString or ReadJZData, survive the reset.
                    Common.ComCmd.RConfig = 0
                    Common.ComCmd.WConfig = 0
                    Common.ComCmd.WriteClearFlash = 0
                    Common.ComCmd.WriteChars = 0
                    Common.ComCmd.ReadUcode = 1
                    Common.ComCmd.WriteJZData = 0
                    Common.ComCmd.RemoteControl = 0
                    Common.ComCmd.RData = 0
                    ProgressBarShow(-1)
                    ExitButtonShow(False)
                    ' Com_Refresh is raised only when no communication error is recorded.
                    If Common.Com_Err = False Then Common.Com_Refresh = True

                Case 2
                    NewReadWriteFont.monitorCheck()
                    ' A pending module address write uses 0 as the first argument and function 6
                    ' at Addr_Config_3400 + 1, and runs only if OperatePower is 1, 3, 4 or 5. On
                    ' success the request is cleared and WorkNum 0 restarts at step 1. On failure
                    ' WriteModaddr and TestConnect stay set, so the write is retried on the next
                    ' pass.
                    If WriteModaddr > 0 Then
                        If (OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5) Then
                            TestConnect = True
                            If ReadWriteData(0, 6, Addr_Config_3400 + 1, WriteModaddr, 0, -1, 100) Then
                                WorkNum = 0
                                WriteModaddr = 0
                                TestConnect = False
                            End If
                            Thread.Sleep(50)
                        End If
                    End If
                    ' Polled on every pass through step 2: 42 registers from Addr_JianKong, copied
                    ' into RealTimeByteData. A failed read resets to step 1 and skips the rest of
                    ' this step.
                    If ReadWriteData(ModAddr, 3, Addr_JianKong, 42, 0, -1, 100) = False Then WorkNum = 0 : Exit Select
                    InData.CopyTo(RealTimeByteData, 0)

                    ' The first alarm flag follows bit 2 and the second follows bit 1 of the first
                    ' polled value, as BitByteN tests them. Each flag is set False when its bit is
                    ' clear.
                    byten = RealTimeByteData(0)
                    bitn = 2
                    If BitByteN(byten, bitn) Then 公共故障报警 = True Else 公共故障报警 = False
                    byten = RealTimeByteData(0)
                    bitn = 1
                    If BitByteN(byten, bitn) Then 公共警告报警 = True Else 公共警告报警 = False

                    ' One-shot request that clears itself before reading, so a failed read is not
                    ' retried. It reads the device values of blocks 4500 and 4800, and the results
                    ' are not checked.
                    If ComCmd.RMonitorConfigOnce Then
                        ComCmd.RMonitorConfigOnce = False
                        If BigConfig_4500.ReadModValue() = False Then '读取 二次侧开关配置
                        End If
                        If BigConfig_4800.ReadModValue() = False Then '读取 模拟量模块类型配置
                        End If
                    End If

                    If ComCmd.RMonitorConfig Then
                        ' While monitoring is on, 170 registers from Addr_Monitor go into
                        ' RealTimeData on each pass. A failure resets to step 1 before the counter
                        ' below moves.
                        If ReadWriteData(ModAddr, 3, Addr_Monitor, 170, 0, -1, 100) = False Then WorkNum = 0 : Exit Select
                        InData.CopyTo(RealTimeData, 0) '将读到的数据存入缓冲区
                        If ComCmd.OnCommunicationSet Then BigConfig_Communication_3405.ReadModValue() '当通讯设置按钮分配到了，与服务器交互通讯时，读取通讯设置
                        ' At times = 0 the blocks are re-read; times then runs 1, 2, … up to
                        ' interval and back to 0. The result of ReadMonitorConfig is ignored, so a
                        ' failed refresh waits for the next round.
                        If (ComCmd.times <= 0) Then ReadMonitorConfig() '当定时为0时，读取配置
                        ComCmd.times = IIf(ComCmd.times = interval, 0, ComCmd.times + 1)
                    End If
                Case 3
                    ' RConfig stays set through the font detour below. Once step 13 fills the font
                    ' table, the next rotation comes back here and reads the configuration.
                    If Not ComCmd.RConfig Then  '如果不是在读取配置时，停止
                        Exit Select
                    End If
                    ' From firmware 19 the font table is NewReadWriteFont's (CommonStr), before it ZK's.
                    If If(ContrMonitorSofVersionNum >= 19, NewReadWriteFont.CommonStr, ZK.StrWord) = "" Then
                        debugPrint("##############################还没读取字库呢,开始读取", False)
                        ComCmd.ReadUcode = True '读Ucode
                        ' WorkNum 12 makes the next call run step 13. If that read fails, WorkNum
                        ' 0 leads to step 1, which clears RConfig.
                        WorkNum = 12 '读Ucode
                        Exit Select
                    End If
                    ' Cleared before reading, so a failed read is not retried; the failure path
                    ' also restarts at step 1.
                    ComCmd.RConfig = False
                    If ReadModConfig(False) Then
                        Config_string_Conversion_B()
                        ' change is set when the model name in the read configuration differs from
                        ' the monitored one, and Ev_ChangeTreeview is then raised after the
                        ' refresh.
                        If ContrConfigName <> ContrMonitorName Then change = True
                        SetLabelText(LableModeName, ContrConfigName)
                        ProgressBarShow(100)
                        Thread.Sleep(450)
                        ' ReadValueFlag = True makes forms such as Frm_ExtendInput reload their
                        ' controls from the freshly read tables on their next Enabled or Visible
                        ' change, instead of saving over them.
                        ReadValueFlag = True
                        FromRefresh()
                        ProgressBarShow(-1)
                        If change Then
                            RaiseEvent Ev_ChangeTreeview() '发出Ev_ChangeTreeview事件
                        End If
                        MsgboxShow(Info(ParaSet_860.info_Text.读取配置完成))
                    Else
                        WorkNum = 0
                    End If

                Case 4
                    If Not ComCmd.WConfig Then  '如果不是在写入配置时，停止
                        Exit Select
                    End If
                    If If(ContrMonitorSofVersionNum >= 19, NewReadWriteFont.CommonStr, ZK.StrWord) = "" Then
                        debugPrint("##############################还没读取字库呢,开始读取", False)
                        ComCmd.ReadUcode = True '读Ucode
                        WorkNum = 12 '读Ucode
                        Exit Select
                    End If
                    ' Only OperatePower 1, 2, 4 or 5 may write; any other level falls through to
                    ' clear WConfig with no message.
                    If (OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5) Then
                        ZK.WriteNewChinese = False
                        Config_string_Conversion_A()
                        ' Before firmware 19, new characters that are not yet in the device font
                        ' leave WConfig set and request a flash clear. Steps 10 and 11 then rewrite
                        ' the font, and this step retries the write on a later cycle. From 19 the
                        ' added font is cleared when it passes its capacity, and written after the
                        ' configuration.
                        If ContrMonitorSofVersionNum < 19 And ZK.WriteNewChinese Then
                            ComCmd.WriteClearFlash = True
                            Exit Select
                        ElseIf ContrMonitorSofVersionNum >= 19 And Len(NewReadWriteFont.AddFontStr) > NewReadWriteFont.AddFontUumMax Then
                            If Not NewReadWriteFont.ClearZK() Then
                                WorkNum = 0
                                ComCmd.WConfig = False
                            End If
                            Exit Select
                        End If
                        ' WriteConfig re-reads every block's device values before writing. A
                        ' failure resets to step 1, which also clears WConfig.
                        If Not WriteConfig() Then
                            MsgboxShow(Info(ParaSet_860.info_Text.写入数据失败))
                            WorkNum = 0
                            Exit Select
                        End If
                        ' The picture is written only on request, and only after the configuration
                        ' write succeeded.
                        If ComCmd.WritePicture Then
                            ComCmd.WritePicture = False
                            If WritePicture() = False Then
                                MsgboxShow(Info(ParaSet_860.info_Text.写入数据失败))
                                WorkNum = 0
                                Exit Select
                            End If
                        End If
                        ProgressBarShow(-1)
                        ' From firmware 19, the font is written after the configuration when
                        ' ZK.ByteNum holds data or an earlier font write failed. A new failure
                        ' sets NewReWriteZK, so the next configuration write tries the font again.
                        If ContrMonitorSofVersionNum >= 19 AndAlso (Len(ZK.ByteNum) > 0 Or NewReadWriteFont.NewReWriteZK) AndAlso Not NewReadWriteFont.NewZK_Write() Then
                            NewReadWriteFont.NewReWriteZK = True
                            MsgboxShow(Info(ParaSet_860.info_Text.写入数据失败))
                        Else
                            MsgboxShow(Info(ParaSet_860.info_Text.模块配置写入完成))
                        End If
                    End If

                    ProgressBarShow(-1)
                    ' Every path that reaches this point clears WConfig, including a failed font
                    ' write; the early Exit Select paths above leave it set for a later pass.
                    ComCmd.WConfig = False

                Case 5
                    ' ReadJZData is not cleared in this step, so the 36 calibration registers are
                    ' read again on every rotation while the request stays set. JZCSFlag marks
                    ' JZCSData as filled.
                    If ComCmd.ReadJZData = False Then Exit Select
                    If (ReadWriteData(ModAddr, 3, Addr_Adjust_9000, 36, 0, -1, 100) = False) Then
                        WorkNum = 0
                        Exit Select
                    End If
                    For j = 0 To 35
                        JZCSData(j) = InData(j)
                    Next
                    JZCSFlag = True
                Case 6
                    If ComCmd.WriteJZData = False Then Exit Select
                    If (OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5) Then
                        Dim iIndex As Integer = 0
                        ' Writes JZDataBuf one register at a time, at the low 16 bits of
                        ' WriteJZData plus the position; with a start of 100, entry 3 goes to
                        ' register 103. Entries equal to 65535 are skipped unless JZFFFFEnable is
                        ' set, and that permission is cleared after one full pass.
                        For j = iIndex To UBound(JZDataBuf)
                            If (JZDataBuf(j) = 65535 And JZFFFFEnable = False) Then

                            Else
                                ' A failed write drops the rest of the buffer and the request, and
                                ' resets to step 1; entries already sent stay written.
                                If ReadWriteData(ModAddr, 6, (ComCmd.WriteJZData And 65535) + j, JZDataBuf(j), 0, -1, 100) = False Then
                                    WorkNum = 0
                                    ComCmd.WriteJZData = 0
                                    Exit Select
                                End If
                            End If
                        Next
                        JZFFFFEnable = False
                    Else
                        ' Without write permission nothing is sent, but the request is still
                        ' cleared below.
                        MsgboxShow(Info(ParaSet_860.info_Text.密码错误或无权操作))
                    End If
                    ComCmd.WriteJZData = 0
                Case 7
                    If ComCmd.ReadEventLog = False Then Exit Select
                    ' After a successful log read, item 8 of BigConfig_2000 is refreshed from one
                    ' register, and if the current form is Frm_Event it reloads the log. The
                    ' request is cleared whether or not the read succeeds.
                    If ReadEventlogF() Then
                        ComCmd.ReadEventLog = False
                        If ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(8).Address, 1, 0, -1, 100) Then BigConfig_2000.ConfigList(8).ModValue = InData(0)
                        ProgressBarShow(-1)
                        MsgboxShow(Info(ParaSet_860.info_Text.读历史记录成功))
                        If (TypeOf fr Is Frm_Event) Then
                            Dim frGPS As Frm_Event = fr
                            frGPS.UI_ReadLog()
                        End If
                    Else
                        ComCmd.ReadEventLog = False
                        ProgressBarShow(-1)
                        MsgboxShow(Info(ParaSet_860.info_Text.读历史记录失败))
                    End If

                Case 8
                    If ComCmd.ClrEventLog = False Then Exit Select
                    ' Any OperatePower from 1 to 5 may clear the log. ClrEventLog is cleared on
                    ' every path, so a failed or refused clear is not retried.
                    If (OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5) Then
                        If (ClearEvent() = False) Then
                            ComCmd.ClrEventLog = False
                            MsgboxShow(Info(ParaSet_860.info_Text.清除历史记录失败))
                        Else
                            ComCmd.ClrEventLog = False
                            MsgboxShow(Info(ParaSet_860.info_Text.清除历史记录成功))
                            If (TypeOf fr Is Frm_Event) Then
                                Dim frGPS As Frm_Event = fr
                                frGPS.ClearDatagridView()
                            End If
                        End If
                    End If
                    ComCmd.ClrEventLog = False

                Case 9
                    If ComCmd.RemoteControl = 0 Then Exit Select
                    ' ComCmd.RemoteControl is a 1-based command number. RemoteContorlFlag 0 writes
                    ' 0 to coil Addr_Fun_05 + number − 1, and −1 writes RemoteContorlValue to
                    ' register number − 1. Any other value writes &HFF00 to the coil; for example,
                    ' command 3 with flag 1 writes &HFF00 to Addr_Fun_05 + 2.
                    If RemoteContorlFlag = 0 Then
                        If Not ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, 0, 0, -1, 100) Then WorkNum = 0 : Exit Select
                    ElseIf RemoteContorlFlag = -1 Then
                        If Not ReadWriteData(ModAddr, 6, ComCmd.RemoteControl - 1, RemoteContorlValue, 0, -1, 100) Then WorkNum = 0 : Exit Select
                    Else
                        If Not ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, &HFF00, 0, -1, 100) Then WorkNum = 0 : Exit Select
                    End If
                    ' The flag is left at 1 after every command, so a later command takes the
                    ' &HFF00 branch unless the caller sets the flag again. After a failed write
                    ' the request stays set until step 1 clears it.
                    RemoteContorlFlag = 1 '单次遥控命令控制完成
                    ComCmd.RemoteControl = 0 '遥控标志被清除
                Case 10
                    ' Steps 10 and 11 chain through flags: step 10 clears the font flash and
                    ' requests WriteChars, which step 11 carries out on the next call. WConfig is
                    ' still set, so step 4 retries the configuration write on the next rotation.
                    If Not ComCmd.WriteClearFlash Then Exit Select
                    ClrFlashZK()
                    ComCmd.WriteClearFlash = False
                    ComCmd.WriteChars = True
                Case 11
                    If Not ComCmd.WriteChars Then Exit Select
                    WriteFlashZK()
                    WriteUcode()
                    ComCmd.WriteChars = 0
                    ZK.WriteZiKuFlag = False
                Case 12
                    ' Language strings wait until steps 10 and 11 have no work pending.
                    If ComCmd.WriteClearFlash Then Exit Select
                    If ComCmd.WriteChars Then Exit Select
                    If Not ComCmd.WriteLangString Then Exit Select
                    WriteFlashString()
                    NewReadWriteFont.writeLanguage()
                    ComCmd.WriteLangString = False

                    SetProgressBarValue(-1)
                Case 13
                    If Not ComCmd.ReadUcode Then Exit Select
                    ComCmd.ReadUcode = False
                    ' From firmware 19, NewReadWriteFont reads the font table; below 19 it is read
                    ' from registers 20000 onward.
                    If ContrMonitorSofVersionNum >= 19 Then
                        If Not NewReadWriteFont.ReadUnicode() Then WorkNum = 0
                        Exit Select
                    End If
                    If ReadWriteData(ModAddr, 3, 20000, 4, 0, -1, 100) = False Then
                        WorkNum = 0
                        Exit Select
                    End If

                    ' A first value above 1000 sets WStrWordUcodeFlag and ends the step, leaving
                    ' StrWord as it was.
                    If InData(0) > 1000 Then
                        ZK.WStrWordUcodeFlag = True
                        Exit Select
                    End If
                    ZK.ZK_Num_FixedHZ = InData(0)
                    ZK.ZK_Num_CountHZ = InData(1)
                    ' The total count is raised to at least the fixed count. It then sets how many
                    ' registers are read from 20004 in a single request.
                    If ZK.ZK_Num_CountHZ < ZK.ZK_Num_FixedHZ Then
                        ZK.ZK_Num_CountHZ = ZK.ZK_Num_FixedHZ
                    End If

                    If ReadWriteData(ModAddr, 3, 20004, CUShort(ZK.ZK_Num_CountHZ), 0, -1, 100) = False Then
                        WorkNum = 0
                        Exit Select
                    End If
                    Dim tmpStr As String
                    ZK.StrWord = ""
                    ZK.StrWordUcode = ""
                    ZK.StrDefaultNum = 0
                    For j = 0 To ZK.ZK_Num_CountHZ - 1
                        ' Adding 65536 makes Hex give five digits, so Mid keeps four digits with
                        ' leading zeros: 255 + 65536 = &H100FF gives "00FF". Every code goes into
                        ' StrWordUcode, but zero codes are left out of StrWord and StrDefaultNum.
                        tmpStr = Mid(Hex(InData(j) + 65536), 2, 4)
                        ZK.StrWordUcode = ZK.StrWordUcode + tmpStr

                        If ((ChrW("&h" & tmpStr) = "") Or (ChrW("&h" & tmpStr) = ChrW(0))) Then
                        Else
                            ZK.StrWord = ZK.StrWord + ChrW(("&h" & tmpStr))
                            ZK.StrDefaultNum = ZK.StrDefaultNum + 1
                        End If
                    Next j

                    debugPrint(CStr(ZK.StrDefaultNum) + " " + ZK.StrWord, False)
                    ComCmd.ReadUcode = False
                Case 14
                    ' The big and small log reads are separate requests, handled in that order in
                    ' one pass. A failed big read exits before the small one, leaving it pending,
                    ' because step 1 clears neither.
                    If (Not ComCmd.ReadMoreEventLog_Big) And (Not ComCmd.ReadMoreEventLog_Small) Then Exit Select
                    If ComCmd.ReadMoreEventLog_Big Then
                        If ReadMoreEventlog_Big() Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            ProgressBarShow(-1)
                            MsgboxShow(Info(ParaSet_860.info_Text.读历史记录成功))
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            MsgboxShow(Info(ParaSet_860.info_Text.读历史记录失败))
                            Exit Select
                        End If
                    End If
                    If ComCmd.ReadMoreEventLog_Small Then
                        If (ReadMoreEventlog_Small(MoreEventRecord_SmallAddr)) Then
                            If ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(8).Address, 1, 0, -1, 100) Then BigConfig_2000.ConfigList(8).ModValue = InData(0)
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            MsgboxShow(Info(ParaSet_860.info_Text.读历史记录成功))
                            ' Raised only after a successful small read, once item 8 of
                            ' BigConfig_2000 has been refreshed.
                            RaiseEvent ReadMoreOverEvent_Small()
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            MsgboxShow(Info(ParaSet_860.info_Text.读历史记录失败))
                        End If
                    End If


                Case 15
                    If Not ComCmd.ClrMoreEventLog Then Exit Select
                    ' Same permission as step 8. The request is cleared on every path, and after a
                    ' successful clear, if Frm_DataAnalysis is the current form, ClearLog_Handler
                    ' is called on it.
                    If (OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5) Then
                        If (ClearMoreEvent() = False) Then
                            MsgboxShow(Info(ParaSet_860.info_Text.清除历史记录失败))
                        Else
                            MsgboxShow(Info(ParaSet_860.info_Text.清除历史记录成功))
                            If (TypeOf fr Is Frm_DataAnalysis) Then
                                Dim frGPS As Frm_DataAnalysis = fr
                                frGPS.ClearLog_Handler()
                            End If
                        End If
                    End If
                    ComCmd.ClrMoreEventLog = False


                Case Else
                    ' After step 15 the count goes to 1, so the next call runs step 2; step 1 runs
                    ' only after a reset to 0.
                    WorkNum = 1
            End Select

        Catch ex As Exception
            ' Any exception is only logged. WorkNum keeps its value, so the next call continues
            ' with the following step.
            debugPrint(ex.ToString, False)
        End Try
    End Sub
    Public Sub SetProgressBarValue(ByVal value As Integer)
        ' Passes value straight to Common.ProgressBarShow; the steps call it with −1 when an
        ' operation ends or fails.
        Common.ProgressBarShow(value)
    End Sub

    Public Event Ev_Set_fr_From As De_Set_fr_From

    ''' <summary>
    ''' Raised by step 3 when the configuration's model name differs from the monitored one.
    ''' </summary>
    Public Event Ev_ChangeTreeview As De_ChangeTreeview

    '读取配置
    Public Function ReadModConfig(Optional ByVal WriteConfigNow As Boolean = False) As Boolean
        ' Reads the blocks one after another with ReadConfig. It stops at the first failure, hides
        ' the progress bar and the exit button, and returns False. With WriteConfigNow the bar
        ' moves from 3 to 50 and the exit button is shown; otherwise the bar climbs from 5 to 95.
        ProgressBarShow(5)
        If WriteConfigNow Then ExitButtonShow(True)
        If BigConfig_2000.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(3)
            Else
                ProgressBarShow(8)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_2200.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(8)
            Else
                ProgressBarShow(12)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_2400.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(12)
            Else
                ProgressBarShow(18)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_2600.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(15)
            Else
                ProgressBarShow(25)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_2800.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(18)
            Else
                ProgressBarShow(34)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_3000.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(22)
            Else
                ProgressBarShow(45)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_3200.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(25)
            Else
                ProgressBarShow(50)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_3400.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(28)
            Else
                ProgressBarShow(55)
            End If
            ' Items 5 to 10, 12 and 13 of block 3400 take the device value as their edit value
            ' (IndataValue); WriteConfig repeats the same copy.
            BigConfig_3400.ConfigList(6).IndataValue = BigConfig_3400.ConfigList(6).ModValue
            BigConfig_3400.ConfigList(9).IndataValue = BigConfig_3400.ConfigList(9).ModValue
            BigConfig_3400.ConfigList(5).IndataValue = BigConfig_3400.ConfigList(5).ModValue
            BigConfig_3400.ConfigList(8).IndataValue = BigConfig_3400.ConfigList(8).ModValue
            BigConfig_3400.ConfigList(7).IndataValue = BigConfig_3400.ConfigList(7).ModValue
            BigConfig_3400.ConfigList(10).IndataValue = BigConfig_3400.ConfigList(10).ModValue
            BigConfig_3400.ConfigList(12).IndataValue = BigConfig_3400.ConfigList(12).ModValue
            BigConfig_3400.ConfigList(13).IndataValue = BigConfig_3400.ConfigList(13).ModValue
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_4000.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(32)
            Else
                ProgressBarShow(60)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        ' Block 4500 holds the extension input modules edited by Frm_ExtendInput, 40 entries each.
        ' It has the largest progress step here, from 60 to 80.
        If BigConfig_4500.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(43)
            Else
                ProgressBarShow(80)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_4800.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(46)
            Else
                ProgressBarShow(85)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_5000.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(48)
            Else
                ProgressBarShow(92)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_6000.ReadConfig() = True Then
            If WriteConfigNow Then
                ProgressBarShow(50)
            Else
                ProgressBarShow(95)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If

        Return True
    End Function
    '读取配置
    Public Function ReadMonitorConfig() As Boolean
        ' Refreshes device values for eight blocks (not 2400, 2600, 4000, 5000 or 6000). Returns
        ' False at the first failure and leaves the later blocks as they were.
        If BigConfig_2000.ReadModValue() = False Then Return False
        If BigConfig_2200.ReadModValue() = False Then Return False
        If BigConfig_2800.ReadModValue() = False Then Return False
        If BigConfig_3000.ReadModValue() = False Then Return False
        If BigConfig_3200.ReadModValue() = False Then Return False
        If BigConfig_3400.ReadModValue() = False Then Return False
        If BigConfig_4500.ReadModValue() = False Then Return False '读取 二次侧开关配置
        If BigConfig_4800.ReadModValue() = False Then Return False '读取 模拟量模块类型配置

        Return True
    End Function

    Public Function WriteConfig() As Boolean
        ' Every block's device values are re-read first, moving the bar from 5 to 42. Any failed
        ' read returns False before anything is written.
        If BigConfig_2000.ReadModValue() Then
            ProgressBarShow(5)
        Else
            Return False
        End If
        If BigConfig_2200.ReadModValue() Then
            ProgressBarShow(8)
        Else
            Return False
        End If
        If BigConfig_2400.ReadModValue() Then
            ProgressBarShow(11)
        Else
            Return False
        End If
        If BigConfig_2600.ReadModValue() Then
            ProgressBarShow(13)
        Else
            Return False
        End If
        If BigConfig_2800.ReadModValue() Then
            ProgressBarShow(16)
        Else
            Return False
        End If
        If BigConfig_3000.ReadModValue() Then
            ProgressBarShow(19)
        Else
            Return False
        End If
        If BigConfig_3200.ReadModValue() Then
            ProgressBarShow(22)
        Else
            Return False
        End If
        If BigConfig_3400.ReadModValue() Then
            ' The same eight items of block 3400 are copied as in ReadModConfig, so their edit
            ' values match the device just before the writes below.
            BigConfig_3400.ConfigList(5).IndataValue = BigConfig_3400.ConfigList(5).ModValue
            BigConfig_3400.ConfigList(6).IndataValue = BigConfig_3400.ConfigList(6).ModValue
            BigConfig_3400.ConfigList(7).IndataValue = BigConfig_3400.ConfigList(7).ModValue
            BigConfig_3400.ConfigList(12).IndataValue = BigConfig_3400.ConfigList(12).ModValue
            BigConfig_3400.ConfigList(8).IndataValue = BigConfig_3400.ConfigList(8).ModValue
            BigConfig_3400.ConfigList(9).IndataValue = BigConfig_3400.ConfigList(9).ModValue
            BigConfig_3400.ConfigList(10).IndataValue = BigConfig_3400.ConfigList(10).ModValue
            BigConfig_3400.ConfigList(13).IndataValue = BigConfig_3400.ConfigList(13).ModValue
            ProgressBarShow(25)
        Else
            Return False
        End If
        If BigConfig_4000.ReadModValue() Then
            ProgressBarShow(27)
        Else
            Return False
        End If
        If BigConfig_4500.ReadModValue() Then
            ProgressBarShow(36)
        Else
            Return False
        End If
        If BigConfig_4800.ReadModValue() Then
            ProgressBarShow(39)
        Else
            Return False
        End If
        If BigConfig_5000.ReadModValue() Then
            ProgressBarShow(41)
        Else
            Return False
        End If
        If BigConfig_6000.ReadModValue() Then
            ProgressBarShow(42)
        Else
            Return False
        End If

        ' Each first argument equals the previous one plus the previous second argument (42+3=45,
        ' 85+6=91). So the writes share the progress bar from 42 up to 97 in order.
        If BigConfig_2000.WriteConfig(42, 3) = False Then Return False
        ' Writes run in the same block order as the reads. The first failure returns False, and
        ' blocks written before it stay written.
        If BigConfig_2200.WriteConfig(45, 3) = False Then Return False
        If BigConfig_2400.WriteConfig(48, 3) = False Then Return False
        If BigConfig_2600.WriteConfig(51, 3) = False Then Return False
        If BigConfig_2800.WriteConfig(54, 3) = False Then Return False
        If BigConfig_3000.WriteConfig(57, 3) = False Then Return False
        If BigConfig_3200.WriteConfig(60, 3) = False Then Return False
        If BigConfig_3400.WriteConfig(63, 3) = False Then Return False
        If BigConfig_4000.WriteConfig(66, 3) = False Then Return False
        ' Blocks 4500 and 4800 get a progress span of 6 each, twice that of the other blocks.
        If BigConfig_4500.WriteConfig(79, 6) = False Then Return False
        If BigConfig_4800.WriteConfig(85, 6) = False Then Return False
        If BigConfig_5000.WriteConfig(91, 3) = False Then Return False
        If BigConfig_6000.WriteConfig(94, 3) = False Then Return False

        Return True
    End Function

End Module
