Partial Class frmWatch_832
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents S1Start As System.Windows.Forms.Button
    Friend WithEvents S1Stop As System.Windows.Forms.Button
    Friend WithEvents S2Start As System.Windows.Forms.Button
    Friend WithEvents S2Stop As System.Windows.Forms.Button
    Friend WithEvents S3Start As System.Windows.Forms.Button
    Friend WithEvents S3Stop As System.Windows.Forms.Button
    Friend WithEvents S3Master As System.Windows.Forms.Button
    Friend WithEvents S2Master As System.Windows.Forms.Button
    Friend WithEvents S1Master As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
