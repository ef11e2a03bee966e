Imports NorleNix
Imports NorleNix.Common

''' <summary>
''' PLC 编辑器：逻辑表 PLC_Logic_Data 每行 16 字节，一行一项列于 ListBox2。
''' 选中一行时以 PLC_Condition_Node 显示其条件（Mod_PLCReadWrite.RestoreNode），下方可编辑：
''' 字节 0-3 按数值，字节 4 条件类型（Enum_NodeConditionType），字节 5-6 条件源/序号，
''' 字节 7 比较运算符（Comparison_Operator），字节 8-11、12-15 两个数值（低字节在前）。
''' 读取、写入由工作循环完成（ComCmd.RConfig / ComCmd.WConfig，其中 ReadPLCData / WritePLCData），
''' 打开期间 ComCmd_Loc.EditPLC 置位。
''' </summary>
Public Class Frm_PLC
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox2 As New ListBox With {.Name = "ListBox2", .Location = New Point(10, 10), .Size = New Size(420, 420), .Font = New Font("宋体", 10.5!)}
    Friend WithEvents Node As New PLC_Condition_Node With {.Name = "Node", .Location = New Point(450, 10), .BorderStyle = BorderStyle.FixedSingle}
    ''' <summary>
    ''' These four editors hold bytes 0 to 3 of the row as separate numbers from 0 to 255.
    ''' </summary>
    Friend Head(3) As NumericUpDown
    Friend WithEvents CboType As New ComboBox With {.Name = "CboType", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
    ''' <summary>
    ''' The source number spans bytes 5 and 6, so it is limited to 65535.
    ''' </summary>
    Friend WithEvents NumSource As New NumericUpDown With {.Name = "NumSource", .Maximum = 65535, .Width = 100}
    Friend WithEvents CboOperator As New ComboBox With {.Name = "CboOperator", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
    Friend WithEvents NumValue1 As New NumericUpDown With {.Name = "NumValue1", .Maximum = UInteger.MaxValue, .Width = 120}
    Friend WithEvents NumValue2 As New NumericUpDown With {.Name = "NumValue2", .Maximum = UInteger.MaxValue, .Width = 120}
    Friend WithEvents BtnApply As New Button With {.Name = "BtnApply", .Width = 90}
    Friend WithEvents BtnAdd As New Button With {.Name = "BtnAdd", .Width = 90}
    Friend WithEvents BtnDelete As New Button With {.Name = "BtnDelete", .Width = 90}
    Friend WithEvents BtnFunction As New Button With {.Name = "BtnFunction", .Width = 90}
    Friend WithEvents BtnRead As New Button With {.Name = "BtnRead", .Width = 90}
    Friend WithEvents BtnWrite As New Button With {.Name = "BtnWrite", .Width = 90}
    Private Captions(5) As Label

    Public Sub New()
        ' The caption for the Head row sits at y + 4. Caption i sits 30 pixels lower for each step
        ' and is paired with editor i - 1 at the same step; caption 1 at 104 goes with CboType at
        ' 100.
        Dim y As Integer = 70
        For i = 0 To 3
            Head(i) = New NumericUpDown With {.Name = "Head" & i, .Maximum = 255, .Width = 55, .Location = New Point(560 + i * 60, y)}
            Me.Controls.Add(Head(i))
        Next
        Dim editors() As Control = {CboType, NumSource, CboOperator, NumValue1, NumValue2}
        For i = 0 To 5
            Captions(i) = New Label With {.Location = New Point(450, y + 4 + i * 30), .AutoSize = True}
            Me.Controls.Add(Captions(i))
            If i > 0 Then
                editors(i - 1).Location = New Point(560, y + i * 30)
                Me.Controls.Add(editors(i - 1))
            End If
        Next
        Dim buttons() As Button = {BtnApply, BtnAdd, BtnDelete, BtnFunction, BtnRead, BtnWrite}
        For i = 0 To buttons.Length - 1
            ' Buttons are laid out three to a row: for example, i = 4 (BtnRead) goes to x 550, y
            ' 295.
            buttons(i).Location = New Point(450 + (i Mod 3) * 100, 260 + (i \ 3) * 35)
            Me.Controls.Add(buttons(i))
        Next
        ' The combo index is used directly as the stored byte in ApplyRow and when a row is shown,
        ' so the item order must follow the byte values.
        CboType.Items.AddRange([Enum].GetNames(GetType(Enum_NodeConditionType)))
        CboOperator.Items.AddRange([Enum].GetNames(GetType(Comparison_Operator)))
        Me.Controls.Add(ListBox2)
        Me.Controls.Add(Node)
        Me.ClientSize = New Size(800, 440)
    End Sub

    Private Sub Frm_PLC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The flag stays set from Load until FormClosed clears it.
        ComCmd_Loc.EditPLC = True
        Linguister()
        ShowList()
    End Sub

    Private Sub Frm_PLC_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ComCmd_Loc.EditPLC = False
    End Sub

    ''' <summary>读取配置或装入文件后（ReadValueFlag 置位时 fr 重新显示或 Enabled 切换）重列逻辑表</summary>
    Private Sub Frm_PLC_Refresh(sender As Object, e As EventArgs) Handles Me.VisibleChanged, Me.EnabledChanged
        ' The list is rebuilt only while the form is visible and ReadValueFlag is set.
        If Me.Visible And ReadValueFlag Then ShowList()
    End Sub

    ''' <summary>第 i 行的显示文字：序号、条件类型、条件文字</summary>
    Public Function RowText(ByVal i As Integer) As String
        ' A separate node is filled so that building list text does not disturb the node shown on
        ' the form. A failed restore shows stars instead of aborting the list.
        Dim n As New PLC_Condition_Node
        Try
            RestoreNode(n, i, PLC_Logic_Data)
        Catch ex As Exception
            n.LblTop.Text = "******"   '条件源超出名称表
        End Try
        ' A type byte with no enum member falls back to its raw number.
        Dim t As String = [Enum].GetName(GetType(Enum_NodeConditionType), n.NodeConditionType)
        If t Is Nothing Then t = CStr(PLC_Logic_Data(i, 4))
        ' The row number is 1-based and three digits wide; row 0 is shown as 001.
        Return Format(i + 1, "000") & "  " & t & "  " & n.LblTop.Text & " " & n.LblBottom.Text
    End Function

    Public Sub ShowList()
        ListBox2.Items.Clear()
        For i = 0 To PLC_Count - 1
            ListBox2.Items.Add(RowText(i))
        Next
        ' Selecting row 0 raises SelectedIndexChanged, which loads the editors for it.
        If PLC_Count > 0 Then ListBox2.SelectedIndex = 0
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged
        Dim i As Integer = ListBox2.SelectedIndex
        ' The index is -1 after the list is cleared or when nothing is selected.
        If i < 0 Then Exit Sub
        Node.LblTop.Text = "" : Node.LblBottom.Text = ""
        Try
            RestoreNode(Node, i, PLC_Logic_Data)
        Catch ex As Exception
            Node.LblTop.Text = "******"
        End Try
        For k = 0 To 3
            Head(k).Value = PLC_Logic_Data(i, k)
        Next
        ' A byte beyond the item list gives -1, which leaves the combo blank.
        CboType.SelectedIndex = IIf(PLC_Logic_Data(i, 4) < CboType.Items.Count, PLC_Logic_Data(i, 4), -1)
        ' Byte 5 is the low byte. For example, bytes 5 = &H34 and 6 = &H12 give &H1234, which is
        ' 4660.
        NumSource.Value = PLC_Logic_Data(i, 6) * 256 + PLC_Logic_Data(i, 5)
        CboOperator.SelectedIndex = IIf(PLC_Logic_Data(i, 7) < CboOperator.Items.Count, PLC_Logic_Data(i, 7), -1)
        NumValue1.Value = GetValue(i, 8)
        NumValue2.Value = GetValue(i, 12)
    End Sub

    Private Function GetValue(ByVal i As Integer, ByVal k As Integer) As UInteger
        ' Four bytes are assembled low byte first; for example, bytes 00 01 00 00 at k to k+3 give
        ' 256.
        Return CUInt(PLC_Logic_Data(i, k + 3)) << 24 Or CUInt(PLC_Logic_Data(i, k + 2)) << 16 Or CUInt(PLC_Logic_Data(i, k + 1)) << 8 Or PLC_Logic_Data(i, k)
    End Function

    Private Sub SetValue(ByVal i As Integer, ByVal k As Integer, ByVal v As UInteger)
        For b = 0 To 3
            ' This is the inverse of GetValue: &H12345678 is stored as 78, 56, 34, 12.
            PLC_Logic_Data(i, k + b) = CByte((v >> (8 * b)) And &HFF)
        Next
    End Sub

    ''' <summary>把编辑框的值写回选中行</summary>
    Public Sub ApplyRow(ByVal i As Integer)
        For k = 0 To 3
            PLC_Logic_Data(i, k) = CByte(Head(k).Value)
        Next
        ' With nothing selected, type 0 is stored.
        PLC_Logic_Data(i, 4) = CByte(Math.Max(CboType.SelectedIndex, 0))
        PLC_Logic_Data(i, 5) = CByte(NumSource.Value And &HFF)
        ' The shift by 8 keeps the high byte, which fits in a byte because NumSource is at most
        ' 65535.
        PLC_Logic_Data(i, 6) = CByte(CInt(NumSource.Value) >> 8)
        PLC_Logic_Data(i, 7) = CByte(Math.Max(CboOperator.SelectedIndex, 0))
        SetValue(i, 8, CUInt(NumValue1.Value))
        SetValue(i, 12, CUInt(NumValue2.Value))
        ListBox2.Items(i) = RowText(i)
        Node.LblTop.Text = "" : Node.LblBottom.Text = ""
        Try
            RestoreNode(Node, i, PLC_Logic_Data)
        Catch ex As Exception
            Node.LblTop.Text = "******"
        End Try
    End Sub

    Private Sub BtnApply_Click(sender As Object, e As EventArgs) Handles BtnApply.Click
        If ListBox2.SelectedIndex >= 0 Then ApplyRow(ListBox2.SelectedIndex)
    End Sub

    ''' <summary>在选中行之后插入一行（全零），最多 800 行</summary>
    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        ' The capacity is the first dimension of PLC_Logic_Data.
        If PLC_Count >= PLC_Logic_Data.GetLength(0) Then Exit Sub
        ' With no selection, SelectedIndex is -1, so the new row goes first.
        Dim at As Integer = ListBox2.SelectedIndex + 1
        ' Rows are copied from the end downward so that each row is read before it is overwritten.
        ' With 3 rows and at = 1, row 2 goes to 3, row 1 goes to 2, and then row 1 is zeroed.
        For i = PLC_Count To at + 1 Step -1
            For k = 0 To 15
                PLC_Logic_Data(i, k) = PLC_Logic_Data(i - 1, k)
            Next
        Next
        For k = 0 To 15
            PLC_Logic_Data(at, k) = 0
        Next
        PLC_Count += 1
        ShowList()
        ' ShowList has just selected row 0, so this moves the selection to the inserted row.
        ListBox2.SelectedIndex = at
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim at As Integer = ListBox2.SelectedIndex
        If at < 0 Then Exit Sub
        ' Rows below the deleted one move up one place. The old last row stays in the array, but
        ' after the count drops it is beyond PLC_Count.
        For i = at To PLC_Count - 2
            For k = 0 To 15
                PLC_Logic_Data(i, k) = PLC_Logic_Data(i + 1, k)
            Next
        Next
        PLC_Count -= 1
        ShowList()
        ' The same position stays selected, or the new last row if the deleted row was the last.
        If PLC_Count > 0 Then ListBox2.SelectedIndex = Math.Min(at, PLC_Count - 1)
    End Sub

    Private Sub BtnFunction_Click(sender As Object, e As EventArgs) Handles BtnFunction.Click
        ' Using disposes the dialog after it closes.
        Using f As New Frm_PLC_Function
            f.ShowDialog(Me)
        End Using
    End Sub

    Private Sub BtnRead_Click(sender As Object, e As EventArgs) Handles BtnRead.Click
        ' This only raises the flag. The actual read happens later in the work loop.
        ComCmd.RConfig = True
    End Sub

    Private Sub BtnWrite_Click(sender As Object, e As EventArgs) Handles BtnWrite.Click
        ' The password prompt runs first, then the write flag is raised for the work loop.
        Common_835.ShowPassWordInPutWConfig()
        ComCmd.WConfig = True
    End Sub

    Private Sub Linguister()
        Dim t() As String
        ' Any language other than the two Chinese ones gets English text.
        Select Case Language
            Case _Language.简体中文
                t = {"字节0-3", "条件类型", "条件源", "运算符", "数值1", "数值2", "确定", "插入", "删除", "功能函数", "读取", "写入"}
            Case _Language.繁体中文
                t = {"字節0-3", "條件類型", "條件源", "運算符", "數值1", "數值2", "確定", "插入", "刪除", "功能函數", "讀取", "寫入"}
            Case Else
                t = {"Byte 0-3", "Type", "Source", "Operator", "Value 1", "Value 2", "OK", "Insert", "Delete", "Function", "Read", "Write"}
        End Select
        ' Entries 0 to 5 are the captions and entries 6 to 11 are the buttons, in the order of the
        ' buttons array.
        For i = 0 To 5
            Captions(i).Text = t(i)
        Next
        BtnApply.Text = t(6) : BtnAdd.Text = t(7) : BtnDelete.Text = t(8)
        BtnFunction.Text = t(9) : BtnRead.Text = t(10) : BtnWrite.Text = t(11)
    End Sub
End Class
