' Declares an adjustment form: the designer-generated constructor, disposal and control fields,
' plus a few private state fields. The controls fall into two parallel groups, I1 and I2, each
' with A, B, C and N rows of button, label and NumericUpDown, plus ALL and Default buttons.
' Construction must finish InitializeComponent before any field below refers to a live control,
' and Dispose tears the component container down when the form is closed or disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the controls first, so any setup added after InitializeComponent can safely touch
    ''' the fields below.
    ''' </summary>
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees the base Form releases its window handle and child controls
        ' even if disposing the container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already be gone, so only the base cleanup runs; the null check covers
            ' forms whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Holds non-visual components that need disposal with the form and may stay Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods declared with Handles attach to this button's events, and
    ''' reassigning the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents ButtonI1ALL As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ButtonI1Default As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents LabelI1A As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents LabelI1B As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents LabelI1C As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ButtonI1C As System.Windows.Forms.Button
    Friend WithEvents ButtonI1B As System.Windows.Forms.Button
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents ButtonI1A As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownI1A As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownI1C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownI1B As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblC_11 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ButtonI1N As System.Windows.Forms.Button
    Friend WithEvents LabelI1N As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownI1N As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonI2All As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents ButtonI2Default As System.Windows.Forms.Button
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents LabelI2A As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents LabelI2B As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents LabelI2C As System.Windows.Forms.Label
    Friend WithEvents ButtonI2N As System.Windows.Forms.Button
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents ButtonI2C As System.Windows.Forms.Button
    Friend WithEvents LabelI2N As System.Windows.Forms.Label
    Friend WithEvents ButtonI2B As System.Windows.Forms.Button
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents ButtonI2A As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownI2A As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownI2N As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownI2C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownI2B As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' A plain Control reference, not WithEvents, so no Handles clause can bind to it.
    ''' </summary>
    Private 电池电压Control As System.Windows.Forms.Control
    Private S3Control As System.Windows.Forms.Control

    ''' <summary>
    ''' Class-level Dim is Private in a class, and it starts as False.
    ''' </summary>
    Dim DC_Flag As Boolean = False
    ''' <summary>
    ''' UInt16 holds 0 to 65535 and stays 0 until assigned, so a negative assignment raises an
    ''' overflow.
    ''' </summary>
    Dim MainsACSystem As UInt16
    Dim GensACSystem As UInt16

End Class
