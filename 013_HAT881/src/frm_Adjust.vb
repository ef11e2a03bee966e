' Declares the controls of a Windows form: two matching sets of A, B, C and N buttons, labels and
' NumericUpDown boxes, tagged I1 and I2, plus group boxes, a date picker, a flow panel and a
' panel. The constructor calls InitializeComponent. Dispose frees the components container before
' handing off to the base Form. Five private fields hold extra state next to the controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Adjust
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form cleanup runs even if disposing the container
        ' throws.
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched. components can be Nothing when the form holds no container-owned
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs last so the base class releases the window handle after the owned
            ' components are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields. Assigning a new control to a field
    ''' moves its handlers off the old control and onto the new one.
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
    ''' <summary>
    ''' A NumericUpDown's Value is a Decimal held within its Minimum..Maximum range, so code reading
    ''' these boxes gets Decimal, not Integer.
    ''' </summary>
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
    ''' <summary>
    ''' This starts the I2 set, which mirrors the I1 set name for name. VB identifiers are
    ''' case-insensitive, so ButtonI2All and ButtonI1ALL differ only in their tag.
    ''' </summary>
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
    ''' Class-level Dim fields are Private. These are typed as the base Control so any control can
    ''' be stored, and they stay Nothing until assigned.
    ''' </summary>
    Dim 电池电压Control As System.Windows.Forms.Control
    Dim S3Control As System.Windows.Forms.Control
    ''' <summary>
    ''' Each new form instance starts with this flag False.
    ''' </summary>
    Dim DC_Flag As Boolean = False

    ''' <summary>
    ''' UShort holds 0 to 65535 and starts at 0. With VB's default overflow checking, assigning a
    ''' negative value or one above 65535 raises OverflowException.
    ''' </summary>
    Dim MainsACSystem As UShort
    Dim GensACSystem As UShort

    ''' <summary>
    ''' Other code in this class that uses the control fields must run after InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
