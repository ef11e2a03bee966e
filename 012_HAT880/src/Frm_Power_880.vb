''' <summary>电力监控1：与 HAT820 相同的实时数据（Frm_Power_820，1000-1039 两路电压、频率）</summary>
Public Class Frm_Power_880
    Inherits HAT820.Frm_Power_820
End Class

''' <summary>电力监控2：与 HAT820 相同的实时数据（Frm_Power_820_2，1040-1082 电流、功率、功率因数）</summary>
Public Class Frm_Power_880_2
    Inherits HAT820.Frm_Power_820_2
End Class
