''' <summary>
''' PLC 逻辑条件节点：上方显示条件源，下方显示比较条件（Mod_PLCReadWrite.RestoreNode 填写）
''' </summary>
Public Class PLC_Condition_Node
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Both labels are created with the control and are public, so outside code sets their text
    ''' directly. The control never reads its own fields below.
    ''' </summary>
    Public LblTop As New Label
    Public LblBottom As New Label
    ''' <summary>
    ''' The remaining fields hold the settings of the condition. Nothing here ties them to the label
    ''' texts, so the code that builds or restores a node must keep the two in step.
    ''' </summary>
    Public NodeType As Enum_NodeType
    Public NodeConditionType As Enum_NodeConditionType
    Public Source As Integer
    Public Counter As Integer
    Public Timer As Integer
    Public Instrument As Integer
    Public InstrumentOperator_ID As Integer
    Public Operator_Value1 As Integer
    Public Operator_Value2 As Integer
    Public VariableNum As Integer
    Public VariableOperator_ID As Integer
    Public VariableValue1 As Long
    Public VariableValue2 As Long
    Public StartTime As Integer
    Public EndTime As Integer
    Public DayOfWeek As Integer
    Public DayOfMonth As Long
    Public WeekInMonth As Integer
    Public Month As Integer
    Public Year As Integer
    Public Buttons As Integer
    Public Parameter_Address As Integer

    ''' <summary>
    ''' The control has a fixed size of 160 by 40. The top label covers rows 0 to 17 and the bottom
    ''' one rows 20 to 37. AutoSize is off so these bounds stay fixed whatever text is set later.
    ''' </summary>
    Public Sub New()
        LblTop.AutoSize = False
        LblBottom.AutoSize = False
        LblTop.SetBounds(0, 0, 160, 18)
        LblBottom.SetBounds(0, 20, 160, 18)
        LblTop.TextAlign = ContentAlignment.MiddleCenter
        LblBottom.TextAlign = ContentAlignment.MiddleCenter
        Me.Controls.AddRange(New Control() {LblTop, LblBottom})
        Me.Size = New Size(160, 40)
    End Sub
End Class
