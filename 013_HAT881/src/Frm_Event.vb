Imports NorleNix

''' <summary>
''' 历史记录（事件日志）：读取、清除事件记录（与 Frm_Event_835 相同的做法，表格在代码中建立）。
''' 主循环第 7 步读完后调用 UI_ReadLog，第 8 步清除后调用 ClearDatagridView。
''' </summary>
Public Class Frm_Event
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The module events may fire off the UI thread, so these delegates let UI_ReadLog and
    ''' UI_ClearDatagridView marshal the work onto the grid's thread with Invoke.
    ''' </summary>
    Public Delegate Sub De_ReadLog()
    Public Delegate Sub dClearDataGridView()

    Friend WithEvents DataGridView1 As New DataGridView
    Friend WithEvents Button1 As New Button   '读取
    Friend WithEvents Button3 As New Button   '清除
    Friend WithEvents Timer1 As New Timer
    Friend GroupBox2 As New Panel

    ''' <summary>
    ''' Column order matches the order of values ReadLog adds to each row. Linguister relabels
    ''' headers by position, so the three arrays must keep the same length and order.
    ''' </summary>
    Private Shared ReadOnly Cols_C() As String = {"序号", "事件类型", "事件项目", "时间", "UA1(V)", "UB1(V)", "UC1(V)", "UA2(V)", "UB2(V)", "UC2(V)",
        "IA(A)", "IB(A)", "IC(A)", "IA2(A)", "IB2(A)", "IC2(A)", "频率1(Hz)", "频率2(Hz)", "PF", "kW", "S1电压状态", "S2电压状态"}
    Private Shared ReadOnly Cols_TW() As String = {"序號", "事件類型", "事件項目", "時間", "UA1(V)", "UB1(V)", "UC1(V)", "UA2(V)", "UB2(V)", "UC2(V)",
        "IA(A)", "IB(A)", "IC(A)", "IA2(A)", "IB2(A)", "IC2(A)", "頻率1(Hz)", "頻率2(Hz)", "PF", "kW", "S1電壓狀態", "S2電壓狀態"}
    Private Shared ReadOnly Cols_E() As String = {"No.", "Event Type", "Event", "Time", "UA1(V)", "UB1(V)", "UC1(V)", "UA2(V)", "UB2(V)", "UC2(V)",
        "IA(A)", "IB(A)", "IC(A)", "IA2(A)", "IB2(A)", "IC2(A)", "Fre.1(Hz)", "Fre.2(Hz)", "PF", "kW", "S1 Status", "S2 Status"}

    Public Sub New()
        Me.ClientSize = New Drawing.Size(900, 500)
        GroupBox2.Dock = DockStyle.Top
        GroupBox2.Height = 32
        Button1.Location = New Drawing.Point(4, 4)
        Button3.Location = New Drawing.Point(90, 4)
        GroupBox2.Controls.Add(Button1)
        GroupBox2.Controls.Add(Button3)
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.ReadOnly = True
        ' Columns are created once, named from the simplified Chinese array. Linguister later
        ' changes only their header text.
        For Each c In Cols_C
            DataGridView1.Columns.Add(c, c)
        Next
        ' The Fill grid is added before the Top panel, so docking places the panel first and the
        ' grid takes only the space left.
        Me.Controls.Add(DataGridView1)
        Me.Controls.Add(GroupBox2)
        Timer1.Interval = 1000
    End Sub

    Private Sub Frm_Event_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These handlers are removed in FormClosed. Without that, the shared module events would
        ' keep calling into a closed form.
        AddHandler Mod_Event.ReadOverEvent, AddressOf UI_ReadLog
        AddHandler Mod_Event.Clear_Event, AddressOf UI_ClearDatagridView
        Linguister()
        Timer1.Enabled = True
        ' One immediate tick sets the buttons' state at once instead of after the first second.
        Timer1_Tick(sender, e)
    End Sub

    Private Sub Frm_Event_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler Mod_Event.ReadOverEvent, AddressOf UI_ReadLog
        RemoveHandler Mod_Event.Clear_Event, AddressOf UI_ClearDatagridView
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The buttons work only when both error flags are clear and the monitored controller name
        ' equals the configured one. For example, with Com_Err True the panel is disabled whatever
        ' the names are.
        GroupBox2.Enabled = Not Common.ComData_Err And Not Common.Com_Err And Common.ContrMonitorName = Common.ContrConfigName
    End Sub

    Private Sub Linguister()
        Dim cols() As String
        If Common.Language = Common._Language.简体中文 Then
            cols = Cols_C : Button1.Text = "读取" : Button3.Text = "清除"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            cols = Cols_TW : Button1.Text = "讀取" : Button3.Text = "清除"
        Else
            cols = Cols_E : Button1.Text = "Read" : Button3.Text = "Clear"
        End If
        ' Headers are indexed by position, so the grid needs at least cols.Length columns; all
        ' three arrays have 22.
        For i = 0 To cols.Length - 1
            DataGridView1.Columns(i).HeaderText = cols(i)
        Next
    End Sub

    '读日志
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Old rows are dropped before the request, so the grid stays empty until ReadOverEvent
        ' triggers ReadLog.
        ClearDatagridView()
        Common.WorkNum = 6
        Common.ComCmd.ReadEventLog = True
    End Sub

    '清日志
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The password prompt's result is not checked here; only the OK or Cancel answer below
        ' decides whether the clear flag is set.
        Call Common_881.ShowPassWordInPutClearHistory()
        If MsgBox(Common_881.Info(ParaSet_881.info_Text.清除历史记录提示), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, Common_881.Info(ParaSet_881.info_Text.警告)) = MsgBoxResult.Ok Then
            Common.ComCmd.ClrEventLog = True
        End If
    End Sub

    Public Sub UI_ReadLog()
        ' Invoke runs the delegate synchronously on the grid's thread and returns after it
        ' finishes.
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New De_ReadLog(AddressOf ReadLog))
        Else
            ReadLog()
        End If
    End Sub

    Public Sub UI_ClearDatagridView()
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New dClearDataGridView(AddressOf ClearDatagridView))
        Else
            ClearDatagridView()
        End If
    End Sub

    Public Sub ReadLog()
        Try
            DataGridView1.Rows.Clear()
            ' With no record array, the grid stays empty because it was cleared just above.
            If Mod_Event.EventRecord Is Nothing Then Exit Sub
            For index As Integer = 0 To Mod_Event.EventRecord.Length - 1
                With Mod_Event.EventRecord(index)
                    ' The row number is index + 1, giving 1-based numbering. Values must stay in
                    ' the same order as the column arrays.
                    DataGridView1.Rows.Add(index + 1, .EventType, .EventItem, .EventTime, .VA1, .VB1, .VC1, .VA2, .VB2, .VC2,
                                           .IA, .IB, .IC, .IA2, .IB2, .IC2, .Frequency1, .Frequency2, .PF, .kW, .VoltStatus1, .VoltStatus2)
                End With
            Next
        Catch ex As Exception
        End Try
    End Sub

    Public Sub ClearDatagridView()
        DataGridView1.Rows.Clear()
        ' Refresh repaints the emptied grid at once.
        DataGridView1.Refresh()
    End Sub
End Class
