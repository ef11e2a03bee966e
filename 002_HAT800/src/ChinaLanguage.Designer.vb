Option Compare Text
Option Explicit On

Partial Public Class ChinaLanguage
    Inherits System.Windows.Forms.Form
End Class
