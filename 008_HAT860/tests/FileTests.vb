Imports System.IO

Public Class FileTests
    Public Sub New()
        Ui.Setup()
    End Sub

    <Fact>
    Public Sub SaveFileThenLoadFile_GivesTheBlocksBack()
        ' A GUID-named file in the temp folder keeps runs apart, and the Finally block removes it
        ' even when an assertion fails.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "hat860_" & Guid.NewGuid().ToString("N") & ".hgm")
        Try
            ' Values change in three blocks, including the last word of the 500-word 4000 block,
            ' and in a description string, so the round trip covers both numbers and text.
            BigConfig_2000.ConfigList(3).IndataValue = 66
            BigConfig_4000.ConfigList(499).IndataValue = 4321
            BigConfig_6000.ConfigList(2).IndataValue = 7
            Config_string.控制器描述1 = "一号"
            Assert.True(Ui.Model.SaveFile(path))
            ' The block contents are captured right after saving. SetInitvalue then resets them,
            ' as the check for 5 confirms, so equality after LoadFile can only come from the file.
            Dim saved = Ui.Blocks().Select(Function(b) b.ConfigList.Select(Function(c) c.IndataValue).ToArray()).ToArray()
            Initvalue_860.SetInitvalue()
            Config_string.控制器描述1 = ""
            Assert.Equal(5, BigConfig_2000.ConfigList(3).IndataValue)
            Assert.True(Ui.Model.LoadFile(path))
            Dim loaded = Ui.Blocks().Select(Function(b) b.ConfigList.Select(Function(c) c.IndataValue).ToArray()).ToArray()
            Assert.Equal(saved, loaded)
            Assert.Equal(4321, BigConfig_4000.ConfigList(499).IndataValue)
            Assert.Equal("一号", Config_string.控制器描述1)
        Finally
            File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub SaveFile_TakesTheOpenScreensEdits_AndLoadFileShowsTheLoadedValues()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "hat860_" & Guid.NewGuid().ToString("N") & ".hgm")
        Try
            Dim f = Ui.OpenNode("发电机设置")
            Dim row = Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_1")
            row.CValue = 31
            Assert.True(Ui.Model.SaveFile(path))
            ' SaveFile picks up the open screen's edit before writing, since row 1 of this screen
            ' is word 0 of block 2400.
            Assert.Equal(31, BigConfig_2400.ConfigList(0).IndataValue)
            row.CValue = 5
            Assert.True(Ui.Model.LoadFile(path))
            ' LoadFile also pushes the loaded values into the open screen, turning the row's 5
            ' back into 31.
            Assert.Equal(31, row.CValue)
            f.Close()
        Finally
            File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub SaveFile_RefusesOtherExtensions_AndLoadFileRefusesAFileWithoutController()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "hat860_" & Guid.NewGuid().ToString("N") & ".xml")
        Try
            ' Only the .hgm extension is accepted; with .xml the call returns False and no file is
            ' created.
            Assert.False(Ui.Model.SaveFile(path))
            Assert.False(File.Exists(path))
            File.WriteAllText(path, "<Other/>")
            BigConfig_2000.ConfigList(3).IndataValue = 66
            ' A file holding just an Other element is refused and leaves the block values as they
            ' were.
            Assert.False(Ui.Model.LoadFile(path))
            Assert.Equal(66, BigConfig_2000.ConfigList(3).IndataValue)
        Finally
            File.Delete(path)
        End Try
    End Sub
End Class
