Imports NorleNix
Imports NorleNix.Common

''' <summary>
''' 黑匣子记录：读取事件列表（ReadMoreEventLog_Big），点一行读取该事件的 60 组数据（ReadMoreEventLog_Small），
''' 清除（ClrMoreEventLog）。读写由工作循环第 14/15 步完成。
''' </summary>
Public Class Frm_DataAnalysis
    Inherits Form

    ''' <summary>
    ''' Shows one row per MoreEventRecord_Big entry, and the grid row index equals the array index.
    ''' </summary>
    Friend WithEvents DataGridView1 As New DataGridView
    Friend WithEvents DataGridView2 As New DataGridView
    Friend WithEvents Button1 As New Button
    Friend WithEvents Button3 As New Button
    Private ReadOnly Panel1 As New Panel

    Public Sub New()
        Me.ClientSize = New Drawing.Size(900, 560)
        Panel1.Dock = DockStyle.Top
        Panel1.Height = 36
        Button1.SetBounds(8, 6, 100, 25)
        Button3.SetBounds(116, 6, 100, 25)
        Panel1.Controls.AddRange(New Control() {Button1, Button3})
        DataGridView1.Dock = DockStyle.Top
        DataGridView1.Height = 200
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.ReadOnly = True
        ' Setting ColumnCount to 4 creates text columns 0 to 3, and the button column is then
        ' added at index 4; Linguister's loop from 0 to 4 and the column check in CellContentClick
        ' both depend on this order.
        DataGridView1.ColumnCount = 4
        DataGridView1.Columns.Add(New DataGridViewButtonColumn With {.Text = "...", .UseColumnTextForButtonValue = True})
        DataGridView2.Dock = DockStyle.Fill
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.ReadOnly = True
        ' ReadLog_Small adds 18 values per row, so the columns from Display_Item_C plus S1 and S2
        ' must line up with those values in the same order.
        DataGridView2.ColumnCount = Display_Item_C.Length + 2
        For i = 0 To Display_Item_C.Length - 1
            DataGridView2.Columns(i).HeaderText = Display_Item_C(i)
        Next
        DataGridView2.Columns(Display_Item_C.Length).HeaderText = "S1"
        DataGridView2.Columns(Display_Item_C.Length + 1).HeaderText = "S2"
        ' WinForms docks controls from the last one added to the first, so Panel1 takes the top,
        ' DataGridView1 sits below it, and DataGridView2 fills the space that is left.
        Me.Controls.Add(DataGridView2)
        Me.Controls.Add(DataGridView1)
        Me.Controls.Add(Panel1)
    End Sub

    Private Sub Frm_DataAnalysis_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' These three handlers are removed again in FormClosed, so a closed form does not go on
        ' reacting to the events.
        AddHandler ReadMoreOverEvent_Big, AddressOf UI_ReadLog
        AddHandler WorkMain_860S01.ReadMoreOverEvent_Small, AddressOf ReadLog_Handler
        AddHandler Clear_MoreEvent, AddressOf ClearLog_Handler
        Linguister()
        ' While a communication error is flagged, or the monitored and configured controller names
        ' differ, the read and clear buttons cannot be used.
        Panel1.Enabled = Not (ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName)
    End Sub

    Private Sub Frm_DataAnalysis_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler ReadMoreOverEvent_Big, AddressOf UI_ReadLog
        RemoveHandler WorkMain_860S01.ReadMoreOverEvent_Small, AddressOf ReadLog_Handler
        RemoveHandler Clear_MoreEvent, AddressOf ClearLog_Handler
    End Sub

    Private Sub Linguister()
        Dim h() As String
        If Language = _Language.简体中文 Then
            h = {"序号", "事件", "日期", "时间", "读取"}
            Button1.Text = "读取记录" : Button3.Text = "清除记录"
        ElseIf Language = _Language.繁体中文 Then
            h = {"序號", "事件", "日期", "時間", "讀取"}
            Button1.Text = "讀取記錄" : Button3.Text = "清除記錄"
        Else
            h = {"No.", "Event", "Date", "Time", "Read"}
            Button1.Text = "Read" : Button3.Text = "Clear"
        End If
        For i = 0 To 4
            DataGridView1.Columns(i).HeaderText = h(i)
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Button1 stays disabled until ReadLog runs after the read finishes; raising the flag
        ' passes the read to the work loop.
        DataGridView1.Rows.Clear()
        Button1.Enabled = False
        ComCmd.ReadMoreEventLog_Big = True
        ProgressBarShow(10)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Common_860S01.ShowPassWordInPutClearHistory()
        ' The flag is set only when the user answers OK; Cancel leaves the record untouched.
        If MsgBox(Common_860S01.Info(ParaSet_860S01.info_Text.清除历史记录提示), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, Common_860S01.Info(ParaSet_860S01.info_Text.警告)) = MsgBoxResult.Ok Then
            ComCmd.ClrMoreEventLog = True
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Header clicks (row -1) and clicks outside button column 4 are ignored.
        If e.RowIndex < 0 Or e.ColumnIndex <> 4 Then Exit Sub
        If MoreEventRecord_Big Is Nothing OrElse e.RowIndex >= MoreEventRecord_Big.Length Then Exit Sub
        ' While a small read is still pending, new clicks are dropped, so
        ' MoreEventRecord_SmallAddr is not overwritten during the read.
        If ComCmd.ReadMoreEventLog_Small Then Exit Sub
        ' The address must be stored before the flag is raised, because the read uses it.
        MoreEventRecord_SmallAddr = MoreEventRecord_Big(e.RowIndex).MoreEvent_SmallAddr
        ComCmd.ReadMoreEventLog_Small = True
        ProgressBarShow(10)
        selectID = e.RowIndex
    End Sub

    Public Sub UI_ReadLog()
        ' The events can arrive off the UI thread, so Invoke moves the grid update onto it.
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New MethodInvoker(AddressOf ReadLog))
        Else
            ReadLog()
        End If
    End Sub

    Private Sub ReadLog()
        ' If this form is not the current form, the method returns before Button1 is enabled
        ' again.
        If Common.fr IsNot Me Then Exit Sub
        Button1.Enabled = True
        DataGridView1.Rows.Clear()
        If MoreEventRecord_Big Is Nothing Then Exit Sub
        For i = 0 To MoreEventRecord_Big.Length - 1
            ' Rows are numbered from 1, so row i shows number i + 1.
            DataGridView1.Rows.Add(i + 1, MoreEventRecord_Big(i).EventType, MoreEventRecord_Big(i).EventDate, MoreEventRecord_Big(i).EventTime)
        Next
    End Sub

    Public Sub ReadLog_Handler()
        If DataGridView2.InvokeRequired Then
            DataGridView2.Invoke(New MethodInvoker(AddressOf ReadLog_Small))
        Else
            ReadLog_Small()
        End If
    End Sub

    Private Sub ReadLog_Small()
        ' The grid is cleared even when no data came back, which leaves an empty table instead of
        ' stale rows.
        DataGridView2.Rows.Clear()
        If MoreEventRecord_Small Is Nothing Then Exit Sub
        For Each r In MoreEventRecord_Small
            DataGridView2.Rows.Add(r.VA1, r.VB1, r.VC1, r.VA2, r.VB2, r.VC2, r.IA, r.IB, r.IC, r.IA2, r.IB2, r.IC2, r.频率1, r.频率2, r.功率因数, r.功率, r.S1电压情况, r.S2电压情况)
        Next
    End Sub

    Public Sub ClearLog_Handler()
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New MethodInvoker(AddressOf ClearDatagridView))
        Else
            ClearDatagridView()
        End If
    End Sub

    ''' <summary>
    ''' Both grids are cleared, because clearing the log makes the summary list and the 60-set
    ''' detail stale.
    ''' </summary>
    Public Sub ClearDatagridView()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
    End Sub
End Class
