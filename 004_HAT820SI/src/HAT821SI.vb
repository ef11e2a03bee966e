' Sets up one controller model for the editor. The constructor prepares shared defaults and
' assigns the Sync variants of the input and output tables. LoadTree builds a three-level
' navigation tree whose node keys stay in simplified Chinese while the display text follows
' Language, and TreeViewEvents turns the selected key into one maximized MDI child form. SaveFile
' writes every BigConfig block, the description strings and the packed picture into an XML .hgm
' file. LoadFile reads the same layout back into the shared BigConfig lists, Config_string and
' PicDefine. Both file methods toggle the open form fr around the transfer, once with
' ReadValueFlag cleared and once with it set, so a form must already be open.
Imports System.Xml
Imports System.Text
Imports NorleNix

''' <summary>
''' Controller-specific subclass of Common that overrides tree building, page dispatch, file save
''' and load, and the cycle hook. It works on shared state such as the BigConfig blocks,
''' Config_string, PicDefine and the current form fr.
''' </summary>
Public Class HAT821SI
    Inherits Common

    ''' <summary>
    ''' Pass ifSetContrName as False to leave ContrConfigName unchanged; the initialisation calls
    ''' and table assignments below run either way, on every new instance.
    ''' </summary>
    Public Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        If ifSetContrName Then
            ContrConfigName = _Name
        End If
        Initvalue_821SI.SetInitvalue()
        Mod_SersorPoint.Initial_CurvePoint()
        ComCmd.ReadUcode = True


        ' Input_C, Input_TW and Input_E, and the three Output_ names below, are assigned from
        ' their Sync counterparts, so code that reads the unprefixed names gets the Sync set for
        ' this controller.
        Input_C = Input_Sync_C
        Input_TW = Input_Sync_TW
        Input_E = Input_Sync_E

        Output_C = Output_Sync_C
        Output_TW = Output_Sync_TW
        Output_E = Output_Sync_E
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from scratch. Each Add takes a key and a text: in every language
    ''' branch the key is the same simplified Chinese name and only the text changes, so
    ''' TreeViewEvents can switch on Node.Name whatever Language is. Lookups such as Nodes("模块配置")
    ''' find a node by that key, so a parent must be added before its children, and keys within one
    ''' collection must be distinct.
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        TV.Nodes.Clear()
        ' Language selects only the display strings; any value other than the two Chinese options
        ' falls through to the English branch.
        Select Case Language
            Case Common._Language.简体中文
                TV.Nodes.Add("模块配置", "模块配置")
                With TV.Nodes("模块配置").Nodes
                    .Add("交流设置", "交流设置")
                    .Add("开关设置", "开关设置")
                    .Add("发电机设置", "发电机设置")
                    .Add("定时开停机设置", "定时开停机设置")
                    .Add("负载设置", "负载设置")
                    .Add("输入口", "输入口")
                    .Add("输出口", "输出口")
                    .Add("模块设置", "模块设置")
                    .Add("逐级投切设置", "负载逐级投切设置")
                    .Add("扩展输入控制", "扩展输入模块设置")
                    .Add("扩展输出控制", "扩展输出模块设置")
                    .Add("PT断线通信检测设置", "PT断线通信检测设置")
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "选项")
                    .Add("延时", "延时")
                    .Add("电压", "电压")
                    .Add("频率", "频率")
                End With
                With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                    .Add("开关", "开关设置")
                    .Add("同步", "同步设置")
                End With
                ' The two load groups reuse the same display text for their 1-6 and 7-12 entries,
                ' so only the distinct keys keep the four nodes apart; TreeViewEvents maps those
                ' keys to Tag 0 to 3.
                With TV.Nodes("模块配置").Nodes("逐级投切设置").Nodes
                    .Add("逐级投切", "负载逐级投切设置")
                    .Add("负载1 1-6", "负载开关1-6")
                    .Add("负载1 7-12", "负载开关7-12")
                    .Add("负载2 1-6", "负载开关1-6")
                    .Add("负载2 7-12", "负载开关7-12")
                End With
                With TV.Nodes("模块配置").Nodes("扩展输入控制").Nodes
                    .Add("扩展输入控制1", "扩展输入模块1设置")
                    .Add("扩展输入控制2", "扩展输入模块2设置")
                    .Add("扩展输入控制3", "扩展输入模块3设置")
                    .Add("扩展输入控制4", "扩展输入模块4设置")
                    .Add("扩展输入控制5", "扩展输入模块5设置")
                    .Add("扩展输入控制6", "扩展输入模块6设置")
                End With
                With TV.Nodes("模块配置").Nodes("扩展输出控制").Nodes
                    .Add("扩展输出控制1", "扩展输出模块1设置")
                    .Add("扩展输出控制2", "扩展输出模块2设置")
                    .Add("扩展输出控制3", "扩展输出模块3设置")
                    .Add("扩展输出控制4", "扩展输出模块4设置")
                End With
                With TV.Nodes("模块配置").Nodes("输出口").Nodes
                    .Add("输出口设置", "输出口设置")
                    .Add("自定义组合输出1-2", "自定义组合输出1-2")
                    .Add("自定义组合输出3-4", "自定义组合输出3-4")
                    .Add("自定义组合输出5-6", "自定义组合输出5-6")
                End With

                TV.Nodes.Add("模块监控", "模块监控")
                With TV.Nodes("模块监控").Nodes
                    .Add("实时监控", "实时监控")
                    .Add("负载合分闸控制", "负载合分闸控制")
                    .Add("电力监控1", "电力监控1")
                    .Add("电力监控2", "电力监控2")
                    .Add("扩展输入口1-3", "扩展输入口1-3")
                    .Add("扩展输入口4-6", "扩展输入口4-6")
                    .Add("扩展输出口", "扩展输出口")
                    .Add("历史记录", "历史记录")
                    .Add("数据分析", "黑匣子记录")
                End With

                TV.Nodes.Add("模块校准", "模块校准")
                With TV.Nodes("模块校准").Nodes
                    .Add("日期/时间及累计数据", "日期/时间及累计数据")
                    .Add("通信设置", "通信设置")
                End With

            ' Same keys and structure as the branch above with traditional-character text. A new
            ' node must be added with the same key in all three branches so that it behaves the
            ' same in every language.
            Case Common._Language.繁体中文
                TV.Nodes.Add("模块配置", "模塊配置")

                With TV.Nodes("模块配置").Nodes
                    .Add("交流设置", "交流設置")
                    .Add("开关设置", "開關設置")
                    .Add("发电机设置", "發電機設置")
                    .Add("定时开停机设置", "定時開停機設置")
                    .Add("负载设置", "負載設置")
                    .Add("输入口", "輸入口")
                    .Add("输出口", "輸出口")
                    .Add("模块设置", "模塊設置")
                    .Add("逐级投切设置", "负载逐級投切設置")
                    .Add("扩展输入控制", "擴展輸入控制")
                    .Add("扩展输出控制", "擴展輸出控制")
                    .Add("PT断线通信检测设置", "PT斷線通信檢測設置")
                End With

                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "選項")
                    .Add("延时", "延時")
                    .Add("电压", "電壓")
                    .Add("频率", "頻率")
                End With

                With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                    .Add("开关", "開關設置")
                    .Add("同步", "同步設置")
                End With

                With TV.Nodes("模块配置").Nodes("逐级投切设置").Nodes
                    .Add("逐级投切", "负载逐級投切設置")
                    .Add("负载1 1-6", "負載開關1-6")
                    .Add("负载1 7-12", "負載開關7-12")
                    .Add("负载2 1-6", "負載開關1-6")
                    .Add("负载2 7-12", "負載開關7-12")
                End With
                With TV.Nodes("模块配置").Nodes("扩展输入控制").Nodes
                    .Add("扩展输入控制1", "擴展輸入模塊1設置")
                    .Add("扩展输入控制2", "擴展輸入模塊2設置")
                    .Add("扩展输入控制3", "擴展輸入模塊3設置")
                    .Add("扩展输入控制4", "擴展輸入模塊4設置")
                    .Add("扩展输入控制5", "擴展輸入模塊5設置")
                    .Add("扩展输入控制6", "擴展輸入模塊6設置")
                End With
                With TV.Nodes("模块配置").Nodes("扩展输出控制").Nodes
                    .Add("扩展输出控制1", "擴展輸出模塊1設置")
                    .Add("扩展输出控制2", "擴展輸出模塊2設置")
                    .Add("扩展输出控制3", "擴展輸出模塊3設置")
                    .Add("扩展输出控制4", "擴展輸出模塊4設置")
                End With
                With TV.Nodes("模块配置").Nodes("输出口").Nodes
                    .Add("输出口设置", "輸出口設置")
                    .Add("自定义组合输出1-2", "自定義組合輸出1-2")
                    .Add("自定义组合输出3-4", "自定義組合輸出3-4")
                    .Add("自定义组合输出5-6", "自定義組合輸出5-6")
                End With

                TV.Nodes.Add("模块监控", "模塊監控")
                With TV.Nodes("模块监控").Nodes
                    .Add("实时监控", "實時監控")
                    .Add("负载合分闸控制", "負載合分閘控制")
                    .Add("电力监控1", "電力監控1")
                    .Add("电力监控2", "電力監控2")
                    .Add("扩展输入口1-3", "擴展輸入口1-3")
                    .Add("扩展输入口4-6", "擴展輸入口4-6")
                    .Add("扩展输出口", "擴展輸出口")
                    .Add("历史记录", "歷史記錄")
                    .Add("数据分析", "黑匣子記錄")
                End With

                TV.Nodes.Add("模块校准", "模塊校準")
                With TV.Nodes("模块校准").Nodes
                    .Add("日期/时间及累计数据", "日期/時間及累計數據")
                    .Add("通信设置", "通信設置")
                End With

            ' English text, used for every Language value not matched above.
            Case Else
                TV.Nodes.Add("模块配置", "Module")
                With TV.Nodes("模块配置").Nodes
                    .Add("交流设置", "AC Config")
                    .Add("开关设置", "Switch")
                    .Add("发电机设置", "Generator")
                    .Add("定时开停机设置", "Scheduled")
                    .Add("负载设置", "Load")
                    .Add("输入口", "Digital Inputs")
                    .Add("输出口", "Relay Outputs")
                    .Add("模块设置", "Module Settings")
                    .Add("逐级投切设置", "Load StepByStep Set")
                    .Add("扩展输入控制", "EXP Input Module")
                    .Add("扩展输出控制", "EXP Output Module")
                    .Add("PT断线通信检测设置", "PT WireBroken Set")
                End With

                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "Options")
                    .Add("延时", "Delay")
                    .Add("电压", "Voltage")
                    .Add("频率", "Frequency")
                End With

                With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                    .Add("开关", "Switch")
                    .Add("同步", "Sync")
                End With

                With TV.Nodes("模块配置").Nodes("逐级投切设置").Nodes
                    .Add("逐级投切", "Load StepByStep Set")
                    .Add("负载1 1-6", "LoadSW 1-6")
                    .Add("负载1 7-12", "LoadSW 7-12")
                    .Add("负载2 1-6", "LoadSW 1-6")
                    .Add("负载2 7-12", "LoadSW 7-12")
                End With
                With TV.Nodes("模块配置").Nodes("扩展输入控制").Nodes
                    .Add("扩展输入控制1", "EXP Input Module 1")
                    .Add("扩展输入控制2", "EXP Input Module 2")
                    .Add("扩展输入控制3", "EXP Input Module 3")
                    .Add("扩展输入控制4", "EXP Input Module 4")
                    .Add("扩展输入控制5", "EXP Input Module 5")
                    .Add("扩展输入控制6", "EXP Input Module 6")
                End With
                With TV.Nodes("模块配置").Nodes("扩展输出控制").Nodes
                    .Add("扩展输出控制1", "EXP Output Module 1")
                    .Add("扩展输出控制2", "EXP Output Module 2")
                    .Add("扩展输出控制3", "EXP Output Module 3")
                    .Add("扩展输出控制4", "EXP Output Module 4")
                End With
                With TV.Nodes("模块配置").Nodes("输出口").Nodes
                    .Add("输出口设置", "Relay Outputs")
                    .Add("自定义组合输出1-2", "Combined Output 1-2")
                    .Add("自定义组合输出3-4", "Combined Output 3-4")
                    .Add("自定义组合输出5-6", "Combined Output 5-6")
                End With

                TV.Nodes.Add("模块监控", "Module Monitoring")
                With TV.Nodes("模块监控").Nodes
                    .Add("实时监控", "Monitoring")
                    .Add("负载合分闸控制", "Load C/O Control")
                    .Add("电力监控1", "Electricity Display 1")
                    .Add("电力监控2", "Electricity Display 2")
                    .Add("扩展输入口1-3", "EXP Input Module 1-3")
                    .Add("扩展输入口4-6", "EXP Input Module 4-6")
                    .Add("扩展输出口", "EXP Output Module")
                    .Add("历史记录", "Historical Records")
                    .Add("数据分析", "Black Box Records")
                End With

                TV.Nodes.Add("模块校准", "Module Calibrate")
                With TV.Nodes("模块校准").Nodes
                    .Add("日期/时间及累计数据", "Date/Time and Accumulation")
                    .Add("通信设置", "Communication Set")
                End With

        End Select
        ' Expands everything and then selects the first root, so the full tree is visible with the
        ' module configuration entry active; in Windows Forms, setting SelectedNode raises the
        ' TreeView's selection events.
        TV.ExpandAll()
        TV.SelectedNode = TV.Nodes(0)
    End Sub

    ''' <summary>
    ''' Closes the previous page before creating the next, so fr holds at most one open page at a
    ''' time. Branch nodes without a page of their own open the same form as their first child; for
    ''' example, "交流设置" opens the same page as "选项". Any unmatched key falls back to Frm_Module.
    ''' </summary>
    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        If Not fr Is Nothing Then
            fr.Close()
            fr = Nothing
        End If
        ' The heading uses the node's display text, which follows Language, while the Select below
        ' uses the language-independent key.
        TopLable.Text = e.Node.Text
        Select Case e.Node.Name
            Case "模块配置", "模块设置"
                fr = New Frm_Module

            Case "交流设置", "选项"
                fr = New Frm_GenAC_Option
            Case "延时"
                fr = New Frm_Delay
            Case "电压"
                fr = New Frm_ACVolt
            Case "频率"
                fr = New Frm_GenAC_Frequency
            Case "开关设置", "开关"
                fr = New Frm_ATS
            Case "同步"
                fr = New Frm_Sync
            Case "输入口"
                fr = New Frm_Input
            Case "发电机设置"
                fr = New Frm_Gen
            Case "定时开停机设置"
                fr = New Frm_StartStop
            Case "负载设置"
                fr = New Frm_Load
            Case "输出口", "输出口设置"
                fr = New Frm_Output

            ' The three combined-output pages share Frm_Out_Relay_Com and differ only in the
            ' string Tag: "1-2", "3-4" or "5-6".
            Case "自定义组合输出1-2"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "1-2"
            Case "自定义组合输出3-4"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "3-4"
            Case "自定义组合输出5-6"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "5-6"

            Case "逐级投切设置", "逐级投切"
                fr = New Frm_SBSOption
                '增加通道逐级投切功能
            Case "负载1 1-6"
                fr = New Frm_Load_n
                fr.Tag = 0
            Case "负载1 7-12"
                fr = New Frm_Load_n
                fr.Tag = 1
            Case "负载2 1-6"
                fr = New Frm_Load_n
                fr.Tag = 2
            Case "负载2 7-12"
                fr = New Frm_Load_n
                fr.Tag = 3

            ' Tag is the module number minus one, so module 4 gets Tag 3. The branch node itself
            ' opens the same page as module 1, with Tag 0.
            Case "扩展输入控制1", "扩展输入控制"
                fr = New Frm_ExtendInput
                fr.Tag = 0
            Case "扩展输入控制2"
                fr = New Frm_ExtendInput
                fr.Tag = 1
            Case "扩展输入控制3"
                fr = New Frm_ExtendInput
                fr.Tag = 2
            Case "扩展输入控制4"
                fr = New Frm_ExtendInput
                fr.Tag = 3
            Case "扩展输入控制5"
                fr = New Frm_ExtendInput
                fr.Tag = 4
            Case "扩展输入控制6"
                fr = New Frm_ExtendInput
                fr.Tag = 5

            ' Same pattern for the four output modules, with Tag 0 to 3; the branch node shares
            ' module 1's Tag 0.
            Case "扩展输出控制", "扩展输出控制1"
                fr = New Frm_ExtendOutput
                fr.Tag = 0
            Case "扩展输出控制2"
                fr = New Frm_ExtendOutput
                fr.Tag = 1
            Case "扩展输出控制3"
                fr = New Frm_ExtendOutput
                fr.Tag = 2
            Case "扩展输出控制4"
                fr = New Frm_ExtendOutput
                fr.Tag = 3
            Case "PT断线通信检测设置"
                fr = New Frm_PTWireBroken

            Case "模块监控", "实时监控"
                fr = New frmWatch820

            Case "负载合分闸控制"
                fr = New Frm_LoadCtr
            Case "电力监控1"
                fr = New Frm_Power_820SI
            Case "电力监控2"
                fr = New Frm_Power_820SI_2
            Case "扩展输入口1-3"
                fr = New Frm_WatchExtendInput1_3
            Case "扩展输入口4-6"
                fr = New Frm_WatchExtendInput4_6
            Case "扩展输出口"
                fr = New Frm_WatchExtendOutput
            Case "历史记录"
                fr = New Frm_Event
            Case "数据分析"
                fr = New Frm_DataAnalysis

            Case "模块校准", "日期/时间及累计数据"
                fr = New Frm_DateTime
            Case "通信设置"
                fr = New Frm_Communication
            Case "数据校准"
                fr = New Frm_Adjust
            Case Else
                fr = New Frm_Module
        End Select

        If fr Is Nothing Then Exit Sub
        ' Each page opens as a maximized MDI child of Frm_MDI without a control box and is titled
        ' with the node text. The sizing and scrolling options are set before Show, so the first
        ' layout already uses them.
        fr.Text = e.Node.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()
    End Sub

    ''' <summary>
    ''' Returns False without writing anything when the name is shorter than five characters or does
    ''' not end in ".hgm" in any letter case. Mid(FileName, Len - 3, 4) takes the last four
    ''' characters: "a.HGM" has length 5, so Mid starts at 2 and gives ".HGM", which lowercases to
    ''' ".hgm". The method returns True only after the writer has been flushed; an exception from
    ''' XmlWriter propagates to the caller instead of producing False.
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        Dim pos As Integer = 0
        Dim Result As Boolean = False

        If Len(FileName) < 5 Then Exit Function
        If LCase(Mid(FileName, Len(FileName) - 3, 4)) <> ".hgm" Then Exit Function

        ' ReadValueFlag is cleared and fr's Enabled is switched off and on, so the open form sees
        ' an Enabled change with the flag False before anything is written. fr must not be Nothing
        ' here. LoadFile does the same after reading, with the flag True.
        ReadValueFlag = False
        fr.Enabled = False
        fr.Enabled = True

        ' XmlDocument drops insignificant whitespace by default, so the indentation adds no extra
        ' child nodes for LoadBigConfig to step over when the file is read back.
        Dim settings As XmlWriterSettings = New XmlWriterSettings()
        settings.Indent = True

        Using writer As XmlWriter = XmlWriter.Create(FileName, settings)
            ' Controller holds Info and Config. Config holds one element per BigConfig block,
            ' followed by Strs and PicData, and stays open until the second-to-last
            ' WriteEndElement.
            writer.WriteStartElement("Controller")

            ' Of the three Info values, LoadFile reads back only IFWriteContrPassword.
            writer.WriteStartElement("Info")
            writer.WriteElementString("Version", Application.ProductVersion)
            writer.WriteElementString("ConName", ContrConfigName)
            ' IIf returns an Object, so the flag is written as the text "1" or "0"; LoadFile
            ' treats only "1" as True.
            writer.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword, 1, 0))
            writer.WriteEndElement()

            ' Each block becomes an element named by BigConfig.Name, with one child per ConfigList
            ' entry carrying IndataValue in a Value attribute. The child names are N plus a
            ' four-digit running position, so the first is N0001 and the twelfth is N0012; pos
            ' restarts at 0 for every block. LoadFile finds each block by name, so block order
            ' does not matter, but it reads the children by position, so the ConfigList order must
            ' match between saving and loading.
            writer.WriteStartElement("Config")
            writer.WriteStartElement(BigConfig_2000.Name)
            pos = 0
            For Each bc As Config In BigConfig_2000.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_2200.Name)
            pos = 0
            For Each bc As Config In BigConfig_2200.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_2400.Name)
            pos = 0
            For Each bc As Config In BigConfig_2400.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_2600.Name)
            pos = 0
            For Each bc As Config In BigConfig_2600.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_2800.Name)
            pos = 0
            For Each bc As Config In BigConfig_2800.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_3000.Name)
            pos = 0
            For Each bc As Config In BigConfig_3000.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_3200.Name)
            pos = 0
            For Each bc As Config In BigConfig_3200.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_3400.Name)
            pos = 0
            For Each bc As Config In BigConfig_3400.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_4000.Name)
            pos = 0
            For Each bc As Config In BigConfig_4000.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_4021.Name)
            pos = 0
            For Each bc As Config In BigConfig_4021.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()


            writer.WriteStartElement(BigConfig_4500.Name)
            pos = 0
            For Each bc As Config In BigConfig_4500.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_4800.Name)
            pos = 0
            For Each bc As Config In BigConfig_4800.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_5000.Name)
            pos = 0
            For Each bc As Config In BigConfig_5000.ConfigList
                pos += 1
                writer.WriteStartElement("N" & Format(pos, "0000"))
                writer.WriteAttributeString("Value", CStr(bc.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            ' Strs holds the two controller descriptions and twelve descriptions for each of the
            ' two loads, each as a Value attribute on a fixed element name that LoadFile looks up
            ' individually.
            writer.WriteStartElement("Strs")
            writer.WriteStartElement("Description1")
            writer.WriteAttributeString("Value", Config_string.控制器描述1)
            writer.WriteEndElement()
            writer.WriteStartElement("Description2")
            writer.WriteAttributeString("Value", Config_string.控制器描述2)
            writer.WriteEndElement()

            ' FuZai1_n pairs with 负载1描述n and FuZai2_n with 负载2描述n, for n from 1 to 12. LoadFile
            ' uses the same element names, so a name changed on one side breaks the pairing.
            writer.WriteStartElement("FuZai1_1")
            writer.WriteAttributeString("Value", Config_string.负载1描述1)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai1_2")
            writer.WriteAttributeString("Value", Config_string.负载1描述2)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai1_3")
            writer.WriteAttributeString("Value", Config_string.负载1描述3)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai1_4")
            writer.WriteAttributeString("Value", Config_string.负载1描述4)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai1_5")
            writer.WriteAttributeString("Value", Config_string.负载1描述5)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai1_6")
            writer.WriteAttributeString("Value", Config_string.负载1描述6)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai1_7")
            writer.WriteAttributeString("Value", Config_string.负载1描述7)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai1_8")
            writer.WriteAttributeString("Value", Config_string.负载1描述8)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai1_9")
            writer.WriteAttributeString("Value", Config_string.负载1描述9)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai1_10")
            writer.WriteAttributeString("Value", Config_string.负载1描述10)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai1_11")
            writer.WriteAttributeString("Value", Config_string.负载1描述11)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai1_12")
            writer.WriteAttributeString("Value", Config_string.负载1描述12)
            writer.WriteEndElement()

            writer.WriteStartElement("FuZai2_1")
            writer.WriteAttributeString("Value", Config_string.负载2描述1)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai2_2")
            writer.WriteAttributeString("Value", Config_string.负载2描述2)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai2_3")
            writer.WriteAttributeString("Value", Config_string.负载2描述3)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai2_4")
            writer.WriteAttributeString("Value", Config_string.负载2描述4)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai2_5")
            writer.WriteAttributeString("Value", Config_string.负载2描述5)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai2_6")
            writer.WriteAttributeString("Value", Config_string.负载2描述6)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai2_7")
            writer.WriteAttributeString("Value", Config_string.负载2描述7)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai2_8")
            writer.WriteAttributeString("Value", Config_string.负载2描述8)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai2_9")
            writer.WriteAttributeString("Value", Config_string.负载2描述9)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai2_10")
            writer.WriteAttributeString("Value", Config_string.负载2描述10)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai2_11")
            writer.WriteAttributeString("Value", Config_string.负载2描述11)
            writer.WriteEndElement()
            writer.WriteStartElement("FuZai2_12")
            writer.WriteAttributeString("Value", Config_string.负载2描述12)
            writer.WriteEndElement()
            writer.WriteEndElement()

            ' Each ListPicDataStr entry becomes exactly six hex digits: it goes through text and
            ' Val, is converted with Hex, left-padded with zeros and cut to its last six
            ' characters. For example, 255 gives "FF", then "000000FF", then "0000FF"; a value
            ' above &HFFFFFF would lose its leading digits. All groups are joined into one string
            ' and stored in the Value of a single N001 child, which LoadFile splits back every six
            ' characters.
            Dim DataStr As String
            writer.WriteStartElement("PicData")
            Dim sb As New StringBuilder
            For Each i As UInteger In PicDefine.ListPicDataStr
                DataStr = i
                DataStr = Hex(Val(DataStr))
                DataStr = "000000" & DataStr
                DataStr = Right(DataStr, 6)
                sb.Append(DataStr)
            Next

            writer.WriteStartElement("N001")
            writer.WriteAttributeString("Value", sb.ToString)
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteEndElement()

            writer.WriteEndElement()

            ' Result is set only after every element has been written, so an exception anywhere
            ' above skips it and leaves the Using block.
            writer.Flush()
            Result = True
        End Using
        Return Result
    End Function

    ''' <summary>
    ''' Loads an .hgm file in the layout SaveFile writes; the extension is not checked here. Any
    ''' exception in the outer Try, such as a parse error, a bad block value or a short picture
    ''' string, makes it return False. Values assigned before the failure stay assigned, so a failed
    ''' load can leave a mix of old and new settings.
    ''' </summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean

        Dim xmlDoc As XmlDocument = New XmlDocument
        ' With no resolver, external DTDs and entities referenced by the file are not fetched
        ' during Load.
        xmlDoc.XmlResolver = Nothing
        Try
            xmlDoc.Load(FileName)

            ' "//" searches the whole document, so the element is found wherever it sits; when it
            ' is absent, the flag keeps its current value. Val("1") is 1 and sets True, while any
            ' other text, such as "0" or "", sets False.
            Dim node As XmlNode = xmlDoc.SelectSingleNode("//IFWriteContrPassword")
            If node IsNot Nothing Then IFWriteContrPassword = (Val(node.InnerText) = 1)

            ' Each block is located by its own name; a block missing from the file leaves that
            ' BigConfig unchanged.
            LoadBigConfig(BigConfig_2000, xmlDoc)
            LoadBigConfig(BigConfig_2200, xmlDoc)
            LoadBigConfig(BigConfig_2400, xmlDoc)
            LoadBigConfig(BigConfig_2600, xmlDoc)
            LoadBigConfig(BigConfig_2800, xmlDoc)
            LoadBigConfig(BigConfig_3000, xmlDoc)
            LoadBigConfig(BigConfig_3200, xmlDoc)
            LoadBigConfig(BigConfig_3400, xmlDoc)
            LoadBigConfig(BigConfig_4000, xmlDoc)
            LoadBigConfig(BigConfig_4021, xmlDoc)
            LoadBigConfig(BigConfig_4500, xmlDoc)
            LoadBigConfig(BigConfig_4800, xmlDoc)
            LoadBigConfig(BigConfig_5000, xmlDoc)

            Config_string.控制器描述1 = ""
            Config_string.控制器描述2 = ""
            Try
                ' A missing element or attribute throws here. The catch then abandons the rest of
                ' this list, so the descriptions already read are kept, the controller descriptions
                ' not read stay empty and the load descriptions keep their previous values.
                Config_string.控制器描述1 = xmlDoc.SelectSingleNode("//Description1").Attributes("Value").Value
                Config_string.控制器描述2 = xmlDoc.SelectSingleNode("//Description2").Attributes("Value").Value
                Config_string.负载1描述1 = xmlDoc.SelectSingleNode("//FuZai1_1").Attributes("Value").Value
                Config_string.负载1描述2 = xmlDoc.SelectSingleNode("//FuZai1_2").Attributes("Value").Value
                Config_string.负载1描述3 = xmlDoc.SelectSingleNode("//FuZai1_3").Attributes("Value").Value
                Config_string.负载1描述4 = xmlDoc.SelectSingleNode("//FuZai1_4").Attributes("Value").Value
                Config_string.负载1描述5 = xmlDoc.SelectSingleNode("//FuZai1_5").Attributes("Value").Value
                Config_string.负载1描述6 = xmlDoc.SelectSingleNode("//FuZai1_6").Attributes("Value").Value
                Config_string.负载1描述7 = xmlDoc.SelectSingleNode("//FuZai1_7").Attributes("Value").Value
                Config_string.负载1描述8 = xmlDoc.SelectSingleNode("//FuZai1_8").Attributes("Value").Value
                Config_string.负载1描述9 = xmlDoc.SelectSingleNode("//FuZai1_9").Attributes("Value").Value
                Config_string.负载1描述10 = xmlDoc.SelectSingleNode("//FuZai1_10").Attributes("Value").Value
                Config_string.负载1描述11 = xmlDoc.SelectSingleNode("//FuZai1_11").Attributes("Value").Value
                Config_string.负载1描述12 = xmlDoc.SelectSingleNode("//FuZai1_12").Attributes("Value").Value
                Config_string.负载2描述1 = xmlDoc.SelectSingleNode("//FuZai2_1").Attributes("Value").Value
                Config_string.负载2描述2 = xmlDoc.SelectSingleNode("//FuZai2_2").Attributes("Value").Value
                Config_string.负载2描述3 = xmlDoc.SelectSingleNode("//FuZai2_3").Attributes("Value").Value
                Config_string.负载2描述4 = xmlDoc.SelectSingleNode("//FuZai2_4").Attributes("Value").Value
                Config_string.负载2描述5 = xmlDoc.SelectSingleNode("//FuZai2_5").Attributes("Value").Value
                Config_string.负载2描述6 = xmlDoc.SelectSingleNode("//FuZai2_6").Attributes("Value").Value
                Config_string.负载2描述7 = xmlDoc.SelectSingleNode("//FuZai2_7").Attributes("Value").Value
                Config_string.负载2描述8 = xmlDoc.SelectSingleNode("//FuZai2_8").Attributes("Value").Value
                Config_string.负载2描述9 = xmlDoc.SelectSingleNode("//FuZai2_9").Attributes("Value").Value
                Config_string.负载2描述10 = xmlDoc.SelectSingleNode("//FuZai2_10").Attributes("Value").Value
                Config_string.负载2描述11 = xmlDoc.SelectSingleNode("//FuZai2_11").Attributes("Value").Value
                Config_string.负载2描述12 = xmlDoc.SelectSingleNode("//FuZai2_12").Attributes("Value").Value
            Catch ex As Exception
            End Try

            ' Cleared before parsing. When PicData is absent or too short, the list stays empty
            ' and isLoadPicture is False, while userPagePic keeps its previous image.
            PicDefine.ListPicDataStr.Clear()

            node = xmlDoc.SelectSingleNode("//PicData")

            Dim s As String = ""
            If node IsNot Nothing Then
                ' Only the first child's Value is read, matching the single N001 element that
                ' SaveFile writes; a PicData element without children makes this line throw and
                ' the whole load return False.
                s = node.ChildNodes(0).Attributes("Value").Value
            End If
            isLoadPicture = False
            ' A string of 5000 characters or fewer counts as no picture. A full picture needs 3840
            ' groups of six characters, that is 23040 characters (240 columns times 16 bands). A
            ' string longer than 5000 but shorter than that makes Substring throw, and the outer
            ' Catch returns False.
            If (s.Length > 5000) Then
                Dim j As Double = 0
                While j <= 3839

                    ' Each group is parsed as hexadecimal through the "&H" prefix, so "0000FF"
                    ' becomes 255. j is a Double; j * 6 is converted to Integer for Substring.
                    PicDefine.ListPicDataStr.Add(CUInt("&H" & s.Substring(j * 6, 6)))
                    j += 1
                End While
                ' 240 by 128 pixels: 16 horizontal bands of 8 pixel rows each.
                Dim PicTemp1 As New Bitmap(240, 128)
                Dim pos As Integer = 0
                Dim iY As Double

                ' Row-major unpacking: the entry at pos = iY * 240 + ix goes to PicData(iY, ix),
                ' so band 1, column 0 takes entry 240.
                For iY = 0 To 15
                    For ix As Integer = 0 To 239
                        PicDefine.PicData(iY, ix) = PicDefine.ListPicDataStr(pos)
                        pos += 1
                    Next
                Next
                Try
                    For iY = 0 To 15
                        For ix As Integer = 0 To 239
                            ' Each value is a vertical strip of eight pixels in column ix. Bit n,
                            ' counting from the least significant bit, paints row iY * 8 + n black
                            ' when set and white when clear. For example, &H05 at iY = 2, ix = 10
                            ' blackens rows 16 and 18 of column 10 and whitens rows 17 and 19 to
                            ' 23.
                            Dim B As Byte = PicDefine.PicData(iY, ix)
                            For n As Integer = 0 To 7
                                If BitDataN(B, n) Then
                                    PicTemp1.SetPixel(ix, iY * 8 + n, Color.Black)
                                Else
                                    PicTemp1.SetPixel(ix, iY * 8 + n, Color.White)
                                End If
                            Next
                        Next
                    Next
                    ' The new bitmap is stored in both userPagePic and PicDefine.userPagePic
                    ' before the old images are disposed. isLoadPicture is set before disposal, so
                    ' a failure there does not let the Catch dispose the bitmap now in use. The
                    ' second old image is disposed only when it is a different object from the
                    ' first, so a shared image is not disposed twice.
                    Dim oldPic As Image = userPagePic, oldDefPic As Image = PicDefine.userPagePic
                    userPagePic = PicTemp1
                    PicDefine.userPagePic = PicTemp1
                    isLoadPicture = True
                    If oldPic IsNot Nothing Then oldPic.Dispose()
                    If oldDefPic IsNot Nothing AndAlso oldDefPic IsNot oldPic Then oldDefPic.Dispose()
                Catch ex As Exception
                    ' If drawing fails, the partly drawn bitmap is discarded, both picture
                    ' references keep their old images, and the load carries on and can still
                    ' return True.
                    If Not isLoadPicture Then PicTemp1.Dispose()
                End Try
            End If
            ' Runs only after every earlier step succeeded. It sets ReadValueFlag back to True and
            ' toggles fr's Enabled, as SaveFile does, so the open form sees the change after the
            ' new values are in place.
            ReadValueFlag = True
            fr.Enabled = False
            fr.Enabled = True
            Return True
        Catch ex As Exception
            Return False
        Finally
            xmlDoc = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns whether bit d1 of D is set, with d1 masked to 0 to 15 so it stays within the 16 bits
    ''' of a UInt16. For D = 5 and d1 = 2, 5 &gt;&gt; 2 is 1 and 1 And 1 is 1, so the result is
    ''' True. For d1 = 17 the mask gives 1, 5 &gt;&gt; 1 is 2 and 2 And 1 is 0, so the result is
    ''' False. Byte arguments widen to UInt16.
    ''' </summary>
    Public Function BitDataN(ByVal D As UInt16, ByVal d1 As UInt16) As Boolean
        Return IIf((D >> (d1 And 15) And 1) = 1, True, False)
    End Function
    ''' <summary>
    ''' Copies each child's Value attribute into ConfigList in document order, starting at index 0;
    ''' child names are not checked. Fewer children leave the later entries untouched. Val turns
    ''' unparsable text into 0 and keeps fractions, so "12.5" becomes 12.5, which CUShort rounds to
    ''' 12 by round-half-to-even. CUShort throws for values outside 0 to 65535, as does a child
    ''' without a Value attribute, and LoadFile then returns False with the earlier entries already
    ''' set.
    ''' </summary>
    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, ByVal xmlDoc As XmlDocument)
        Dim i As Integer = 0
        Dim node As XmlNode = xmlDoc.SelectSingleNode("//" & BigCon.Name)
        If node Is Nothing Then
            Exit Sub
        End If
        For Each nd As XmlNode In node.ChildNodes
            BigCon.ConfigList(i).IndataValue = CUShort(Val(nd.Attributes("Value").Value))
            i += 1
        Next
    End Sub
    ''' <summary>
    ''' Runs the base class cycle first and then Main_BigCycle, on every call.
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        MyBase.Main_Cycle()
        Call Main_BigCycle()
    End Sub

    Public Overrides Function ConvertConfigFile(ByVal Filename As String, ByVal tempStr As String) As Boolean

    End Function

End Class
