
''' <summary>
''' HAT880 工作主函数：与 HAT820 同一工作循环（WorkMain_820，同一参数组 Define_820），
''' 只是本机型没有传感器参数组（3600），读写配置（第 3、4 步）只读写 2000-3400 八个参数组；
''' 实时监控窗口 frmWatch880（HAT881 部分）打开时，第 2 步另读 42 个状态字交给它。
''' </summary>
Public Module WorkMain_880
    '我的委托--设置主窗口的全局变量--发生此事件则设置主窗口的fr
    Public Event Ev_Set_fr_From As De_Set_fr_From
    '我的委托--改变树状图
    Public Event Ev_ChangeTreeview As De_ChangeTreeview

    ''' <summary>
    ''' Picks the step after WorkNum. Steps 3 and 4 run here only when their command flags are set.
    ''' Every other step goes to the shared WorkMain_820 cycle. For example, WorkNum 2 with RConfig
    ''' set gives n = 3 and ReadConfigStep. Any exception is logged and swallowed, so the next call
    ''' starts again from whatever WorkNum holds.
    ''' </summary>
    Public Sub Main_BigCycle()
        Try
            Dim n As Integer = WorkNum + 1
            ' A pending WriteJZData forces n to 6, so steps 3 and 4 are skipped and the shared
            ' cycle handles that cycle.
            If (ComCmd.WriteJZData > 0) Then n = 6
            If n = 3 AndAlso ComCmd.RConfig Then
                ' WorkNum is set before the step runs, so FontReady (12) or a failed read (0) can
                ' overwrite it afterwards.
                WorkNum = 3
                ReadConfigStep()
            ElseIf n = 4 AndAlso ComCmd.WConfig Then
                WorkNum = 4
                WriteConfigStep()
            Else
                ' 监控窗口的定时器在通讯等待中也会刷新，先把参数组交给它
                If TypeOf fr Is frmWatch880 Then Watch880Link.ShowBlocks()
                WorkMain_820.Main_BigCycle()
                ' WatchStep runs only after the shared cycle has finished step 2, the monitor flag
                ' is set and frmWatch880 is the open window.
                If WorkNum = 2 AndAlso ComCmd.RMonitorConfig AndAlso TypeOf fr Is frmWatch880 Then WatchStep()
            End If
        Catch ex As Exception
            debugPrint(ex.ToString(), False)
        End Try
    End Sub

    ''' <summary>没有字库编码时先读字库（第 13 步），与 WorkMain_820 相同</summary>
    Private Function FontReady() As Boolean
        ' Firmware 27 and later keeps its font codes in NewReadWriteFont; older firmware keeps
        ' them in Mod_RWWord.ZK. A non-empty string means the codes were already read.
        If ContrMonitorSofVersionNum >= 27 Then
            If NewReadWriteFont.CommonStr <> "" Then Return True
        Else
            If Mod_RWWord.ZK.StrWord <> "" Then Return True
        End If
        debugPrint("##############################还没读取字库呢,开始读取", False)
        ' WorkNum 12 makes the next cycle pick step 13, the font read. RConfig and WConfig are
        ' still set at this point, so the config step runs again later.
        ComCmd.ReadUcode = True
        WorkNum = 12
        Return False
    End Function

    ''' <summary>第 3 步 读取配置</summary>
    Private Sub ReadConfigStep()
        If Not FontReady() Then Exit Sub
        ' RConfig is cleared before the read, so a failed read is not repeated automatically;
        ' WorkNum 0 restarts the loop instead.
        ComCmd.RConfig = 0
        If (ReadModConfig()) Then
            Dim changeTree As Boolean = False
            Config_string_Conversion_B()
            If ContrConfigName <> ContrMonitorName Then changeTree = True
            SetLabelText(LableModeName, ContrConfigName)
            ProgressBarShow(100)
            ' The bar stays at 100 for 450 ms before it is hidden at -1.
            System.Threading.Thread.Sleep(450)
            ReadValueFlag = True
            FromRefresh()
            RaiseEvent Ev_Set_fr_From()
            ProgressBarShow(-1)
            If (changeTree) Then
                RaiseEvent Ev_ChangeTreeview()
            End If
            MsgboxShow(Common_820.Info(ParaSet_820.info_Text.读取配置完成))
        Else
            WorkNum = 0
        End If
    End Sub

    ''' <summary>第 4 步 写入配置（字库、开机画面的处理与 WorkMain_820 相同）</summary>
    Private Sub WriteConfigStep()
        If Not FontReady() Then Exit Sub
        ' Only power levels 1, 2, 4 and 5 write anything. Any other level skips to the end, where
        ' WConfig is still cleared without a message.
        If (OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5) Then
            ' If the user cancels the font rewrite, or the rewrite fails, the flag stays set and
            ' the whole write is abandoned with WConfig cleared.
            If NewReadWriteFont.NewReWriteZK Then
                Dim ms As MsgBoxResult = MsgBox(Common_820.Info(ParaSet_820.info_Text.字库不正确是否重写字库), MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Common_820.Info(ParaSet_820.info_Text.提示))
                If ms = vbOK Then
                    If NewReadWriteFont.NewZK_Write() Then
                        NewReadWriteFont.NewReWriteZK = False
                    Else
                        NewReadWriteFont.NewReWriteZK = True
                        MsgBox(Common_820.Info(ParaSet_820.info_Text.写字库失败), [MsgBoxStyle].Information, Common_820.Info(ParaSet_820.info_Text.提示))
                        ComCmd.WConfig = 0
                        Exit Sub
                    End If
                Else
                    NewReadWriteFont.NewReWriteZK = True
                    ComCmd.WConfig = 0
                    Exit Sub
                End If
            End If
            ' WriteNewChinese is cleared first so the conversion can set it when it meets new
            ' characters. On older firmware that sets WriteClearFlash and returns with WConfig
            ' still set, so the write is tried again later.
            Mod_RWWord.ZK.WriteNewChinese = False
            Config_string_Conversion_A()
            If ContrMonitorSofVersionNum < 27 Then
                If Mod_RWWord.ZK.WriteNewChinese Then
                    ComCmd.WriteClearFlash = True
                    Exit Sub
                End If
            ElseIf Len(NewReadWriteFont.AddFontStr) > NewReadWriteFont.AddFontUumMax Then
                If Not NewReadWriteFont.ClearZK() Then
                    WorkNum = 0
                    ComCmd.WConfig = 0
                End If
                Exit Sub
            End If
            ' On a write failure, WorkNum 0 restarts the loop and WConfig is left as it is.
            If (WriteConfig()) = 0 Then
                MsgboxShow(Common_820.Info(ParaSet_820.info_Text.写入数据失败))
                WorkNum = 0
                Exit Sub
            End If
            If (ComCmd.WritePicture) Then
                ' The picture flag is cleared before the write, so a failed picture write is not
                ' retried by itself.
                ComCmd.WritePicture = 0
                If (WritePicture()) = 0 Then
                    MsgboxShow(Common_820.Info(ParaSet_820.info_Text.写入数据失败))
                    WorkNum = 0
                    Exit Sub
                End If
            End If
            If ContrMonitorSofVersionNum >= 27 AndAlso (Len(Mod_RWWord.ZK.ByteNum) > 0 Or NewReadWriteFont.NewReWriteZK) Then
                If NewReadWriteFont.NewZK_Write() Then
                    MsgboxShow(Common_820.Info(ParaSet_820.info_Text.模块配置写入完成))
                Else
                    NewReadWriteFont.NewReWriteZK = True
                    MsgboxShow(Common_820.Info(ParaSet_820.info_Text.写入数据失败))
                End If
            Else
                MsgboxShow(Common_820.Info(ParaSet_820.info_Text.模块配置写入完成))
            End If
        End If
        ProgressBarShow(-1)
        ComCmd.WConfig = 0
    End Sub

    ''' <summary>HAT880 的参数组（与 HAT880.SaveFile/LoadFile 相同的八组）</summary>
    Public Function Blocks() As BigConfig()
        ' This order sets both the read order and the progress steps. There is no 3600 group.
        Return {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000, BigConfig_3200, BigConfig_3400}
    End Function

    ''' <summary>
    ''' 依次读八个参数组，失败即停；3400 组中通信参数（5-10、12、13）的本地值取控制器内值
    ''' </summary>
    Public Function ReadModConfig() As Boolean
        Dim b() As BigConfig = Blocks()
        ProgressBarShow(5)
        For i = 0 To b.Length - 1
            If Not b(i).ReadConfig() Then
                ProgressBarShow(-1)
                ExitButtonShow(False)
                Return False
            End If
            ' The bar goes 10, 21, … up to 87 after the eighth group.
            ProgressBarShow(10 + i * 11)
        Next
        ' Runs only after all eight reads succeed.
        KeepComm3400()
        Return True
    End Function

    ''' <summary>
    ''' 先读回全部八组的控制器内值，再写入本地改动过的参数；读或写失败即返回 False
    ''' </summary>
    Public Function WriteConfig() As Boolean
        Dim b() As BigConfig = Blocks()
        For i = 0 To b.Length - 1
            ' The first pass fills each group's controller values (ModValue) and moves the bar 5
            ' to 40. Those values let the second pass skip unchanged words.
            If Not b(i).ReadModValue() Then Return False
            ProgressBarShow(5 + i * 5)
        Next
        ' Copying the device's communication settings over the local ones means those parameters
        ' are never written. For example, a local baud rate of 7 is discarded.
        KeepComm3400()
        For i = 0 To b.Length - 1
            ' Group i writes with progress start 50 + 5i and span 5.
            If Not b(i).WriteConfig(50 + i * 5, 5) Then Return False
        Next
        Return True
    End Function

    Private Sub KeepComm3400()
        For Each k In {5, 6, 7, 8, 9, 10, 12, 13}
            ' Indexes 5 to 10, 12 and 13 of the 3400 group take the controller value.
            BigConfig_3400.ConfigList(k).IndataValue = BigConfig_3400.ConfigList(k).ModValue
        Next
    End Sub

    ''' <summary>
    ''' 实时监控 frmWatch880：状态字 500 起 42 个、实时数据（第 2 步已读）及 2000/3000/3200 组控制器内值
    ''' </summary>
    Private Sub WatchStep()
        ' Reads 42 registers with function 3 from Addr_JianKong. On success the window gets those
        ' words plus the real-time data from step 2.
        If Common_820.ReadWriteData(Common.ModAddr, 3, Addr_JianKong, 42, 0, -1, 100) Then
            Watch880Link.Show(InData, RealTimeData)
        Else
            WorkNum = 0
        End If
    End Sub
End Module

''' <summary>
''' frmWatch880（HAT881 部分）显示的是 HAT881 部分自己的数据（Define_881 的 RealTimeByteData、
''' RealTimeData、BigConfig_2000/3000/3200），这里把本机型的数据交给它。
''' </summary>
Friend Module Watch880Link
    Private Sub CopyWords(ByVal words() As UShort, ByVal target() As UShort)
        ' Copies only as many words as the shorter array holds; the rest of the target keeps its
        ' old values.
        Array.Copy(words, target, Math.Min(words.Length, target.Length))
    End Sub

    ''' <summary>窗口读到第 count-1 个参数（3000 组 12 个输入口、3200 组 13 个输出口），本机型没有的参数为 0</summary>
    Private Function CopyBlock(ByVal b As HAT881.BigConfig, ByVal block As BigConfig, ByVal count As Integer) As HAT881.BigConfig
        ' The HAT881 block is sized to the larger of the window's need and this block. An existing
        ' block is reused when it is large enough. Only ModValue is copied, so entries past this
        ' block's length keep their current values.
        count = Math.Max(count, block.ConfigList.Count)
        If b Is Nothing OrElse b.ConfigList.Count < count Then
            b = New HAT881.BigConfig(Nothing, block.Addr, count, block.Name)
        End If
        For i = 0 To block.ConfigList.Count - 1
            b.ConfigList(i).ModValue = block.ConfigList(i).ModValue
        Next
        Return b
    End Function

    ''' <summary>
    ''' Status words go to RealTimeByteData and live data to RealTimeData before the three groups
    ''' are refreshed.
    ''' </summary>
    Public Sub Show(ByVal status() As UShort, ByVal live() As UShort)
        CopyWords(status, HAT881.Define_881.RealTimeByteData)
        CopyWords(live, HAT881.Define_881.RealTimeData)
        ShowBlocks()
    End Sub

    Public Sub ShowBlocks()
        ' The window needs 8, 24 and 26 entries; a shorter group is padded up to that.
        HAT881.Define_881.BigConfig_2000 = CopyBlock(HAT881.Define_881.BigConfig_2000, BigConfig_2000, 8)
        HAT881.Define_881.BigConfig_3000 = CopyBlock(HAT881.Define_881.BigConfig_3000, BigConfig_3000, 24)
        HAT881.Define_881.BigConfig_3200 = CopyBlock(HAT881.Define_881.BigConfig_3200, BigConfig_3200, 26)
    End Sub
End Module
