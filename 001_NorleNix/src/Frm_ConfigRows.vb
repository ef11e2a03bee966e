Imports System.Windows.Forms

''' <summary>
''' 参数设置窗口的通用形式：参数组中一段连续参数，每个参数一行 EditConfig_。
''' 参数组为各机型的 BigConfig（ConfigList(i).IndataValue / Address）。
''' 显示时按 ReadValueFlag 读入或写回，关闭时写回（与各机型设置窗口相同）。
''' 名称表缺少时，行名显示寄存器地址。
''' </summary>
Public Class Frm_ConfigRows
    Inherits Form

    ''' <summary>
    ''' Block is accessed late-bound. It must expose an indexable ConfigList whose items have
    ''' IndataValue and Address.
    ''' </summary>
    Protected Block As Object
    ''' <summary>
    ''' Index in ConfigList of the parameter shown in row 0.
    ''' </summary>
    Protected First As Integer
    Protected Rows As New List(Of UserControl.EditConfig_)
    Protected Names_C() As String, Names_TW() As String, Names_E() As String
    Protected Panel As New FlowLayoutPanel

    Public Sub New(ByVal block As Object, ByVal first As Integer, ByVal count As Integer,
                   Optional ByVal names_C() As String = Nothing, Optional ByVal names_TW() As String = Nothing,
                   Optional ByVal names_E() As String = Nothing, Optional ByVal title As String = "")
        Me.Block = block
        Me.First = first
        Me.Names_C = names_C
        Me.Names_TW = names_TW
        Me.Names_E = names_E
        Me.Text = title
        Me.AutoScroll = True
        Me.ClientSize = New Drawing.Size(720, 480)
        Panel.Dock = DockStyle.Fill
        Panel.AutoScroll = True
        Panel.FlowDirection = FlowDirection.TopDown
        Panel.WrapContents = False
        ' One EditConfig_ row is made per parameter. A count of 0 leaves the form empty.
        For i = 0 To count - 1
            Dim ed As New UserControl.EditConfig_
            ed.Name = "EditConfig_" & (i + 1)
            ed.Margin = New Padding(0)
            Rows.Add(ed)
            Panel.Controls.Add(ed)
        Next
        Me.Controls.Add(Panel)
    End Sub

    ''' <summary>第 k 行的参数</summary>
    Protected Function Item(ByVal k As Integer) As Object
        ' Row k always maps to ConfigList(First + k).
        Return Block.ConfigList(First + k)
    End Function

    Public Overridable Sub ReadValue()
        Try
            For k = 0 To Rows.Count - 1
                ' The whole loop shares one Try, so a failure stops the remaining rows and shows a
                ' single message. Each assignment also raises that row's CValueChange.
                Rows(k).CValue = Item(k).IndataValue
            Next
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Overridable Sub WriteValue()
        Try
            For k = 0 To Rows.Count - 1
                ' CUShort throws for values outside 0 to 65535. The catch then shows the message,
                ' and later rows are not written.
                Item(k).IndataValue = CUShort(Rows(k).CValue)
            Next
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Overridable Sub Linguister()
        Dim names() As String
        ' Any language other than the two Chinese ones uses the English names.
        If Common.Language = Common._Language.简体中文 Then
            names = Names_C
        ElseIf Common.Language = Common._Language.繁体中文 Then
            names = Names_TW
        Else
            names = Names_E
        End If
        For k = 0 To Rows.Count - 1
            ' A missing or too-short name array falls back, row by row, to the parameter's
            ' register address.
            If names IsNot Nothing AndAlso k < names.Length Then
                Rows(k).CName = names(k)
            Else
                Rows(k).CName = CStr(Item(k).Address)
            End If
        Next
    End Sub

    Private Sub Frm_ConfigRows_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Names are set before values are read on load.
        Linguister()
        ReadValue()
    End Sub

    Private Sub Frm_ConfigRows_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the form always writes the rows back to the parameter block.
        WriteValue()
    End Sub

    Private Sub Frm_ConfigRows_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        ' ReadValueFlag chooses the direction. Both enabling and disabling the form trigger it.
        If Common.ReadValueFlag Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    Private Sub Frm_ConfigRows_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Only becoming visible triggers the transfer, not hiding.
        If Me.Visible Then
            If Common.ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub
End Class
