Imports System.Windows.Forms

Public Class ScreenTests
    Public Sub New()
        Ui.Setup()
    End Sub

    <Fact>
    Public Sub RowsScreen_ShowsBlockAndPutsEditBack()
        ' On the 延时 screen EditConfig_1 and EditConfig_2 show words 0 and 1 of block 2000.
        BigConfig_2000.ConfigList(1).IndataValue = 42
        Dim f = Ui.OpenNode("延时")
        Dim ed = Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_2")
        Assert.Equal(42, ed.CValue)
        Assert.Equal("S1电压异常延时时间", ed.CName)
        ed.CValue = 77
        ' Edits reach the block only when another node is opened.
        Ui.OpenNode("电压")
        Assert.Equal(77, BigConfig_2000.ConfigList(1).IndataValue)
    End Sub

    <Fact>
    Public Sub RowsScreen_EnglishShowsAddress()
        ' In English the name field shows the register address instead of the label, 2211 for the
        ' first row of 同步.
        Common.Language = Common._Language.英文
        Dim f = Ui.OpenNode("同步")
        Assert.Equal("2211", Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_1").CName)
    End Sub

    <Fact>
    Public Sub StepByStepScreen_EditLandsInBlock4000()
        Dim f = Ui.OpenNode("逐级投切")
        ' CheckBox1 writes word 0 of block 4000, and ComboBox3's selected index writes word 12.
        Ui.Find(Of CheckBox)(f, "CheckBox1").Checked = True
        Ui.Find(Of ComboBox)(f, "ComboBox3").SelectedIndex = 1
        Ui.OpenNode("延时")
        Assert.Equal(1, BigConfig_4000.ConfigList(0).IndataValue)
        Assert.Equal(1, BigConfig_4000.ConfigList(12).IndataValue)
    End Sub

    <Fact>
    Public Sub LoadPage_UsesBlock4021_TwentyWordsASwitch()
        ' Load 2's page starts at word 240 with twenty words per switch: EditConfig_1 maps to 242
        ' and EditConfig_3 to 240+20+2 = 262.
        BigConfig_4021.ConfigList(240 + 20 + 2).IndataValue = 9
        Dim f = Ui.OpenNode("负载2 1-6")
        Assert.Equal(9, Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_3").CValue)
        Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_1").CValue = 5
        Ui.OpenNode("延时")
        Assert.Equal(5, BigConfig_4021.ConfigList(242).IndataValue)
    End Sub

    <Fact>
    Public Sub ExtendOutputPage_TakesFortyWordsAModule()
        ' Output module 3 starts at word 2 × 40 = 80, and EditConfig_4 is its word 3, giving 83.
        Dim f = Ui.OpenNode("扩展输出控制3")
        Dim ed = Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_4")
        Assert.Equal("输出扩展模块3输出口1有效类型", ed.CName)
        ed.CValue = 1
        Ui.OpenNode("延时")
        Assert.Equal(1, BigConfig_4800.ConfigList(83).IndataValue)
    End Sub

    <Fact>
    Public Sub ExtendInputPage_TakesFortyWordsAModule()
        Dim f = Ui.OpenNode("扩展输入控制2")
        ' Input module 2 starts at word 1 × 40 = 40, which is where CheckBox1 writes.
        Ui.Find(Of CheckBox)(f, "CheckBox1").Checked = True
        Ui.OpenNode("延时")
        Assert.Equal(1, BigConfig_4500.ConfigList(40).IndataValue)
    End Sub

    <Fact>
    Public Sub SaveFilePullsAndLoadFilePushesTheOpenScreen()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hgm")
        Try
            Dim f = Ui.OpenNode("延时")
            Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_1").CValue = 31
            ' SaveFile first pulls the open screen's 31 into block 2000, and LoadFile then pushes
            ' the saved 31 back over the unsaved 99.
            Assert.True(Ui.Model.SaveFile(file))
            Assert.Equal(31, BigConfig_2000.ConfigList(0).IndataValue)
            Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_1").CValue = 99
            Assert.True(Ui.Model.LoadFile(file))
            Assert.Equal(31, Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_1").CValue)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub
End Class
