Imports NorleNix
''' <summary>
''' 一组连续参数（大块配置）：ConfigList(i) 对应寄存器 Addr + i
''' IndataValue 为本地值，ModValue 为控制器内值，两者不同时 WriteConfig 写入
''' </summary>
Public Class BigConfig
    Public Property Addr As UInt32
    Public Property Name As String
    Public Property ConfigList As New List(Of Config)       '一组连续参数

    Public Sub New(ByVal InitValue() As UInt16, ByVal BigConfigAddr As UInt32, ByVal ConfigNum As Int16, ByVal _Name As String)
        Addr = BigConfigAddr
        Name = _Name
        For i = 0 To ConfigNum - 1
            Dim c As New Config
            If InitValue IsNot Nothing Then
                c.InitValue = InitValue(i)
                c.IndataValue = InitValue(i)
                c.ModValue = InitValue(i)
            End If
            c.Address = Addr + i
            ConfigList.Add(c)
        Next
    End Sub

    Public Function ReadConfig() As Boolean
        If ConfigList Is Nothing Then Return False
        ' On success both values take the read words, so every entry matches and WriteConfig
        ' writes nothing until a local value changes.
        If Common_861.ReadWriteData(Common.ModAddr, 3, Addr, ConfigList.Count, 0, -1, 100) Then
            For i = 0 To ConfigList.Count - 1
                ConfigList(i).IndataValue = InData(i)
                ConfigList(i).ModValue = InData(i)
            Next
            Return True
        Else
            Return False
        End If
    End Function

    Public Function ReadModValue() As Boolean
        If ConfigList Is Nothing Then Return False
        If Common_861.ReadWriteData(Common.ModAddr, 3, Addr, ConfigList.Count, 0, -1, 100) Then
            For i = 0 To ConfigList.Count - 1
                ' Only the controller-side value is refreshed, so local edits survive, and any
                ' entry that now differs is written by the next WriteConfig.
                ConfigList(i).ModValue = InData(i)
            Next
            Return True
        Else
            Return False
        End If
    End Function

    Public Function WriteConfig(ByVal BarValue As Byte, ByVal AvgBar As Byte) As Boolean
        ' This is the progress share per entry. For example, BarValue 10, AvgBar 40 and 20 entries
        ' give 2 each, so entry 5 shows 10 + CInt(10) = 20.
        Dim AvgBar_1 As Double = AvgBar / ConfigList.Count
        For i As Short = 0 To ConfigList.Count - 1
            If ConfigList(i).IndataValue <> ConfigList(i).ModValue Then
                If Common.CancelFlag = False Then
                    If Common_861.ReadWriteData(0, 6, ConfigList(i).Address, ConfigList(i).IndataValue, 0, -1, 100) = False Then
                        If MsgBox(Info(ParaSet_861.info_Text.写入数据失败), MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation) = MsgBoxResult.Retry Then
                            ' Next adds one back, so the same entry is written again until it
                            ' succeeds or the user cancels.
                            i = i - 1       '重试
                        Else
                            Return False
                        End If
                    End If
                Else
                    ' CancelFlag is checked only at entries that differ; entries already written
                    ' before the cancel stay written.
                    Return False
                End If
            End If
            WorkMain_861.SetProgressBarValue(BarValue + CInt(i * AvgBar_1))
        Next
        Return True
    End Function

End Class

Public Class Config
    Public Property Address As UInt16
    Public Property InitValue As UInt16
    Public Property ModValue As UInt16      '控制器内值
    Public Property IndataValue As UInt16       '本地变化值
End Class
