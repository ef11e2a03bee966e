' Runs all serial traffic with the connected module as a step machine. Each call to Main_BigCycle
' adds one to the shared WorkNum counter and runs the matching step, so calling it repeatedly
' walks through steps 2 to 15 and then wraps. Other code asks for work by setting fields of
' ComCmd. Each step from 3 on does nothing unless its flag is set; when it is set, the step
' performs its transfers through ReadWriteData using Modbus function codes (3 reads registers, 5
' writes a coil, 6 writes one register) and then clears the flag. A failed transfer sets WorkNum
' to 0, so the next call runs step 1, which resets the pending requests. ReadModConfig,
' ReadMonitorConfig and WriteConfig walk the BigConfig blocks in address order and stop at the
' first block that fails.
Imports System.IO.Ports
Imports NorleNix.SharedFun
Imports NorleNix.Common
Imports NorleNix.Common.Global_snText
''' <summary>
''' 工作主函数
''' </summary>
''' <remarks></remarks>
Public Module WorkMain_820
    ''' <summary>
    ''' Sets the period of the slow monitor-configuration refresh in step 2. ComCmd.times counts 0,
    ''' 1, … up to this value and then returns to 0, so with 20 the refresh runs on one poll out of
    ''' every 21.
    ''' </summary>
    Public interval As UShort = 20
    ''' <summary>
    ''' Runs one step per call. In a normal pass the calls go 2, 3, …, 15. The 16th increment falls
    ''' into Case Else, which sets WorkNum to 1 and does nothing else, so the following call runs
    ''' step 2 again. Step 1 therefore runs only when WorkNum starts from 0, either at first use or
    ''' after a step has failed.
    ''' </summary>
    Public Sub Main_BigCycle()
        Try
            ' The increment comes before any step runs. A step that sets WorkNum to N therefore
            ' chooses N+1 as the next step. For example, 0 leads to step 1 and 12 leads to step
            ' 13.
            WorkNum = WorkNum + 1
            ' A pending calibration write overrides the counter after the increment, so step 6
            ' runs in this same call. Every path through step 6 clears WriteJZData; if it were
            ' left above 0, every call would come back to step 6.
            If (ComCmd.WriteJZData > 0) Then WorkNum = 6
            ' Port settings are applied between transactions, so the first transfer of this step
            ' already uses the new baud rate and parity.
            If COM.BaudRate <> _BaudRate Then COM.BaudRate = _BaudRate : debugPrint("切换了_BaudRate @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            If COM.Parity <> _Parity Then COM.Parity = _Parity : debugPrint("切换了_Parity @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            Dim k As Integer
            Select Case WorkNum
                ' Recovery step, reached only after WorkNum was 0. It resets the listed command
                ' flags, so any request still pending from before the failure is dropped. The
                ' exceptions are ReadUcode, which is re-armed, and flags this step does not touch,
                ' such as RMonitorConfig or ReadJZData.
                Case 1 '清除所有通讯命令
                    ComCmd.RConfig = 0
                    ComCmd.WConfig = 0
                    ComCmd.WriteClearFlash = 0
                    ComCmd.WriteChars = 0
                    ' Re-arming ReadUcode makes step 13 reload the font codes on the next pass
                    ' after every recovery.
                    ComCmd.ReadUcode = 1
                    ComCmd.WriteJZData = 0
                    ComCmd.RemoteControl = 0
                    ComCmd.RData = 0
                    ProgressBarShow(-1)
                    ExitButtonShow(False)
                    ' Com_Refresh is raised only while Com_Err is clear.
                    If (Not Com_Err) Then Com_Refresh = True
                Case 2
                    ' The font helper is given the current slave address on every poll, before its
                    ' own monitoring check runs.
                    NewReadWriteFont.ModAddr = ModAddr
                    NewReadWriteFont.monitorCheck()
                    ' A pending address change is tried only for OperatePower values 1, 3, 4 and
                    ' 5. If the write fails, WriteModaddr and TestConnect stay set, so the change
                    ' is retried on the next pass.
                    If WriteModaddr > 0 Then
                        If (OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5) Then
                            TestConnect = True
                            ' The write goes to slave address 0, which Modbus reserves for
                            ' broadcast, at register Addr_Config_3400 + 1. It carries WriteModaddr
                            ' as the value.
                            If (ReadWriteData(0, 6, Addr_Config_3400 + 1, WriteModaddr, 0, -1, 100)) Then
                                ' After success the poll below still runs in this call with the
                                ' old ModAddr. Setting WorkNum to 0 only makes the next call go
                                ' through step 1.
                                WorkNum = 0
                                WriteModaddr = 0
                                TestConnect = False
                            End If
                            ' The 50 ms pause follows every address-change attempt, whether it
                            ' succeeded or failed, before the monitoring read is sent.
                            System.Threading.Thread.Sleep(50)
                        Else
                        End If
                    End If
                    Dim i As Integer = 0
                    ' Newer firmware (SofVersion 24 and up) returns 13 monitoring registers, and
                    ' older firmware returns 10.
                    If SofVersion >= 24 Then
                        i = 13
                    Else
                        i = 10
                    End If
                    ' A failed poll sends the machine to step 1 on the next call, which drops
                    ' every command it resets.
                    If (ReadWriteData(ModAddr, 3, Addr_JianKong, i, 0, -1, 100)) = 0 Then
                        WorkNum = 0
                    Else
                        ' InData holds the reply of the last ReadWriteData call, so it must be
                        ' copied before the next transfer overwrites it.
                        InData.CopyTo(RealTimeByteData, 0)
                        If (SofVersion >= 21) Then
                            ' The extra register at offset 24 exists only from SofVersion 21 on.
                            ' If reading it fails, RealTimeByteDataBL keeps its previous value and
                            ' the poll goes on.
                            If (ReadWriteData(ModAddr, 3, Addr_JianKong + 24, 1, 0, -1, 100)) Then
                                RealTimeByteDataBL = InData(0)
                            End If
                        End If
                        ' The common fault flag and the common warning flag follow BitByteN on the
                        ' first status word, at bit indexes 2 and 1.
                        If (BitByteN(RealTimeByteData(0), 2)) Then
                            公共故障报警 = True
                        Else
                            公共故障报警 = False
                        End If
                        If (BitByteN(RealTimeByteData(0), 1)) Then
                            公共警告报警 = True
                        Else
                            公共警告报警 = False
                        End If
                        ' The full 145-register monitor block is read only while RMonitorConfig is
                        ' set. Step 1 does not reset it.
                        If (ComCmd.RMonitorConfig) Then
                            If (ReadWriteData(ModAddr, 3, Addr_Monitor, 145, 0, -1, 100)) = 0 Then
                                WorkNum = 0
                            Else
                                InData.CopyTo(RealTimeData, 0)
                                If (ComCmd.OnCommunicationSet) Then
                                    BigConfig_Communication_3405.ReadModValue()
                                End If
                                ' ReadMonitorConfig runs when times is 0. Times then goes 1, 2, …
                                ' 20 without reading, and at 20 it goes back to 0. The next read
                                ' therefore comes 21 polls later.
                                If (ComCmd.times <= 0) Then ReadMonitorConfig()
                                ComCmd.times = IIf(ComCmd.times = interval, 0, ComCmd.times + 1)
                            End If
                        End If
                    End If
                ' Before reading the configuration, the step makes sure the font text needed by
                ' the string conversion is loaded. Firmware 27 and up keeps it in
                ' NewReadWriteFont.CommonStr, and older firmware keeps it in ZK.StrWord.
                Case 3 '读取监控程序和配置软件版本号
                    If (ComCmd.RConfig = 0) Then
                        Exit Select
                    End If
                    If ContrMonitorSofVersionNum >= 27 Then
                        If Not NewReadWriteFont.CommonStr = "" Then
                        Else
                            debugPrint("##############################还没读取字库呢,开始读取", False)
                            ComCmd.ReadUcode = True
                            ' Setting 12 makes the next call run step 13, the font-code read.
                            ' RConfig stays set, so step 3 tries again on the following pass once
                            ' the text is loaded.
                            WorkNum = 12
                            Exit Select
                        End If
                    Else
                        If Not ZK.StrWord = "" Then
                        Else
                            debugPrint("##############################还没读取字库呢,开始读取", False)
                            ComCmd.ReadUcode = True
                            WorkNum = 12
                            Exit Select
                        End If
                    End If
                    ' The request is cleared before reading, so a failed read is not retried
                    ' automatically. The failure path instead sends the machine to step 1.
                    ComCmd.RConfig = 0
                    If (ReadModConfig()) Then
                        Dim changeTree As Boolean = False
                        Config_string_Conversion_B()
                        ' The tree view is rebuilt only when the converted configuration name
                        ' differs from the name reported by the monitor.
                        If ContrConfigName <> ContrMonitorName Then changeTree = True
                        SetLabelText(LableModeName, ContrConfigName)
                        ProgressBarShow(100)
                        ' The full progress bar stays visible for 450 ms before the forms are
                        ' refreshed.
                        System.Threading.Thread.Sleep(450)
                        ' ReadValueFlag is set before FromRefresh and the form event are raised,
                        ' so the refreshed forms see the newly read values.
                        ReadValueFlag = True
                        FromRefresh()
                        RaiseEvent Ev_Set_fr_From()
                        ProgressBarShow(-1)
                        If (changeTree) Then
                            RaiseEvent Ev_ChangeTreeview()
                        End If
                        MsgboxShow(Info(ParaSet_820.info_Text.读取配置完成)) '"读取配置完成"
                    Else
                        WorkNum = 0
                    End If
                Case 4 '写功能设置小版面的数据
                    ' Like step 3, this step first needs the font text loaded. If the text is
                    ' missing it jumps to step 13 and leaves WConfig set.
                    If ComCmd.WConfig = 0 Then
                        Exit Select
                    Else

                    End If
                    If ContrMonitorSofVersionNum >= 27 Then
                        If Not NewReadWriteFont.CommonStr = "" Then
                        Else
                            debugPrint("##############################还没读取字库呢,开始读取", False)
                            ComCmd.ReadUcode = True
                            WorkNum = 12
                            Exit Select
                        End If
                    Else
                        If Not ZK.StrWord = "" Then
                        Else
                            debugPrint("##############################还没读取字库呢,开始读取", False)
                            ComCmd.ReadUcode = True
                            WorkNum = 12
                            Exit Select
                        End If
                    End If
                    ' This write allows OperatePower 1, 2, 4 and 5. The set differs from the one
                    ' used by the calibration and address writes, which allow 3 instead of 2.
                    If (OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5) Then
                        ' A font that is still marked for rewrite must be rewritten, or the user
                        ' must cancel, before any configuration is written. Either failure or
                        ' cancel clears WConfig and keeps the rewrite mark.
                        If NewReadWriteFont.NewReWriteZK Then
                            Dim ms As MsgBoxResult = MsgBox(Info(ParaSet_820.info_Text.字库不正确是否重写字库), MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Info(ParaSet_820.info_Text.提示))
                            If ms = vbOK Then
                                If NewReadWriteFont.NewZK_Write() Then
                                    NewReadWriteFont.NewReWriteZK = False
                                Else
                                    NewReadWriteFont.NewReWriteZK = True
                                    MsgBox(Info(ParaSet_820.info_Text.写字库失败), [MsgBoxStyle].Information, Info(ParaSet_820.info_Text.提示))
                                    ComCmd.WConfig = 0
                                    Exit Select
                                End If
                            ElseIf ms = vbCancel Then
                                NewReadWriteFont.NewReWriteZK = True
                                ComCmd.WConfig = 0
                                Exit Select
                            End If
                        End If
                        ' The flag is cleared first so that only Config_string_Conversion_A can
                        ' set it during this write.
                        ZK.WriteNewChinese = False
                        Config_string_Conversion_A()
                        If ContrMonitorSofVersionNum < 27 Then
                            ' On firmware below 27, new characters make the step arm a flash clear
                            ' and exit with WConfig still set. Steps 10 and 11 later in this pass
                            ' clear and rewrite the font, and step 4 runs again on the next pass.
                            If ZK.WriteNewChinese Then
                                ComCmd.WriteClearFlash = True
                                Exit Select
                            End If
                        Else
                            ' On firmware 27 and up, added characters beyond AddFontUumMax make
                            ' the step clear the font store and exit without writing. WConfig
                            ' stays set, so the write is attempted again on the next pass.
                            If Len(NewReadWriteFont.AddFontStr) > NewReadWriteFont.AddFontUumMax Then
                                If Not NewReadWriteFont.ClearZK() Then
                                    WorkNum = 0
                                    ComCmd.WConfig = 0
                                    Exit Select
                                End If
                                Exit Select
                            End If

                        End If
                        ' A failed configuration write shows the failure message and sends the
                        ' machine to step 1. WConfig is then cleared there rather than here.
                        If (WriteConfig()) = 0 Then
                            MsgboxShow(Info(ParaSet_820.info_Text.写入数据失败))
                            WorkNum = 0
                            Exit Select
                        End If
                        ' The picture is written only after the configuration, and only when
                        ' requested. The request is cleared before the attempt.
                        If (ComCmd.WritePicture) Then
                            ComCmd.WritePicture = 0
                            If (WritePicture()) = 0 Then
                                MsgboxShow(Info(ParaSet_820.info_Text.写入数据失败))
                                WorkNum = 0
                                Exit Select
                            End If
                        End If
                        If ContrMonitorSofVersionNum >= 27 Then
                            ' On newer firmware the font is written after the configuration when
                            ' ZK.ByteNum has content or a rewrite is still marked. A failed font
                            ' write marks the font for rewrite again.
                            If Len(ZK.ByteNum) = 0 And NewReadWriteFont.NewReWriteZK = False Then
                                ProgressBarShow(-1)
                                MsgboxShow(Info(ParaSet_820.info_Text.模块配置写入完成))
                            Else
                                ProgressBar.Visible = True
                                ProgressBar.Value = 10
                                If NewReadWriteFont.NewZK_Write() Then
                                    ProgressBarShow(-1)
                                    MsgboxShow(Info(ParaSet_820.info_Text.模块配置写入完成))
                                Else
                                    ProgressBar.Visible = False
                                    NewReadWriteFont.NewReWriteZK = True
                                    ProgressBarShow(-1)
                                    MsgboxShow(Info(ParaSet_820.info_Text.写入数据失败))
                                End If
                            End If
                        Else
                            ProgressBarShow(-1)
                            MsgboxShow(Info(ParaSet_820.info_Text.模块配置写入完成))
                        End If
                    End If
                    ' This point is reached on every path that does not exit early. That includes
                    ' the path without permission, which ends here with no message.
                    ProgressBarShow(-1)
                    ComCmd.WConfig = 0
                Case 5 '读校准参数
                    ' Neither this step nor step 1 resets ReadJZData, so the 32-register
                    ' calibration read repeats on every pass while the flag stays set.
                    If (ComCmd.ReadJZData = 0) Then
                        Exit Select
                    End If
                    If (ReadWriteData(ModAddr, 3, Addr_Adjust_9000, 32, 0, -1, 100)) = 0 Then
                        WorkNum = 0
                    Else
                        ' Only the first 32 reply words are copied. JZCSFlag then signals that
                        ' JZCSData is fresh.
                        For k = 0 To 31
                            JZCSData(k) = InData(k)
                        Next
                        JZCSFlag = True
                    End If

                Case 6 '写校准参数
                    If (ComCmd.WriteJZData = 0) Then
                        Exit Select
                    End If
                    If (OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5) Then
                        For i As Integer = 0 To UBound(JZDataBuf)
                            ' Entries equal to &HFFFF are skipped unless JZFFFFEnable allows
                            ' writing that value. This lets the buffer mark registers that should
                            ' stay unchanged.
                            If JZDataBuf(i) = &HFFFF And JZFFFFEnable = False Then
                                Continue For
                            End If
                            ' The low 16 bits of WriteJZData give the start register. For example,
                            ' 70000 And 65535 = 4464, so entry 2 goes to register 4466. Each entry
                            ' is a separate single-register write.
                            If (ReadWriteData(ModAddr, 6, (ComCmd.WriteJZData And 65535) + i, JZDataBuf(i), 0, -1, 100)) = 0 Then
                                WorkNum = 0
                                ComCmd.WriteJZData = 0
                                Exit Select
                            End If
                        Next
                        ' The permission to write &HFFFF lasts for one complete buffer write only.
                        ' A failed write exits before this reset.
                        JZFFFFEnable = False
                    Else
                        MsgboxShow(Info(ParaSet_820.info_Text.密码错误或无权操作))
                    End If
                    ' Clearing the flag here ends the forced jump to step 6 at the top of
                    ' Main_BigCycle.
                    ComCmd.WriteJZData = 0
                Case 7 '读历史记录
                    If (ComCmd.ReadEventLog = 0) Then
                        Exit Select
                    End If
                    ' After a successful log read, one register of BigConfig_2000 entry 8 is
                    ' re-read so that its ModValue matches the module. A failure of that re-read
                    ' is ignored.
                    If (ReadEventlogF()) Then
                        ComCmd.ReadEventLog = 0
                        If (ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(8).Address, 1, 0, -1, 100)) Then
                            BigConfig_2000.ConfigList(8).ModValue = InData(0)
                        End If
                        ProgressBarShow(-1)
                        MsgboxShow(Info(ParaSet_820.info_Text.读历史记录成功))
                        ' The open form is refreshed only when fr currently holds a Frm_Event.
                        If (TypeOf (fr) Is Frm_Event) Then
                            Dim fr1 As Frm_Event = fr
                            fr1.UI_ReadLog()
                        End If
                    Else
                        ComCmd.ReadEventLog = 0
                        ProgressBarShow(-1)
                        MsgboxShow(Info(ParaSet_820.info_Text.读历史记录失败))
                    End If
                Case 8 '清除事件记录
                    If (ComCmd.ClrEventLog = 0) Then
                        Exit Select
                    End If
                    ' Any OperatePower from 1 to 5 may clear the log. With any other value the
                    ' flag is simply cleared and nothing is shown.
                    If (OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5) Then
                        If Not ClearEvent() Then
                            ComCmd.ClrEventLog = 0
                            MsgboxShow(Info(ParaSet_820.info_Text.清除历史记录失败))
                        Else
                            ComCmd.ClrEventLog = 0
                            MsgboxShow(Info(ParaSet_820.info_Text.清除历史记录成功))
                            If (TypeOf (fr) Is Frm_Event) Then
                                Dim fr1 As Frm_Event = fr
                                fr1.ClearDatagridView()
                            End If
                        End If
                    End If
                    ComCmd.ClrEventLog = 0
                Case 9 '遥控操作
                    If (ComCmd.RemoteControl = 0) Then
                        Exit Select
                    End If
                    ' RemoteContorlFlag chooses the action. With 0 the step writes coil OFF (value
                    ' 0), with -1 it writes RemoteContorlValue to a register, and with any other
                    ' value it writes coil ON (&HFF00). ComCmd.RemoteControl is a 1-based index.
                    If RemoteContorlFlag = 0 Then
                        ' For example, RemoteControl = 3 addresses coil Addr_Fun_05 + 2.
                        If (ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, &H0, 0, -1, 100)) = 0 Then
                            WorkNum = 0
                            Exit Select
                        End If
                    ElseIf (RemoteContorlFlag = -1) Then
                        ' The register write uses RemoteControl - 1 as an absolute register
                        ' address, without the Addr_Fun_05 offset.
                        If (ReadWriteData(ModAddr, 6, ComCmd.RemoteControl - 1, RemoteContorlValue, 0, -1, 100)) = 0 Then
                            WorkNum = 0
                            Exit Select
                        End If
                    Else
                        If (ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, &HFF00, 0, -1, 100)) = 0 Then
                            WorkNum = 0
                            Exit Select
                        End If
                    End If
                    ' After success the flag returns to 1, so the next request writes coil ON
                    ' unless other code sets the flag again first.
                    RemoteContorlFlag = &H1
                    ComCmd.RemoteControl = 0
                Case 10 '清除字库标志
                    If (ComCmd.WriteClearFlash = 0) Then
                        Exit Select
                    End If
                    ' Clearing the flash and writing the font are split across steps 10 and 11.
                    ' Setting WriteChars makes the next call, which is step 11, do the write.
                    ClrFlashZK()
                    ComCmd.WriteClearFlash = 0
                    ComCmd.WriteChars = 1
                Case 11 '写字库
                    If (ComCmd.WriteChars = 0) Then
                        Exit Select
                    End If
                    ' The font data and its code table are written one after the other. Both flags
                    ' are then cleared without checking a result.
                    WriteFlashZK()
                    WriteUcode()
                    ComCmd.WriteChars = 0
                    ZK.WriteZiKuFlag = False
                Case 12 '写语言字符串
                    ' Language strings wait until the pending flash clear and font write are
                    ' finished, so they land after the font in the same pass or a later one.
                    If (ComCmd.WriteClearFlash) Then
                        Exit Select
                    End If
                    If (ComCmd.WriteChars) Then
                        Exit Select
                    End If
                    If (ComCmd.WriteLangString = 0) Then
                        Exit Select
                    End If
                    ' Firmware 27 and up also writes the language table through NewReadWriteFont
                    ' and reports progress at 5, 55 and 85. Older firmware shows a completion box
                    ' instead.
                    If (ContrMonitorSofVersionNum >= 27) Then
                        ProgressBarShow(5)
                        WriteFlashString()
                        ProgressBarShow(55)
                        NewReadWriteFont.writeLanguage()
                        ProgressBarShow(85)
                        SetProgressBarValue(-1)
                    Else
                        WriteFlashString()
                        SetProgressBarValue(-1)
                        MsgBox(Info(ParaSet_820.info_Text.模块配置写入完成))
                    End If
                    ComCmd.WriteLangString = 0
                    SetProgressBarValue(-1)
                Case 13 '读字库编码
                    If (ComCmd.ReadUcode = 0) Then
                        Exit Select
                    End If
                    ' The request is cleared first, so a failed read is not retried until step 1
                    ' or other code arms it again.
                    ComCmd.ReadUcode = 0
                    If ContrMonitorSofVersionNum >= 27 Then
                        NewReadWriteFont.ModAddr = ModAddr
                        If Not NewReadWriteFont.ReadUnicode() Then
                            WorkNum = 0
                            Exit Select
                        End If
                    Else
                        ' The header at register 20000 is four words: the fixed character count
                        ' first, then the total count.
                        If (ReadWriteData(ModAddr, 3, 20000, 4, 0, -1, 100)) = 0 Then
                            WorkNum = 0
                            Exit Select
                        End If
                        ' A fixed count above 1000 is treated as an invalid header. The step sets
                        ' WStrWordUcodeFlag and leaves the old strings unchanged.
                        If (InData(0) > 1000) Then
                            ZK.WStrWordUcodeFlag = 1
                            Exit Select
                        End If
                        ZK.ZK_Num_FixedHZ = InData(0)
                        ZK.ZK_Num_CountHZ = InData(1)
                        ' The total is raised to at least the fixed count, so the code read below
                        ' never asks for fewer registers than the fixed part.
                        If (ZK.ZK_Num_CountHZ < ZK.ZK_Num_FixedHZ) Then
                            ZK.ZK_Num_CountHZ = ZK.ZK_Num_FixedHZ
                        End If
                        If (ReadWriteData(ModAddr, 3, 20004, ZK.ZK_Num_CountHZ, 0, -1, 100)) = 0 Then
                            WorkNum = 0
                            Exit Select
                        End If
                        ZK.StrWord = ""
                        ZK.StrWordUcode = ""
                        ZK.StrDefaultNum = 0
                        Dim Hexstr As String
                        For n As Integer = 0 To ZK.ZK_Num_CountHZ - 1
                            ' Adding &H10000 forces five hex digits, and Mid keeps the last four,
                            ' which pads with zeros. For example, &H41 becomes "10041" and then
                            ' "0041".
                            Hexstr = Mid(Hex(InData(n) + &H10000), 2, 4)
                            ZK.StrWordUcode += Hexstr
                            ' Zero codes still add "0000" to StrWordUcode but are left out of
                            ' StrWord and StrDefaultNum. StrWordUcode therefore always has 4
                            ' characters per register, while StrWord may be shorter.
                            If ChrW(CType(("&h" + Hexstr), Integer)) = "" Or ChrW(CType(("&h" + Hexstr), Integer)) = vbNullChar Then
                                Continue For
                            Else
                                ZK.StrWord += ChrW(CType(("&h" + Hexstr), Integer))
                                ZK.StrDefaultNum = ZK.StrDefaultNum + 1
                            End If
                        Next
                        debugPrint(ZK.StrDefaultNum & " " & ZK.StrWord, False)
                    End If
                    ComCmd.ReadUcode = 0
                Case 14 '读历史记录
                    If (Not ComCmd.ReadMoreEventLog_Big And Not ComCmd.ReadMoreEventLog_Small) Then
                        Exit Select
                    End If
                    ' The large log is read before the small one. If the large read fails, the
                    ' step exits with the small request still set.
                    If (ComCmd.ReadMoreEventLog_Big) Then
                        If (ReadMoreEventlog_Big()) Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = 0
                            ProgressBarShow(-1)
                            MsgboxShow(Info(ParaSet_820.info_Text.读历史记录成功))
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = 0
                            MsgboxShow(Info(ParaSet_820.info_Text.读历史记录失败))
                            Exit Select
                        End If

                    End If
                    If (ComCmd.ReadMoreEventLog_Small) Then
                        ' A successful small-log read also refreshes BigConfig_2000 entry 8 and
                        ' raises ReadMoreOverEvent_Small for listeners.
                        If (ReadMoreEventlog_Small(MoreEventRecord_SmallAddr)) Then
                            If (ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(8).Address, 1, 0, -1, 100)) Then
                                BigConfig_2000.ConfigList(8).ModValue = InData(0)
                            End If
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = 0
                            MsgboxShow(Info(ParaSet_820.info_Text.读历史记录成功))
                            RaiseEvent ReadMoreOverEvent_Small()
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = 0
                            MsgboxShow(Info(ParaSet_820.info_Text.读历史记录失败))
                        End If
                    Else

                    End If
                ' The permission rule is the same as step 8. Here a successful clear refreshes the
                ' form only when fr holds a Frm_DataAnalysis.
                Case 15 '清除事件记录
                    If (ComCmd.ClrMoreEventLog = 0) Then
                        Exit Select
                    End If
                    If (OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5) Then
                        If Not ClearMoreEvent() Then
                            MsgboxShow(Info(ParaSet_820.info_Text.清除历史记录失败))
                        Else
                            MsgboxShow(Info(ParaSet_820.info_Text.清除历史记录成功))
                            If (TypeOf (fr) Is Frm_DataAnalysis) Then
                                Dim fr1 As Frm_DataAnalysis = fr
                                fr1.ClearLog_Handler()
                            End If
                        End If
                    End If
                    ComCmd.ClrMoreEventLog = 0
                ' Values past 15 reset the counter to 1. The next call increments it to 2, so a
                ' normal pass never runs step 1.
                Case Else
                    WorkNum = 1
            End Select
        Catch ex As Exception
            ' An exception ends the call after it is printed, leaving the step's flag as it was.
            ' WorkNum has already advanced, so the step runs again on the next pass, or at once
            ' for step 6 because of the forced jump.
            debugPrint(ex.ToString(), False)
        End Try
    End Sub
    ''' <summary>
    ''' Forwards to ProgressBarShow. The steps pass -1 when they finish or fail.
    ''' </summary>
    Public Sub SetProgressBarValue(ByVal value As Integer)
        ProgressBarShow(value)
    End Sub
    '我的委托--设置主窗口的全局变量--发生此事件则设置主窗口的fr  _form_UC_Screen
    Public Event Ev_Set_fr_From As De_Set_fr_From
    '我的委托--改变树状图--发生此事件则更改树状图的悬停颜色
    Public Event Ev_ChangeTreeview As De_ChangeTreeview
    ''' <summary>
    ''' Raised by step 14 after the small event log has been read and the form can show it.
    ''' </summary>
    Public Event ReadMoreOverEvent_Small()
    ''' <summary>
    ''' Reads the nine configuration blocks in address order and stops at the first failure, hiding
    ''' the progress bar and exit button before returning False. With WriteConfigNow the progress
    ''' stays between 5 and 40, leaving room for a write that follows. Otherwise it climbs from 20
    ''' to 98.
    ''' </summary>
    Public Function ReadModConfig(Optional WriteConfigNow As Boolean = False) As Boolean
        ProgressBarShow(5)
        ' The exit button is shown only for the read-before-write variant. Success does not hide
        ' it here.
        If (WriteConfigNow) Then ExitButtonShow(True)
        If (BigConfig_2000.ReadConfig) Then
            If (WriteConfigNow) Then
                ProgressBarShow(5)
            Else
                ProgressBarShow(20)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If (BigConfig_2200.ReadConfig) Then
            If (WriteConfigNow) Then
                ProgressBarShow(10)
            Else
                ProgressBarShow(30)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If (BigConfig_2400.ReadConfig) Then
            If (WriteConfigNow) Then
                ProgressBarShow(15)
            Else
                ProgressBarShow(50)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If (BigConfig_2600.ReadConfig) Then
            If (WriteConfigNow) Then
                ProgressBarShow(20)
            Else
                ProgressBarShow(60)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If (BigConfig_2800.ReadConfig) Then
            If (WriteConfigNow) Then
                ProgressBarShow(25)
            Else
                ProgressBarShow(70)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If (BigConfig_3000.ReadConfig) Then
            If (WriteConfigNow) Then
                ProgressBarShow(30)
            Else
                ProgressBarShow(90)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If (BigConfig_3200.ReadConfig) Then
            If (WriteConfigNow) Then
                ProgressBarShow(35)
            Else
                ProgressBarShow(95)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If (BigConfig_3400.ReadConfig) Then
            If (WriteConfigNow) Then
                ProgressBarShow(38)
            Else
                ProgressBarShow(97)
            End If
            ' Entries 5 to 10, 12 and 13 of block 3400 get IndataValue copied from the value just
            ' read. Entry 11 is left out.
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
        If (BigConfig_3600.ReadConfig) Then
            If (WriteConfigNow) Then
                ProgressBarShow(40)
            Else
                ProgressBarShow(98)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Refreshes the ModValue of blocks 2000, 2200, 3000, 3200 and 3400 only, and stops at the
    ''' first failure. The integer results 0 and 1 become False and True.
    ''' </summary>
    Public Function ReadMonitorConfig() As Boolean
        If (BigConfig_2000.ReadModValue()) = 0 Then
            Return 0
        End If
        ' Block 2200 is included only from SofVersion 21 on.
        If SofVersion >= 21 Then
            If (BigConfig_2200.ReadModValue()) = 0 Then
                Return 0
            End If
        End If
        If (BigConfig_3000.ReadModValue()) = 0 Then
            Return 0
        End If
        If (BigConfig_3200.ReadModValue()) = 0 Then
            Return 0
        End If
        If (BigConfig_3400.ReadModValue()) = 0 Then
            Return 0
        End If
        Return 1
    End Function
    ''' <summary>
    ''' Works in two phases. First it refreshes the ModValue of all nine blocks, with progress from
    ''' 5 to 50. Then it writes each block in the same order. The first failure in either phase
    ''' returns False, and no block already written is undone here.
    ''' </summary>
    Public Function WriteConfig() As Boolean
        If (BigConfig_2000.ReadModValue()) Then '此算法错误,应该只用ModValue检查错误再赋值
            ProgressBarShow(5)
        Else
            Return 0
        End If
        If (BigConfig_2200.ReadModValue()) Then
            ProgressBarShow(10)
        Else
            Return 0
        End If
        If (BigConfig_2400.ReadModValue()) Then
            ProgressBarShow(15)
        Else
            Return 0
        End If
        If (BigConfig_2600.ReadModValue()) Then
            ProgressBarShow(20)
        Else
            Return 0
        End If
        If (BigConfig_2800.ReadModValue()) Then
            ProgressBarShow(25)
        Else
            Return 0
        End If
        If (BigConfig_3000.ReadModValue()) Then
            ProgressBarShow(30)
        Else
            Return 0
        End If
        If (BigConfig_3200.ReadModValue()) Then
            ProgressBarShow(35)
        Else
            Return 0
        End If
        ' The same IndataValue copy as in ReadModConfig is applied to block 3400 after its
        ' refresh.
        If (BigConfig_3400.ReadModValue()) Then
            BigConfig_3400.ConfigList(5).IndataValue = BigConfig_3400.ConfigList(5).ModValue
            BigConfig_3400.ConfigList(6).IndataValue = BigConfig_3400.ConfigList(6).ModValue
            BigConfig_3400.ConfigList(7).IndataValue = BigConfig_3400.ConfigList(7).ModValue
            BigConfig_3400.ConfigList(12).IndataValue = BigConfig_3400.ConfigList(12).ModValue
            BigConfig_3400.ConfigList(8).IndataValue = BigConfig_3400.ConfigList(8).ModValue
            BigConfig_3400.ConfigList(9).IndataValue = BigConfig_3400.ConfigList(9).ModValue
            BigConfig_3400.ConfigList(10).IndataValue = BigConfig_3400.ConfigList(10).ModValue
            BigConfig_3400.ConfigList(13).IndataValue = BigConfig_3400.ConfigList(13).ModValue
            ProgressBarShow(40)
        Else
            Return 0
        End If
        If (BigConfig_3600.ReadModValue()) Then
            ProgressBarShow(50)
        Else
            Return 0
        End If
        If ContrMonitorSofVersionInt < 11 Then
        End If
        ' In the write phase the first argument rises by 5 per block, from 50 to 90, and the
        ' second is always 5. This continues the progress scale used by the read phase.
        If (BigConfig_2000.WriteConfig(50, 5)) = 0 Then
            Return 0
        End If
        If (BigConfig_2200.WriteConfig(55, 5)) = 0 Then
            Return 0
        End If
        If (BigConfig_2400.WriteConfig(60, 5)) = 0 Then
            Return 0
        End If
        If (BigConfig_2600.WriteConfig(65, 5)) = 0 Then
            Return 0
        End If
        If (BigConfig_2800.WriteConfig(70, 5)) = 0 Then
            Return 0
        End If
        If (BigConfig_3000.WriteConfig(75, 5)) = 0 Then
            Return 0
        End If
        If (BigConfig_3200.WriteConfig(80, 5)) = 0 Then
            Return 0
        End If
        If (BigConfig_3400.WriteConfig(85, 5)) = 0 Then
            Return 0
        End If
        If (BigConfig_3600.WriteConfig(90, 5)) = 0 Then
            Return 0
        End If
        ' True is returned only after all nine block writes have succeeded.
        Return 1
    End Function
End Module
