' Manages the link to the controller: it finds and selects a port, and runs a polling timer that
' drives communication and shows its state in the status bar. ComCheck rebuilds the port menu and
' the port combo box with USB first and the serial ports after, in the same order in both. It then
' selects the remembered port and opens it. The combo box's change handler records ComPort,
' switches USB mode and calls OpenCom, and the menu handler routes its clicks through that combo
' box. TmrWork_Tick stops its timer and runs one ComTimer_Handler pass. It then updates the
' indicators and read/write commands, and on the first good connection offers to switch to the
' reported model and read its configuration before restarting the timer.
Imports System.IO.File
Imports System.Threading
Imports System.Security.Cryptography
Imports NorleNix.Common

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the port choices and reopens the selected port; it is called at refresh and again
    ''' after each controller swap in TmrWork_Tick.
    ''' </summary>
    Public Sub ComCheck()

        ' Any runtime error here is skipped and the next statement runs, so a failure part-way
        ' leaves the lists or check marks partly updated instead of reaching the caller.
        On Error Resume Next

        ' Both lists are cleared and refilled together because item i in the combo box must be the
        ' same port as menu item i: the selection handler finds the menu item by the combo box's
        ' SelectedIndex.
        PortToolStripMenuItem.DropDownItems.Clear()
        PortToolStripComboBox.Items.Clear()

        ' "USB" always sits at index 0 in both lists, which is the fallback selection below.
        PortToolStripComboBox.Items.Add("USB")
        PortToolStripComboBox.Items.AddRange(IO.Ports.SerialPort.GetPortNames)
        PortToolStripMenuItem.DropDownItems.Add("USB")

        ' Menu items are added in the same order as the combo box's AddRange, and GetPortNames is
        ' queried again for the count and for each item.
        For i As Byte = 0 To IO.Ports.SerialPort.GetPortNames.GetLength(0) - 1
            PortToolStripMenuItem.DropDownItems.Add(IO.Ports.SerialPort.GetPortNames.GetValue(i))
        Next


        Dim TmpPort As ToolStripMenuItem
        ' With no remembered port, USB at index 0 is chosen. After the Clear above this changes
        ' the selection, which raises SelectedIndexChanged, so ComPort, USB mode and OpenCom are
        ' handled before this method continues.
        If ComPort = "" Then
            PortToolStripComboBox.SelectedIndex = 0
            TmpPort = DirectCast(PortToolStripMenuItem.DropDownItems(0), ToolStripMenuItem)
        Else
            ' A remembered port that is no longer listed leaves SelectedItem as Nothing, so the
            ' selection falls back to USB. For example, ComPort "COM5" after that port disappears
            ' selects index 0.
            PortToolStripComboBox.SelectedItem = ComPort
            If PortToolStripComboBox.SelectedItem = Nothing Then
                PortToolStripComboBox.SelectedIndex = 0
            End If
            TmpPort = DirectCast(PortToolStripMenuItem.DropDownItems(PortToolStripComboBox.SelectedIndex), ToolStripMenuItem)
        End If


        ' Only the menu item matching the final selection stays checked.
        For Each MenuItem As ToolStripMenuItem In PortToolStripMenuItem.DropDownItems
            MenuItem.Checked = False
        Next

        TmpPort.Checked = True

        ' OpenCom is called here too, after the change handler may already have opened the same
        ' selection.
        OpenCom()

    End Sub

    Private Sub RefreshToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripButton.Click
        ' Com_Err is cleared before rescanning, so the next timer tick does not show the
        ' disconnected state from the old error alone.
        Com_Err = False
        ComCheck()
    End Sub

    Private Sub PortToolStripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortToolStripComboBox.SelectedIndexChanged
        For Each MenuItem As ToolStripMenuItem In PortToolStripMenuItem.DropDownItems
            MenuItem.Checked = False
        Next
        ' SelectedIndex must be a valid index into the menu items, which holds only while both
        ' lists are filled in the same order.
        Dim SubMenuItem = DirectCast(PortToolStripMenuItem.DropDownItems(PortToolStripComboBox.SelectedIndex), ToolStripMenuItem)

        SubMenuItem.Checked = True
        ComPort = PortToolStripComboBox.Text
        ' USB hides the module-address label and the three extra combo boxes, and any serial port
        ' shows them again.
        If ComPort = "USB" Then
            USB_Com = True
            ModAddrToolStripLabel.Visible = False
            ModAddrToolStripComboBox.Visible = False
            ToolStripComboBox1.Visible = False
            ToolStripComboBox2.Visible = False
            ToolStripComboBox3.Visible = False

        Else
            USB_Com = False
            ModAddrToolStripLabel.Visible = True
            ModAddrToolStripComboBox.Visible = True
            ToolStripComboBox1.Visible = True
            ToolStripComboBox2.Visible = True
            ToolStripComboBox3.Visible = True
        End If
        ' Writes a marker line to the debug output each time the port choice changes.
        debugPrint("切换了通讯方式@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@", False)
        ' OpenCom runs after ComPort and USB_Com are updated, so it sees the new choice.
        OpenCom()

    End Sub

    Private Sub PortToolStripMenuItem_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles PortToolStripMenuItem.DropDownItemClicked
        For Each MenuItem As ToolStripMenuItem In PortToolStripMenuItem.DropDownItems
            MenuItem.Checked = False
        Next

        DirectCast(e.ClickedItem, ToolStripMenuItem).Checked = True
        ' Setting SelectedItem by text raises SelectedIndexChanged only when the selection
        ' actually changes. Clicking the port that is already selected re-checks it without
        ' reopening.
        PortToolStripComboBox.SelectedItem = e.ClickedItem.Text
    End Sub

    ''' <summary>
    ''' Polls the link once per tick, then updates the status bar, the read/write commands and the
    ''' alarm labels.
    ''' </summary>
    Public Sub TmrWork_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrAlarm.Tick
        Try
            ' The timer is stopped first so no tick re-enters while ComTimer_Handler, the modal
            ' prompt or a controller swap runs. It is restarted only at the end of the Try, so
            ' after an exception the timer stays stopped.
            Me.TmrAlarm.Stop()
            ComTimer_Handler(Nothing, Nothing)
            ' Either error flag counts as disconnected.
            If ComData_Err Or Com_Err Then
                ' A slower 500 ms tick while disconnected also sets the blink rate of the icon
                ' below.
                TmrAlarm.Interval = 500
                ModConnToolStripStatusLabel.BackColor = Color.Transparent
                TXTConnToolStripStatusLabel.Text = Info(Parameter.info_Text.未连接)
                ' The Tag holds which image is showing, so the icon alternates on every tick. Tag
                ' 1 shows 通讯连接 and becomes 0, and the next tick shows 通讯故障 and becomes 1, giving a
                ' one-second cycle at 500 ms.
                If PicConnToolStripStatusLabel.Tag = 1 Then
                    PicConnToolStripStatusLabel.Image = My.Resources.通讯连接
                    PicConnToolStripStatusLabel.Tag = 0
                Else
                    PicConnToolStripStatusLabel.Image = My.Resources.通讯故障
                    PicConnToolStripStatusLabel.Tag = 1
                End If

                ' Reading and writing are blocked and both alarm labels are hidden while there is
                ' no link.
                ReadToolStripButton.Enabled = False
                ReadToolStripMenuItem.Enabled = False
                WriteToolStripButton.Enabled = False
                WriteToolStripMenuItem.Enabled = False
                Warn1.Visible = False
                Warn2.Visible = False

            Else
                ' Faster 100 ms polling while connected.
                TmrAlarm.Interval = 100
                TXTConnToolStripStatusLabel.Text = Info(Parameter.info_Text.已连接) + "-"


                ' A controller reporting "HAT881" is displayed as "HMAT880", the same label the
                ' controller swap below uses.
                ModConnToolStripStatusLabel.Text = IIf(ContrMonitorName = "HAT881", "HMAT880", ContrMonitorName)

                ' A mismatch between the connected and configured model makes the model label
                ' flash. The counter runs 0 to 4 over four ticks, and the fifth tick toggles the
                ' colour and resets it, so the colour flips about every 500 ms at 100 ms ticks.
                If ContrMonitorName <> ContrConfigName Then
                    If ModNameflash >= 4 Then
                        ModNameflash = 0
                        If ModConnToolStripStatusLabel.BackColor = Color.Yellow Then
                            ModConnToolStripStatusLabel.BackColor = Color.Transparent
                        Else
                            ModConnToolStripStatusLabel.BackColor = Color.Yellow
                        End If
                    Else
                        ModNameflash += 1
                    End If
                Else
                    ModConnToolStripStatusLabel.BackColor = Color.Transparent
                End If

                PicConnToolStripStatusLabel.Image = My.Resources.通讯正常
                ReadToolStripButton.Enabled = True
                ReadToolStripMenuItem.Enabled = True
                WriteToolStripButton.Enabled = True
                WriteToolStripMenuItem.Enabled = True
                ' The fault and warning flags are shared state in Common and are shown as they
                ' stand after this tick's ComTimer_Handler pass.
                If NorleNix.Common.公共故障报警 Then
                    Warn1.Text = Info(Parameter.info_Text.严重故障)
                    Warn1.Visible = True
                Else
                    Warn1.Visible = False
                End If
                If NorleNix.Common.公共警告报警 Then
                    Warn2.Text = Info(Parameter.info_Text.一般告警)
                    Warn2.Visible = True
                Else
                    Warn2.Visible = False
                End If

                ' Runs only on the first connected tick, because FirstConnect is set at the end of
                ' this block whatever the answer.
                If Not NorleNix.Common.FirstConnect Then
                    Dim ff As MsgBoxResult

                    ' The prompt is modal; the stopped timer keeps ticks from piling up behind it.
                    ff = MsgBox(Info(Parameter.info_Text.通讯已连接是否读取配置), MsgBoxStyle.OkCancel + MsgBoxStyle.Information)
                    If ff = MsgBoxResult.Ok Then
                        ' The controller is replaced only when the configured model differs from
                        ' the one reported. ComboBox1.Tag is held True for the whole swap.
                        If ContrConfigName <> ContrMonitorName Then
                            ComboBox1.Tag = True
                            ' The first five models go through NewContr. The rest build the
                            ' controller object directly and load its tree into TreeView1.
                            Select Case ContrMonitorName
                                Case "HAT821"
                                    NewContr(Enum_ContrName.HAT821, "HAT821", False)
                                Case "HAT821S"
                                    NewContr(Enum_ContrName.HAT821S, "HAT821S", False)
                                Case "HAT832"
                                    NewContr(Enum_ContrName.HAT832, "HAT832", False)
                                Case "HAT833"
                                    NewContr(Enum_ContrName.HAT833, "HAT833", False)
                                Case "HAT833S"
                                    NewContr(Enum_ContrName.HAT833S, "HAT833S", False)
                                ' This alias builds the same controller class as "HAT880", but
                                ' stores "HAT880S" in Define.InitValue(0) and shows it in Label2.
                                Case "HAT880S" ' 仅仅是一个别名 2014-09-18

                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT880S"
                                    CurrentContr = New HAT880.HAT880(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ' ComCheck rescans the ports and reopens the link under the
                                    ' new controller while this tick is still running.
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HAT880S"


                                Case "HAT880"
                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT880"
                                    CurrentContr = New HAT880.HAT880(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HAT880"

                                Case "HAT820"
                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT820"
                                    CurrentContr = New HAT820.HAT820(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HAT820"

                                Case "HAT820S"
                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT820S"
                                    CurrentContr = New HAT820.HAT820(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HAT820S"

                                Case "HAT828"
                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT828"
                                    CurrentContr = New HAT828.HAT828(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HAT828"

                                Case "HAT860-S01"
                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT860-S01"
                                    CurrentContr = New HAT860S01.HAT860S01(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HAT860-S01"

                                Case "HAT860"
                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT860"
                                    CurrentContr = New HAT860.HAT860(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HAT860"


                                ' Both names build the same controller with InitValue "HAT881",
                                ' while Label2 shows "HMAT880".
                                Case "HAT881", "HMAT880"

                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT881"
                                    CurrentContr = New HAT881.HAT881(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HMAT880"

                                Case "HAT835"
                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT835"
                                    CurrentContr = New HAT835.HAT835(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HAT835"

                                Case "HAT835S"
                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT835S"
                                    CurrentContr = New HAT835S.HAT835S(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HAT835S"
                                ' This name and "HMAT821S" below both use the HAT861 class,
                                ' differing only in the name passed and shown.
                                Case "HMAT821"

                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HMAT821"
                                    CurrentContr = New HAT861.HAT861(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HMAT821"

                                Case "HMAT821S"

                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HMAT821S"
                                    CurrentContr = New HAT861.HAT861(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HMAT821S"
                                Case "HAT821SI"
                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT821SI"
                                    ' The HAT821SI class comes from the HAT820SI namespace.
                                    CurrentContr = New HAT820SI.HAT821SI(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HAT821SI"
                                Case "HAT860S"
                                    打印PToolStripMenuItem.Visible = False ' 此软件尚没有此功能
                                    NorleNix.Common.fr.Close()
                                    Define.InitValue(0) = "HAT860S"
                                    CurrentContr = New HAT860S.HAT860S(Define.InitValue(0), True)
                                    CurrentContr.LoadTree(TreeView1)
                                    ComCheck()
                                    ToolStripTextBox4.Visible = False
                                    ToolStripLabel4.Visible = False
                                    ToolStripTextBox4.Text = ""
                                    Label2.Text = "HAT860S"

                            End Select
                            ' A reported name that matches no case leaves the current controller
                            ' unchanged, and the read request below still follows.
                            ComboBox1.Tag = False


                        End If


                        ' These three steps run after any swap and also when the models already
                        ' matched, so an OK always requests a configuration read.
                        ComCmd.RConfig = True
                        WorkNum = 3

                        _ChangeTreeview()


                    End If

                    ' Label2 is rewritten from ContrConfigName as it stands after any swap,
                    ' replacing the text a case set. ComboBox1.Tag brackets this update in the
                    ' same way as the swap.
                    ComboBox1.Tag = True
                    Label2.Text = ContrConfigName
                    ComboBox1.Tag = False
                    NorleNix.Common.FirstConnect = True
                End If

            End If

            ' Restarting here keeps one tick from overlapping another, and the Interval chosen
            ' above applies from the next tick.
            Me.TmrAlarm.Start()
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, and the timer is not restarted after
            ' them.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "HAT880")
        End Try
    End Sub


End Class
