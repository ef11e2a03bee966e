' Models a block of consecutive device registers as a BigConfig holding one Config per register.
' Each Config tracks a default (InitValue), a pending value to write (IndataValue) and the value
' last read from the device (ModValue). ReadConfig loads both working values from the device, and
' ReadModValue refreshes only ModValue. InitValue restores the defaults into IndataValue, and
' WriteConfig then sends each IndataValue that differs from ModValue as a single-register write.
' All device traffic goes through ReadWriteData, and read results are copied from InData in
' register order.
Imports NorleNix.Common

Public Class BigConfig
    Private _Addr As UInt32
    Public Property Addr() As UInteger
        Get
            Return _Addr
        End Get
        Set(ByVal value As UInteger)
            _Addr = value
        End Set
    End Property


    Private _Name As String
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Private _ReadValue As Boolean
    Public Property IfRWValue() As Boolean
        Get
            Return _ReadValue
        End Get
        Set(ByVal value As Boolean)
            _ReadValue = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty list. ReadConfig and ReadModValue still check for Nothing because the
    ''' setter can assign it.
    ''' </summary>
    Private _ConfigList As New List(Of Config)
    Public Property ConfigList() As List(Of Config)
        Get
            Return _ConfigList
        End Get
        Set(ByVal value As List(Of Config))
            _ConfigList = value
        End Set
    End Property

    ''' <summary>
    ''' 构建参数数组
    ''' </summary>
    ''' <param name="InitValue">初始值数组</param>
    ''' <param name="BigConfigAddr">大参数首地址</param>
    ''' <param name="ConfigNum">大参数包含小参数个数</param>
    ''' <param name="_Name">大参数名称</param>
    Public Sub New(ByVal InitValue() As UInt16, ByVal BigConfigAddr As UInt32, ByVal ConfigNum As Int16, ByVal _Name As String)
        ' Entry i gets address Addr + i, so Addr 100 with ConfigNum 3 gives 100, 101 and 102. A
        ' given InitValue array must hold at least ConfigNum values. All three values of an entry
        ' start equal, so nothing counts as changed until a read or edit.
        Me.Addr = BigConfigAddr
        Me.Name = _Name
        For i As Integer = 0 To ConfigNum - 1
            Dim tempConfig As New Config
            If Not InitValue Is Nothing Then
                tempConfig.InitValue = InitValue(i)
                tempConfig.IndataValue = InitValue(i)
                tempConfig.ModValue = InitValue(i)
            End If

            ' Config.Address is UInt16, so Addr + i must stay within 0 to 65535.
            tempConfig.Address = Addr + i
            ConfigList.Add(tempConfig)
        Next
    End Sub

    ''' <summary>
    ''' Overwrites both IndataValue and ModValue, discarding pending edits. It returns False and
    ''' leaves every entry unchanged if the read fails.
    ''' </summary>
    Public Function ReadConfig() As Boolean
        If ConfigList Is Nothing Then
            Return False
        Else
            Dim ReadNum As Integer = ConfigList.Count
            ' For BigConfig_2200 with ContrMonitorSofVersionNum below 12, only the first 20
            ' registers are requested; entries from index 20 on keep their current values.
            If Me Is BigConfig_2200 Then
                If ContrMonitorSofVersionNum >= 12 Then

                Else
                    ReadNum = 20
                End If
            End If


            ' Function code 3 reads ReadNum holding registers starting at Addr.
            If ReadWriteData(ModAddr, &H3, Addr, ReadNum, 0, -1, 100) = True Then
                Dim tipinfo As String = ""
                For i As Integer = 0 To ReadNum - 1
                    ConfigList(i).IndataValue = InData(i)
                    ConfigList(i).ModValue = InData(i)
                    ' Marks entries whose device value differs from the default.
                    tipinfo = IIf(ConfigList(i).IndataValue.Equals(ConfigList(i).InitValue) = True, "", vbTab & "我们不一样,下位机值在后")
                    debugPrint(ConfigList(i).Address & vbTab & ConfigList(i).InitValue & vbTab & ConfigList(i).IndataValue & tipinfo, False)
                Next
                Return True
            Else
                Return False
            End If
        End If
    End Function


    ''' <summary>
    ''' Refreshes only the device-side value, keeping pending edits. It logs the entries where the
    ''' two differ.
    ''' </summary>
    Public Function ReadModValue() As Boolean
        If ConfigList Is Nothing Then
            Return False
        Else
            Dim ReadNum As Integer = ConfigList.Count
            If Me Is BigConfig_2200 Then
                If ContrMonitorSofVersionNum >= 12 Then

                Else
                    ReadNum = 20
                End If
            End If

            If ReadWriteData(ModAddr, &H3, Addr, ReadNum, 0, -1, 100) = True Then
                Dim tipinfo As String = ""
                For i As Integer = 0 To ReadNum - 1
                    ConfigList(i).ModValue = InData(i)
                    tipinfo = IIf(ConfigList(i).ModValue.Equals(ConfigList(i).IndataValue) = True, "", vbTab & "我们不一样")
                    debugPrint(ConfigList(i).Address & vbTab & ConfigList(i).IndataValue & vbTab & ConfigList(i).ModValue & tipinfo, False)
                Next
                Return True
            Else
                Return False
            End If
        End If
    End Function


    Public Function WriteConfig(ByVal BarValue As Byte, ByVal AvgBar As Byte) As Boolean
        ' Spreads AvgBar progress over the entries. For example, AvgBar 20 with 10 entries gives 2
        ' per entry, so index 4 sets the bar to BarValue + 8. An empty list skips the loop and
        ' returns True.
        Dim OneBar As Double = AvgBar / CDbl(ConfigList.Count)
        For i As Int16 = 0 To ConfigList.Count - 1
            ' Only entries whose pending value differs from the device value are written. ModValue
            ' is not changed after a successful write; ReadModValue refreshes it.
            If ConfigList(i).IndataValue <> ConfigList(i).ModValue Then
                debugPrint("写入参数地址" & ConfigList(i).Address & vbTab & "新值是" & ConfigList(i).IndataValue & vbTab & "旧值是" & ConfigList(i).ModValue, False)
                ' Matches the 20-register read limit by skipping Addr_Config_2200+20 through +27
                ' on versions below 12. Continue For also skips the progress update for that
                ' entry.
                If ContrMonitorSofVersionNum < 12 And (ConfigList(i).Address >= (Mod_Enum_835.Addr_Config_2200 + 20) And ConfigList(i).Address <= (Mod_Enum_835.Addr_Config_2200 + 27)) Then
                    Continue For
                End If
                ' Once CancelFlag is set, the method returns False, and writes already sent stay
                ' on the device.
                If CancelFlag = False Then
                    If ReadWriteData(ModAddr, &H6, ConfigList(i).Address, ConfigList(i).IndataValue, 0, -1, 100) = False Then
                        If (MsgBox(Info(ParaSet_835.info_Text.写入数据失败), MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry) Then
                            ' Stepping i back makes Next retry the same entry.
                            i -= 1
                        Else
                            Return False
                        End If
                    End If
                Else
                    Return False
                End If
            End If
            WorkMain_835.SetProgressBarValue(BarValue + CInt(i * OneBar))
        Next
        Return True
    End Function

    ''' <summary>
    ''' Changes IndataValue only, so a following WriteConfig sends every default that differs from
    ''' ModValue.
    ''' </summary>
    Public Sub InitValue()
        For Each singleConfig As Config In ConfigList
            singleConfig.IndataValue = singleConfig.InitValue
        Next
    End Sub

End Class

Public Class Config
    Private _Name As String
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Private _Address As UInt16
    Public Property Address() As UInt16
        Get
            Return _Address
        End Get
        Set(ByVal value As UInt16)
            _Address = value
        End Set
    End Property

    Private _InitValue As UInt16
    Public Property InitValue() As UInt16
        Get
            Return _InitValue
        End Get
        Set(ByVal value As UInt16)
            _InitValue = value
        End Set
    End Property

    Private _ModValue As UInt16
    Public Property ModValue() As UInt16
        Get
            Return _ModValue
        End Get
        Set(ByVal value As UInt16)
            _ModValue = value
        End Set
    End Property

    Private _IndataValue As UInt16
    Public Property IndataValue() As UInt16
        Get
            Return _IndataValue
        End Get
        Set(ByVal value As UInt16)
            _IndataValue = value
        End Set
    End Property

End Class
