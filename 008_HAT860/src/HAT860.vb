' Subclass of NorleNix.Common for the HAT860 controller. It builds a three-language navigation
' tree of configuration, monitoring and calibration pages, and opens one MDI child form at a time,
' in the shared field fr, for the selected node. It also writes to and reads from an indented XML
' ".hgm" file holding the BigConfig blocks, two description strings and a 240x128 monochrome
' picture. Node Names are the same Simplified Chinese keys in every language and only Text is
' translated, so TreeViewEvents can switch on Name whatever language built the tree. SaveFile and
' LoadFile both toggle fr.Enabled so the open page syncs with the shared values.
Imports NorleNix
Imports System
Imports System.Xml
Imports System.IO
Imports System.Xml.XPath
Imports System.Text

Public Class HAT860
    Inherits NorleNix.Common
    ''' <summary>
    ''' When ifSetContrName is False, ContrConfigName keeps whatever value it already had; the rest
    ''' of the setup runs either way.
    ''' </summary>
    Public Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        If (ifSetContrName = True) Then
            '直接设置控制器型号
            ContrConfigName = _Name
        End If
        ' SetInitvalue and Initial_CurvePoint run before the assignments below, so any value they
        ' give the Input_/Output_ fields or the descriptions is replaced here.
        SetInitvalue()
        Initial_CurvePoint()
        ComCmd.ReadUcode = True
        Input_C = Input_NoSync_C
        Input_TW = Input_NoSync_TW
        Input_E = Input_NoSync_E
        Output_C = Output_NoSync_C
        Output_TW = Output_NoSync_TW
        Output_E = Output_NoSync_E
        ' Both descriptions start empty, so SaveFile writes empty Value attributes for them until
        ' LoadFile fills them.
        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""
    End Sub
    Public Overrides Sub LoadTree(ByRef TV As Windows.Forms.TreeView)
        ' Clearing first lets LoadTree be called again, for example after a language change,
        ' without duplicating nodes.
        TV.Nodes.Clear()
        Select Case Language
            Case _Language.简体中文
                TV.Nodes.Add("模块配置", "模块配置")
                ' Nodes.Add(key, text) stores the first argument as the node Name; the lookups
                ' below and TreeViewEvents depend on these keys matching exactly, since Nodes(key)
                ' returns Nothing for an unknown key and the following .Nodes would then throw.
                With TV.Nodes("模块配置").Nodes
                    .Add("交流设置", "交流设置")
                    .Add("开关设置", "开关设置")
                    .Add("发电机设置", "发电机设置")
                    .Add("定时开停机设置", "定时开停机设置")
                    .Add("负载设置", "负载设置")
                    .Add("输入口", "可编程输入设置")
                    .Add("输出口", "可编程输出设置")
                    .Add("模块设置", "模块设置")
                    .Add("逐级投切设置", "负载逐级投切设置")
                    .Add("扩展输入控制", "扩展输入模块设置")
                    .Add("扩展输出控制", "扩展输出模块设置")
                    .Add("PT断线通信检测设置", "PT断线通信检测设置")
                    .Add("冗余设置", "冗余控制设置")

                End With
                ' The parent "逐级投切设置" and its first child "逐级投切" both open Frm_SBSOption in
                ' TreeViewEvents; the four load-switch children select a group of six switches.
                With TV.Nodes("模块配置").Nodes("逐级投切设置").Nodes
                    .Add("逐级投切", "负载逐级投切设置")
                    .Add("负载1-6", "负载开关1-6")
                    .Add("负载7-12", "负载开关7-12")
                    .Add("负载13-18", "负载开关13-18")
                    .Add("负载19-24", "负载开关19-24")
                End With
                ' Six extended input modules are listed here; TreeViewEvents passes each one's
                ' number minus one in Tag.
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

                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "选项")
                    .Add("延时", "延时")
                    .Add("电压", "电压")
                    .Add("频率", "频率")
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
                    .Add("通讯设置", "通讯设置")
                End With
            Case _Language.繁体中文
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
                    .Add("冗余设置", "冗餘控制設置")
                End With
                With TV.Nodes("模块配置").Nodes("逐级投切设置").Nodes
                    .Add("逐级投切", "负载逐級投切設置")
                    .Add("负载1-6", "負載開關1-6")
                    .Add("负载7-12", "負載開關7-12")
                    .Add("负载13-18", "負載開關13-18")
                    .Add("负载19-24", "負載開關19-24")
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
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "選項")
                    .Add("延时", "延時")
                    .Add("电压", "電壓")
                    .Add("频率", "頻率")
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
                    .Add("通讯设置", "通訊設置")
                End With
            ' English is used for every language other than the two Chinese ones.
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
                    .Add("冗余设置", "Redundancy Control")
                End With
                With TV.Nodes("模块配置").Nodes("逐级投切设置").Nodes
                    .Add("逐级投切", "Load StepByStep Set")
                    .Add("负载1-6", "LoadSW 1-6")
                    .Add("负载7-12", "LoadSW 7-12")
                    .Add("负载13-18", "LoadSW 13-18")
                    .Add("负载19-24", "LoadSW 19-24")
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
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "Options")
                    .Add("延时", "Delay")
                    .Add("电压", "Voltage")
                    .Add("频率", "Frequency")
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
                    .Add("通讯设置", "Communication Set")
                End With
        End Select
        ' ExpandAll shows every branch; selecting Nodes(0) makes the "模块配置" root the current node.
        TV.ExpandAll()
        TV.SelectedNode = TV.Nodes(0)
    End Sub
    ''' <summary>
    ''' Only one page is open at a time: the previous form is closed and released before a new one
    ''' is chosen, so fr stays Nothing if the name matches no case.
    ''' </summary>
    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        If (Not (fr Is Nothing)) Then
            fr.Close()
            fr = Nothing
        End If
        ' TopLable shows the node text in the language the tree was built in.
        TopLable.Text = e.Node.Text
        Select Case e.Node.Name
            ' Parent nodes open the same form as their first child, e.g. "模块配置" and "模块设置" both
            ' give Frm_Module, and "扩展输入控制" behaves like "扩展输入控制1" with Tag 0.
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
            Case "自定义组合输出1-2"
                fr = New Frm_Out_Relay_Com
                ' Frm_Out_Relay_Com gets its output pair as a string Tag ("1-2", "3-4", "5-6"),
                ' while the indexed forms below get an integer.
                fr.Tag = "1-2"
            Case "自定义组合输出3-4"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "3-4"
            Case "自定义组合输出5-6"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "5-6"
            Case "逐级投切设置", "逐级投切"
                fr = New Frm_SBSOption
            Case "负载1-6"
                fr = New Frm_Load_n
                ' Tag is the zero-based group of six load switches: "负载13-18" gives (13-1)/6 = 2,
                ' "负载19-24" gives 3.
                fr.Tag = 0
            Case "负载7-12"
                fr = New Frm_Load_n
                fr.Tag = 1
            Case "负载13-18"
                fr = New Frm_Load_n
                fr.Tag = 2
            Case "负载19-24"
                fr = New Frm_Load_n
                fr.Tag = 3
            Case "扩展输入控制1", "扩展输入控制"
                ' Tag is the module number minus one, so module 1 is 0 and module 6 is 5.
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
            Case "扩展输出控制", "扩展输出控制1"
                fr = New Frm_ExtendOutput
                fr.Tag = 0
            Case "扩展输出控制2"
                fr = New Frm_ExtendOutput
                fr.Tag = 1
            Case "扩展输出控制3"
                fr = New Frm_ExtendOutput
                fr.Tag = 2
            Case "PT断线通信检测设置"
                fr = New Frm_PTWireBroken
            Case "冗余设置"
                fr = New Frm_Redundancy
            Case "模块监控", "实时监控"
                fr = New frmWatch860
            Case "负载合分闸控制"
                fr = New Frm_LoadCtr
            Case "电力监控1"
                fr = New Frm_Power_860
            Case "电力监控2"
                fr = New Frm_Power_860_2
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
            Case "通讯设置"
                fr = New Frm_Communication
            Case ("数据校准")
                fr = New frm_Adjust
        End Select
        ' With no matching case nothing is shown and the previous page is already closed.
        If (fr Is Nothing) Then
        Else
            ' The form caption repeats the node text, so it follows the tree language.
            fr.Text = e.Node.Text
            fr.AutoScroll = True
            fr.AutoSize = True
            fr.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            ' Maximized with no control box, the child fills the MDI area and can only be replaced
            ' by selecting another node, never closed by the user.
            fr.MdiParent = Frm_MDI
            fr.ControlBox = False
            fr.WindowState = FormWindowState.Maximized
            fr.Show()
        End If
    End Sub
    ''' <summary>
    ''' Returns False without writing for names shorter than 5 characters or not ending in ".hgm" in
    ''' any letter case; write errors are not caught here and propagate after Using disposes the
    ''' writer.
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean

        Dim i As Integer = 0
        Dim result As Boolean = False
        If (Len(FileName) < 5) Then Exit Function
        ' Mid from Len-3 for 4 characters takes the last four characters: for "a.HGM" it compares
        ' ".hgm" and passes.
        If (LCase(Mid(FileName, Len(FileName) - 3, 4)) <> ".hgm") Then
            Exit Function
        End If
        ' ReadValueFlag is cleared here; in this class only a successful LoadFile sets it back to
        ' True.
        ReadValueFlag = False

        ' Turning Enabled off and on makes the open page store its values; it stays enabled.
        If fr IsNot Nothing Then
            fr.Enabled = False
            fr.Enabled = True
        End If
        Dim setting As New XmlWriterSettings()
        setting.Indent = True
        ' XmlWriter.Create replaces an existing file of the same name.
        Using writer As XmlWriter = XmlWriter.Create(FileName, setting)
            ' Layout: Controller holds Info (Version, ConName, IFWriteContrPassword) and Config,
            ' which holds one element per BigConfig, then Strs and PicData.
            writer.WriteStartElement("Controller")
            writer.WriteStartElement("Info")
            writer.WriteElementString("Version", System.Windows.Forms.Application.ProductVersion)
            writer.WriteElementString("ConName", ContrConfigName)
            ' IIf returns the Integer 1 or 0, written as the text "1" or "0"; LoadFile treats only
            ' a value of 1 as True.
            writer.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword = True, 1, 0))
            writer.WriteEndElement()

            writer.WriteStartElement("Config")

            '写入2000地址参数
            writer.WriteStartElement(BigConfig_2000.Name)
            ' Children are numbered N0001, N0002, … in ConfigList order; LoadBigConfig ignores
            ' these names and restores by position, so list order is what must stay stable.
            i = 0
            For Each d As Config In BigConfig_2000.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            '写入2200地址参数
            writer.WriteStartElement(BigConfig_2200.Name)
            i = 0
            For Each d As Config In BigConfig_2200.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            '写入2400地址参数
            writer.WriteStartElement(BigConfig_2400.Name)
            i = 0
            For Each d As Config In BigConfig_2400.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            '写入2600地址参数
            writer.WriteStartElement(BigConfig_2600.Name)
            i = 0
            For Each d As Config In BigConfig_2600.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            '写入2800参数
            writer.WriteStartElement(BigConfig_2800.Name)
            i = 0
            For Each d As Config In BigConfig_2800.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            '写入3000参数
            writer.WriteStartElement(BigConfig_3000.Name)
            i = 0
            For Each d As Config In BigConfig_3000.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            '写入3200参数
            writer.WriteStartElement(BigConfig_3200.Name)
            i = 0
            For Each d As Config In BigConfig_3200.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            '写入3400参数
            writer.WriteStartElement(BigConfig_3400.Name)
            i = 0
            For Each d As Config In BigConfig_3400.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            '写入4000参数
            writer.WriteStartElement(BigConfig_4000.Name)
            i = 0
            For Each d As Config In BigConfig_4000.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            '写入4500参数
            writer.WriteStartElement(BigConfig_4500.Name)
            i = 0
            For Each d As Config In BigConfig_4500.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            '写入4800参数
            writer.WriteStartElement(BigConfig_4800.Name)
            i = 0
            For Each d As Config In BigConfig_4800.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            '写入5000参数
            writer.WriteStartElement(BigConfig_5000.Name)
            i = 0
            For Each d As Config In BigConfig_5000.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            '写入6000参数
            writer.WriteStartElement(BigConfig_6000.Name)
            i = 0
            For Each d As Config In BigConfig_6000.ConfigList
                i += 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", d.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement("Strs")

            writer.WriteStartElement("Description1")
            writer.WriteAttributeString("Value", Config_string.控制器描述1)
            writer.WriteEndElement()
            writer.WriteStartElement("Description2")
            writer.WriteAttributeString("Value", Config_string.控制器描述2)
            writer.WriteEndElement()
            writer.WriteEndElement()

            ' Each picture entry is turned into exactly six hex digits: "255" gives Hex "FF",
            ' padded to "0000FF"; longer hex text keeps only its last six digits.
            writer.WriteStartElement("PicData")
            Dim sb As New System.Text.StringBuilder
            Dim stembp As String
            For Each stembp In PicDefine.ListPicDataStr
                stembp = Hex(Val(stembp))
                stembp = "000000" + stembp
                stembp = Microsoft.VisualBasic.Right(stembp, 6)
                sb.Append(stembp)

            Next
            ' All entries go into one Value attribute of N001, which LoadFile cuts back into
            ' 6-character chunks.
            writer.WriteStartElement("N001")
            writer.WriteAttributeString("Value", sb.ToString())
            writer.WriteEndElement()
            writer.WriteEndElement()

            ' These two calls close Config and then Controller.
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.Flush()
            ' result becomes True only after every element has been written and flushed.
            result = True
        End Using

        Return (result)
    End Function

    Public Overrides Function LoadFile(FileName As String) As Boolean
        Dim xml As New XmlDocument()

        Try

            Dim node As XmlNode
            ' With no resolver, the document loads without fetching external DTDs or entities it
            ' references.
            xml.XmlResolver = Nothing
            xml.Load(FileName)

            ' "//" matches the element anywhere in the document; if it is missing, node is
            ' Nothing, InnerText throws, and the outer Catch returns False before any block is
            ' loaded.
            node = xml.SelectSingleNode("//IFWriteContrPassword")
            IFWriteContrPassword = IIf(Val(node.InnerText) = 1, True, False)

            ' Each block is found by its own Name and a missing block leaves its values untouched;
            ' an exception in a later block returns False with the earlier blocks already
            ' overwritten.
            LoadBigConfig(BigConfig_2000, xml)
            LoadBigConfig(BigConfig_2200, xml)
            LoadBigConfig(BigConfig_2400, xml)
            LoadBigConfig(BigConfig_2600, xml)
            LoadBigConfig(BigConfig_2800, xml)
            LoadBigConfig(BigConfig_3000, xml)
            LoadBigConfig(BigConfig_3200, xml)
            LoadBigConfig(BigConfig_3400, xml)
            LoadBigConfig(BigConfig_4000, xml)
            LoadBigConfig(BigConfig_4500, xml)
            LoadBigConfig(BigConfig_4800, xml)
            LoadBigConfig(BigConfig_5000, xml)
            LoadBigConfig(BigConfig_6000, xml)

            Dim ex As Exception
            ' Both descriptions share one Try. If Description1 is missing, Description2 is not
            ' read either, and both stay empty.
            Config_string.控制器描述1 = ""
            ' Both are reset first, so a file without descriptions clears the previous text
            ' instead of keeping it.
            Config_string.控制器描述2 = ""
            Try
                Config_string.控制器描述1 = xml.SelectSingleNode("//Description1").Attributes("Value").Value
                Config_string.控制器描述2 = xml.SelectSingleNode("//Description2").Attributes("Value").Value

            Catch ex
            End Try

            ' The list is cleared even when the file has no usable picture, while userPagePic
            ' keeps the previous image in that case.
            PicDefine.ListPicDataStr.Clear()
            node = xml.SelectSingleNode("//PicData")
            Dim PicString As String = ""
            If (Not (node Is Nothing)) Then
                ' Only the first child of PicData, N001 as SaveFile writes it, is read.
                PicString = node.ChildNodes(0).Attributes("Value").Value
            End If
            isLoadPicture = False
            ' The loop needs 3840 × 6 = 23040 characters; a string longer than 5000 but shorter
            ' than that makes Substring throw and the outer Catch returns False.
            If (PicString.Length > 5000) Then

                ' 3840 is 16 byte rows × 240 columns; chunk k is characters 6k to 6k+5, so
                ' "0000FF" is converted from "&H0000FF" to 255.
                For i As Double = 0 To 3839
                    PicDefine.ListPicDataStr.Add(CType("&H" + PicString.Substring(i * 6, 6), System.UInt32))
                Next

                Dim bitmap1 As New Bitmap(240, 128)
                Dim index1 As Integer = 0
                For j As Double = 0 To 15
                    For i As Integer = 0 To 239
                        ' Entries fill PicData row by row, entry j*240+i going to (j, i); a value
                        ' above 255 makes the Byte conversion throw, which the outer Catch turns
                        ' into False.
                        PicDefine.PicData(j, i) = CType(PicDefine.ListPicDataStr(index1), Byte)
                        index1 += 1
                    Next
                Next
                Try
                    Dim i As Double = 0
                    Dim j As Integer = 0
                    Dim bit1 As Byte
                    Dim ix As Integer = 0
                    ' Each byte is a vertical strip of 8 pixels in column j: bit ix, counted from
                    ' the least significant, sets pixel row i*8+ix. For byte 5 at PicData(1, 10),
                    ' bits 0 and 2 make pixels (10, 8) and (10, 10) black and the other six white.
                    For i = 0 To 15
                        For j = 0 To 239
                            For ix = 0 To 7
                                bit1 = PicDefine.PicData(i, j)
                                If (BitDataN(bit1, ix)) Then
                                    bitmap1.SetPixel(j, i * 8 + ix, Color.Black)
                                Else
                                    bitmap1.SetPixel(j, i * 8 + ix, Color.White)
                                End If
                            Next
                        Next
                    Next
                    ' The old images are kept until the new bitmap is in place; oldDefPic is
                    ' disposed only if it is a different object from oldPic, so a bitmap shared by
                    ' both fields is not disposed twice. After this, both fields reference the
                    ' same bitmap1.
                    Dim oldPic As Image = userPagePic, oldDefPic As Image = PicDefine.userPagePic
                    userPagePic = bitmap1
                    PicDefine.userPagePic = bitmap1
                    isLoadPicture = True
                    If oldPic IsNot Nothing Then oldPic.Dispose()
                    If oldDefPic IsNot Nothing AndAlso oldDefPic IsNot oldPic Then oldDefPic.Dispose()
                Catch ex
                    ' isLoadPicture is set before the old images are disposed, so a failure there
                    ' does not dispose the new bitmap that is already in use.
                    If Not isLoadPicture Then bitmap1.Dispose()
                End Try
            End If
            ReadValueFlag = True

            ' The open page, if any, shows the loaded values.
            If fr IsNot Nothing Then
                fr.Enabled = False
                fr.Enabled = True
            End If
            Return True
        Catch ex As Exception
            ' Any failure, including a missing password element or malformed XML, returns False;
            ' values loaded before the failure stay changed.
            Return False
        Finally
            xml = Nothing
        End Try
    End Function
    '看D的d1位是否为1
    Function BitDataN(ByVal D As UInt16, ByVal d1 As UInt16) As Boolean
        Dim vv As UInt16 = (CUShort(D >> (d1 And 15)) And 1)
        BitDataN = IIf(vv = 1, True, False)
    End Function
    ''' <summary>
    ''' Values are assigned by child position, not by the N#### names. Extra children throw an index
    ''' error that LoadFile's Catch turns into False, and fewer children leave the tail of
    ''' ConfigList unchanged.
    ''' </summary>
    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, xmlDoc As System.Xml.XmlDocument)
        Dim i As Integer = 0
        Dim mnode As XmlNode
        mnode = xmlDoc.SelectSingleNode("//" + BigCon.Name)
        If (mnode Is Nothing) Then Exit Sub
        For Each node As XmlNode In mnode.ChildNodes
            ' Val reads the leading number and gives 0 for text with none; a child without a Value
            ' attribute throws.
            BigCon.ConfigList(i).IndataValue = Val(node.Attributes("Value").Value)
            i += 1
        Next


    End Sub
    ''' <summary>
    ''' The base cycle runs first, then Main_BigCycle, on every call.
    ''' </summary>
    Public Overrides Sub Main_Cycle()

        MyBase.Main_Cycle()
        Call Main_BigCycle()
    End Sub
    Public Overrides Function ConvertConfigFile(Filename As String, tempStr As String) As Boolean

    End Function
End Class
