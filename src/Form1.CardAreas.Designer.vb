Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents QSLUr_PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents QSL_PictureBoxM1 As System.Windows.Forms.PictureBox
    Friend WithEvents QSLRIG_PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents QSL_PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents QSL_PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents QSL_PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents QSL_PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents QSL_PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents QSL_PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents QSL_PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents QSL_PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents QSL_PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents QSL_PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents QSLRem_PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents QTH_PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents QSLGL_PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents QSLMy_PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents QSLCof_PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents QSLMy_NumericUpDown1 As NumericUpDown
    Friend WithEvents P1_W_NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
End Class
