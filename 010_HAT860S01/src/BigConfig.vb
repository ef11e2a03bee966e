Imports NorleNix.Common
''' <summary>
''' 一组连续参数（一个参数块）：ConfigList(i) 的地址为 Addr + i。
''' IndataValue 为本地值，ModValue 为控制器内值，二者不同的参数才写入。
''' </summary>
Public Class BigConfig
    Public Property Addr As UInt32
    Public Property Name As String
    ''' <summary>
    ''' Position i holds the register at Addr + i. The read methods copy InData into this list by
    ''' position, so its order must match the device's registers.
    ''' </summary>
    Public Property ConfigList As New List(Of Config)       '一组连续参数

    ''' <summary>
    ''' With a null InitValue each Config keeps its defaults but still gets its address; otherwise
    ''' InitValue needs at least ConfigNum entries. A ConfigNum of 0 or less gives an empty list.
    ''' Example: Addr 100 and ConfigNum 3 give addresses 100, 101 and 102.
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

    ''' <summary>
    ''' 读取参数：本地值与控制器内值都取读到的值
    ''' </summary>
    Public Function ReadConfig() As Boolean
        If ConfigList Is Nothing Then Return False
        ' Function 3 reads the whole block in one call. ReadWriteData splits long reads into
        ' frames and fills InData from index 0.
        If Common_860S01.ReadWriteData(ModAddr, 3, Addr, ConfigList.Count, 0, -1, 100) Then
            For i = 0 To ConfigList.Count - 1
                ConfigList(i).IndataValue = InData(i)
                ConfigList(i).ModValue = InData(i)
            Next
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' 只刷新控制器内值，本地修改保留
    ''' </summary>
    Public Function ReadModValue() As Boolean
        If ConfigList Is Nothing Then Return False
        If Common_860S01.ReadWriteData(ModAddr, 3, Addr, ConfigList.Count, 0, -1, 100) Then
            For i = 0 To ConfigList.Count - 1
                ConfigList(i).ModValue = InData(i)
            Next
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' 写入与控制器内值不同的参数（功能码 6），进度条从 BarValue 走 AvgBar
    ''' </summary>
    Public Function WriteConfig(ByVal BarValue As Byte, ByVal AvgBar As Byte) As Boolean
        ' This is each parameter's share of the progress span. With AvgBar 40 and 20 parameters
        ' each step adds 2, so the last update shows BarValue + 38.
        Dim AvgBar_1 As Double = AvgBar / ConfigList.Count
        For i As Short = 0 To ConfigList.Count - 1
            If ConfigList(i).IndataValue <> ConfigList(i).ModValue Then
                debugPrint("写入参数地址" & ConfigList(i).Address & vbTab & "新值是" & ConfigList(i).IndataValue & vbTab & "旧值是" & ConfigList(i).ModValue, False)
                If CancelFlag Then Return False
                ' Each changed parameter is written on its own with device address 0 and function
                ' 6, so unchanged registers cost no exchange.
                If Common_860S01.ReadWriteData(0, 6, ConfigList(i).Address, ConfigList(i).IndataValue, 0, -1, 100) = False Then
                    If MsgBox(Common_860S01.Info(ParaSet_860S01.info_Text.写入数据失败), MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation) = MsgBoxResult.Retry Then
                        ' Stepping i back makes Next return to the same index, so the same
                        ' register is written again.
                        i = i - 1       '重试
                    Else
                        Return False
                    End If
                End If
            End If
            WorkMain_860S01.SetProgressBarValue(BarValue + CInt(i * AvgBar_1))
        Next
        Return True
    End Function

End Class
