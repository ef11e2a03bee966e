Imports System.IO
Imports System.Threading
Imports NorleNix

''' <summary>
''' Test helper: a device peer on the USB link. socat joins two pseudo-terminals; the program's
''' USB_HID opens one, this peer the other, and answers each request frame from a register map
''' (3/4 reads, 6 writes, 5 coil writes; 9/10 flash frames when Flash is set). Requests are kept for the test to inspect.
''' Test projects include this file by link.
''' </summary>
Public Class LinkPeer
    Implements IDisposable

    Public ReadOnly Registers As New Dictionary(Of Integer, UShort)
    Public ReadOnly Requests As New List(Of Byte())
    ''' <summary>When set, replies carry a wrong CRC.</summary>
    Public BadCrc As Boolean
    ''' <summary>When set, no reply is sent.</summary>
    Public Silent As Boolean
    ''' <summary>When set, flash requests (9, 10) are answered with their 4-byte address, as the HAT835 PLC area answers.</summary>
    Public Flash As Boolean

    Private ReadOnly Dir As String
    Private ReadOnly Socat As Process
    Private ReadOnly Peer As FileStream
    Private ReadOnly Worker As Thread

    Public Sub New()
        Dir = Path.Combine(Path.GetTempPath(), "linkpeer" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Dir)
        Dim a As String = Path.Combine(Dir, "hid"), b As String = Path.Combine(Dir, "peer")
        Socat = Process.Start(New ProcessStartInfo("socat", $"pty,link={a},raw,echo=0 pty,link={b},raw,echo=0") With {.UseShellExecute = False})
        Dim t0 = Date.Now
        While Not (File.Exists(a) And File.Exists(b)) AndAlso (Date.Now - t0).TotalSeconds < 5
            Thread.Sleep(20)
        End While
        Peer = New FileStream(b, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        USB_HID.Close()
        USB_HID.HidPath = a
        Common.USB_Com = True
        Worker = New Thread(AddressOf Serve) With {.IsBackground = True}
        Worker.Start()
    End Sub

    Private Sub Serve()
        Try
            Do
                Dim rep(USB_HID.ReportLength - 1) As Byte, n As Integer = 0
                While n < rep.Length
                    Dim r = Peer.Read(rep, n, rep.Length - n)
                    If r <= 0 Then Exit Try
                    n += r
                End While
                Dim req(rep(0) - 1) As Byte
                Array.Copy(rep, 1, req, 0, req.Length)
                SyncLock Requests
                    Requests.Add(req)
                End SyncLock
                Dim reply = Answer(req)
                If reply Is Nothing OrElse Silent Then Continue Do
                Dim outRep(USB_HID.ReportLength - 1) As Byte
                outRep(0) = CByte(reply.Length)
                Array.Copy(reply, 0, outRep, 1, reply.Length)
                Peer.Write(outRep, 0, outRep.Length)
                Peer.Flush()
            Loop
        Catch ex As Exception
        End Try
    End Sub

    Private Function Answer(req() As Byte) As Byte()
        Dim fn As Byte = req(1)
        Dim addr As Integer = req(2) * 256 + req(3), cnt As Integer = req(4) * 256 + req(5)
        Dim body As New List(Of Byte) From {req(0), fn}
        Select Case fn
            Case 3, 4
                body.Add(CByte((cnt * 2) And &HFF))
                SyncLock Registers
                    For i = 0 To cnt - 1
                        Dim v As UShort = 0
                        Registers.TryGetValue(addr + i, v)
                        body.Add(CByte(v >> 8)) : body.Add(CByte(v And &HFF))
                    Next
                End SyncLock
            Case 6, 5
                SyncLock Registers
                    Registers(addr) = CUShort(cnt)
                End SyncLock
                body.AddRange({req(2), req(3), req(4), req(5)})
            Case 9, 10
                If Not Flash Then Return Nothing
                body.AddRange({req(2), req(3), req(4), req(5)})
            Case Else
                Return Nothing
        End Select
        Dim crcL As Byte = &HFF, crcH As Byte = &HFF
        For Each x In body
            crcL = crcL Xor x
            For k = 0 To 7
                Dim lsb = crcL And 1
                crcL = CByte((crcL >> 1) Or ((crcH And 1) << 7))
                crcH = CByte(crcH >> 1)
                If lsb = 1 Then crcH = crcH Xor &HA0 : crcL = crcL Xor &H1
            Next
        Next
        If BadCrc Then crcL = crcL Xor &HFF
        body.Add(crcL) : body.Add(crcH)
        Return body.ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        USB_HID.Close()
        Try
            If Not Socat.HasExited Then Socat.Kill()
        Catch ex As Exception
        End Try
        Peer.Dispose()
        Try
            IO.Directory.Delete(Dir, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
