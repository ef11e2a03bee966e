Imports NorleNix
''' <summary>
''' 一组连续参数（HAT881），读写经 Common_881.ReadWriteData
''' </summary>
Public Class BigConfig
    Public Property Addr As UInt32
    Public Property Name As String
    Public Property IfRWValue As Boolean
    Public Property ConfigList As New List(Of Config)       '一组连续参数

    ''' <summary>
    ''' Builds ConfigNum entries at consecutive addresses from BigConfigAddr; when InitValue is
    ''' given it needs at least ConfigNum items, and all three values start equal, so nothing counts
    ''' as pending.
    ''' </summary>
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
        Dim c As Integer = ConfigList.Count
        ' On success all c words are copied into both values, so any unsent local edit is lost.
        If Common_881.ReadWriteData(ModAddr, 3, Addr, c, 0, -1, 100) Then
            For i = 0 To c - 1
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
        Dim c As Integer = ConfigList.Count
        ' Only the controller copy is refreshed; local edits survive and differ afterwards, so
        ' WriteConfig sends them.
        If Common_881.ReadWriteData(ModAddr, 3, Addr, c, 0, -1, 100) Then
            For i = 0 To c - 1
                ConfigList(i).ModValue = InData(i)
            Next
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' 只写本地值与控制器值不同的参数
    ''' </summary>
    Public Function WriteConfig(ByVal BarValue As Byte, ByVal AvgBar As Byte) As Boolean
        ' Progress share per entry: with AvgBar 50 and 20 entries it is 2.5, so entry 3 adds
        ' CInt(7.5) = 8.
        Dim AvgBar_1 As Double = AvgBar / ConfigList.Count

        For i As Short = 0 To ConfigList.Count - 1
            ' ModValue is not updated after a write, so a repeat call resends the same entries
            ' until a read refreshes them.
            If ConfigList(i).IndataValue <> ConfigList(i).ModValue Then
                debugPrint("写入参数地址" & ConfigList(i).Address & vbTab _
                            & "新值是" & ConfigList(i).IndataValue & vbTab _
                            & "旧值是" & ConfigList(i).ModValue, False)
                ' CancelFlag is checked before each write; entries already written stay written
                ' when it stops the loop.
                If CancelFlag = False Then
                    If Common_881.ReadWriteData(0, 6, ConfigList(i).Address, ConfigList(i).IndataValue, 0, -1, 100) = False Then
                        If MsgBox(Common_881.Info(ParaSet_881.info_Text.写入数据失败), MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation) = MsgBoxResult.Retry Then
                            ' Next adds 1 back, so the same entry is tried again.
                            i = i - 1       '重试
                        Else
                            Return False
                        End If
                    End If
                Else
                    Return False
                End If
            End If
            WorkMain_881.SetProgressBarValue(BarValue + CInt(i * AvgBar_1))
        Next
        Return True
    End Function

    ''' <summary>
    ''' Restores the constructor values, not the controller's, so the next WriteConfig sends every
    ''' entry that differs.
    ''' </summary>
    Public Sub InitValue()
        For Each item In ConfigList
            item.IndataValue = item.InitValue
        Next
    End Sub

End Class

''' <summary>
''' An entry with IndataValue unlike ModValue is what WriteConfig treats as changed.
''' </summary>
Public Class Config
    Public Property Name As String
    Public Property Address As UInt16
    Public Property InitValue As UInt16
    Public Property ModValue As UInt16      '控制器内值
    Public Property IndataValue As UInt16       '本地变化值
End Class
