Partial Class MainForm
	Inherits System.Windows.Forms.Form
	
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dsPanel As System.Windows.Forms.Panel
    Friend WithEvents dsAddBtn As System.Windows.Forms.Button
    Friend WithEvents dsListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents dsDateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dsStartBtn As System.Windows.Forms.Button
    Friend WithEvents jgPanel As System.Windows.Forms.Panel
    Friend WithEvents jgStartBtn As System.Windows.Forms.Button
    Friend WithEvents yxPanel As System.Windows.Forms.Panel
    Friend WithEvents yxComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents yxPictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents yxPictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents yxComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents yxComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents yxComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents yxStartBtn As System.Windows.Forms.Button
    Friend WithEvents tcPanel As System.Windows.Forms.Panel
    Friend WithEvents tcLabel2 As System.Windows.Forms.Label
    Friend WithEvents tcComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents colorbtn2 As System.Windows.Forms.PictureBox
    Friend WithEvents colorbtn1 As System.Windows.Forms.PictureBox
    Friend WithEvents tcComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents tcStartBtn As System.Windows.Forms.Button
    Friend WithEvents tcButton2 As System.Windows.Forms.Button
    Friend WithEvents tcButton1 As System.Windows.Forms.Button
    Friend WithEvents tcLabel1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents closeBtn As System.Windows.Forms.PictureBox
    Friend WithEvents tcLabel0 As System.Windows.Forms.Label
    Friend WithEvents pBox As System.Windows.Forms.PictureBox
    Friend WithEvents jgComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents jgComboBox1 As System.Windows.Forms.ComboBox
End Class
