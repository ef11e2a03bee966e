Imports NorleNix
Imports HAT861
Imports Xunit

Public Class ModelTests

    ''' <summary>
    ''' Walks the control tree depth first, adding each EditConfig_ before its children. Index order
    ''' therefore follows on-screen nesting.
    ''' </summary>
    Private Shared Function Rows(ByVal f As Control) As List(Of UserControl.EditConfig_)
        Dim r As New List(Of UserControl.EditConfig_)
        For Each c As Control In f.Controls
            If TypeOf c Is UserControl.EditConfig_ Then r.Add(c)
            r.AddRange(Rows(c))
        Next
        Return r
    End Function

    <Fact>
    Public Sub Tree_EveryNodeOpensAScreen_FirstIsModule()
        ' The HMAT821 model has no "同步" node, and its first node is selected at start.
        Ui.Start("HMAT821")
        Assert.Same(Tree.Nodes(0), Tree.SelectedNode)
        Assert.Null(Ui.Find(Tree.Nodes, "同步"))
        Assert.IsType(Of Frm_Module)(Ui.Open("模块配置"))
        Dim all As New List(Of TreeNode)
        ' The lambda refers to itself through walk, so it reaches nodes at any depth.
        Dim walk As Action(Of TreeNodeCollection) = Sub(ns)
                                                        For Each n As TreeNode In ns
                                                            all.Add(n) : walk(n.Nodes)
                                                        Next
                                                    End Sub
        walk(Tree.Nodes)
        For Each n In all
            Dim f = Ui.Open(n.Name)
            Assert.True(f IsNot Nothing AndAlso Not f.IsDisposed, n.Name)
            ' Every node must open a live screen whose title equals the node's text.
            Assert.Equal(n.Text, f.Text)
        Next
        Common.fr.Close()
    End Sub

    <Fact>
    Public Sub Tree_SyncNodeOnlyForS_AndOpensSyncWords()
        ' Only the HMAT821S model adds the sync node. Its screen has 10 rows.
        Ui.Start("HMAT821S")
        Dim f = Ui.Open("同步")
        Assert.IsType(Of Frm_Sync)(f)
        Dim r = Rows(f)
        Assert.Equal(10, r.Count)
        Assert.Equal("同步切换使能", r(0).CName)
        Common.Language = Common._Language.英文
        f = Ui.Open("同步")
        ' With English selected, reopening the screen shows "2211" as the first row's name.
        Assert.Equal("2211", Rows(f)(0).CName)
        Common.fr.Close()
    End Sub

    <Fact>
    Public Sub Screen_EditedValueLandsInItsBlock()
        Ui.Start()
        Dim f = Ui.Open("发电机设置")
        Dim row = Rows(f)(2)
        Assert.Equal(CLng(Define_861.BigConfig_2400.ConfigList(2).IndataValue), row.CValue)
        ' The value is changed through the row's only NumericUpDown. The assertion after Close
        ' checks that the block holds 123 once the screen is closed.
        row.Controls.OfType(Of NumericUpDown).Single().Value = 123
        f.Close()
        Assert.Equal(123US, Define_861.BigConfig_2400.ConfigList(2).IndataValue)
    End Sub

    <Fact>
    Public Sub OutputScreens_FailedReloadWritesNoStaleChoicesBack()
        Ui.Start()
        ' ReadValueFlag is cleared before the screen is shown.
        Common.ReadValueFlag = False
        ' Entries 26 to 37 are zeroed so the screen starts from known choices.
        For i = 26 To 37
            Define_861.BigConfig_3200.ConfigList(i).IndataValue = 0
        Next
        Dim f As New Frm_Out_Relay_Com With {.Tag = "1-2"}
        f.Show()
        ' A reload stops at the out-of-range entry 29, so the boxes after it keep the old choices.
        ' (ReadValue is called directly: under Mono the message box re-raises EnabledChanged.)
        Define_861.BigConfig_3200.ConfigList(29).IndataValue = 999
        Define_861.BigConfig_3200.ConfigList(31).IndataValue = 1
        Dim read = GetType(Frm_Out_Relay_Com).GetMethod("ReadValue", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.Equal(1, Ui.WithMsgBoxes(Sub() read.Invoke(f, Nothing)))
        f.Close()
        ' Closing after the failed reload must leave 999 and the new 1 in the block, not the
        ' boxes' older choices.
        Assert.Equal(999US, Define_861.BigConfig_3200.ConfigList(29).IndataValue)
        Assert.Equal(1US, Define_861.BigConfig_3200.ConfigList(31).IndataValue)
        Define_861.BigConfig_3200.ConfigList(29).IndataValue = 0
        ' the relay output screen the same way: entry 2 out of range, entry 4 newly 1
        For i = 0 To 25
            Define_861.BigConfig_3200.ConfigList(i).IndataValue = 0
        Next
        Dim o As New Frm_Output
        o.Show()
        Define_861.BigConfig_3200.ConfigList(2).IndataValue = 999
        Define_861.BigConfig_3200.ConfigList(4).IndataValue = 1
        read = GetType(Frm_Output).GetMethod("ReadValue", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.Equal(1, Ui.WithMsgBoxes(Sub() read.Invoke(o, Nothing)))
        o.Close()
        Assert.Equal(999US, Define_861.BigConfig_3200.ConfigList(2).IndataValue)
        Assert.Equal(1US, Define_861.BigConfig_3200.ConfigList(4).IndataValue)
        Define_861.BigConfig_3200.ConfigList(2).IndataValue = 0
    End Sub

    <Fact>
    Public Sub SaveThenLoad_GivesBlocksBackAndRefreshesOpenScreen()
        Ui.Start()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "h861" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Try
            Dim f = Ui.Open("PT断线通信检测设置")
            Define_861.BigConfig_3200.ConfigList(10).IndataValue = 53
            Define_861.BigConfig_2600.ConfigList(22).IndataValue = 9
            Dim file = IO.Path.Combine(dir, "a.HGM")
            ' Only the .HGM extension is saved. A .xml name returns False and creates no file.
            Assert.True(Model.SaveFile(file))
            Assert.False(Model.SaveFile(IO.Path.Combine(dir, "b.xml")))
            Assert.False(IO.File.Exists(IO.Path.Combine(dir, "b.xml")))
            ' The 5000 block is captured and then overwritten with 1s, so LoadFile must restore it
            ' as well.
            Dim saved5000 = Define_861.BigConfig_5000.ConfigList.Select(Function(c) c.IndataValue).ToArray()
            Define_861.BigConfig_3200.ConfigList(10).IndataValue = 0
            Define_861.BigConfig_2600.ConfigList(22).IndataValue = 0
            For Each c In Define_861.BigConfig_5000.ConfigList
                c.IndataValue = 1
            Next
            Assert.True(Model.LoadFile(file))
            Assert.Equal(53US, Define_861.BigConfig_3200.ConfigList(10).IndataValue)
            Assert.Equal(9US, Define_861.BigConfig_2600.ConfigList(22).IndataValue)
            Assert.Equal(saved5000, Define_861.BigConfig_5000.ConfigList.Select(Function(c) c.IndataValue).ToArray())
            f.Close()
            ' A file without the password flag is refused before any block changes.
            Dim bad = IO.Path.Combine(dir, "c.hgm")
            ' The file holds a 3200 entry of 7, but the 53 in entry 10 must survive because the
            ' load is refused.
            IO.File.WriteAllText(bad, "<Controller><Config><Config_3200><N0001 Value=""7""/></Config_3200></Config></Controller>")
            Assert.False(Model.LoadFile(bad))
            Assert.Equal(53US, Define_861.BigConfig_3200.ConfigList(10).IndataValue)
        Finally
            ' Deletes the temporary directory even when an assertion fails.
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub Texts_FollowLanguageAndOutOfRangeShowsStars()
        ' This method does not call Ui.Start, so it sets the language itself and switches it back
        ' to Simplified Chinese at the end.
        Common.Language = Common._Language.繁体中文
        Assert.Equal(ParaSet_861.Status_S1_TW(2), Common_861.GetDisplayStr(ParaSet_861.Status_S1_C, ParaSet_861.Status_S1_TW, ParaSet_861.Status_S1_E, 2))
        ' An index outside the text table gives six asterisks instead of raising an error.
        Assert.Equal("******", Common_861.GetDisplayStr(ParaSet_861.Status_S1_C, ParaSet_861.Status_S1_TW, ParaSet_861.Status_S1_E, 99))
        Common.Language = Common._Language.英文
        Assert.Equal("Read eventlog completely.", Common_861.Info(ParaSet_861.info_Text.读历史记录成功))
        Common.Language = Common._Language.简体中文
    End Sub

    <Fact>
    Public Sub Monitor_ShowsLiveStatusAndBlanksWhenLinkIsDown()
        Ui.Start()
        Dim w = CType(Ui.Open("实时监控"), frmWatch861)
        ' Opening the monitor raises RMonitorConfig, and closing it must clear the flag again.
        Assert.True(Common.ComCmd.RMonitorConfig)
        Define_861.RealTimeData(88) = 2
        Define_861.RealTimeData(89) = 0
        Define_861.BigConfig_3200.ConfigList(1).ModValue = 53
        Dim tick = GetType(frmWatch861).GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        tick.Invoke(w, {Nothing, EventArgs.Empty})
        ' RealTimeData(88) = 2 selects entry 2 of the Simplified Chinese status texts.
        Assert.Equal(ParaSet_861.Status_S1_C(2), w.lbl_Status_S1.Text)
        Assert.True(w.BtnA_1.Visible)
        Assert.False(w.BtnA_2.Visible)
        Common.Com_Err = True
        tick.Invoke(w, {Nothing, EventArgs.Empty})
        ' With Com_Err set, the status is blanked and the control buttons are disabled.
        Assert.Equal("  - - -", w.lbl_Status_S1.Text)
        Assert.False(w.ButtonM1.Enabled)
        w.Close()
        Assert.False(Common.ComCmd.RMonitorConfig)
        ' Com_Err is shared state, so it is reset for the methods that run after this one.
        Common.Com_Err = False
    End Sub
End Class
