' HAT828 监控窗口：电力监控 1/2、日期时间（实时量 RealTimeData 1000 起），历史记录，黑匣子记录

''' <summary>
''' 实时量窗口：显示 RealTimeData 的一段，每个实时量一行（名称或寄存器地址、数值）
''' 打开时开始实时读取（ComCmd.RMonitorConfig、Timer1），关闭时停止
''' </summary>
Public Class Frm_LiveWords
    Inherits Form

    ''' <summary>
    ''' Each tick repaints the list from RealTimeData. The timer sends nothing to the controller
    ''' itself.
    ''' </summary>
    Protected WithEvents Timer1 As New Timer With {.Interval = 500}
    Protected ReadOnly List As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
    ''' <summary>
    ''' RealTimeData index shown on the first row; row k shows index First + k.
    ''' </summary>
    Protected ReadOnly First As Integer
    Protected ReadOnly Names As Dictionary(Of Integer, String)
    ''' <summary>
    ''' Number of decimal places per RealTimeData index. Indexes that are missing show as plain
    ''' integers.
    ''' </summary>
    Protected ReadOnly Scale As Dictionary(Of Integer, Integer)

    ''' <summary>
    ''' Builds one row per index from first to first + count - 1. names must not be Nothing because
    ''' TryGetValue is called on it; scale may be Nothing and then becomes an empty map.
    ''' </summary>
    Public Sub New(ByVal first As Integer, ByVal count As Integer, ByVal names As Dictionary(Of Integer, String), Optional ByVal scale As Dictionary(Of Integer, Integer) = Nothing)
        Me.First = first
        Me.Names = names
        Me.Scale = If(scale, New Dictionary(Of Integer, Integer))
        List.Columns.Add("", 200)
        List.Columns.Add("", 120)
        For i = first To first + count - 1
            Dim caption As String = Nothing
            ' A row with no name shows its register number instead. For example, index 51 shows
            ' Addr_Monitor + 51.
            If Not names.TryGetValue(i, caption) Then caption = CStr(Addr_Monitor + i)
            List.Items.Add(New ListViewItem(New String() {caption, "---"}))
        Next
        Controls.Add(List)
        ClientSize = New Drawing.Size(480, 520)
    End Sub

    Private Sub Frm_LiveWords_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The window relies on this shared flag for RealTimeData to keep changing. times is reset
        ' so each opening starts its count from 0.
        ComCmd.RMonitorConfig = True
        ComCmd.times = 0
        Timer1.Enabled = True
    End Sub

    Private Sub Frm_LiveWords_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        ' The flag is shared, so closing any one of these windows clears it for every other
        ' live-data window still open.
        ComCmd.RMonitorConfig = False
    End Sub

    ''' <summary>
    ''' 通讯错误或型号不符时显示 "---"；否则显示实时量（有小数位的除以 10^位数）
    ''' </summary>
    Public Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' If either error flag is set or the configured and monitored model names differ, every
        ' row shows "---" rather than stale values.
        Dim bad As Boolean = ComData_Err Or Com_Err Or (ContrConfigName <> ContrMonitorName)
        For k = 0 To List.Items.Count - 1
            Dim i As Integer = First + k
            Dim point As Integer = 0
            ' TryGetValue leaves point at 0 when the index has no entry, which selects the integer
            ' branch.
            Scale.TryGetValue(i, point)
            If bad Then
                List.Items(k).SubItems(1).Text = "---"
            ElseIf point = 0 Then
                List.Items(k).SubItems(1).Text = CStr(RealTimeData(i))
            Else
                ' The value is divided by 10 to the power of point and formatted with that many
                ' decimals. For example, RealTimeData(40) = 123 with point 1 shows "12.3"; with
                ' point 2 it would show "1.23".
                List.Items(k).SubItems(1).Text = Format(RealTimeData(i) / 10 ^ point, "0." & New String("0"c, point))
            End If
        Next
    End Sub
End Class

''' <summary>电力监控1：实时量 0-49（S1/S2 电压、电流，名称同校准窗口）</summary>
Public Class Frm_Power_828 : Inherits Frm_LiveWords
    Public Sub New()
        ' Rows 0–49 of RealTimeData; the three currents IA, IB and IC are shown with one decimal
        ' place.
        MyBase.New(0, 50, New Dictionary(Of Integer, String) From {
            {0, "S1 U12"}, {1, "S1 U23"}, {2, "S1 U31"}, {3, "S1 U1"}, {4, "S1 U2"}, {5, "S1 U3"},
            {13, "S3 U1"},
            {20, "S2 U12"}, {21, "S2 U23"}, {22, "S2 U31"}, {23, "S2 U1"}, {24, "S2 U2"}, {25, "S2 U3"},
            {40, "IA"}, {41, "IB"}, {42, "IC"}},
            New Dictionary(Of Integer, Integer) From {{40, 1}, {41, 1}, {42, 1}})
    End Sub
End Class

''' <summary>电力监控2：实时量 50-99（电池电压、温度，名称同校准窗口）</summary>
Public Class Frm_Power_828_2 : Inherits Frm_LiveWords
    Public Sub New()
        ' Rows 50–99; Temp and Battery are shown with one decimal place, so a raw 256 reads 25.6.
        MyBase.New(50, 50, New Dictionary(Of Integer, String) From {{78, "Temp"}, {80, "Battery"}},
                   New Dictionary(Of Integer, Integer) From {{78, 1}, {80, 1}})
    End Sub
End Class

''' <summary>
''' 日期/时间：显示控制器时间（实时量 100-106：年 月 日 星期 时 分 秒），
''' 设置时间或与电脑时间同步（写入 Addr_Monitor + 100 起 7 个字，由工作循环第 6 步发送；同 HAT861 的同名窗口）
''' </summary>
Public Class Frm_DateTime : Inherits Frm_LiveWords
    Friend WithEvents DateTimePicker1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
    Friend WithEvents DateTimePicker2 As New DateTimePicker With {.Format = DateTimePickerFormat.Time, .ShowUpDown = True}
    Friend WithEvents TimeSet_Command As New Button With {.AutoSize = True}
    Friend WithEvents PCTime_Command As New Button With {.AutoSize = True}

    Public Sub New()
        ' Seven rows for indices 100–106. The name map is empty, so every caption is the register
        ' number.
        MyBase.New(100, 7, New Dictionary(Of Integer, String))
        Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        bar.Controls.AddRange(New Control() {DateTimePicker1, DateTimePicker2, TimeSet_Command, PCTime_Command})
        ' Added after the filled list, so docking places this bar at the top first and the list
        ' fills the rest.
        Controls.Add(bar)
    End Sub

    Private Sub Frm_DateTime_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Language = _Language.简体中文 Then
            TimeSet_Command.Text = "设置" : PCTime_Command.Text = "与电脑时间同步"
        ElseIf Language = _Language.繁体中文 Then
            TimeSet_Command.Text = "設置" : PCTime_Command.Text = "與電腦時間同步"
        Else
            TimeSet_Command.Text = "Set" : PCTime_Command.Text = "Sync With PC"
        End If
    End Sub

    ''' <summary>
    ''' The password dialog appears only for Admin or AdjustConfig, and the code goes on whatever it
    ''' returns. A non-zero WriteJZData means a write is still pending, so the click is ignored.
    ''' </summary>
    Private Sub TimeSet_Command_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeSet_Command.Click
        Call Common_828.ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(6)
        ' Substring(2) keeps the digits after the first two, so 2024 becomes "24" and Val turns it
        ' into 24.
        JZDataBuf(0) = Val(DateTimePicker1.Value.Year.ToString.Substring(2))
        JZDataBuf(1) = DateTimePicker1.Value.Month
        JZDataBuf(2) = DateTimePicker1.Value.Day
        ' The weekday word is sent as &HFFFF, and JZFFFFEnable is set alongside it.
        JZDataBuf(3) = &HFFFF
        JZDataBuf(4) = DateTimePicker2.Value.Hour
        JZDataBuf(5) = DateTimePicker2.Value.Minute
        JZDataBuf(6) = DateTimePicker2.Value.Second
        JZFFFFEnable = True
        ' Setting the target address is the last step, so the whole buffer is filled before
        ' WriteJZData becomes non-zero.
        ComCmd.WriteJZData = Addr_Monitor + 100
    End Sub

    Private Sub PCTime_Command_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCTime_Command.Click
        Call Common_828.ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(6)
        ' One snapshot of Now gives all seven words the same instant, so the seconds cannot roll
        ' over between reads.
        Dim pcNow As DateTime = Now
        JZDataBuf(0) = Val(pcNow.Year.ToString.Substring(2))
        JZDataBuf(1) = pcNow.Month
        JZDataBuf(2) = pcNow.Day
        JZDataBuf(3) = &HFFFF
        JZDataBuf(4) = pcNow.Hour
        JZDataBuf(5) = pcNow.Minute
        JZDataBuf(6) = pcNow.Second
        JZFFFFEnable = True
        ComCmd.WriteJZData = Addr_Monitor + 100
    End Sub
End Class

''' <summary>
''' 历史记录：读取（工作循环第 7 步）后显示事件记录，清除（第 8 步）后清空
''' </summary>
Public Class Frm_Event
    Inherits Form

    Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Friend WithEvents BtnRead As New Button With {.AutoSize = True}
    Friend WithEvents BtnClear As New Button With {.AutoSize = True}

    Public Sub New()
        Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        bar.Controls.AddRange(New Control() {BtnRead, BtnClear})
        ' Column order must match the argument order of Grid.Rows.Add in UI_ReadLog.
        Grid.Columns.Add("EventType", "EventType")
        Grid.Columns.Add("EventItem", "EventItem")
        Grid.Columns.Add("EventTime", "EventTime")
        For Each c In {"VA1", "VB1", "VC1", "VA2", "VB2", "VC2", "IA", "IB", "IC", "Frequency1", "Frequency2", "PF", "kW", "VoltStatus1", "VoltStatus2"}
            Grid.Columns.Add(c, c)
        Next
        Controls.Add(Grid)
        Controls.Add(bar)
        ClientSize = New Drawing.Size(900, 520)
    End Sub

    Private Sub Frm_Event_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Language = _Language.简体中文 Then
            BtnRead.Text = "读取" : BtnClear.Text = "清除"
        ElseIf Language = _Language.繁体中文 Then
            BtnRead.Text = "讀取" : BtnClear.Text = "清除"
        Else
            BtnRead.Text = "Read" : BtnClear.Text = "Clear"
        End If
    End Sub

    Private Sub BtnRead_Click(sender As Object, e As EventArgs) Handles BtnRead.Click
        ' Only raises the request flag; the grid is filled later when UI_ReadLog is called.
        ComCmd.ReadEventLog = True
    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        If MsgBox(Common_828.Info(ParaSet_828.info_Text.清除历史记录提示), MsgBoxStyle.OkCancel, Common_828.Info(ParaSet_828.info_Text.提示)) = MsgBoxResult.Ok Then
            ' The clear request is raised only when the user confirms with OK.
            ComCmd.ClrEventLog = True
        End If
    End Sub

    ''' <summary>读取完成后由工作循环调用：显示 EventRecord</summary>
    Public Sub UI_ReadLog()
        Grid.Rows.Clear()
        If EventRecord Is Nothing Then Exit Sub
        For Each r In EventRecord
            ' Records whose EventType is Nothing are skipped, so the grid can have fewer rows than
            ' EventRecord.
            If r.EventType Is Nothing Then Continue For
            Grid.Rows.Add(r.EventType, r.EventItem, r.EventTime, r.VA1, r.VB1, r.VC1, r.VA2, r.VB2, r.VC2, r.IA, r.IB, r.IC,
                          r.Frequency1, r.Frequency2, r.PF, r.kW, r.VoltStatus1, r.VoltStatus2)
        Next
    End Sub

    ''' <summary>清除完成后由工作循环调用</summary>
    Public Sub ClearDatagridView()
        Grid.Rows.Clear()
    End Sub
End Class

''' <summary>
''' 黑匣子记录：读取最近的事件（工作循环第 14 步），选中一条后读取其 60 次采样，
''' 读完以采样数据（行按 Display_Item_C 的顺序）为 Tag 打开曲线分析窗口 Frm_ReadLog
''' </summary>
Public Class Frm_DataAnalysis
    Inherits Form

    ''' <summary>
    ''' MultiSelect is off, so SelectedItems(0) in BtnCurve_Click is the only selected row.
    ''' </summary>
    Friend WithEvents List As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False}
    Friend WithEvents BtnRead As New Button With {.AutoSize = True}
    Friend WithEvents BtnCurve As New Button With {.AutoSize = True}
    Friend WithEvents BtnClear As New Button With {.AutoSize = True}
    ''' <summary>最近打开的曲线分析窗口</summary>
    Friend CurveForm As Frm_ReadLog

    Public Sub New()
        Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        bar.Controls.AddRange(New Control() {BtnRead, BtnCurve, BtnClear})
        List.Columns.Add("", 60)
        List.Columns.Add("", 200)
        List.Columns.Add("", 120)
        List.Columns.Add("", 120)
        Controls.Add(List)
        Controls.Add(bar)
        ClientSize = New Drawing.Size(640, 480)
        ' These handlers stay subscribed until FormClosed removes them.
        AddHandler Mod_MoreEvent.ReadMoreOverEvent_Big, AddressOf ShowRecords
        AddHandler WorkMain_828.ReadMoreOverEvent_Small, AddressOf ShowCurve
    End Sub

    Private Sub Frm_DataAnalysis_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Language = _Language.简体中文 Then
            BtnRead.Text = "读取" : BtnCurve.Text = "曲线分析" : BtnClear.Text = "清除"
        ElseIf Language = _Language.繁体中文 Then
            BtnRead.Text = "讀取" : BtnCurve.Text = "曲線分析" : BtnClear.Text = "清除"
        Else
            BtnRead.Text = "Read" : BtnCurve.Text = "Curve Anlysis" : BtnClear.Text = "Clear"
        End If
    End Sub

    Private Sub Frm_DataAnalysis_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler Mod_MoreEvent.ReadMoreOverEvent_Big, AddressOf ShowRecords
        RemoveHandler WorkMain_828.ReadMoreOverEvent_Small, AddressOf ShowCurve
    End Sub

    Private Sub BtnRead_Click(sender As Object, e As EventArgs) Handles BtnRead.Click
        ComCmd.ReadMoreEventLog_Big = True
    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        If MsgBox(Common_828.Info(ParaSet_828.info_Text.清除历史记录提示), MsgBoxStyle.OkCancel, Common_828.Info(ParaSet_828.info_Text.提示)) = MsgBoxResult.Ok Then
            ComCmd.ClrMoreEventLog = True
        End If
    End Sub

    ''' <summary>选中记录：读取该记录的采样（工作循环第 14 步）</summary>
    Private Sub BtnCurve_Click(sender As Object, e As EventArgs) Handles BtnCurve.Click
        If List.SelectedItems.Count = 0 Then Exit Sub
        ' The row index doubles as the MoreEventRecord_Big index. This holds because ShowRecords
        ' adds rows in array order.
        selectID = List.SelectedItems(0).Index
        MoreEventRecord_SmallAddr = MoreEventRecord_Big(selectID).MoreEvent_SmallAddr
        ComCmd.ReadMoreEventLog_Small = True
    End Sub

    Private Sub List_DoubleClick(sender As Object, e As EventArgs) Handles List.DoubleClick
        BtnCurve_Click(sender, e)
    End Sub

    Public Sub ShowRecords()
        List.Items.Clear()
        If MoreEventRecord_Big Is Nothing Then Exit Sub
        For i = 0 To MoreEventRecord_Big.Length - 1
            Dim r = MoreEventRecord_Big(i)
            ' The first column numbers records from 1, so row index 0 shows "1".
            List.Items.Add(New ListViewItem(New String() {CStr(i + 1), r.EventType, r.EventDate, r.EventTime}))
        Next
    End Sub

    ''' <summary>
    ''' 采样数据：行 0-7 为 UA1 UB1 UC1 UA2 UB2 UC2 Fre.1 Fre.2（Display_Item_C 的顺序），列为 60 次采样
    ''' </summary>
    Public Shared Function CurveData() As Double(,)
        ' One column per sample in MoreEventRecord_Small. Only rows 0–7 are filled, so
        ' Display_Item_C needs at least eight entries.
        Dim n As Integer = MoreEventRecord_Small.Length
        Dim d(Display_Item_C.Length - 1, n - 1) As Double
        For i = 0 To n - 1
            Dim r = MoreEventRecord_Small(i)
            ' This order must stay in step with Display_Item_C, because row k of the result is
            ' read as item k.
            Dim v() As String = {r.VA1, r.VB1, r.VC1, r.VA2, r.VB2, r.VC2, r.频率1, r.频率2}
            For k = 0 To v.Length - 1
                ' Val reads the leading number of each string and gives 0 when there is none.
                d(k, i) = Val(v(k))
            Next
        Next
        Return d
    End Function

    Public Sub ShowCurve()
        ' Each call opens a new window. CurveForm keeps only the latest one, and earlier windows
        ' stay open.
        CurveForm = New Frm_ReadLog
        CurveForm.Tag = CurveData()
        CurveForm.Show()
    End Sub

    ''' <summary>清除完成后由工作循环调用</summary>
    Public Sub ClearLog_Handler()
        List.Items.Clear()
    End Sub
End Class
