' Drives the serial device through a round-robin state machine. Each call to Main_BigCycle
' advances the shared WorkNum by one and runs the single Case for that step, so repeated calls
' visit steps 2 to 15 in turn; the Case Else pass then wraps back. Most steps act only when a
' ComCmd flag set elsewhere asks for it, and they clear that flag when done, so a request waits
' until its step comes round. A failed request sets WorkNum to 0, so the next pass runs Case 1,
' which drops every pending request. ReadModConfig, ReadMonitorConfig and WriteConfig walk the
' BigConfig blocks in a fixed order and stop at the first failure.
Imports NorleNix.Common

Imports System.IO.Ports
Imports System.Threading
Imports NorleNix
Imports NorleNix.Mod_Var_Temp
Imports NorleNix.Mod_Var_Temp_835N_HT

Public Module WorkMain_835S

    ''' <summary>
    ''' Raised only from step 14, after ReadMoreEventlog_Small succeeds and entry 14 of
    ''' BigConfig_2000 has been re-read, so handlers see the updated value.
    ''' </summary>
    Public Event ReadMoreOverEvent_Small()

    ''' <summary>
    ''' Upper bound of the ComCmd.times counter in step 2. The counter runs 0, 1, ... up to interval
    ''' and then wraps to 0, so with 10 ReadMonitorConfig is called on one of every 11 monitor
    ''' passes.
    ''' </summary>
    Public interval As UInt16 = 10
    '这个的时间调整在frm_monitor 的 public interval As Int32 = 1000
    '1000=1的时候  10=200毫秒  15 = 300毫秒
    Public Sub Main_BigCycle()

        Dim i As Integer
        ' Set in step 3 when the configuration name read from the device differs from the
        ' monitored one; it then triggers Ev_ChangeTreeview after the refresh.
        Dim Flag_ConfigStringChange As Boolean = 0

        Try

            ' Because WorkNum is advanced first, the Case chosen is the previous value plus one. A
            ' value of 0 (set on any failure) leads to the reset in Case 1, and 12 (set in steps 3
            ' and 4) leads to the read in Case 13. A value of 15 leads to Case Else, which sets 1,
            ' so the next pass is step 2.
            WorkNum += 1

            ' A pending calibration write, whose start address is held in WriteJZData, overrides
            ' the rotation and runs step 6 on this same pass. Step 6 clears WriteJZData, so the
            ' override lasts one pass unless the address is set again.
            If ComCmd.WriteJZData > 0 Then
                WorkNum = 6
            End If

            ' The port settings are synced before any request of this pass, so a changed _BaudRate
            ' or _Parity takes effect on the very next exchange.
            If COM.BaudRate <> _BaudRate Then
                COM.BaudRate = _BaudRate
                debugPrint("切换了_BaudRate @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            End If
            If COM.Parity <> _Parity Then
                COM.Parity = _Parity
                debugPrint("切换了_Parity @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            End If

            Select Case WorkNum

                ' Reached only after WorkNum was set to 0. It drops every pending read and write
                ' request, so a failed exchange does not keep retrying, and it re-arms ReadUcode.
                ' Com_Refresh is raised only while Com_Err is False.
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


                    ProgressBarShow(-1)
                    ExitButtonShow(0)
                    If Com_Err = False Then Com_Refresh = True


                Case 2

                    ''''第一优先级
                    If WriteModaddr > 0 Then
                        If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                            TestConnect = True
                            If ReadWriteData(ModAddr, 6, Addr_Config_3400 + 1, WriteModaddr, 0, -1, 100) = True Then
                                WorkNum = 0
                                WriteModaddr = 0
                                TestConnect = False
                            End If
                            System.Threading.Thread.Sleep(50)
                        End If
                    End If

                    '---------------------- 读开机测试数码管动作显示（读开机测试） 在切换控制器地址后面
                    If ComCmd.ReadPLCDebugData = True Then
                        ' Reads as many registers as PLC_Debug_Data holds and copies them in. A
                        ' failed read abandons the rest of this step.
                        If ReadWriteData(ModAddr, 3, 50000, PLC_Debug_Data.Length, 0, -1, 100) = False Then WorkNum = 0 : GoTo Err1
                        For i = 0 To PLC_Debug_Data.Length - 1
                            PLC_Debug_Data(i) = InData(i)
                        Next
                    End If

                    ' While the PLC editor is open and no configuration read or write is pending,
                    ' this branch is empty. The monitoring read, the alarm flags and the monitor
                    ' configuration below are then skipped entirely.
                    If ComCmd_Loc.EditPLC = True And ComCmd.RConfig = False And ComCmd.WConfig = False Then
                        '在编辑PLC界面中 像监控界面一样 连续处理数据
                    ElseIf ReadWriteData(ModAddr, 3, Addr_JianKong, 23, 0, -1, 100) = False Then
                        ' A failed read of the 23 registers at Addr_JianKong restarts through Case
                        ' 1. On success the registers go to RealTimeByteData, and the two common
                        ' alarm flags follow BitByteN indexes 2 and 1 of its first element.
                        WorkNum = 0 : GoTo Err1
                    Else

                        'UI:数据更新。如果有的话
                        InData.CopyTo(RealTimeByteData, 0)

                        'LED:报警
                        '公共故障报警
                        If BitByteN(RealTimeByteData(0), 2) = True Then 'LED
                            公共故障报警 = True
                        Else
                            公共故障报警 = False
                        End If
                        '公共警告报警
                        If BitByteN(RealTimeByteData(0), 1) = True Then 'LED
                            公共警告报警 = True
                        Else
                            公共警告报警 = False
                        End If

                        ' Reads 180 registers at Addr_Monitor into RealTimeData. BigConfig_3400
                        ' values are refreshed on every such pass while OnCommunicationSet is
                        ' True; the fuller ReadMonitorConfig runs only when times is 0 or below.
                        If ComCmd.RMonitorConfig = True Then
                            If ReadWriteData(ModAddr, 3, Addr_Monitor, 180, 0, -1, 100) = False Then WorkNum = 0 : GoTo Err1
                            InData.CopyTo(RealTimeData, 0)

                            If ComCmd.OnCommunicationSet = True Then
                                BigConfig_3400.ReadModValue()
                            End If

                            If ComCmd.times <= 0 Then
                                ReadMonitorConfig()
                            End If
                            ' Example with interval 10: times 0 triggers ReadMonitorConfig and
                            ' becomes 1, then counts up to 10, which resets it to 0. The Boolean
                            ' result of ReadMonitorConfig is not checked here.
                            ComCmd.times = IIf(ComCmd.times = interval, 0, ComCmd.times + 1)
                        End If

                    End If


                Case 3
                    '读所有Monitor_Config配置，即完整的可写配置
                    If ComCmd.RConfig = True Then
                        ' If ZK.StrWord is still empty, RConfig is left set and WorkNum 12 sends
                        ' the next pass to step 13 to fill it. The configuration read then repeats
                        ' when step 3 comes round in the next cycle.
                        If ZK.StrWord = "" Then
                            '还没读取字库呢,开始读取 WorkNum
                            debugPrint("##############################还没读取字库呢,开始读取", False)
                            ComCmd.ReadUcode = True
                            WorkNum = 12
                        Else
                            ' RConfig is cleared before the read, so a failed read is not retried;
                            ' WorkNum 0 then resets everything through Case 1.
                            ComCmd.RConfig = False
                            If ReadModConfig(0) = True Then
                                Config_string_Conversion_B()
                                '显示配置 名
                                If ContrConfigName <> ContrMonitorName Then Flag_ConfigStringChange = True
                                SetLabelText(LableModeName, ContrConfigName)
                                ProgressBarShow(100)

                                ' After the bar reaches 100, the pass blocks for 450 ms before
                                ' ReadValueFlag is set and FromRefresh runs.
                                Thread.Sleep(450)
                                ReadValueFlag = True
                                FromRefresh()

                                ProgressBarShow(-1)
                                ' Raised only after FromRefresh has run, and only when the name
                                ' changed.
                                If Flag_ConfigStringChange = True Then
                                    RaiseEvent Ev_ChangeTreeview()
                                End If

                                MsgboxShow(Common_835.Info(ParaSet_835.info_Text.读取配置完成))
                            Else
                                WorkNum = 0
                            End If
                        End If
                    End If


                Case 4
                    If ComCmd.WConfig = True Then
                        ' Same empty check as step 3. WConfig stays set, so step 4 repeats after
                        ' step 13 has run.
                        If ZK.StrWord = "" Then
                            '还没读取字库呢,开始读取
                            debugPrint("##############################还没读取字库呢,开始读取", False)
                            ComCmd.ReadUcode = True
                            WorkNum = 12
                        Else
                            ' Only OperatePower 1, 2, 4 or 5 may write. Any other value skips the
                            ' write without a message and just clears WConfig below.
                            If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5 Then
                                ZK.WriteNewChinese = False
                                Config_string_Conversion_A()
                                ' If Config_string_Conversion_A flagged new text, the pass exits
                                ' with WConfig still set and WriteClearFlash raised. Steps 10 and
                                ' 11 then clear and rewrite later in the same cycle, and step 4
                                ' repeats the configuration write in the next cycle.
                                If ZK.WriteNewChinese = True Then '这是针对DTC消息
                                    ComCmd.WriteClearFlash = True
                                    Exit Sub
                                Else
                                    ' On failure the pass exits with WConfig still set; WorkNum 0
                                    ' makes Case 1 clear it on the next pass. The picture failure
                                    ' below follows the same path.
                                    If WriteConfig() = False Then
                                        ProgressBarShow(-1)
                                        MsgboxShow(Common_835.Info(ParaSet_835.info_Text.写入数据失败))
                                        WorkNum = 0
                                        Exit Sub
                                    End If
                                    ' The picture is written only after a successful configuration
                                    ' write. Its flag is cleared before the attempt, so a failed
                                    ' picture write is not repeated.
                                    If ComCmd.WritePicture = True Then
                                        ComCmd.WritePicture = False
                                        '图片
                                        If WritePicture() = False Then
                                            ProgressBarShow(-1)
                                            MsgboxShow(Common_835.Info(ParaSet_835.info_Text.写入数据失败))
                                            WorkNum = 0
                                            Exit Sub
                                        End If
                                    End If
                                    ProgressBarShow(-1)
                                    MsgboxShow(Common_835.Info(ParaSet_835.info_Text.模块配置写入完成))
                                End If
                            End If
                            ProgressBarShow(-1)
                            ComCmd.WConfig = False
                        End If
                    End If

                Case 5

                    ' Copies 20 registers from Addr_Adjust_9000 into JZCSData and sets JZCSFlag.
                    ' ReadJZData is not cleared here, so the read repeats every cycle while it
                    ' stays set.
                    If ComCmd.ReadJZData = True Then
                        If ReadWriteData(ModAddr, 3, Addr_Adjust_9000, 20, 0, -1, 100) = False Then WorkNum = 0 : GoTo Err1
                        For i = 0 To 19
                            JZCSData(i) = InData(i)
                        Next
                        JZCSFlag = True
                    End If
                    '写校准文件
                Case 6
                    ' Step 6 is normally reached through the override at the top; with no address
                    ' pending there is nothing to write.
                    If ComCmd.WriteJZData = 0 Then GoTo Err1
                    If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                        ' Element i of JZDataBuf goes to address WriteJZData + i. Elements equal
                        ' to &HFFFF are skipped unless JZFFFFEnable is set; for example, start 100
                        ' with buffer {5, &HFFFF, 7} writes addresses 100 and 102 only.
                        For i = 0 To UBound(JZDataBuf)
                            If JZDataBuf(i) = &HFFFF And JZFFFFEnable = False Then
                                Continue For
                            End If
                            If ReadWriteData(ModAddr, 6, ComCmd.WriteJZData + i, JZDataBuf(i), 0, -1, 100) = False Then
                                ' A failed write drops the whole request and resets; elements
                                ' already written stay written.
                                WorkNum = 0
                                ComCmd.WriteJZData = 0
                                GoTo Err1
                            End If
                        Next
                        ' JZFFFFEnable covers only one completed request.
                        JZFFFFEnable = False

                    Else
                        ' WriteJZData is still cleared below, so a refused request is not retried.
                        MsgboxShow(Common_835.Info(ParaSet_835.info_Text.密码错误或无权操作))
                    End If
                    ComCmd.WriteJZData = 0


                Case 7 ' s_event, Event Log
                    If ComCmd.ReadEventLog = True Then
                        ' On success, entry 14 of BigConfig_2000 is re-read from a single register
                        ' so its cached ModValue matches the device; a failure of that extra read
                        ' is ignored. The open form is told to reload only when fr is a
                        ' Frm_Event_835S.
                        If ReadEventlogF() = True Then


                            ComCmd.ReadEventLog = False

                            If ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(14).Address, 1, 0, -1, 100) Then
                                BigConfig_2000.ConfigList(14).ModValue = InData(0)
                            End If
                            ProgressBarShow(-1)

                            MsgboxShow(Common_835.Info(ParaSet_835.info_Text.读历史记录成功))

                            If TypeOf (fr) Is Frm_Event_835S Then
                                Dim f As Frm_Event_835S = CType(fr, Frm_Event_835S)
                                f.UI_ReadLog()
                            End If
                        Else

                            ' On failure only the request and the progress bar are reset. WorkNum
                            ' is unchanged, so polling carries on normally.
                            ComCmd.ReadEventLog = False
                            ProgressBarShow(-1)
                            MsgboxShow(Common_835.Info(ParaSet_835.info_Text.读历史记录失败))

                        End If
                    End If

                Case 8
                    If ComCmd.ClrEventLog = True Then

                        ' Any OperatePower from 1 to 5 may clear the log. Other values fall
                        ' through to the clear of the request below without a message.
                        If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                            If ClearEvent() = False Then
                                ComCmd.ClrEventLog = False

                                MsgboxShow(Common_835.Info(ParaSet_835.info_Text.清除历史记录失败))
                            Else
                                ComCmd.ClrEventLog = False

                                MsgboxShow(Common_835.Info(ParaSet_835.info_Text.清除历史记录成功))

                                ' The grid is cleared only when the current form fr is a
                                ' Frm_Event_835S.
                                If TypeOf (fr) Is Frm_Event_835S Then
                                    Dim f As Frm_Event_835S = CType(fr, Frm_Event_835S)
                                    f.ClearDatagridView()
                                End If
                            End If
                        End If
                        ComCmd.ClrEventLog = False
                    End If


                Case 9
                    ' RemoteControl is 1-based: command n targets Addr_Fun_05 + n - 1, so 3
                    ' targets Addr_Fun_05 + 2. RemoteContorlFlag picks the value. With 0, function
                    ' code 5 sends 0. With -1, function code 6 sends RemoteContorlValue to address
                    ' n - 1 itself. Any other value sends &HFF00 with code 5.
                    If ComCmd.RemoteControl <> 0 Then
                        If RemoteContorlFlag = 0 Then
                            If ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, 0, 0, -1, 100) = False Then WorkNum = 0 : GoTo Err1
                        ElseIf RemoteContorlFlag = -1 Then
                            '校准模式下用功能码6
                            If ReadWriteData(ModAddr, 6, ComCmd.RemoteControl - 1, RemoteContorlValue, 0, -1, 100) = False Then WorkNum = 0 : GoTo Err1
                        Else
                            If ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, &HFF00, 0, -1, 100) = False Then WorkNum = 0 : GoTo Err1
                        End If
                        ' The flag is forced to 1 after every command, so a later command sends
                        ' &HFF00 unless the flag is set again first.
                        RemoteContorlFlag = 1
                        ComCmd.RemoteControl = 0

                    End If

                Case 10

                    '写字库
                    If ComCmd.WriteClearFlash = True Then
                        ' Clearing sets WriteChars, so step 11 writes on the next pass. While
                        ' either flag is set, step 12 stays idle.
                        ClrFlashZK()
                        ComCmd.WriteClearFlash = False
                        ComCmd.WriteChars = True
                    End If

                Case 11
                    If ComCmd.WriteChars = True Then
                        ' WriteFlashZK runs before WriteUcode.
                        WriteFlashZK()
                        WriteUcode()
                        ComCmd.WriteChars = False
                        ZK.WriteZiKuFlag = False
                    End If


                Case 12
                    ' Step 12 waits while a clear or character write is still pending, and it runs
                    ' WriteFlashString only when WriteLangString is set.
                    If ComCmd.WriteClearFlash = True Then GoTo Err1
                    If ComCmd.WriteChars = True Then GoTo Err1
                    If ComCmd.WriteLangString = False Then GoTo Err1
                    WriteFlashString()
                    ComCmd.WriteLangString = False
                    SetProgressBarValue(-1)

                Case 13
                    '读取字库   decide which mode are used
                    If ComCmd.ReadUcode = False Then GoTo Err1
                    ' ReadUcode is cleared before the read, so a failed read is not repeated until
                    ' Case 1 re-arms it after the WorkNum 0 reset.
                    ComCmd.ReadUcode = False
                    If ReadWriteData(ModAddr, 3, 20000, 4, 0, -1, 100) = False Then WorkNum = 0 : GoTo Err1

                    ' A first value above 1000 sets WStrWordUcodeFlag and leaves StrWord
                    ' untouched. Otherwise the count to read is the larger of the first two
                    ' values; for example, 30 and 25 give 30.
                    If InData(0) > 1000 Then
                        ' Flash to one word
                        ZK.WStrWordUcodeFlag = True
                    Else
                        ZK.ZK_Num_FixedHZ = InData(0) 'HAT835 不再用了
                        ZK.ZK_Num_CountHZ = InData(1)

                        If ZK.ZK_Num_CountHZ < ZK.ZK_Num_FixedHZ Then
                            ZK.ZK_Num_CountHZ = ZK.ZK_Num_FixedHZ
                        End If

                        If ReadWriteData(ModAddr, 3, 20004, CType(ZK.ZK_Num_CountHZ, UInt16), 0, -1, 100) = False Then WorkNum = 0 : GoTo Err1
                        ZK.StrWord = ""
                        ZK.StrWordUcode = ""
                        ZK.StrDefaultNum = 0
                        Dim Hex_str1 As String
                        For i = 0 To ZK.ZK_Num_CountHZ - 1
                            ' Adding 65536 forces a five-digit hex string, so Mid keeps exactly
                            ' four digits with leading zeros: &H41 becomes "10041" and then
                            ' "0041". StrWordUcode keeps every code, while StrWord and
                            ' StrDefaultNum skip code 0.
                            Hex_str1 = Mid(Hex(InData(i) + 65536), 2, 4)
                            ZK.StrWordUcode = ZK.StrWordUcode & Hex_str1
                            If ChrW(CType("&h" & Hex_str1, Integer)) = "" Or ChrW(CType("&h" & Hex_str1, Integer)) = ChrW(0) Then '出现空字符串 计算默认字符串的个数
                                Continue For
                            End If
                            ZK.StrWord = ZK.StrWord & ChrW(CType("&h" & Hex_str1, Integer))
                            ZK.StrDefaultNum += 1
                        Next
                        debugPrint(ZK.StrDefaultNum & " " & ZK.StrWord)
                        ' Assigning 0 to the Boolean sets ReadUcode to False.
                        ComCmd.ReadUcode = 0
                    End If

                Case 14
                    ' Nothing runs unless a big or small request is set. Both may run in one pass,
                    ' but a failed big read leaves before the small one.
                    If ComCmd.ReadMoreEventLog_Big = 0 And ComCmd.ReadMoreEventLog_Small = 0 Then GoTo Err1
                    If ComCmd.ReadMoreEventLog_Big Then
                        If ReadMoreEventlog_Big() = True Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = 0
                            ProgressBarShow(-1)
                            MsgboxShow(Common_835.Info(ParaSet_835.info_Text.读历史记录成功))

                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = 0
                            MsgboxShow(Common_835.Info(ParaSet_835.info_Text.读历史记录失败))
                            GoTo Err1
                        End If
                    End If
                    If ComCmd.ReadMoreEventLog_Small Then
                        If ReadMoreEventlog_Small(MoreEventRecord_SmallAddr) = True Then
                            ' Entry 14 of BigConfig_2000 is re-read here, as in step 7, before
                            ' ReadMoreOverEvent_Small is raised.
                            If ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(14).Address, 1, 0, -1, 100) Then
                                BigConfig_2000.ConfigList(14).ModValue = InData(0)
                            End If
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = 0
                            MsgboxShow(Common_835.Info(ParaSet_835.info_Text.读历史记录成功))
                            RaiseEvent ReadMoreOverEvent_Small()
                        Else
                            ' On failure, WorkNum 0 sends the next pass through the Case 1 reset.
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = 0
                            MsgboxShow(Common_835.Info(ParaSet_835.info_Text.读历史记录失败))
                        End If
                    End If
                Case 15
                    If ComCmd.ClrMoreEventLog = True Then
                        ' Any OperatePower from 1 to 5 may clear. ClrMoreEventLog is reset below
                        ' in every outcome, so the request never repeats. Frm_DataAnalysis is
                        ' notified only on success.
                        If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then


                            If ClearMoreEvent() = False Then

                                MsgboxShow(Common_835.Info(ParaSet_835.info_Text.清除历史记录失败))
                            Else

                                MsgboxShow(Common_835.Info(ParaSet_835.info_Text.清除历史记录成功))

                                If TypeOf (fr) Is Frm_DataAnalysis Then
                                    Dim f As Frm_DataAnalysis = CType(fr, Frm_DataAnalysis)
                                    f.ClearLog_Handler()
                                End If
                            End If
                        End If

                        ComCmd.ClrMoreEventLog = False
                    End If

                Case Else
                    ' WorkNum 16 after step 15, or any other value out of range, makes this pass
                    ' do no work. The next pass starts again at step 2, since Case 1 runs only
                    ' after a reset to 0.
                    WorkNum = 1
            End Select

            Exit Sub
' Every failed or skipped step jumps here to leave without further work; WorkNum keeps whatever
' the step set.
Err1:
            Exit Sub

        Catch ex As Exception
            ' Exceptions are only logged. WorkNum keeps its advanced value, so the next pass moves
            ' on to the following step.
            debugPrint(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Forwards to ProgressBarShow; the module passes -1 whenever an operation ends or fails.
    ''' </summary>
    Public Sub SetProgressBarValue(value As Integer)
        ProgressBarShow(value)
    End Sub

    Public Event Ev_Set_fr_From As De_Set_fr_From
    Public Event Ev_ChangeTreeview As De_ChangeTreeview
    ''' <summary>
    ''' Reads blocks 2000 through 4500 in order, then the PLC data, and stops at the first failure.
    ''' With WriteConfigNow True, the exit button is shown and progress only goes up to 49 instead
    ''' of 99. Step 3 passes 0, which means False.
    ''' </summary>
    Public Function ReadModConfig(Optional WriteConfigNow As Boolean = False) As Boolean

        Dim _ret As Boolean = False
        ProgressBarShow(2)
        If WriteConfigNow = True Then ExitButtonShow(1)


        If BigConfig_2000.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(2) Else ProgressBarShow(4)
        Else
            ' Each block failure hides the progress bar and the exit button and returns False
            ' (_ret 0).
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If
        If BigConfig_2200.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(5) Else ProgressBarShow(8)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If
        If BigConfig_2400.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(5) Else ProgressBarShow(10)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If
        If BigConfig_2600.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(7) Else ProgressBarShow(13)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If

        If BigConfig_2800.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(8) Else ProgressBarShow(16)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If
        If BigConfig_3000.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(10) Else ProgressBarShow(20)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If

        If BigConfig_3200.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(13) Else ProgressBarShow(27)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If

        If BigConfig_3400.ReadConfig() = True Then

            If WriteConfigNow = True Then ProgressBarShow(16) Else ProgressBarShow(32)


            ' Right after block 3400 is read, IndataValue of entries 5 to 9 is set from ModValue,
            ' so those five start equal to the values just read.
            BigConfig_3400.ConfigList(6).IndataValue = BigConfig_3400.ConfigList(6).ModValue  '自动控制/组合启动起步延时
            BigConfig_3400.ConfigList(9).IndataValue = BigConfig_3400.ConfigList(9).ModValue  '自动控制/组合自动开机
            BigConfig_3400.ConfigList(5).IndataValue = BigConfig_3400.ConfigList(5).ModValue  '自动开机
            BigConfig_3400.ConfigList(8).IndataValue = BigConfig_3400.ConfigList(8).ModValue  '自动控制组合功能
            BigConfig_3400.ConfigList(7).IndataValue = BigConfig_3400.ConfigList(7).ModValue  '自动控制起步内置

        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If

        If BigConfig_3600.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(17) Else ProgressBarShow(34)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If
        If BigConfig_4000.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(34) Else ProgressBarShow(68)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If
        If BigConfig_4100.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(38) Else ProgressBarShow(75)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If
        If BigConfig_4200.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(42) Else ProgressBarShow(80)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If

        If BigConfig_4300.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(44) Else ProgressBarShow(85)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If
        If BigConfig_4400.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(46) Else ProgressBarShow(90)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If
        If BigConfig_4500.ReadConfig() = True Then
            If WriteConfigNow = True Then ProgressBarShow(49) Else ProgressBarShow(99)
        Else
            ProgressBarShow(-1) : ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If
        If ReadPLCData() = True Then

        Else
            ' A PLC read failure hides only the exit button and leaves the progress bar as it was.
            ExitButtonShow(0) : _ret = 0 : GoTo ExitWork
        End If

        ' 1 converts to True for the Boolean result.
        _ret = 1
ExitWork:
        Return _ret
    End Function
    ''' <summary>
    ''' Refreshes ModValue for a subset of blocks only: 2000, 3000, 3200 and 3400 to 4500. Blocks
    ''' 2200 to 2800 and 3600 are skipped. The first zero result returns False, and the blocks after
    ''' it are not read.
    ''' </summary>
    Public Function ReadMonitorConfig() As Boolean

        '其他的参数不再检查
        If BigConfig_2000.ReadModValue() = 0 Then Return 0
        If BigConfig_3000.ReadModValue() = 0 Then Return 0
        If BigConfig_3200.ReadModValue() = 0 Then Return 0


        If BigConfig_3400.ReadModValue() = 0 Then Return 0
        If BigConfig_4000.ReadModValue() = 0 Then Return 0
        If BigConfig_4100.ReadModValue() = 0 Then Return 0
        If BigConfig_4200.ReadModValue() = 0 Then Return 0
        If BigConfig_4300.ReadModValue() = 0 Then Return 0
        If BigConfig_4400.ReadModValue() = 0 Then Return 0
        If BigConfig_4500.ReadModValue() = 0 Then Return 0
        Return 1

    End Function


    ''' <summary>
    ''' Works in two passes. The first runs ReadModValue on all fifteen blocks in ReadModConfig
    ''' order, with progress up to 49. The second writes each block and then the PLC data. Any
    ''' failure returns False at once, and blocks written before it stay written.
    ''' </summary>
    Public Function WriteConfig() As Boolean
        If BigConfig_2000.ReadModValue() Then ProgressBarShow(2) Else Return 0
        If BigConfig_2200.ReadModValue() Then ProgressBarShow(4) Else Return 0
        If BigConfig_2400.ReadModValue() Then ProgressBarShow(5) Else Return 0
        If BigConfig_2600.ReadModValue() Then ProgressBarShow(7) Else Return 0
        If BigConfig_2800.ReadModValue() Then ProgressBarShow(8) Else Return 0
        If BigConfig_3000.ReadModValue() Then ProgressBarShow(10) Else Return 0
        If BigConfig_3200.ReadModValue() Then ProgressBarShow(13) Else Return 0

        If BigConfig_3400.ReadModValue() Then ProgressBarShow(16) Else Return 0
        If BigConfig_3600.ReadModValue() Then ProgressBarShow(17) Else Return 0

        If BigConfig_4000.ReadModValue() Then ProgressBarShow(24) Else Return 0
        If BigConfig_4100.ReadModValue() Then ProgressBarShow(28) Else Return 0
        If BigConfig_4200.ReadModValue() Then ProgressBarShow(34) Else Return 0
        If BigConfig_4300.ReadModValue() Then ProgressBarShow(38) Else Return 0
        If BigConfig_4400.ReadModValue() Then ProgressBarShow(44) Else Return 0
        If BigConfig_4500.ReadModValue() Then ProgressBarShow(49) Else Return 0

        ' The first argument of each call equals the previous first plus second argument (49+2=51,
        ' 51+2=53, ... 82+4=86). The pairs therefore cover a continuous range from 49 to 86,
        ' starting where the first pass ended. Keep this chaining when adding or removing a block.
        If BigConfig_2000.WriteConfig(49, 2) = 0 Then Return 0
        If BigConfig_2200.WriteConfig(51, 2) = 0 Then Return 0
        If BigConfig_2400.WriteConfig(53, 1) = 0 Then Return 0
        If BigConfig_2600.WriteConfig(54, 2) = 0 Then Return 0
        If BigConfig_2800.WriteConfig(56, 1) = 0 Then Return 0
        If BigConfig_3000.WriteConfig(57, 2) = 0 Then Return 0
        If BigConfig_3200.WriteConfig(59, 3) = 0 Then Return 0
        If BigConfig_3400.WriteConfig(62, 3) = 0 Then Return 0
        If BigConfig_3600.WriteConfig(65, 1) = 0 Then Return 0
        If BigConfig_4000.WriteConfig(66, 2) = 0 Then Return 0
        If BigConfig_4100.WriteConfig(68, 2) = 0 Then Return 0
        If BigConfig_4200.WriteConfig(70, 4) = 0 Then Return 0
        If BigConfig_4300.WriteConfig(74, 4) = 0 Then Return 0
        If BigConfig_4400.WriteConfig(78, 4) = 0 Then Return 0
        If BigConfig_4500.WriteConfig(82, 4) = 0 Then Return 0

        If WritePLCData() = 0 Then Return 0

        Return 1

    End Function
End Module
