Imports NorleNix
Imports NorleNix.Common
''' <summary>
''' 历史记录：读取/清除事件记录（Mod_Event），由工作循环第7、8步完成通讯后回调 UI_ReadLog / ClearDatagridView
''' </summary>
Public Class Frm_Event
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView
    Friend WithEvents Panel1 As New FlowLayoutPanel
    Friend WithEvents ButtonRead As New Button
    Friend WithEvents ButtonClear As New Button
    ''' <summary>
    ''' Polls once a second only to enable or disable the buttons; it never reads records.
    ''' </summary>
    Friend WithEvents Timer1 As New Timer

    ''' <summary>
    ''' The three header arrays are parallel. Each must keep 23 entries in the order UI_ReadLog adds
    ''' cell values, because Linguister retitles the columns by index.
    ''' </summary>
    Private Shared ReadOnly Col_C() As String = {"事件类型", "事件项目", "时间", "UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "IA1", "IB1", "IC1", "IA2", "IB2", "IC2", "频率1", "频率2", "PF1", "PF2", "kW1", "kW2", "S1电压情况", "S2电压情况"}
    Private Shared ReadOnly Col_TW() As String = {"事件類型", "事件項目", "時間", "UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "IA1", "IB1", "IC1", "IA2", "IB2", "IC2", "頻率1", "頻率2", "PF1", "PF2", "kW1", "kW2", "S1電壓情況", "S2電壓情況"}
    Private Shared ReadOnly Col_E() As String = {"Event Type", "Event Item", "Time", "UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "IA1", "IB1", "IC1", "IA2", "IB2", "IC2", "Freq.1", "Freq.2", "PF1", "PF2", "kW1", "kW2", "S1 Status", "S2 Status"}

    ''' <summary>
    ''' Lets UI_ReadLog and ClearDatagridView re-invoke themselves on the grid's thread.
    ''' </summary>
    Public Delegate Sub De_UI()

    Public Sub New()
        Me.ClientSize = New Drawing.Size(900, 500)
        Panel1.Dock = DockStyle.Top
        Panel1.Height = 34
        Panel1.Controls.AddRange(New Control() {ButtonRead, ButtonClear})
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.ReadOnly = True
        ' Columns are created with Simplified Chinese names. Linguister later replaces only their
        ' header text, so the column names stay Chinese.
        For Each c In Col_C
            DataGridView1.Columns.Add(c, c)
        Next
        Me.Controls.Add(DataGridView1)
        ' The Fill grid is added before the Top panel, so WinForms docks the panel first and the
        ' grid fills only the space below it.
        Me.Controls.Add(Panel1)
        Timer1.Interval = 1000
    End Sub

    Private Sub Frm_Event_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        Timer1.Enabled = True
        ' Sets the button state immediately, then shows whatever EventRecord already holds from an
        ' earlier read.
        Timer1_Tick(sender, e)
        UI_ReadLog()
    End Sub

    Private Sub Frm_Event_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The buttons work only while communication is error-free and the monitored controller is
        ' the configured one.
        Panel1.Enabled = Not (ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName)
    End Sub

    Private Sub Linguister()
        ' English is the fallback for any language other than the two Chinese ones.
        Dim cols() As String = Col_E
        If Language = _Language.简体中文 Then
            cols = Col_C
            ButtonRead.Text = "读取记录"
            ButtonClear.Text = "清除记录"
        ElseIf Language = _Language.繁体中文 Then
            cols = Col_TW
            ButtonRead.Text = "讀取記錄"
            ButtonClear.Text = "清除記錄"
        Else
            ButtonRead.Text = "Read"
            ButtonClear.Text = "Clear"
        End If
        For i = 0 To cols.Length - 1
            DataGridView1.Columns(i).HeaderText = cols(i)
        Next
    End Sub

    Private Sub ButtonRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRead.Click
        ' Only raises the request flag. The work loop does the read and then calls UI_ReadLog, so
        ' the grid does not change here.
        ComCmd.ReadEventLog = True
        ProgressBarShow(10)
    End Sub

    Private Sub ButtonClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        ' The password prompt runs first, then the confirmation. The clear request is raised only
        ' when the confirmation returns OK.
        ShowPassWordInPutClearHistory()
        If MsgBox(Common_861.Info(ParaSet_861.info_Text.清除历史记录提示), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, Common_861.Info(ParaSet_861.info_Text.警告)) = MsgBoxResult.Ok Then
            ComCmd.ClrEventLog = True
        End If
    End Sub

    ''' <summary>
    ''' 显示 EventRecord（读取完成后由工作循环调用）
    ''' </summary>
    Public Sub UI_ReadLog()
        ' Off the UI thread, the method re-runs itself through Invoke and returns, so the grid is
        ' touched only on its own thread.
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New De_UI(AddressOf UI_ReadLog))
            Exit Sub
        End If
        DataGridView1.Rows.Clear()
        ' Rows are cleared first, so a Nothing EventRecord leaves an empty grid. Entries with no
        ' EventType are skipped.
        If EventRecord Is Nothing Then Exit Sub
        For Each r In EventRecord
            If r.EventType Is Nothing Then Continue For
            DataGridView1.Rows.Add(r.EventType, r.EventItem, r.EventTime, r.VA1, r.VB1, r.VC1, r.VA2, r.VB2, r.VC2,
                                   r.IA, r.IB, r.IC, r.IA2, r.IB2, r.IC2, r.Frequency1, r.Frequency2, r.PF, r.PF2,
                                   r.kW, r.kW2, r.VoltStatus1, r.VoltStatus2)
        Next
    End Sub

    ''' <summary>
    ''' 清除记录完成后由工作循环调用
    ''' </summary>
    Public Sub ClearDatagridView()
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New De_UI(AddressOf ClearDatagridView))
            Exit Sub
        End If
        ' Dropping EventRecord stops a later UI_ReadLog, such as the one in Load, from showing the
        ' cleared records again.
        EventRecord = Nothing
        DataGridView1.Rows.Clear()
    End Sub
End Class
