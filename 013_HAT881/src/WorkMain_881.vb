' Drives the serial conversation with one module as a step counter: each call to Main_BigCycle
' advances WorkNum and runs one case, so repeated calls walk through polling, config read and
' write, calibration, event logs, remote control and character-library transfer in turn. Requests
' arrive as flags on ComCmd set elsewhere, and a case does nothing unless its flag is set. Most
' failed transfers set WorkNum to 0, so the next call lands on case 1, which resets most request
' flags. ReadModConfig, ReadMonitorConfig and WriteConfig walk the BigConfig blocks in a fixed
' address order and stop at the first failure.
Imports NorleNix.Common
Imports System.IO.Ports
Imports System.Threading
Imports System.Math
Imports NorleNix.SharedFun

Public Module WorkMain_881

    ''' <summary>
    ''' Wrap point of ComCmd.times in case 2: with 20 the counter runs 0 to 20, and
    ''' ReadMonitorConfig runs only at 0, so it runs once every 21 polling passes that have
    ''' RMonitorConfig set.
    ''' </summary>
    Public interval As UInt16 = 20 '参数采集/命令发送时间间隔(单位:20ms)
    ''' <summary>
    ''' Raised from case 14 only after a successful small event-log read, once the success message
    ''' has been shown.
    ''' </summary>
    Public Event ReadMoreOverEvent_Small()
    Public Event Ev_Set_fr_From As De_Set_fr_From
    ''' <summary>
    ''' Raised from case 3 when the freshly read ContrConfigName differs from ContrMonitorName,
    ''' after the progress bar has been hidden.
    ''' </summary>
    Public Event Ev_ChangeTreeview As De_ChangeTreeview
    '*****************************************************************************************************************
    ' 主循环
    '*****************************************************************************************************************
    Public Sub Main_BigCycle()
        ' Any exception is only printed; WorkNum has already been advanced, so the next call moves
        ' on to the following case rather than retrying the one that threw.
        Try
            Dim cout As Integer
            Dim ConfigChanged As Boolean = False
            Dim frmEvent As Frm_Event
            Dim Fr_DataAnalysis As Frm_DataAnalysis
            Dim tempstr As String
            ' Advances the step, and the Select below runs only the case for this value. A pending
            ' calibration write (WriteJZData > 0) overrides the counter to 6, so it is served on
            ' this call whatever step was due.
            WorkNum += 1

            '当检测到ComCmd.WriteJZData被赋值时，切换到调试模式――窗体_Click
            If ComCmd.WriteJZData > 0 Then WorkNum = 6

            '*************************************************************************************************************
            '对通讯端口的波特率、校验位重新赋值
            '*************************************************************************************************************
            If COM.BaudRate <> _BaudRate Then COM.BaudRate = _BaudRate : debugPrint("切换了_BaudRate @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            ' Both port settings are compared on every pass, so a change to _BaudRate or _Parity
            ' takes effect at the start of the next cycle, before that cycle sends any request.
            If COM.Parity <> _Parity Then COM.Parity = _Parity : debugPrint("切换了_Parity @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            '*****************************************************
            '开始委托定义的事件任务

            '*****************************************************
            Select Case WorkNum
                '------------------------------------------------------------------------
                Case 1  '常规数据采集

                    ' Case 1 runs only when the previous value was 0, as after a failed transfer,
                    ' because Case Else sets 1 and the next increment then gives 2. It drops
                    ' pending read, write, flash, calibration, remote and data requests and asks
                    ' case 13 to read the character library again.
                    With ComCmd
                        .RConfig = False
                        .WConfig = False
                        .WriteClearFlash = False
                        .WriteChars = False
                        .ReadUcode = True


                        .WriteJZData = 0
                        .RemoteControl = 0
                        .RData = 0
                        .ReadUcode = True
                    End With
                    ' Hides the progress bar and exit button that an aborted operation may have
                    ' left showing.
                    ProgressBarShow(-1)
                    ExitButtonShow(False)

                    ' Com_Refresh is raised only while no communication error is flagged.
                    If Com_Err = False Then Com_Refresh = True
                    '--------------------------------------------------------------------------
                Case 2  '工作数据采集
                    '副台使用
                    If WriteModaddr > 0 Then
                        ' Rights 1, 3, 4 and 5 may change the address; with other rights
                        ' WriteModaddr is not cleared, so the check repeats on every pass through
                        ' case 2.
                        If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                            TestConnect = True
                            '记录下主台地址，设置副台地址
                            If ReadWriteData(0, 6, Addr_Config_3400 + 1, WriteModaddr, 0, -1, 100) Then WorkNum = 0 : WriteModaddr = 0 : TestConnect = False
                            ' The write above uses slave address 0 (the Modbus broadcast address)
                            ' with function 6 at Addr_Config_3400 + 1; on success WorkNum is reset
                            ' so the next call runs case 1, and WriteModaddr and TestConnect are
                            ' cleared. The pause spaces this write from the status read that
                            ' follows.
                            System.Threading.Thread.Sleep(50)
                        End If
                    End If

                    ' Function 3 reads 42 registers of live status; a failure aborts the pass and
                    ' sends the cycle back to case 1. InData is the shared receive buffer, so it
                    ' is copied out before the next ReadWriteData overwrites it.
                    If ReadWriteData(ModAddr, 3, Addr_JianKong, 42, 0, -1, 100) = False Then WorkNum = 0 : Exit Sub
                    InData.CopyTo(RealTimeByteData, 0)


                    ' Bits 2 and 1 of the first status word, tested through BitByteN, drive the
                    ' common fault and common warning flags; both are rewritten on every poll, so
                    ' they drop as soon as the module drops them.
                    If BitByteN(RealTimeByteData(0), 2) Then
                        公共故障报警 = True
                    Else
                        公共故障报警 = False
                    End If
                    If BitByteN(RealTimeByteData(0), 1) Then
                        公共警告报警 = True
                    Else
                        公共警告报警 = False
                    End If

                    ' The larger monitor block and the config values are read only while
                    ' RMonitorConfig is set.
                    If ComCmd.RMonitorConfig Then

                        ' 180 registers from Addr_Monitor are copied into RealTimeData.
                        If ReadWriteData(ModAddr, 3, Addr_Monitor, 180, 0, -1, 100) = False Then WorkNum = 0 : Exit Sub
                        InData.CopyTo(RealTimeData, 0)
                        ' While communication parameters are being changed, block 3400 is
                        ' refreshed on every pass so its values stay current.
                        If ComCmd.OnCommunicationSet Then  '串口修改通讯参数
                            BigConfig_3400.ReadModValue()
                        End If
                        ' Throttle: times counts passes; with interval 20, times 0 triggers
                        ' ReadMonitorConfig, 1 to 20 skip it, and at 20 the IIf wraps back to 0,
                        ' giving one full read every 21 passes. The result of ReadMonitorConfig is
                        ' not checked here.
                        If ComCmd.times <= 0 Then
                            ReadMonitorConfig()
                        End If
                        ComCmd.times = IIf(ComCmd.times = interval, 0, ComCmd.times + 1)

                        ' Blocks 2000, 2800, 4500 and 4800 are refreshed on every monitoring pass;
                        ' the first failure resets the cycle and skips the rest.
                        If BigConfig_2000.ReadModValue = False Then WorkNum = 0 : Exit Sub
                        If BigConfig_2800.ReadModValue = False Then WorkNum = 0 : Exit Sub
                        If BigConfig_4500.ReadModValue = False Then WorkNum = 0 : Exit Sub
                        If BigConfig_4800.ReadModValue = False Then WorkNum = 0 : Exit Sub
                    End If
                    '------------------------------------------------------------------------
                Case 3  '参数读取
                    ' A read request waits for the character library: with ZK.StrWord empty it
                    ' asks for a library read and sets 12, so the next call's increment runs case
                    ' 13. RConfig stays set, so case 3 is tried again when the round comes back to
                    ' it.
                    If ComCmd.RConfig Then
                        If ZK.StrWord = "" Then
                            debugPrint("##############################还没读取字库呢,开始读取", False)
                            ComCmd.ReadUcode = True
                            WorkNum = 12 : Exit Sub
                        End If
                        ' The flag is cleared before the read, so a failed ReadModConfig is not
                        ' retried; it only resets the cycle.
                        ComCmd.RConfig = False
                        If ReadModConfig() Then
                            Config_string_Conversion_B()
                            ' ConfigChanged is kept until after the progress bar is cleared, and
                            ' only then is the tree event raised.
                            If ContrConfigName <> ContrMonitorName Then
                                ConfigChanged = True
                            End If
                            SetLabelText(LableModeName, ContrConfigName)
                            ProgressBarShow(100)
                            ' Keeps the full progress bar visible briefly before ReadValueFlag and
                            ' FromRefresh update the form.
                            System.Threading.Thread.Sleep(450)
                            ReadValueFlag = True
                            FromRefresh()

                            ProgressBarShow(-1)
                            If ConfigChanged Then
                                RaiseEvent Ev_ChangeTreeview()
                            End If
                            tempstr = Info(ParaSet_881.info_Text.读取配置完成)
                            MsgboxShow(tempstr)
                        Else
                            WorkNum = 0
                        End If
                    End If

                    '------------------------------------------------------------------------
                Case 4  '参数写入
                    ' Same library check as case 3: writing waits until case 13 has filled
                    ' ZK.StrWord, and WConfig stays set for the later attempt.
                    If ComCmd.WConfig Then
                        If ZK.StrWord = "" Then
                            debugPrint("##############################还没读取字库呢,开始读取", False)
                            ComCmd.ReadUcode = True
                            WorkNum = 12 : Exit Sub
                        End If
                        ' Write rights are 1, 2, 4 and 5; any other right skips the write without
                        ' a message, and WConfig is cleared below.
                        If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5 Then
                            'Mutex,ON时暂停写汉字抄屏库
                            ZK.WriteNewChinese = False
                            Config_string_Conversion_A()
                            '若有新文字要写，则先写缓冲区文字到FLASH，待写文字转换完后再写其它内容
                            If ZK.WriteNewChinese Then
                                ' WConfig is left set, so after case 10 clears the flash area and
                                ' case 11 writes the new characters, case 4 runs again on a later
                                ' round and repeats the conversion before writing.
                                ComCmd.WriteClearFlash = True
                                Exit Sub
                            Else
                                ' WriteConfig reads back every block before writing any; a failure
                                ' shows the failure message and resets the cycle, and case 1 then
                                ' clears WConfig, so it is not retried.
                                If WriteConfig() = False Then
                                    ProgressBarShow(-1)
                                    tempstr = Info(ParaSet_881.info_Text.写入数据失败)
                                    MsgboxShow(tempstr)
                                    WorkNum = 0
                                    Exit Sub
                                End If
                                ' The picture is written only after the configuration write
                                ' succeeded; WritePicture is cleared first, so a failed picture
                                ' write is not retried.
                                If ComCmd.WritePicture Then
                                    ComCmd.WritePicture = False
                                    If WritePicture() = False Then
                                        ProgressBarShow(-1)
                                        tempstr = Info(ParaSet_881.info_Text.写入数据失败)
                                        MsgboxShow(tempstr)
                                        WorkNum = 0
                                        Exit Sub
                                    End If
                                End If
                                ProgressBarShow(-1)
                                tempstr = Info(ParaSet_881.info_Text.模块配置写入完成)
                                MsgboxShow(tempstr)
                            End If
                        End If
                        ' Reached both after a finished write and when rights are lacking; each
                        ' clears the request.
                        ProgressBarShow(-1)
                        ComCmd.WConfig = False

                    End If
                    '------------------------------------------------------------------------
                Case 5  '读校准参数
                    ' ReadJZData is not cleared here, so the calibration registers are read again
                    ' on every round until the flag is cleared elsewhere.
                    If ComCmd.ReadJZData Then
                        ' 36 registers from Addr_Adjust_9000 are copied into JZCSData, and
                        ' JZCSFlag marks that new values are ready.
                        If ReadWriteData(ModAddr, 3, Addr_Adjust_9000, 36, 0, -1, 100) = False Then WorkNum = 0 : Exit Sub
                        For cout = 0 To 35
                            JZCSData(cout) = InData(cout)
                        Next
                        JZCSFlag = True
                    End If
                    '------------------------------------------------------------------------
                Case 6  '写校准数据
                    ' A non-zero WriteJZData is both the request and the start register: its low
                    ' 16 bits are the first address, and JZDataBuf element n goes to that address
                    ' plus n.
                    If ComCmd.WriteJZData Then

                        If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                            For cout = 0 To UBound(JZDataBuf)
                                ' Elements holding &HFFFF are skipped unless JZFFFFEnable is set.
                                ' Example: start &H9010 with buffer {5, &HFFFF, 7} writes 5 to
                                ' &H9010 and 7 to &H9012, leaving &H9011 untouched.
                                If JZDataBuf(cout) = &HFFFF And JZFFFFEnable = False Then
                                Else
                                    If ReadWriteData(ModAddr, 6, (ComCmd.WriteJZData And &HFFFF) + cout, JZDataBuf(cout), 0, -1, 100) = False Then
                                        ' A failed register write abandons the rest of the buffer;
                                        ' registers written before it keep their new values.
                                        WorkNum = 0 : ComCmd.WriteJZData = 0 : Exit Sub
                                    End If
                                End If

                            Next
                            ' The &HFFFF override lasts for one full write only.
                            JZFFFFEnable = False
                        Else
                            tempstr = Info(ParaSet_881.info_Text.密码错误或无权操作)
                            MsgboxShow(tempstr)
                        End If

                        ' Cleared after success or a rights refusal, as the failure path above
                        ' also does, so a calibration write is never retried by the cycle itself.
                        ComCmd.WriteJZData = 0
                    End If
                    '------------------------------------------------------------------------
                Case 7  '读历史记录
                    If ComCmd.ReadEventLog Then
                        ' ReadEventLog is cleared on both outcomes, so each request gets one
                        ' attempt.
                        If ReadEventlogF() Then
                            ComCmd.ReadEventLog = False
                            ' Reloads the single register of BigConfig_2000 entry 8 after the log
                            ' read; if that read fails, the old ModValue stays and no error is
                            ' shown.
                            If ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(8).Address, 1, 0, -1, 100) Then BigConfig_2000.ConfigList(8).ModValue = InData(0)
                            ProgressBarShow(-1)
                            tempstr = Info(ParaSet_881.info_Text.读历史记录成功)
                            MsgboxShow(tempstr)
                            ' Only when fr holds a Frm_Event is its log view refreshed; otherwise
                            ' the result is not passed to any form here.
                            If TypeOf fr Is Frm_Event Then
                                frmEvent = fr : frmEvent.UI_ReadLog()
                            End If
                        Else
                            ComCmd.ReadEventLog = False
                            ProgressBarShow(-1)
                            tempstr = Info(ParaSet_881.info_Text.读历史记录失败)
                            MsgboxShow(tempstr)
                        End If
                    End If
                    '------------------------------------------------------------------------
                Case 8  '清历史记录
                    If ComCmd.ClrEventLog Then
                        ' Outside rights 1 to 5, the request is dropped and nothing is shown.
                        If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                            If ClearEvent() = False Then
                                tempstr = Info(ParaSet_881.info_Text.清除历史记录失败)
                                MsgboxShow(tempstr)
                                ComCmd.ClrEventLog = False
                            Else
                                tempstr = Info(ParaSet_881.info_Text.清除历史记录成功)
                                MsgboxShow(tempstr)
                                ComCmd.ClrEventLog = False

                                ' The grid is cleared only after ClearEvent reports success.
                                If TypeOf fr Is Frm_Event Then
                                    frmEvent = fr : frmEvent.ClearDatagridView()
                                End If
                            End If
                        Else
                            ComCmd.ClrEventLog = False
                        End If

                    End If
                    '------------------------------------------------------------------------
                Case 9  '遥控命令
                    ' RemoteControl holds a 1-based command number, and RemoteContorlFlag picks
                    ' the write: 0 turns the coil at Addr_Fun_05 + number - 1 off with function 5,
                    ' -1 writes RemoteContorlValue to register number - 1 with function 6, and any
                    ' other value turns the coil on with &HFF00. Example: number 3 with flag 1
                    ' sets coil Addr_Fun_05 + 2.
                    If ComCmd.RemoteControl Then
                        If RemoteContorlFlag = 0 Then
                            If ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, &H0, 0, -1, 100) = False Then WorkNum = 0 : Exit Sub
                        ElseIf RemoteContorlFlag = -1 Then
                            If ReadWriteData(ModAddr, 6, ComCmd.RemoteControl - 1, RemoteContorlValue, 0, -1, 100) = False Then WorkNum = 0 : Exit Sub
                        Else
                            If ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, &HFF00, 0, -1, 100) = False Then
                                WorkNum = 0 : Exit Sub
                            End If
                        End If
                        ' After a successful command the flag returns to 1, so the next command
                        ' turns a coil on unless the flag is set again first; a failure resets the
                        ' cycle and case 1 clears RemoteControl.
                        RemoteContorlFlag = 1 : ComCmd.RemoteControl = 0
                    End If
                    '------------------------------------------------------------------------
                Case 10 '清空Flash汉字区
                    ' Cases 10 and 11 form a chain: clearing the flash area hands over to writing
                    ' characters by setting WriteChars, which case 11 picks up on the next call.
                    If ComCmd.WriteClearFlash = False Then Exit Sub
                    ClrFlashZK()
                    ComCmd.WriteClearFlash = False
                    ComCmd.WriteChars = True
                    '------------------------------------------------------------------------
                Case 11 '新汉字抄屏
                    If ComCmd.WriteChars = False Then Exit Sub
                    ' New characters are written to flash and then the code table, after which
                    ' both the request and ZK.WriteZiKuFlag are dropped.
                    WriteFlashZK() : WriteUcode()
                    ComCmd.WriteChars = False : ZK.WriteZiKuFlag = False


                    '-----------------------------------------------------
                    '-----------------------------------------------------
                Case 12 '综合窗体，NeedWriteFlag=0 Or 3时写内容，对300周期抄屏
                    ' Language strings wait while a flash clear or character write is still
                    ' pending, so they are written only after cases 10 and 11 have finished.
                    If ComCmd.WriteClearFlash Then Exit Sub
                    If ComCmd.WriteChars Then Exit Sub

                    '-----------------------------------------------------

                    If ComCmd.WriteLangString = False Then Exit Sub
                    WriteFlashString() : ComCmd.WriteLangString = False

                    SetProgressBarValue(-1)


                    '-----------------------------------------------------
                Case 13  '读模块汉字库
                    ' The request flag is cleared before the transfer, so a failed library read
                    ' waits for a new request; case 1 sets one whenever a failure resets the
                    ' cycle.
                    If ComCmd.ReadUcode = False Then Exit Sub
                    ComCmd.ReadUcode = False
                    ' Four header registers are read from &H4E20; if the first is above &H3E8
                    ' (1000), WStrWordUcodeFlag is set and the library is not read. Otherwise the
                    ' first two words are stored as ZK_Num_FixedHZ and ZK_Num_CountHZ.
                    If ReadWriteData(ModAddr, 3, &H4E20, 4, 0, -1, 100) = False Then WorkNum = 0 : Exit Sub
                    If InData(0) > &H3E8 Then
                        ZK.WStrWordUcodeFlag = True
                    Else
                        ZK.ZK_Num_FixedHZ = InData(0)
                        ZK.ZK_Num_CountHZ = InData(1)


                        ' The total is never allowed below the fixed count, so at least
                        ' ZK_Num_FixedHZ code registers are read from &H4E24.
                        If ZK.ZK_Num_CountHZ < ZK.ZK_Num_FixedHZ Then
                            ZK.ZK_Num_CountHZ = ZK.ZK_Num_FixedHZ
                        End If
                        If ReadWriteData(ModAddr, 3, &H4E24, ZK.ZK_Num_CountHZ, 0, -1, 100) = False Then WorkNum = 0 : Exit Sub
                        ' Library strings are rebuilt from scratch on each read; with a count of 0
                        ' the loop does nothing and StrWord stays empty, so cases 3 and 4 keep
                        ' redirecting here.
                        ZK.StrWord = "" : ZK.StrWordUcode = "" : ZK.StrDefaultNum = 0
                        For cout = 0 To ZK.ZK_Num_CountHZ - 1
                            ' Adding &H10000 makes Hex return five digits, and Mid drops the
                            ' leading 1, leaving a zero-padded four-digit code: &H12 becomes
                            ' "10012" and then "0012".
                            tempstr = Mid(Hex(InData(cout) + &H10000), 2, 4)
                            ZK.StrWordUcode &= tempstr

                            ' Every code is kept in StrWordUcode, but codes that convert to an
                            ' empty or null character are left out of StrWord, and StrDefaultNum
                            ' counts only the characters kept.
                            If ChrW("&h" & tempstr) = "" Or ChrW("&h" & tempstr) = vbNullChar Then '有的结束符为vbNullchar，有的为” “
                            Else
                                ZK.StrWord &= ChrW("&h" & tempstr)
                                ZK.StrDefaultNum += 1
                            End If
                        Next

                        debugPrint(ZK.StrDefaultNum & " " & ZK.StrWord, False)
                        ComCmd.ReadUcode = False
                    End If

                    '------------------------------------------------------------------------
                Case 14 '读历史记录(Big)
                    ' Big and small log reads share this step; with neither flag set it does
                    ' nothing.
                    If ComCmd.ReadMoreEventLog_Big = False And ComCmd.ReadMoreEventLog_Small = False Then Exit Sub

                    If ComCmd.ReadMoreEventLog_Big Then
                        If ReadMoreEventlog_Big() Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            ProgressBarShow(-1)
                            tempstr = Info(ParaSet_881.info_Text.读历史记录成功)
                            MsgboxShow(tempstr)

                        Else
                            ' A failed big read exits before the small read, and case 1 does not
                            ' clear ReadMoreEventLog_Small, so a pending small read survives and
                            ' runs the next time the cycle reaches case 14.
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            tempstr = Info(ParaSet_881.info_Text.读历史记录失败)
                            MsgboxShow(tempstr)
                            Exit Sub
                        End If
                    End If

                    If ComCmd.ReadMoreEventLog_Small Then
                        ' MoreEventRecord_SmallAddr is passed as the read's argument; on success
                        ' entry 8 of block 2000 is reloaded as in case 7, and
                        ' ReadMoreOverEvent_Small is raised after the success message.
                        If ReadMoreEventlog_Small(MoreEventRecord_SmallAddr) Then

                            If ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(8).Address, 1, 0, -1, 100) Then BigConfig_2000.ConfigList(8).ModValue = InData(0)
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            tempstr = Info(ParaSet_881.info_Text.读历史记录成功)
                            MsgboxShow(tempstr)
                            RaiseEvent ReadMoreOverEvent_Small()
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            tempstr = Info(ParaSet_881.info_Text.读历史记录失败)
                            MsgboxShow(tempstr)
                        End If
                    End If
                    '------------------------------------------------------------------------
                Case 15 '清历史记录(Big)
                    ' ClrMoreEventLog is cleared on every outcome, including lacking rights, so
                    ' each request gets one attempt.
                    If ComCmd.ClrMoreEventLog Then
                        If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                            If ClearMoreEvent() = False Then
                                tempstr = Info(ParaSet_881.info_Text.清除历史记录失败)
                                MsgboxShow(tempstr)
                            Else

                                tempstr = Info(ParaSet_881.info_Text.清除历史记录成功)
                                MsgboxShow(tempstr)
                                ' Only a Frm_DataAnalysis in fr is told to clear its log view, and
                                ' only after the module confirms the clear.
                                If TypeOf fr Is Frm_DataAnalysis Then
                                    Fr_DataAnalysis = fr : Fr_DataAnalysis.ClearLog_Handler()
                                End If
                            End If
                        End If
                        ComCmd.ClrMoreEventLog = False
                    End If
                ' Any value outside 1 to 15 restarts the round: WorkNum becomes 1 here and the
                ' next call's increment runs case 2, so case 1 is skipped on a normal wrap-around.
                Case Else
                    WorkNum = 1
            End Select


        Catch ex As Exception
            debugPrint(ex.ToString, False)

        End Try
    End Sub
    ''' <summary>
    ''' Passes the value straight to ProgressBarShow; -1 is the value passed whenever an operation
    ''' ends.
    ''' </summary>
    Public Sub SetProgressBarValue(ByVal value As Integer)
        ProgressBarShow(value)
    End Sub


    '*************************************************************************************************************
#Region "从COMMON调用"
    '*************************************************************************************************************

    '*************************************************************************************************************
    ' 读取模块配置
    '*************************************************************************************************************
    Function ReadModConfig(Optional ByVal WriteConfigNow As Boolean = False) As Boolean
        ' Reads the twelve blocks in fixed address order from 2000 to 5000, stopping at the first
        ' failure. Each success moves the progress bar; with WriteConfigNow the values are roughly
        ' halved (32 becomes 16, 99 becomes 49), matching the 49 where WriteConfig's write calls
        ' start.
        Dim readmodconfig_ = False
        ProgressBarShow(2)
        ' The exit button is shown only when WriteConfigNow is set; every failure branch hides it
        ' and the progress bar before returning.
        If WriteConfigNow Then ExitButtonShow(True)

        If BigConfig_2000.ReadConfig Then
            If WriteConfigNow = False Then
                ProgressBarShow(4)
            Else
                ProgressBarShow(2)
            End If
        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            ' Exit Function returns the function's own default of False; readmodconfig_ is only
            ' returned at the end.
            Exit Function
        End If

        If BigConfig_2200.ReadConfig Then
            If WriteConfigNow = False Then
                ProgressBarShow(8)
            Else
                ProgressBarShow(5)
            End If
        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            Exit Function
        End If
        If BigConfig_2400.ReadConfig Then
            If WriteConfigNow = False Then
                ProgressBarShow(10)
            Else
                ProgressBarShow(5)
            End If
        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            Exit Function
        End If
        If BigConfig_2600.ReadConfig Then
            If WriteConfigNow = False Then
                ProgressBarShow(13)
            Else
                ProgressBarShow(7)
            End If
        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            Exit Function
        End If


        If BigConfig_2800.ReadConfig Then
            If WriteConfigNow = False Then
                ProgressBarShow(16)
            Else
                ProgressBarShow(8)
            End If
        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            Exit Function
        End If
        If BigConfig_3000.ReadConfig Then
            If WriteConfigNow = False Then
                ProgressBarShow(20)
            Else
                ProgressBarShow(10)
            End If
        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            Exit Function
        End If
        If BigConfig_3200.ReadConfig Then

            If WriteConfigNow = False Then
                ProgressBarShow(27)
            Else
                ProgressBarShow(13)
            End If
        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            Exit Function
        End If

        If BigConfig_3400.ReadConfig Then
            If WriteConfigNow = False Then
                ProgressBarShow(32)
            Else
                ProgressBarShow(16)
            End If

            ' After block 3400 is read, entries 5 to 10, 12 and 13 copy their ModValue into
            ' IndataValue; entry 11 is not copied. WriteConfig makes the same eight copies.
            BigConfig_3400.ConfigList(6).IndataValue = BigConfig_3400.ConfigList(6).ModValue
            BigConfig_3400.ConfigList(9).IndataValue = BigConfig_3400.ConfigList(9).ModValue
            BigConfig_3400.ConfigList(5).IndataValue = BigConfig_3400.ConfigList(5).ModValue
            BigConfig_3400.ConfigList(8).IndataValue = BigConfig_3400.ConfigList(8).ModValue
            BigConfig_3400.ConfigList(7).IndataValue = BigConfig_3400.ConfigList(7).ModValue
            BigConfig_3400.ConfigList(10).IndataValue = BigConfig_3400.ConfigList(10).ModValue
            BigConfig_3400.ConfigList(12).IndataValue = BigConfig_3400.ConfigList(12).ModValue

            BigConfig_3400.ConfigList(13).IndataValue = BigConfig_3400.ConfigList(13).ModValue


        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            Exit Function
        End If


        If BigConfig_4000.ReadConfig Then
            If WriteConfigNow = False Then
                ' Progress jumps from 32 to 68 across block 4000, and blocks 4800 and 5000 both
                ' report 99 (49 with WriteConfigNow), so this function never shows 100; case 3
                ' sets that after the conversion.
                ProgressBarShow(68)
            Else
                ProgressBarShow(34)
            End If
        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            Exit Function
        End If
        If BigConfig_4500.ReadConfig Then
            If WriteConfigNow = False Then
                ProgressBarShow(83)
            Else
                ProgressBarShow(41)
            End If
        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            Exit Function
        End If
        If BigConfig_4800.ReadConfig Then
            If WriteConfigNow = False Then
                ProgressBarShow(99)
            Else
                ProgressBarShow(49)
            End If
        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            Exit Function
        End If


        If BigConfig_5000.ReadConfig Then
            If WriteConfigNow = False Then
                ProgressBarShow(99)
            Else
                ProgressBarShow(49)
            End If
        Else
            '她失败了
            ProgressBarShow(-1)
            ExitButtonShow(False)
            readmodconfig_ = False
            Exit Function
        End If
        readmodconfig_ = True

        Return readmodconfig_
    End Function

    '*************************************************************************************************************
    ' 读取模块数据
    '*************************************************************************************************************
    Function ReadMonitorConfig() As Boolean
        ' Refreshes only blocks 2000, 2800, 3000, 3200 and 3400, in that order, stopping at the
        ' first failure; case 2 calls it once per throttle period.
        If BigConfig_2000.ReadModValue = False Then Return (False)
        If BigConfig_2800.ReadModValue = False Then Return (False)

        If BigConfig_3000.ReadModValue = False Then Return (False)
        If BigConfig_3200.ReadModValue = False Then Return (False)
        If BigConfig_3400.ReadModValue = False Then Return (False)

        Return (True)
    End Function

    '*************************************************************************************************************
    '写入模块配置
    '*************************************************************************************************************
    Function WriteConfig() As Boolean
        ' Every block is first read back with ReadModValue, and all twelve must succeed before any
        ' write, so a read failure leaves the module unwritten. The progress bar climbs to 49
        ' during this phase.
        If BigConfig_2000.ReadModValue Then
            ProgressBarShow(2)
        Else
            Return (False)
        End If

        If BigConfig_2200.ReadModValue Then
            ProgressBarShow(4)
        Else
            Return (False)
        End If

        If BigConfig_2400.ReadModValue Then
            ProgressBarShow(5)
        Else
            Return (False)
        End If

        If BigConfig_2600.ReadModValue Then
            ProgressBarShow(7)
        Else
            Return (False)
        End If


        If BigConfig_2800.ReadModValue Then
            ProgressBarShow(8)
        Else
            Return (False)
        End If
        If BigConfig_3000.ReadModValue Then
            ProgressBarShow(10)
        Else
            Return (False)
        End If
        If BigConfig_3200.ReadModValue Then
            ProgressBarShow(13)
        Else
            Return (False)
        End If
        If BigConfig_3400.ReadModValue Then


            ' Same eight IndataValue copies as in ReadModConfig, made before the writes begin.
            BigConfig_3400.ConfigList(5).IndataValue = BigConfig_3400.ConfigList(5).ModValue
            BigConfig_3400.ConfigList(6).IndataValue = BigConfig_3400.ConfigList(6).ModValue
            BigConfig_3400.ConfigList(7).IndataValue = BigConfig_3400.ConfigList(7).ModValue
            BigConfig_3400.ConfigList(12).IndataValue = BigConfig_3400.ConfigList(12).ModValue '辅助功能
            BigConfig_3400.ConfigList(8).IndataValue = BigConfig_3400.ConfigList(8).ModValue
            BigConfig_3400.ConfigList(9).IndataValue = BigConfig_3400.ConfigList(9).ModValue
            BigConfig_3400.ConfigList(10).IndataValue = BigConfig_3400.ConfigList(10).ModValue '辅助功能


            BigConfig_3400.ConfigList(13).IndataValue = BigConfig_3400.ConfigList(13).ModValue 'SCI
            ProgressBarShow(16)
        Else
            Return (False)
        End If

        If BigConfig_4000.ReadModValue Then
            ProgressBarShow(34)
        Else
            Return (False)
        End If
        If BigConfig_4500.ReadModValue Then
            ProgressBarShow(41)
        Else
            Return (False)
        End If
        If BigConfig_4800.ReadModValue Then
            ProgressBarShow(49)
        Else
            Return (False)
        End If
        If BigConfig_5000.ReadModValue Then
            ProgressBarShow(49)
        Else
            Return (False)
        End If


        '----------------------------------------------------------------------------------


        If BigConfig_2000.WriteConfig(49, 2) = False Then Return (False)
        ' Writes follow the same block order as the reads, from block 2000 just above onward. In
        ' most calls the first number is the previous call's first number plus its second (49+2
        ' gives 51, 51+2 gives 53). A failed write stops the rest, and blocks written before it
        ' keep their new values.
        If BigConfig_2200.WriteConfig(51, 2) = False Then Return (False)
        If BigConfig_2400.WriteConfig(53, 1) = False Then Return (False)
        If BigConfig_2600.WriteConfig(54, 2) = False Then Return (False)
        If BigConfig_2800.WriteConfig(56, 1) = False Then Return (False)

        If BigConfig_3000.WriteConfig(57, 2) = False Then Return (False)
        If BigConfig_3200.WriteConfig(59, 3) = False Then Return (False)
        If BigConfig_3400.WriteConfig(62, 3) = False Then Return (False)
        If BigConfig_4000.WriteConfig(66, 17) = False Then Return (False)
        If BigConfig_4500.WriteConfig(83, 7) = False Then Return (False)
        If BigConfig_4800.WriteConfig(90, 8) = False Then Return (False)
        ' Block 5000 is given the same 90 and 8 as block 4800.
        If BigConfig_5000.WriteConfig(90, 8) = False Then Return (False)

        ' True only when all twelve reads and all twelve writes succeeded.
        Return (True)
    End Function
#End Region

End Module
