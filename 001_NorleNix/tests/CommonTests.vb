Imports NorleNix
Imports Xunit

Public Class CommonTests

    <Fact>
    Public Sub Calc_CRC_GivesModbusChecksumOfReadFrame()
        ' The CRC registers must be preset to FF FF before bytes are fed in, as the protocol code
        ' does.
        Common.CRCL = &HFF : Common.CRCH = &HFF
        For Each b As Byte In New Byte() {&H1, &H3, &H0, &H0, &H0, &H1}
            Common.Calc_CRC(b)
        Next
        ' The CRC of 01 03 00 00 00 01 is 0A84, and its low byte 84 goes on the wire first.
        Assert.Equal(CByte(&H84), Common.CRCL)
        Assert.Equal(CByte(&HA), Common.CRCH)
    End Sub

    <Fact>
    Public Sub GetContrType_NamesKnownCodeAndEmptyForUnknown()
        Assert.Equal(Common.ContrType.HAT860S01, Common.getContrType(62))
        ' A code with no known type gives an empty string.
        Assert.Equal("", Common.getContrType(999))
    End Sub

    <Fact>
    Public Sub InPW_GrantsLevelOfItsPasswordAndNoneForWrongOrEmpty()
        ' This writes the shared Common.OperatePW, and the change stays for later tests.
        Common.OperatePW(0, 0) = "t1"
        Common.OperatePW(0, 1) = "t2"
        Common.OperatePW(1, 0) = "eng"
        Using dlg As New InPW
            Assert.Equal(CByte(PowerType.AdjustConfig), dlg.GetPower("t1"))
            Assert.Equal(CByte(PowerType.WriteConfig), dlg.GetPower("t2"))
            ' Entry (1,0) grants level 1, which has no PowerType name.
            Assert.Equal(CByte(1), dlg.GetPower("eng"))
            Assert.Equal(CByte(PowerType.Admin), dlg.GetPower("bad"))
            Assert.Equal(CByte(PowerType.Admin), dlg.GetPower(""))
        End Using
    End Sub

    <Fact>
    Public Sub SharedFun_SignedWordsAndBits()
        Assert.Equal(CShort(-1), SharedFun.Cint16(&HFFFF))
        ' The UInteger literal widens to Double for Cint32.
        Assert.Equal(-10, SharedFun.Cint32(&HFFFFFFF6UI))
        Assert.Equal(CUShort(&HFFFE), SharedFun.Cuint16(-2))
        Assert.True(SharedFun.BitByteN(&H8000, 15))
        Assert.False(SharedFun.BitByteN(&H8000, 14))
        Assert.Equal("1h 5min", SharedFun.DisplayTime_min(65))
        Assert.Equal("2min 5s", SharedFun.DisplayTime_sec(125))
    End Sub
End Class
