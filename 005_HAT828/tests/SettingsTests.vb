Imports System.IO
Imports System.Windows.Forms

Public Class SettingsTests
    Public Sub New()
        Ui.Setup()
    End Sub

    <Fact>
    Public Sub EveryTreeNode_OpensItsScreenInTheMdiWindow()
        Dim expected As New Dictionary(Of String, Type) From {
            {"模块配置", GetType(Frm_Module)}, {"交流设置", GetType(Frm_GenAC_Option)}, {"选项", GetType(Frm_GenAC_Option)},
            {"延时", GetType(Frm_Delay)}, {"电压", GetType(Frm_ACVolt)}, {"频率", GetType(Frm_GenAC_Frequency)},
            {"开关设置", GetType(Frm_ATS)}, {"开关", GetType(Frm_ATS)}, {"同步", GetType(Frm_Sync)},
            {"发电机设置", GetType(Frm_Gen)}, {"定时开停机设置", GetType(Frm_StartStop)}, {"负载设置", GetType(Frm_Load)},
            {"输入口", GetType(Frm_Input)}, {"输出口", GetType(Frm_Output)}, {"输出口设置", GetType(Frm_Output)},
            {"自定义组合输出1-2", GetType(Frm_Out_Relay_Com)}, {"自定义组合输出3-4", GetType(Frm_Out_Relay_Com)},
            {"自定义组合输出5-6", GetType(Frm_Out_Relay_Com)}, {"模块设置", GetType(Frm_Module)},
            {"模块监控", GetType(frmWatch828)}, {"实时监控", GetType(frmWatch828)}, {"电力监控1", GetType(Frm_Power_828)},
            {"电力监控2", GetType(Frm_Power_828_2)}, {"历史记录", GetType(Frm_Event)}, {"数据分析", GetType(Frm_DataAnalysis)},
            {"模块校准", GetType(Frm_DateTime)}, {"日期/时间及累计数据", GetType(Frm_DateTime)}, {"通信设置", GetType(Frm_Communication)}}
        Dim seen As New List(Of String)
        Model.LoadTree(Common.Tree)
        ' walk is declared first and assigned afterwards so the lambda can call itself on each
        ' node's children.
        Dim walk As Action(Of TreeNodeCollection) = Nothing
        walk = Sub(nodes)
                   For Each n As TreeNode In nodes
                       ' Every node is selected depth-first. After 100 ms of pumping, Common.fr
                       ' must be the expected type, be visible and be parented to the MDI window.
                       Model.TreeViewEvents(New TreeViewEventArgs(n))
                       Ui.Pump(100)
                       Assert.IsType(expected(n.Name), Common.fr)
                       Assert.Same(Common.Frm_MDI, Common.fr.MdiParent)
                       Assert.True(Common.fr.Visible)
                       seen.Add(n.Name)
                       walk(n.Nodes)
                   Next
               End Sub
        walk(Common.Tree.Nodes)
        Common.fr.Close()
        ' Comparing the sorted lists fails if any expected node is missing or a name appears
        ' twice, and an unknown name has already failed the dictionary lookup.
        Assert.Equal(expected.Keys.OrderBy(Function(k) k), seen.OrderBy(Function(k) k))
    End Sub

    <Fact>
    Public Sub Tree_ShowsTheCurrentLanguageUnderTheSameKeys()
        Common.Language = Common._Language.英文
        Model.LoadTree(Common.Tree)
        ' Find searches the whole tree by Name, and Single requires exactly one match, so only the
        ' Text follows the language.
        Assert.Equal("Black Box Records", Common.Tree.Nodes.Find("数据分析", True).Single().Text)
        Common.Language = Common._Language.繁体中文
        Model.LoadTree(Common.Tree)
        Assert.Equal("黑匣子記錄", Common.Tree.Nodes.Find("数据分析", True).Single().Text)
    End Sub

    <Fact>
    Public Sub EditedValue_LandsInItsConfigBlock()
        ' a code-built screen
        Dim f = Ui.OpenNode("延时")
        Dim ed = Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_1")
        ' The value 10 matches the default of word 0 in block 2000.
        Assert.Equal(10L, ed.CValue)
        Assert.Equal("2000", ed.CName)
        ed.CValue = 33
        ' The new value reaches the block only once the screen closes, so it is checked after
        ' Close.
        f.Close()
        Assert.Equal(33US, BigConfig_2000.ConfigList(0).IndataValue)
        ' a first-commit screen, in English
        Common.Language = Common._Language.英文
        f = Ui.OpenNode("电压")
        Dim rated = Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_10")
        Assert.Equal("Rated Voltage", rated.CName)
        Assert.Equal(220L, rated.CValue)
        ' The CheckBox4 tick stores 1 in word 9, and the rated voltage 400 goes into word 12.
        rated.CValue = 400
        Ui.Find(Of CheckBox)(f, "CheckBox4").Checked = True
        f.Close()
        Assert.Equal(400US, BigConfig_2000.ConfigList(12).IndataValue)
        Assert.Equal(1US, BigConfig_2000.ConfigList(9).IndataValue)
    End Sub

    <Fact>
    Public Sub OutputScreen_EditsTheFunctionAndTypeOfEachRelay()
        Dim f = Ui.OpenNode("输出口设置")
        Dim fn3 = Ui.Find(Of ComboBox)(f, "ComboBox6")
        ' The value stored is the selected index itself: function index 53 gives 53 in word 5, and
        ' type index 1 gives 1 in word 22.
        Assert.Equal(96, fn3.Items.Count)
        fn3.SelectedIndex = 53
        Ui.Find(Of ComboBox)(f, "ComboBox23").SelectedIndex = 1
        f.Close()
        Assert.Equal(53US, BigConfig_3200.ConfigList(5).IndataValue)
        Assert.Equal(1US, BigConfig_3200.ConfigList(22).IndataValue)
    End Sub

    <Fact>
    Public Sub CombinedOutputScreen_EditsThePairItsTagNames()
        Dim f = Ui.OpenNode("自定义组合输出3-4")
        Dim src = Ui.Find(Of ComboBox)(f, "ComboBox1")
        Assert.Equal("00 未使用", src.Text)
        src.SelectedIndex = 34
        f.Close()
        ' Only word 37 changes. Word 25, used by pair 1-2, keeps its default of 23.
        Assert.Equal(34US, BigConfig_3200.ConfigList(37).IndataValue)
        Assert.Equal(23US, BigConfig_3200.ConfigList(25).IndataValue)   ' pair 1-2 keeps its default
    End Sub

    <Fact>
    Public Sub SaveFile_ThenLoadFile_GivesTheBlocksAndPictureBack()
        ' A fresh directory named with a Guid keeps runs from sharing files. The Finally block
        ' removes it even when an assertion fails.
        Dim dir = Path.Combine(Path.GetTempPath(), "hat828" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Try
            Dim file = Path.Combine(dir, "a.hgm")
            ' the open screen's edit is pulled in by SaveFile
            Dim f = Ui.OpenNode("频率")
            ' The 600 is only in the open screen. SaveFile must first pull it into word 21 of
            ' block 2000.
            Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_2").CValue = 600
            BigConfig_3200.ConfigList(59).IndataValue = 9
            BigConfig_2800.ConfigList(27).IndataValue = 1234
            PicDefine.ListPicDataStr.Clear()
            For i = 0 To 3839
                ' 3840 picture bytes cycle through 0 to 255 so the picture can be compared after
                ' loading.
                PicDefine.ListPicDataStr.Add(CUInt(i Mod 256))
            Next
            Assert.True(Model.SaveFile(file))
            Dim saved = AllValues()
            Assert.Equal(600US, BigConfig_2000.ConfigList(21).IndataValue)

            ' A new model and an empty picture list make the values differ from the saved ones, so
            ' the load below has to restore them.
            Model = New Global.HAT828.HAT828("HAT828", True)
            PicDefine.ListPicDataStr.Clear()
            Assert.NotEqual(saved, AllValues())
            Assert.True(Model.LoadFile(file))
            Assert.Equal(saved, AllValues())
            ' and pushed into the open screen
            Assert.Equal(600L, Ui.Find(Of UserControl.EditConfig_)(f, "EditConfig_2").CValue)
            Assert.True(Common.isLoadPicture)
            Assert.Equal(3840, PicDefine.ListPicDataStr.Count)
            Assert.Equal(CByte(241), PicDefine.PicData(1, 1))
            f.Close()
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub SaveFile_RefusesANameWithoutHgm_AndLoadFile_AFileWithoutInfo()
        Dim dir = Path.Combine(Path.GetTempPath(), "hat828" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Try
            ' Without the .hgm extension, SaveFile refuses the name and creates no file.
            Assert.False(Model.SaveFile(Path.Combine(dir, "a.xml")))
            Assert.False(File.Exists(Path.Combine(dir, "a.xml")))
            Dim bad = Path.Combine(dir, "b.hgm")
            File.WriteAllText(bad, "<Controller><Config><Config_2000><N0001 Value=""77"" /></Config_2000></Config></Controller>")
            ' The file has a Config section but is still refused, and word 0 of block 2000 keeps
            ' its default 10 rather than 77.
            Assert.False(Model.LoadFile(bad))
            Assert.Equal(10US, BigConfig_2000.ConfigList(0).IndataValue)
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub

    ''' <summary>
    ''' All eight blocks are flattened in a fixed order, so two snapshots can be compared as lists.
    ''' </summary>
    Private Shared Function AllValues() As List(Of UShort)
        Dim l As New List(Of UShort)
        For Each b In {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000, BigConfig_3200, BigConfig_3400}
            l.AddRange(b.ConfigList.Select(Function(c) c.IndataValue))
        Next
        Return l
    End Function
End Class
