Imports NorleNix

''' <summary>
''' 历史记录：读事件记录（工作循环第 7 步 ReadEventlogF 填入 EventRecord 后调用 UI_ReadLog），清除事件记录（第 8 步后调用 ClearDatagridView）
''' </summary>
Public Class Frm_Event
    Inherits Form

    Public Delegate Sub De_ReadLog()
    Protected Grid As New DataGridView
    Protected WithEvents BtnRead As New Button With {.AutoSize = True}
    Protected WithEvents BtnClear As New Button With {.AutoSize = True}
    ''' <summary>
    ''' ReadLog looks up each name by reflection as a field of Mod_Event._EventRecord, so every name
    ''' must match a field exactly. A name with no such field makes GetField return Nothing, and the
    ''' read fails. This order is also the column order after the number column.
    ''' </summary>
    Private ReadOnly Fields() As String = {"EventType", "EventItem", "EventTime", "VA1", "VB1", "VC1", "VA2", "VB2", "VC2", "IA", "IB", "IC",
                                           "Frequency1", "Frequency2", "PF", "kW", "VoltStatus1", "VoltStatus2"}

    Public Sub New()
        Me.ClientSize = New Drawing.Size(720, 480)
        Dim top As New FlowLayoutPanel With {.AutoSize = True}
        top.Controls.AddRange(New Control() {BtnRead, BtnClear})
        Grid.Size = New Drawing.Size(900, 420)
        Grid.ReadOnly = True
        Grid.AllowUserToAddRows = False
        Grid.RowHeadersVisible = False
        ' The extra column 0 holds the running record number, so the Fields headers start at
        ' column 1.
        Grid.ColumnCount = Fields.Length + 1
        Dim page As New FlowLayoutPanel With {.AutoSize = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
        page.Controls.Add(top)
        page.Controls.Add(Grid)
        Me.Controls.Add(page)
    End Sub

    Private Sub Frm_Event_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Headers are set here because the columns exist only after the constructor sets
        ' ColumnCount. Any language other than the two Chinese ones gets English text.
        If Language = _Language.简体中文 Then
            BtnRead.Text = "读记录" : BtnClear.Text = "清除记录" : Grid.Columns(0).HeaderText = "序号"
        ElseIf Language = _Language.繁体中文 Then
            BtnRead.Text = "讀記錄" : BtnClear.Text = "清除記錄" : Grid.Columns(0).HeaderText = "序號"
        Else
            BtnRead.Text = "Read Log" : BtnClear.Text = "Clear" : Grid.Columns(0).HeaderText = "No."
        End If
        For i = 0 To Fields.Length - 1
            Grid.Columns(i + 1).HeaderText = Fields(i)
        Next
    End Sub

    Private Sub BtnRead_Click(sender As Object, e As EventArgs) Handles BtnRead.Click
        ' Old rows are cleared before the request so they do not show while the new log is
        ' pending. Setting ReadEventLog only asks for the read, and the rows arrive later through
        ' UI_ReadLog.
        ClearDatagridView()
        ComCmd.ReadEventLog = True
        ProgressBarShow(10)
    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        ShowPassWordInPutClearHistory()
        ' Only OK sets ClrEventLog. The clearing itself is left to whatever reads that flag.
        If MsgBox(Info(ParaSet_820.info_Text.清除历史记录提示), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, Info(ParaSet_820.info_Text.警告)) = MsgBoxResult.Ok Then
            ComCmd.ClrEventLog = True
        End If
    End Sub

    Public Sub UI_ReadLog()
        ' When the call comes from a thread other than the grid's, Invoke runs ReadLog on the
        ' grid's thread and waits for it to finish. Otherwise ReadLog runs directly.
        If Grid.InvokeRequired Then
            Grid.Invoke(New De_ReadLog(AddressOf ReadLog))
        Else
            ReadLog()
        End If
    End Sub

    ''' <summary>EventRecord 每条一行（最新在前）</summary>
    Public Sub ReadLog()
        ' The grid is cleared before the null check, so a missing EventRecord leaves an empty
        ' grid. Rows keep EventRecord's order and are numbered from 1, so three records give rows
        ' 1, 2 and 3.
        Grid.Rows.Clear()
        If EventRecord Is Nothing Then Exit Sub
        Dim t = GetType(Mod_Event._EventRecord)
        For i = 0 To EventRecord.Length - 1
            Dim row As New List(Of Object) From {i + 1}
            For Each f In Fields
                row.Add(t.GetField(f).GetValue(EventRecord(i)))
            Next
            Grid.Rows.Add(row.ToArray())
        Next
    End Sub

    Public Sub ClearDatagridView()
        Grid.Rows.Clear()
        Grid.Refresh()
    End Sub
End Class

''' <summary>
''' 黑匣子记录的详细数据：Tag 为 MoreEventRecord_Small（60 个采样），每个采样一行
''' </summary>
Public Class Frm_Data_820
    Inherits Form

    Protected Grid As New DataGridView

    Public Sub New()
        Me.ClientSize = New Drawing.Size(720, 480)
        Grid.Size = New Drawing.Size(700, 460)
        Grid.ReadOnly = True
        Grid.AllowUserToAddRows = False
        Me.Controls.Add(Grid)
    End Sub

    Private Sub Frm_Data_820_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' TryCast yields Nothing unless Tag is an array of _MoreEventRecord_Small. In that case
        ' the form stays empty, with no columns.
        Dim recs = TryCast(Tag, Mod_MoreEvent._MoreEventRecord_Small())
        If recs Is Nothing Then Exit Sub
        ' Reflection gives no fixed field order. Columns and row values both come from this one
        ' array, though, so each value still lands under its own header.
        Dim fs = GetType(Mod_MoreEvent._MoreEventRecord_Small).GetFields()
        Grid.ColumnCount = fs.Length
        For c = 0 To fs.Length - 1
            Grid.Columns(c).HeaderText = fs(c).Name
        Next
        For Each r In recs
            Grid.Rows.Add(fs.Select(Function(f) f.GetValue(r)).ToArray())
        Next
    End Sub
End Class

''' <summary>
''' 日期/时间及累计数据：控制器时间（实时数据 1100-1106：年、月、日、星期、时、分、秒），
''' 设定时间或同步电脑时间由工作循环第 6 步写入（JZDataBuf、ComCmd.WriteJZData = Addr_Monitor + 100，星期字填 FFFF）；
''' 累计数据（1108-1138）只显示。
''' </summary>
Public Class Frm_DateTime
    Inherits Frm_Live820

    Protected WithEvents BtnSet As New Button With {.AutoSize = True}
    Protected WithEvents BtnPC As New Button With {.AutoSize = True}
    Protected Picker As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy-MM-dd HH:mm:ss", .Width = 160}

    Public Sub New()
        MyBase.New(100, 39)
        Commands.Controls.AddRange(New Control() {Picker, BtnSet, BtnPC})
    End Sub

    Private Sub Frm_DateTime_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Here any language other than English and Traditional Chinese falls back to Simplified
        ' Chinese, unlike Frm_Event, which falls back to English.
        If Language = _Language.英文 Then
            BtnSet.Text = "Set Time" : BtnPC.Text = "PC Time"
        ElseIf Language = _Language.繁体中文 Then
            BtnSet.Text = "設定時間" : BtnPC.Text = "同步電腦時間"
        Else
            BtnSet.Text = "设定时间" : BtnPC.Text = "同步电脑时间"
        End If
    End Sub

    ''' <summary>把时间放入 JZDataBuf，由工作循环写入 Addr_Monitor + 100 起 7 个字</summary>
    Public Shared Sub WriteTime(ByVal t As Date)
        ' A nonzero WriteJZData means an earlier write is still pending, and in that case the new
        ' time is dropped without notice.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ReDim JZDataBuf(6)
        JZDataBuf(0) = t.Year Mod 100
        JZDataBuf(1) = t.Month
        JZDataBuf(2) = t.Day
        JZDataBuf(3) = &HFFFF
        JZDataBuf(4) = t.Hour
        JZDataBuf(5) = t.Minute
        JZDataBuf(6) = t.Second
        JZFFFFEnable = True
        ' The address is set last, once all seven words are in place, because a nonzero
        ' WriteJZData is what marks the buffer as pending.
        ComCmd.WriteJZData = Addr_Monitor + 100
    End Sub

    Private Sub BtnSet_Click(sender As Object, e As EventArgs) Handles BtnSet.Click
        ShowPassWordInPutAdjust()
        WriteTime(Picker.Value)
    End Sub

    Private Sub BtnPC_Click(sender As Object, e As EventArgs) Handles BtnPC.Click
        ShowPassWordInPutAdjust()
        WriteTime(Now)
    End Sub
End Class

''' <summary>
''' 通信设置：3405 起 9 个字（通信口 1、2 的波特率、停止位、校验及遥控使能）。打开时工作循环读这 9 个字
''' （ComCmd.OnCommunicationSet），“读取”显示读到的值，“写入”由工作循环第 6 步写入模块。
''' </summary>
Public Class Frm_Communication
    Inherits Frm_Words

    Protected WithEvents BtnRead As New Button With {.AutoSize = True}
    Protected WithEvents BtnWrite As New Button With {.AutoSize = True}
    Private Shared ReadOnly Idx() As Integer = Range(0, 9)

    Public Sub New()
        ' With offset -5, row k is named by Config_3400_C(k + 5). Row 0 gets "通信口1波特率", and row 8
        ' gets entry 13, "通信口2遥调遥控使能".
        MyBase.New(BigConfig_Communication_3405, Idx, Pick(Config_3400_C, Idx, -5), Pick(Config_3400_C, Idx, -5))
        Panel.Controls.Add(BtnRead)
        Panel.Controls.Add(BtnWrite)
    End Sub

    Private Sub Frm_Communication_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Language = _Language.英文 Then
            BtnRead.Text = "Read" : BtnWrite.Text = "Write"
        ElseIf Language = _Language.繁体中文 Then
            BtnRead.Text = "讀取" : BtnWrite.Text = "寫入"
        Else
            BtnRead.Text = "读取" : BtnWrite.Text = "写入"
        End If
        ' Both flags stay set while the form is open, and FormClosed clears them so the reads
        ' stop.
        ComCmd.OnCommunicationSet = True
        ComCmd.RMonitorConfig = True
    End Sub

    Private Sub Frm_Communication_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.OnCommunicationSet = False
        ComCmd.RMonitorConfig = False
    End Sub

    ''' <summary>显示模块中的值</summary>
    Public Sub ShowModValue()
        ' Every entry's IndataValue is replaced by the value read from the module, so edits not
        ' yet written are lost before ReadValue redraws the rows.
        For Each c In BigConfig_Communication_3405.ConfigList
            c.IndataValue = c.ModValue
        Next
        ReadValue()
    End Sub

    ''' <summary>各行的值放入 JZDataBuf，由工作循环写入 3405 起</summary>
    Public Sub WriteComm()
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ' WriteValue runs first because the buffer below is built from IndataValue, not from the
        ' rows. Word k comes from ConfigList(k), so the table's first nine entries must be in
        ' register order from 3405.
        WriteValue()
        ReDim JZDataBuf(Idx.Length - 1)
        For k = 0 To Idx.Length - 1
            JZDataBuf(k) = BigConfig_Communication_3405.ConfigList(k).IndataValue
        Next
        JZFFFFEnable = True
        ComCmd.WriteJZData = Addr_Config_Communication_3405
    End Sub

    Private Sub BtnRead_Click(sender As Object, e As EventArgs) Handles BtnRead.Click
        ShowModValue()
    End Sub

    Private Sub BtnWrite_Click(sender As Object, e As EventArgs) Handles BtnWrite.Click
        ShowPassWordInPutAdjust()
        WriteComm()
    End Sub
End Class

''' <summary>
''' 数据校准：校准参数 9000 起 32 个字（JZCSData），“读取”由工作循环第 5 步读入，“写入”由第 6 步写入（JZDataBuf）。
''' </summary>
Public Class frm_Adjust
    Inherits Form

    ''' <summary>
    ''' There is one editor per JZCSData word, in order, so Rows(k) and JZCSData(k) refer to the
    ''' same calibration word.
    ''' </summary>
    Protected Rows As New List(Of UserControl.EditConfig_)
    Protected WithEvents Timer1 As New Timer With {.Interval = 500}
    Protected WithEvents BtnRead As New Button With {.AutoSize = True}
    Protected WithEvents BtnWrite As New Button With {.AutoSize = True}

    Public Sub New()
        Me.ClientSize = New Drawing.Size(720, 480)
        Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
        panel.Controls.AddRange(New Control() {BtnRead, BtnWrite})
        For i = 0 To JZCSData.Length - 1
            Dim ed As New UserControl.EditConfig_ With {.CName = CStr(Addr_Adjust_9000 + i)}
            Rows.Add(ed)
            panel.Controls.Add(ed)
        Next
        Me.Controls.Add(panel)
    End Sub

    Private Sub frm_Adjust_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Language = _Language.英文 Then
            BtnRead.Text = "Read" : BtnWrite.Text = "Write"
        ElseIf Language = _Language.繁体中文 Then
            BtnRead.Text = "讀取" : BtnWrite.Text = "寫入"
        Else
            BtnRead.Text = "读取" : BtnWrite.Text = "写入"
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub frm_Adjust_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        ComCmd.ReadJZData = False
    End Sub

    ''' <summary>读到校准参数后显示，并停止再读</summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' JZCSFlag marks fresh data. Clearing it together with ReadJZData takes one set of values
        ' and stops further reads. Rows.Count was fixed from JZCSData.Length at construction, so
        ' JZCSData must not be shorter by now.
        If JZCSFlag Then
            JZCSFlag = False
            ComCmd.ReadJZData = False
            For k = 0 To Rows.Count - 1
                Rows(k).CValue = JZCSData(k)
            Next
        End If
    End Sub

    Private Sub BtnRead_Click(sender As Object, e As EventArgs) Handles BtnRead.Click
        ' The flag is cleared before the request, so a result left from an earlier read is not
        ' shown as new.
        JZCSFlag = False
        ComCmd.ReadJZData = True
    End Sub

    Private Sub BtnWrite_Click(sender As Object, e As EventArgs) Handles BtnWrite.Click
        ShowPassWordInPutAdjust()
        ' The password prompt runs before this busy check, so a click while another write is
        ' pending asks for the password and then does nothing.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ReDim JZDataBuf(Rows.Count - 1)
        For k = 0 To Rows.Count - 1
            JZDataBuf(k) = Rows(k).CValue
        Next
        ComCmd.WriteJZData = Addr_Adjust_9000
    End Sub
End Class

''' <summary>
''' 温度曲线编辑：当前曲线类型（CurveDefine.Curve_Index）的 8 个点，行 0 电阻值、行 1 温度值（Edit_TemIn_Curve），确定后写回
''' </summary>
Public Class Frm_curve
    Inherits Form

    ''' <summary>
    ''' Holds 2 × CurvePointNum editors. Row r, point i sits at r * CurvePointNum + i, with
    ''' resistances first and temperatures after them.
    ''' </summary>
    Protected Rows As New List(Of UserControl.EditConfig_)
    Protected WithEvents BtnOK As New Button With {.Text = "OK", .AutoSize = True}

    Public Sub New()
        Me.ClientSize = New Drawing.Size(720, 520)
        Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
        For r = 0 To 1
            For i = 0 To CurvePointNum - 1
                ' Editors are named by register address. Resistance points count from
                ' Addr_Config_3600 + 6 and temperature points from + 14, so with 8 points the two
                ' blocks are adjacent, at offsets 6-13 and 14-21.
                Dim ed As New UserControl.EditConfig_ With {.CName = CStr(If(r = 0, Addr_Config_3600 + 6 + i, Addr_Config_3600 + 14 + i))}
                Rows.Add(ed)
                panel.Controls.Add(ed)
            Next
        Next
        panel.Controls.Add(BtnOK)
        Me.Controls.Add(panel)
    End Sub

    Private Sub Frm_curve_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = CurveDefine.Curve_Name
        For r = 0 To 1
            Dim s As String = Edit_TemIn_Curve(r, CurveDefine.Curve_Index)
            For i = 0 To CurvePointNum - 1
                ' Each point is a fixed five-character field of the curve string. Mid is 1-based,
                ' so point i starts at character i * 5 + 1; for example, point 2 takes characters
                ' 11 to 15.
                Rows(r * CurvePointNum + i).CValue = Val(Mid(s, i * 5 + 1, 5))
            Next
        Next
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        For r = 0 To 1
            Dim v(CurvePointNum - 1) As UInt16
            For i = 0 To CurvePointNum - 1
                ' CUShort throws for a value outside 0 to 65535. If that happens in the
                ' temperature row, the resistance row has already been stored.
                v(i) = CUShort(Rows(r * CurvePointNum + i).CValue)
            Next
            Edit_TemIn_Curve(r, CurveDefine.Curve_Index) = PointsToStr(v, 0)
        Next
        ' Setting DialogResult closes the form when it was shown with ShowDialog and tells the
        ' caller the curve was accepted.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
