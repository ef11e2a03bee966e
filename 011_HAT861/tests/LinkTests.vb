Imports NorleNix
Imports HAT861
Imports Xunit

Public Class LinkTests

    ''' <summary>
    ''' Returns the newest request whose function code (byte 1) equals fn, formatted by Ui.Frame.
    ''' The search runs under a lock on the list.
    ''' </summary>
    Private Shared Function Last(ByVal peer As LinkPeer, ByVal fn As Byte) As String
        SyncLock peer.Requests
            Return Ui.Frame(peer.Requests.Last(Function(r) r(1) = fn))
        End SyncLock
    End Function

    <Fact>
    Public Sub ReadConfigStep_FillsBlocksFromDevice()
        Ui.Start()
        Using peer As New LinkPeer
            For i = 0 To 32
                peer.Registers(2000 + i) = CUShort(100 + i)
            Next
            peer.Registers(5007) = 77
            Mod_RWWord.ZK.StrWord = "A"
            Common.ComCmd.RConfig = True
            Dim boxes = Ui.WithMsgBoxes(Sub() Ui.RunStep(2))
            Assert.Equal(1, boxes)
            ' After step 2 finishes, WorkNum is left at 3, and one message box is raised.
            Assert.Equal(3, Common.WorkNum)
            Assert.Equal(105US, Define_861.BigConfig_2000.ConfigList(5).IndataValue)
            Assert.Equal(77US, Define_861.BigConfig_5000.ConfigList(7).IndataValue)
            Assert.Contains(peer.Requests, Function(r) Ui.Frame(r) = "03 07 D0 00 21")
        End Using
    End Sub

    <Fact>
    Public Sub WriteConfigStep_WritesChangedWords()
        Ui.Start()
        Using peer As New LinkPeer
            Mod_RWWord.ZK.StrWord = "A"
            ' The peer is seeded with every block's current values, so the only word that differs
            ' is the one changed below.
            For Each b In {Define_861.BigConfig_2000, Define_861.BigConfig_2200, Define_861.BigConfig_2400, Define_861.BigConfig_2600,
                           Define_861.BigConfig_2800, Define_861.BigConfig_3000, Define_861.BigConfig_3200, Define_861.BigConfig_3400, Define_861.BigConfig_5000}
                For Each c In b.ConfigList
                    peer.Registers(c.Address) = c.IndataValue
                Next
            Next
            Define_861.BigConfig_2400.ConfigList(1).IndataValue = 42
            Common.ComCmd.WConfig = True
            Ui.WithMsgBoxes(Sub() Ui.RunStep(3))
            Assert.Equal(42US, peer.Registers(2401))
            ' Function 6 writes a single register: 0x0961 is 2401 and 0x2A is 42. WConfig is
            ' cleared once the write is done.
            Assert.Contains(peer.Requests, Function(r) Ui.Frame(r) = "06 09 61 00 2A")
            Assert.False(Common.ComCmd.WConfig)
        End Using
    End Sub

    <Fact>
    Public Sub ReadWriteData_FailsOnBadCrcOrSilence_AndLoopRestarts()
        Ui.Start()
        Using peer As New LinkPeer
            peer.Registers(2000) = 5
            ' A bad CRC fails the read and sets ComData_Err. A silent peer also fails, and the
            ' next good reply succeeds and fills InData.
            peer.BadCrc = True
            Assert.False(Common_861.ReadWriteData(0, 3, 2000, 1))
            Assert.True(Common.ComData_Err)
            peer.BadCrc = False
            peer.Silent = True
            Assert.False(Common_861.ReadWriteData(0, 3, 2000, 1))
            peer.Silent = False
            Assert.True(Common_861.ReadWriteData(0, 3, 2000, 1))
            Assert.Equal(5US, Define_861.InData(0))
            peer.BadCrc = True
            Define_861.BigConfig_2000.ConfigList(0).IndataValue = 9
            Mod_RWWord.ZK.StrWord = "A"
            Common.ComCmd.RConfig = True
            Ui.RunStep(2)
            ' When the config read fails, the loop goes back to WorkNum 0, and the block keeps its
            ' old value 9.
            Assert.Equal(0, Common.WorkNum)
            Assert.Equal(9US, Define_861.BigConfig_2000.ConfigList(0).IndataValue)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorButtons_SendTheirRemoteCommand()
        Ui.Start()
        Using peer As New LinkPeer
            Dim w = CType(Ui.Open("实时监控"), frmWatch861)
            Ui.Click(w, "ButtonM1_Click", w.ButtonM1)
            ' The button only sets WorkNum to 8 and queues the command. The frame goes out on the
            ' next Main_Cycle.
            Assert.Equal(CByte(8), Common.WorkNum)
            Ui.Model.Main_Cycle()
            ' Function 5 at 0x3A98 = 15000 with FF00 sets the coil on. RemoteControl returns to 0
            ' after sending.
            Assert.Equal("05 3A 98 FF 00", Last(peer, 5))
            Assert.Equal(0UI, Common.ComCmd.RemoteControl)
            Ui.Click(w, "BtnB_Click", w.BtnB_3)
            Ui.Model.Main_Cycle()
            ' The B-group button uses address 0x3AA6 = 15014 with value 0000.
            Assert.Equal("05 3A A6 00 00", Last(peer, 5))
            w.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Calibration_FactorAcceptedIsWritten_OutOfRangeRefused()
        Ui.Start()
        Using peer As New LinkPeer
            Dim f As New frm_Adjust
            f.Show()
            Common.JZCSFlag = True
            Define_861.JZCSData(7) = 1000
            Define_861.RealTimeData(3) = 220
            ' With factor 1000 and reading 220, a target of 400 gives 1818. That is outside
            ' 700-1300, so a message box appears and nothing is queued.
            f.NumericUpDownUA1.Value = 400
            Assert.Equal(1, Ui.WithMsgBoxes(Sub() f.ButtonUA1.PerformClick()))
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
            f.NumericUpDownUA1.Value = 230
            f.ButtonUA1.PerformClick()
            Assert.Equal(9007UI, Common.ComCmd.WriteJZData)
            Ui.RunStep(0)
            ' A target of 230 gives 1045 = 0x0415, written with function 6 to 0x232F = 9007.
            Assert.Equal("06 23 2F 04 15", Last(peer, 6))
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DateTime_PcTimeWrittenThroughWriteJZData_OnlyWithRight()
        Ui.Start()
        Using peer As New LinkPeer
            Dim f = CType(Ui.Open("日期/时间及累计数据"), Frm_DateTime)
            Ui.Click(f, "PCTime_Command_Click", f.PCTime_Command)
            ' The PC-time button queues address 1100 through the same WriteJZData path that
            ' calibration uses.
            Assert.Equal(1100UI, Common.ComCmd.WriteJZData)
            Ui.RunStep(0)
            Assert.Equal(CUShort(Now.Month), peer.Registers(1101))
            Assert.Equal(CUShort(Now.Year Mod 100), peer.Registers(1100))
            ' Register 1100 holds the year modulo 100 and 1101 the month, and 1103 receives 65535.
            Assert.Equal(65535US, peer.Registers(1103))
            ' Without the calibration right nothing is sent and the request is dropped.
            Dim n = peer.Requests.Count
            Common.ComCmd.WriteJZData = 1100
            Common.OperatePower = 2
            ' With OperatePower at 2, the step shows one message box, sends no frame and clears
            ' WriteJZData.
            Assert.Equal(1, Ui.WithMsgBoxes(Sub() Ui.RunStep(0)))
            Assert.Equal(n, peer.Requests.Count)
            Assert.Equal(0UI, Common.ComCmd.WriteJZData)
            f.Close()
        End Using
    End Sub
End Class
