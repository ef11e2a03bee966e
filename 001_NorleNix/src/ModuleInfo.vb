Partial Public Class Common
    ''' <summary>
    ''' 模块信息（9900 起 19 字）：第 16 字为机型代码（getContrType），第 5 字为软件版本
    ''' </summary>
    Public Shared Sub SetModuleInfo(ByVal info() As UShort)
        ' At most ModuleData.Length words are copied. A shorter info array leaves the later
        ' entries as they were.
        Array.Copy(info, ModuleData, Math.Min(info.Length, ModuleData.Length))
        ' Word 16 gives the controller type, and word 5 fills all three version fields.
        ContrMonitorName = getContrType(ModuleData(16))
        ContrMonitorSofVersionInt = ModuleData(5)
        ContrMonitorSofVersionNum = ModuleData(5)
        SofVersion = ModuleData(5)
    End Sub
End Class
