' Runs a serial polling and command loop that the caller drives by calling Main_BigCycle
' repeatedly, one step per call. WorkNum picks the step: each call adds one, and Case Else sets it
' back to 1, so a normal cycle visits steps 2 through 15. Step 2 polls status on every cycle. The
' other steps act only while their ComCmd request flag is set, and most of them clear the flag
' when done. Any failed transfer sets WorkNum to 0, so the next call runs step 1, which drops
' pending requests. Each transfer leaves its reply in InData. The config helpers read or write
' every block in a fixed order and report progress as they go.
Imports NorleNix.Common
Imports NorleNix.SharedFun
Imports HAT860S01.Define_860S01

Public Module WorkMain_860S01
    ''' <summary>
    ''' Period of the slow monitoring read in step 2: ComCmd.times counts from 0 up to this value
    ''' and then wraps, so ReadMonitorConfig runs once every interval + 1 status polls (21 with the
    ''' default 20).
    ''' </summary>
    Public interval As UShort = 20
    ''' <summary>
    ''' 主工作循环
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Main_BigCycle()
        ' Any exception is logged in the Catch below, and WorkNum keeps its already incremented
        ' value, so the next call moves on to the following step instead of repeating the one that
        ' threw.
        Try
            WorkNum += 1
            ' A pending calibration write jumps straight to step 6 in this same call, ahead of the
            ' normal order; afterwards the cycle continues from 7.
            If ComCmd.WriteJZData > 0 Then
                WorkNum = 6
            End If
            '*****************串口属性*********************
            If COM.BaudRate <> _BaudRate Then
                COM.BaudRate = _BaudRate
                debugPrint("切换了_BaudRate @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            End If
            If COM.Parity <> _Parity Then
                COM.Parity = CType(_Parity, IO.Ports.Parity)
                debugPrint("切换了_Parity @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
            End If
            '****************命令队列********************
            Select Case WorkNum
                ' Reached only after WorkNum has been set to 0, because Case Else sets 1 and the
                ' next call increments it to 2. It cancels the config, flash, calibration and
                ' remote requests and queues a glyph-code read; the event-log requests are not
                ' cleared here.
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
                    ExitButtonShow(False)
                    If Not Com_Err Then Com_Refresh = True
                Case 2
                    '模块地址修改
                    If WriteModaddr > 0 Then
                        ' Address change is allowed only for power levels 1, 3, 4 and 5. On
                        ' success WorkNum is reset, so the next pass runs step 1, but the status
                        ' read below still runs in this pass with the old ModAddr. On failure
                        ' WriteModaddr stays set and the write is retried on the next cycle.
                        If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                            TestConnect = True
                            If ReadWriteData(0, 6, Addr_Config_3400 + 1, WriteModaddr, 0, -1, 100) Then
                                WorkNum = 0
                                WriteModaddr = 0
                                TestConnect = False
                            End If
                            Threading.Thread.Sleep(50)
                        Else

                        End If
                    End If
                    ' Reads 20 registers of basic status; a failure aborts the pass and forces the
                    ' reset step.
                    If Not ReadWriteData(ModAddr, 3, Addr_JianKong, 20, 0, -1, 100) Then WorkNum = 0 : Exit Sub
                    InData.CopyTo(RealTimeByteData, 0)
                    '基本状态
                    '公共故障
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
                    If ComCmd.RMonitorConfig Then
                        '实时数据
                        If Not ReadWriteData(ModAddr, 3, Addr_Monitor, 149, 0, -1, 100) Then WorkNum = 0 : Exit Sub
                        InData.CopyTo(RealTimeData, 0)
                        '下载配置
                        If ComCmd.OnCommunicationSet Then
                            BigConfig_Communication_3405.ReadModValue()
                        End If

                        ' Trace with interval 20: times 0 triggers a read and becomes 1; after
                        ' counting up to 20 it becomes 0 again, so the next poll reads. The result
                        ' of ReadMonitorConfig is not checked here.
                        If ComCmd.times <= 0 Then
                            ReadMonitorConfig()
                        End If
                        ComCmd.times = IIf(ComCmd.times = interval, 0, ComCmd.times + 1)
                    End If
                Case 3
                    '读参数
                    If Not ComCmd.RConfig Then Exit Sub
                    If ZK.StrWord = "" Then
                        debugPrint("##############################还没读取字库呢,开始读取", False)
                        ComCmd.ReadUcode = True
                        WorkNum = 12
                        Exit Sub
                    End If
                    '***********************
                    ComCmd.RConfig = False
                    Dim ContrConfigIndex As Boolean
                    If ReadModConfig(False) Then
                        Config_string_Conversion_B()
                        ' The tree-view event is raised only when the configured name differs from
                        ' the monitored name.
                        If Not (ContrConfigName = ContrMonitorName) Then
                            ContrConfigIndex = True
                        End If
                        SetLabelText(LableModeName, ContrConfigName)
                        ProgressBarShow(100)
                        Threading.Thread.Sleep(450)
                        ReadValueFlag = True
                        FromRefresh()
                        ProgressBarShow(-1)
                        '去更新TreeView
                        If ContrConfigIndex Then RaiseEvent Ev_ChangeTreeview()
                        Dim ms As String = Info(ParaSet_860S01.info_Text.读取配置完成)
                        MsgboxShow(ms)
                    Else
                        WorkNum = 0
                    End If
                Case 4
                    '写数据
                    If Not ComCmd.WConfig Then Exit Sub
                    If ZK.StrWord = "" Then
                        debugPrint("##############################还没读取字库呢,开始读取", False)
                        ComCmd.ReadUcode = True
                        WorkNum = 12
                        Exit Sub
                    End If
                    '***********************
                    If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5 Then
                        ' If the string conversion reports new characters, the write is postponed.
                        ' WConfig stays set and flash clearing is queued, so steps 10 and 11
                        ' rewrite the glyph flash in this cycle, and step 4 retries the write on
                        ' the next cycle.
                        ZK.WriteNewChinese = False
                        Config_string_Conversion_A()
                        If ZK.WriteNewChinese Then
                            ComCmd.WriteClearFlash = True
                            Exit Sub
                        End If
                        ' A failed write exits without clearing WConfig, but WorkNum 0 leads to
                        ' step 1, which clears it.
                        If Not WriteConfig() Then
                            ProgressBarShow(-1)
                            Dim ms As String = Info(ParaSet_860S01.info_Text.写入数据失败)
                            MsgboxShow(ms)
                            WorkNum = 0
                            Exit Sub
                        End If
                        If ComCmd.WritePicture Then
                            ComCmd.WritePicture = False
                            If Not WritePicture() Then
                                ProgressBarShow(-1)
                                Dim ms As String = Info(ParaSet_860S01.info_Text.写入数据失败)
                                MsgboxShow(ms)
                                WorkNum = 0
                                Exit Sub
                            End If
                        End If
                        ProgressBarShow(-1)
                        Dim ms2 As String = Info(ParaSet_860S01.info_Text.模块配置写入完成)
                        MsgboxShow(ms2)
                    End If
                    ProgressBarShow(-1)
                    ComCmd.WConfig = False
                Case 5
                    ' ReadJZData is not cleared here, so the 32 calibration registers are re-read
                    ' on every cycle until the requester clears the flag.
                    If Not ComCmd.ReadJZData Then Exit Sub
                    If Not ReadWriteData(ModAddr, 3, Addr_Adjust_9000, 32, 0, -1, 100) Then WorkNum = 0 : Exit Sub
                    For i As Integer = 0 To 31
                        JZCSData(i) = InData(i)
                    Next
                    JZCSFlag = True
                Case 6
                    '写校准参数单值
                    If ComCmd.WriteJZData = 0 Then Exit Sub
                    ' The writes go to consecutive registers: the low 16 bits of WriteJZData give
                    ' the base address and the array index is added to it. For example, base 100
                    ' with a three-element JZDataBuf writes 100, 101 and 102. Elements equal to
                    ' 65535 are skipped unless JZFFFFEnable is set, and that flag is cleared only
                    ' after a complete pass through the buffer.
                    If (OperatePower = 1) Or (OperatePower = 3) Or (OperatePower = 4) Or _
                        (OperatePower = 5) Then
                        For iMod As Integer = 0 To UBound(JZDataBuf)
                            If (JZDataBuf(iMod) = 65535) And Not JZFFFFEnable Then Continue For
                            If Not ReadWriteData(ModAddr, 6, CType((ComCmd.WriteJZData And 65535), Integer) +
                             CType(iMod, Integer), JZDataBuf(iMod), 0, -1, 100) Then
                                ' Both WorkNum and the request are reset on failure; JZFFFFEnable
                                ' keeps its value.
                                WorkNum = 0
                                ComCmd.WriteJZData = 0
                                Exit Sub
                            End If
                        Next
                        JZFFFFEnable = False
                    Else
                        ' Without permission a message is shown, and the request is still cleared
                        ' below so the step does not repeat.
                        Dim ms As String = Info(ParaSet_860S01.info_Text.密码错误或无权操作)
                        MsgboxShow(ms)
                    End If
                    ComCmd.WriteJZData = 0
                Case 7
                    '读历史记录
                    If Not ComCmd.ReadEventLog Then Exit Sub
                    ' Both outcomes clear the request, and a failed log read does not reset the
                    ' loop. On success, entry 8 of block 2000 is refreshed with a one-register
                    ' read, and if that read fails the entry keeps its old value.
                    If ReadEventlogF() Then
                        ComCmd.ReadEventLog = False
                        If ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(8).Address, 1, 0, -1, 100) Then
                            BigConfig_2000.ConfigList(8).ModValue = InData(0)
                        End If
                        ProgressBarShow(-1)
                        Dim ms As String = Info(ParaSet_860S01.info_Text.读历史记录成功)
                        MsgboxShow(ms)
                        If TypeOf fr Is Frm_Event Then
                            CType(fr, Frm_Event).UI_ReadLog()
                        End If
                    Else
                        ComCmd.ReadEventLog = False
                        ProgressBarShow(-1)
                        Dim ms As String = Info(ParaSet_860S01.info_Text.读历史记录失败)
                        MsgboxShow(ms)
                    End If
                Case 8
                    '清事件记录
                    If Not ComCmd.ClrEventLog Then Exit Sub
                    ' Every branch, including insufficient power, ends with ClrEventLog cleared,
                    ' so a clear request runs at most once.
                    If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or _
                    OperatePower = 4 Or OperatePower = 5 Then
                        If Not ClearEvent() Then
                            ComCmd.ClrEventLog = False
                            Dim ms As String = Info(ParaSet_860S01.info_Text.清除历史记录失败)
                            MsgboxShow(ms)
                        Else
                            ComCmd.ClrEventLog = False
                            Dim ms As String = Info(ParaSet_860S01.info_Text.清除历史记录成功)
                            MsgboxShow(ms)
                            If TypeOf fr Is Frm_Event Then
                                CType(fr, Frm_Event).ClearDatagridView()
                            End If
                        End If
                    End If
                    ComCmd.ClrEventLog = False
                Case 9
                    '远程操作
                    If ComCmd.RemoteControl = 0 Then Exit Sub

                    ' RemoteControl is a 1-based command index, so command 3 targets Addr_Fun_05 +
                    ' 2. A flag of 0 sends function 5 with value 0. A flag of -1 sends function 6
                    ' with RemoteContorlValue to register index - 1, with no Addr_Fun_05 offset.
                    ' Any other flag sends function 5 with 65280.
                    If RemoteContorlFlag = 0 Then
                        If Not ReadWriteData(ModAddr, 5, CType(Addr_Fun_05 + ComCmd.RemoteControl - 1, Integer), 0, 0, -1, 100) Then
                            WorkNum = 0 : Exit Sub
                        End If
                    ElseIf RemoteContorlFlag = -1 Then
                        If Not ReadWriteData(ModAddr, 6, CType(ComCmd.RemoteControl - 1, Integer), RemoteContorlValue, 0, -1, 100) Then
                            WorkNum = 0 : Exit Sub
                        End If
                    Else
                        If Not ReadWriteData(ModAddr, 5, CType(Addr_Fun_05 + ComCmd.RemoteControl - 1, Integer),
                                             65280, 0, -1, 100) Then WorkNum = 0 : Exit Sub
                    End If

                    ' After any successful send the flag becomes 1, so a later command uses the
                    ' 65280 branch unless the requester sets the flag again first.
                    RemoteContorlFlag = 1
                    ComCmd.RemoteControl = 0
                Case 10
                    '清Flash字库
                    If Not ComCmd.WriteClearFlash Then Exit Sub
                    ClrFlashZK()
                    ComCmd.WriteClearFlash = False
                    ComCmd.WriteChars = True
                Case 11
                    '写Flash字库
                    If Not ComCmd.WriteChars Then Exit Sub
                    WriteFlashZK()
                    WriteUcode()
                    ComCmd.WriteChars = False
                    ZK.WriteZiKuFlag = False
                Case 12
                    '写语言字库
                    If ComCmd.WriteClearFlash Then Exit Sub
                    If ComCmd.WriteChars Then Exit Sub
                    If Not ComCmd.WriteLangString Then Exit Sub
                    WriteFlashString()
                    ComCmd.WriteLangString = False
                    SetProgressBarValue(-1)
                Case 13
                    '读Ucode
                    If Not ComCmd.ReadUcode Then Exit Sub
                    ' The request is cleared before reading, so a failed read is not repeated
                    ' unless step 1 or another request sets it again.
                    ComCmd.ReadUcode = False
                    If Not ReadWriteData(ModAddr, 3, 20000, 4, 0, -1, 100) Then WorkNum = 0 : Exit Sub
                    ' A fixed-character count above 1000 is treated as invalid. It sets
                    ' ZK.WStrWordUcodeFlag and leaves the glyph tables as they were.
                    If InData(0) > 1000 Then ZK.WStrWordUcodeFlag = True : Exit Sub
                    ZK.ZK_Num_FixedHZ = InData(0)
                    ZK.ZK_Num_CountHZ = InData(1)
                    ' The total count is raised to at least the fixed count. Both reads come from
                    ' InData, so the second read at 20004 fetches the number of code registers
                    ' given by the first.
                    If ZK.ZK_Num_CountHZ < ZK.ZK_Num_FixedHZ Then ZK.ZK_Num_CountHZ = ZK.ZK_Num_FixedHZ
                    If Not ReadWriteData(ModAddr, 3, 20004, CType(ZK.ZK_Num_CountHZ, UInt16), 0, -1, 100) Then WorkNum = 0 : Exit Sub
                    Dim Codestr As String = ""
                    ZK.StrWord = ""
                    ZK.StrWordUcode = ""
                    ZK.StrDefaultNum = 0
                    For i As Integer = 0 To ZK.ZK_Num_CountHZ - 1
                        ' Adding 65536 forces five hex digits, and Mid drops the leading 1. For
                        ' example, 0x4E2D becomes 14E2D and then 4E2D, so every code is
                        ' zero-padded to four digits for values below 65536.
                        Codestr = Mid(Hex(InData(i) + 65536), 2, 4)
                        ZK.StrWordUcode &= Codestr
                        ' Every code is kept in StrWordUcode, but zero codes are left out of
                        ' StrWord and StrDefaultNum. If all codes are zero, StrWord stays empty,
                        ' and steps 3 and 4 will request this read again.
                        If ChrW(CType("&h" & Codestr, Integer)) = "" Or ChrW(CType("&h" & Codestr, Integer)) = ChrW(0) Then
                            Continue For
                        Else
                            ZK.StrWord &= ChrW(CType("&h" & Codestr, Integer))
                            ZK.StrDefaultNum += 1
                        End If
                    Next
                    debugPrint(ZK.StrDefaultNum & " " & ZK.StrWord, False)
                    ComCmd.ReadUcode = False
                Case 14
                    '读历史记录 多条
                    If Not ComCmd.ReadMoreEventLog_Big And Not ComCmd.ReadMoreEventLog_Small Then Exit Sub
                    If ComCmd.ReadMoreEventLog_Big Then
                        If ReadMoreEventlog_Big() Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            ProgressBarShow(-1)
                            Dim ms As String = Info(ParaSet_860S01.info_Text.读历史记录成功)
                            MsgboxShow(ms)
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            Dim ms As String = Info(ParaSet_860S01.info_Text.读历史记录失败)
                            MsgboxShow(ms)
                            Exit Sub
                        End If
                    End If

                    If ComCmd.ReadMoreEventLog_Small Then
                        ' A successful Small read also refreshes entry 8 of block 2000 and raises
                        ' ReadMoreOverEvent_Small for listeners.
                        If ReadMoreEventlog_Small(MoreEventRecord_SmallAddr) Then
                            If ReadWriteData(ModAddr, 3, BigConfig_2000.ConfigList(8).Address, 1, 0, -1, 100) Then
                                BigConfig_2000.ConfigList(8).ModValue = InData(0)
                            End If
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            Dim ms As String = Info(ParaSet_860S01.info_Text.读历史记录成功)
                            MsgboxShow(ms)
                            RaiseEvent ReadMoreOverEvent_Small()

                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            Dim ms As String = Info(ParaSet_860S01.info_Text.读历史记录失败)
                            MsgboxShow(ms)
                            Exit Sub
                        End If
                    End If

                Case 15
                    '清事件记录 多条 
                    If Not ComCmd.ClrMoreEventLog Then Exit Sub
                    ' Power levels 1 to 5 may clear; the request is cleared below whatever the
                    ' outcome or permission.
                    If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or _
                    OperatePower = 4 Or OperatePower = 5 Then
                        If Not ClearMoreEvent() Then
                            Dim ms As String = Info(ParaSet_860S01.info_Text.清除历史记录失败)
                            MsgboxShow(ms)
                        Else
                            Dim ms As String = Info(ParaSet_860S01.info_Text.清除历史记录成功)
                            MsgboxShow(ms)
                            If TypeOf fr Is Frm_DataAnalysis Then
                                CType(fr, Frm_DataAnalysis).ClearLog_Handler()
                            End If
                        End If
                    End If
                    ComCmd.ClrMoreEventLog = False
                Case Else
                    ' Also catches any WorkNum above 15. Setting 1 here means the next call
                    ' increments to 2, so step 1 is skipped on a normal wrap.
                    WorkNum = 1
            End Select
        Catch ex As Exception
            debugPrint(ex.ToString, False)
        End Try

    End Sub

    ''' <summary>
    ''' Thin wrapper over ProgressBarShow; the loop passes -1 when an operation ends or fails.
    ''' </summary>
    Public Sub SetProgressBarValue(ByVal value As Integer)
        ProgressBarShow(value)
    End Sub

#Region "分消息"
    Public Event Ev_Set_fr_From As De_Set_fr_From
    ''' <summary>
    ''' Raised by step 3 after a successful config read, when the configured name differs from the
    ''' monitored name.
    ''' </summary>
    Public Event Ev_ChangeTreeview As De_ChangeTreeview

    Public Event ReadMoreOverEvent_Small()
#End Region

#Region "分函数"

#Region "配置头取配置"
    ''' <summary>
    ''' Reads the blocks in a fixed order from 2000 to 4900 and stops at the first failure. Before
    ''' returning False it passes -1 to ProgressBarShow and hides the exit button. With
    ''' WriteConfigNow the progress values follow a compressed scale, from 2 to 49 instead of 4 to
    ''' 99, and the exit button is shown during the read.
    ''' </summary>
    Public Function ReadModConfig(Optional ByVal WriteConfigNow As Boolean = False) As Boolean
        '读取配置
        ProgressBarShow(2)
        If WriteConfigNow Then ExitButtonShow(True)
        If Not BigConfig_2000.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(2) Else ProgressBarShow(4)
        If Not BigConfig_2200.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(5) Else ProgressBarShow(8)

        If Not BigConfig_2400.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(5) Else ProgressBarShow(10)

        If Not BigConfig_2600.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(7) Else ProgressBarShow(13)

        If Not BigConfig_2800.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(8) Else ProgressBarShow(16)

        If Not BigConfig_3000.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(10) Else ProgressBarShow(20)

        If Not BigConfig_3200.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(13) Else ProgressBarShow(27)

        If Not BigConfig_3400.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(16) Else ProgressBarShow(32)

        ' After block 3400 is read, entries 5 to 10, 12 and 13 get IndataValue set to the value
        ' just read from the module. Entry 11 and the other entries keep their current
        ' IndataValue.
        BigConfig_3400.ConfigList(6).IndataValue = BigConfig_3400.ConfigList(6).ModValue
        BigConfig_3400.ConfigList(9).IndataValue = BigConfig_3400.ConfigList(9).ModValue
        BigConfig_3400.ConfigList(5).IndataValue = BigConfig_3400.ConfigList(5).ModValue
        BigConfig_3400.ConfigList(8).IndataValue = BigConfig_3400.ConfigList(8).ModValue
        BigConfig_3400.ConfigList(7).IndataValue = BigConfig_3400.ConfigList(7).ModValue
        BigConfig_3400.ConfigList(10).IndataValue = BigConfig_3400.ConfigList(10).ModValue
        BigConfig_3400.ConfigList(12).IndataValue = BigConfig_3400.ConfigList(12).ModValue
        BigConfig_3400.ConfigList(13).IndataValue = BigConfig_3400.ConfigList(13).ModValue

        If Not BigConfig_3600.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(17) Else ProgressBarShow(34)

        If Not BigConfig_4000.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(34) Else ProgressBarShow(68)

        If Not BigConfig_4500.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(41) Else ProgressBarShow(83)
        If Not BigConfig_4700.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(49) Else ProgressBarShow(99)

        If Not BigConfig_4900.ReadConfig() Then ProgressBarShow(-1) : ExitButtonShow(False) : Return False
        If WriteConfigNow Then ProgressBarShow(49) Else ProgressBarShow(99)

        Return True
    End Function
#End Region

#Region "读取实时状态"
    ''' <summary>
    ''' Refreshes only blocks 2000, 3000, 3200 and 3400 and stops at the first block that fails; the
    ''' remaining blocks are not refreshed.
    ''' </summary>
    Public Function ReadMonitorConfig() As Boolean
        If Not BigConfig_2000.ReadModValue() Then Return False
        If Not BigConfig_3000.ReadModValue() Then Return False
        If Not BigConfig_3200.ReadModValue() Then Return False
        If Not BigConfig_3400.ReadModValue() Then Return False
        Return True
    End Function
#End Region

#Region "写配置"
    ''' <summary>
    ''' First refreshes the module values of all blocks in order, with progress from 2 to 49, and
    ''' then writes the same blocks in the same order. Any failure returns False at once, so blocks
    ''' written before the failure stay written on the module.
    ''' </summary>
    Public Function WriteConfig() As Boolean
        '读取配置
        If BigConfig_2000.ReadModValue() Then ProgressBarShow(2) Else Return False
        If BigConfig_2200.ReadModValue() Then ProgressBarShow(4) Else Return False
        If BigConfig_2400.ReadModValue() Then ProgressBarShow(5) Else Return False
        If BigConfig_2600.ReadModValue() Then ProgressBarShow(7) Else Return False
        If BigConfig_2800.ReadModValue() Then ProgressBarShow(8) Else Return False
        If BigConfig_3000.ReadModValue() Then ProgressBarShow(10) Else Return False
        If BigConfig_3200.ReadModValue() Then ProgressBarShow(13) Else Return False

        ' Copies the same eight block-3400 entries as ReadModConfig before the write, which keeps
        ' entry 11 untouched here as well.
        If BigConfig_3400.ReadModValue() Then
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

        If BigConfig_3600.ReadModValue() Then ProgressBarShow(17) Else Return False
        If BigConfig_4000.ReadModValue() Then ProgressBarShow(34) Else Return False
        If BigConfig_4500.ReadModValue() Then ProgressBarShow(41) Else Return False
        If BigConfig_4700.ReadModValue() Then ProgressBarShow(49) Else Return False
        If BigConfig_4900.ReadModValue() Then ProgressBarShow(49) Else Return False

        ' Each call's first argument equals the previous call's first plus second argument, for
        ' example 49 + 2 = 51, 66 + 17 = 83 and 83 + 7 = 90. Progress therefore climbs from 49 to
        ' 98 across the writes.
        If Not BigConfig_2000.WriteConfig(49, 2) Then Return False
        If Not BigConfig_2200.WriteConfig(51, 2) Then Return False
        If Not BigConfig_2400.WriteConfig(53, 1) Then Return False
        If Not BigConfig_2600.WriteConfig(54, 2) Then Return False
        If Not BigConfig_2800.WriteConfig(56, 1) Then Return False
        If Not BigConfig_3000.WriteConfig(57, 2) Then Return False
        If Not BigConfig_3200.WriteConfig(59, 3) Then Return False
        If Not BigConfig_3400.WriteConfig(62, 3) Then Return False
        If Not BigConfig_3600.WriteConfig(65, 1) Then Return False
        If Not BigConfig_4000.WriteConfig(66, 17) Then Return False
        If Not BigConfig_4500.WriteConfig(83, 7) Then Return False
        If Not BigConfig_4700.WriteConfig(90, 8) Then Return False
        If Not BigConfig_4900.WriteConfig(90, 8) Then Return False

        Return True
    End Function
#End Region

#End Region
End Module
