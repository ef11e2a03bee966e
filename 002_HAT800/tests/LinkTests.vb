Imports System.Windows.Forms
Imports HAT800
Imports NorleNix
Imports NorleNix.Common
Imports Xunit

''' <summary>
''' The link jobs against the controller stand-in on a pseudo-terminal: the program's work loop
''' (Main_Work) and ReadWriteData over the serial port, and over USB.
''' </summary>
Public Class LinkTests
    Implements IDisposable

    ''' <summary>
    ''' Answers OK to any dialog shown during a test and records its messages. ReadThen waits on
    ''' those messages, and Dispose releases this object.
    ''' </summary>
    Private ReadOnly Answers As New Dialogs(DialogResult.OK)

    ''' <summary>
    ''' Sets the shared Common state each test relies on: progress bar, cancel button and mode label
    ''' objects, OperatePower 1 (set back to 0 in Dispose), and cleared connection and error flags.
    ''' </summary>
    Public Sub New()
        Common.ProgressBar = New ToolStripProgressBar
        Common.ButtonCancel = New Button
        Common.LableModeName = New Label
        Common.OperatePower = 1
        Common.TestConnect = False
        Common.Com_Err = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answers.Dispose()
        Common.OperatePower = 0
    End Sub

    ''' <summary>Runs the work loop until cond holds (or the steps run out).</summary>
    Private Shared Function Cycle(ByVal cond As Func(Of Boolean), Optional ByVal steps As Integer = 200) As Boolean
        ' cond is checked before each step, so a condition that already holds costs no cycle. With
        ' the default of 200, Main_Cycle runs at most 200 times and cond is then checked once
        ' more. DoEvents lets pending form messages run between cycles.
        For i = 1 To steps
            If cond() Then Return True
            Main_Work.Main_Cycle()
            Application.DoEvents()
        Next
        Return cond()
    End Function

    Private Shared Function Connect(ByVal model As String) As HAT833.HAT833
        Dim contr As New HAT833.HAT833(model)
        Assert.True(OpenCom())
        ' WorkNum 0 and an empty ContrMonitorName restart detection. The wait below therefore ends
        ' only once the loop has identified the model again and ReadUcode is cleared.
        Common.WorkNum = 0
        Common.ContrMonitorName = ""
        Assert.True(Cycle(Function() Common.ContrMonitorName = model AndAlso Not ComCmd.ReadUcode))
        Return contr
    End Function

    <Fact>
    Public Sub Serial_DetectsTheModel_ReadsAndWritesTheConfig()
        Using link As New StandInLink("HAT833", usb:=False)
            Connect("HAT833")
            Assert.Equal(30US, Common.ContrMonitorSofVersionInt)
            Assert.Equal("中文", ZK.StrWord)
            ComCmd.RConfig = True
            Assert.True(Cycle(Function() Not ComCmd.RConfig))
            IndataConfig(PY_Timer + Config_Timer.定时开机时间小时) = 7
            ComCmd.WConfig = True
            Assert.True(Cycle(Function() Not ComCmd.WConfig))
            ' a later read returns what was written
            IndataConfig(PY_Timer + Config_Timer.定时开机时间小时) = 0
            ComCmd.RConfig = True
            Assert.True(Cycle(Function() Not ComCmd.RConfig))
            Assert.Equal(7US, IndataConfig(PY_Timer + Config_Timer.定时开机时间小时))
        End Using
    End Sub

    ''' <summary>
    ''' The program started on the stand-in (USB), as README starts them, runs Read to its end and
    ''' then the job given; the stand-in keeps its default firmware, 30.
    ''' </summary>
    Private Sub ReadThen(ByVal model As String, ByVal job As Action(Of FrmMain))
        Using link As New StandInLink(model, usb:=True)
            Dim main As FrmMain = StartMain(model)
            Try
                ' Read is clicked only after firmware 30 is reported and WorkNum has passed 2. The
                ' completion message is then awaited for at most 30 steps.
                Assert.True(RunUntil(Function() Common.ContrMonitorSofVersionNum = 30 AndAlso WorkNum > 2))
                main.ReadToolStripButton.PerformClick()
                Assert.True(RunUntil(Function() Answers.Messages.Contains(Info(Parameter.info_Text.读取配置完成)), 30))
                job(main)
            Finally
                ' closeWithNoAlert is true only around Close, so closing here raises no prompt and
                ' later tests start with the flag false.
                Common.closeWithNoAlert = True
                main.Close()
                Common.closeWithNoAlert = False
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Hat820_ReadsItsConfig_AtTheDefaultFirmware()
        ' firmware 27 and later reads the font table at 14000 before the config
        ReadThen("HAT820", Sub(main) Assert.Equal("中文", HAT820.NewReadWriteFont.CommonStr))
    End Sub

    <Fact>
    Public Sub Hat860_SaveAsAfterRead_OpensAgain()
        ReadThen("HAT860", Sub(main)
                               ' A unique name in the temp folder keeps separate runs from sharing
                               ' a file.
                               Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hgm")
                               Assert.True(main.SaveConfigFile(file))
                               Assert.True(main.OpenConfigFile(file))
                               IO.File.Delete(file)
                           End Sub)
    End Sub

    <Fact>
    Public Sub Usb_RemoteCommand_CalibrationAndEventLog()
        Using link As New StandInLink("HAT821", usb:=True)
            Connect("HAT821")
            ' remote command: coil 15000 + n - 1
            RemoteContorlFlag = 1
            ComCmd.RemoteControl = Fun_05.报警复位 + 1
            ' The loop resets RemoteControl to 0 once it has sent the command. The coil read back
            ' through function 1 then confirms the command reached the device.
            Assert.True(Cycle(Function() ComCmd.RemoteControl = 0))
            Assert.True(ReadWriteData(ModAddr, 1, CUShort(Addr_Fun_05 + Fun_05.报警复位), 1))
            Assert.Equal(1US, InData(0))
            ' calibration factor
            JZDataBuf = New UShort() {1045}
            ComCmd.WriteJZData = Addr_CompanyJZ + CompanyJZ.UA1系数
            ' WriteJZData holds the target address and JZDataBuf the values; zero marks the write
            ' as done. A function 3 read of the same register then returns 1045.
            Assert.True(Cycle(Function() ComCmd.WriteJZData = 0))
            Assert.True(ReadWriteData(ModAddr, 3, CUShort(Addr_CompanyJZ + CompanyJZ.UA1系数), 1))
            Assert.Equal(1045US, InData(0))
            ' event log read and clear
            ComCmd.ReadEventLog = True
            ' Both event-log flags are cleared by the loop when their job finishes.
            Assert.True(Cycle(Function() Not ComCmd.ReadEventLog))
            ComCmd.ClrEventLog = True
            Assert.True(Cycle(Function() Not ComCmd.ClrEventLog))
        End Using
    End Sub

    <Fact>
    Public Sub StandInStopped_ReadsFailAfterRetries_AndTheLinkShowsAnError()
        Using link As New StandInLink("HAT833", usb:=False)
            Connect("HAT833")
            ' With the other end stopped, a read returns False and sets ComData_Err.
            link.Kill()
            Assert.False(ReadWriteData(ModAddr, 3, 2000, 1))
            Assert.True(Common.ComData_Err)
        End Using
    End Sub
End Class
