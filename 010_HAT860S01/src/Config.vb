''' <summary>
''' Configuration List class
''' </summary>
Public Class Config
    Public Property Name As String
    ''' <summary>
    ''' Address and the three value properties are UShort, limited to 0 through 65535.
    ''' </summary>
    Public Property Address As UShort
    Public Property InitValue As UShort
    Public Property ModValue As UShort
    Public Property IndataValue As UShort

End Class
