' Holds application-wide shared state and helpers for a controller configuration tool, alongside
' LanguageHelper, which re-applies localized designer resources to a form and its controls. The
' shared fields hold UI handles, serial and bus settings, command flags and controller version
' data that the rest of the program reads and writes directly. The UI helpers check InvokeRequired
' and use the delegates at the end of Common to run the real work on the control's thread.
' Calc_CRC builds a running checksum in the shared CRCL/CRCH pair, one byte per call. The UI
' fields (Frm_MDI, ProgressBar, ButtonCancel) must be assigned before any helper that touches them
' is called.
Imports System.IO
Imports System.Threading
Imports System.Drawing
Imports System.Windows.Forms

Public Class Common
    Public Shared isLoadPicture As Boolean

    Public Shared Language As _Language = _Language.简体中文 '语言,默认为中文
    'UI MDI窗体
    Public Shared Frm_MDI As Form
    'UI Lable子窗体显示路径
    Public Shared TopLable As Label
    'UI Tree子窗体
    Public Shared Tree As TreeView
    'UI 进度条
    Public Shared ProgressBar As ToolStripProgressBar
    'UI 主菜单
    Public Shared MainMenu As MenuStrip
    'UI 工具栏
    Public Shared MainTool As ToolStrip
    'UI 返回按钮
    Public Shared ButtonCancel As Button
    'UI 模式名称
    Public Shared LableModeName As Label

    ''' <summary>
    ''' Starts as an empty, never-shown Form rather than Nothing. UI_Set_fr_From checks it for
    ''' Nothing and IsDisposed before using it.
    ''' </summary>
    Public Shared WithEvents fr As New Form '当前子窗体，用于取消

    Public Shared inPw As InPW
    Public Shared ComPort As String '交流采集仪器端口号
    ''' <summary>
    ''' Both bounds are inclusive in VB, so this is a 2 by 2 array of strings.
    ''' </summary>
    Public Shared OperatePW(1, 1) As String '0 初级 1 中级 2 高级权限密码
    Public Shared OperatePower As Byte '0 初级 1 中级 2 高级
    ''' <summary>
    ''' These defaults (9600 baud, parity 0, one stop bit) apply until other code overwrites them.
    ''' </summary>
    Public Shared _BaudRate As Integer = 9600
    Public Shared _Parity As Integer = 0
    Public Shared _StopBits As Integer = 1
    Public Shared WriteModaddr As Integer  '写入目标机地址
    Public Shared TestConnect As Boolean = False
    Public Shared CancelFlag As Boolean = False
    Public Shared ModAddr As Byte '源地址
    Public Shared CommOk As Boolean = False

    Public Const picWidth As Integer = 132
    Public Const picHeight As Integer = 64
    ''' <summary>
    ''' Bounds are inclusive, so this is 8 rows of picWidth (132) bytes. 8 rows times 8 bits equals
    ''' picHeight.
    ''' </summary>
    Public Shared PicData(7, picWidth - 1) As Byte

    Public Shared warnFrm As Form
    Public Shared warnFrmShow As Boolean = False


    Public Shared userPagePic As Bitmap

    Public Shared JZCSFlag As Boolean = False
    Public Shared FirstConnect As Boolean
    '总线校验码
    Public Shared CRCL, CRCH As Byte
    Public Shared USB_Com As Boolean
    '校验码
    Public Shared YzCode As Byte = 1
    '工作号
    Public Shared WorkNum As Byte = 1
    'TCP IP 校验码 全局变量赋值
    Public Shared TCPYzCode As Byte
    '读取数据是只能在后台读取,读取完前台才刷新
    Public Shared ReadValueFlag As Boolean
    '远程设置标志位
    Public Shared RemoteContorlFlag As Short = 1 '1标识常规命令其他参照 BusReadWriteCmd 结构体
    '远程设置寄存器地址
    Public Shared RemoteContorlValue As Short = 1
    '模块数据存储，为了统一处理，将BusReadWriteCmd结构体中的uint、short、ushort都转成ushort型，这样只需要一个数据即可存储
    Public Shared ModuleData(18) As UShort
    Public Shared 公共故障报警 As Boolean
    Public Shared 公共警告报警 As Boolean
    '指令结构
    Public Shared ComCmd As Cmd
    Public Shared ComStyle As Byte
    'UI 通信方式
    Public Shared ComType As _ComType
    '接收完成标志
    Public Shared Tmr_Rxd_Flag As Boolean
    '通讯标示
    Public Shared Com_Hold As Boolean
    ''' <summary>
    ''' Com_Err and ComData_Err start True, so error state is assumed until code clears them.
    ''' </summary>
    Public Shared Com_Err As Boolean = True
    Public Shared Com_Refresh As Boolean = False
    Public Shared ComData_Err As Boolean = True

    Public Shared COM As New IO.Ports.SerialPort

    Public Shared ReadContrName As Boolean = False
    Public Shared ContrConfigName As String
    Public Shared ContrMonitorName As String
    Public Shared ContrMonitorSofVersion As String
    Public Shared ContrMonitorSofVersionNum As UShort
    Public Shared SofVersion As UShort
    Public Shared ContrMonitorSofVersionInt As UShort = 65535
    Public Shared ContrMonitorSofVersionDate As String
    Public Shared ContrMonitorHardVersion As String
    Public Shared ContrMonitorHardVersionDate As String


    ''' <summary>
    ''' One field per bus command. The inline comments give each command's number, and the instance
    ''' is held in the shared ComCmd.
    ''' </summary>
    Public Structure Cmd 'BUS指令结构
        Public RConfig As Boolean 'R Config 00 01
        Public WConfig As Boolean '通知寄存器起始地址和长度，目标机会跳转到相应的状态。
        Public RemoteControl As UInteger
        '---- Remote Control 00 10
        '单命令，通知寄存器地址和数据，收到该命令时目标机根据寄存器地址执行相应的动作，指令应答。
        '寄存器地址如下：
        ' 0 无效
        ' 1 停机
        ' 2 自动
        ' 3 强制合闸
        ' 4 强制分闸
        ' 5 合闸
        ' 6 分闸
        ' 7 启动
        Public RData As Byte
        Public RLCDDisPlay As Boolean
        ' 08 清除事件记录
        ' 09 读取事件记录
        Public ClrEventLog As Boolean
        Public ReadEventLog As Boolean
        '10 读取机组工作数据
        Public ReadJZData As Boolean
        '11 写入机组工作数据
        Public WriteJZData As UInteger
        ' 12 读取文本配置参数
        Public RMonitorConfig As Boolean
        Public RMonitorConfigOnce As Object
        Public times As UShort
        '13 读模块信息
        Public ReadModuleInfo As Boolean
        '14 擦除FLASH
        Public WriteClearFlash As Boolean
        '15 写入字库
        Public WriteChars As Boolean
        '16 写入字库
        Public ReWriteChars As Boolean
        '17 写入语言字库
        Public WriteLangString As Boolean
        Public ReadUcode As Boolean
        '19 写FLASH图像
        Public WritePicture As Boolean
        '20 读取较多事件记录(大机屏)
        Public ReadMoreEventLog_Big As Boolean
        '20 读取较多事件记录(小机屏)
        Public ReadMoreEventLog_Small As Boolean
        '21 清除较多事件记录
        Public ClrMoreEventLog As Boolean
        '22 设置通讯参数
        Public OnCommunicationSet As Boolean
        Public ReadPLCDebugData As Boolean
        '25 写PLC -- 18
        Public WritePLC As Boolean
        '26 读PLC -- 19
        Public ReadPLC As Boolean
    End Structure
    ''' <summary>
    ''' 控制器类型
    ''' </summary>
    Public Structure ContrType
        Public Const HAT700BI As String = "HAT700BI"
        Public Const HAT700I As String = "HAT700I"
        Public Const HAT700B As String = "HAT700B"
        Public Const HAT700 As String = "HAT700"
        Public Const HAT700S As String = "HAT700S"

        Public Const HAT833 As String = "HAT833"
        Public Const HAT832 As String = "HAT832"
        Public Const HAT821 As String = "HAT821"
        Public Const HAT821S As String = "HAT821S"
        Public Const HAT833S As String = "HAT833S"
        Public Const HAT880 As String = "HAT880"
        Public Const HAT880S As String = "HAT880S"

        Public Const HAT820 As String = "HAT820"
        Public Const HAT820S As String = "HAT820S"
        Public Const HAT828 As String = "HAT828"

        Public Const HAT860 As String = "HAT860"
        Public Const HAT860S As String = "HAT860S"
        Public Const HAT881 As String = "HAT881"
        Public Const HAT860S01 As String = "HAT860-S01"
        Public Const HAT835 As String = "HAT835"
        Public Const HAT835S As String = "HAT835S"
        Public Const HMAT821 As String = "HMAT821"
        Public Const HMAT821S As String = "HMAT821S"
        Public Const HAT821SI As String = "HAT821SI"
        Public InitType As String
    End Structure

    ''' <summary>
    ''' Maps the controller code reported by a device to its model name. It uses the same
    ''' code-to-name pairs as Enum_ContrName, so adding a model means updating both. Any code not
    ''' listed returns an empty string instead of throwing. For example, 62 gives "HAT860-S01" and 5
    ''' gives "".
    ''' </summary>
    Public Shared Function getContrType(ByVal val As UShort) As String
        Select Case val
            Case 0
                Return "HAT700BI"
            Case 1
                Return "HAT700I"
            Case 2
                Return "HAT700B"
            Case 3
                Return "HAT700"
            Case 4
                Return "HAT700S"
            Case 100
                Return "HAT821"
            Case 101
                Return "HAT821S"
            Case 110
                Return "HAT832"
            Case 120
                Return "HAT833"
            Case 121
                Return "HAT833S"
            Case 180
                Return "HAT880"
            Case 181
                Return "HAT880S"
            Case 20
                Return "HAT820"
            Case 21
                Return "HAT820S"
            Case 30
                Return "HAT828"
            Case 60
                Return "HAT860"
            Case 190
                Return "HAT881"
            Case 62
                Return "HAT860-S01"
            Case 130
                Return "HAT835"
            Case 131
                Return "HAT835S"
            Case 170
                Return "HMAT821"
            Case 171
                Return "HMAT821S"
            Case 211
                Return "HAT821SI"
            Case 61
                Return "HAT860S"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' These base members are empty hooks. The functions return False by default because nothing is
    ''' assigned, so a caller sees failure unless a subclass overrides them.
    ''' </summary>
    Public Overridable Sub LoadTree(ByRef TV As TreeView)
    End Sub

    Public Overridable Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
    End Sub

    Public Overridable Sub Main_Cycle()
    End Sub

    Public Overridable Function SaveFile(ByVal FileName As String) As Boolean
    End Function

    Public Overridable Function LoadFile(ByVal FileName As String) As Boolean
    End Function

    Public Overridable Function ConvertConfigFile(ByVal Filename As String, ByVal tempStr As String) As Boolean
    End Function

    ''' <summary>
    ''' Applies the language first to the given form and then to each of its current MDI children.
    ''' Forms opened afterwards are not touched by this call.
    ''' </summary>
    Public Sub changeLanguage(ByVal languageName As String, ByVal frm As Form)
        Dim childFrm As Form
        Try
            LanguageHelper.SetLanguage(languageName, frm)
            For Each childFrm In frm.MdiChildren
                LanguageHelper.SetLanguage(languageName, childFrm)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Folds one byte into the 16-bit register CRCH:CRCL. The byte is XORed into the low half, then
    ''' the register is shifted right eight times. Whenever the bit shifted out was 1, the register
    ''' is XORed with &amp;HA001 (&amp;HA0 high, &amp;H01 low). Example from a zero register with Va
    ''' = 1: CRCL becomes 1, and the first pass shifts to 0000 and XORs to CRCH = &amp;HA0, CRCL =
    ''' &amp;H01.
    ''' </summary>
    Public Shared Sub Calc_CRC(ByVal Va As Byte)
        CRCL = CRCL Xor Va
        For i = 0 To 7
            ' Tests bit 0 before ShiftR discards it. The decision is made on the bit that is about
            ' to be shifted out.
            If CRCL And &H1 Then
                ShiftR(CRCH, CRCL)
                CRCH = CRCH Xor &HA0
                CRCL = CRCL Xor &H1
            Else
                ShiftR(CRCH, CRCL)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shifts the 16-bit value VH:VL right by one bit, carrying bit 0 of VH into bit 7 of VL.
    ''' Example: VH = &amp;H01, VL = &amp;H03 becomes VH = &amp;H00, VL = &amp;H81.
    ''' </summary>
    Public Shared Sub ShiftR(ByRef VH As Byte, ByRef VL As Byte)
        VL = VL \ 2
        If VH And &H1 Then
            VL = VL Or &H80
        End If
        VH = VH \ 2
    End Sub

    ''' <summary>
    ''' 延时
    ''' </summary>
    Public Shared Sub DelayTime(num As Long)
        ' Busy-waits for num milliseconds: DateTime ticks are 100 ns, so num = 50 waits until
        ' 500000 ticks have passed. DoEvents keeps the UI responsive while waiting, so other event
        ' handlers, including ones that call this method again, can run before it returns.
        Dim D1 As DateTime = Date.Now
        Dim D2 As DateTime
        Do
            Application.DoEvents()
            D2 = Date.Now
            '10000ticks约为1毫秒
        Loop While (D2.Ticks - D1.Ticks) < num * 10000
    End Sub

    ''' <summary>
    ''' 打开HAT800Series程序
    ''' </summary>
    Public Shared Sub OpenHAT800Series()
        Try
            ' Starts HAT800.exe from the application folder only when the file exists. Any launch
            ' error is swallowed, so the caller gets no failure signal.
            Dim filepath As String = Application.StartupPath + "\HAT800.exe"
            If (FileIO.FileSystem.FileExists(filepath)) Then
                System.Diagnostics.Process.Start(filepath)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Public Shared closeWithNoAlert As Boolean = False

    ''' <summary>
    ''' 调试信息输出
    ''' </summary>
    ''' <param name="msg">调试信息</param>
    Public Shared Sub debugPrint(ByVal msg As String, Optional exceptionFlag As Boolean = False)
        ' Log.txt is only ever appended to here, never created. If the file does not exist,
        ' messages go only to the debug output.
        Dim LogFilePath As String = ""
        Dim LogExceptFilePath As String = ""
        If exceptionFlag Or debugLogFile Then
            LogFilePath = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\Log.txt"
        End If
        ' Exception messages bypass debugFlag and debugLogFile. With debugException set they
        ' always go to LogException.txt, and also to Log.txt when that file exists.
        If exceptionFlag And debugException Then
            Debug.Print(msg)
            Try
                LogExceptFilePath = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\LogException.txt"
                ' Rotation: above 524288 bytes (512 KiB) the log is copied to its full path plus a
                ' yyyyMMddHHmmss stamp and ".txt", then truncated to empty before the new line is
                ' appended.
                If File.Exists(LogExceptFilePath) AndAlso FileLen(LogExceptFilePath) > 524288 Then
                    FileCopy(LogExceptFilePath, LogExceptFilePath & Format(Now(), "yyyyMMddHHmmss").ToString & ".txt")
                    File.Create(LogExceptFilePath).Close()
                End If
                File.AppendAllText(LogExceptFilePath, msg & vbCrLf)
                If File.Exists(LogFilePath) Then
                    If FileLen(LogFilePath) > 524288 Then
                        FileCopy(LogFilePath, LogFilePath & Format(Now(), "yyyyMMddHHmmss").ToString & ".txt")
                        File.Create(LogFilePath).Close()
                    End If
                    File.AppendAllText(LogFilePath, msg & vbCrLf)
                End If
            Catch ex As Exception

            End Try
        Else
            ' Non-exception messages need debugFlag for debug output and debugLogFile as well for
            ' the file.
            If Not debugFlag Then Exit Sub
            Debug.Print(msg)
            If Not debugLogFile Then Exit Sub
            Try
                If File.Exists(LogFilePath) Then
                    If FileLen(LogFilePath) > 524288 Then
                        FileCopy(LogFilePath, LogFilePath & Format(Now(), "yyyyMMddHHmmss").ToString & ".txt")
                        File.Create(LogFilePath).Close()
                    End If
                    File.AppendAllText(LogFilePath, msg & vbCrLf)
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' These three switches default to True and gate every branch of debugPrint.
    ''' </summary>
    Public Shared debugFlag As Boolean = True
    Public Shared debugLogFile As Boolean = True
    Public Shared debugException As Boolean = True
    ''' <summary>
    ''' 信息显示
    ''' 功能 0 提示
    ''' </summary>
    Public Shared info_Text_C() As String = {"提示"}
    Public Shared info_Text_TW() As String = {"提示"}
    Public Shared info_Text_E() As String = {"Info"}
    ''' <summary>
    ''' Chooses the string table from the shared Language value. 英文 and any unknown value fall
    ''' through to the English table.
    ''' </summary>
    Public Shared Function Info(ByVal inftxt As info_Text) As String
        If Language = _Language.简体中文 Then
            Return info_Text_C(inftxt)
        ElseIf Language = _Language.繁体中文 Then
            Return info_Text_TW(inftxt)
        Else
            Return info_Text_E(inftxt)
        End If
    End Function

    Public Shared Sub MsgboxShow(ByRef msg As String)
        UI_MsgboxShow(msg)
    End Sub

    Public Enum info_Text
        提示 = 0
    End Enum

    ''' <summary>
    ''' Shows an information box titled with the localized info_Text.提示 string. It does not marshal
    ''' to the UI thread.
    ''' </summary>
    Public Shared Sub UI_MsgboxShow(ByVal str As String)
        MsgBox(str, MsgBoxStyle.Information, Info(info_Text.提示))


    End Sub
    'UI
    Public Shared ProBarCurrentValue As Integer = 0
    Public Shared Sub ProgressBarShow(value As Integer)
        UI_ProgressBarShow(value)
    End Sub
    ''' <summary>
    ''' A negative value hides the bar and resets it to 0. Any other value shows it and must lie
    ''' within the bar's Minimum and Maximum, otherwise setting Value throws. ProBarCurrentValue
    ''' keeps the raw value, including negatives. Unlike ExitButtonShow, this does not marshal to
    ''' the UI thread, so it must be called from it.
    ''' </summary>
    Public Shared Sub UI_ProgressBarShow(ByVal value As Integer)
        If (value < 0) Then
            ProgressBar.Value = 0
            ProgressBar.Visible = False
        Else
            ProgressBar.Visible = True
            ProgressBar.Value = value
        End If
        ProBarCurrentValue = value
    End Sub

    ''' <summary>
    ''' Runs UI_Set_fr_From on the thread that owns Frm_MDI, so it can be called from a background
    ''' thread.
    ''' </summary>
    Public Shared Sub FromRefresh()
        If Frm_MDI.InvokeRequired Then
            Frm_MDI.Invoke(New De_Set_fr_From(AddressOf UI_Set_fr_From))
        Else
            UI_Set_fr_From()
        End If
    End Sub
    ''' <summary>
    ''' Hiding and then showing the current child form makes it show again. A disposed form is
    ''' skipped, because touching it would throw.
    ''' </summary>
    Public Shared Sub UI_Set_fr_From()
        If Not fr Is Nothing AndAlso Not fr.IsDisposed Then
            fr.Visible = False
            fr.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' 显示ButtonCancel
    ''' </summary>
    Public Shared Sub ExitButtonShow(ByVal isShow As Boolean)
        ' Marshals to the button's UI thread, passing isShow through as the single Invoke
        ' argument.
        If (ButtonCancel.InvokeRequired) Then
            ButtonCancel.Invoke(New De_Set_Button(AddressOf Set_Button), New Object() {isShow})
        Else
            Set_Button(isShow)
        End If
    End Sub
    ''' <summary>
    ''' 显示ButtonCancel辅助方法
    ''' </summary>
    Public Shared Sub Set_Button(ByVal isShow As Boolean)
        If isShow Then
            ButtonCancel.Visible = True
        Else
            ButtonCancel.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' When called off the UI thread, it invokes itself on the label's thread. On that second call
    ''' InvokeRequired is False, so the text is set directly.
    ''' </summary>
    Public Shared Sub SetLabelText(ByVal Lb As Label, ByVal str As String)
        If (Lb.InvokeRequired) Then
            Lb.Invoke(New De_SetLabelText(AddressOf SetLabelText), New Object() {Lb, str})
        Else
            Lb.Text = str
        End If
    End Sub
    Public Shared Sub OpenHAT800()
        Try
            Dim filepath As String = Application.StartupPath + "\HAT800.exe"
            If (FileIO.FileSystem.FileExists(filepath)) Then
                System.Diagnostics.Process.Start(filepath)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The delegate signatures must match the methods passed with AddressOf in the Invoke calls
    ''' above.
    ''' </summary>
    Public Delegate Sub De_ChangeTreeview()
    Public Delegate Sub De_MsgboxShow(ByVal str As String)
    Public Delegate Sub De_ProgressBarShow(ByVal value As Integer)
    Public Delegate Sub De_SetLabelText(ByVal Lb As Label, ByVal str As String)
    Public Delegate Sub De_Set_Button(ByVal isShow As Boolean)
    Public Delegate Sub De_Set_fr_From()

    ''' <summary>
    ''' The numeric values must stay equal to the codes in getContrType, because both translate the
    ''' same device codes.
    ''' </summary>
    Public Enum Enum_ContrName
        HAT700BI = 0
        HAT700I = 1
        HAT700B = 2
        HAT700 = 3
        HAT700S = 4
        HAT821 = 100
        HAT821S = 101
        HAT832 = 110
        HAT833 = 120
        HAT833S = 121
        HAT880 = 180
        HAT880S = 181
        HAT820 = 20
        HAT820S = 21
        HAT828 = 30
        HAT860 = 60
        HAT860S = 61
        HAT881 = 190
        HAT860S01 = 62
        HAT835 = 130
        HAT835S = 131
        HMAT821 = 170
        HMAT821S = 171
        HAT821SI = 211
    End Enum

    Public Enum _ComType
        COM = 1
        USB = 2
        TCP_IP = 3
        Cloud = 4
    End Enum

    Public Enum _Language
        简体中文 = 0
        英文 = 1
        繁体中文 = 2
    End Enum

End Class

''' <summary>
''' Re-applies designer resource strings to a form tree for a chosen culture. The form itself uses
''' the "$this" key and each control or tool strip item uses its Name.
''' </summary>
Public Class LanguageHelper
    ''' <summary>
    ''' 处理各窗体元素的语言转换，语言包括"zh-CN","en-US"
    ''' 窗体的文字在窗体设计器的资源文件里设置，默认情况的名字为String.zh-CN、String.en-US
    '''   String为窗体名字
    ''' 窗体应构造函数中写入 LanguageHelper.SetLanguage("zh-CN", Me)
    ''' 窗体上其他控件的文本更换时调用 ApplyResource
    ''' </summary>
    ''' <param name="languageName">语言名字</param>
    ''' <param name="frm">窗体</param>
    Public Shared Function SetLanguage(ByVal languageName As String, ByVal frm As Form) As Boolean
        Try
            ' Both cultures are set on the calling thread. This changes resource lookup and also
            ' number and date formatting on that thread. An unknown culture name makes
            ' GetCultureInfo throw, and the function then returns False before anything changes.
            System.Threading.Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)
            Dim resources As New System.ComponentModel.ComponentResourceManager(frm.GetType())
            resources.ApplyResources(frm, "$this")
            ApplyResouce(frm, resources)

            Return True
        Catch ex As Exception
            Return False

        End Try

    End Function


    ''' <summary>
    ''' Walks every child control depth-first. A control whose Name has no resource entries keeps
    ''' its current values.
    ''' </summary>
    Private Shared Sub ApplyResouce(ByVal control As Control, ByVal res As System.ComponentModel.ComponentResourceManager)
        For Each ctl As Control In control.Controls
            res.ApplyResources(ctl, ctl.Name)
            ApplyResouce(ctl, res)
            '特殊处理toolstrip，it ditn't refresh the children item text
            If ctl.GetType Is GetType(ToolStrip) Or ctl.GetType.IsSubclassOf(GetType(ToolStrip)) Then

                ' The cast makes overload resolution choose the ToolStrip overload rather than
                ' recursing into this Control one again.
                ApplyResouce(CType(ctl, ToolStrip), res)
            End If
        Next
    End Sub

    Private Shared Sub ApplyResouce(ByVal toolstrip As ToolStrip, ByVal resources As System.ComponentModel.ComponentResourceManager)
        If toolstrip.Items.Count > 0 Then
            For Each item As ToolStripItem In toolstrip.Items
                ApplyResouce(item, resources)
            Next
        End If
    End Sub
    ''' <summary>
    ''' 递归处理toolstrip项的语言，包括各层子项
    ''' </summary>
    Private Shared Sub ApplyResouce(ByVal item As ToolStripItem, ByVal resources As System.ComponentModel.ComponentResourceManager)
        resources.ApplyResources(item, item.Name)

        ' Drop-down items such as menu items hold nested DropDownItems, so this recursion reaches
        ' submenus at any depth.
        If item.GetType().IsSubclassOf(GetType(ToolStripDropDownItem)) Then
            Dim downitem As ToolStripDropDownItem
            downitem = item
            If downitem.DropDownItems.Count > 0 Then
                For Each downitem2 As ToolStripItem In downitem.DropDownItems
                    ApplyResouce(downitem2, resources)
                Next
            End If

        End If

    End Sub


End Class
