Imports System.IO
Imports NorleNix
Imports HAT820
Imports Xunit

''' <summary>SaveFile then LoadFile gives the blocks back; the open screen is pulled and pushed.</summary>
Public Class FileTests

    ''' <summary>
    ''' Each call makes a new directory under the temp path, named with a fresh GUID, so files from
    ''' different tests or runs never share a path.
    ''' </summary>
    Private Shared Function TempFile(ByVal name As String) As String
        Dim d = Path.Combine(Path.GetTempPath(), "hat820" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return Path.Combine(d, name)
    End Function

    ''' <summary>
    ''' These are the nine configuration blocks that the round trip compares entry by entry.
    ''' </summary>
    Private Shared Function Blocks() As BigConfig()
        Return {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000, BigConfig_3200, BigConfig_3400, BigConfig_3600}
    End Function

    <Fact>
    Public Sub SaveThenLoadGivesTheBlocksBack_ThroughTheOpenScreen()
        Dim m = NewModel()
        Dim f = Open(m, "延时")
        Row(f, 2).CValue = 77                       ' pulled from the open screen by SaveFile
        Dim k = 0
        For Each b In Blocks()
            ' Gives the last entry of each block its own value: 1000 for the first block, 1001 for
            ' the next, up to 1008 for the ninth. A block written or read back into the wrong
            ' place then fails the comparison.
            b.ConfigList(b.ConfigList.Count - 1).IndataValue = CUShort(1000 + k)
            k += 1
        Next
        Config_string.控制器描述1 = "Gen A"
        Dim file = TempFile("a.hgm")
        Assert.True(m.SaveFile(file))
        Dim saved = Blocks().Select(Function(b) b.ConfigList.Select(Function(c) c.IndataValue).ToArray()).ToArray()
        ' Row 2 of the open screen ends up in BigConfig_2000 entry 1, which shows SaveFile read
        ' the screen before writing.
        Assert.Equal(77US, BigConfig_2000.ConfigList(1).IndataValue)

        m = NewModel()                              ' defaults again
        f = Open(m, "延时")
        Assert.True(m.LoadFile(file))
        Dim loaded = Blocks().Select(Function(b) b.ConfigList.Select(Function(c) c.IndataValue).ToArray()).ToArray()
        ' Comparing the whole nested arrays covers every entry of every block, including the
        ' 1000+k markers.
        Assert.Equal(saved, loaded)
        Assert.Equal("Gen A", Config_string.控制器描述1)
        Assert.Equal(77L, Row(f, 2).CValue)          ' pushed into the open screen
        Common.fr.Close()
    End Sub

    <Fact>
    Public Sub SaveRefusesANameWithoutHgm_AndLoadRefusesAFileWithoutInfo()
        Dim m = NewModel()
        Dim file = TempFile("a.txt")
        Assert.False(m.SaveFile(file))
        Assert.False(IO.File.Exists(file))
        Dim bad = TempFile("b.hgm")
        ' This file has a Config section but no Info element.
        IO.File.WriteAllText(bad, "<Controller><Config><Config_2000><N0001 Value=""9""/></Config_2000></Config></Controller>")
        Assert.False(m.LoadFile(bad))
        ' The block keeps its default of 10 rather than the file's 9, so a refused load changes
        ' nothing.
        Assert.Equal(10US, BigConfig_2000.ConfigList(0).IndataValue)
    End Sub

    <Fact>
    Public Sub LoadingAFileWithoutDescriptions_DoesNotKeepTheEarlierOnes()
        Dim m = NewModel()
        Config_string.控制器描述1 = "Gen A"            ' from the file loaded before
        Config_string.控制器描述2 = "Site B"
        Dim file = TempFile("d.hgm")
        ' Info holds only the password flag and no description elements.
        IO.File.WriteAllText(file, "<Controller><Info><IFWriteContrPassword>0</IFWriteContrPassword></Info><Config>" &
                             "<Config_2000><N0001 Value=""9""/></Config_2000></Config></Controller>")
        Assert.True(m.LoadFile(file))
        ' The file's N0001 lands in ConfigList(0), so node numbers start at 1 while list indexes
        ' start at 0.
        Assert.Equal(9US, BigConfig_2000.ConfigList(0).IndataValue)
        Assert.Equal("", Config_string.控制器描述1)
        Assert.Equal("", Config_string.控制器描述2)
    End Sub
End Class
