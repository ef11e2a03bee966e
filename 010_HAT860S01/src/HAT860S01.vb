Imports NorleNix
Imports System.Xml
Imports System.IO

''' <summary>
''' HAT860-S01 控制器类：建导航树、按节点打开页面、保存/读取 .hgm 配置文件（参数块、描述、开机图片）。
''' </summary>
Public Class HAT860S01
    Inherits NorleNix.Common

    ''' <summary>
    ''' When ifSetContrName is False, ContrConfigName keeps whatever value it already had. The setup
    ''' steps below run every time. The two descriptions start empty so that SaveFile writes empty
    ''' Value attributes until a file is loaded or the user sets them.
    ''' </summary>
    Public Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        If (ifSetContrName = True) Then
            '直接设置控制器型号
            ContrConfigName = _Name
        End If
        SetInitvalue()
        Initial_CurvePoint()
        ' WriteUcode in Mod_RWWord sets this same flag True again after a code-table write that
        ' has no failure.
        ComCmd.ReadUcode = True
        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""
    End Sub

    ''' <summary>
    ''' 节点键为简体中文，三种语言相同，只有显示文字不同；TreeViewEvents 按键打开页面。
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As Windows.Forms.TreeView)
        ' Simplified Chinese picks c, traditional Chinese picks tw, and every other Language value
        ' falls through to the English text e. IIf evaluates all three arguments, which is
        ' harmless here because they are plain strings.
        Dim T As Func(Of String, String, String, String) =
            Function(c, tw, e) IIf(Language = _Language.简体中文, c, IIf(Language = _Language.繁体中文, tw, e))
        ' The tree is cleared first so that a repeated call, such as after a language change, does
        ' not add the nodes twice. Each later Nodes("key") lookup depends on these exact keys.
        TV.Nodes.Clear()
        TV.Nodes.Add("模块配置", T("模块配置", "模塊配置", "Module"))
        With TV.Nodes("模块配置").Nodes
            .Add("交流设置", T("交流设置", "交流設置", "AC Config"))
            .Add("开关设置", T("开关设置", "開關設置", "Switch"))
            .Add("发电机设置", T("发电机设置", "發電機設置", "Generator"))
            .Add("定时开停机设置", T("定时开停机设置", "定時開停機設置", "Scheduled"))
            .Add("负载设置", T("负载设置", "負載設置", "Load"))
            ' For some nodes the simplified text differs from the key, so changing display text is
            ' harmless. Changing a key means changing the matching Case in TreeViewEvents too.
            .Add("输入口", T("可编程输入设置", "輸入口", "Digital Inputs"))
            .Add("输出口", T("可编程输出设置", "輸出口", "Relay Outputs"))
            .Add("模块设置", T("模块设置", "模塊設置", "Module Settings"))
            .Add("风机控制", T("风机控制", "風機控制", "Fan control"))
            ' This parent and its first child 逐级投切 both open Frm_SBSOption.
            .Add("逐级投切设置", T("负载逐级投切设置", "负载逐級投切設置", "Load StepByStep Set"))
            .Add("扩展输入控制", T("扩展输入模块设置", "擴展輸入控制", "EXP Input Module"))
            .Add("扩展输出控制", T("扩展输出模块设置", "擴展輸出控制", "EXP Output Module"))
            .Add("PT断线通信检测设置", T("PT断线通信检测设置", "PT斷線通信檢測設置", "PT WireBroken Set"))
        End With
        With TV.Nodes("模块配置").Nodes("交流设置").Nodes
            .Add("选项", T("选项", "選項", "Options"))
            .Add("延时", T("延时", "延時", "Delay"))
            .Add("电压", T("电压", "電壓", "Voltage"))
            .Add("频率", T("频率", "頻率", "Frequency"))
        End With
        With TV.Nodes("模块配置").Nodes("输出口").Nodes
            .Add("输出口设置", T("输出口设置", "輸出口設置", "Relay Outputs"))
            .Add("自定义组合输出1-2", T("自定义组合输出1-2", "自定義組合輸出1-2", "Combined Output 1-2"))
            .Add("自定义组合输出3-4", T("自定义组合输出3-4", "自定義組合輸出3-4", "Combined Output 3-4"))
            .Add("自定义组合输出5-6", T("自定义组合输出5-6", "自定義組合輸出5-6", "Combined Output 5-6"))
        End With
        With TV.Nodes("模块配置").Nodes("逐级投切设置").Nodes
            .Add("逐级投切", T("负载逐级投切设置", "负载逐級投切設置", "Load StepByStep Set"))
            .Add("负载1-6", T("负载开关1-6", "負載開關1-6", "LoadSW 1-6"))
            .Add("负载7-12", T("负载开关7-12", "負載開關7-12", "LoadSW 7-12"))
            .Add("负载13-18", T("负载开关13-18", "負載開關13-18", "LoadSW 13-18"))
            .Add("负载19-24", T("负载开关19-24", "負載開關19-24", "LoadSW 19-24"))
        End With
        With TV.Nodes("模块配置").Nodes("扩展输入控制").Nodes
            .Add("扩展输入控制1", T("扩展输入模块1设置", "擴展輸入模塊1設置", "EXP Input Module 1"))
            .Add("扩展输入控制2", T("扩展输入模块2设置", "擴展輸入模塊2設置", "EXP Input Module 2"))
            .Add("扩展输入控制3", T("扩展输入模块3设置", "擴展輸入模塊3設置", "EXP Input Module 3"))
        End With
        With TV.Nodes("模块配置").Nodes("扩展输出控制").Nodes
            .Add("扩展输出控制1", T("扩展输出模块1设置", "擴展輸出模塊1設置", "EXP Output Module 1"))
            .Add("扩展输出控制2", T("扩展输出模块2设置", "擴展輸出模塊2設置", "EXP Output Module 2"))
            .Add("扩展输出控制3", T("扩展输出模块3设置", "擴展輸出模塊3設置", "EXP Output Module 3"))
        End With

        TV.Nodes.Add("模块监控", T("模块监控", "模塊監控", "Module Monitoring"))
        With TV.Nodes("模块监控").Nodes
            .Add("实时监控", T("实时监控", "實時監控", "Monitoring"))
            .Add("电力监控1", T("电力监控1", "電力監控1", "Electricity Display 1"))
            .Add("电力监控2", T("电力监控2", "電力監控2", "Electricity Display 2"))
            .Add("扩展输入口", T("扩展输入口", "擴展輸入口", "EXP Input Module"))
            .Add("扩展输出口", T("扩展输出口", "擴展輸出口", "EXP Output Module"))
            .Add("历史记录", T("历史记录", "歷史記錄", "Historical Records"))
            .Add("数据分析", T("黑匣子记录", "黑匣子記錄", "Black Box Records"))
        End With
        TV.Nodes.Add("模块校准", T("模块校准", "模塊校準", "Module Calibrate"))
        With TV.Nodes("模块校准").Nodes
            .Add("日期/时间及累计数据", T("日期/时间及累计数据", "日期/時間及累計數據", "Date/Time and Accumulation"))
            .Add("通讯设置", T("通讯设置", "通訊設置", "Communication Set"))
        End With
        ' The whole tree is expanded, and the first root node, 模块配置, starts selected.
        TV.ExpandAll()
        TV.SelectedNode = TV.Nodes(0)
    End Sub

    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' 只保留一个页面：先关闭旧页面再打开新页面。
        If (Not (fr Is Nothing)) Then
            fr.Close()
            fr = Nothing
        End If
        TopLable.Text = e.Node.Text
        ' A parent node opens the same page as its first child, for example 模块配置 and 模块设置 both
        ' give Frm_Module. A key that matches no Case leaves fr as Nothing.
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
            Case "开关设置"
                fr = New Frm_ATS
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
                ' Tag 为组合输出的组
                fr = New Frm_Out_Relay_Com
                fr.Tag = "1-2"
            Case "自定义组合输出3-4"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "3-4"
            Case "自定义组合输出5-6"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "5-6"
            Case "风机控制"
                fr = New frm_Sensor
            Case "逐级投切设置", "逐级投切"
                fr = New Frm_SBSOption
            Case "负载1-6"
                ' Tag 0-3 选择一页 6 个负载开关
                fr = New Frm_Load_n
                ' The Tag selects one page of six switches. For example, 负载13-18 gives Tag 2, and
                ' 2 × 6 + 1 = 13 is its first switch.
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
            ' Selecting the parent node opens module 1, the same page as 扩展输入控制1.
            Case "扩展输入控制1", "扩展输入控制"
                fr = New Frm_ExtendInput
                fr.Tag = 0
            Case "扩展输入控制2"
                fr = New Frm_ExtendInput
                fr.Tag = 1
            Case "扩展输入控制3"
                fr = New Frm_ExtendInput
                fr.Tag = 2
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
            Case "模块监控", "实时监控"
                fr = New frmWatch860S01
            Case "电力监控1"
                fr = New Frm_Power_860S01
            Case "电力监控2"
                fr = New Frm_Power_860S01_2
            Case "扩展输入口"
                fr = New Frm_WatchExtendInput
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
            Case "数据校准"
                fr = New frm_Adjust
        End Select
        ' When no form was created, the caption above has already changed but no page opens.
        If (fr Is Nothing) Then
        Else
            fr.Text = e.Node.Text
            fr.AutoScroll = True
            fr.AutoSize = True
            fr.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            ' The page becomes a maximized MDI child of Frm_MDI without a control box, so only the
            ' next selection in the tree, which calls fr.Close, replaces it.
            fr.MdiParent = Frm_MDI
            fr.ControlBox = False
            fr.WindowState = FormWindowState.Maximized
            fr.Show()
        End If
    End Sub

    ''' <summary>
    ''' 本机型的参数块，文件中按此顺序保存
    ''' </summary>
    Private Function Blocks() As BigConfig()
        ' SaveFile writes the blocks in this order, each under its Name. LoadFile finds each block
        ' by name with //Name, so loading does not depend on their position in the file.
        Return {BigConfig_2000, BigConfig_2200, BigConfig_2400, BigConfig_2600, BigConfig_2800, BigConfig_3000,
                BigConfig_3200, BigConfig_3400, BigConfig_3600, BigConfig_4000, BigConfig_4500, BigConfig_4700, BigConfig_4900}
    End Function

    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        Dim i As Integer = 0
        Dim result As Boolean = False
        ' 文件名至少 5 个字符且以 .hgm 结尾（不分大小写），否则不写
        If (Len(FileName) < 5) Then Exit Function
        ' Mid starts at Len - 3, so it takes the last four characters. For example, "a.HGM" gives
        ' ".HGM", and LCase turns it into ".hgm", which passes. The length check before it
        ' requires at least one character ahead of the extension.
        If (LCase(Mid(FileName, Len(FileName) - 3, 4)) <> ".hgm") Then
            Exit Function
        End If
        ' 先把当前页面的值取回参数块
        ReadValueFlag = False
        If fr IsNot Nothing Then
            fr.Enabled = False
            fr.Enabled = True
        End If
        Dim setting As New XmlWriterSettings()
        setting.Indent = True
        ' XmlWriter.Create replaces an existing file. Write errors are not caught here, so they
        ' throw out of SaveFile instead of returning False.
        Using writer As XmlWriter = XmlWriter.Create(FileName, setting)
            writer.WriteStartElement("Controller")
            writer.WriteStartElement("Info")
            writer.WriteElementString("Version", System.Windows.Forms.Application.ProductVersion)
            writer.WriteElementString("ConName", ContrConfigName)
            ' The flag is written as the text 1 or 0, and LoadFile treats only a Val of 1 as True.
            writer.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword = True, 1, 0))
            writer.WriteEndElement()

            writer.WriteStartElement("Config")
            For Each b As BigConfig In Blocks()
                writer.WriteStartElement(b.Name)
                i = 0
                For Each d As Config In b.ConfigList
                    i += 1
                    ' Children are named N0001, N0002 and so on, in list order. LoadBigConfig
                    ' ignores these names and goes by child order alone.
                    writer.WriteStartElement("N" + Format(i, "0000"))
                    writer.WriteAttributeString("Value", d.IndataValue)
                    writer.WriteEndElement()
                Next
                writer.WriteEndElement()
            Next

            writer.WriteStartElement("Strs")
            writer.WriteStartElement("Description1")
            writer.WriteAttributeString("Value", Config_string.控制器描述1)
            writer.WriteEndElement()
            writer.WriteStartElement("Description2")
            writer.WriteAttributeString("Value", Config_string.控制器描述2)
            writer.WriteEndElement()
            writer.WriteEndElement()

            ' 开机图片：每个值 6 位十六进制
            writer.WriteStartElement("PicData")
            Dim sb As New System.Text.StringBuilder
            For Each v As UInteger In PicDefine.ListPicDataStr
                ' Each value becomes hex padded to six digits, for example 255 gives "FF", which
                ' becomes "0000FF". Right keeps only the last six digits, so only the low 24 bits
                ' of a value are stored.
                sb.Append(Microsoft.VisualBasic.Right("000000" + Hex(v), 6))
            Next
            writer.WriteStartElement("N001")
            writer.WriteAttributeString("Value", sb.ToString())
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.Flush()
            ' Reached only when no write threw, so the function returns True only for a completed
            ' file.
            result = True
        End Using
        Return (result)
    End Function

    Public Overrides Function LoadFile(FileName As String) As Boolean
        Dim xml As New XmlDocument()
        Try
            Dim node As XmlNode
            ' With no resolver, the document loads without fetching any external DTD or entity.
            xml.XmlResolver = Nothing
            xml.Load(FileName)

            ' A file without IFWriteContrPassword leaves node as Nothing. The next line then
            ' throws, and LoadFile returns False before any block is changed.
            node = xml.SelectSingleNode("//IFWriteContrPassword")
            IFWriteContrPassword = IIf(Val(node.InnerText) = 1, True, False)

            ' Blocks load one after another. A failure in a later block leaves the earlier ones
            ' already overwritten.
            For Each b As BigConfig In Blocks()
                LoadBigConfig(b, xml)
            Next

            ' Both descriptions are cleared first so that a file without them leaves them empty.
            ' If Description1 is missing, the throw skips Description2 as well.
            Config_string.控制器描述1 = ""
            Config_string.控制器描述2 = ""
            Try
                Config_string.控制器描述1 = xml.SelectSingleNode("//Description1").Attributes("Value").Value
                Config_string.控制器描述2 = xml.SelectSingleNode("//Description2").Attributes("Value").Value
            Catch ex As Exception
            End Try

            ' The list is emptied even when the file has no picture, and in that case
            ' isLoadPicture stays False.
            PicDefine.ListPicDataStr.Clear()
            node = xml.SelectSingleNode("//PicData")
            Dim PicString As String = ""
            If (Not (node Is Nothing)) Then
                PicString = node.ChildNodes(0).Attributes("Value").Value
            End If
            isLoadPicture = False
            ' Decoding needs 3840 × 6 = 23040 characters. A string longer than 5000 but shorter
            ' than that makes Substring throw, so LoadFile returns False.
            If (PicString.Length > 5000) Then
                ' 16 行 × 240 列，每个字节为一列 8 个点
                For i As Integer = 0 To 3839
                    PicDefine.ListPicDataStr.Add(CType("&H" + PicString.Substring(i * 6, 6), System.UInt32))
                Next
                Dim bitmap1 As New Bitmap(PicDefine.picWidth, PicDefine.picHeight)
                Dim index1 As Integer = 0
                For j As Integer = 0 To 15
                    For i As Integer = 0 To 239
                        ' CType to Byte throws for values above 255, which sends LoadFile to its
                        ' False path.
                        PicDefine.PicData(j, i) = CType(PicDefine.ListPicDataStr(index1), Byte)
                        index1 += 1
                    Next
                Next
                For j As Integer = 0 To 15
                    For i As Integer = 0 To 239
                        For ix As Integer = 0 To 7
                            ' Bit ix of each byte sets row j × 8 + ix, with bit 0 at the top of
                            ' its band. For example, &H81 in band 0 at column 5 blackens pixels
                            ' (5,0) and (5,7).
                            bitmap1.SetPixel(i, j * 8 + ix, IIf(BitDataN(PicDefine.PicData(j, i), ix), Color.Black, Color.White))
                        Next
                    Next
                Next
                ' The old images are kept until the new bitmap is assigned to both fields. The
                ' identity check avoids disposing one shared image twice.
                Dim oldPic As Image = userPagePic, oldDefPic As Image = PicDefine.userPagePic
                userPagePic = bitmap1
                PicDefine.userPagePic = bitmap1
                isLoadPicture = True
                If oldPic IsNot Nothing Then oldPic.Dispose()
                If oldDefPic IsNot Nothing AndAlso oldDefPic IsNot oldPic Then oldDefPic.Dispose()
            End If
            ' 再把参数块的值送到当前页面
            ReadValueFlag = True
            If fr IsNot Nothing Then
                fr.Enabled = False
                fr.Enabled = True
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            xml = Nothing
        End Try
    End Function

    '看D的d1位是否为1
    Function BitDataN(ByVal D As UInt16, ByVal d1 As UInt16) As Boolean
        ' d1 is masked to 0–15. For example, D = &H0004 with d1 = 2 gives (4 >> 2) And 1 = 1,
        ' which is True.
        Return ((D >> (d1 And 15)) And 1) = 1
    End Function

    ''' <summary>
    ''' 文件中一个参数块的 Value 按顺序写入 ConfigList
    ''' </summary>
    Private Sub LoadBigConfig(ByVal BigCon As BigConfig, xmlDoc As System.Xml.XmlDocument)
        Dim i As Integer = 0
        Dim mnode As XmlNode
        ' "//" finds the first element with this name anywhere in the document, so a block Name
        ' must not match any other element name. A missing block leaves its values unchanged.
        mnode = xmlDoc.SelectSingleNode("//" + BigCon.Name)
        If (mnode Is Nothing) Then Exit Sub
        For Each node As XmlNode In mnode.ChildNodes
            ' Values fill ConfigList from index 0 in child order. Extra children are ignored, and
            ' when there are fewer, the remaining entries keep their old values.
            If i >= BigCon.ConfigList.Count Then Exit For
            ' Val turns non-numeric text into 0. A child without a Value attribute throws, and
            ' LoadFile returns False.
            BigCon.ConfigList(i).IndataValue = Val(node.Attributes("Value").Value)
            i += 1
        Next
    End Sub

    Public Overrides Sub Main_Cycle()
        ' The base cycle runs first, then Main_BigCycle, on every call.
        MyBase.Main_Cycle()
        Call Main_BigCycle()
    End Sub

    Public Overrides Function ConvertConfigFile(Filename As String, tempStr As String) As Boolean

    End Function
End Class
