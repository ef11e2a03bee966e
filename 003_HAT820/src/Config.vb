' Mirrors a contiguous block of controller parameters so they can be read, edited locally and
' written back. ReadConfig fills each entry's controller copy (ModValue) and local copy
' (IndataValue) from the device. The caller then edits IndataValue, and WriteConfig sends only the
' entries whose two copies differ. Firmware below the versions checked through Common.SofVersion
' exposes fewer registers, so reads shorten the block and writes skip the newer addresses.
Imports NorleNix
Public Class BigConfig
    Public Property Addr As UInt32
    Public Property Name As String
    Public Property IfRWValue As Boolean
    Public Property ConfigList As New List(Of Config)       '一组连续参数
    Public Sub New(ByVal InitValue() As UInt16, ByVal BigConfigAddr As UInt32, ByVal ConfigNum As Int16, ByVal _Name As String)
        Addr = BigConfigAddr
        Name = _Name
        ' Entry i gets address Addr + i. A zero or negative ConfigNum leaves the list empty, and a
        ' non-Nothing InitValue must hold at least ConfigNum values or indexing fails.
        For i = 0 To ConfigNum - 1
            Dim c As New Config
            If InitValue IsNot Nothing Then
                c.InitValue = InitValue(i)
                c.IndataValue = InitValue(i)
                c.ModValue = InitValue(i)
            End If
            ' Address is UInt16, so an Addr + i above 65535 overflows on conversion.
            c.Address = Addr + i
            ConfigList.Add(c)
        Next
    End Sub

    Public Function ReadConfig() As Boolean
        If ConfigList Is Nothing Then Return False
        Dim c As Integer = ConfigList.Count
        ' Below version 21 the 2200 group reads 27 registers, from 21 to 27 it reads 32, and below
        ' 28 the 2600 group reads 23. The list must hold at least that many entries.
        If Common.SofVersion < 21 And Addr = Addr_Config_2200 Then
            c = 27      '如版本低于21的，2200参数组仅27个
        End If
        If Common.SofVersion >= 21 And Common.SofVersion < 28 And Addr = Addr_Config_2200 Then
            c = 32
        End If
        If Common.SofVersion < 28 And Addr = Addr_Config_2600 Then
            c = 23
        End If
        ' Function code 3 reads c registers from Addr in one request. On failure no entry changes.
        If Common_820.ReadWriteData(ModAddr, 3, Addr, c, 0, -1, 100) Then
            For i = 0 To c - 1
                ' Both copies take the device value, so right after a read no entry counts as
                ' changed for WriteConfig.
                ConfigList(i).IndataValue = InData(i)
                ConfigList(i).ModValue = InData(i)
                debugPrint(ConfigList(i).Address & vbTab & ConfigList(i).InitValue & vbTab & ConfigList(i).IndataValue, False)
            Next
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same request as ReadConfig, but only ModValue is refreshed, so local edits survive and the
    ''' log marks each register that still differs.
    ''' </summary>
    Public Function ReadModValue() As Boolean
        If ConfigList Is Nothing Then Return False
        Dim c As Integer = ConfigList.Count
        Dim s As String = ""
        If Common.SofVersion < 21 And Addr = Addr_Config_2200 Then
            c = 27      '如版本低于21的，2200参数组仅27个
        End If
        If Common.SofVersion >= 21 And Common.SofVersion < 28 And Addr = Addr_Config_2200 Then
            c = 32
        End If
        If Common.SofVersion < 28 And Addr = Addr_Config_2600 Then
            c = 23
        End If
        If Common_820.ReadWriteData(ModAddr, 3, Addr, c, 0, -1, 100) Then
            For i = 0 To c - 1
                ConfigList(i).ModValue = InData(i)
                s = IIf(ConfigList(i).ModValue.Equals(ConfigList(i).IndataValue), "", vbTab & "我们不一样")
                debugPrint(ConfigList(i).Address & vbTab & ConfigList(i).IndataValue & vbTab & ConfigList(i).ModValue & s, False)
            Next
            Return True
        Else
            Return False
        End If
    End Function

    Public Function WriteConfig(ByVal BarValue As Byte, ByVal AvgBar As Byte) As Boolean
        ' Share of the progress range per entry. For example, AvgBar 20 over 40 entries gives 0.5,
        ' so entry 10 moves the bar to BarValue + 5.
        Dim AvgBar_1 As Double = AvgBar / ConfigList.Count

        For i As Short = 0 To ConfigList.Count - 1
            If ConfigList(i).IndataValue <> ConfigList(i).ModValue Then
                debugPrint("写入参数地址" & ConfigList(i).Address & vbTab _
                            & "新值是" & ConfigList(i).IndataValue & vbTab _
                            & "旧值是" & ConfigList(i).ModValue, False)
                If CancelFlag = False Then
                    If Common.SofVersion < 21 And (ConfigList(i).Address = Addr_Config_2200 + 27 Or _
                                                   ConfigList(i).Address = Addr_Config_2200 + 28 Or _
                                                   ConfigList(i).Address = Addr_Config_2200 + 29 Or _
                                                   ConfigList(i).Address = Addr_Config_2200 + 30 Or _
                                                   ConfigList(i).Address = Addr_Config_2200 + 31) Then
                        '新增检定后备电池电量低停机参数及报警参数，如不支持，暂时跳过。
                        Continue For
                    End If
                    If Common.SofVersion < 28 And (ConfigList(i).Address = Addr_Config_2200 + 32) Then
                        '新增检定后备电池电量低停机参数及报警参数，如不支持，暂时跳过。
                        Continue For
                    End If
                    If Common.SofVersion < 28 And ConfigList(i).Address >= Addr_Config_2600 + 23 And ConfigList(i).Address < Addr_Config_2600 + 78 Then
                        '新增插值点
                        Continue For
                    End If
                    ' Function code 6 writes this one register with the local value.
                    If ReadWriteData(0, 6, ConfigList(i).Address, ConfigList(i).IndataValue, 0, -1, 100) = False Then
                        If MsgBox(Info(ParaSet_820.info_Text.写入数据失败), MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation) = MsgBoxResult.Retry Then
                            ' Lowering i makes Next return to the same entry, so Retry repeats the
                            ' write as often as the user chooses.
                            i = i - 1       '重试
                        Else
                            Return False
                        End If
                    End If
                Else
                    Return False
                End If
            End If
            ' Entries skipped by Continue For do not move the bar.
            WorkMain_820.SetProgressBarValue(BarValue + CInt(i * AvgBar_1))
        Next
        Return True
    End Function

    ''' <summary>
    ''' Only local copies return to the construction defaults while ModValue stays, so the next
    ''' WriteConfig sends every entry whose default differs from the last value read.
    ''' </summary>
    Public Sub InitValue()
        For Each item In ConfigList
            item.IndataValue = item.InitValue
        Next
    End Sub

End Class

Public Class Config
    Public Property Name As String
    Public Property Address As UInt16
    Public Property InitValue As UInt16
    Public Property ModValue As UInt16      '控制器内值
    Public Property IndataValue As UInt16       '本地变化值
End Class
