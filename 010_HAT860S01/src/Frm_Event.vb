Imports NorleNix
Imports NorleNix.Common

''' <summary>
''' 历史记录：读取、清除事件记录（S1/S2/S3），表中每行一条 EventRecord。
''' 读取/清除由工作循环第 7/8 步完成，完成后调用 UI_ReadLog / ClearDatagridView。
''' </summary>
Public Class Frm_Event
    Inherits Form

    Friend WithEvents DataGridView1 As New DataGridView
    Friend WithEvents BtnRead As New Button
    Friend WithEvents BtnClear As New Button
    Private ReadOnly Panel1 As New Panel

    ''' <summary>
    ''' Head_C and Head_E line up by index, 24 entries each; ColumnCount comes from Head_C, and
    ''' ReadLog adds 24 values per row in this same order.
    ''' </summary>
    Private Shared ReadOnly Head_C() As String = {"序号", "事件类型", "事件项目", "时间", "UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "IA", "IB", "IC", "Fre.1", "Fre.2", "PF", "kW", "S1", "S2", "UA3", "UB3", "UC3", "Fre.3", "S3"}
    Private Shared ReadOnly Head_E() As String = {"No.", "Type", "Item", "Time", "UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "IA", "IB", "IC", "Fre.1", "Fre.2", "PF", "kW", "S1", "S2", "UA3", "UB3", "UC3", "Fre.3", "S3"}

    Public Sub New()
        Me.ClientSize = New Drawing.Size(900, 500)
        Panel1.Dock = DockStyle.Top
        Panel1.Height = 36
        BtnRead.SetBounds(8, 6, 100, 25)
        BtnClear.SetBounds(116, 6, 100, 25)
        Panel1.Controls.AddRange(New Control() {BtnRead, BtnClear})
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.ReadOnly = True
        DataGridView1.ColumnCount = Head_C.Length
        Me.Controls.Add(DataGridView1)
        Me.Controls.Add(Panel1)
    End Sub

    Private Sub Frm_Event_Load(sender As Object, e As EventArgs) Handles Me.Load
        Linguister()
        Panel1.Enabled = Not (ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName)
    End Sub

    Private Sub Linguister()
        ' Only English gets Head_E, while both Chinese settings use Head_C; IIf evaluates both
        ' arrays and returns Object, which is converted to String().
        Dim h() As String = IIf(Language = _Language.英文, Head_E, Head_C)
        For i = 0 To h.Length - 1
            DataGridView1.Columns(i).HeaderText = h(i)
        Next
        If Language = _Language.简体中文 Then
            BtnRead.Text = "读取记录" : BtnClear.Text = "清除记录"
        ElseIf Language = _Language.繁体中文 Then
            BtnRead.Text = "讀取記錄" : BtnClear.Text = "清除記錄"
        Else
            BtnRead.Text = "Read" : BtnClear.Text = "Clear"
        End If
    End Sub

    Private Sub BtnRead_Click(sender As Object, e As EventArgs) Handles BtnRead.Click
        ' Old rows are cleared before the request, and WorkNum is set to 6 before the ReadEventLog
        ' flag is raised.
        ClearDatagridView()
        WorkNum = 6
        ComCmd.ReadEventLog = True
    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        Common_860S01.ShowPassWordInPutClearHistory()
        ' ClrEventLog is raised only after the password prompt and an OK answer.
        If MsgBox(Common_860S01.Info(ParaSet_860S01.info_Text.清除历史记录提示), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, Common_860S01.Info(ParaSet_860S01.info_Text.警告)) = MsgBoxResult.Ok Then
            ComCmd.ClrEventLog = True
        End If
    End Sub

    ''' <summary>
    ''' 读完事件记录后把 EventRecord 显示到表中
    ''' </summary>
    Public Sub UI_ReadLog()
        ' The read may finish off the UI thread, so Invoke runs ReadLog on the thread that owns
        ' the grid.
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New MethodInvoker(AddressOf ReadLog))
        Else
            ReadLog()
        End If
    End Sub

    Private Sub ReadLog()
        DataGridView1.Rows.Clear()
        If EventRecord Is Nothing Then Exit Sub
        For i = 0 To EventRecord.Length - 1
            With EventRecord(i)
                ' Entries with no EventType are skipped, but the row number still uses i + 1, so
                ' the shown numbers match array positions and can have gaps.
                If .EventType Is Nothing Then Continue For
                DataGridView1.Rows.Add(i + 1, .EventType, .EventItem, .EventTime, .VA1, .VB1, .VC1, .VA2, .VB2, .VC2,
                                       .IA, .IB, .IC, .Frequency1, .Frequency2, .PF, .kW, .VoltStatus1, .VoltStatus2,
                                       .VA3, .VB3, .VC3, .Frequency3, .VoltStatus3)
            End With
        Next
    End Sub

    Public Sub ClearDatagridView()
        If DataGridView1.InvokeRequired Then
            ' The method calls itself through Invoke, so it works from any thread and the rows are
            ' cleared on the UI thread.
            DataGridView1.Invoke(New MethodInvoker(AddressOf ClearDatagridView))
        Else
            DataGridView1.Rows.Clear()
        End If
    End Sub
End Class
