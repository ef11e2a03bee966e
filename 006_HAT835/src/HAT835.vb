' Represents one controller model with three jobs: a localized navigation tree, a form for each
' tree node, and saving and loading the controller's settings as an XML ".hgm" file. LoadTree
' builds nodes whose keys are always the simplified-Chinese names, whatever the display language.
' TreeViewEvents switches on those keys to open a maximized MDI child form. SaveFile and LoadFile
' move fifteen inherited configuration groups, two description strings, the PLC tables and a
' packed 240x128 monochrome picture between memory and the file. Both toggle Enabled on the form
' held in fr, so they are meant to run after a tree selection has opened one.
Imports NorleNix
Imports System.IO
Imports System.Windows.Forms
Imports System.Text
Imports System.Xml

''' <summary>
''' The configuration groups, PLC arrays, ContrConfigName, Language and the form variables used
''' below are all inherited, so every method here shares that state with the base class.
''' </summary>
Public Class HAT835
    Inherits Common
    ''' <summary>
    ''' When ifSetContrName is False, ContrConfigName keeps whatever value it already had and _Name
    ''' is ignored.
    ''' </summary>
    Public Sub New(_Name As String, Optional ifSetContrName As Boolean = True)
        If ifSetContrName = True Then
            ContrConfigName = _Name
        End If

        ' The initialisers run in this fixed order before any tree, form or file method touches
        ' the shared configuration and PLC state.
        Call SetInitvalue()
        Call InitPLC()
        Call Initial_CurvePoint()
        ComCmd.ReadUcode = True
        ' Both descriptions start blank, so a file saved before any load or edit writes empty
        ' Value attributes for them.
        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""
    End Sub


    ''' <summary>
    ''' Each language branch adds the same node keys in the same structure; only the display text
    ''' differs, so TreeViewEvents works unchanged in every language.
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        InitPLCAlarmStr()
        ' Clearing first lets the tree be rebuilt, for example after a language change, without
        ' adding a second node with the same key.
        TV.Nodes.Clear()
        ' A new page needs its key added in all four branches and a matching Case in
        ' TreeViewEvents, otherwise selecting it does nothing.
        Select Case Language
            Case _Language.简体中文
                With TV
                    .Nodes.Add("模块配置", "模块配置")
                    With .Nodes("模块配置").Nodes
                        .Add("交流设置", "交流设置")
                        .Add("开关设置", "开关设置")
                        .Add("发电机设置", "发电机设置")
                        .Add("定时开停机设置", "定时开停机设置")
                        .Add("输入口", "可编程输入设置")
                        .Add("输出口", "可编程输出设置")
                        .Add("模块设置", "模块设置")
                        .Add("扩展输入控制", "扩展输入模块设置")
                        .Add("扩展输出控制", "扩展输出模块设置")
                        .Add("自定义用户协议", "自定义用户协议")
                        .Add("PLC", "PLC")
                    End With

                    ' Child collections are looked up by key, so the parent node must already have
                    ' been added above, or the lookup returns Nothing.
                    With .Nodes("模块配置").Nodes("扩展输入控制").Nodes
                        .Add("扩展输入控制1", "扩展输入模块1设置")
                        .Add("扩展输入控制2", "扩展输入模块2设置")
                        .Add("扩展输入控制3", "扩展输入模块3设置")
                    End With

                    With .Nodes("模块配置").Nodes("扩展输出控制").Nodes
                        .Add("扩展输出控制1", "扩展输出模块1设置")
                        .Add("扩展输出控制2", "扩展输出模块2设置")
                        .Add("扩展输出控制3", "扩展输出模块3设置")
                    End With
                    ' This branch and the next add leaf nodes under 交流设置 and 开关设置, whose keys
                    ' TreeViewEvents maps to individual setting forms.
                    With .Nodes("模块配置").Nodes("交流设置").Nodes
                        .Add("选项", "选项")
                        .Add("延时", "延时")
                        .Add("电压", "电压")
                        .Add("频率", "频率")
                    End With

                    With .Nodes("模块配置").Nodes("开关设置").Nodes
                        .Add("开关", "开关设置")
                    End With

                    ' Each combined-output key later becomes a Tag string ("1-2", "3-4" or "5-6")
                    ' that tells the shared form which output pair to edit.
                    With .Nodes("模块配置").Nodes("输出口").Nodes
                        .Add("输出口设置", "输出口设置")
                        .Add("自定义组合输出1-2", "自定义组合输出1-2")
                        .Add("自定义组合输出3-4", "自定义组合输出3-4")
                        .Add("自定义组合输出5-6", "自定义组合输出5-6")

                    End With

                    ' The monitoring and calibration roots are added at top level, beside 模块配置,
                    ' and their own keys also open a form.
                    .Nodes.Add("模块监控", "模块监控")
                    With .Nodes("模块监控").Nodes
                        .Add("实时监控", "实时监控")
                        .Add("电力监控1", "电力监控1")
                        .Add("电力监控2", "电力监控2")
                        .Add("扩展输入口", "扩展输入口")
                        .Add("扩展输出口", "扩展输出口")
                        .Add("历史记录", "历史记录")
                        .Add("数据分析", "黑匣子记录")

                    End With

                    .Nodes.Add("模块校准", "模块校准")
                    With .Nodes("模块校准").Nodes
                        .Add("日期/时间及累计数据", "日期/时间及累计数据")
                        .Add("通讯设置", "通讯设置")
                    End With


                End With
            Case _Language.繁体中文
                With TV

                    .Nodes.Add("模块配置", "模塊配置")
                    With .Nodes("模块配置").Nodes
                        .Add("交流设置", "交流設置")
                        .Add("开关设置", "開關設置")
                        .Add("发电机设置", "發電機設置")
                        .Add("定时开停机设置", "定時開停機設置")
                        .Add("输入口", "輸入口")
                        .Add("输出口", "輸出口")
                        .Add("模块设置", "模塊設置")
                        .Add("扩展输入控制", "擴展輸入控制")
                        .Add("扩展输出控制", "擴展輸出控制")
                        .Add("自定义用户协议", "用戶自定義協議")
                        .Add("PLC", "PLC")
                    End With

                    With .Nodes("模块配置").Nodes("扩展输入控制").Nodes
                        .Add("扩展输入控制1", "擴展輸入模塊1設置")
                        .Add("扩展输入控制2", "擴展輸入模塊2設置")
                        .Add("扩展输入控制3", "擴展輸入模塊3設置")
                    End With

                    With .Nodes("模块配置").Nodes("扩展输出控制").Nodes
                        .Add("扩展输出控制1", "擴展輸出模塊1設置")
                        .Add("扩展输出控制2", "擴展輸出模塊2設置")
                        .Add("扩展输出控制3", "擴展輸出模塊3設置")
                    End With
                    With .Nodes("模块配置").Nodes("交流设置").Nodes
                        .Add("选项", "選項")
                        .Add("延时", "延時")
                        .Add("电压", "電壓")
                        .Add("频率", "頻率")
                    End With

                        With .Nodes("模块配置").Nodes("开关设置").Nodes
                            .Add("开关", "開關設置")
                        End With

                    With .Nodes("模块配置").Nodes("输出口").Nodes
                        .Add("输出口设置", "輸出口設置")
                        .Add("自定义组合输出1-2", "自定義組合輸出1-2")
                        .Add("自定义组合输出3-4", "自定義組合輸出3-4")
                        .Add("自定义组合输出5-6", "自定義組合輸出5-6")

                    End With

                    .Nodes.Add("模块监控", "模塊監控")
                    With .Nodes("模块监控").Nodes
                        .Add("实时监控", "實時監控")
                        .Add("电力监控1", "電力監控1")
                        .Add("电力监控2", "電力監控2")
                        .Add("扩展输入口", "擴展輸入口")
                        .Add("扩展输出口", "擴展輸出口")
                        .Add("历史记录", "歷史記錄")
                        .Add("数据分析", "黑匣子記錄")

                    End With

                    .Nodes.Add("模块校准", "模塊校準")
                    With .Nodes("模块校准").Nodes
                        .Add("日期/时间及累计数据", "日期/時間及累計數據")
                        .Add("通讯设置", "通訊設置")
                    End With


                End With
            Case _Language.英文
                With TV

                    .Nodes.Add("模块配置", "Module")
                    With .Nodes("模块配置").Nodes
                        .Add("交流设置", "AC Config")
                        .Add("开关设置", "Switch")
                        .Add("发电机设置", "Generator")
                        .Add("定时开停机设置", "Scheduled")
                        .Add("输入口", "Digital Inputs")
                        .Add("输出口", "Relay Outputs")
                        .Add("模块设置", "Module Settings")
                        .Add("扩展输入控制", "EXP Input Module")
                        .Add("扩展输出控制", "EXP Output Module")
                        .Add("自定义用户协议", "Custom Protocol")
                        .Add("PLC", "PLC")
                    End With

                    With .Nodes("模块配置").Nodes("扩展输入控制").Nodes
                        .Add("扩展输入控制1", "EXP Input Module 1")
                        .Add("扩展输入控制2", "EXP Input Module 2")
                        .Add("扩展输入控制3", "EXP Input Module 3")
                    End With

                    With .Nodes("模块配置").Nodes("扩展输出控制").Nodes
                        .Add("扩展输出控制1", "EXP Output Module 1")
                        .Add("扩展输出控制2", "EXP Output Module 2")
                        .Add("扩展输出控制3", "EXP Output Module 3")
                    End With

                    With .Nodes("模块配置").Nodes("交流设置").Nodes
                        .Add("选项", "Options")
                        .Add("延时", "Delay")
                        .Add("电压", "Voltage")
                        .Add("频率", "Frequency")
                    End With

                        With .Nodes("模块配置").Nodes("开关设置").Nodes
                            .Add("开关", "Switch")
                        End With

                    With .Nodes("模块配置").Nodes("输出口").Nodes
                        .Add("输出口设置", "Relay Outputs")
                        .Add("自定义组合输出1-2", "Combined Output 1-2")
                        .Add("自定义组合输出3-4", "Combined Output 3-4")
                        .Add("自定义组合输出5-6", "Combined Output 5-6")

                    End With

                    .Nodes.Add("模块监控", "Module Monitoring")
                    With .Nodes("模块监控").Nodes
                        .Add("实时监控", "Monitoring")
                        .Add("电力监控1", "Electricity Display 1")
                        .Add("电力监控2", "Electricity Display 2")
                        .Add("扩展输入口", "EXP Input Module")
                        .Add("扩展输出口", "EXP Output Module")
                        .Add("历史记录", "Historical Records")
                        .Add("数据分析", "Black Box Records")
                    End With

                    .Nodes.Add("模块校准", "Module Calibrate")
                    With .Nodes("模块校准").Nodes
                        .Add("日期/时间及累计数据", "Date/Time and Accumulation")
                        .Add("通讯设置", "Communication Set")
                    End With

                End With
            ' Any language other than the three named ones gets the same English text as the 英文
            ' branch.
            Case Else
                With TV

                    .Nodes.Add("模块配置", "Module")
                    With .Nodes("模块配置").Nodes
                        .Add("交流设置", "AC Config")
                        .Add("开关设置", "Switch")
                        .Add("发电机设置", "Generator")
                        .Add("定时开停机设置", "Scheduled")
                        .Add("输入口", "Digital Inputs")
                        .Add("输出口", "Relay Outputs")
                        .Add("模块设置", "Module Settings")
                        .Add("扩展输入控制", "EXP Input Module")
                        .Add("扩展输出控制", "EXP Output Module")
                        .Add("自定义用户协议", "Custom Protocol")
                        .Add("PLC", "PLC")
                    End With

                    With .Nodes("模块配置").Nodes("扩展输入控制").Nodes
                        .Add("扩展输入控制1", "EXP Input Module 1")
                        .Add("扩展输入控制2", "EXP Input Module 2")
                        .Add("扩展输入控制3", "EXP Input Module 3")
                    End With

                    With .Nodes("模块配置").Nodes("扩展输出控制").Nodes
                        .Add("扩展输出控制1", "EXP Output Module 1")
                        .Add("扩展输出控制2", "EXP Output Module 2")
                        .Add("扩展输出控制3", "EXP Output Module 3")
                    End With

                    With .Nodes("模块配置").Nodes("交流设置").Nodes
                        .Add("选项", "Options")
                        .Add("延时", "Delay")
                        .Add("电压", "Voltage")
                        .Add("频率", "Frequency")
                    End With

                        With .Nodes("模块配置").Nodes("开关设置").Nodes
                            .Add("开关", "Switch")
                        End With

                    With .Nodes("模块配置").Nodes("输出口").Nodes
                        .Add("输出口设置", "Relay Outputs")
                        .Add("自定义组合输出1-2", "Combined Output 1-2")
                        .Add("自定义组合输出3-4", "Combined Output 3-4")
                        .Add("自定义组合输出5-6", "Combined Output 5-6")

                    End With

                    .Nodes.Add("模块监控", "Module Monitoring")
                    With .Nodes("模块监控").Nodes
                        .Add("实时监控", "Monitoring")
                        .Add("电力监控1", "Electricity Display 1")
                        .Add("电力监控2", "Electricity Display 2")
                        .Add("扩展输入口", "EXP Input Module")
                        .Add("扩展输出口", "EXP Output Module")
                        .Add("历史记录", "Historical Records")
                        .Add("数据分析", "Black Box Records")
                    End With

                    .Nodes.Add("模块校准", "Module Calibrate")
                    With .Nodes("模块校准").Nodes
                        .Add("日期/时间及累计数据", "Date/Time and Accumulation")
                        .Add("通讯设置", "Communication Set")
                    End With

                End With


        End Select
        ' The whole tree is shown expanded, and the first root (模块配置) is made the selected node.
        TV.ExpandAll()
        TV.SelectedNode = TV.Nodes(0)

    End Sub

    ''' <summary>
    ''' Selecting a node closes the previous form, picks a new one from the node key and shows it as
    ''' a maximized, borderless MDI child.
    ''' </summary>
    Public Overrides Sub TreeViewEvents(e As System.Windows.Forms.TreeViewEventArgs)
        ' The old window is closed and the variable cleared before choosing a new one, so a key
        ' with no form leaves nothing open.
        If fr IsNot Nothing Then
            fr.Close()
            fr = Nothing
        End If
        ' The caption is updated before the Select, so it changes even for keys that later exit
        ' without opening a form.
        TopLable.Text = e.Node.Text
        ' The switch uses Name (the key), not Text, which is why keys are the same in every
        ' language branch of LoadTree.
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

            Case "输入口"
                fr = New Frm_Input
            Case "发电机设置"
                fr = New Frm_Gen
            Case "定时开停机设置"
                fr = New Frm_StartStop
            Case "负载设置"

            Case "输出口", "输出口设置"
                fr = New Frm_Output
            Case "自定义组合输出1-2"
                ' The Tag carries the output pair as text; all three pairs share one form class.
                fr = New Frm_Out_Relay_Com : fr.Tag = "1-2"
            Case "自定义组合输出3-4"
                fr = New Frm_Out_Relay_Com : fr.Tag = "3-4"
            Case "自定义组合输出5-6"
                fr = New Frm_Out_Relay_Com : fr.Tag = "5-6"
            Case "扩展输入控制", "扩展输入控制1"
                ' Here the Tag is a zero-based module index: the 扩展输入控制 parent and its first child
                ' both give 0, the second 1, the third 2.
                fr = New Frm_ExtendInput : fr.Tag = 0
            Case "扩展输入控制2"
                fr = New Frm_ExtendInput : fr.Tag = 1
            Case "扩展输入控制3"
                fr = New Frm_ExtendInput : fr.Tag = 2
            Case "扩展输出控制", "扩展输出控制1"
                ' The output-module forms follow the same zero-based indexing through Tag.
                fr = New Frm_ExtendOutput : fr.Tag = 0
            Case "扩展输出控制2"
                fr = New Frm_ExtendOutput : fr.Tag = 1
            Case "扩展输出控制3"
                fr = New Frm_ExtendOutput : fr.Tag = 2
            Case "自定义用户协议"
                fr = New Frm_DefXY

            Case "传感器设置"

            Case "模块监控", "实时监控"
                fr = New frmWatch_835
            Case "电力监控1"
                fr = New Frm_Power_835
            Case "电力监控2"
                fr = New Frm_Power_835_2

            Case "扩展输入口"
                fr = New Frm_WatchExtendInput_835
            Case "扩展输出口"
                fr = New Frm_WatchExtendOutput_835
            Case "历史记录"
                fr = New Frm_Event_835()

            Case "数据分析"
                fr = New Frm_DataAnalysis()
            Case "模块校准", "日期/时间及累计数据"
                fr = New Frm_DateTime
            Case "通讯设置"
                fr = New Frm_Communication

            Case "数据校准"
                fr = New frm_Adjust

            Case "PLC"
                ' Unlike the other cases, this uses the VB default instance of Frm_PLC rather than
                ' creating a new one.
                fr = Frm_PLC

            ' Unknown keys leave the earlier form closed and open nothing.
            Case Else
                Exit Sub
        End Select
        ' Cases with no statement, such as 同步 or 负载设置, reach here with nothing assigned, because
        ' the variable was cleared above.
        If fr Is Nothing Then Exit Sub
        ' The window title repeats the node text, so it follows the current display language.
        fr.Text = e.Node.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        ' Frm_MDI hosts every page; hiding the control box and maximizing keeps one page filling
        ' the MDI client area at a time.
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()

    End Sub
    ''' <summary>
    ''' Returns False without writing when the name is not an ".hgm" path, and True only after every
    ''' element has been written; writer exceptions are not caught here and reach the caller.
    ''' </summary>
    Public Overrides Function SaveFile(FileName As String) As Boolean
        Dim i As Integer = 0
        Dim ifsave As Boolean = False
        ' A name shorter than five characters is rejected before the extension check, so Mid
        ' always has four characters to take.
        If Len(FileName) < 5 Then Exit Function
        ' Mid takes the last four characters: "plant.HGM" gives ".HGM", which lowercases to ".hgm"
        ' and passes.
        If LCase(Mid(FileName, Len(FileName) - 3, 4)) <> ".hgm" Then Exit Function
        ReadValueFlag = False
        fr.Enabled = False
        fr.Enabled = True
        Dim setting As XmlWriterSettings = New XmlWriterSettings()
        setting.Indent = True
        ' The Using block closes the writer and file handle even if a write throws part way.
        Using writer As XmlWriter = XmlWriter.Create(FileName, setting)

            writer.WriteStartElement("Controller")
            writer.WriteStartElement("Info")
            writer.WriteElementString("Version", Application.ProductVersion)
            writer.WriteElementString("ConName", ContrConfigName)
            ' The flag is stored as "1" or "0"; LoadFile treats only a numeric value of 1 as True.
            writer.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword, 1, 0))
            writer.WriteEndElement()

            writer.WriteStartElement("Config")
            ' Each group becomes an element named after the group, with one child per entry in
            ' ConfigList order.
            writer.WriteStartElement(BigConfig_2000.Name)
            i = 0
            For Each c_bit As Config In BigConfig_2000.ConfigList
                i += 1
                ' Child names count from 1 (N0001, N0002, …); LoadBigConfig reads children by
                ' position and ignores these names.
                writer.WriteStartElement("N" & Format(i, "0000"))
                ' Values are converted with CUInt, so the file holds unsigned whole-number text
                ' for each entry.
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()

            ' The remaining fourteen groups repeat the same pattern; LoadFile reads them back by
            ' the same element names.
            writer.WriteStartElement(BigConfig_2200.Name)
            i = 0
            For Each c_bit As Config In BigConfig_2200.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_2400.Name)
            i = 0
            For Each c_bit As Config In BigConfig_2400.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_2600.Name)
            i = 0
            For Each c_bit As Config In BigConfig_2600.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_2800.Name)
            i = 0
            For Each c_bit As Config In BigConfig_2800.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_3000.Name)
            i = 0
            For Each c_bit As Config In BigConfig_3000.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_3200.Name)
            i = 0
            For Each c_bit As Config In BigConfig_3200.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_3400.Name)
            i = 0
            For Each c_bit As Config In BigConfig_3400.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_3600.Name)
            i = 0
            For Each c_bit As Config In BigConfig_3600.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_4000.Name)
            i = 0
            For Each c_bit As Config In BigConfig_4000.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_4100.Name)
            i = 0
            For Each c_bit As Config In BigConfig_4100.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_4200.Name)
            i = 0
            For Each c_bit As Config In BigConfig_4200.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_4300.Name)
            i = 0
            For Each c_bit As Config In BigConfig_4300.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_4400.Name)
            i = 0
            For Each c_bit As Config In BigConfig_4400.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_4500.Name)
            i = 0
            For Each c_bit As Config In BigConfig_4500.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", CUInt(c_bit.IndataValue))
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()


            ' Strs holds the two descriptions, the PLC block and the picture; it is nested inside
            ' Config.
            writer.WriteStartElement("Strs")
            writer.WriteStartElement("Description1")
            writer.WriteAttributeString("Value", Config_string.控制器描述1)
            writer.WriteEndElement()
            writer.WriteStartElement("Description2")
            writer.WriteAttributeString("Value", Config_string.控制器描述2)
            writer.WriteEndElement()
            writer.WriteStartElement("PLC")
            writer.WriteStartElement("Timer")
            ' Timer, Counter and CycleTimer children are numbered from 0, one per array element.
            For i = 0 To PLC_Timer_Data.Length - 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", PLC_Timer_Data(i))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement("Counter")
            For i = 0 To PLC_Counter_Data.Length - 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", PLC_Counter_Data(i))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()


            writer.WriteStartElement("Fun")
            For i = 0 To PLC_Function_Data.Length - 1
                ' Fun children are numbered from 1, but LoadPLCConfig reads children in document
                ' order, so the numbering has no effect on loading.
                writer.WriteStartElement("N" & Format(i + 1, "0000"))
                writer.WriteAttributeString("Value", PLC_Function_Data(i))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement("CycleTimer")
            For i = 0 To PLC_CycleTimer_Data.Length - 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", PLC_CycleTimer_Data(i))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement("Amount")
            ' Amount is written before Data because LoadPLCConfig needs PLC_Count to size the
            ' buffer that Data is read into.
            writer.WriteAttributeString("Value", PLC_Count)
            writer.WriteEndElement()
            ' Data is written only when PLC_Count is positive; when it is zero the file has an
            ' Amount of 0 and no Data element.
            If PLC_Count > 0 Then
                writer.WriteStartElement("Data")
                If PLC_Count > 0 Then
                    ' TwoToOneArray produces the byte list; LoadPLCConfig reads it back as
                    ' PLC_Count rows of 16 bytes.
                    Dim bytedata() As Byte = TwoToOneArray(PLC_Logic_Data, PLC_Count)
                    For i = 0 To bytedata.Length - 1
                        writer.WriteStartElement("N" & Format(i, "0000"))
                        writer.WriteAttributeString("Value", bytedata(i))
                        writer.WriteEndElement()
                    Next
                End If
                writer.WriteEndElement()
            End If


            writer.WriteEndElement()

            writer.WriteStartElement("PicData")
            Dim sb As New StringBuilder()
            ' Each picture entry becomes exactly six hex digits: "255" gives "FF", padded to
            ' "000000FF", then trimmed to "0000FF"; only the low six digits are kept.
            For Each t_str As String In PicDefine.ListPicDataStr
                t_str = Hex(Val(t_str))
                t_str = "000000" & t_str
                t_str = Microsoft.VisualBasic.Right$(t_str, 6)
                sb.Append(t_str)
            Next
            ' The whole picture is stored as a single attribute string in N001, and LoadFile cuts
            ' it back into six-character pieces.
            writer.WriteStartElement("N001")
            writer.WriteAttributeString("Value", sb.ToString)
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteEndElement()
            writer.Flush()
            ' ifsave becomes True only when no write has thrown, so the returned value reflects a
            ' complete file.
            ifsave = True
        End Using
        Return ifsave
    End Function

    ''' <summary>
    ''' Returns False on any exception (unreadable XML, missing password flag node, short picture
    ''' data); values already applied before the failure stay in memory.
    ''' </summary>
    Public Overrides Function LoadFile(FileName As String) As Boolean
        Dim xmlDoc As XmlDocument = New XmlDocument()
        Try
            xmlDoc.Load(FileName)
            Dim PicData_xml As XmlNode
            ' The flag node is required: if it is absent, InnerText on Nothing throws and the
            ' outer Catch returns False before any group is loaded.
            PicData_xml = xmlDoc.SelectSingleNode("//IFWriteContrPassword")

            IFWriteContrPassword = IIf(Val(PicData_xml.InnerText) = 1, True, False)
            ' Each group is found by its own element name, so a file lacking a group leaves that
            ' group's current values unchanged.
            LoadBigConfig(BigConfig_2000, xmlDoc)
            LoadBigConfig(BigConfig_2200, xmlDoc)
            LoadBigConfig(BigConfig_2400, xmlDoc)
            LoadBigConfig(BigConfig_2600, xmlDoc)
            LoadBigConfig(BigConfig_2800, xmlDoc)
            LoadBigConfig(BigConfig_3000, xmlDoc)
            LoadBigConfig(BigConfig_3200, xmlDoc)
            LoadBigConfig(BigConfig_3400, xmlDoc)
            LoadBigConfig(BigConfig_3600, xmlDoc)
            LoadBigConfig(BigConfig_4000, xmlDoc)
            LoadBigConfig(BigConfig_4100, xmlDoc)
            LoadBigConfig(BigConfig_4200, xmlDoc)
            LoadBigConfig(BigConfig_4300, xmlDoc)
            LoadBigConfig(BigConfig_4400, xmlDoc)
            LoadBigConfig(BigConfig_4500, xmlDoc)
            ' Missing descriptions are skipped and left empty, instead of failing the whole
            ' load.
            Config_string.控制器描述1 = ""
            Config_string.控制器描述2 = ""
            Try
                Config_string.控制器描述1 = xmlDoc.SelectSingleNode("//Description1").Attributes("Value").Value
                Config_string.控制器描述2 = xmlDoc.SelectSingleNode("//Description2").Attributes("Value").Value
            Catch ex As Exception
            End Try
            ' PLC tables are loaded after the configuration groups and before the picture.
            LoadPLCConfig(xmlDoc)

            ' The list is emptied first, so a file without usable picture data leaves the list
            ' empty.
            PicDefine.ListPicDataStr.Clear()
            PicData_xml = xmlDoc.SelectSingleNode("//PicData")
            Dim PicDataStr As String = ""
            If PicData_xml IsNot Nothing Then
                ' Only the first child of PicData is read, matching the single N001 element that
                ' SaveFile writes.
                PicDataStr = PicData_xml.ChildNodes(0).Attributes("Value").Value
            End If
            ' isLoadPicture stays False unless the new bitmap is fully drawn and installed below.
            isLoadPicture = False

            ' A valid string holds 3840 pieces of 6 characters, 23040 in all; a string over 5000
            ' but shorter than that makes Substring throw, ending the whole load with False.
            If PicDataStr.Length > 5000 Then
                Dim t_str As String
                For j As Double = 0 To 3839
                    t_str = PicDataStr.Substring(j * 6, 6)
                    PicDefine.ListPicDataStr.Add(CUInt("&H" & t_str))
                Next

                ' The bitmap is 240 pixels wide and 128 high: 16 bands of 8 pixel rows, one byte
                ' per column per band.
                Dim myBitmap As New Bitmap(240, 128)
                Dim kk As Integer = 0
                For i As Double = 0 To 15
                    For j As Integer = 0 To 239
                        ' Entries fill PicData row by row, so kk = i * 240 + j; for example, kk
                        ' 245 lands at band 1, column 5.
                        PicDefine.PicData(i, j) = PicDefine.ListPicDataStr.Item(kk)
                        kk += 1
                    Next
                Next

                Try
                    Dim yy As Byte = 0
                    For i As Double = 0 To 15
                        For j As Integer = 0 To 239
                            yy = PicDefine.PicData(i, j)
                            For k As Integer = 0 To 7
                                ' Bit k of a byte sets pixel row i * 8 + k, so the lowest bit is
                                ' the top pixel of its 8-pixel column; byte 1 in band 1, column 10
                                ' blackens only pixel (10, 8).
                                If BitDataN(yy, k) = True Then
                                    myBitmap.SetPixel(j, i * 8 + k, Color.Black)
                                Else
                                    myBitmap.SetPixel(j, i * 8 + k, Color.White)
                                End If
                            Next
                        Next
                    Next
                    ' The new bitmap is installed in both places first, and the old images are
                    ' disposed only afterwards, so nothing still points at a disposed image.
                    Dim oldPic As Image = userPagePic, oldDefPic As Image = PicDefine.userPagePic
                    userPagePic = myBitmap
                    PicDefine.userPagePic = userPagePic
                    isLoadPicture = True
                    If oldPic IsNot Nothing Then oldPic.Dispose()
                    ' When both old references pointed to the same image, it is disposed once, not
                    ' twice.
                    If oldDefPic IsNot Nothing AndAlso oldDefPic IsNot oldPic Then oldDefPic.Dispose()
                Catch ex As Exception
                    ' A failure while drawing leaves the previous picture in place and frees the
                    ' half-drawn bitmap, and the rest of the load still succeeds.
                    If Not isLoadPicture Then myBitmap.Dispose()
                End Try
            End If

            ' ReadValueFlag is set back to True and the open form is toggled only after every part
            ' of the file has been read.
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
    ''' Tests one bit: D = 5 (binary 101) with d1 = 2 gives (5 &gt;&gt; 2) And 1 = 1, so True; d1 =
    ''' 1 gives 2 And 1 = 0, so False.
    ''' </summary>
    Function BitDataN(D As UShort, d1 As UShort) As Boolean
        Return IIf(((D >> d1) And 1) = 1, True, False)
    End Function
    ''' <summary>
    ''' Copies child values into ConfigList by position, so the list needs at least as many entries
    ''' as the file element has children.
    ''' </summary>
    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, xmlDoc As XmlDocument)
        Dim ii As Integer = 0
        ' The "//" search takes the first element with the group's name anywhere in the document,
        ' not only under Config.
        Dim Node_Strs As XmlNode = xmlDoc.SelectSingleNode("//" & BigCon.Name)
        If Node_Strs Is Nothing Then Exit Sub
        For Each xn As XmlNode In Node_Strs.ChildNodes
            ' Val reads the leading number of the text, so "12abc" gives 12 and non-numeric text
            ' gives 0.
            BigCon.ConfigList(ii).IndataValue = Val(xn.Attributes("Value").Value)
            ii += 1
        Next
    End Sub
    ''' <summary>
    ''' The base cycle runs first, and Main_BigCycle runs after it on each call.
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        MyBase.Main_Cycle()
        Main_BigCycle()
    End Sub

    ''' <summary>
    ''' Fills the PLC arrays positionally from the file, leaving any array whose element is missing
    ''' unchanged.
    ''' </summary>
    Private Sub LoadPLCConfig(xmlDoc As XmlDocument)

        Dim StrTemp As String = ""
        Dim ii As Integer = 0
        ' Timer, Counter, Fun and CycleTimer are searched anywhere in the document, while Amount
        ' and Data are looked up under PLC.
        Dim Node_Strs As XmlNode = xmlDoc.SelectSingleNode("//Timer")

        If Node_Strs IsNot Nothing Then
            For Each xn As XmlNode In Node_Strs.ChildNodes
                PLC_Timer_Data(ii) = Val(xn.Attributes("Value").Value)
                ii += 1
            Next
        End If

        ' The index is reset before each table so every array is filled from element 0.
        ii = 0
        Node_Strs = xmlDoc.SelectSingleNode("//Counter")
        If Node_Strs IsNot Nothing Then
            For Each xn As XmlNode In Node_Strs.ChildNodes
                PLC_Counter_Data(ii) = Val(xn.Attributes("Value").Value)
                ii += 1
            Next
        End If


        ii = 0
        Node_Strs = xmlDoc.SelectSingleNode("//Fun")
        If Node_Strs IsNot Nothing Then
            For Each xn As XmlNode In Node_Strs.ChildNodes
                StrTemp = xn.Attributes("Value").Value
                PLC_Function_Data(ii) = Val(StrTemp)
                ii += 1
            Next
        End If


        ii = 0
        Node_Strs = xmlDoc.SelectSingleNode("//CycleTimer")
        If Node_Strs IsNot Nothing Then
            For Each xn As XmlNode In Node_Strs.ChildNodes
                PLC_CycleTimer_Data(ii) = Val(xn.Attributes("Value").Value)
                ii += 1
            Next
        End If


        ' PLC_Count must be read before Data, because it sets how many logic bytes are taken and
        ' unpacked.
        Node_Strs = xmlDoc.SelectSingleNode("//PLC/Amount")
        If Node_Strs IsNot Nothing Then
            StrTemp = Val(Node_Strs.Attributes("Value").Value)
            PLC_Count = Val(StrTemp)
        End If

        Node_Strs = xmlDoc.SelectSingleNode("//PLC/Data")
        If Node_Strs IsNot Nothing Then
            ' With an Amount of 0, or no Amount element and a PLC_Count of 0, any Data element is
            ' ignored and PLC_Logic_Data is left untouched.
            If PLC_Count > 0 Then
                ' VB array bounds are inclusive, so PLC_Count 2 gives an upper bound of 31, which
                ' is 32 bytes: 16 per logic entry.
                Dim PLC_Logic_Data_Temp(PLC_Count * 16 - 1) As Byte
                ii = 0
                For Each xn As XmlNode In Node_Strs.ChildNodes
                    StrTemp = Val(xn.Attributes("Value").Value)
                    ' Extra Data children past the buffer size are ignored; if there are fewer,
                    ' the rest of the buffer stays 0.
                    If ii = PLC_Logic_Data_Temp.Length Or ii > PLC_Logic_Data_Temp.Length Then Exit For
                    PLC_Logic_Data_Temp(ii) = Val(StrTemp)
                    ii += 1
                Next

                For i As Integer = 0 To PLC_Count - 1
                    For j As UShort = 0 To 15
                        ' The flat buffer is split into rows of 16: with PLC_Count 2, byte 17 goes
                        ' to PLC_Logic_Data(1, 1).
                        PLC_Logic_Data(i, j) = PLC_Logic_Data_Temp(i * 16 + j)
                    Next
                Next
            End If
        End If


    End Sub


    Public Overrides Function ConvertConfigFile(Filename As String, tempStr As String) As Boolean

    End Function

End Class
