Partial Class frmWatch820
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelOut13 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxOut13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
End Class
