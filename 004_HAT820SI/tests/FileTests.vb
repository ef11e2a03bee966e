''' <summary>
''' Saves the whole configuration to a temporary .hgm file and loads it back, and checks that other
''' extensions are refused. The round trip puts a distinct value into every word of every block from
''' Ui.Blocks and sets one load description and IFWriteContrPassword. It then saves and resets the
''' blocks with Initvalue_821SI.SetInitvalue. It also clears the flag, so only LoadFile can restore
''' them.
''' </summary>
Public Class FileTests
    Public Sub New()
        Ui.Setup()
    End Sub

    <Fact>
    Public Sub SaveThenLoad_GivesBlocksBack()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hgm")
        Try
            Dim k = 0
            For Each b In Ui.Blocks()
                For Each c In b.ConfigList
                    k += 1
                    ' Word k gets k*7, so the 10th word holds 70; the Mod keeps each value within
                    ' 0..65535 for CUShort.
                    c.IndataValue = CUShort((k * 7) Mod 65536)
                Next
            Next
            Config_string.负载2描述12 = "L2-12"
            IFWriteContrPassword = True
            Dim saved = Ui.Blocks().Select(Function(b) b.ConfigList.Select(Function(c) c.IndataValue).ToArray()).ToArray()
            Assert.True(Ui.Model.SaveFile(file))

            Initvalue_821SI.SetInitvalue()
            IFWriteContrPassword = False
            Assert.True(Ui.Model.LoadFile(file))

            Dim loaded = Ui.Blocks().Select(Function(b) b.ConfigList.Select(Function(c) c.IndataValue).ToArray()).ToArray()
            For i = 0 To saved.Length - 1
                Assert.Equal(saved(i), loaded(i))
            Next
            Assert.Equal("L2-12", Config_string.负载2描述12)
            Assert.True(IFWriteContrPassword)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub SaveFile_OnlyTakesHgm_LoadFile_FailsOnMissingFile()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        Assert.False(Ui.Model.SaveFile(file))
        Assert.False(IO.File.Exists(file))
        Assert.False(Ui.Model.LoadFile(file))
    End Sub
End Class
