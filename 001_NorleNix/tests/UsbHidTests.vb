Imports NorleNix
Imports Xunit

Public Class UsbHidTests
    <Fact>
    Public Sub Report_CarriesFrameToDeviceAndReplyBack()
        Using peer As New LinkPeer
            ' 9916 is 26BC hex, the start address in bytes 2 and 3 of the request.
            peer.Registers(9916) = 60
            ' This is function 3 reading one register at device address 1. The peer does not check
            ' the two zero CRC bytes.
            Dim req() As Byte = {1, 3, &H26, &HBC, 0, 1, 0, 0}
            Assert.Equal(8, USB_HID.WriteReport(req))
            Dim reply(6) As Byte, t0 = Date.Now
            ' The reply arrives on the reader thread, so the test polls for up to 3 s.
            While Not USB_HID.ReadReport(reply) AndAlso (Date.Now - t0).TotalSeconds < 3
                Threading.Thread.Sleep(10)
            End While
            ' The reply holds address 1, function 3, byte count 2 and the value 00 3C (60). Its
            ' CRC bytes are not compared.
            Assert.Equal(New Byte() {1, 3, 2, 0, 60}, reply.Take(5).ToArray())
        End Using
    End Sub
End Class
