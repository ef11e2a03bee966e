' Stand-in for the controller device (the device itself is not rebuilt).
' It answers the program's Modbus RTU frames from an in-memory register map, as the program
' sends and reads them: 3/4 register reads, 6 register writes (echo), 16 multi-register writes,
' 5 coil writes (remote commands at 15000+) and 1 coil reads, and the flash frames of the font
' and picture writes (9 clear/lock, 10 write, 11 read). Requests come on stdin and replies go to
' stdout; socat links stdin/stdout to a pseudo-terminal where the program opens its serial port.
' Flash frames are answered in the form the model's code reads (see FlashForm); the font code
' tables the program writes are kept where its code reads them back (see KeepCode and Case 6).
' With --usb each frame travels in a 256-byte report (byte 0 the frame length), as USB_HID sends.
' Usage: mono ControllerStandIn.exe MODEL [--usb] [--fw N]
Imports System.IO

Public Module StandIn
    Public ReadOnly Regs As New Dictionary(Of Integer, UShort)
    Public ReadOnly Coils As New Dictionary(Of Integer, Boolean)
    Public ReadOnly Flash As New Dictionary(Of Long, Byte)
    Public Firmware As UShort = 30
    Public Model As String = "HAT833"

    Private ReadOnly Codes As New Dictionary(Of String, UShort) From {
        {"HAT821", 100}, {"HAT821S", 101}, {"HAT832", 110}, {"HAT833", 120}, {"HAT833S", 121},
        {"HAT880", 180}, {"HAT880S", 181}, {"HAT820", 20}, {"HAT820S", 21}, {"HAT828", 30},
        {"HAT860", 60}, {"HAT860S", 61}, {"HAT860-S01", 62}, {"HAT881", 190}, {"HAT835", 130},
        {"HAT835S", 131}, {"HMAT821", 170}, {"HMAT821S", 171}, {"HAT821SI", 211}}

    Public Sub Main(ByVal args() As String)
        Dim model As String = If(args.Length > 0, args(0), "HAT833")
        Dim usb As Boolean = args.Contains("--usb")
        Dim i As Integer = Array.IndexOf(args, "--fw")
        If i >= 0 AndAlso i + 1 < args.Length Then Firmware = CUShort(args(i + 1))
        Init(model)
        Dim input As Stream = Console.OpenStandardInput()
        Dim output As Stream = Console.OpenStandardOutput()
        Do
            Dim req() As Byte = If(usb, ReadReport(input), ReadFrame(input))
            If req Is Nothing Then Exit Do
            Dim reply() As Byte = Answer(req)
            If reply Is Nothing Then Continue Do
            If usb Then
                Dim rep(255) As Byte
                rep(0) = CByte(reply.Length)
                Array.Copy(reply, 0, rep, 1, reply.Length)
                output.Write(rep, 0, rep.Length)
            Else
                output.Write(reply, 0, reply.Length)
            End If
            output.Flush()
        Loop
    End Sub

    ''' <summary>
    ''' The words the program reads at start: module info at 9900 (word 16 the model code, word 5
    ''' the firmware), live data at 1000, the font table at 20000 (fixed count, added count 0,
    ''' capacity, codes) and at 14000 / 15000 (count, codes; HAT820/HAT880 from firmware 27,
    ''' HAT860/HAT860S from 19), and the module block's description words as spaces, as the
    ''' program writes a blank description.
    ''' </summary>
    Public Sub Init(ByVal model As String)
        Dim code As UShort = 0
        Codes.TryGetValue(model, code)
        StandIn.Model = model
        Regs(9900 + 16) = code
        Regs(9900 + 5) = Firmware
        Regs(9900 + 10) = 10
        For k = 0 To 5
            Regs(1000 + k) = If(k < 3, 380US, 220US)
        Next
        Regs(20000) = 2
        Regs(20003) = 100
        Regs(20004) = &H4E2D
        Regs(20005) = &H6587
        For Each t In {14000, 15000}
            Regs(t) = 2
            Regs(t + 1) = &H4E2D
            Regs(t + 2) = &H6587
        Next
        ' description 1 and 2, ten words each, where each model's string_Conversion_B reads them
        Dim desc As Integer = If(code >= 100 And code <= 121, 3410, If(code = 130 Or code = 131, 3414, 3415))
        For k = 0 To 19
            Regs(desc + k) = &H2020
        Next
        ' HAT821SI also reads 24 load descriptions, ten words each, from 4030 every 20 words
        For k = 0 To If(model = "HAT821SI", 239, -1)
            Regs(4030 + (k \ 10) * 20 + k Mod 10) = &H2020
        Next
    End Sub

    Public Enum Reply
        OldForm  ' 9: the request echoed (10 bytes); 10: address, function, 4 address bytes, length (9 bytes)
        NewForm  ' 9 and 10: address, function, 4 address bytes, 02 55 AA (11 bytes)
        PLC      ' address, function, 4 address bytes (8 bytes)
    End Enum

    ''' <summary>
    ''' The reply form the model's code reads for a flash frame at this address: the PLC area of
    ''' HAT835/HAT835S, the new form at firmware ≥ 19 for pictures, for the language strings and
    ''' the added font of HAT860/HAT860S, and (firmware ≥ 27) for the added font of HAT820/HAT880.
    ''' </summary>
    Public Function FlashForm(ByVal fa As Long) As Reply
        If (Model = "HAT835" Or Model = "HAT835S") And fa >= &H8042000 And fa < &H8046000 Then Return Reply.PLC
        If Firmware < 19 Then Return Reply.OldForm
        If fa >= &H8040000 And fa < &H8041000 Then Return Reply.NewForm
        If {"HAT860", "HAT860S"}.Contains(Model) And fa >= &H8038000 And fa < &H803C000 Then Return Reply.NewForm
        If ({"HAT860", "HAT860S"}.Contains(Model) Or ({"HAT820", "HAT820S", "HAT880", "HAT880S"}.Contains(Model) And Firmware >= 27)) And ((fa >= &H803C800 And fa < &H803E800) Or fa < &H10000) Then Return Reply.NewForm
        Return Reply.OldForm
    End Function

    ''' <summary>
    ''' A byte of a font code table the program writes as flash, kept in the registers where the
    ''' model's code reads the table back from 20004: the old table at &amp;H803C000 (codes low
    ''' byte first), and the added codes of the new form at 20008.. (high byte first, 20000 + 2n
    ''' being register 20000 + n).
    ''' </summary>
    Private Sub KeepCode(ByVal fa As Long, ByVal b As Byte)
        Dim r As Integer, high As Boolean
        If fa >= &H803C000 And fa < &H803C800 Then
            r = CInt(20004 + (fa - &H803C000) \ 2)
            high = fa Mod 2 = 1
        ElseIf fa >= 20008 And fa < &H10000 Then
            r = CInt(20000 + (fa - 20000) \ 2)
            high = fa Mod 2 = 0
        Else
            Exit Sub
        End If
        Dim v As UShort = 0
        Regs.TryGetValue(r, v)
        Regs(r) = If(high, CUShort((v And &HFF) Or (CInt(b) << 8)), CUShort((v And &HFF00) Or b))
    End Sub

    Private Function ReadExact(ByVal s As Stream, ByVal n As Integer) As Byte()
        Dim buf(n - 1) As Byte, got As Integer = 0
        While got < n
            Dim r As Integer = s.Read(buf, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return buf
    End Function

    Private Function ReadReport(ByVal s As Stream) As Byte()
        Dim rep() As Byte = ReadExact(s, 256)
        If rep Is Nothing Then Return Nothing
        Dim frame(rep(0) - 1) As Byte
        Array.Copy(rep, 1, frame, 0, frame.Length)
        Return frame
    End Function

    ''' <summary>
    ''' One request frame from the byte stream; its length follows from the function code.
    ''' </summary>
    Private Function ReadFrame(ByVal s As Stream) As Byte()
        Dim head() As Byte = ReadExact(s, 2)
        If head Is Nothing Then Return Nothing
        Dim rest() As Byte
        Select Case head(1)
            Case 9
                rest = ReadExact(s, 8)
            Case 10
                Dim h() As Byte = ReadExact(s, 5)
                If h Is Nothing Then Return Nothing
                Dim t() As Byte = ReadExact(s, h(4) + 2)
                If t Is Nothing Then Return Nothing
                rest = h.Concat(t).ToArray()
            Case 11
                rest = ReadExact(s, 7)
            Case 16
                Dim h() As Byte = ReadExact(s, 5)
                If h Is Nothing Then Return Nothing
                Dim t() As Byte = ReadExact(s, h(4) + 2)
                If t Is Nothing Then Return Nothing
                rest = h.Concat(t).ToArray()
            Case Else
                rest = ReadExact(s, 6)
        End Select
        If rest Is Nothing Then Return Nothing
        Return head.Concat(rest).ToArray()
    End Function

    Public Function Crc(ByVal data As IEnumerable(Of Byte)) As UShort
        Dim c As UShort = &HFFFF
        For Each b In data
            c = c Xor b
            For k = 0 To 7
                If (c And 1) = 1 Then c = (c >> 1) Xor &HA001US Else c = c >> 1
            Next
        Next
        Return c
    End Function

    Private Function WithCrc(ByVal body As List(Of Byte)) As Byte()
        Dim c As UShort = Crc(body)
        body.Add(CByte(c And &HFF))
        body.Add(CByte(c >> 8))
        Return body.ToArray()
    End Function

    ''' <summary>
    ''' The reply to one request, Nothing for a frame with a bad CRC or an unknown function.
    ''' </summary>
    Public Function Answer(ByVal req() As Byte) As Byte()
        If req.Length < 4 Then Return Nothing
        Dim c As UShort = Crc(req.Take(req.Length - 2))
        If req(req.Length - 2) <> (c And &HFF) Or req(req.Length - 1) <> (c >> 8) Then Return Nothing
        Dim fn As Byte = req(1)
        Dim body As New List(Of Byte) From {req(0), fn}
        Dim addr As Integer = req(2) * 256 + req(3), cnt As Integer = req(4) * 256 + req(5)
        Select Case fn
            Case 3, 4
                body.Add(CByte((cnt * 2) And &HFF))
                For k = 0 To cnt - 1
                    Dim v As UShort = 0
                    Regs.TryGetValue(addr + k, v)
                    body.Add(CByte(v >> 8))
                    body.Add(CByte(v And &HFF))
                Next
            Case 1
                Dim n As Integer = (cnt + 7) \ 8
                body.Add(CByte(n))
                For b = 0 To n - 1
                    Dim v As Byte = 0
                    For k = 0 To 7
                        Dim isOn As Boolean = False
                        If Coils.TryGetValue(addr + b * 8 + k, isOn) AndAlso isOn Then v = v Or CByte(1 << k)
                    Next
                    body.Add(v)
                Next
            Case 5
                Coils(addr) = (cnt = &HFF00)
                body.AddRange(req.Skip(2).Take(4))
            Case 6
                If {"HAT828", "HMAT821", "HMAT821S"}.Contains(Model) And (addr = 20001 Or (addr >= 20004 And addr < 20004 + Regs(20003))) Then
                    ' these models' device appends the codes written from 20004 after its fixed
                    ' characters, and counts them with the fixed ones at 20001
                    If addr = 20001 Then Regs(addr) = CUShort(Regs(20000) + cnt) Else Regs(addr + Regs(20000)) = CUShort(cnt)
                Else
                    Regs(addr) = CUShort(cnt)
                End If
                body.AddRange(req.Skip(2).Take(4))
            Case 16
                For k = 0 To cnt - 1
                    Regs(addr + k) = CUShort(req(7 + k * 2) * 256 + req(8 + k * 2))
                Next
                body.AddRange(req.Skip(2).Take(4))
            Case 9, 10
                Dim fa As Long = (CLng(req(2)) << 24) Or (CLng(req(3)) << 16) Or (CLng(req(4)) << 8) Or req(5)
                If fn = 10 Then
                    For k = 0 To req(6) - 1
                        Flash(fa + k) = req(7 + k)
                        KeepCode(fa + k, req(7 + k))
                    Next
                ElseIf req(7) = 1 Then
                    Flash.Clear()
                End If
                body.AddRange(req.Skip(2).Take(4))
                Dim form As Reply = FlashForm(fa)
                If form = Reply.NewForm Then
                    body.AddRange({CByte(2), CByte(&H55), CByte(&HAA)})
                ElseIf form = Reply.PLC Then
                ElseIf fn = 9 Then
                    body.AddRange(req.Skip(6).Take(2))
                Else
                    body.Add(req(6))
                End If
            Case 11
                Dim fa As Long = (CLng(req(2)) << 24) Or (CLng(req(3)) << 16) Or (CLng(req(4)) << 8) Or req(5)
                body.AddRange(req.Skip(2).Take(5))
                For k = 0 To req(6) - 1
                    Dim v As Byte
                    body.Add(If(Flash.TryGetValue(fa + k, v), v, CByte(&HFF)))
                Next
            Case Else
                Return Nothing
        End Select
        Return WithCrc(body)
    End Function
End Module
