' Shows a device event log in a grid, sends read and clear requests, and exports the grid to a
' fixed-width text file. The buttons never talk to the device themselves: they set flags on
' Common.ComCmd (and Common.WorkNum) for other code to act on. When Mod_Event_835 raises
' ReadOverEvent or Clear_Event, the handlers added in Load move the work onto the UI thread.
' ReadLog then copies Mod_Event_835.EventRecord into the grid one row per record. Linguister sets
' the column headers that the export writes, and the same communication check at load and on each
' timer tick decides whether the record controls are usable.
Imports System.IO
Imports NorleNix
Imports System.Text
Public Class Frm_Event_835
    ''' <summary>
    ''' Signatures used with Invoke so that the log-fill and grid-clear routines can be run on the
    ''' grid's own thread.
    ''' </summary>
    Public Delegate Sub De_ClearDatagridView()
    Public Delegate Sub De_ReadLog()
    Public Delegate Sub dClearDataGridView()
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Drops rows from an earlier read so old records do not stay on screen while the new read
        ' is pending; the grid is filled again only when ReadOverEvent arrives.
        If Not DataGridView1.RowCount < 1 Then
            DataGridView1.Rows.Clear()
            DataGridView1.Refresh()
        End If
        ' Only flags are set here; the read happens elsewhere, and this form learns of its end
        ' through the handler registered in Load.
        Common.WorkNum = 6
        Common.ComCmd.ReadEventLog = True
    End Sub
    Private Sub Frm_Event_835_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hooks the form to the module-level events, so that a finished read or clear reaches this
        ' form's grid.
        AddHandler Mod_Event_835.ReadOverEvent, AddressOf UI_ReadLog
        AddHandler Mod_Event_835.Clear_Event, AddressOf UI_ClearDatagridView
        Linguister()
        Timer1.Enabled = True
        ' The group box is enabled only when neither error flag is set and the monitored
        ' controller name equals the configured one; Timer1_Tick repeats this test so the state
        ' follows later changes.
        If Not Common.ComData_Err And Not Common.Com_Err And Common.ContrMonitorName = Common.ContrConfigName Then
            GroupBox2.Enabled = True
        Else
            GroupBox2.Enabled = False
        End If
    End Sub


    '读日志
    Public Sub UI_ReadLog()
        ' The events can be raised off the UI thread, and grid controls may only be touched on the
        ' thread that created them, so Invoke runs ReadLog there and waits for it to finish.
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New De_ReadLog(AddressOf ReadLog))
        Else
            ReadLog()
        End If
    End Sub
    Public Sub UI_ClearDatagridView()
        If DataGridView1.InvokeRequired Then
            DataGridView1.Invoke(New De_ClearDatagridView(AddressOf ClearDatagridView))
        Else
            ClearDatagridView()
        End If
    End Sub
    Public Sub ReadLog()
        Try
            ' Records are shown only while this form is the one held in Common.fr; otherwise the
            ' call returns and the grid is left as it is.
            If Common.fr IsNot Me Then
                Exit Sub
            End If
            Dim num As Integer = Mod_Event_835.EventRecord.GetLength(0)
            ' Setting RowCount sizes the grid to the record array in one step so that every
            ' Item(column, index) below exists; for example, three records give rows 0 to 2.
            DataGridView1.RowCount = num

            For index As Integer = 0 To num - 1
                ' The first column is a 1-based sequence number made here, not a record field:
                ' record index 0 shows 1.
                DataGridView1.Item(0, index).Value = index + 1                    '序号
                DataGridView1.Item(1, index).Value = Mod_Event_835.EventRecord(index).EventType   '事件类型
                DataGridView1.Item(2, index).Value = Mod_Event_835.EventRecord(index).EventItem   '事件项目

                DataGridView1.Item(3, index).Value = Mod_Event_835.EventRecord(index).EventTime   '时间

                DataGridView1.Item(4, index).Value = Mod_Event_835.EventRecord(index).VA1          'UA1(V)
                DataGridView1.Item(5, index).Value = Mod_Event_835.EventRecord(index).VB1          'UB1(V)
                DataGridView1.Item(6, index).Value = Mod_Event_835.EventRecord(index).VC1          'UC1(V)

                DataGridView1.Item(7, index).Value = Mod_Event_835.EventRecord(index).VA2          'UA2(V)
                DataGridView1.Item(8, index).Value = Mod_Event_835.EventRecord(index).VB2          'UB2(V)
                DataGridView1.Item(9, index).Value = Mod_Event_835.EventRecord(index).VC2          'UC2(V)

                DataGridView1.Item(10, index).Value = Mod_Event_835.EventRecord(index).VA3         'UA3(V)
                DataGridView1.Item(11, index).Value = Mod_Event_835.EventRecord(index).VB3          'UB3(V)
                DataGridView1.Item(12, index).Value = Mod_Event_835.EventRecord(index).VC3          'UC3(V)

                DataGridView1.Item(13, index).Value = Mod_Event_835.EventRecord(index).IA           'Ia(A)
                DataGridView1.Item(14, index).Value = Mod_Event_835.EventRecord(index).IB           'Ib(A)
                DataGridView1.Item(15, index).Value = Mod_Event_835.EventRecord(index).IC           'Ic(A)

                DataGridView1.Item(16, index).Value = Mod_Event_835.EventRecord(index).Frequency1  '频率1(Hz)
                DataGridView1.Item(17, index).Value = Mod_Event_835.EventRecord(index).Frequency2  '频率2(Hz)
                DataGridView1.Item(18, index).Value = Mod_Event_835.EventRecord(index).Frequency3  '频率3(Hz)

                DataGridView1.Item(19, index).Value = Mod_Event_835.EventRecord(index).PF           'PF功率因数
                DataGridView1.Item(20, index).Value = Mod_Event_835.EventRecord(index).kW           'kW 
                DataGridView1.Item(21, index).Value = Mod_Event_835.EventRecord(index).VoltStatus1  'S1电压状态
                DataGridView1.Item(22, index).Value = Mod_Event_835.EventRecord(index).VoltStatus2       'S2电压状态
                DataGridView1.Item(23, index).Value = Mod_Event_835.EventRecord(index).VoltStatus3       'S3电压状态

            Next
        Catch ex As Exception

        End Try
    End Sub
    Public Sub ClearDatagridView()
        If DataGridView1.InvokeRequired Then
            Me.Invoke(New Frm_Event_835.dClearDataGridView(AddressOf ClearDatagridView))
        End If
        ' Empties the display after the device log has been cleared, by removing every row and
        ' repainting the grid.
        DataGridView1.Rows.Clear()
        DataGridView1.Refresh()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The password prompt comes first; the clear flag is set only if the warning box then
        ' returns OK, and the grid is emptied later when Clear_Event is handled.
        Call Common_835.ShowPassWordInPutClearHistory()
        If MsgBox(Common_835.Info(ParaSet_835.info_Text.清除历史记录提示), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, Common_835.Info(ParaSet_835.info_Text.警告)) = MsgBoxResult.Ok Then
            Common.ComCmd.ClrEventLog = True
        End If

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '保存历史数据
        Dim i As Integer = 0
        Try
            ' An empty sequence cell in the first row is taken to mean nothing has been read, so
            ' no file dialog is shown.
            If Trim(DataGridView1.Rows(0).Cells(0).Value) = "" Then
                MsgBox(Common_835.Info(ParaSet_835.info_Text.没有要保存的内容), MsgBoxStyle.Information, Common_835.Info(ParaSet_835.info_Text.提示))
                Exit Sub
            End If
            Dim myfile As New SaveFileDialog
            ' Languages 0 and 2 get a Chinese filter label and all others an English one; the
            ' *.txt pattern is the same in each case.
            If Common.Language = 0 Then
                myfile.Filter = "文本文件(.txt)|*.txt"
            ElseIf Common.Language = 2 Then
                myfile.Filter = "文本文件(.txt)|*.txt"
            Else
                myfile.Filter = "File(.txt)|*.txt"
            End If

            If myfile.ShowDialog() = DialogResult.Cancel Then Exit Sub
            Dim filepath As String = myfile.FileName

            ' FreeFile gives an unused file number. Output mode creates or overwrites the file,
            ' and Print adds no line ends, so each line is ended with vbNewLine.
            Dim sw As Integer = FreeFile()
            FileOpen(sw, filepath, OpenMode.Output)

            For i = 0 To DataGridView1.Columns.Count - 1
                ' Hidden columns are skipped here and, through the cell Visible test, in the data
                ' rows too, so headers and values stay lined up.
                If DataGridView1.Columns(i).Visible = False Then
                    Continue For
                End If
                Dim HeaderText = DataGridView1.Columns(i).HeaderText
                ' The width is counted in bytes of the system default encoding, not in characters:
                ' PadRight(width - bytes + chars). For example, under a code page where each
                ' Chinese character takes two bytes, "时间" (2 chars, 4 bytes) in a 25-wide column
                ' pads to 23 chars, which is 4 + 21 = 25 bytes. "UA1(V)" (6 chars, 6 bytes) in a
                ' 15-wide column gets 9 spaces.
                Dim HeaderText_Len = Encoding.Default.GetBytes(HeaderText).Length
                If i = 0 Then
                    Print(sw, DataGridView1.Columns(i).HeaderText.PadRight(8 - HeaderText_Len + Len(HeaderText)))
                Else
                    ' Column widths are 8 for the sequence column, 25 for columns 2, 3, 21, 22 and
                    ' 23, and 15 for the rest. The data loop uses the same widths so values sit
                    ' under their headers. Text already at or past its width is written without
                    ' padding.
                    If i = 2 Or i = 3 Or i = 21 Or i = 22 Or i = 23 Then
                        Print(sw, DataGridView1.Columns(i).HeaderText.PadRight(25 - HeaderText_Len + Len(HeaderText)))
                    Else
                        Print(sw, DataGridView1.Columns(i).HeaderText.PadRight(15 - HeaderText_Len + Len(HeaderText)))
                    End If
                End If

            Next
            Print(sw, vbNewLine)
            Dim j As Integer
            For i = 0 To DataGridView1.Rows.Count - 1
                For j = 0 To DataGridView1.Columns.Count - 1
                    Dim dgc As DataGridViewCell = DataGridView1.Item(j, i)
                    If dgc.Visible = False Then Continue For
                    ' A cell with no value is only logged and writes nothing, not even padding, so
                    ' later values in that line start further left.
                    If dgc.Value Is Nothing Then
                        Common.debugPrint("空引用", False)
                    Else
                        Dim str_dgdata As String = dgc.Value.ToString
                        Common.debugPrint("保存历史数据" & j & "   " & i & str_dgdata, False)

                        ' The byte count is taken before the two-space prefix is added.
                        Dim ld As Integer = Encoding.Default.GetBytes(str_dgdata).Length
                        If j = 0 Then
                            ' The sequence column gets two leading spaces and its width reduced by
                            ' 2, so it keeps the 8-wide total. For example, "12" (2 bytes) becomes
                            ' "  12", and PadRight(8 - 2 + 4 - 2) = 8 characters.
                            str_dgdata = "  " + str_dgdata
                            Print(sw, str_dgdata.PadRight(8 - ld + Len(str_dgdata) - 2))
                        Else
                            If j = 2 Or j = 3 Or j = 21 Or j = 22 Or j = 23 Then
                                Print(sw, str_dgdata.PadRight(25 - ld + Len(str_dgdata)))
                            Else
                                Print(sw, str_dgdata.PadRight(15 - ld + Len(str_dgdata)))
                            End If
                        End If
                    End If
                Next

                Print(sw, vbNewLine)

            Next
            ' Closing the file number flushes the text and frees the number before the success
            ' message is shown.
            FileClose(sw)
            MsgBox(Common_835.Info(ParaSet_835.info_Text.保存历史记录成功), MsgBoxStyle.Information, Common_835.Info(ParaSet_835.info_Text.提示))
        Catch ex As Exception
            ' Errors are written to the debug log and the full exception text is shown to the
            ' user.
            Common.debugPrint("Frm_Event" + ex.Message, False)
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub Linguister()
        ' Sets headers and button text for the three handled languages; any other value leaves the
        ' designer text. The export reads these same headers, so they also name the columns in the
        ' saved file.
        If Common.Language = Common._Language.简体中文 Then
            GroupBox2.Text = "历史记录"
            With DataGridView1
                .Columns(0).HeaderText = "序号"
                .Columns(1).HeaderText = "事件类型"
                .Columns(2).HeaderText = "事件项目"
                .Columns(3).HeaderText = "时间"

                .Columns(4).HeaderText = "UA1(V)"
                .Columns(5).HeaderText = "UB1(V)"
                .Columns(6).HeaderText = "UC1(V)"

                .Columns(7).HeaderText = "UA2(V)"
                .Columns(8).HeaderText = "UB2(V)"
                .Columns(9).HeaderText = "UC2(V)"

                .Columns(10).HeaderText = "UA3(V)"
                .Columns(11).HeaderText = "UB3(V)"
                .Columns(12).HeaderText = "UC3(V)"

                .Columns(13).HeaderText = "IA(A)"
                .Columns(14).HeaderText = "IB(A)"
                .Columns(15).HeaderText = "IC(A)"

                .Columns(16).HeaderText = "频率1(Hz)"
                .Columns(17).HeaderText = "频率2(Hz)"
                .Columns(18).HeaderText = "频率3(Hz)"

                .Columns(19).HeaderText = "功率因数"
                .Columns(20).HeaderText = "功率(kW)"
                .Columns(21).HeaderText = "S1电压状态"
                .Columns(22).HeaderText = "S2电压状态"
                .Columns(23).HeaderText = "S3电压状态"

                Button1.Text = "读记录"
                Button3.Text = "清除记录"
                Button2.Text = "导出到文本"
            End With
        ElseIf Common.Language = Common._Language.繁体中文 Then
            GroupBox2.Text = "歷史記錄"
            With DataGridView1

                .Columns(0).HeaderText = "序號"
                .Columns(1).HeaderText = "事件類型"
                .Columns(2).HeaderText = "事件項目"
                .Columns(3).HeaderText = "時間"

                .Columns(4).HeaderText = "UA1(V)"
                .Columns(5).HeaderText = "UB1(V)"
                .Columns(6).HeaderText = "UC1(V)"

                .Columns(7).HeaderText = "UA2(V)"
                .Columns(8).HeaderText = "UB2(V)"
                .Columns(9).HeaderText = "UC2(V)"

                .Columns(10).HeaderText = "UA3(V)"
                .Columns(11).HeaderText = "UB3(V)"
                .Columns(12).HeaderText = "UC3(V)"

                .Columns(13).HeaderText = "IA(A)"
                .Columns(14).HeaderText = "IB(A)"
                .Columns(15).HeaderText = "IC(A)"

                .Columns(16).HeaderText = "頻率1(Hz)"
                .Columns(17).HeaderText = "頻率2(Hz)"
                .Columns(18).HeaderText = "頻率3(Hz)"

                .Columns(19).HeaderText = "功率因數"
                .Columns(20).HeaderText = "功率(kW)"
                .Columns(21).HeaderText = "S1電壓狀態"
                .Columns(22).HeaderText = "S2電壓狀態"
                .Columns(23).HeaderText = "S3電壓狀態"


                Button1.Text = "讀記錄"
                Button3.Text = "清除記錄"
                Button2.Text = "導出到文本"
            End With
        ElseIf Common.Language = Common._Language.英文 Then
            GroupBox2.Text = "Historical Records"
            With DataGridView1
                .Columns(0).HeaderText = "NO."
                .Columns(1).HeaderText = "Event Type"
                .Columns(2).HeaderText = "Event Item"
                .Columns(3).HeaderText = "Time"

                .Columns(4).HeaderText = "UA1(V)"
                .Columns(5).HeaderText = "UB1(V)"
                .Columns(6).HeaderText = "UC1(V)"

                .Columns(7).HeaderText = "UA2(V)"
                .Columns(8).HeaderText = "UB2(V)"
                .Columns(9).HeaderText = "UC2(V)"

                .Columns(10).HeaderText = "UA3(V)"
                .Columns(11).HeaderText = "UB3(V)"
                .Columns(12).HeaderText = "UC3(V)"

                .Columns(13).HeaderText = "IA(A)"
                .Columns(14).HeaderText = "IB(A)"
                .Columns(15).HeaderText = "IC(A)"

                .Columns(16).HeaderText = "S1 Fre."
                .Columns(17).HeaderText = "S2 Fre."
                .Columns(18).HeaderText = "S3 Fre"

                .Columns(19).HeaderText = "Power Factor"
                .Columns(20).HeaderText = "kW"
                .Columns(21).HeaderText = "S1 Status"
                .Columns(22).HeaderText = "S2 Status"
                .Columns(23).HeaderText = "S3 Status"

                Button1.Text = "Read Log"
                Button3.Text = "Clear"
                Button2.Text = "Export to Txt"
            End With
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Runs on every tick once Load enables the timer, so the group box turns off as soon as a
        ' communication error flag is set or the monitored and configured controller names differ,
        ' and turns back on when the condition clears.
        If Not Common.ComData_Err And Not Common.Com_Err And Common.ContrConfigName = Common.ContrMonitorName Then
            GroupBox2.Enabled = True
        Else
            GroupBox2.Enabled = False
        End If
    End Sub

    Private Sub DataGridView1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.MouseEnter, Panel1.MouseEnter, Me.MouseEnter
        ' Moves keyboard focus to CheckBox1 whenever the pointer enters the grid, the panel or the
        ' form.
        CheckBox1.Focus()
    End Sub
End Class
