Partial Class frmWatch828
    Inherits System.Windows.Forms.Form

    Friend WithEvents PicLed3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicLed1 As System.Windows.Forms.PictureBox
    Friend WithEvents PM1 As System.Windows.Forms.PictureBox
    Friend WithEvents PM2 As System.Windows.Forms.PictureBox
    Friend WithEvents Led1 As System.Windows.Forms.PictureBox
    Friend WithEvents Led2 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonG2Stop As System.Windows.Forms.Button
    Friend WithEvents ButtonG2Start As System.Windows.Forms.Button
    Friend WithEvents LabelOut12 As System.Windows.Forms.Label
    Friend WithEvents LabelOut11 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxOut12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOut11 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonM1 As System.Windows.Forms.Button
    Friend WithEvents ButtonM2 As System.Windows.Forms.Button
    Friend WithEvents ButtonMO As System.Windows.Forms.Button
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox56 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel_BTN1 As System.Windows.Forms.Panel
    Friend WithEvents Panel_BTN2 As System.Windows.Forms.Panel
    Friend WithEvents Panel_BTN3 As System.Windows.Forms.Panel
    Friend WithEvents Panel_BTN4 As System.Windows.Forms.Panel
    Friend WithEvents ButtonG0Start As System.Windows.Forms.Button
    Friend WithEvents ButtonG0Stop As System.Windows.Forms.Button
    Friend WithEvents Panel_BTN5 As System.Windows.Forms.Panel
    Friend WithEvents Panel_BTN6 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
