Imports System.Threading

''' <summary>
''' HAT828 工作循环：每次调用执行一步（WorkNum 先加一再按步号执行）
''' 1 清命令 2 状态/实时量 3 读配置 4 写配置 5 读校准 6 写校准 7 读事件 8 清事件
''' 9 遥控 10 擦除字库 11 写字库 12 写语言字符 13 读Ucode 14 读黑匣子 15 清黑匣子
''' </summary>
Public Module WorkMain_828
    Public Event ReadMoreOverEvent_Small()
    ''' <summary>
    ''' 监控时每 interval+1 次轮询重读一次监控用配置
    ''' </summary>
    Public interval As UInt16 = 20
    ''' <summary>
    ''' Each call runs only one step. A step whose command flag is clear leaves the Select at once,
    ''' so a single request is handled when the counter next reaches its step number. Callers pass
    ''' work in by setting ComCmd flags and then waiting for later calls.
    ''' </summary>
    Public Sub Main_BigCycle()
        Dim j As Integer
        Dim change As Boolean = False
        Try
            ' The counter is incremented before anything else. After a failing step sets WorkNum
            ' to 0, the next call runs step 1, which drops the queued commands. After step 15 the
            ' counter becomes 16, and Case Else resets it.
            Common.WorkNum = Common.WorkNum + 1

            ' 有待写入的校准数据时直接转到第 6 步
            If Common.ComCmd.WriteJZData > 0 Then Common.WorkNum = 6
            ' 串口参数在两步之间切换，不打断一次通讯
            If Common.COM.BaudRate <> Common._BaudRate Then
                Common.COM.BaudRate = Common._BaudRate
            End If
            If Common.COM.Parity <> Common._Parity Then
                Common.COM.Parity = Common._Parity
            End If
            Select Case Common.WorkNum
                Case 1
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
                    If Common.Com_Err = False Then Common.Com_Refresh = True

                Case 2
                    ' The new address is written with function code 6 to the register after
                    ' Addr_Config_3400, using device address 0, the Modbus broadcast address. This
                    ' reaches the controller whatever its current address is. On success WorkNum
                    ' becomes 0, so the next call runs step 1. On failure WriteModaddr stays set
                    ' and the write is tried again at the next step 2.
                    If WriteModaddr > 0 Then
                        ' For power levels outside 1, 3, 4 and 5, WriteModaddr is neither written
                        ' nor cleared. The poll below still runs.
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
                    ' The poll uses function code 3. The reply is left in InData, and it is only
                    ' valid until the next ReadWriteData call, so it is copied out at once.
                    If ReadWriteData(ModAddr, 3, Addr_JianKong, JianKong_Count, 0, -1, 100) = False Then WorkNum = 0 : Exit Select
                    Array.Copy(InData, RealTimeByteData, JianKong_Count)

                    If BitByteN(RealTimeByteData(0), 2) Then 公共故障报警 = True Else 公共故障报警 = False
                    If BitByteN(RealTimeByteData(0), 1) Then 公共警告报警 = True Else 公共警告报警 = False

                    ' ComCmd.times counts polls. With interval = 20 it runs 0, 1, … 20, 0, and the
                    ' monitor configuration is read when it is 0. The return value of
                    ' ReadMonitorConfig is not checked.
                    If ComCmd.RMonitorConfig Then
                        If ReadWriteData(ModAddr, 3, Addr_Monitor, Monitor_Count, 0, -1, 100) = False Then WorkNum = 0 : Exit Select
                        Array.Copy(InData, RealTimeData, Monitor_Count) '将读到的数据存入缓冲区
                        If ComCmd.OnCommunicationSet Then BigConfig_Communication_3405.ReadModValue()
                        If (ComCmd.times <= 0) Then ReadMonitorConfig() '当定时为0时，读取配置
                        ComCmd.times = IIf(ComCmd.times = interval, 0, ComCmd.times + 1)
                    End If
                Case 3
                    ' WorkNum is set to 12 rather than 13 because the next call increments it
                    ' first. RConfig stays set, so this step runs again on a later cycle, once
                    ' step 13 has filled ZK.StrWord.
                    If Not ComCmd.RConfig Then  '如果不是在读取配置时，停止
                        Exit Select
                    End If
                    If (ZK.StrWord = "") Then
                        ComCmd.ReadUcode = True '读Ucode
                        WorkNum = 12 '读Ucode
                        Exit Select
                    End If
                    ' RConfig is cleared before the read. A failed read is therefore not retried
                    ' automatically, and WorkNum = 0 leads to step 1.
                    ComCmd.RConfig = False
                    If ReadModConfig(False) Then
                        Config_string_Conversion_B()
                        ' change is decided here, but Ev_ChangeTreeview is raised only after the
                        ' form refresh, so handlers see the refreshed values.
                        If ContrConfigName <> ContrMonitorName Then change = True
                        SetLabelText(LableModeName, ContrConfigName)
                        ProgressBarShow(100)
                        Thread.Sleep(450)
                        ReadValueFlag = True
                        FromRefresh()
                        ProgressBarShow(-1)
                        If change Then
                            RaiseEvent Ev_ChangeTreeview() '发出Ev_ChangeTreeview事件
                        End If
                        MsgboxShow(Common_828.Info(ParaSet_828.info_Text.读取配置完成))
                    Else
                        WorkNum = 0
                    End If

                Case 4
                    If Not ComCmd.WConfig Then  '如果不是在写入配置时，停止
                        Exit Select
                    End If
                    If (ZK.StrWord = "") Then
                        ComCmd.ReadUcode = True '读Ucode
                        WorkNum = 12 '读Ucode
                        Exit Select
                    End If
                    ' Level 3 may not write the configuration here, although step 2 and step 6
                    ' accept it. Without permission WConfig is cleared below with no message.
                    If (OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5) Then
                        ZK.WriteNewChinese = False
                        Config_string_Conversion_A()
                        ' 描述中有控制器字库没有的字时，先擦除并重写字库，本步在之后的循环中重试
                        If ZK.WriteNewChinese Then
                            ComCmd.WriteClearFlash = True
                            Exit Select
                        End If
                        ' When the write fails, WConfig stays set until step 1 clears it on the
                        ' next call.
                        If Not WriteConfig() Then
                            MsgboxShow(Common_828.Info(ParaSet_828.info_Text.写入数据失败))
                            WorkNum = 0
                            Exit Select
                        End If
                        ProgressBarShow(-1)
                        MsgboxShow(Common_828.Info(ParaSet_828.info_Text.模块配置写入完成))
                    End If
                    ProgressBarShow(-1)
                    ComCmd.WConfig = False

                ' ReadJZData is never cleared here. While it stays set, every pass through step 5
                ' reads the Adjust_Count words again and sets JZCSFlag.
                Case 5
                    If ComCmd.ReadJZData = False Then Exit Select
                    If (ReadWriteData(ModAddr, 3, Addr_Adjust_9000, Adjust_Count, 0, -1, 100) = False) Then
                        WorkNum = 0
                        Exit Select
                    End If
                    For j = 0 To Adjust_Count - 1
                        JZCSData(j) = InData(j)
                    Next
                    JZCSFlag = True
                Case 6
                    If ComCmd.WriteJZData = False Then Exit Select
                    If (OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5) Then
                        ' Each entry goes to its own register, one function code 6 request at a
                        ' time. The base address is the low 16 bits of WriteJZData. For example,
                        ' WriteJZData = 36864 with j = 2 writes register 36866.
                        For j = 0 To UBound(JZDataBuf)
                            ' 65535 表示该项不写（JZFFFFEnable 时照写）
                            If (JZDataBuf(j) = 65535 And JZFFFFEnable = False) Then

                            Else
                                ' A failure stops the loop. Entries already written stay written.
                                ' JZFFFFEnable is not reset on this path, because Exit Select
                                ' skips the line below the loop.
                                If ReadWriteData(ModAddr, 6, (ComCmd.WriteJZData And 65535) + j, JZDataBuf(j), 0, -1, 100) = False Then
                                    WorkNum = 0
                                    ComCmd.WriteJZData = 0
                                    Exit Select
                                End If
                            End If
                        Next
                        JZFFFFEnable = False
                    Else
                        MsgboxShow(Common_828.Info(ParaSet_828.info_Text.密码错误或无权操作))
                    End If
                    ComCmd.WriteJZData = 0
                Case 7
                    If ComCmd.ReadEventLog = False Then Exit Select
                    ' ReadEventLog is cleared on both outcomes, so a failed read is not repeated.
                    ' Only the success path passes the result to fr, and only when fr is a
                    ' Frm_Event.
                    If ReadEventlogF() Then
                        ComCmd.ReadEventLog = False
                        ProgressBarShow(-1)
                        MsgboxShow(Common_828.Info(ParaSet_828.info_Text.读历史记录成功))
                        If (TypeOf fr Is Frm_Event) Then
                            Dim frGPS As Frm_Event = fr
                            frGPS.UI_ReadLog()
                        End If
                    Else
                        ComCmd.ReadEventLog = False
                        ProgressBarShow(-1)
                        MsgboxShow(Common_828.Info(ParaSet_828.info_Text.读历史记录失败))
                    End If

                Case 8
                    If ComCmd.ClrEventLog = False Then Exit Select
                    ' Power levels 1 to 5 may clear the log. ClrEventLog is cleared in every case,
                    ' so each request gets at most one attempt.
                    If (OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5) Then
                        If (ClearEvent() = False) Then
                            MsgboxShow(Common_828.Info(ParaSet_828.info_Text.清除历史记录失败))
                        Else
                            MsgboxShow(Common_828.Info(ParaSet_828.info_Text.清除历史记录成功))
                            If (TypeOf fr Is Frm_Event) Then
                                Dim frGPS As Frm_Event = fr
                                frGPS.ClearDatagridView()
                            End If
                        End If
                    End If
                    ComCmd.ClrEventLog = False

                Case 9
                    ' Example: RemoteControl = 3 with flag 1 writes &HFF00 to coil Addr_Fun_05 +
                    ' 2. With flag 0 the value 0 goes to the same coil. On failure RemoteControl
                    ' is left set, but step 1 clears it on the next call.
                    If ComCmd.RemoteControl = 0 Then Exit Select
                    ' RemoteControl 为从 1 起的命令号：标志 0 发功能码05 值0，-1 写寄存器（功能码06），其他发功能码05 值FF00
                    If RemoteContorlFlag = 0 Then
                        If Not ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, 0, 0, -1, 100) Then WorkNum = 0 : Exit Select
                    ElseIf RemoteContorlFlag = -1 Then
                        ' In this case there is no Addr_Fun_05 offset, so RemoteControl is the
                        ' register address plus one.
                        If Not ReadWriteData(ModAddr, 6, ComCmd.RemoteControl - 1, RemoteContorlValue, 0, -1, 100) Then WorkNum = 0 : Exit Select
                    Else
                        If Not ReadWriteData(ModAddr, 5, Addr_Fun_05 + ComCmd.RemoteControl - 1, &HFF00, 0, -1, 100) Then WorkNum = 0 : Exit Select
                    End If
                    ' The flag returns to 1 after each command. A command whose flag is not set
                    ' again defaults to sending &HFF00.
                    RemoteContorlFlag = 1 '单次遥控命令控制完成
                    ComCmd.RemoteControl = 0 '遥控标志被清除
                Case 10
                    ' Setting WriteChars lets step 11, which runs on the next call, write the
                    ' characters straight after the erase. Step 4 keeps WConfig set, so it retries
                    ' the configuration write on the following cycle.
                    If Not ComCmd.WriteClearFlash Then Exit Select
                    ClrFlashZK()
                    ComCmd.WriteClearFlash = False
                    ComCmd.WriteChars = True
                Case 11
                    If Not ComCmd.WriteChars Then Exit Select
                    ' The results of WriteFlashZK and WriteUcode are not checked. All of their
                    ' flags are cleared whatever happens.
                    WriteFlashZK(ComCmd.ReWriteChars)
                    WriteUcode()
                    ComCmd.WriteChars = 0
                    ComCmd.ReWriteChars = False
                    ZK.WriteZiKuFlag = False
                Case 12
                    ' Language strings wait until both the erase and the character write have
                    ' finished.
                    If ComCmd.WriteClearFlash Then Exit Select
                    If ComCmd.WriteChars Then Exit Select
                    If Not ComCmd.WriteLangString Then Exit Select
                    WriteFlashString()
                    ComCmd.WriteLangString = False
                    SetProgressBarValue(-1)
                Case 13
                    If Not ComCmd.ReadUcode Then Exit Select
                    ComCmd.ReadUcode = False
                    ' The 4 words at 20000 hold the fixed count in word 0 and the total in word 1.
                    ' Example: 300 and 320 give 20 custom entries and a read of 320 registers from
                    ' 20004. Words 300 and 280 raise the total to 300 with 0 custom entries.
                    If ReadWriteData(ModAddr, 3, 20000, 4, 0, -1, 100) = False Then
                        WorkNum = 0
                        Exit Select
                    End If
                    ' 第一个字大于 1000 时不是字数
                    If InData(0) > 1000 Then
                        ZK.WStrWordUcodeFlag = True
                        Exit Select
                    End If
                    ZK.ZK_Num_FixedHZ = InData(0)
                    Dim CountHZ As Integer = InData(1)
                    If CountHZ < ZK.ZK_Num_FixedHZ Then CountHZ = ZK.ZK_Num_FixedHZ
                    ZK.ZK_Num_CustomHZ = CountHZ - ZK.ZK_Num_FixedHZ
                    ' With a total of 0 there is no second read and the loop is empty. ZK.StrWord
                    ' then stays empty, so steps 3 and 4 request this read again on every cycle.
                    If CountHZ > 0 Then
                        If ReadWriteData(ModAddr, 3, 20004, CUShort(CountHZ), 0, -1, 100) = False Then
                            WorkNum = 0
                            Exit Select
                        End If
                    End If
                    Dim tmpStr As String
                    ZK.StrWord = ""
                    ZK.StrWordUcode = ""
                    ZK.StrDefaultNum = 0
                    For j = 0 To CountHZ - 1
                        ' Adding 65536 forces five hex digits, and Mid keeps the last four, which
                        ' pads to four digits. Example: 65 becomes 65601 = &H10041, giving "10041"
                        ' and then "0041". Zero entries still add "0000" to StrWordUcode but are
                        ' not counted in StrDefaultNum.
                        tmpStr = Mid(Hex(InData(j) + 65536), 2, 4)
                        ZK.StrWordUcode = ZK.StrWordUcode + tmpStr
                        If InData(j) <> 0 Then
                            ZK.StrWord = ZK.StrWord + ChrW(InData(j))
                            ZK.StrDefaultNum = ZK.StrDefaultNum + 1
                        End If
                    Next j
                Case 14
                    ' Both reads can run in the same step. If the Big read fails, Exit Select
                    ' skips the Small read, and step 1 does not clear ReadMoreEventLog_Small, so
                    ' it stays pending for a later step 14.
                    If (Not ComCmd.ReadMoreEventLog_Big) And (Not ComCmd.ReadMoreEventLog_Small) Then Exit Select
                    If ComCmd.ReadMoreEventLog_Big Then
                        If ReadMoreEventlog_Big() Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            MsgboxShow(Common_828.Info(ParaSet_828.info_Text.读历史记录成功))
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Big = False
                            MsgboxShow(Common_828.Info(ParaSet_828.info_Text.读历史记录失败))
                            Exit Select
                        End If
                    End If
                    If ComCmd.ReadMoreEventLog_Small Then
                        If (ReadMoreEventlog_Small(MoreEventRecord_SmallAddr)) Then
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            RaiseEvent ReadMoreOverEvent_Small()
                        Else
                            WorkNum = 0
                            SetProgressBarValue(-1)
                            ComCmd.ReadMoreEventLog_Small = False
                            MsgboxShow(Common_828.Info(ParaSet_828.info_Text.读历史记录失败))
                        End If
                    End If

                Case 15
                    ' This follows step 8. On success the handler is called only when fr is a
                    ' Frm_DataAnalysis.
                    If Not ComCmd.ClrMoreEventLog Then Exit Select
                    If (OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5) Then
                        If (ClearMoreEvent() = False) Then
                            MsgboxShow(Common_828.Info(ParaSet_828.info_Text.清除历史记录失败))
                        Else
                            MsgboxShow(Common_828.Info(ParaSet_828.info_Text.清除历史记录成功))
                            If (TypeOf fr Is Frm_DataAnalysis) Then
                                Dim frGPS As Frm_DataAnalysis = fr
                                frGPS.ClearLog_Handler()
                            End If
                        End If
                    End If
                    ComCmd.ClrMoreEventLog = False

                ' Case Else does not run step 1. The next call moves on to 2, so a normal cycle
                ' covers steps 2 to 15, and step 1 runs only after WorkNum has been set to 0.
                Case Else
                    WorkNum = 1
            End Select

        Catch ex As Exception
            ' After an exception WorkNum keeps its incremented value. The failed step is not
            ' repeated at once, and any flags it had not cleared stay set.
            debugPrint(ex.ToString, False)
        End Try
    End Sub
    Public Sub SetProgressBarValue(ByVal value As Integer)
        Common.ProgressBarShow(value)
    End Sub

    Public Event Ev_Set_fr_From As De_Set_fr_From

    Public Event Ev_ChangeTreeview As De_ChangeTreeview

    ''' <summary>
    ''' Each entry is the progress value shown after the block with the same index in AllBlocks. The
    ''' array must therefore stay the same length as that list. For example, after BigConfig_2600
    ''' (index 3) the bar shows 30.
    ''' </summary>
    ReadOnly Blocks_Bar() As Integer = {8, 15, 22, 30, 38, 45, 50, 55}

    ''' <summary>
    ''' This order is shared by ReadModConfig, WriteConfig and Blocks_Bar.
    ''' </summary>
    Private Function AllBlocks() As BigConfig()
        Return {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000, BigConfig_3200, BigConfig_3400}
    End Function

    '读取配置
    Public Function ReadModConfig(Optional ByVal WriteConfigNow As Boolean = False) As Boolean
        ' The read stops at the first block that fails. Blocks read before it keep their new
        ' values. WriteConfigNow only controls the exit button, and step 3 passes False.
        ProgressBarShow(5)
        If WriteConfigNow Then ExitButtonShow(True)
        Dim blocks = AllBlocks()
        For k = 0 To blocks.Length - 1
            If blocks(k).ReadConfig() = True Then
                ProgressBarShow(Blocks_Bar(k))
            Else
                ProgressBarShow(-1)
                ExitButtonShow(False)
                Return False
            End If
        Next
        Return True
    End Function

    '读取监控用配置
    Public Function ReadMonitorConfig() As Boolean
        ' These are the three blocks whose values the monitor screen displays. The read stops at
        ' the first failure.
        If BigConfig_2000.ReadModValue() = False Then Return False
        If BigConfig_3000.ReadModValue() = False Then Return False
        If BigConfig_3200.ReadModValue() = False Then Return False
        Return True
    End Function

    ''' <summary>
    ''' 先读回全部参数组的控制器值，再逐组写入有变化的项；读失败时不写任何项
    ''' </summary>
    Public Function WriteConfig() As Boolean
        ' During the read pass the bar shows 5 + k × 5, which gives 5 to 40. During the write pass
        ' each block gets 42 + k × 7 and 7; for example, k = 7 gives 91. A write failure leaves
        ' earlier blocks already written.
        Dim blocks = AllBlocks()
        For k = 0 To blocks.Length - 1
            If blocks(k).ReadModValue() Then
                ProgressBarShow(5 + k * 5)
            Else
                Return False
            End If
        Next
        For k = 0 To blocks.Length - 1
            If blocks(k).WriteConfig(42 + k * 7, 7) = False Then Return False
        Next
        Return True
    End Function

End Module
