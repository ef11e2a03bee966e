Imports Microsoft.Win32
Imports NorleNix
Imports NorleNix.Common

Partial Public Class FrmMain

#Region "启动与退出"
    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' 公共库的界面
        Frm_MDI = Me
        Tree = TreeView1
        ProgressBar = ToolStripProgressBar1
        MainMenu = MenuStrip
        MainTool = ToolStrip
        ButtonCancel = BtnCancel
        LableModeName = Label2
        TopLable = Label1
        Common.inPw = New InPW
        SubscribeWorkEvents()

        ' 保存的设置：模块、语言、端口、技术员1、技术员2、工程师、Update
        KeyName = "Software\HAT800"
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyName)
            For i = 0 To InitStr.Length - 1
                InitValue(i) = CStr(key.GetValue(InitStr(i), ""))
            Next
        End Using
        If InitValue(1) <> "" Then Language = CType(Val(InitValue(1)), _Language)
        ComPort = InitValue(2)
        OperatePW(0, 0) = InitValue(3)
        OperatePW(0, 1) = InitValue(4)
        OperatePW(1, 0) = InitValue(5)

        ' 模块地址、波特率、校验位、停止位
        For i = 1 To 247
            ModAddrToolStripComboBox.Items.Add(CStr(i))
        Next
        ModAddrToolStripComboBox.SelectedIndex = 0
        For Each b In BaudRate
            ToolStripComboBox1.Items.Add(CStr(b))
        Next
        ToolStripComboBox1.Text = CStr(_BaudRate)
        ToolStripComboBox2.Items.AddRange(GetLanList(Partial_C, Partial_TW, Partial_E))
        ToolStripComboBox2.SelectedIndex = _Parity
        ToolStripComboBox3.Items.AddRange(GetLanList(StopBits_C, StopBits_TW, StopBits_E))
        ToolStripComboBox3.SelectedIndex = _StopBits - 1

        ' 上次的机型
        If InitValue(0) = "" Then InitValue(0) = ContrType.HAT821
        CurrentContr = CreateContr(InitValue(0))
        CurrentContr.LoadTree(TreeView1)
        ' ComboBox1.Tag is held True only while the model name is put into Label2 and cleared
        ' right after. _ChangeTreeview brackets the same label update the same way.
        ComboBox1.Tag = True
        Label2.Text = ContrConfigName
        ComboBox1.Tag = False
        打印PToolStripMenuItem.Visible = IsOwnModel(ContrConfigName)
        ToolStripTextBox4.Visible = False
        ToolStripLabel4.Visible = False
        BtnCancel.Visible = False

        ' isLoad is set and the alarm timer started only after the controller, its tree and the
        ' port check are all in place.
        ComCheck()
        isLoad = True
        TmrAlarm.Start()
    End Sub

    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' When closeWithNoAlert is set, the exit question is skipped. Cancelling the question
        ' keeps the form open and leaves the timer running and the settings unsaved.
        If Not closeWithNoAlert AndAlso MsgBox(Info(Parameter.info_Text.退出), MsgBoxStyle.OkCancel + MsgBoxStyle.Question, Info(Parameter.info_Text.提示)) <> MsgBoxResult.Ok Then
            e.Cancel = True
            Exit Sub
        End If
        ' The alarm timer stops before the settings are written, so no alarm tick runs while the
        ' form is closing.
        TmrAlarm.Stop()
        SaveSettings()
    End Sub

    Private Sub FrmMain_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Passing False removes every handler that Load added, so the shared work-loop events no
        ' longer point at this closed form. The serial port is closed only when open; the HID
        ' device is closed in every case.
        SubscribeWorkEvents(False)
        If COM.IsOpen Then COM.Close()
        USB_HID.Close()
    End Sub

    ''' <summary>
    ''' Under Mono a modal box or dialog sets Enabled on FrmMain, then on the open screen, both ways:
    ''' the screen's EnabledChanged then puts what was typed into the blocks (WriteValue) instead of
    ''' reading the blocks over it. Read and Open set the flag again before they refresh the screen.
    ''' </summary>
    Private Sub FrmMain_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        ReadValueFlag = False
    End Sub

    Private Sub FrmMain_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' Leaving the form also writes the settings, not only closing it.
        SaveSettings()
    End Sub

    ''' <summary>
    ''' 保存设置到注册表（Mono 有自己的注册表）
    ''' </summary>
    Private Sub SaveSettings()
        ' Fills InitValue in the same slot order Load reads it: 0 model name, 1 language as its
        ' integer value, 2 port, 3 to 5 the three operator passwords.
        InitValue(0) = ContrConfigName
        InitValue(1) = CStr(CInt(Language))
        InitValue(2) = ComPort
        InitValue(3) = OperatePW(0, 0)
        InitValue(4) = OperatePW(0, 1)
        InitValue(5) = OperatePW(1, 0)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyName)
            For i = 0 To InitStr.Length - 1
                ' A slot that is still Nothing is stored as an empty string, because
                ' RegistryKey.SetValue does not accept a null value.
                key.SetValue(InitStr(i), If(InitValue(i), ""))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Chooses one of three parallel arrays by the current Language. Any language other than the
    ''' two Chinese ones gets the English array.
    ''' </summary>
    Private Function GetLanList(ByVal Str_C() As String, ByVal Str_TW() As String, ByVal Str_E() As String) As String()
        If Language = _Language.简体中文 Then Return Str_C
        If Language = _Language.繁体中文 Then Return Str_TW
        Return Str_E
    End Function
#End Region

#Region "机型"
    ''' <summary>
    ''' 本程序自带的机型：HAT821、HAT821S、HAT832、HAT833、HAT833S
    ''' </summary>
    Private Function IsOwnModel(ByVal name As String) As Boolean
        ' All five comparisons are evaluated because Or does not short-circuit. The result is True
        ' only for these five model names.
        Return name = ContrType.HAT821 Or name = ContrType.HAT821S Or name = ContrType.HAT832 Or name = ContrType.HAT833 Or name = ContrType.HAT833S
    End Function

    ''' <summary>
    ''' 按机型名创建控制器类；未知机型为 HAT821
    ''' </summary>
    Private Function CreateContr(ByVal name As String) As Common
        ' The five built-in models are built directly. Any other name goes through SetContrClass,
        ' which picks a class by ContrMonitorName. That global is swapped to the requested name
        ' for the call and then restored, so its value outside this method does not change.
        If IsOwnModel(name) Then Return New HAT833.HAT833(name, True)
        Dim contr As Common = Nothing
        ' SetContrClass 按 ContrMonitorName 选类
        Dim monitorName As String = ContrMonitorName
        ContrMonitorName = name
        SetContrClass(contr, True)
        ContrMonitorName = monitorName
        ' When SetContrClass gives no class, the controller falls back to HAT821, the same default
        ' Load uses for an empty stored model.
        If contr Is Nothing Then contr = New HAT833.HAT833(ContrType.HAT821, True)
        Return contr
    End Function

    ''' <summary>
    ''' 新建本程序自带机型的配置（菜单、工具按钮、型号列表、连接时检测到的机型）
    ''' </summary>
    Private Sub NewContr(ByVal contr As Enum_ContrName, ByVal name As String, Optional ByVal ask As Boolean = True)
        ' With ask left True, nothing changes unless the user confirms. Passing False skips the
        ' question.
        If ask AndAlso MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) <> MsgBoxResult.Ok Then Exit Sub
        打印PToolStripMenuItem.Visible = True
        ' The open screen is closed before the controller is replaced, so it cannot keep editing
        ' the old controller's blocks.
        If Not Common.fr Is Nothing Then Common.fr.Close()
        InitValue(0) = name
        CurrentContr = New HAT833.HAT833(InitValue(0), True)
        CurrentContr.LoadTree(TreeView1)
        ComCheck()
        ToolStripTextBox4.Visible = False
        ToolStripLabel4.Visible = False
        ToolStripTextBox4.Text = ""
        Label2.Text = name
        ' Requests a ReadUcode and restarts the work cycle at step 0 for the new controller. The
        ' timer handler uses the same WorkNum reset after an exception.
        ComCmd.ReadUcode = True
        WorkNum = 0
    End Sub

    ''' <summary>
    ''' Each model has two menu items, and both are bound here. All five handlers pass the same
    ''' model to the enum and name arguments.
    ''' </summary>
    Private Sub HAT821ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HAT821ToolStripMenuItem.Click, HAT821ToolStripMenuItem1.Click
        NewContr(Enum_ContrName.HAT821, ContrType.HAT821)
    End Sub

    Private Sub HAT821SToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HAT821SToolStripMenuItem.Click, HAT821SToolStripMenuItem1.Click
        NewContr(Enum_ContrName.HAT821S, ContrType.HAT821S)
    End Sub

    Private Sub HAT832ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HAT832ToolStripMenuItem.Click, HAT832ToolStripMenuItem1.Click
        NewContr(Enum_ContrName.HAT832, ContrType.HAT832)
    End Sub

    Private Sub HAT833ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HAT833ToolStripMenuItem.Click, HAT833ToolStripMenuItem1.Click
        NewContr(Enum_ContrName.HAT833, ContrType.HAT833)
    End Sub

    Private Sub HAT833SToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HAT833SToolStripMenuItem.Click, HAT833SToolStripMenuItem1.Click
        NewContr(Enum_ContrName.HAT833S, ContrType.HAT833S)
    End Sub

    ''' <summary>
    ''' 机型改变后按新机型重载配置树
    ''' </summary>
    Private Sub _ChangeTreeview()
        ' Raised through Ev_ChangeTreeview by the work loops once the model changes. It does
        ' nothing before a controller exists.
        If CurrentContr Is Nothing Then Exit Sub
        If Not fr Is Nothing Then fr.Close()
        CurrentContr.LoadTree(TreeView1)
        ' LoadTree rebuilds the nodes, so the calibration node is added again according to the
        ' current OperatePower.
        AddAdjustNode()
        ComboBox1.Tag = True
        Label2.Text = ContrConfigName
        ComboBox1.Tag = False
    End Sub
#End Region

#Region "工作循环"
    ''' <summary>
    ''' 各机型工作循环的界面事件
    ''' </summary>
    Private Sub SubscribeWorkEvents(Optional ByVal subscribe As Boolean = True)
        ' Each line adds or removes the same handler on one shared event. Calling this twice with
        ' True would subscribe twice, so it is called once with True in Load and once with False
        ' on close. Main_Work also raises the message-box and progress events; the other work
        ' loops only raise the screen-refresh and tree events.
        If subscribe Then AddHandler Main_Work.Ev_MsgboxShow, AddressOf UI_MsgboxShow Else RemoveHandler Main_Work.Ev_MsgboxShow, AddressOf UI_MsgboxShow
        If subscribe Then AddHandler Main_Work.Ev_ProgressBarShow, AddressOf ProgressBarShow Else RemoveHandler Main_Work.Ev_ProgressBarShow, AddressOf ProgressBarShow
        If subscribe Then AddHandler Main_Work.Ev_Set_fr_From, AddressOf FromRefresh Else RemoveHandler Main_Work.Ev_Set_fr_From, AddressOf FromRefresh
        If subscribe Then AddHandler Main_Work.Ev_ChangeTreeview, AddressOf _ChangeTreeview Else RemoveHandler Main_Work.Ev_ChangeTreeview, AddressOf _ChangeTreeview
        If subscribe Then AddHandler HAT820.WorkMain_820.Ev_Set_fr_From, AddressOf FromRefresh Else RemoveHandler HAT820.WorkMain_820.Ev_Set_fr_From, AddressOf FromRefresh
        If subscribe Then AddHandler HAT820.WorkMain_820.Ev_ChangeTreeview, AddressOf _ChangeTreeview Else RemoveHandler HAT820.WorkMain_820.Ev_ChangeTreeview, AddressOf _ChangeTreeview
        If subscribe Then AddHandler HAT820SI.WorkMain_821SI.Ev_Set_fr_From, AddressOf FromRefresh Else RemoveHandler HAT820SI.WorkMain_821SI.Ev_Set_fr_From, AddressOf FromRefresh
        If subscribe Then AddHandler HAT820SI.WorkMain_821SI.Ev_ChangeTreeview, AddressOf _ChangeTreeview Else RemoveHandler HAT820SI.WorkMain_821SI.Ev_ChangeTreeview, AddressOf _ChangeTreeview
        If subscribe Then AddHandler HAT828.WorkMain_828.Ev_Set_fr_From, AddressOf FromRefresh Else RemoveHandler HAT828.WorkMain_828.Ev_Set_fr_From, AddressOf FromRefresh
        If subscribe Then AddHandler HAT828.WorkMain_828.Ev_ChangeTreeview, AddressOf _ChangeTreeview Else RemoveHandler HAT828.WorkMain_828.Ev_ChangeTreeview, AddressOf _ChangeTreeview
        If subscribe Then AddHandler HAT835.WorkMain_835.Ev_Set_fr_From, AddressOf FromRefresh Else RemoveHandler HAT835.WorkMain_835.Ev_Set_fr_From, AddressOf FromRefresh
        If subscribe Then AddHandler HAT835.WorkMain_835.Ev_ChangeTreeview, AddressOf _ChangeTreeview Else RemoveHandler HAT835.WorkMain_835.Ev_ChangeTreeview, AddressOf _ChangeTreeview
        If subscribe Then AddHandler HAT835S.WorkMain_835S.Ev_Set_fr_From, AddressOf FromRefresh Else RemoveHandler HAT835S.WorkMain_835S.Ev_Set_fr_From, AddressOf FromRefresh
        If subscribe Then AddHandler HAT835S.WorkMain_835S.Ev_ChangeTreeview, AddressOf _ChangeTreeview Else RemoveHandler HAT835S.WorkMain_835S.Ev_ChangeTreeview, AddressOf _ChangeTreeview
        If subscribe Then AddHandler HAT860.WorkMain_860.Ev_Set_fr_From, AddressOf FromRefresh Else RemoveHandler HAT860.WorkMain_860.Ev_Set_fr_From, AddressOf FromRefresh
        If subscribe Then AddHandler HAT860.WorkMain_860.Ev_ChangeTreeview, AddressOf _ChangeTreeview Else RemoveHandler HAT860.WorkMain_860.Ev_ChangeTreeview, AddressOf _ChangeTreeview
        If subscribe Then AddHandler HAT860S01.WorkMain_860S01.Ev_Set_fr_From, AddressOf FromRefresh Else RemoveHandler HAT860S01.WorkMain_860S01.Ev_Set_fr_From, AddressOf FromRefresh
        If subscribe Then AddHandler HAT860S01.WorkMain_860S01.Ev_ChangeTreeview, AddressOf _ChangeTreeview Else RemoveHandler HAT860S01.WorkMain_860S01.Ev_ChangeTreeview, AddressOf _ChangeTreeview
        If subscribe Then AddHandler HAT861.WorkMain_861.Ev_Set_fr_From, AddressOf FromRefresh Else RemoveHandler HAT861.WorkMain_861.Ev_Set_fr_From, AddressOf FromRefresh
        If subscribe Then AddHandler HAT861.WorkMain_861.Ev_ChangeTreeview, AddressOf _ChangeTreeview Else RemoveHandler HAT861.WorkMain_861.Ev_ChangeTreeview, AddressOf _ChangeTreeview
        If subscribe Then AddHandler HAT880.WorkMain_880.Ev_Set_fr_From, AddressOf FromRefresh Else RemoveHandler HAT880.WorkMain_880.Ev_Set_fr_From, AddressOf FromRefresh
        If subscribe Then AddHandler HAT880.WorkMain_880.Ev_ChangeTreeview, AddressOf _ChangeTreeview Else RemoveHandler HAT880.WorkMain_880.Ev_ChangeTreeview, AddressOf _ChangeTreeview
        If subscribe Then AddHandler HAT881.WorkMain_881.Ev_Set_fr_From, AddressOf FromRefresh Else RemoveHandler HAT881.WorkMain_881.Ev_Set_fr_From, AddressOf FromRefresh
        If subscribe Then AddHandler HAT881.WorkMain_881.Ev_ChangeTreeview, AddressOf _ChangeTreeview Else RemoveHandler HAT881.WorkMain_881.Ev_ChangeTreeview, AddressOf _ChangeTreeview
    End Sub

    ''' <summary>
    ''' Starts at Date.MinValue, so the first tick for a model outside this program reads the module
    ''' information at once.
    ''' </summary>
    Private ModuleInfoTime As Date

    ''' <summary>
    ''' TmrWork_Tick 每次调用：运行当前机型的工作循环一步
    ''' </summary>
    Private Sub ComTimer_Handler(ByVal sender As Object, ByVal e As EventArgs)
        ' Runs one step of the current controller's Main_Cycle. Before that step it may first read
        ' the module information.
        If CurrentContr Is Nothing Then Exit Sub
        Try
            ' 其他机型的工作循环不读模块信息：每 2 秒读一次 9900 起的 19 字，得到机型与软件版本
            If Not IsOwnModel(ContrConfigName) AndAlso Not Com_Err AndAlso (Date.Now - ModuleInfoTime).TotalSeconds >= 2 Then
                ' The time is stamped before the read, so a failed read also waits 2 seconds
                ' before the next try.
                ModuleInfoTime = Date.Now
                If ReadWriteData(ModAddr, 3, 9900, 19) Then SetModuleInfo(InData)
            End If
            CurrentContr.Main_Cycle()
        Catch ex As Exception
            ' Any exception from the read or the cycle is logged and WorkNum is set back to 0. The
            ' next tick then restarts the cycle at its first step instead of repeating the failed
            ' one.
            debugPrint("Main_Cycle " & ex.ToString, True)
            WorkNum = 0
        End Try
    End Sub

    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        If CurrentContr Is Nothing Then Exit Sub
        ' The controller reacts to the selected node, for example by opening the matching screen
        ' into fr.
        CurrentContr.TreeViewEvents(e)
        ' Under Mono a maximized MDI child that sizes itself loops in layout
        If fr IsNot Nothing AndAlso Not fr.IsDisposed Then fr.AutoSize = False
    End Sub
#End Region

#Region "读写配置"
    ''' <summary>
    ''' Only flags are set here: cancel is cleared, the cancel button is shown and RConfig is
    ''' raised. The work cycle performs the read on later ticks.
    ''' </summary>
    Private Sub ReadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReadToolStripMenuItem.Click, ReadToolStripButton.Click
        CancelFlag = False
        ExitButtonShow(True)
        ComCmd.RConfig = True
    End Sub

    Private Sub WriteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WriteToolStripMenuItem.Click, WriteToolStripButton.Click
        ' Nothing is written unless the user confirms.
        If MsgBox(Info(Parameter.info_Text.确认将配置写入模块_非专业人员请勿操作), MsgBoxStyle.OkCancel + MsgBoxStyle.Question, Info(Parameter.info_Text.警告)) <> MsgBoxResult.Ok Then Exit Sub
        ' 其他机型的工作循环写配置时不问密码（本程序的机型在 Main_Work 中问）
        If Not IsOwnModel(ContrConfigName) Then
            HAT860.Common_860.ShowPassWordInPutWConfig()
            ' Write access is granted for power levels 1, 2, 4 and 5. Level 3 is refused here,
            ' although it may still calibrate in AddAdjustNode.
            If Not (OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5) Then
                UI_MsgboxShow(Info(Parameter.info_Text.密码错误或无权操作))
                Exit Sub
            End If
        End If
        ' 打开的画面先把值写回（各机型的画面在 Enabled 或重新显示时写回）
        ReadValueFlag = False
        ' Toggling Enabled off and on fires the screen's EnabledChanged while ReadValueFlag is
        ' False. The screen therefore stores the typed values into the blocks before WConfig sends
        ' them.
        If fr IsNot Nothing Then fr.Enabled = False : fr.Enabled = True
        FromRefresh()
        CancelFlag = False
        ExitButtonShow(True)
        ComCmd.WConfig = True
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' 停止正在进行的读写
        CancelFlag = True
        ComCmd.RConfig = False
        ComCmd.WConfig = False
        ProgressBarShow(-1)
        ExitButtonShow(False)
    End Sub
#End Region

#Region "文件"
    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        ' Only .hgm files can be picked. Cancelling the dialog leaves the current configuration
        ' untouched.
        Using dlg As New OpenFileDialog With {.Filter = "*.hgm|*.hgm"}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            OpenConfigFile(dlg.FileName)
        End Using
    End Sub

    ''' <summary>
    ''' 打开 .hgm：文件中的机型与当前机型不同时交给 ConvertConfigFile，不能转换则提示选择正确的型号
    ''' </summary>
    Public Function OpenConfigFile(ByVal FileName As String) As Boolean
        ' Returns False after showing a message in every failure case. A file that is not XML, or
        ' that has no ConName node, fails through the Catch; in the second case SelectSingleNode
        ' returns Nothing and reading InnerText throws.
        Dim fileModel As String = ""
        Try
            Dim doc As New Xml.XmlDocument
            doc.Load(FileName)
            fileModel = doc.SelectSingleNode("//ConName").InnerText
        Catch ex As Exception
            MsgBox(Info(Parameter.info_Text.文件类型错误), MsgBoxStyle.Exclamation, Info(Parameter.info_Text.提示))
            Return False
        End Try
        ' HAT881 saves its files as HMAT880
        If IIf(fileModel = "HMAT880", "HAT881", fileModel) <> ContrConfigName AndAlso Not CurrentContr.ConvertConfigFile(FileName, fileModel) Then
            MsgBox(Info(Parameter.info_Text.请选择正确的控制器型号), MsgBoxStyle.Exclamation, Info(Parameter.info_Text.提示))
            Return False
        End If
        If Not CurrentContr.LoadFile(FileName) Then
            MsgBox(Info(Parameter.info_Text.文件类型错误), MsgBoxStyle.Exclamation, Info(Parameter.info_Text.提示))
            Return False
        End If
        ' The flag is set so the refreshed screen reads the newly loaded blocks rather than
        ' writing its old fields over them.
        ReadValueFlag = True
        FromRefresh()
        ToolStripLabel4.Visible = True
        ToolStripTextBox4.Visible = True
        ' The shown path is what Save writes back to later.
        ToolStripTextBox4.Text = FileName
        Return True
    End Function

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        ' An empty path means nothing has been opened or saved yet, so Save acts as Save As.
        If ToolStripTextBox4.Text = "" Then
            SaveAsToolStripMenuItem_Click(sender, e)
        Else
            SaveConfigFile(ToolStripTextBox4.Text)
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        ' The suggested file name is the current model name.
        Using dlg As New SaveFileDialog With {.Filter = "*.hgm|*.hgm", .DefaultExt = "hgm", .FileName = ContrConfigName}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            SaveConfigFile(dlg.FileName)
        End Using
    End Sub

    Public Function SaveConfigFile(ByVal FileName As String) As Boolean
        If CurrentContr.SaveFile(FileName) Then
            ToolStripLabel4.Visible = True
            ToolStripTextBox4.Visible = True
            ' After a successful save, later Save commands overwrite this same file without
            ' asking.
            ToolStripTextBox4.Text = FileName
            MsgBox(Info(Parameter.info_Text.文件保存成功), MsgBoxStyle.Information, Info(Parameter.info_Text.保存))
            Return True
        End If
        MsgBox(Info(Parameter.info_Text.文件保存失败), MsgBoxStyle.Exclamation, Info(Parameter.info_Text.保存))
        Return False
    End Function

    ''' <summary>
    ''' 打印当前画面
    ''' </summary>
    Private Sub 打印PToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 打印PToolStripMenuItem.Click
        ' Printing needs an open, undisposed screen.
        If fr Is Nothing OrElse fr.IsDisposed Then
            MsgBox(Info(Parameter.info_Text.没有要保存的内容), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
            Exit Sub
        End If
        Try
            ' The page image is the size of the screen's client area and is first filled with the
            ' screen's background color.
            Using bmp As New Bitmap(fr.ClientSize.Width, fr.ClientSize.Height), g As Graphics = Graphics.FromImage(bmp)
                g.Clear(fr.BackColor)
                ' Mono 的 DrawToBitmap 只画控件自身，不画子控件：逐个子控件画好，放在它在画面中的位置
                Dim draw As Action(Of Control) = Nothing
                ' The lambda is declared as Nothing first so that it can call itself for nested
                ' controls.
                draw = Sub(c)
                           For Each k As Control In c.Controls
                               ' Hidden controls are skipped. Zero-size controls are skipped as
                               ' well, because a Bitmap cannot be created with a width or height
                               ' of 0.
                               If Not k.Visible OrElse k.Width = 0 OrElse k.Height = 0 Then Continue For
                               Using b As New Bitmap(k.Width, k.Height)
                                   k.DrawToBitmap(b, New Rectangle(0, 0, k.Width, k.Height))
                                   ' k.Location is relative to its parent c, so it goes through
                                   ' screen coordinates into fr's client coordinates. Example: a
                                   ' box at (10,5) inside a panel at (100,50) lands near (110,55),
                                   ' plus any border offset.
                                   g.DrawImage(b, fr.PointToClient(c.PointToScreen(k.Location)))
                               End Using
                               ' The recursion runs after the parent is drawn, so children paint
                               ' over their container.
                               draw(k)
                           Next
                       End Sub
                draw(fr)
                Using doc As New Drawing.Printing.PrintDocument
                    ' The image fills the margin width, and its height keeps the aspect ratio
                    ' through integer division. Example: 800x600 at a margin width of 650 gives
                    ' 650*600\800 = 487.
                    AddHandler doc.PrintPage, Sub(s, pe) pe.Graphics.DrawImage(bmp, pe.MarginBounds.X, pe.MarginBounds.Y, pe.MarginBounds.Width, pe.MarginBounds.Width * bmp.Height \ bmp.Width)
                    ' Print runs inside the Using blocks, so the bitmap still exists when
                    ' PrintPage draws it. Printer errors reach the Catch below.
                    doc.Print()
                End Using
            End Using
            MsgBox(Info(Parameter.info_Text.打印完毕), MsgBoxStyle.Information, Info(Parameter.info_Text.提示))
        Catch ex As Exception
            MsgBox(Info(Parameter.info_Text.打印发生错误), MsgBoxStyle.Exclamation, Info(Parameter.info_Text.提示))
        End Try
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
#End Region

#Region "选项"
    Private Sub ModAddrToolStripComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ModAddrToolStripComboBox.SelectedIndexChanged
        ' Val turns the chosen text into a number, for example "12" into 12. Load selecting index
        ' 0 makes the starting address 1.
        ModAddr = CByte(Val(ModAddrToolStripComboBox.Text))
    End Sub

    ''' <summary>
    ''' 输入新的模块地址：写入模块（广播地址 0），之后按新地址通讯
    ''' </summary>
    Private Sub ModAddrToolStripComboBox_TextChanged(sender As Object, e As EventArgs) Handles ModAddrToolStripComboBox.TextChanged
        ' Only reacts while the user is typing in the box. Text set by code, or by picking from
        ' the list, does not trigger a write.
        If Not ModAddrToolStripComboBox.Focused Then Exit Sub
        Dim addr As Integer = Val(ModAddrToolStripComboBox.Text)
        ' Addresses outside 1 to 247 are ignored, and so is the current address. Val of
        ' non-numeric text gives 0, which falls outside the range.
        If addr < 1 Or addr > 247 Or addr = ModAddr Then Exit Sub
        ' WriteModaddr asks the work cycle to write the new address, and ModAddr switches
        ' communication to that address straight away.
        WriteModaddr = addr
        ModAddr = CByte(addr)
    End Sub

    Private Sub PermissionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PermissionToolStripMenuItem.Click
        ' After the dialog closes, OperatePower may have changed, so the calibration node is
        ' re-evaluated.
        Common.inPw.TopMost = True
        Common.inPw.ShowDialog(Me)
        AddAdjustNode()
    End Sub

    ''' <summary>
    ''' 可校准的权限（1、3、4、5）在模块校准下显示数据校准
    ''' </summary>
    Private Sub AddAdjustNode()
        ' Looks up the node by key among the top-level nodes only. Without that node nothing is
        ' added or removed.
        Dim parent As TreeNode = TreeView1.Nodes("模块校准")
        If parent Is Nothing Then Exit Sub
        If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
            ' The node is added only if it is missing, so repeated calls do not duplicate it. Its
            ' key stays the Chinese name while its text follows the language.
            If parent.Nodes("数据校准") Is Nothing Then
                AdjustNode = parent.Nodes.Add("数据校准", IIf(Language = _Language.简体中文, "数据校准", IIf(Language = _Language.繁体中文, "數據校準", "Data Calibrate")))
            End If
        ElseIf parent.Nodes("数据校准") IsNot Nothing Then
            parent.Nodes.RemoveByKey("数据校准")
        End If
    End Sub

    Private Sub 写入语言包ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 写入语言包ToolStripMenuItem.Click
        ' Only sets the flag; the work cycle sends the language strings.
        ComCmd.WriteLangString = True
    End Sub

    Private Sub 简体中文CHSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 简体中文CHSToolStripMenuItem.Click
        SetLanguage(_Language.简体中文, "zh-CN")
    End Sub

    Private Sub 繁体中文ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 繁体中文ToolStripMenuItem.Click
        SetLanguage(_Language.繁体中文, "zh-TW")
    End Sub

    Private Sub 英文EnglishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 英文EnglishToolStripMenuItem.Click
        SetLanguage(_Language.英文, "en-US")
    End Sub

    ''' <summary>
    ''' 切换语言：窗体资源、配置树，并重新打开当前画面
    ''' </summary>
    Public Sub SetLanguage(ByVal lan As _Language, ByVal cultureName As String)
        ' The selected node is remembered by Name because LoadTree replaces every node. The node
        ' is then found again at any depth, and selecting it raises AfterSelect, which reopens the
        ' screen in the new language. With nothing selected, nothing is reselected.
        Language = lan
        CurrentContr.changeLanguage(cultureName, Me)
        Dim selected As String = If(TreeView1.SelectedNode Is Nothing, "", TreeView1.SelectedNode.Name)
        CurrentContr.LoadTree(TreeView1)
        AddAdjustNode()
        If selected <> "" Then
            Dim found() As TreeNode = TreeView1.Nodes.Find(selected, True)
            If found.Length > 0 Then TreeView1.SelectedNode = found(0)
        End If
    End Sub
#End Region

#Region "帮助"
    Private Sub IndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IndexToolStripMenuItem.Click
        ' The help file is looked for next to the program. If it is missing, the menu item does
        ' nothing.
        Dim helpFile As String = IO.Path.Combine(Application.StartupPath, "HAT800.chm")
        If IO.File.Exists(helpFile) Then Help.ShowHelp(Me, helpFile)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' Shows the product name and version taken from the assembly.
        MsgBox(Application.ProductName & " " & Application.ProductVersion, MsgBoxStyle.Information, Info(Parameter.info_Text.关于))
    End Sub
#End Region
End Class
