Imports System.IO
Imports System.Threading
Imports NorleNix

''' <summary>
''' Test helper: the controller stand-in (stubs/Controller) on a pseudo-terminal that socat makes,
''' for the link tests. Serial mode opens Common.COM on it (the ioctl shim must be preloaded into
''' this process, as .ci/run does); USB mode points USB_HID at it.
''' </summary>
Public Class StandInLink
    Implements IDisposable

    Public ReadOnly Path As String
    Private ReadOnly Socat As Process

    Public Shared ReadOnly Property StandInExe As String
        Get
            Return IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(StandInLink).Assembly.Location), "..", "..", "..", "..", "stubs", "Controller", "bin", "Debug", "ControllerStandIn.exe"))
        End Get
    End Property

    Public Sub New(ByVal model As String, ByVal usb As Boolean)
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "standin" & Guid.NewGuid().ToString("N"))
        Dim cmd As String = $"mono {StandInExe} {model}" & If(usb, " --usb", "")
        Socat = Process.Start(New ProcessStartInfo("socat", $"pty,link={Path},raw,echo=0 EXEC:""{cmd}""") With {.UseShellExecute = False})
        Dim t0 = Date.Now
        While Not File.Exists(Path) AndAlso (Date.Now - t0).TotalSeconds < 5
            Thread.Sleep(20)
        End While
        Thread.Sleep(300)
        If usb Then
            USB_HID.Close()
            USB_HID.HidPath = Path
            Common.USB_Com = True
        Else
            Common.USB_Com = False
            If Common.COM.IsOpen Then Common.COM.Close()
            Common.ComPort = Path
        End If
    End Sub

    ''' <summary>Stops the stand-in, as a pulled cable would.</summary>
    Public Sub Kill()
        Try
            If Not Socat.HasExited Then Socat.Kill()
            Socat.WaitForExit(2000)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Common.COM.IsOpen Then Common.COM.Close()
        USB_HID.Close()
        Kill()
    End Sub
End Class
