''' <summary>
''' Shared program state: setup labels with parallel values, two WithEvents controller objects, a
''' timer, configuration and live-data buffers, and section offsets.
''' </summary>
Module Define

    Public InitStr() As String = New String() {"模块", "语言", "端口", "技术员1", "技术员2", "工程师", "Update"}
    ''' <summary>
    ''' One slot per InitStr label, indexes 0 to 6.
    ''' </summary>
    Public InitValue() As String = New String(6) {}
    Public WithEvents CurrentContr As NorleNix.Common
    Public WithEvents CurrentMonitorContr As New NorleNix.Common
    Public RunTimeH As UShort
    Public RunTimeM As UShort
    Public ComTimer As System.Timers.Timer
    Public InitConfig() As UShort
    Public IndataConfig() As UShort
    Public ModConfig() As UShort
    ''' <summary>
    ''' Upper bound 166 equals Monitor.总数, so any Monitor member is a valid index.
    ''' </summary>
    Public RealTimeData(166) As UShort
    Public Structure _Config_string
        Dim 控制器描述1 As String
        Dim 控制器描述2 As String
    End Structure
    Public BitData(11) As UShort
    Public GetName() As String
    Public InData() As UShort
    Public JZCSData() As UShort '校准参数
    Public JZSJData() As UShort '校准时间
    Public JZDataBuf() As UShort '校准控制器数据使用
    Public JZFFFFEnable As Boolean = False

#Region "---------------------运行信息枚举---------------------"
    ''' <summary>
    ''' Each offset sums the 总数 counts of the earlier sections in BigConfig order, e.g. PY_ATS 33 =
    ''' Config_ACVolt.总数, and PY_Total is 256.
    ''' </summary>
    Public Const PY_ACVolt As Integer = 0
    Public Const PY_ATS As Integer = 33
    Public Const PY_Gens As Integer = 63
    Public Const PY_Timer As Integer = 90
    Public Const PY_Load As Integer = 113
    Public Const PY_Input As Integer = 142
    Public Const PY_Output As Integer = 166
    Public Const PY_Module As Integer = 226
    Public Const PY_Total As Integer = 256
#End Region
    Public Config_string As _Config_string
End Module
