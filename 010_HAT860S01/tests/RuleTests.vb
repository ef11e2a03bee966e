Imports NorleNix
Imports HAT860S01
Imports HAT860S01.Define_860S01
Imports Xunit

''' <summary>
''' 以上工作所依据的规则与出错情况
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' Runs four exchanges against one peer: a good read of register 2000 must fill InData(0) and
    ''' clear ComData_Err, a bad CRC must return False and set ComData_Err, a silent peer must
    ''' return False, and with Com_Err set the call must fail without sending anything.
    ''' </summary>
    <Fact>
    Public Sub ReadWriteData_BadCrcOrNoReplyFails()
        NewController()
        Using peer As New LinkPeer
            peer.Registers(2000) = 5
            Assert.True(Common_860S01.ReadWriteData(1, 3, 2000, 1))
            Assert.Equal(5US, InData(0))
            Assert.False(Common.ComData_Err)
            peer.BadCrc = True
            Assert.False(Common_860S01.ReadWriteData(1, 3, 2000, 1))
            Assert.True(Common.ComData_Err)
            peer.BadCrc = False
            peer.Silent = True
            Assert.False(Common_860S01.ReadWriteData(1, 3, 2000, 1))
            ' The peer is made to answer again, so the flag is the only reason left to fail; an
            ' unchanged request count shows no frame went out.
            Common.Com_Err = True
            peer.Silent = False
            Dim n = peer.Requests.Count
            Assert.False(Common_860S01.ReadWriteData(1, 3, 2000, 1))
            Assert.Equal(n, peer.Requests.Count)
            Common.Com_Err = False
        End Using
    End Sub

    <Fact>
    Public Sub ReadConfig_StopsAtFirstFailedBlock()
        NewController()
        Using peer As New LinkPeer
            peer.Silent = True
            ' A marker value that the failed read must leave in place; the progress bar must also
            ' be hidden again after the failure.
            BigConfig_2200.ConfigList(0).IndataValue = 42
            Assert.False(WorkMain_860S01.ReadModConfig(False))
            Assert.Equal(42US, BigConfig_2200.ConfigList(0).IndataValue)
            Assert.False(Common.ProgressBar.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Index 4 must pick the traditional or English entry by language, and index 10 is expected to
    ''' fall outside the arrays and give the placeholder.
    ''' </summary>
    <Fact>
    Public Sub GetDisplayStr_FollowsLanguageAndRange()
        Common.Language = Common._Language.繁体中文
        Assert.Equal("S3電壓過高", Common_860S01.GetDisplayStr(Volt_status3_C, Volt_status3_TW, Volt_status3_E, 4))
        Common.Language = Common._Language.英文
        Assert.Equal("S3 Over Volt", Common_860S01.GetDisplayStr(Volt_status3_C, Volt_status3_TW, Volt_status3_E, 4))
        Common.Language = Common._Language.简体中文
        Assert.Equal("******", Common_860S01.GetDisplayStr(Volt_status3_C, Volt_status3_TW, Volt_status3_E, 10))
    End Sub

    ''' <summary>
    ''' A zero in register 10000 must still yield one empty record, and only one request may reach
    ''' the peer, so no further pages are read.
    ''' </summary>
    <Fact>
    Public Sub Event_EmptyLogGivesOneEmptyRecord()
        NewController()
        Using peer As New LinkPeer
            peer.Registers(10000) = 0
            Assert.True(ReadEventlogF())
            Assert.Single(EventRecord)
            Assert.Single(peer.Requests)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEvent_ZeroesCountAndPointer()
        NewController()
        Using peer As New LinkPeer
            ' Both registers start nonzero so the test shows that ClearEvent writes zero to each
            ' of them.
            peer.Registers(10000) = 5 : peer.Registers(10001) = 3
            Assert.True(ClearEvent())
            Assert.Equal(0US, peer.Registers(10000))
            Assert.Equal(0US, peer.Registers(10001))
        End Using
    End Sub

    <Fact>
    Public Sub RemoteCommand_FlagPicksFrame()
        Dim c = NewController()
        Using peer As New LinkPeer
            ' 标志 0：功能码 5 写 0（断开）
            Common.RemoteContorlFlag = 0
            Common.ComCmd.RemoteControl = 1
            Common.WorkNum = 8
            c.Main_Cycle()
            ' Skip(1) drops the address byte; the next five are function 5, coil address &H3A98
            ' (15000) and value 0.
            Assert.Equal({5, &H3A, &H98, 0, 0}, peer.Requests.Last().Skip(1).Take(5).Select(Function(b) CInt(b)).ToArray())
            ' 标志 -1：功能码 6 写 RemoteContorlValue 到地址 命令号-1
            Common.RemoteContorlFlag = -1
            Common.RemoteContorlValue = 9
            Common.ComCmd.RemoteControl = 3401
            Common.WorkNum = 8
            c.Main_Cycle()
            Assert.Equal(9US, peer.Registers(3400))
            ' 发出后标志回到 1
            Assert.Equal(1S, Common.RemoteContorlFlag)
        End Using
    End Sub

    <Fact>
    Public Sub Calibration_WithoutPowerIsNotWritten()
        Dim c = NewController()
        Common.OperatePower = 2
        Using peer As New LinkPeer
            Click(c, "日期/时间及累计数据")
            CType(Common.fr, Frm_DateTime).SetTime(New Date(2026, 1, 2, 3, 4, 5))
            ' 有写入未完成时不再接受新的写入
            Dim buf = JZDataBuf.ToArray()
            CType(Common.fr, Frm_DateTime).SetTime(New Date(2030, 1, 2, 3, 4, 5))
            Assert.Equal(buf, JZDataBuf)
            Common.fr.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LoadFile_BlockMissingKeepsValues()
        Dim c = NewController()
        Click(c, "历史记录")
        ' A unique name in the temp folder keeps runs from colliding; the file holds only an Info
        ' flag and one Config_2400 entry.
        Dim f = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hgm")
        IO.File.WriteAllText(f, "<Controller><Info><IFWriteContrPassword>1</IFWriteContrPassword></Info><Config><Config_2400><N0001 Value=""9"" /></Config_2400></Config></Controller>")
        Try
            BigConfig_2000.ConfigList(0).IndataValue = 123
            Assert.True(c.LoadFile(f))
            Assert.Equal(9US, BigConfig_2400.ConfigList(0).IndataValue)
            ' The second Config_2400 entry and the Config_2000 value must keep what they had,
            ' since the file gives neither.
            Assert.Equal(5US, BigConfig_2400.ConfigList(1).IndataValue)
            Assert.Equal(123US, BigConfig_2000.ConfigList(0).IndataValue)
            Assert.True(IFWriteContrPassword)
        Finally
            ' Deleting in Finally removes the file even when an assertion fails.
            IO.File.Delete(f)
        End Try
        Common.fr.Close()
    End Sub
End Class
