' Runs a step-per-call state machine that services a serial device: each call to Main_BigCycle
' advances the shared WorkNum and runs exactly one Select slot, so a full round of slots 2 to 15
' takes fourteen calls. Slot 2 polls live status on every round. Most other slots do nothing
' unless their ComCmd request flag is set, and most clear that flag when done. Any failed exchange
' sets WorkNum to 0, so the next call lands on slot 1, which drops most pending requests.
' ReadModConfig, ReadMonitorConfig and WriteConfig walk the BigConfig_ blocks in a fixed order,
' update the progress bar and stop at the first block that fails.
Imports System.IO.Ports
Imports NorleNix.Common
Imports NorleNix.SharedFun

Public Module WorkMain_861


    ''' <summary>
    ''' One call does one slot's work and returns. Slot 1 runs only after WorkNum has been set to 0,
    ''' because the Case Else wrap sets WorkNum to 1 and the next call increments it straight to 2.
    ''' </summary>
    Public Sub Main_BigCycle()
        ' Local, so it is False at the start of every call; only slot 3 sets it, when the
        ' controller name read from the device differs from the monitored one.
        Dim b_changeContr As Boolean = False
        Try
            ' The increment comes before dispatch, so a failure's WorkNum = 0 becomes slot 1 on
            ' the next call. After slot 15 the value 16 hits Case Else.
            WorkNum += 1
            ' A pending calibration write overrides the round position: the next call always runs
            ' slot 6, and normal order resumes at slot 7 afterwards.
            If ComCmd.WriteJZData > 0 Then WorkNum = 6
            ' Port settings are compared on every call, so a changed _BaudRate or _Parity is
            ' applied before this call's exchange rather than on reconnect.
            If COM.BaudRate <> _BaudRate Then
                COM.BaudRate = _BaudRate
                debugPrint("切换了_BaudRate @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@")
            End If
            If COM.Parity <> _Parity Then
                COM.Parity = _Parity
                debugPrint("切换了_Parity @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@")
            End If

            Select Case WorkNum
                ' Recovery slot, reached only through WorkNum = 0. It clears most pending requests
                ' and re-arms ReadUcode so slot 13 rereads the character table. ReadJZData,
                ' ReadEventLog, ClrEventLog, WritePicture and the event-log requests are left as
                ' they are.
                Case 1
                    ComCmd.RConfig = False
                    ComCmd.WConfig = False
                    ComCmd.WriteClearFlash = False
                    ComCmd.WriteChars = False
                    ComCmd.ReadUcode = True
                    ComCmd.WriteJZData = 0
                    ComCmd.RemoteControl = 0
                    ComCmd.RData = 0
                    ComCmd.ReadUcode = True
                    ComCmd.RMonitorConfigOnce = False
                    ProgressBarShow(-1)
                    ExitButtonShow(False)
                    ' A refresh is requested only when no communication error is flagged.
                    If Com_Err = False Then Com_Refresh = True
                Case 2
                    ' A nonzero WriteModaddr is a pending station-address change. Only
                    ' OperatePower 1, 3, 4 or 5 may make it; level 2 skips it and the request
                    ' stays pending.
                    If WriteModaddr > 0 Then
                        If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                            TestConnect = True
                            ' This write goes to station 0 rather than ModAddr. On failure
                            ' WriteModaddr and TestConnect keep their values, so the write is
                            ' tried again the next time slot 2 runs.
                            If ReadWriteData(0, 6, Addr_Config_3400 + 1, WriteModaddr) Then
                                WorkNum = 0
                                WriteModaddr = 0
                                TestConnect = False
                            End If
                            ' Pauses 50 ms after the address-write attempt, whether it succeeded
                            ' or not, before the status poll below.
                            System.Threading.Thread.Sleep(50)
                        End If
                    End If

                    ' The status poll still uses ModAddr in this call, even right after a
                    ' successful address write. Either a failed poll or a successful address write
                    ' sends the next call to slot 1.
                    If ReadWriteData(ModAddr, 3, Addr_JianKong, 11) = False Then
                        WorkNum = 0
                    Else
                        InData.CopyTo(RealTimeByteData, 0)
                        Dim statusWord As UInt16
                        Dim bitIndex As UInt16
                        ' Both alarm flags come from the first status word: BitByteN index 2
                        ' drives 公共故障报警 and index 1 drives 公共警告报警. Each flag is rewritten on every
                        ' successful poll, so it clears as soon as the bit drops.
                        statusWord = RealTimeByteData(0)
                        bitIndex = 2
                        If BitByteN(statusWord, bitIndex) Then
                            公共故障报警 = True
                        Else
                            公共故障报警 = False
                        End If
                        statusWord = RealTimeByteData(0)
                        bitIndex = 1
                        If BitByteN(statusWord, bitIndex) Then
                            公共警告报警 = True
                        Else
                            公共警告报警 = False
                        End If


                        ' One-shot request: it is cleared before the read, so a failed
                        ' ReadMonitorConfig is not retried on its own.
                        If ComCmd.RMonitorConfigOnce Then
                            ComCmd.RMonitorConfigOnce = False
                            ReadMonitorConfig()
                        End If

                        ' Continuous monitoring: while RMonitorConfig stays set, 204 values are
                        ' read into RealTimeData every time slot 2 runs.
                        If ComCmd.RMonitorConfig Then

                            If ReadWriteData(ModAddr, 3, Addr_Monitor, 204) = False Then
                                WorkNum = 0
                            Else
                                InData.CopyTo(RealTimeData, 0)

                                ' When OnCommunicationSet is set, BigConfig_Communication_3405
                                ' also rereads its live values on each monitoring pass.
                                If ComCmd.OnCommunicationSet Then
                                    BigConfig_Communication_3405.ReadModValue()
                                End If

                                If ComCmd.times <= 0 Then
                                    ReadMonitorConfig()
                                End If

                                ' times cycles 0,1,…,interval,0, and ReadMonitorConfig runs only
                                ' when it is 0. With interval = 20 that is passes 0, 21, 42…, so
                                ' once every 21 monitoring passes. The counter wraps only on exact
                                ' equality with interval.
                                ComCmd.times = IIf(ComCmd.times = interval, 0, ComCmd.times + 1)
                            End If
                        End If
                    End If
                Case 3

                    ' If the character table has not been loaded yet (StrWord empty), RConfig is
                    ' left set and WorkNum = 12 makes the next call run slot 13 to load it. The
                    ' configuration read is then retried when slot 3 comes round again.
                    If ComCmd.RConfig = False Then
                    ElseIf ZK.StrWord = "" Then
                        debugPrint("##############################还没读取字库呢,开始读取")
                        ComCmd.ReadUcode = True
                        WorkNum = 12
                    Else
                        ' Cleared before the read, so a failed read is not repeated; WorkNum = 0
                        ' sends the next call to slot 1 instead.
                        ComCmd.RConfig = False
                        If ReadModConfig() Then
                            ' Conversion runs only after every block has been read and before the
                            ' name comparison, which uses ContrConfigName.
                            Config_string_Conversion_B()
                            If ContrConfigName <> ContrMonitorName Then

                                b_changeContr = True


                            End If

                            SetLabelText(LableModeName, ContrConfigName)
                            ' Holds 100% on the bar for 450 ms in the worker, then sets
                            ' ReadValueFlag before FromRefresh so the refresh sees it. The
                            ' tree-view change event is raised only after the refresh.
                            ProgressBarShow(100)
                            System.Threading.Thread.Sleep(450)
                            ReadValueFlag = True
                            FromRefresh()
                            ProgressBarShow(-1)
                            If b_changeContr Then
                                RaiseEvent Ev_ChangeTreeview()
                            End If

                            MsgboxShow(Info(ParaSet_861.info_Text.读取配置完成))
                        Else
                            WorkNum = 0
                        End If
                    End If


                Case 4

                    ' Same character-table guard as slot 3: WConfig stays set and the write is
                    ' retried on a later round once slot 13 has filled StrWord.
                    If ComCmd.WConfig = False Then
                    ElseIf ZK.StrWord = "" Then
                        debugPrint("##############################还没读取字库呢,开始读取")
                        ComCmd.ReadUcode = True
                        WorkNum = 12
                    Else
                        If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5 Then
                            ZK.WriteNewChinese = False
                            Config_string_Conversion_A()
                            If ZK.WriteNewChinese Then

                                ComCmd.WriteClearFlash = True
                                Exit Select

                            Else
                                ' On failure Exit Select leaves WConfig set, but WorkNum = 0 sends
                                ' the next call to slot 1, which clears it.
                                If WriteConfig() = False Then
                                    ProgressBarShow(-1)
                                    MsgboxShow(Info(ParaSet_861.info_Text.写入数据失败))
                                    WorkNum = 0
                                    Exit Select
                                Else

                                    ' The picture write runs only after the configuration write
                                    ' succeeds; its flag is cleared first so a failure is not
                                    ' repeated.
                                    If ComCmd.WritePicture Then
                                        ComCmd.WritePicture = False
                                        If WritePicture() = False Then
                                            ProgressBarShow(-1)
                                            MsgboxShow(Info(ParaSet_861.info_Text.写入数据失败))
                                            WorkNum = 0
                                            Exit Select
                                        End If

                                    End If
                                    ProgressBarShow(-1)
                                    MsgboxShow(Info(ParaSet_861.info_Text.模块配置写入完成))
                                End If
                            End If
                        End If

                        ProgressBarShow(-1)
                        ComCmd.WConfig = False
                    End If

                Case 5
                    ' ReadJZData is not cleared here, so the 35 calibration values are reread on
                    ' every round until the requester clears it.
                    If ComCmd.ReadJZData = False Then
                    ElseIf ReadWriteData(ModAddr, 3, Addr_Adjust_9000, 35) = False Then
                        WorkNum = 0
                    Else
                        For loop1 = 0 To 34
                            JZCSData(loop1) = InData(loop1)
                        Next
                        JZCSFlag = True
                    End If


                Case 6
                    ' WriteJZData is both the request flag and, in its low 16 bits, the base
                    ' address. Example: base &H9010, JZDataBuf = {5, 65535, 7}, JZFFFFEnable False
                    ' gives 5 at &H9010, &H9011 skipped, 7 at &H9012.
                    If ComCmd.WriteJZData Then
                        If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                            For loop1 = 0 To UBound(JZDataBuf)
                                If JZDataBuf(loop1) = 65535 And JZFFFFEnable = False Then
                                Else
                                    If ReadWriteData(ModAddr, 6, (ComCmd.WriteJZData And &HFFFF) + loop1, JZDataBuf(loop1)) = False Then
                                        WorkNum = 0
                                        ComCmd.WriteJZData = 0
                                        Exit Select
                                    End If
                                End If
                            Next
                            ' The permission to write 65535 is dropped only after the whole buffer
                            ' is written; a failed write exits before reaching this line.
                            JZFFFFEnable = False
                        Else
                            MsgboxShow(Info(ParaSet_861.info_Text.密码错误或无权操作))
                        End If
                        ' Cleared whether the write ran or permission was refused, so the next
                        ' call no longer jumps to slot 6.
                        ComCmd.WriteJZData = 0
                    End If
                Case 7
                    ' ReadEventLog is cleared on success and on failure, and failure does not
                    ' reset WorkNum, so the round continues normally.
                    If ComCmd.ReadEventLog Then
                        If ReadEventlogF() Then
                            ComCmd.ReadEventLog = False
                            ' After a successful log read, entry 8 of BigConfig_2000 is reread so
                            ' its stored value matches the device. If fr is the event form, it is
                            ' told to reload.
                            If ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(8).Address, 1) Then
                                BigConfig_2000.ConfigList(8).ModValue = InData(0)
                            End If
                            ProgressBarShow(-1)
                            MsgboxShow(Info(ParaSet_861.info_Text.读历史记录成功))
                            If TypeOf (fr) Is Frm_Event Then
                                Dim FE As Frm_Event = fr
                                FE.UI_ReadLog()
                            End If
                        Else
                            ComCmd.ReadEventLog = False

                            ProgressBarShow(-1)
                            MsgboxShow(Info(ParaSet_861.info_Text.读历史记录失败))
                        End If


                    End If

                Case 8
                    ' Any OperatePower from 1 to 5 may clear the log; ClrEventLog is cleared on
                    ' every path.
                    If ComCmd.ClrEventLog Then
                        If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                            If ClearEvent() = False Then

                                MsgboxShow(Info(ParaSet_861.info_Text.清除历史记录失败))
                                ComCmd.ClrEventLog = False
                            Else

                                MsgboxShow(Info(ParaSet_861.info_Text.清除历史记录成功))
                                ComCmd.ClrEventLog = False

                                If TypeOf (fr) Is Frm_Event Then
                                    Dim FE As Frm_Event = fr
                                    FE.ClearDatagridView()
                                End If
                            End If
                        Else
                            ComCmd.ClrEventLog = False
                        End If
                    End If

                Case 9
                    ' RemoteControl is a 1-based index, so 1 maps to offset 0. RemoteContorlFlag
                    ' chooses the command: 0 sends a function-5 write of 0, -1 sends a function-6
                    ' write of RemoteContorlValue at the raw index, and any other value sends a
                    ' function-5 write of &HFF00.
                    If ComCmd.RemoteControl Then

                        If RemoteContorlFlag = 0 Then

                            ' Example: RemoteControl = 3 with flag 0 writes 0 at Addr_Fun_05 + 2.
                            If ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, 0) = False Then
                                WorkNum = 0
                                Exit Select
                            End If


                        ElseIf RemoteContorlFlag = -1 Then


                            ' Unlike the other two branches, this one adds no Addr_Fun_05 base.
                            If ReadWriteData(ModAddr, 6, ComCmd.RemoteControl - 1, RemoteContorlValue) = False Then
                                WorkNum = 0
                                Exit Select
                            End If

                        Else


                            If ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, &HFF00) = False Then
                                WorkNum = 0
                                Exit Select
                            End If

                        End If
                        ' Every command resets the flag to 1, so a later command without a new
                        ' flag sends &HFF00. On failure this line is skipped and slot 1 clears
                        ' RemoteControl.
                        RemoteContorlFlag = 1
                        ComCmd.RemoteControl = 0

                    End If

                Case 10
                    ' Clearing the flash arms WriteChars, so slot 11 on the next call writes the
                    ' characters.
                    If ComCmd.WriteClearFlash Then
                        ClrFlashZK()

                        ComCmd.WriteClearFlash = False
                        ComCmd.WriteChars = True
                    End If

                Case 11
                    If ComCmd.WriteChars Then
                        WriteFlashZK()
                        ' The character data is written first, then the code table.
                        WriteUcode()
                        ComCmd.WriteChars = False
                        ZK.WriteZiKuFlag = False
                    End If

                Case 12
                    ' Language strings wait until both flash steps above are finished; until then
                    ' the request stays pending across rounds.
                    If ComCmd.WriteClearFlash = False _
                        And ComCmd.WriteChars = False _
                        And ComCmd.WriteLangString Then
                        WriteFlashString()
                        ComCmd.WriteLangString = False
                        SetProgressBarValue(-1)
                    End If
                Case 13
                    ' Cleared before the read. A failed read still comes back, because WorkNum = 0
                    ' leads to slot 1, which re-arms ReadUcode.
                    If ComCmd.ReadUcode Then
                        ComCmd.ReadUcode = False
                        If ReadWriteData(ModAddr, 3, 20000, 4) = False Then
                            WorkNum = 0
                        Else
                            ' A first value above 1000 sets WStrWordUcodeFlag and skips loading
                            ' the table.
                            If InData(0) > 1000 Then
                                ZK.WStrWordUcodeFlag = True
                            Else
                                ZK.ZK_Num_FixedHZ = InData(0)
                                ZK.ZK_Num_CountHZ = InData(1)
                                ' The total count is raised to at least the fixed count; this
                                ' total is how many entries are read from 20004.
                                If ZK.ZK_Num_CountHZ < ZK.ZK_Num_FixedHZ Then ZK.ZK_Num_CountHZ = ZK.ZK_Num_FixedHZ
                                If ReadWriteData(ModAddr, 3, 20004, ZK.ZK_Num_CountHZ) = False Then
                                    WorkNum = 0
                                Else
                                    ZK.StrWord = ""
                                    ZK.StrWordUcode = ""
                                    ZK.StrDefaultNum = 0
                                    For loop1 = 0 To ZK.ZK_Num_CountHZ - 1
                                        Dim gg As String
                                        ' Adding 65536 forces five hex digits, and Mid keeps the
                                        ' last four, giving zero padding. Example: 171 gives
                                        ' 65707, which is &H100AB, so "00AB".
                                        gg = Mid(Hex(InData(loop1) + 65536), 2, 4)
                                        ZK.StrWordUcode &= gg
                                        ' Zero entries still go into StrWordUcode but are left out
                                        ' of StrWord and StrDefaultNum. If every entry is zero,
                                        ' StrWord stays empty and slots 3 and 4 keep redirecting
                                        ' here.
                                        If ChrW(CInt("&h" & gg)) = "" Or ChrW(CInt("&h" & gg)) = ChrW(0) Then
                                        Else
                                            ZK.StrWord &= ChrW(CInt("&h" & gg))
                                            ZK.StrDefaultNum += 1
                                        End If
                                    Next
                                    debugPrint(ZK.StrDefaultNum & " " & ZK.StrWord)
                                    ComCmd.ReadUcode = False
                                End If
                            End If
                        End If

                    End If
                Case 14
                    ' Both requests may be pending at once; the Big read is serviced first.
                    If ComCmd.ReadMoreEventLog_Big = False And ComCmd.ReadMoreEventLog_Small = False Then


                    Else
                        If ComCmd.ReadMoreEventLog_Big Then
                            If ReadMoreEventlog_Big() Then
                                SetProgressBarValue(-1)
                                ComCmd.ReadMoreEventLog_Big = False
                                ProgressBarShow(-1)
                                MsgboxShow(Info(ParaSet_861.info_Text.读历史记录成功))
                            Else
                                ' On a Big failure, Exit Select skips the Small read in this call.
                                ' ReadMoreEventLog_Small is not among the flags slot 1 clears, so
                                ' it stays pending for a later round.
                                WorkNum = 0
                                SetProgressBarValue(-1)
                                ComCmd.ReadMoreEventLog_Big = False
                                MsgboxShow(Info(ParaSet_861.info_Text.读历史记录失败))
                                Exit Select
                            End If
                        End If

                        If ComCmd.ReadMoreEventLog_Small Then
                            If ReadMoreEventlog_Small(MoreEventRecord_SmallAddr) Then
                                ' As in slot 7, entry 8 of BigConfig_2000 is reread after a
                                ' successful read, then ReadMoreOverEvent_Small tells listeners
                                ' the data is ready.
                                If ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(8).Address, 1) Then
                                    BigConfig_2000.ConfigList(8).ModValue = InData(0)
                                End If
                                SetProgressBarValue(-1)


                                ComCmd.ReadMoreEventLog_Small = False
                                MsgboxShow(Info(ParaSet_861.info_Text.读历史记录成功))
                                RaiseEvent ReadMoreOverEvent_Small()
                            Else
                                WorkNum = 0
                                SetProgressBarValue(-1)
                                ComCmd.ReadMoreEventLog_Small = False
                                MsgboxShow(Info(ParaSet_861.info_Text.读历史记录失败))
                            End If
                        End If
                    End If
                Case 15
                    If ComCmd.ClrMoreEventLog Then
                        If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then

                            If ClearMoreEvent() = False Then

                                MsgboxShow(Info(ParaSet_861.info_Text.清除历史记录失败))
                            Else

                                MsgboxShow(Info(ParaSet_861.info_Text.清除历史记录成功))
                                If TypeOf (fr) Is Frm_DataAnalysis Then
                                    Dim FE As Frm_DataAnalysis = fr
                                    FE.ClearLog_Handler()
                                End If
                            End If
                        End If
                        ' Cleared on every path, including when permission is refused, so no clear
                        ' is retried.
                        ComCmd.ClrMoreEventLog = False
                    End If
                ' Reached with 16 after slot 15. Setting 1 makes the next call run slot 2, and no
                ' slot work is done in this call.
                Case Else
                    WorkNum = 1
            End Select

        Catch ex As Exception

            ' Exceptions are only logged. WorkNum keeps its advanced value and flags stay as they
            ' were, so the next call moves on to the following slot.
            debugPrint(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards to ProgressBarShow unchanged; -1 is the value every finished or failed path passes.
    ''' </summary>
    Public Sub SetProgressBarValue(ByVal value As Integer)
        ProgressBarShow(value)
    End Sub

    Public Event Ev_Set_fr_From As De_Set_fr_From
    ''' <summary>
    ''' Raised from slot 3 after the read when the configured and monitored controller names differ.
    ''' </summary>
    Public Event Ev_ChangeTreeview As De_ChangeTreeview


    ''' <summary>
    ''' Raised from slot 14 after a successful Small event-log read.
    ''' </summary>
    Public Event ReadMoreOverEvent_Small()

    ''' <summary>
    ''' Monitoring period in slot-2 passes: the full ReadMonitorConfig runs once every interval + 1
    ''' passes.
    ''' </summary>
    Public interval As UInt16 = 20

#Region "读取参数 写入参数"
    ''' <summary>
    ''' 读取参数
    ''' </summary>
    ''' <param name="WriteConfigNow">读取配置完成后写入配置</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadModConfig(Optional ByVal WriteConfigNow As Boolean = False) As Boolean
        ' Reads the blocks in order 2000, 2200, 2400, 2600, 2800, 3000, 3200, 3400, 5000. With
        ' WriteConfigNow the progress steps are about half as large (ending at 49 instead of 99),
        ' and the exit button is shown and left visible on success.
        ProgressBarShow(2)

        If WriteConfigNow Then
            ExitButtonShow(True)
        End If


        If BigConfig_2000.ReadConfig() Then
            If WriteConfigNow Then
                ProgressBarShow(2)
            Else
                ProgressBarShow(4)
            End If

        Else
            ' Each failure hides both the progress bar and the exit button and returns at once, so
            ' the later blocks are not read.
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If
        If BigConfig_2200.ReadConfig Then
            If WriteConfigNow Then
                ProgressBarShow(5)
            Else
                ProgressBarShow(8)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If

        If BigConfig_2400.ReadConfig Then
            If WriteConfigNow Then
                ProgressBarShow(5)
            Else
                ProgressBarShow(10)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If

        If BigConfig_2600.ReadConfig Then
            If WriteConfigNow Then
                ProgressBarShow(7)
            Else
                ProgressBarShow(13)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If

        If BigConfig_2800.ReadConfig Then
            If WriteConfigNow Then
                ProgressBarShow(8)
            Else
                ProgressBarShow(16)
            End If

        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If

        If BigConfig_3000.ReadConfig Then
            If WriteConfigNow Then
                ProgressBarShow(10)
            Else
                ProgressBarShow(20)
            End If

        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If

        If BigConfig_3200.ReadConfig Then
            If WriteConfigNow Then
                ProgressBarShow(13)
            Else
                ProgressBarShow(27)
            End If

        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If

        If BigConfig_3400.ReadConfig Then
            If WriteConfigNow Then
                ProgressBarShow(16)
            Else
                ProgressBarShow(32)
            End If
            ' Entries 5 to 10, 12 and 13 get IndataValue from the just-read ModValue. Entry 11 and
            ' the other entries keep their IndataValue.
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

        If BigConfig_5000.ReadConfig Then
            If WriteConfigNow Then
                ProgressBarShow(49)
            Else
                ProgressBarShow(99)
            End If
        Else
            ProgressBarShow(-1)
            ExitButtonShow(False)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 读取监控参数
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadMonitorConfig() As Boolean
        ' Rereads only the 2000, 3000, 3200 and 3400 blocks. The ElseIf chain stops at the first
        ' failure, and the progress bar is not touched.
        If BigConfig_2000.ReadModValue() = False Then
            Return False
        ElseIf BigConfig_3000.ReadModValue() = False Then
            Return False
        ElseIf BigConfig_3200.ReadModValue() = False Then
            Return False
        ElseIf BigConfig_3400.ReadModValue() = False Then
            Return False
        End If
        Return True

    End Function

    Public Function WriteConfig() As Boolean
        ' First phase: rereads every block's ModValue in the same order as ReadModConfig, moving
        ' the bar up to 49. A failure returns False without hiding the bar, which the slot-4
        ' caller does.
        If BigConfig_2000.ReadModValue() Then
            ProgressBarShow(2)
        Else
            Return False
        End If
        If BigConfig_2200.ReadModValue Then
            ProgressBarShow(4)
        Else
            Return False
        End If
        If BigConfig_2400.ReadModValue Then
            ProgressBarShow(5)
        Else
            Return False
        End If
        If BigConfig_2600.ReadModValue Then
            ProgressBarShow(7)
        Else
            Return False
        End If
        If BigConfig_2800.ReadModValue Then
            ProgressBarShow(8)
        Else
            Return False
        End If

        If BigConfig_3000.ReadModValue Then
            ProgressBarShow(10)
        Else
            Return False
        End If

        If BigConfig_3200.ReadModValue Then
            ProgressBarShow(13)
        Else
            Return False
        End If

        If BigConfig_3400.ReadModValue Then
            BigConfig_3400.ConfigList(5).IndataValue = BigConfig_3400.ConfigList(5).ModValue
            BigConfig_3400.ConfigList(6).IndataValue = BigConfig_3400.ConfigList(6).ModValue
            BigConfig_3400.ConfigList(7).IndataValue = BigConfig_3400.ConfigList(7).ModValue
            BigConfig_3400.ConfigList(12).IndataValue = BigConfig_3400.ConfigList(12).ModValue
            BigConfig_3400.ConfigList(8).IndataValue = BigConfig_3400.ConfigList(8).ModValue
            BigConfig_3400.ConfigList(9).IndataValue = BigConfig_3400.ConfigList(9).ModValue
            BigConfig_3400.ConfigList(10).IndataValue = BigConfig_3400.ConfigList(10).ModValue
            BigConfig_3400.ConfigList(13).IndataValue = BigConfig_3400.ConfigList(13).ModValue
            ProgressBarShow(16)
        Else
            Return False
        End If

        If BigConfig_5000.ReadModValue Then
            ProgressBarShow(49)
        Else
            Return False
        End If

        ' Second phase: writes the blocks in the same order and stops at the first failure, so
        ' blocks written before it stay written. Each first argument equals the previous one plus
        ' the previous second argument (49+2=51, 51+2=53…), up to 62, before 90 for the 5000
        ' block.
        If BigConfig_2000.WriteConfig(49, 2) = False Then Return False
        If BigConfig_2200.WriteConfig(51, 2) = False Then Return False
        If BigConfig_2400.WriteConfig(53, 1) = False Then Return False
        If BigConfig_2600.WriteConfig(54, 2) = False Then Return False
        If BigConfig_2800.WriteConfig(56, 1) = False Then Return False
        If BigConfig_3000.WriteConfig(57, 2) = False Then Return False
        If BigConfig_3200.WriteConfig(59, 3) = False Then Return False
        If BigConfig_3400.WriteConfig(62, 3) = False Then Return False
        If BigConfig_5000.WriteConfig(90, 8) = False Then Return False


        Return True


    End Function

#End Region

End Module
