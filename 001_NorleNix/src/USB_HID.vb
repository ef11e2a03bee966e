Imports System.IO
Imports System.Threading

''' <summary>
''' USB 通讯：控制器的 HID 设备文件（Linux hidraw），一次写一个报告、读一个报告。
''' 报告长 256 字节：第 0 字节为帧长，其后为 Modbus RTU 帧。
''' 设备路径取环境变量 HAT800_HIDRAW，默认 /dev/hidraw0。
''' </summary>
Public Module USB_HID
    Public Const ReportLength As Integer = 256
    ''' <summary>
    ''' If(a, b) falls back to the default path only when the variable is not set at all.
    ''' </summary>
    Public HidPath As String = If(Environment.GetEnvironmentVariable("HAT800_HIDRAW"), "/dev/hidraw0")

    Private Dev As FileStream
    Private Reader As Thread
    ''' <summary>
    ''' Reports is filled by the reader thread and emptied by callers. It also serves as the lock
    ''' for resetting Dev in ReadLoop.
    ''' </summary>
    Private ReadOnly Reports As New Queue(Of Byte())

    Private Function Open() As Boolean
        ' The device is opened lazily on the first write. Later calls reuse the open stream.
        If Dev IsNot Nothing Then Return True
        Try
            ' A buffer size of 1 makes each read and write go straight to the device file.
            Dev = New FileStream(HidPath, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
            ' A background thread does not keep the process alive at exit.
            Reader = New Thread(AddressOf ReadLoop) With {.IsBackground = True}
            Reader.Start(Dev)
            Return True
        Catch ex As Exception
            Dev = Nothing
            Return False
        End Try
    End Function

    Private Sub ReadLoop(ByVal s As Object)
        Dim fs As FileStream = DirectCast(s, FileStream)
        Try
            Do
                Dim rep(ReportLength - 1) As Byte
                Dim n As Integer = 0
                ' Bytes are gathered until a full 256-byte report arrives. A read of 0 bytes or an
                ' exception ends the loop for good.
                While n < ReportLength
                    Dim r As Integer = fs.Read(rep, n, ReportLength - n)
                    If r <= 0 Then Exit Try
                    n += r
                End While
                SyncLock Reports
                    Reports.Enqueue(rep)
                End SyncLock
            Loop
        Catch ex As Exception
        End Try
        SyncLock Reports
            ' Dev is cleared only if it is still this stream, so a stream opened later is kept.
            ' The next WriteReport reopens the device.
            If Dev Is fs Then Dev = Nothing
        End SyncLock
    End Sub

    ''' <summary>
    ''' 发送一帧，返回写出的字节数，失败为 0
    ''' </summary>
    Public Function WriteReport(ByVal data() As Byte) As Integer
        ' The frame length must fit in byte 0, so frames longer than 255 bytes are refused.
        If data Is Nothing OrElse data.Length > ReportLength - 1 OrElse Not Open() Then Return 0
        Dim rep(ReportLength - 1) As Byte
        rep(0) = CByte(data.Length)
        Array.Copy(data, 0, rep, 1, data.Length)
        SyncLock Reports
            ' Stale reports are dropped before sending, so the next ReadReport only returns
            ' reports queued after this point.
            Reports.Clear()
        End SyncLock
        Try
            Dev.Write(rep, 0, ReportLength)
            Dev.Flush()
            Return data.Length
        Catch ex As Exception
            ' A failed write closes the device, and the next WriteReport opens it again.
            Close()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' 取一个已收到的报告放入 data，没有报告时返回 False
    ''' </summary>
    Public Function ReadReport(ByRef data() As Byte) As Boolean
        Dim rep() As Byte
        SyncLock Reports
            If Reports.Count = 0 Then Return False
            rep = Reports.Dequeue()
        End SyncLock
        ' Min(frame length, data.Length) bytes are copied. Bytes of data past a shorter frame keep
        ' their old values.
        Dim n As Integer = Math.Min(CInt(rep(0)), data.Length)
        Array.Copy(rep, 1, data, 0, n)
        Return True
    End Function

    Public Sub Close()
        Try
            ' Errors from Dispose are ignored, and Dev is cleared either way.
            If Dev IsNot Nothing Then Dev.Dispose()
        Catch ex As Exception
        End Try
        Dev = Nothing
    End Sub
End Module
