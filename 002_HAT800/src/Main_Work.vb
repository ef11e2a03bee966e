' Drives all communication with one controller as a state machine that runs one step per call.
' Each Main_Cycle call advances WorkNum and runs one numbered step, and a step acts only when its
' request flag in ComCmd is set. A failure sets WorkNum to 0, so the next call reopens the port in
' step 1, which also clears most pending requests. ReadModConfig builds the 256-word configuration
' from eight register blocks. WriteConfig writes back only the items that differ from that
' snapshot, using the same index-to-register layout. Works sizes the buffers that the steps copy
' into and sets the port defaults.
Imports NorleNix.Common
Imports System.IO.Ports
Imports System.Threading

Module Main_Work

    ''' <summary>
    ''' Raised by step 14 after the small extended event log has been read successfully; it carries
    ''' no data.
    ''' </summary>
    Public Event ReadMoreOverEvent_Small()

    ''' <summary>
    ''' Runs one step per call. WorkNum is incremented before the Select, so a step that sets
    ''' WorkNum to n hands control to step n + 1 on the next call: setting 12 leads to the
    ''' character-table read in step 13, and setting 0 leads to step 1. The Try has no Catch, so an
    ''' exception from any step leaves this method with WorkNum already advanced.
    ''' </summary>
    Public Sub Main_Cycle()
        Dim labelString1 As String
        Dim index As Integer
        Dim i As Integer
        ' Local, so it is False at the start of every call; step 3 sets it only when it replaces
        ' the configured model name with the monitored one, and only then is Ev_ChangeTreeview
        ' raised.
        Dim Flag_thisTimeNo_INoInvalidConfig As Boolean = False
        ' Word count for the read at register 1000 (&H3E8) in step 2; the test below replaces this
        ' default. Its largest value, 166, equals the RealTimeData size set by Works.
        Dim Addr_HMIName As UShort = &HA6 '166
        ' Word count for the status read at register 500 (&H1F4) in step 2.
        Dim Addr_HMILastConfig As UShort = &HC '配置参数

        If ContrConfigName = "HAT821" = True Or ContrConfigName = "HAT821S" Then
            Addr_HMILastConfig = 11
        Else
            If ContrConfigName = "HAT832" Then
                Addr_HMILastConfig = 12
            Else
                Addr_HMILastConfig = 12
            End If
        End If

        ' This test decides the final count and overrides the choice made above: 11 words when the
        ' monitored model is one of the first two names or differs from the configured one, 12
        ' otherwise.
        If ContrMonitorName = "HAT821" = True Or ContrMonitorName = "HAT821S" = True Or ContrConfigName <> ContrMonitorName = True Then
            Addr_HMILastConfig = 11
        Else
            Addr_HMILastConfig = 12
        End If

        ' 149 words when the monitored model is one of these two names or the names differ, 160
        ' for the one named model when configured and monitored names agree, 166 for every other
        ' case.
        If ContrMonitorName = "HAT833" = True Or ContrMonitorName = "HAT833S" = True Or ContrConfigName <> ContrMonitorName = True Then
            Addr_HMIName = 149
        Else
            If ContrMonitorName = "HAT832" = True And ContrConfigName = ContrMonitorName = True Then
                Addr_HMIName = 160
            Else
                Addr_HMIName = 166
            End If
        End If

        Try
            ' Advance first; every jump below is written as the step before the one meant to run
            ' next.
            WorkNum = WorkNum + 1
            ' A pending register write pre-empts the normal order: once past step 1, WorkNum is
            ' forced to 6 before the Select, so step 6 runs in this same call and the next call
            ' continues from step 7.
            If ComCmd.WriteJZData > 0 And WorkNum > 1 Then WorkNum = 6

            ' The serial settings are compared on every call, so a new _BaudRate, _Parity or
            ' _StopBits reaches the port before this step sends anything.
            If COM.BaudRate <> _BaudRate Then
                COM.BaudRate = _BaudRate
                debugPrint("切换了_BaudRate @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@")
            End If
            If COM.Parity <> _Parity Then
                COM.Parity = _Parity
                debugPrint("切换了_Parity @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@")
            End If
            If COM.StopBits <> _StopBits Then
                COM.StopBits = _StopBits
                debugPrint("切换了_StopBits @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@")
            End If


            Select Case WorkNum
                Case 1
                    ' Step 1 runs when WorkNum was 0. It drops the listed requests and raises
                    ' ReadUcode, so step 2 diverts to the character-table read right after the
                    ' port opens.
                    ComCmd.RConfig = False
                    ComCmd.WConfig = False
                    ComCmd.WriteClearFlash = False
                    ComCmd.WriteChars = False
                    ComCmd.ReadUcode = True
                    ComCmd.WriteJZData = 0
                    ComCmd.RemoteControl = 0
                    ComCmd.RData = 0
                    RaiseEvent Ev_ProgressBarShow(-1)
                    ExitButtonShow(False)
                    ' With Com_Err set, or when OpenCom returns False, WorkNum returns to 0 and
                    ' step 1 repeats on the next call.
                    If Com_Err = False Then
                        If OpenCom() = False Then
                            WorkNum = 0
                        Else
                        End If
                    Else
                        WorkNum = 0
                    End If
                Case 2
                    ' A pending module-address change is handled before the normal poll.
                    If WriteModaddr > 0 Then
                        ' The password dialog appears for levels 0 and 2; the permission test
                        ' below reads OperatePower only after the dialog has closed.
                        If OperatePower = 0 Or OperatePower = 2 Then
                            inPw.TopMost = True
                            inPw.ShowDialog()
                        End If
                        If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                            TestConnect = True
                            ' Function 6 sent to slave address 0 writes WriteModaddr into register
                            ' 3401 (&HD49). On success WorkNum becomes 0, so after this step the
                            ' next call reopens the port in step 1.
                            If ReadWriteData(0, &H6, &HD49, WriteModaddr, 0, -1, -1) = True Then
                                WorkNum = 0
                                WriteModaddr = 0
                                TestConnect = False
                            End If

                            Thread.Sleep(50)
                        Else
                            ' Levels outside 1, 3, 4 and 5 get the refusal message, and the
                            ' request is dropped.
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.密码错误或无权操作))
                            WriteModaddr = 0

                        End If
                    End If
                    ' Reads the 19-word (&H13) identification block at register 9900 (&H26AC). A
                    ' failure marks TestConnect and sends the next call to step 1.
                    If ReadWriteData(ModAddr, &H3, &H26AC, &H13, 0, -1, -1) = False Then
                        TestConnect = True
                        WorkNum = 0

                        Exit Select
                    Else
                        TestConnect = False
                    End If

                    ' ModuleData keeps a copy of this block, because InData is overwritten by
                    ' every later read.
                    InData.CopyTo(ModuleData, 0)
                    ' Word 5 is the firmware number that gates the firmware-dependent paths.
                    ContrMonitorSofVersionInt = ModuleData(5) : SofVersion = ModuleData(5) : ContrMonitorSofVersionNum = ModuleData(5)

                    ' Word 16 is a model code mapped to ContrMonitorName; any code not listed
                    ' falls back to the same name as code 100.
                    If ModuleData(16) = 100 Then
                        ContrMonitorName = "HAT821"
                    ElseIf ModuleData(16) = 101 Then
                        ContrMonitorName = "HAT821S"

                    ElseIf ModuleData(16) = &H6E Then
                        ContrMonitorName = "HAT832"
                    ElseIf ModuleData(16) = &H78 Then
                        ContrMonitorName = "HAT833"
                    ElseIf ModuleData(16) = 121 Then
                        ContrMonitorName = "HAT833S"
                    ElseIf ModuleData(16) = &H82 Then
                        ContrMonitorName = "HAT835"

                    ElseIf ModuleData(16) = 131 Then
                        ContrMonitorName = "HAT835S"

                    Else
                        ContrMonitorName = "HAT821"
                    End If


                    ' While the character table is still wanted, the poll stops here, and WorkNum
                    ' 12 makes the next call run step 13.
                    If ComCmd.ReadUcode = True Then
                        WorkNum = 12
                        Exit Select
                    End If

                    ' Status read at register 500. Bit 2 of the first word drives the fault flag
                    ' and bit 1 the warning flag, and both are rewritten on every successful poll.
                    If ReadWriteData(ModAddr, &H3, &H1F4, Addr_HMILastConfig, 0, -1, -1) = False Then
                        WorkNum = 0
                        Exit Select
                    Else
                        InData.CopyTo(BitData, 0)
                        If BitState(BitData(0), 2) = True Then
                            公共故障报警 = True
                        Else
                            公共故障报警 = False
                        End If
                        If BitState(BitData(0), 1) = True Then
                            公共警告报警 = True
                        Else
                            公共警告报警 = False
                        End If

                    End If

                    ' Only on request: the real-time words at register 1000 go to RealTimeData,
                    ' then ReadMonitorConfig refreshes three configuration blocks inside
                    ' ModConfig.
                    If ComCmd.RMonitorConfig = True Then
                        If ReadWriteData(ModAddr, &H3, &H3E8, Addr_HMIName, 0, -1, -1) = False Then
                            WorkNum = 0
                            Exit Select
                        Else
                            InData.CopyTo(RealTimeData, 0)
                            ReadMonitorConfig(ModConfig)
                        End If
                    End If

                Case 3
                    ' Step 3 reads the whole configuration on request.
                    If ComCmd.RConfig = False Then Exit Select
                    ' Without a character table the request is kept: RConfig stays True, ReadUcode
                    ' is raised and the next call runs step 13, so step 3 tries again on a later
                    ' pass. If the table read yields no characters, StrWord stays empty and this
                    ' detour repeats on every pass.
                    If ZK.StrWord = "" Then
                        debugPrint("##############################还没读取字库呢,开始读取")
                        ComCmd.ReadUcode = True
                        WorkNum = 12
                        Exit Select
                    End If
                    ComCmd.RConfig = False

                    ' IndataConfig receives the device values and ModConfig then gets a copy, so
                    ' both start equal and a later WriteConfig sends only items changed in
                    ' IndataConfig afterwards.
                    If ReadModConfig(IndataConfig) = True Then
                        IndataConfig.CopyTo(ModConfig, 0)
                        Config_string_Conversion_B()
                        ' When the configured name differs from the monitored one and is one of
                        ' the five listed names, the monitored name is adopted and the tree view
                        ' is refreshed afterwards.
                        If ContrConfigName <> ContrMonitorName And (ContrConfigName = "HAT821" Or ContrConfigName = "HAT821S" Or ContrConfigName = "HAT832" Or ContrConfigName = "HAT833" Or ContrConfigName = "HAT833S") Then
                            Flag_thisTimeNo_INoInvalidConfig = True
                            ContrConfigName = ContrMonitorName
                        End If


                        SetLabelText(LableModeName, ContrConfigName)
                        RaiseEvent Ev_ProgressBarShow(100)
                        Thread.Sleep(450)
                        ReadValueFlag = True
                        RaiseEvent Ev_Set_fr_From()
                        RaiseEvent Ev_ProgressBarShow(-1)
                        If Flag_thisTimeNo_INoInvalidConfig = True Then
                            RaiseEvent Ev_ChangeTreeview()
                        End If
                        RaiseEvent Ev_MsgboxShow(Info(info_Text.读取配置完成))

                    Else
                        ' A failed read sends the next call to step 1, which clears RConfig, so
                        ' the request is not retried.
                        WorkNum = 0
                    End If
                Case 4    '写配置
                    ' Step 4 writes the configuration; like step 3, it first requires the
                    ' character table.
                    If ComCmd.WConfig = False Then Exit Select
                    If ZK.StrWord = "" Then
                        debugPrint("##############################每次写配置前 强行开始读取一次Ucode")
                        ComCmd.ReadUcode = True
                        WorkNum = 12
                        Exit Select
                    End If

                    ' WriteConfig keeps writing only while CancelFlag stays False.
                    CancelFlag = False
                    ' The dialog appears for levels 0 and 3, and the allowed set here is 1, 2, 4
                    ' and 5, unlike steps 2 and 6.
                    If OperatePower = 0 Or OperatePower = 3 Then
                        inPw.TopMost = True
                        inPw.ShowDialog(FrmMain)

                    End If
                    If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5 Then

                        ZK.WriteNewChinese = False

                        ' Config_string_Conversion_A can set WriteNewChinese. When it does,
                        ' WConfig is left True and WriteClearFlash is raised, so steps 10 and 11
                        ' run on the following calls and step 4 runs again on the next pass.
                        Config_string_Conversion_A()
                        If ZK.WriteNewChinese = True Then
                            ComCmd.WriteClearFlash = True
                            Exit Select
                        Else
                            ' ModConfig is refreshed from the device right before writing, so
                            ' WriteConfig compares IndataConfig against current values. The True
                            ' argument maps progress to 5–40, which leaves 40–100 to WriteConfig.
                            If ReadModConfig(ModConfig, True) = False Then
                                WorkNum = 0
                                Exit Select
                            End If
                            ' Either failure sends the next call to step 1, which clears WConfig,
                            ' so the write is abandoned rather than retried.
                            If WriteConfig() = False Then   '写入配置
                                WorkNum = 0
                                Exit Select
                            End If

                            ' Pictures are written only after a successful configuration write.
                            ' The flag is cleared before the attempt, so a failure does not repeat
                            ' it.
                            If ComCmd.WritePicture = True Then
                                ComCmd.WritePicture = False
                                If WritePicture() = False Then
                                    WorkNum = 0
                                    Exit Select
                                End If
                            End If

                            ProgressBarShow(-1)
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.模块配置写入完成))
                        End If
                    Else
                        RaiseEvent Ev_MsgboxShow(Info(info_Text.密码错误或无权操作))
                    End If
                    ' Reached after success or refusal; every Exit Select path above skips it.
                    ComCmd.WConfig = False
                Case 5     '读JZ
                    If ComCmd.ReadJZData = False Then Exit Select
                    ' Reads 43 words (&H2B) from register 9000 (&H2328) into JZCSData, whose 0–42
                    ' range Works sizes. ReadJZData is not cleared here, so the read repeats on
                    ' every pass while the flag stays set.
                    If ReadWriteData(ModAddr, &H3, &H2328, &H2B, 0, -1, -1) = False Then
                        WorkNum = 0

                    Else
                        For i = 0 To 42
                            JZCSData(i) = InData(i)
                        Next

                        JZCSFlag = True
                    End If

                Case 6    '写JZ
                    ' WriteJZData holds the first register number, and entry i goes to that
                    ' register plus i: with 9000 and i = 3, register 9003 is written.
                    If ComCmd.WriteJZData = 0 Then Exit Select
                    If OperatePower = 0 Or OperatePower = 2 Then
                        inPw.TopMost = True
                        inPw.ShowDialog(FrmMain)
                    End If
                    If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                        For i = 0 To UBound(JZDataBuf)
                            ' &HFFFF entries are skipped unless JZFFFFEnable allows that value.
                            ' The permission is reset after a complete pass, so it covers one
                            ' write only.
                            If JZDataBuf(i) = &HFFFF And JZFFFFEnable = False Then
                                Continue For
                            End If
                            If ReadWriteData(ModAddr, &H6, CUShort((ComCmd.WriteJZData And &HFFFF) + i), JZDataBuf(i), 0, -1, -1) = False Then
                                ' The first failed write ends the step, and clearing WriteJZData
                                ' drops the remaining entries.
                                WorkNum = 0
                                ComCmd.WriteJZData = 0
                                Exit Select
                            Else

                            End If
                        Next
                        JZFFFFEnable = False
                    Else
                        RaiseEvent Ev_MsgboxShow(Info(info_Text.密码错误或无权操作))
                    End If
                    ComCmd.WriteJZData = 0
                Case 7   '读EVentlog   -小历史记录
                    ' ReadEventLog is cleared whether the read succeeds or fails, so a failure is
                    ' reported once and not retried; WorkNum is left unchanged.
                    If ComCmd.ReadEventLog = False Then Exit Select
                    If ReadEventlogF() = True Then
                        ComCmd.ReadEventLog = False
                        RaiseEvent Ev_ProgressBarShow(-1)
                        RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录成功))
                    Else
                        ComCmd.ReadEventLog = False
                        RaiseEvent Ev_ProgressBarShow(-1)
                        RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录失败))
                    End If

                Case 8
                    If ComCmd.ClrEventLog = False Then Exit Select
                    ' Only level 0 prompts, and levels 1 to 5 may clear the log. ClrEventLog is
                    ' cleared even when no permitted level results, without any message.
                    If OperatePower = 0 Then
                        inPw.TopMost = True
                        inPw.ShowDialog(FrmMain)
                    End If
                    If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                        If ClearEvent() = False Then
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.清除历史记录失败))
                        Else
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.清除历史记录成功))
                        End If

                    End If

                    ComCmd.ClrEventLog = False

                Case 9
                    ' RemoteControl is a 1-based point number, and RemoteContorlFlag picks the
                    ' action.
                    If ComCmd.RemoteControl = 0 Then
                        Exit Select
                    Else
                        If RemoteContorlFlag = 0 Then
                            ' Flag 0: function 5 writes 0 to coil 15000 (&H3A98) plus the point
                            ' minus 1, so point 3 addresses coil 15002.
                            If ReadWriteData(ModAddr, &H5, CUShort(&H3A98UI + ComCmd.RemoteControl - 1), 0, 0, -1, -1) = False Then
                                WorkNum = 0
                                Exit Select
                            End If
                        ElseIf RemoteContorlFlag = -1 Then
                            ' Flag -1: function 6 writes RemoteContorlValue to holding register
                            ' point minus 1, with no coil offset.
                            If ReadWriteData(ModAddr, &H6, CUShort(ComCmd.RemoteControl - 1), CUShort(RemoteContorlValue), 0, -1, -1) = False Then
                                WorkNum = 0
                                Exit Select
                            End If

                        Else
                            ' Any other flag writes &HFF00, the Modbus coil-on value, to the same
                            ' coil as flag 0.
                            If ReadWriteData(ModAddr, &H5, CUShort(&H3A98UI + ComCmd.RemoteControl - 1), &HFF00, 0, -1, -1) = False Then
                                WorkNum = 0
                                Exit Select
                            End If
                        End If
                    End If
                    ' After any success the flag returns to 1, so a later command that does not
                    ' set it turns the coil on. A failed write skips these lines, but step 1 on
                    ' the next call clears RemoteControl.
                    RemoteContorlFlag = 1
                    ComCmd.RemoteControl = 0

                Case 10
                    ' Steps 10 and 11 form a chain: clearing flash raises WriteChars, which step
                    ' 11 acts on in the next call.
                    If ComCmd.WriteClearFlash = False Then Exit Select

                    ClrFlashZK()
                    ComCmd.WriteClearFlash = False
                    ComCmd.WriteChars = True

                Case 11
                    If ComCmd.WriteChars = False Then Exit Select
                    ' Characters and their code table are written in one step, and then both flags
                    ' are cleared.
                    WriteFlashZK()

                    WriteUcode()
                    ComCmd.WriteChars = False
                    ZK.WriteZiKuFlag = False

                Case 12
                    ' Language strings wait until the flash-clear and character-write requests are
                    ' both finished.
                    If ComCmd.WriteClearFlash = True Then Exit Select
                    If ComCmd.WriteChars = True Then Exit Select
                    If ComCmd.WriteLangString = False Then Exit Select
                    WriteFlashString()
                    ComCmd.WriteLangString = False
                    SetProgressBarValue(-1)
                Case 13

                    ' Step 13 loads the character table from the device into ZK.StrWord and
                    ' ZK.StrWordUcode.
                    If ComCmd.ReadUcode = False Then Exit Select

                    ComCmd.ReadUcode = False
                    ' A 4-word header at register 20000 (&H4E20): word 0 is the fixed count and
                    ' word 1 the total count.
                    If ReadWriteData(ModAddr, &H3, &H4E20, &H4, 0, -1, -1) = False Then
                        WorkNum = 0
                        Exit Select
                    Else


                        ' A fixed count above 1000 is treated as no valid table: WStrWordUcodeFlag
                        ' is set and StrWord keeps its old value. ReadUcode was already cleared,
                        ' so steps 3 and 4 ask for this read again while StrWord is empty.
                        If InData(0) > 1000 Then
                            ZK.WStrWordUcodeFlag = True
                            Exit Select
                        End If
                        ZK.ZK_Num_FixedHZ = InData(0)
                        ZK.ZK_Num_CountHZ = InData(1)

                        ' The total is raised to at least the fixed count; for example, fixed 120
                        ' with total 100 reads 120 codes.
                        If ZK.ZK_Num_CountHZ < ZK.ZK_Num_FixedHZ Then
                            ZK.ZK_Num_CountHZ = ZK.ZK_Num_FixedHZ
                        End If
                        ' The codes start right after the header, at register 20004 (&H4E24).
                        If ReadWriteData(ModAddr, &H3, &H4E24, ZK.ZK_Num_CountHZ, 0, -1, -1) = False Then
                            WorkNum = 0
                            Exit Select
                        End If
                        ' Both strings are rebuilt from scratch. A total of 0 leaves StrWord
                        ' empty, so steps 3 and 4 keep requesting this read.
                        ZK.StrWord = ""
                        ZK.StrWordUcode = ""
                        ZK.StrDefaultNum = 0
                        For index = 0 To ZK.ZK_Num_CountHZ - 1
                            ' Adding 65536 forces a five-digit hex string, so Mid can take exactly
                            ' four digits with leading zeros: code &H41 gives 10041 and then 0041.
                            labelString1 = Hex(CInt(InData(index)) + CInt(65536))
                            labelString1 = Mid(labelString1, 2, 4)
                            ' Every code, including zero, is appended to StrWordUcode, so it holds
                            ' four hex digits per code read. StrWord gets only non-null
                            ' characters, and StrDefaultNum counts them.
                            ZK.StrWordUcode = ZK.StrWordUcode + labelString1

                            If (CStr(ChrW(CInt("&h" & labelString1))) = "" Or ChrW(CInt("&h" & labelString1)) = Chr(0)) Then
                                Continue For
                            End If
                            ZK.StrWord = ZK.StrWord + CStr(ChrW(CInt("&h" & labelString1)))
                            ZK.StrDefaultNum = CUShort(ZK.StrDefaultNum + 1)
                        Next

                        debugPrint(CStr(ZK.StrDefaultNum) & " " + ZK.StrWord)
                        ComCmd.ReadUcode = False
                    End If
                    '读Ucode
                Case 14   'Read MoreEventlog &历史记录
                    ' Both extended-log requests can be handled in one call, with the large one
                    ' first.
                    If ComCmd.ReadMoreEventLog_Big = False And ComCmd.ReadMoreEventLog_Small = False Then Exit Select
                    If ComCmd.ReadMoreEventLog_Big = True Then
                        If ReadMoreEventlog_Big() = True Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录成功))
                        Else
                            ' A failed large read ends the step, so a pending small read waits.
                            ' WorkNum 0 leads to step 1, which does not clear these two flags.
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录失败))
                            Exit Select
                        End If

                    End If
                    If ComCmd.ReadMoreEventLog_Small = True Then
                        ' MoreEventRecord_SmallAddr is passed through to the read. Success also
                        ' raises ReadMoreOverEvent_Small.
                        If ReadMoreEventlog_Small(MoreEventRecord_SmallAddr) = True Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录成功))
                            RaiseEvent ReadMoreOverEvent_Small()
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.读历史记录失败))
                        End If
                    Else

                    End If
                Case 15
                    ' The same permission rule as step 8 applies: only level 0 prompts, and levels
                    ' 1 to 5 may clear.
                    If ComCmd.ClrMoreEventLog = False Then Exit Select
                    If OperatePower = 0 Then
                        inPw.TopMost = True
                        inPw.ShowDialog(FrmMain)
                    End If
                    If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                        If ClearMoreEvent() = False Then
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.清除历史记录失败))
                        Else
                            RaiseEvent Ev_MsgboxShow(Info(info_Text.清除历史记录成功))
                        End If

                    End If

                    ComCmd.ClrMoreEventLog = False
                Case Else
                    ' Past step 15, WorkNum wraps to 1 without running step 1, so the next call
                    ' starts at step 2 and the port is not reopened.
                    WorkNum = 1
            End Select
        Finally

        End Try

    End Sub
    ''' <summary>
    ''' Sizes the shared buffers and sets port defaults. The config buffers get indices 0–255, the
    ''' same 256 items that ReadModConfig fills and WriteConfig walks. IndataConfig and ModConfig
    ''' both start from InitConfig, so they compare equal until one of them changes.
    ''' </summary>
    Public Sub Works()
        ReDim IndataConfig(255), ModConfig(255), BitData(12), RealTimeData(165), JZCSData(42)
        IndataConfig_Init()
        InitConfig.CopyTo(IndataConfig, 0)
        InitConfig.CopyTo(ModConfig, 0)

        ' A _BaudRate that is not in the BaudRate table falls back to 9600 here; Main_Cycle later
        ' copies _BaudRate to the port whenever the two differ.
        If Array.IndexOf(BaudRate, _BaudRate) = -1 Then
            COM.BaudRate = 9600
            debugPrint("####初始化波特率9600")
        Else
            COM.BaudRate = _BaudRate
            debugPrint("####初始化波特率" + CStr(_BaudRate))

        End If

        COM.DataBits = 8
        COM.StopBits = StopBits.One
    End Sub
    '//=================================================================
    Public Event Ev_MsgboxShow As De_MsgboxShow
    Public Event Ev_ProgressBarShow As De_ProgressBarShow

    '设置ProgressBar 的值
    Public Sub SetProgressBarValue(ByVal value As Integer)
        ' Forwards the value to Ev_ProgressBarShow; callers in this module pass -1 when an
        ' operation ends, whether it succeeded or failed.
        RaiseEvent Ev_ProgressBarShow(value)
    End Sub

    Public Event Ev_Set_fr_From As De_Set_fr_From
    Public Event Ev_ChangeTreeview As De_ChangeTreeview


    ''' <summary>
    ''' Reads the configuration as eight register blocks and copies each into Data1 at its offset:
    ''' 2000→0, 2200→33, 2400→63, 2600→90, 2800→113, 3000→142, 3200→166, 3400→226. Index i of a
    ''' block therefore lies at register base + i - offset. Some block lengths depend on model and
    ''' firmware number, and words a shorter read leaves out keep their previous Data1 values. The
    ''' first failed read returns False, resets progress to -1 and hides the exit button.
    ''' </summary>
    Public Function ReadModConfig(ByRef Data1() As UShort, Optional WriteConfigNow As Boolean = False) As Boolean


        RaiseEvent Ev_ProgressBarShow(5)
        If WriteConfigNow = True Then
            ExitButtonShow(True)
        End If
        ' Block 1: 33 words (&H21) from register 2000 (&H7D0) fill indices 0–32.
        If ReadWriteData(ModAddr, &H3, &H7D0, &H21, 0, -1, -1) = True Then
            If WriteConfigNow = True Then
                RaiseEvent Ev_ProgressBarShow(5)
            Else
                RaiseEvent Ev_ProgressBarShow(20)
            End If

            InData.CopyTo(Data1, 0)
            Dim ii As Integer = 0
            ' Logs each word with its register number, 2000 + position.
            For Each i As UShort In InData
                debugPrint(2000 + ii & vbTab & i)
                ii += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False)
            ReadModConfig = False
            Exit Function
        End If

        Dim len As UShort
        '=======================================================
        If (ContrMonitorName = "HAT821S" Or ContrMonitorName = "HAT821") And ContrMonitorSofVersionInt >= 37 Then
            len = &H1E
        ElseIf (ContrMonitorName = "HAT821S" Or ContrMonitorName = "HAT821") And ContrMonitorSofVersionInt > 26 Then
            len = &H1D
        Else
            len = &H1B 'C配置的长度
        End If

        If ReadWriteData(ModAddr, &H3, &H898, len, 0, -1, -1) = True Then
            If WriteConfigNow = True Then
                RaiseEvent Ev_ProgressBarShow(10)
            Else
                RaiseEvent Ev_ProgressBarShow(30)
            End If

            InData.CopyTo(Data1, &H21)
            Dim ii As Integer = 0
            For Each i As UShort In InData
                debugPrint(2200 + ii & vbTab & i)
                ii += 1
            Next
            If (ContrMonitorName = "HAT821S" Or ContrMonitorName = "HAT821") And ContrMonitorSofVersionInt > 26 Then

            Else
                ' Outside that case, indices 54–56 (registers 2221–2223) and 60–61 (2227–2228) are
                ' zeroed. Indices 60 and 61 lie past a 27-word read, so this gives them a fixed
                ' value.
                Data1(54) = 0
                Data1(55) = 0
                Data1(56) = 0
                Data1(60) = 0
                Data1(61) = 0
            End If
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False)
            ReadModConfig = False
            Exit Function
        End If
        '=======================================================
        If ((ContrMonitorName = "HAT833S") Or (ContrMonitorName = "HAT833")) And ContrMonitorSofVersionInt > 17 Then
            len = &H1B
        ElseIf ContrMonitorName = "HAT832" And ContrMonitorSofVersionInt > 17 Then
            len = &H1B
        Else
            len = &H15 '配置读取 长度
        End If

        If ReadWriteData(ModAddr, &H3, &H960, len, 0, -1, -1) = True Then
            If WriteConfigNow = True Then
                RaiseEvent Ev_ProgressBarShow(15)
            Else
                RaiseEvent Ev_ProgressBarShow(50)
            End If

            InData.CopyTo(Data1, &H3F)
            Dim ii As Integer = 0
            For Each i As UShort In InData
                debugPrint(2400 + ii & vbTab & i)
                ii += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False)
            ReadModConfig = False
            Exit Function
        End If
        '=======================================================
        If ReadWriteData(ModAddr, &H3, &HA28, &H17, 0, -1, -1) = True Then
            If WriteConfigNow = True Then
                RaiseEvent Ev_ProgressBarShow(20)
            Else
                RaiseEvent Ev_ProgressBarShow(60)
            End If

            InData.CopyTo(Data1, &H5A)
            Dim ii As Integer = 0
            For Each i As UShort In InData
                debugPrint(2600 + ii & vbTab & i)
                ii += 1
            Next
        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False)
            ReadModConfig = False
            Exit Function
        End If
        '=====================================
        If ContrConfigName = "HAT821" Or ContrConfigName = "HAT821S" Then
            len = &HE
        Else
            len = &H1D '29
        End If
        '=======================================================

        If ReadWriteData(ModAddr, &H3, &HAF0, len, 0, -1, -1) = True Then
            If WriteConfigNow = True Then
                RaiseEvent Ev_ProgressBarShow(25)
            Else
                RaiseEvent Ev_ProgressBarShow(70)
            End If

            InData.CopyTo(Data1, &H71)
            Dim ii As Integer = 0
            For Each i As UShort In InData
                debugPrint(2800 + ii & vbTab & i)
                ii += 1
            Next

        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False)
            ReadModConfig = False
            Exit Function
        End If
        '=======================================================
        If ReadWriteData(ModAddr, &H3, &HBB8, &H18, 0, -1, -1) = True Then
            If WriteConfigNow = True Then
                RaiseEvent Ev_ProgressBarShow(30)
            Else
                RaiseEvent Ev_ProgressBarShow(90)
            End If

            InData.CopyTo(Data1, &H8E)
            Dim ii As Integer = 0
            For Each i As UShort In InData
                debugPrint(3000 + ii & vbTab & i)
                ii += 1
            Next

        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False)
            ReadModConfig = False
            Exit Function
        End If
        '=======================================================
        If ReadWriteData(ModAddr, &H3, &HC80, &H3C, 0, -1, -1) = True Then
            If WriteConfigNow = True Then
                RaiseEvent Ev_ProgressBarShow(35)
            Else
                RaiseEvent Ev_ProgressBarShow(95)
            End If

            InData.CopyTo(Data1, &HA6)
            Dim ii As Integer = 0
            For Each i As UShort In InData
                debugPrint(3200 + ii & vbTab & i)
                ii += 1
            Next

        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False)
            ReadModConfig = False
            Exit Function
        End If
        '=======================================================
        If ReadWriteData(ModAddr, &H3, &HD48, &H1E, 0, -1, -1) = True Then
            If WriteConfigNow = True Then
                RaiseEvent Ev_ProgressBarShow(40)
            Else
                RaiseEvent Ev_ProgressBarShow(98)
            End If

            InData.CopyTo(Data1, &HE2)
            Dim ii As Integer = 0
            For Each i As UShort In InData
                debugPrint(3400 + ii & vbTab & i)
                ii += 1
            Next

        Else
            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False)
            ReadModConfig = False
            Exit Function
        End If

        ReadModConfig = True
    End Function

    ''' <summary>
    ''' Re-reads three blocks, at registers 2000, 3000 and 3200, into the same Data1 offsets
    ''' ReadModConfig uses and leaves every other index untouched. It returns False at the first
    ''' failed read and raises no progress events.
    ''' </summary>
    Public Function ReadMonitorConfig(ByRef Data1() As UShort) As Boolean
        ReadMonitorConfig = False
        If ReadWriteData(ModAddr, &H3, &H7D0, &H21, 0, -1, -1) = True Then
            InData.CopyTo(Data1, 0)
        Else
            ReadMonitorConfig = False
            Exit Function
        End If
        If ReadWriteData(ModAddr, &H3, &HBB8, &H18, 0, -1, -1) = True Then
            InData.CopyTo(Data1, &H8E)
        Else
            ReadMonitorConfig = False
            Exit Function
        End If
        If ReadWriteData(ModAddr, &H3, &HC80, &H3C, 0, -1, -1) = True Then
            InData.CopyTo(Data1, &HA6)

        Else
            ReadMonitorConfig = False
            Exit Function
        End If
        ReadMonitorConfig = True
    End Function

    ''' <summary>
    ''' Writes each index where IndataConfig differs from ModConfig. Returns False at once when
    ''' Com_Hold is set. Returns True after the last index, even if CancelFlag was set and the
    ''' remaining items were skipped.
    ''' </summary>
    Public Function WriteConfig() As Boolean
        ' iData is UShort, so it must not be stepped below 0; iReWrite counts the attempts left
        ' for the current item.
        Dim iData, iAddr, iReWrite As UShort
        WriteConfig = False


        If Com_Hold Then
            Exit Function
        End If


        ' The Do repeats only when the user asks to retry a failure at index 0; every other path
        ' returns from inside it.
        Do  '#########beginCycle
            ' These bands reproduce ReadModConfig's layout: index 100 is in the 90–112 band and
            ' maps to register 2600 + 100 - 90 = 2610.
            For iData = 0 To IndataConfig.GetLongLength(0) - 1
                If iData < 33 Then
                    iAddr = 2000 + iData
                ElseIf iData < 63 Then
                    iAddr = 2200 + iData - 33
                ElseIf iData < 90 Then
                    iAddr = 2400 + iData - 63
                    ' Registers above 2420 (indices 84–89) are written only for the models and
                    ' firmware for which ReadModConfig reads 27 words at 2400; otherwise they are
                    ' skipped.
                    If iAddr > 2420 Then
                        If (ContrMonitorName = "HAT833S" Or ContrMonitorName = "HAT833") And ContrMonitorSofVersionInt > 17 Then

                        ElseIf ContrMonitorName = "HAT832" And ContrMonitorSofVersionInt > 17 Then

                        Else
                            Continue For
                        End If
                    End If
                ElseIf iData < 113 Then
                    iAddr = 2600 + iData - 90
                ElseIf iData < 142 Then
                    iAddr = 2800 + iData - 113
                ElseIf iData < 166 Then
                    iAddr = 3000 + iData - 142
                ElseIf iData < 226 Then
                    iAddr = 3200 + iData - 166
                ElseIf iData < 256 Then
                    iAddr = 3400 + iData - 226
                End If
                ' Each item gets up to three attempts: iReWrite drops to 2, 1 and 0 before each
                ' one, and the dialog appears only after the third failure.
                iReWrite = 3
                While ModConfig(iData) <> IndataConfig(iData) And CancelFlag = False
                    iReWrite = iReWrite - 1

                    ' Firmware gates: Continue For moves to the next item without writing this
                    ' one. For register 2211 (&H8A3), a value above 1 on older firmware is first
                    ' replaced by the snapshot value.
                    If ContrConfigName = "HAT833S" And ContrMonitorSofVersionInt < 20 And iAddr = &H8A3 And IndataConfig(44) > 1 Then
                        IndataConfig(44) = ModConfig(44)
                        Continue For
                    ElseIf (ContrConfigName = "HAT821S" Or ContrConfigName = "HAT821") And ContrMonitorSofVersionInt < 27 And (iAddr = &H8B3 Or iAddr = &H8B4 Or iAddr = &H8B5) Then
                        Continue For
                    ElseIf (ContrConfigName = "HAT821S" Or ContrConfigName = "HAT821") And ContrMonitorSofVersionInt < 33 And iAddr = &H8B5 Then
                        Continue For
                    ElseIf (ContrConfigName = "HAT821S" Or ContrConfigName = "HAT821") And ContrMonitorSofVersionInt >= 32 And iAddr = &HD4C Then
                        If IndataConfig(230) > 1 Then
                            IndataConfig(230) = 0
                        End If
                    End If


                    If ReadWriteData(ModAddr, &H6, iAddr, IndataConfig(iData), 0, -1, -1) = False Then
                        ' A failed write at index 232 or 235 switches the local port to the
                        ' BaudRate entry chosen by index 231 or 234, the items just before them,
                        ' and waits 100 ms before the retry.
                        If iData = 232 Then
                            COM.BaudRate = BaudRate(IndataConfig(231))
                            debugPrint("####写入失败 ,修改波特率" & COM.BaudRate)
                            System.Threading.Thread.Sleep(100)
                        End If
                        If iData = 234 + 1 Then
                            COM.BaudRate = BaudRate(IndataConfig(234))
                            debugPrint("####写入失败 ,修改波特率" & COM.BaudRate)
                            System.Threading.Thread.Sleep(100)
                        End If
                        If iReWrite > 0 Then
                            debugPrint(CStr(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff")) & "WriteConfig写数据失败,进行silentRetry。")
                            Continue While
                        End If
                        debugPrint(CStr(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff")) & "WriteConfig写数据失败。")
                        Frm_Rewrite.TopMost = True
                        Frm_Rewrite.ShowDialog()
                        ' OK retries the same item: iData is stepped back by one, so the For
                        ' increment lands on it again with a fresh iReWrite of 3. At index 0 the
                        ' whole pass restarts through Continue Do. Any other answer aborts with
                        ' False.
                        If Frm_Rewrite.DialogResult = DialogResult.OK Then
                            If iData > 0 Then
                                iData = iData - 1
                            Else
                                Continue Do
                            End If
                        Else
                            RaiseEvent Ev_ProgressBarShow(-1)
                            ExitButtonShow(False)
                            WriteConfig = False
                            Exit Function
                        End If
                    Else
                        ' CancelFlag can be set while a write is in progress. The UI is reset
                        ' here, and the While test then skips every remaining item.
                        If CancelFlag = True Then
                            RaiseEvent Ev_ProgressBarShow(-1)
                            ExitButtonShow(False)
                            FrmMain.BtnCancel.Visible = False
                        End If
                    End If
                    ' Logs the old and new values of indices 231 and 234, the items that select
                    ' BaudRate table entries.
                    If iData = 231 Then debugPrint("#@@@@@@@@@@@@@@@@@@@@@@@@@@@@修改了通信口1波特率配置项" & ModConfig(iData) & "-->" & IndataConfig(iData))
                    If iData = 234 Then debugPrint("#@@@@@@@@@@@@@@@@@@@@@@@@@@@@修改了通信口2波特率配置项" & ModConfig(iData) & "-->" & IndataConfig(iData))
                    Exit While
                End While
                ' Progress runs from 40 at index 0 to 100 at index 255, continuing the 5–40 range
                ' of ReadModConfig's write mode. It is also raised after unchanged items, but not
                ' after items left through Continue For.
                RaiseEvent Ev_ProgressBarShow(40 + (iData * 60) / (IndataConfig.GetLongLength(0) - 1))
            Next

            RaiseEvent Ev_ProgressBarShow(-1)
            ExitButtonShow(False)
            WriteConfig = True
            Exit Function


        Loop
    End Function
End Module
