Imports NorleNix

''' <summary>
''' 实时数据窗口：监视数据（RealTimeData）中指定序号的数据，每个一行，名称取寄存器表 Monitor。
''' 打开时开始读实时数据（ComCmd.RMonitorConfig），关闭时停止；Timer1 刷新显示。
''' </summary>
Public Class Frm_MonitorRows
    Inherits Form

    ''' <summary>
    ''' Enabled on Load and stopped on close; each tick rewrites only the value column from
    ''' RealTimeData.
    ''' </summary>
    Friend WithEvents Timer1 As New Timer
    ''' <summary>
    ''' Monitor indexes to show; row k of Grid always belongs to Idx(k), which Timer1_Tick relies
    ''' on.
    ''' </summary>
    Protected Idx() As Integer
    Protected Grid As New DataGridView

    Public Sub New(ByVal idx() As Integer)
        Me.Idx = idx
        Me.ClientSize = New Drawing.Size(520, 480)
        Grid.Dock = DockStyle.Fill
        Grid.ReadOnly = True
        ' Without the blank new-row line the grid holds exactly one row per index, so Rows(k) in
        ' the tick stays in range.
        Grid.AllowUserToAddRows = False
        Grid.RowHeadersVisible = False
        Grid.ColumnCount = 3
        Grid.Columns(0).Width = 80
        Grid.Columns(1).Width = 240
        Grid.Columns(2).Width = 120
        For Each i In idx
            ' The address column is Addr_Monitor plus the index (index 5 shows Addr_Monitor + 5);
            ' the value cell stays empty until the first tick.
            Grid.Rows.Add(CStr(Addr_Monitor + i), [Enum].GetName(GetType(Monitor), i), "")
        Next
        Me.Controls.Add(Grid)
        Timer1.Interval = 1000
    End Sub

    Private Sub Frm_MonitorRows_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Common.Language = Common._Language.英文 Then
            Grid.Columns(0).HeaderText = "Address"
            Grid.Columns(1).HeaderText = "Item"
            Grid.Columns(2).HeaderText = "Value"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Grid.Columns(0).HeaderText = "地址"
            Grid.Columns(1).HeaderText = "項目"
            Grid.Columns(2).HeaderText = "數值"
        Else
            Grid.Columns(0).HeaderText = "地址"
            Grid.Columns(1).HeaderText = "项目"
            Grid.Columns(2).HeaderText = "数值"
        End If
        ' Live-data reading is switched on here, and this window switches it off again in
        ' FormClosed.
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        ComCmd.times = 0
        Timer1.Enabled = True
        ' Called at once so values show without waiting for the first 1000 ms interval.
        Timer1_Tick(sender, e)
    End Sub

    Private Sub Frm_MonitorRows_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Public Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        For k = 0 To Idx.Length - 1
            ' While either error flag is set, every row shows "---" rather than a stale
            ' RealTimeData value.
            If Common.Com_Err Or Common.ComData_Err Then
                Grid.Rows(k).Cells(2).Value = "---"
            Else
                Grid.Rows(k).Cells(2).Value = CStr(RealTimeData(Idx(k)))
            End If
        Next
    End Sub
End Class

'电力监控1：S1/S2 电压、频率，S1 电流、功率
Public Class Frm_Power_820SI
    Inherits Frm_MonitorRows
    Public Sub New()
        ' Range(0, 83) gives indexes 0 to 82; those whose Monitor name starts with 保留 are dropped,
        ' so their rows never appear.
        MyBase.New(Enumerable.Range(0, 83).Where(Function(i) Not [Enum].GetName(GetType(Monitor), i).StartsWith("保留")).ToArray())
    End Sub
End Class

'电力监控2：S2 电流、功率
Public Class Frm_Power_820SI_2
    Inherits Frm_MonitorRows
    Public Sub New()
        ' Indexes 166 to 203, 38 rows, all shown without filtering.
        MyBase.New(Enumerable.Range(166, 38).ToArray())
    End Sub
End Class

''' <summary>
''' 负载合分闸控制：L1/L2 各 12 个负载开关的合闸、分闸遥控按钮（Fun_05 路r负载n合闸/分闸控制），
''' 与实时监控窗口的遥控按钮相同，由工作循环发送。
''' </summary>
Public Class Frm_LoadCtr
    Inherits Form

    Friend WithEvents Timer1 As New Timer
    Protected Panel As New FlowLayoutPanel
    Friend Buttons As New List(Of Button)

    Public Sub New()
        Me.ClientSize = New Drawing.Size(640, 480)
        Panel.Dock = DockStyle.Fill
        Panel.AutoScroll = True
        ' One button per Fun_05 value from the first to the last named code, inclusive, in enum
        ' order.
        For code As Integer = Fun_05.路1负载1合闸控制 To Fun_05.路2负载12分闸控制
            Dim b As New Button
            b.Width = 150
            ' The code kept in Tag is what the click handler passes on.
            b.Tag = code
            b.Text = [Enum].GetName(GetType(Fun_05), code)
            AddHandler b.Click, AddressOf LoadButton_Click
            Buttons.Add(b)
            Panel.Controls.Add(b)
        Next
        Me.Controls.Add(Panel)
        Timer1.Interval = 1000
    End Sub

    Private Sub LoadButton_Click(sender As Object, e As EventArgs)
        ' The click sends nothing itself; it only sets shared values for the work loop.
        ' RemoteControl gets the code plus one, so a Tag of 3 is stored as 4.
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = CInt(CType(sender, Button).Tag) + 1
        WorkNum = 8
    End Sub

    Private Sub Frm_LoadCtr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        ComCmd.times = 0
        Timer1.Enabled = True
        Timer1_Tick(sender, e)
    End Sub

    Private Sub Frm_LoadCtr_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The whole button panel is disabled while a communication error flag is set, so no
        ' command can be queued then.
        Panel.Enabled = Not (Common.Com_Err Or Common.ComData_Err)
    End Sub
End Class

''' <summary>
''' 历史记录：读取/清除事件记录（由工作循环执行），读完后显示 Mod_Event.EventRecord
''' </summary>
Public Class Frm_Event
    Inherits Form

    Friend Grid As New DataGridView
    Friend WithEvents ButtonRead As New Button
    Friend WithEvents ButtonClear As New Button

    Public Sub New()
        Me.ClientSize = New Drawing.Size(900, 480)
        Dim top As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
        top.Controls.Add(ButtonRead)
        top.Controls.Add(ButtonClear)
        Grid.Dock = DockStyle.Fill
        Grid.ReadOnly = True
        Grid.AllowUserToAddRows = False
        ' Four event columns plus the 18 measurement names set in Load; the header loops and the
        ' 22 values added in UI_ReadLog all need exactly 22 columns.
        Grid.ColumnCount = 22
        ' Grid is added before the top strip, so the docked button row keeps its height and the
        ' filled grid takes the rest.
        Me.Controls.Add(Grid)
        Me.Controls.Add(top)
    End Sub

    Private Sub Frm_Event_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim h() As String
        If Common.Language = Common._Language.英文 Then
            h = {"No.", "Event Type", "Event", "Time"}
            ButtonRead.Text = "Read Log"
            ButtonClear.Text = "Clear"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            h = {"序號", "事件類型", "事件", "時間"}
            ButtonRead.Text = "讀記錄"
            ButtonClear.Text = "清除記錄"
        Else
            h = {"序号", "事件类型", "事件", "时间"}
            ButtonRead.Text = "读记录"
            ButtonClear.Text = "清除记录"
        End If
        Dim v() As String = {"VA1", "VB1", "VC1", "VA2", "VB2", "VC2", "IA", "IB", "IC", "IA2", "IB2", "IC2", "F1", "F2", "PF", "PF2", "kW", "kW2"}
        For i = 0 To 3
            Grid.Columns(i).HeaderText = h(i)
        Next
        For i = 0 To v.Length - 1
            Grid.Columns(4 + i).HeaderText = v(i)
        Next
        ' Shows any records already held in EventRecord when the window opens.
        UI_ReadLog()
    End Sub

    Private Sub ButtonRead_Click(sender As Object, e As EventArgs) Handles ButtonRead.Click
        ClearDatagridView()
        ' The read is only requested here; new rows appear only when UI_ReadLog runs again after
        ' the records arrive.
        ComCmd.ReadEventLog = True
        ProgressBarShow(10)
    End Sub

    Private Sub ButtonClear_Click(sender As Object, e As EventArgs) Handles ButtonClear.Click
        ShowPassWordInPutClearHistory()
        ' The clear request is set only when the user confirms with OK.
        If MsgBox(Info(ParaSet_821SI.info_Text.清除历史记录提示), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, Info(ParaSet_821SI.info_Text.警告)) = MsgBoxResult.Ok Then
            ComCmd.ClrEventLog = True
        End If
    End Sub

    '显示读到的事件记录
    Public Sub UI_ReadLog()
        Grid.Rows.Clear()
        If Mod_Event.EventRecord Is Nothing Then Exit Sub
        For i = 0 To Mod_Event.EventRecord.Length - 1
            Dim r = Mod_Event.EventRecord(i)
            ' Entries without an event type are skipped, but the row number still follows the
            ' array position: if the third entry is empty, the numbers run 1, 2, 4.
            If r.EventType Is Nothing Then Continue For
            Grid.Rows.Add(CStr(i + 1), r.EventType, r.EventItem, r.EventTime, r.VA1, r.VB1, r.VC1, r.VA2, r.VB2, r.VC2,
                          r.IA, r.IB, r.IC, r.IA2, r.IB2, r.IC2, r.Frequency1, r.Frequency2, r.PF, r.PF2, r.kW, r.kW2)
        Next
    End Sub

    Public Sub ClearDatagridView()
        Grid.Rows.Clear()
    End Sub
End Class

''' <summary>
''' 黑匣子记录的详细数据：Tag 为 MoreEventRecord_Small（60 组数据）
''' </summary>
Public Class Frm_Data
    Inherits Form

    Friend Grid As New DataGridView

    Public Sub New()
        Me.ClientSize = New Drawing.Size(900, 480)
        Grid.Dock = DockStyle.Fill
        Grid.ReadOnly = True
        Grid.AllowUserToAddRows = False
        Me.Controls.Add(Grid)
    End Sub

    Private Sub Frm_Data_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Headers come from Display_Item_C whatever the language, followed by S1 and S2; the 18
        ' values per row line up with them only when it holds 16 names.
        Dim h As New List(Of String)(Display_Item_C)
        h.AddRange({"S1", "S2"})
        Grid.ColumnCount = h.Count
        For i = 0 To h.Count - 1
            Grid.Columns(i).HeaderText = h(i)
        Next
        ' Tag must hold a _MoreEventRecord_Small array; any other Tag leaves only the headers.
        Dim recs = TryCast(Me.Tag, _MoreEventRecord_Small())
        If recs Is Nothing Then Exit Sub
        For Each r In recs
            Grid.Rows.Add(r.VA1, r.VB1, r.VC1, r.VA2, r.VB2, r.VC2, r.IA, r.IB, r.IC, r.IA2, r.IB2, r.IC2,
                          r.频率1, r.频率2, r.功率因数, r.功率, r.S1电压情况, r.S2电压情况)
        Next
    End Sub
End Class

''' <summary>
''' 数据校准：显示校准系数（JZCSData，工作循环在 ComCmd.ReadJZData 时读取），
''' 写入时把改动的系数放入 JZDataBuf，未改动的为 65535（不写），由工作循环写入 9000 起的寄存器。
''' </summary>
Public Class Frm_Adjust
    Inherits Form

    Friend WithEvents Timer1 As New Timer
    Friend WithEvents ButtonWrite As New Button
    ''' <summary>
    ''' Rows(k) edits Adjust value k+1 and is compared with JZCSData(k+1) when writing.
    ''' </summary>
    Protected Rows As New List(Of UserControl.EditConfig_)
    ''' <summary>
    ''' Set once the read coefficients have been copied in, so later ticks don't overwrite the
    ''' user's edits.
    ''' </summary>
    Private Shown As Boolean

    Public Sub New()
        Me.ClientSize = New Drawing.Size(720, 480)
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
        p.Controls.Add(ButtonWrite)
        ' Starts at 1 and stops before 总数, so neither value 0 nor 总数 gets an editor.
        For i = 1 To Adjust.总数 - 1
            Dim ed As New UserControl.EditConfig_
            ed.Name = "EditConfig_" & i
            ed.CName = [Enum].GetName(GetType(Adjust), i)
            Rows.Add(ed)
            p.Controls.Add(ed)
        Next
        Me.Controls.Add(p)
        Timer1.Interval = 500
    End Sub

    Private Sub Frm_Adjust_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Common.Language = Common._Language.英文 Then
            ButtonWrite.Text = "Write"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            ButtonWrite.Text = "寫入"
        Else
            ButtonWrite.Text = "写入"
        End If
        ' Clearing JZCSFlag makes the timer wait for the fresh read that ReadJZData requests
        ' below.
        JZCSFlag = False
        Shown = False
        ComCmd.ReadJZData = True
        Timer1.Enabled = True
    End Sub

    Private Sub Frm_Adjust_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.ReadJZData = False
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If JZCSFlag And Not Shown Then
            For k = 0 To Rows.Count - 1
                Rows(k).CValue = JZCSData(k + 1)
            Next
            Shown = True
        End If
    End Sub

    Private Sub ButtonWrite_Click(sender As Object, e As EventArgs) Handles ButtonWrite.Click
        ShowPassWordInPutAdjust()
        ' A nonzero WriteJZData is treated as a write already queued, and the click then does
        ' nothing.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ReDim JZDataBuf(Adjust.总数 - 1)
        For j = 0 To UBound(JZDataBuf)
            ' 65535 marks a coefficient as unchanged; index 0 has no editor and so always stays
            ' 65535.
            JZDataBuf(j) = 65535
        Next
        For k = 0 To Rows.Count - 1
            ' Only edited values replace the marker: if only Rows(2) changed to 1200, JZDataBuf(3)
            ' is 1200 and every other entry is 65535.
            If Rows(k).CValue <> JZCSData(k + 1) Then JZDataBuf(k + 1) = Rows(k).CValue
        Next
        ComCmd.WriteJZData = Addr_Adjust_9000
        ' Clearing both makes the timer reload the editors once the next coefficient read sets
        ' JZCSFlag.
        Shown = False
        JZCSFlag = False
    End Sub
End Class
