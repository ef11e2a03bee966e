' 用户设置：曲线分析窗口选中的三条曲线（-1 表示未选），程序运行期间保持
Namespace My
    ''' <summary>
    ''' These are plain properties with no load or save code, so each one starts at -1 every time
    ''' the program runs.
    ''' </summary>
    Friend Class MySettings
        Public Property Series0 As Integer = -1
        Public Property Series1 As Integer = -1
        Public Property Series2 As Integer = -1
    End Class

    Friend Module MySettingsProperty
        ''' <summary>
        ''' A single instance is created when the module loads, and My.Settings always returns it,
        ''' so every window shares the same selections.
        ''' </summary>
        Private ReadOnly _settings As New MySettings
        Friend ReadOnly Property Settings As MySettings
            Get
                Return _settings
            End Get
        End Property
    End Module
End Namespace
