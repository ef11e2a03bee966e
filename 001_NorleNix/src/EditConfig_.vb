Imports System.Windows.Forms

Namespace Global.UserControl
    ''' <summary>
    ''' 参数编辑行：名称、数值（寄存器值 / CNTScale，CNumPoint 位小数）、单位、范围
    ''' CValue 为寄存器原值，编辑后按 CNTScale 换回原值并触发 CValueChange
    ''' </summary>
    Public Class EditConfig_
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' In this control only 显示时间 changes what is shown: ShowView then formats CValue as
        ''' seconds. Every other style shows the CView text.
        ''' </summary>
        Public Enum CVType
            CView
            CViewNum
            Num
            Track
            CEdit
            显示时间
            正常显示
            _1
            _2
        End Enum

        ''' <summary>
        ''' Raised when CValue is set in code and when the user edits the box. Writes the control
        ''' makes to Num itself are kept out by the Updating guard.
        ''' </summary>
        Public Event CValueChange(ByVal sender As Object, ByVal e As EventArgs)

        Private WithEvents LblName As New Label
        Private WithEvents Num As New NumericUpDown
        Private WithEvents LblUnit As New Label
        Private WithEvents LblRange As New Label
        Private WithEvents LblView As New Label
        Private _CValue As Long
        Private _CNTScale As Double = 1
        Private _CNumRightMove As Long
        Private _CRangeRightMove As Long
        Private _CViewStyle As CVType = CVType.正常显示
        Private _CView As String = ""
        ''' <summary>
        ''' True while the control writes Num.Value itself. Num_ValueChanged then returns at once,
        ''' so a displayed value is not converted back into CValue and CValueChange is not raised a
        ''' second time.
        ''' </summary>
        Private Updating As Boolean

        Public Sub New()
            LblName.AutoSize = True
            LblUnit.AutoSize = True
            LblRange.AutoSize = True
            LblView.AutoSize = True
            Num.Width = 90
            ' Num's own limits are opened to the full Decimal range so any scaled register value
            ' can be shown. The CNumMin/CNumMax clamp is applied in Num_ValueChanged instead.
            Num.Maximum = Decimal.MaxValue
            Num.Minimum = Decimal.MinValue
            Me.Controls.AddRange(New Control() {LblName, Num, LblUnit, LblRange, LblView})
            Me.Size = New Drawing.Size(675, 29)
            DoLayout()
        End Sub

        Public Property CName As String
            Get
                Return LblName.Text
            End Get
            Set(value As String)
                LblName.Text = value
            End Set
        End Property

        ''' <summary>寄存器原值</summary>
        Public Property CValue As Long
            Get
                Return _CValue
            End Get
            Set(value As Long)
                ' The setter stores, redraws and raises CValueChange even when the value is
                ' unchanged. It applies no CNumMin/CNumMax clamp.
                _CValue = value
                ShowValue()
                RaiseEvent CValueChange(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>数值旁显示的文字</summary>
        Public Property CView As String
            Get
                Return _CView
            End Get
            Set(value As String)
                _CView = value
                ShowView()
            End Set
        End Property

        Public Property CViewStyle As CVType
            Get
                Return _CViewStyle
            End Get
            Set(value As CVType)
                _CViewStyle = value
                ShowView()
            End Set
        End Property

        Public Property CUnit As String
            Get
                Return LblUnit.Text
            End Get
            Set(value As String)
                LblUnit.Text = value
                DoLayout()
            End Set
        End Property

        Public Property CRange As String
            Get
                Return LblRange.Text
            End Get
            Set(value As String)
                LblRange.Text = value
                DoLayout()
            End Set
        End Property

        Public Property CRangeRightMove As Long
            Get
                Return _CRangeRightMove
            End Get
            Set(value As Long)
                _CRangeRightMove = value
                DoLayout()
            End Set
        End Property

        Public Property CNumRightMove As Long
            Get
                Return _CNumRightMove
            End Get
            Set(value As Long)
                _CNumRightMove = value
                DoLayout()
            End Set
        End Property

        ''' <summary>显示值 = 原值 / CNTScale</summary>
        Public Property CNTScale As Double
            Get
                Return _CNTScale
            End Get
            Set(value As Double)
                ' A zero scale is replaced by 1 so ShowValue never divides by zero. Negative
                ' scales are kept.
                If value = 0 Then value = 1
                _CNTScale = value
                ShowValue()
            End Set
        End Property

        ''' <summary>
        ''' These bound the displayed value, not the register value, and only user edits are
        ''' clamped. With CNTScale 100 and CNumMax 1, edits give register values up to 100.
        ''' </summary>
        Public Property CNumMin As Double = 0
        Public Property CNumMax As Double = 65535

        Public Property CNumPoint As Integer
            Get
                Return Num.DecimalPlaces
            End Get
            Set(value As Integer)
                Num.DecimalPlaces = value
                ShowValue()
            End Set
        End Property

        Public Property CNumIncrement As Double
            Get
                Return Num.Increment
            End Get
            Set(value As Double)
                Num.Increment = CDec(value)
            End Set
        End Property

        Public Property CTrackMin As Double
        Public Property CTrackMax As Double

        ''' <summary>编辑框中显示的值</summary>
        Public ReadOnly Property DisplayValue As Decimal
            Get
                Return Num.Value
            End Get
        End Property

        Private Sub ShowValue()
            ' Decimal Math.Round uses banker's rounding. With CValue 57, scale 100 and 2 places
            ' the box shows 0.57. With 0 places, 25 / 10 = 2.5 shows 2.
            Dim v As Decimal = Math.Round(CDec(_CValue / _CNTScale), Num.DecimalPlaces)
            Updating = True
            Num.Value = v
            Updating = False
            ShowView()
        End Sub

        Private Sub ShowView()
            If _CViewStyle = CVType.显示时间 Then
                ' The register value is shown as seconds, so 125 is shown as "2min 5s".
                LblView.Text = Global.NorleNix.SharedFun.DisplayTime_sec(CInt(_CValue))
            ElseIf _CView = "CView" Then
                LblView.Text = ""
            Else
                LblView.Text = _CView
            End If
        End Sub

        Private Sub Num_ValueChanged(sender As Object, e As EventArgs) Handles Num.ValueChanged
            If Updating Then Exit Sub
            Dim v As Decimal = Num.Value
            ' Out-of-range entries are clamped and written back under Updating, so the write-back
            ' does not re-enter this handler.
            If v < CDec(CNumMin) Then v = CDec(CNumMin)
            If v > CDec(CNumMax) Then v = CDec(CNumMax)
            If v <> Num.Value Then
                Updating = True
                Num.Value = v
                Updating = False
            End If
            ' The displayed value is turned back into a register value by multiplying by the scale
            ' and rounding. With scale 100, 0.33 becomes 33.
            _CValue = CLng(Math.Round(v * CDec(_CNTScale)))
            ShowView()
            RaiseEvent CValueChange(Me, EventArgs.Empty)
        End Sub

        Private Sub DoLayout()
            ' Num sits at x = 250 + CNumRightMove. The unit label sits 4 px to its right and the
            ' range label 60 px + CRangeRightMove to its right. The view label follows 10 px after
            ' the range label's right edge, which depends on the auto-sized range text, so the
            ' text setters run this layout again.
            Num.Location = New Drawing.Point(CInt(250 + _CNumRightMove), 3)
            LblUnit.Location = New Drawing.Point(Num.Right + 4, 7)
            LblRange.Location = New Drawing.Point(Num.Right + 60 + CInt(_CRangeRightMove), 7)
            LblView.Location = New Drawing.Point(LblRange.Right + 10, 7)
            LblName.Location = New Drawing.Point(3, 7)
        End Sub
    End Class
End Namespace
