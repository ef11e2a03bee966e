' Stand-in for the TeeChart ActiveX control (AxTeeChart.AxTChart), which cannot be had here.
' It keeps only the members the curve window (005 Frm_ReadLog) calls — Series(i) with
' Active/Title/Clear/AddArray/PointValue, Axis.Left/Bottom.SetMinMax, Legend.Visible, OcxState,
' OnAfterDraw — and draws the series itself with GDI+ (line per active series, axes with their
' min/max, legend of titles). Mono's System.Windows.Forms.DataVisualization throws
' NotImplementedException, so it is not used.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace TeeChart
    ''' <summary>One curve of the chart.</summary>
    Public Interface ISeries
        Property Active As Boolean
        Property Title As String
        ReadOnly Property Color As Color
        Sub Clear()
        ''' <summary>Adds count points: y values with their x values.</summary>
        Sub AddArray(ByVal count As Integer, ByVal yValues As Object, ByVal xValues As Object)
        ReadOnly Property PointValue(ByVal index As Integer) As Double
        ReadOnly Property Count As Integer
    End Interface

    Public Interface IAxis
        Sub SetMinMax(ByVal min As Double, ByVal max As Double)
        ReadOnly Property Minimum As Double
        ReadOnly Property Maximum As Double
    End Interface

    Public Interface IAxes
        ReadOnly Property Left As IAxis
        ReadOnly Property Bottom As IAxis
    End Interface

    Public Interface ILegend
        Property Visible As Boolean
    End Interface
End Namespace

Namespace AxTeeChart
    ''' <summary>
    ''' Line chart with three series, drawn in OnPaint.
    ''' </summary>
    Public Class AxTChart
        Inherits UserControl
        Implements ISupportInitialize, TeeChart.IAxes, TeeChart.ILegend

        Public Event OnAfterDraw As EventHandler

        Private Shared ReadOnly Colors() As Color = {Color.Red, Color.Green, Color.Blue}
        Private ReadOnly SeriesList As New List(Of LineSeries)
        Private ReadOnly LeftAxis As New AxisRange(Me, 0, 100)
        Private ReadOnly BottomAxis As New AxisRange(Me, 0, 100)
        Private _legendVisible As Boolean = True

        Public Sub New()
            For i = 0 To 2
                SeriesList.Add(New LineSeries(Me, Colors(i)))
            Next
            BackColor = Color.White
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public ReadOnly Property Series(ByVal index As Integer) As TeeChart.ISeries
            Get
                Return SeriesList(index)
            End Get
        End Property

        Public ReadOnly Property Axis As TeeChart.IAxes
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Legend As TeeChart.ILegend
            Get
                Return Me
            End Get
        End Property

        Private ReadOnly Property LeftOf As TeeChart.IAxis Implements TeeChart.IAxes.Left
            Get
                Return LeftAxis
            End Get
        End Property

        Private ReadOnly Property BottomOf As TeeChart.IAxis Implements TeeChart.IAxes.Bottom
            Get
                Return BottomAxis
            End Get
        End Property

        Private Property LegendVisible As Boolean Implements TeeChart.ILegend.Visible
            Get
                Return _legendVisible
            End Get
            Set(value As Boolean)
                _legendVisible = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The ActiveX control's saved state; not used.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property OcxState As AxHost.State

        ''' <summary>
        ''' Both ISupportInitialize methods are empty here. The wrapper generated for an ActiveX
        ''' control derives from AxHost, which uses BeginInit and EndInit to finish setting up the
        ''' hosted control. This class is a plain UserControl with no hosted control, so the
        ''' designer's calls have no effect.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Plot area inside the margins for axis labels and legend.</summary>
        Public ReadOnly Property PlotArea As Rectangle
            Get
                Return New Rectangle(50, 10, Math.Max(1, Width - 60 - If(_legendVisible, 110, 0)), Math.Max(1, Height - 40))
            End Get
        End Property

        ''' <summary>Screen position of a value pair on the current axes.</summary>
        Public Function ToScreen(ByVal x As Double, ByVal y As Double) As PointF
            Dim r = PlotArea
            Dim dx = If(BottomAxis.Maximum = BottomAxis.Minimum, 1, BottomAxis.Maximum - BottomAxis.Minimum)
            Dim dy = If(LeftAxis.Maximum = LeftAxis.Minimum, 1, LeftAxis.Maximum - LeftAxis.Minimum)
            Return New PointF(CSng(r.Left + (x - BottomAxis.Minimum) / dx * r.Width), CSng(r.Bottom - (y - LeftAxis.Minimum) / dy * r.Height))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics, r = PlotArea
            g.DrawRectangle(Pens.Black, r)
            g.DrawString(Format(LeftAxis.Maximum, "0.##"), Font, Brushes.Black, 2, r.Top)
            g.DrawString(Format(LeftAxis.Minimum, "0.##"), Font, Brushes.Black, 2, r.Bottom - Font.Height)
            g.DrawString(Format(BottomAxis.Minimum, "0.##"), Font, Brushes.Black, r.Left, r.Bottom + 2)
            g.DrawString(Format(BottomAxis.Maximum, "0.##"), Font, Brushes.Black, r.Right - 30, r.Bottom + 2)
            Dim oldClip = g.Clip
            g.SetClip(r)
            For Each s In SeriesList
                If s.Active AndAlso s.Count > 1 Then
                    Using p As New Pen(s.Color, 2)
                        g.DrawLines(p, s.Points.ConvertAll(Function(pt) ToScreen(pt.Key, pt.Value)).ToArray())
                    End Using
                End If
            Next
            g.Clip = oldClip
            If _legendVisible Then
                Dim y = r.Top
                For Each s In SeriesList
                    If s.Active Then
                        Using b As New SolidBrush(s.Color)
                            g.FillRectangle(b, r.Right + 10, y + 4, 12, 6)
                        End Using
                        g.DrawString(s.Title, Font, Brushes.Black, r.Right + 26, y)
                        y += Font.Height + 4
                    End If
                Next
            End If
            RaiseEvent OnAfterDraw(Me, EventArgs.Empty)
        End Sub

        Private Class LineSeries
            Implements TeeChart.ISeries
            Private ReadOnly Owner As AxTChart
            Private ReadOnly _color As Color
            Private _active As Boolean = True
            Private _title As String = ""
            Public ReadOnly Points As New List(Of KeyValuePair(Of Double, Double))

            Public Sub New(ByVal owner As AxTChart, ByVal color As Color)
                Me.Owner = owner
                _color = color
            End Sub

            Public Property Active As Boolean Implements TeeChart.ISeries.Active
                Get
                    Return _active
                End Get
                Set(value As Boolean)
                    _active = value
                    Owner.Invalidate()
                End Set
            End Property

            Public Property Title As String Implements TeeChart.ISeries.Title
                Get
                    Return _title
                End Get
                Set(value As String)
                    _title = value
                    Owner.Invalidate()
                End Set
            End Property

            Public ReadOnly Property Color As Color Implements TeeChart.ISeries.Color
                Get
                    Return _color
                End Get
            End Property

            Public Sub Clear() Implements TeeChart.ISeries.Clear
                Points.Clear()
                Owner.Invalidate()
            End Sub

            Public Sub AddArray(ByVal count As Integer, ByVal yValues As Object, ByVal xValues As Object) Implements TeeChart.ISeries.AddArray
                Dim ys = DirectCast(yValues, Array), xs = DirectCast(xValues, Array)
                For i = 0 To count - 1
                    Points.Add(New KeyValuePair(Of Double, Double)(Convert.ToDouble(xs.GetValue(i)), Convert.ToDouble(ys.GetValue(i))))
                Next
                Owner.Invalidate()
            End Sub

            Public ReadOnly Property PointValue(ByVal index As Integer) As Double Implements TeeChart.ISeries.PointValue
                Get
                    Return Points(index).Value
                End Get
            End Property

            Public ReadOnly Property Count As Integer Implements TeeChart.ISeries.Count
                Get
                    Return Points.Count
                End Get
            End Property
        End Class

        Private Class AxisRange
            Implements TeeChart.IAxis
            Private ReadOnly Owner As AxTChart
            Private _min As Double, _max As Double

            Public Sub New(ByVal owner As AxTChart, ByVal min As Double, ByVal max As Double)
                Me.Owner = owner
                _min = min
                _max = max
            End Sub

            Public Sub SetMinMax(ByVal min As Double, ByVal max As Double) Implements TeeChart.IAxis.SetMinMax
                _min = min
                _max = max
                Owner.Invalidate()
            End Sub

            Public ReadOnly Property Minimum As Double Implements TeeChart.IAxis.Minimum
                Get
                    Return _min
                End Get
            End Property

            Public ReadOnly Property Maximum As Double Implements TeeChart.IAxis.Maximum
                Get
                    Return _max
                End Get
            End Property
        End Class
    End Class
End Namespace
