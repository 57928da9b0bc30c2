Partial Class RuleForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents picRule91 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule90 As System.Windows.Forms.PictureBox
    Friend WithEvents lblR99 As System.Windows.Forms.Label
    Friend WithEvents lblR98 As System.Windows.Forms.Label
    Friend WithEvents lblR97 As System.Windows.Forms.Label
    Friend WithEvents lblR96 As System.Windows.Forms.Label
    Friend WithEvents lblR95 As System.Windows.Forms.Label
    Friend WithEvents lblR94 As System.Windows.Forms.Label
    Friend WithEvents lblR93 As System.Windows.Forms.Label
    Friend WithEvents lblR92 As System.Windows.Forms.Label
    Friend WithEvents lblR91 As System.Windows.Forms.Label
    Friend WithEvents lblR90 As System.Windows.Forms.Label
    Friend WithEvents picRule89 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule88 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule87 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule86 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule85 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule84 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule83 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule82 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule81 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule80 As System.Windows.Forms.PictureBox
    Friend WithEvents lblR89 As System.Windows.Forms.Label
    Friend WithEvents lblR88 As System.Windows.Forms.Label
    Friend WithEvents lblR87 As System.Windows.Forms.Label
    Friend WithEvents lblR86 As System.Windows.Forms.Label
    Friend WithEvents lblR85 As System.Windows.Forms.Label
    Friend WithEvents lblR84 As System.Windows.Forms.Label
    Friend WithEvents lblR83 As System.Windows.Forms.Label
    Friend WithEvents lblR82 As System.Windows.Forms.Label
    Friend WithEvents lblR81 As System.Windows.Forms.Label
    Friend WithEvents lblR80 As System.Windows.Forms.Label
    Friend WithEvents picRule127 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
