Imports NorleNix

''' <summary>
''' HAT821/821S/832/833/833S 参数设置窗口：IndataConfig 中一段连续参数，每个参数一行，
''' 行名取参数枚举的成员名。
''' </summary>
Public Class Frm_Config800
    Inherits Frm_ConfigRows

    Private ReadOnly Names() As String

    ''' <param name="blockEnum">参数块枚举（Config_ACVolt 等）</param>
    ''' <param name="offset">参数块在 IndataConfig 中的起点（PY_ACVolt 等）</param>
    ''' <param name="first">块内第一个参数</param>
    ''' <param name="count">参数个数</param>
    Public Sub New(ByVal blockEnum As Type, ByVal offset As Integer, ByVal first As Integer, ByVal count As Integer)
        ' The base form is given offset + first as its start and count as its row count, and
        ' ReadValue and WriteValue address IndataConfig(First + k). With offset 100 and first 2,
        ' row 0 maps to IndataConfig(102).
        MyBase.New(Nothing, offset + first, count)
        ' Row names come from the same slice of the enum. Enum.GetNames orders members by value,
        ' and Skip(first).Take(count) keeps members first to first + count - 1, so row k is named
        ' after member first + k.
        Names = [Enum].GetNames(blockEnum).Skip(first).Take(count).ToArray()
    End Sub

    Public Overrides Sub ReadValue()
        For k = 0 To Rows.Count - 1
            Rows(k).CValue = IndataConfig(First + k)
        Next
    End Sub

    Public Overrides Sub WriteValue()
        For k = 0 To Rows.Count - 1
            ' CUShort throws OverflowException when a row value lies outside 0 to 65535, and
            ' IndataConfig is then left partly written.
            IndataConfig(First + k) = CUShort(Rows(k).CValue)
        Next
    End Sub

    Public Overrides Sub Linguister()
        For k = 0 To Rows.Count - 1
            Rows(k).CName = Names(k)
        Next
    End Sub
End Class
