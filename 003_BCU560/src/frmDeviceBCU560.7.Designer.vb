Partial Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CbbxP94 As System.Windows.Forms.ComboBox
    Friend WithEvents cbbxP96 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtBxP09 As System.Windows.Forms.TextBox
    Friend WithEvents ChckBxBusCloseHB As System.Windows.Forms.CheckBox
    Friend WithEvents ChckBxBusOpenHB As System.Windows.Forms.CheckBox
    Friend WithEvents cbbxP78 As System.Windows.Forms.ComboBox
    Friend WithEvents CbbxP04 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl08 As System.Windows.Forms.Label
    Friend WithEvents CbBxP08 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP08 As System.Windows.Forms.Label
    Friend WithEvents Lbl02 As System.Windows.Forms.Label
    Friend WithEvents TxtBxP02 As System.Windows.Forms.TextBox
    Friend WithEvents LblP02 As System.Windows.Forms.Label
    Friend WithEvents CbBxP03 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl03 As System.Windows.Forms.Label
    Friend WithEvents LblP03 As System.Windows.Forms.Label
    Friend WithEvents CbbxP06_dyn As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl06 As System.Windows.Forms.Label
    Friend WithEvents LblP06 As System.Windows.Forms.Label
    Friend WithEvents CbbxP06 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl16 As System.Windows.Forms.Label
    Friend WithEvents LblP16 As System.Windows.Forms.Label
    Friend WithEvents CbbxP16 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl49 As System.Windows.Forms.Label
    Friend WithEvents LblP49 As System.Windows.Forms.Label
    Friend WithEvents CbbxP49 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl48 As System.Windows.Forms.Label
    Friend WithEvents LblP48 As System.Windows.Forms.Label
    Friend WithEvents CbBxP48 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl39 As System.Windows.Forms.Label
    Friend WithEvents TxtBxP39 As System.Windows.Forms.TextBox
    Friend WithEvents LblP39 As System.Windows.Forms.Label
    Friend WithEvents Lbl50 As System.Windows.Forms.Label
    Friend WithEvents LblP50 As System.Windows.Forms.Label
    Friend WithEvents CbbxP50 As System.Windows.Forms.ComboBox

End Class
