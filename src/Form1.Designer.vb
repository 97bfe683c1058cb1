Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PicJiki1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki1_Bkf00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki2_Bkf00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki3_Bkf00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki4 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki4_Bkf00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki2_Bfr00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki2_Bfr00_Bkf00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki3_Bfr00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki3_Bfr00_Bkf00 As System.Windows.Forms.PictureBox
End Class
