' Declares an adjustment form's controls as WithEvents fields together with five private state
' fields, constructs the form, and disposes its component container when the form is disposed
' explicitly. The controls are grouped by name into sets such as UA1 to UCA1, UA2 to UCA2, I1A to
' I1N and I2A to I2N, each with a Default and an All button. All fields are Nothing until the
' constructor's InitializeComponent call, so no code may read them earlier. Under Option Strict
' On, storing a Decimal NumericUpDown.Value into a UInt16 field needs an explicit conversion such
' as CUShort.
Option Strict On
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clause on a handler follows the field:
    ''' assigning a new control unhooks the handler from the old one and hooks it to the new one.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls pair up by suffix, for example NumericUpDownUB1 with LabelUB1 and ButtonUB1, while
    ''' line-pair sets use shorter labels, so NumericUpDownUBC1 goes with ButtonUBC1 and LabelBC1.
    ''' </summary>
    Friend WithEvents NumericUpDownUA1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownUC1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownUB1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelUC1 As System.Windows.Forms.Label
    Friend WithEvents LabelUB1 As System.Windows.Forms.Label
    Friend WithEvents LabelUA1 As System.Windows.Forms.Label
    Friend WithEvents ButtonUA1 As System.Windows.Forms.Button
    Friend WithEvents ButtonUC1 As System.Windows.Forms.Button
    Friend WithEvents ButtonUB1 As System.Windows.Forms.Button
    Friend WithEvents ButtonUAB1 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownUAB1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabelAB1 As System.Windows.Forms.Label
    Friend WithEvents ButtonU1Default As System.Windows.Forms.Button
    ''' <summary>
    ''' Tick of a Windows Forms timer is raised on the UI thread, which allows direct control access
    ''' but freezes the form for as long as the handler takes.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ButtonU1All As System.Windows.Forms.Button
    ''' <summary>
    ''' This field shadows the Visual Basic Err object throughout the class, so Err here always
    ''' means the ErrorProvider.
    ''' </summary>
    Friend WithEvents Err As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonUCA1 As System.Windows.Forms.Button
    Friend WithEvents ButtonUBC1 As System.Windows.Forms.Button
    Friend WithEvents LabelCA1 As System.Windows.Forms.Label
    Friend WithEvents LabelBC1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownUCA1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownUBC1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonU2All As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ButtonU2Default As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LabelA2 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LabelB2 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LabelC2 As System.Windows.Forms.Label
    Friend WithEvents ButtonUCA2 As System.Windows.Forms.Button
    Friend WithEvents ButtonUBC2 As System.Windows.Forms.Button
    Friend WithEvents ButtonUAB2 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ButtonUC2 As System.Windows.Forms.Button
    Friend WithEvents LabelCA2 As System.Windows.Forms.Label
    Friend WithEvents LabelBC2 As System.Windows.Forms.Label
    Friend WithEvents LabelAB2 As System.Windows.Forms.Label
    Friend WithEvents ButtonUB2 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ButtonUA2 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownUA2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownUCA2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownUBC2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownUAB2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownUC2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownUB2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' ButtonI1ALL and ButtonI1All are one and the same identifier to the VB compiler, because
    ''' names are case-insensitive.
    ''' </summary>
    Friend WithEvents ButtonI1ALL As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ButtonI1Default As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    ''' <summary>
    ''' Current sets carry an extra N trio (NumericUpDownI1N, LabelI1N, ButtonI1N) beyond A, B and
    ''' C, which the U sets lack.
    ''' </summary>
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
    ''' Declared as plain Control, so reaching a member of a specific control type requires an
    ''' explicit cast under Option Strict.
    ''' </summary>
    Private 电池电压Control As Control
    Private S3Control As Control
    ''' <summary>
    ''' The initializer runs before the constructor body, so DC_Flag is False by the time
    ''' InitializeComponent runs.
    ''' </summary>
    Private DC_Flag As Boolean = False

    ''' <summary>
    ''' UInt16 limits these values to 0 through 65535, and converting 70000 or -1 with CUShort
    ''' throws OverflowException instead of wrapping.
    ''' </summary>
    Private MainsACSystem As UInt16
    Private GensACSystem As UInt16

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Form is disposed even when disposing the container fails, so
        ' native resources are not left behind.
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched, so the container is released only when Dispose is called explicitly.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposes every control in its Controls collection, which covers the
            ' WithEvents control fields.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
