Partial Class frmWatch_833
    Inherits System.Windows.Forms.Form

    Friend WithEvents S3Start As System.Windows.Forms.Button
    Friend WithEvents S3Stop As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
End Class
