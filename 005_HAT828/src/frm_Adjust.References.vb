''' <summary>
''' 校准窗口：打开时读取校准系数，显示基准值；各基准值在程序运行期间保留
''' </summary>
Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    ' 校准基准值（默认值同 InitXSValue）
    Private Shared Mains_U12 As Decimal = 380, Mains_U23 As Decimal = 380, Mains_U31 As Decimal = 380
    Private Shared Mains_U1 As Decimal = 220, Mains_U2 As Decimal = 220, Mains_U3 As Decimal = 220
    Private Shared Gen_U12 As Decimal = 380, Gen_U23 As Decimal = 380, Gen_U31 As Decimal = 380
    Private Shared Gen_U1 As Decimal = 220, Gen_U2 As Decimal = 220, Gen_U3 As Decimal = 220
    Private Shared S3_U1 As Decimal = 220
    Private Shared Load_I1 As Decimal = 500, Load_I2 As Decimal = 500, Load_I3 As Decimal = 500, Load_IN As Decimal = 500
    Private Shared Sensor_Temp As Decimal = 300, Sensor_Pressure As Decimal = 300, Sensor_Level As Decimal = 300
    Private Shared Sensor_Flexible1 As Decimal = 300, Sensor_Flexible2 As Decimal = 300
    Private Shared Voltage_B As Decimal = 27.6D, Voltage_D As Decimal = 27.6D
    Private Shared Version_No As Decimal = 1

    ''' <summary>
    ''' ReadJZData is raised first so the communication loop fetches the calibration factors; the
    ''' timer starts only after the texts and values are loaded.
    ''' </summary>
    Private Sub frm_Adjust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.ReadJZData = True
        Linguister()
        LoadXSValue()
        Timer1.Enabled = True
    End Sub
End Class
