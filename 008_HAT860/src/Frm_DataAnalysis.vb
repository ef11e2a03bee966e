' Lists black-box event records in a grid and opens the detailed data of one record on request.
' Read Log clears the grid, disables itself and sets ComCmd.ReadMoreEventLog_Big. When
' ReadMoreOverEvent_Big fires, UI_ReadLog marshals to the UI thread, and ReadLog fills one row per
' MoreEventRecord_Big element and re-enables the button. Clicking a row's detail cell sets the
' small-record address and ComCmd.ReadMoreEventLog_Small, and ReadMoreOverEvent_Small then opens
' Frm_Data_860 with MoreEventRecord_Small. Handlers for the three events are added on load and
' removed on close, and Panel1 is enabled only while no communication error is reported and the
' monitored and configured controller names match.
Imports NorleNix
Imports NorleNix.Common
Public Class Frm_DataAnalysis
    Public Delegate Sub De_ReadLog()
    Public Delegate Sub de_ReadLog_Small()
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        ' An empty first serial cell means no records have been loaded, so no row can be mapped to
        ' a big record.
        If Trim(DataGridView1.Rows(0).Cells(0).Value) = "" Then

            Exit Sub
        End If
        ' Only clicks in the detail column of a data row count; RowIndex -1 is the header. Row i
        ' maps to MoreEventRecord_Big(i) because ReadLog fills rows in array order.
        If e.RowIndex > -1 And e.ColumnIndex = 4 Then
            ' While a detail read is still pending, further clicks are ignored, so one request
            ' cannot overwrite the address of another.
            If ComCmd.ReadMoreEventLog_Small Then
                Exit Sub
            End If
            ' The address is stored before the request flag is raised, so the request carries the
            ' clicked record's address; selectID keeps the clicked row.
            MoreEventRecord_SmallAddr = MoreEventRecord_Big(e.RowIndex).MoreEvent_SmallAddr
            ComCmd.ReadMoreEventLog_Small = True
            ProgressBarShow(10)
            selectID = e.RowIndex
        End If

    End Sub

    ''' <summary>
    ''' Columns come from the designer only, and the grid starts empty. The three subscriptions here
    ''' are matched by RemoveHandler in FormClosed.
    ''' </summary>
    Private Sub Frm_DataAnalysis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DataGridView1.AutoGenerateColumns = False
        DataGridView1.Rows.Clear()
        DataGridView1.Refresh()
        AddHandler ReadMoreOverEvent_Big, AddressOf UI_ReadLog
        AddHandler WorkMain_860.ReadMoreOverEvent_Small, AddressOf ReadLog_Handler
        AddHandler Clear_MoreEvent, AddressOf ClearLog_Handler

        Linguister()
        Timer1.Enabled = True
        ' Uses the same test as the timer: any communication error or a controller mismatch locks
        ' Panel1.
        If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then
            Panel1.Enabled = False
        Else
            Panel1.Enabled = True
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then
            Panel1.Enabled = False
        Else
            Panel1.Enabled = True
        End If

    End Sub

    Private Sub Linguister()
        If NorleNix.Common.Language = _Language.简体中文 Then
            GroupBox18.Text = "黑匣子记录"
            With DataGridView1
                .Columns(0).HeaderText = "序号"
                .Columns(1).HeaderText = "事件类型"
                .Columns(2).HeaderText = "日期"
                .Columns(3).HeaderText = "时间"
                .Columns(4).HeaderText = "详细数据"
                ' Column 4 never receives a value in ReadLog, so NullValue makes every row show
                ' this text as its detail link.
                .Columns(4).DefaultCellStyle.NullValue = "读取"
            End With
            Button1.Text = "读记录"
            Button3.Text = "清除记录"
            Button2.Text = "导出到文本"

        ElseIf NorleNix.Common.Language = _Language.繁体中文 Then
            GroupBox18.Text = "黑匣子記錄"
            With DataGridView1
                .Columns(0).HeaderText = "序號"
                .Columns(1).HeaderText = "事件類型"
                .Columns(2).HeaderText = "日期"
                .Columns(3).HeaderText = "時間"
                .Columns(4).HeaderText = "詳細數據"
                .Columns(4).DefaultCellStyle.NullValue = "讀取"
            End With
            Button1.Text = "讀記錄"
            Button3.Text = "清除記錄"
            Button2.Text = "導出到文本"
        Else
            GroupBox18.Text = "Black Box Records"
            With DataGridView1
                .Columns(0).HeaderText = "No."
                .Columns(1).HeaderText = "Event Type"
                .Columns(2).HeaderText = "Date"
                .Columns(3).HeaderText = "Time"
                .Columns(4).HeaderText = "Data"
                .Columns(4).DefaultCellStyle.NullValue = "Read"
            End With
            Button1.Text = "Read Log"
            Button3.Text = "Clear"
            Button2.Text = "Export to Txt"
            Button2.Width = 110

        End If
    End Sub

    ''' <summary>
    ''' Exports the header and every row as fixed-width text. Column 0 is 8 wide, column 1 is 30,
    ''' and the rest are 20, measured in Encoding.Default bytes as in the 835S event export.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Try
            Dim i, j As Integer

            If Trim(DataGridView1.Rows(0).Cells(0).Value) = "" Then
                MsgBox(Common_860.Info(ParaSet_860.info_Text.没有要保存的内容), MsgBoxStyle.Information, Common_860.Info(ParaSet_860.info_Text.提示))

                Exit Sub
            End If
            Dim mydialog As New System.Windows.Forms.SaveFileDialog
            If Common.Language = _Language.简体中文 Then
                mydialog.Filter = "文本文件(.txt)|*.txt"
            ElseIf Common.Language = _Language.繁体中文 Then
                mydialog.Filter = "文本文件(.txt)|*.txt"
            Else
                mydialog.Filter = "File(.txt)|*.txt"
            End If
            If mydialog.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            Dim FileName As String = mydialog.FileName
            Dim FileId1 As Integer = FreeFile()
            FileOpen(FileId1, FileName, OpenMode.Output)
            ' Stops at Columns.Count - 3. After ReadLog sets six columns, only columns 0–3
            ' (serial, type, date, time) are written, and the detail column and the last one are
            ' left out.
            For i = 0 To DataGridView1.Columns.Count - 3
                Dim ColumnValue As String = DataGridView1.Columns(i).HeaderText
                Dim Byte_num As Integer = System.Text.Encoding.Default.GetBytes(ColumnValue).Length
                If i = 0 Then
                    Print(FileId1, DataGridView1.Columns(i).HeaderText.PadRight(8 - Byte_num + Len(ColumnValue)))
                ElseIf i = 1 Then
                    Print(FileId1, DataGridView1.Columns(i).HeaderText.PadRight(30 - Byte_num + Len(ColumnValue)))
                Else
                    Print(FileId1, DataGridView1.Columns(i).HeaderText.PadRight(20 - Byte_num + Len(ColumnValue)))
                End If

            Next
            Print(FileId1, vbNewLine)

            For i = 0 To DataGridView1.Rows.Count - 1

                For j = 0 To DataGridView1.Columns.Count - 3
                    ' Columns 0–3 always hold values once ReadLog has filled a row. A cell with no
                    ' value makes ToString throw, and the Catch below shows the error.
                    Dim ColumnValue As String = DataGridView1.Item(j, i).Value.ToString
                    Dim Byte_num As Integer = System.Text.Encoding.Default.GetBytes(ColumnValue).Length
                    If j = 0 Then
                        ' The two-space prefix is subtracted again from the pad length, so the
                        ' serial field stays 8 wide including the prefix.
                        ColumnValue = "  " + ColumnValue
                        Print(FileId1, ColumnValue.PadRight(8 - Byte_num + Len(ColumnValue) - 2))
                    ElseIf j = 1 Then
                        Print(FileId1, ColumnValue.PadRight(30 - Byte_num + Len(ColumnValue)))
                    Else
                        Print(FileId1, ColumnValue.PadRight(20 - Byte_num + Len(ColumnValue)))
                    End If

                Next
                Print(FileId1, vbNewLine)
            Next
            FileClose(FileId1)
            MsgBox(Common_860.Info(ParaSet_860.info_Text.保存历史记录成功), MsgBoxStyle.Information, Common_860.Info(ParaSet_860.info_Text.提示))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
       
    End Sub
    ''' <summary>
    ''' Marshals the detail-read completion onto the grid's UI thread before a dialog is opened.
    ''' </summary>
    Public Sub ReadLog_Handler()
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New de_ReadLog_Small(AddressOf ReadLog_Small))
        Else

            ReadLog_Small()
        End If
    End Sub

    ''' <summary>
    ''' The dialog receives the detail records through its Tag. ShowDialog blocks, and because it
    ''' runs inside Invoke, the thread that raised the event also waits until the dialog is closed;
    ''' the dialog is then disposed.
    ''' </summary>
    Public Sub ReadLog_Small()
        Dim frm As New Frm_Data_860
        frm.Tag = MoreEventRecord_Small
        frm.ShowDialog()
        frm.Close()
        frm.Dispose()
    End Sub
    Public Sub UI_ReadLog()
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New De_ReadLog(AddressOf ReadLog))
        Else
            ReadLog()
        End If
    End Sub
    ''' <summary>
    ''' Runs only for the form that Common.fr points to. Button1 is re-enabled before the record
    ''' checks, so an empty result still gives the user another try.
    ''' </summary>
    Public Sub ReadLog()
        If Not Common.fr Is Me Then Exit Sub
        Button1.Enabled = True
        If MoreEventRecord_Big Is Nothing Then

            Exit Sub
        End If
        Dim iCount As Integer
        Dim i As Integer

        iCount = MoreEventRecord_Big.GetLength(0)
        ' A zero-length array leaves the grid as Button1_Click left it, which is empty.
        If iCount <= 0 Then
         
            Exit Sub
        End If
        DataGridView1.RowCount = iCount
        ' Sets six columns so that the column count matches what the export loops expect.
        DataGridView1.ColumnCount = 6
        For i = 0 To iCount - 1
            DataGridView1.Item(0, i).Value = i + 1
            DataGridView1.Item(1, i).Value = MoreEventRecord_Big(i).EventType
            DataGridView1.Item(2, i).Value = MoreEventRecord_Big(i).EventDate
            DataGridView1.Item(3, i).Value = MoreEventRecord_Big(i).EventTime
        Next
    End Sub

    Public Sub ClearLog_Handler()
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New de_ReadLog_Small(AddressOf ClearDatagridView))
        Else
            ClearDatagridView()
        End If
    End Sub


    Public Sub ClearDatagridView()
        DataGridView1.Rows.Clear()
        DataGridView1.Refresh()
    End Sub
    ''' <summary>
    ''' Clears the old rows and disables the button until ReadLog re-enables it, so only one full
    ''' read is requested at a time.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        DataGridView1.Rows.Clear()
        DataGridView1.Refresh()
        Button1.Enabled = False
        ComCmd.ReadMoreEventLog_Big = True
        ProgressBarShow(10)

    End Sub

    ''' <summary>
    ''' Password prompt, then confirmation. Only OK raises ClrMoreEventLog; the grid is emptied when
    ''' Clear_MoreEvent fires.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ShowPassWordInPutClearHistory()
        If MsgBox(Common_860.Info(ParaSet_860.info_Text.清除历史记录提示), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, Common_860.Info(ParaSet_860.info_Text.警告)) = MsgBoxResult.Ok Then
            ComCmd.ClrMoreEventLog = True
        End If
    End Sub

    ''' <summary>
    ''' Removes the same three handlers added in Load, so that a closed form no longer receives the
    ''' shared events.
    ''' </summary>
    Private Sub Frm_DataAnalysis_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler ReadMoreOverEvent_Big, AddressOf UI_ReadLog
        RemoveHandler WorkMain_860.ReadMoreOverEvent_Small, AddressOf ReadLog_Handler
        RemoveHandler Clear_MoreEvent, AddressOf ClearLog_Handler
    End Sub

    Private Sub GroupBox18_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox18.Enter

    End Sub

End Class
