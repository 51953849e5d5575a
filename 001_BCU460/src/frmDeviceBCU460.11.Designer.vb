Imports System.Windows.Forms


Partial Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage


    Friend WithEvents lblF001b As System.Windows.Forms.Label
    Friend WithEvents CbBxF004 As System.Windows.Forms.ComboBox
    Friend WithEvents CbBxF003 As System.Windows.Forms.ComboBox
    Friend WithEvents CbBxF002_dyn As System.Windows.Forms.ComboBox
    Friend WithEvents CbBxF001 As System.Windows.Forms.ComboBox
    Friend WithEvents lblA081 As System.Windows.Forms.Label
    Friend WithEvents cbBxA081 As System.Windows.Forms.ComboBox
    Friend WithEvents lblA081b As System.Windows.Forms.Label
    Friend WithEvents lblA075 As System.Windows.Forms.Label
    Friend WithEvents LblA080 As System.Windows.Forms.Label
    Friend WithEvents cbbxA075 As System.Windows.Forms.ComboBox
    Friend WithEvents lblA075b As System.Windows.Forms.Label
    Friend WithEvents cbbxA080 As System.Windows.Forms.ComboBox
    Friend WithEvents lblA080b As System.Windows.Forms.Label
    Friend WithEvents txtBxParaComGA As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtBxParaComNM As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtBxParaComIP As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TBNetzwerkname As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CbBxUserOutputCounter As System.Windows.Forms.ComboBox

    Friend WithEvents GrpBxOutputCounter As myGroupbox
    Friend WithEvents lblF005b As System.Windows.Forms.Label
    Friend WithEvents CbBxF005 As System.Windows.Forms.ComboBox
    Friend WithEvents lblF006b As System.Windows.Forms.Label
    Friend WithEvents CbBxF006 As System.Windows.Forms.ComboBox
    Friend WithEvents TbPgPara_outputmodule As System.Windows.Forms.TabPage
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents CbBxID As System.Windows.Forms.ComboBox
    Friend WithEvents lblO3 As System.Windows.Forms.Label
    Friend WithEvents CbBxO3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblO2 As System.Windows.Forms.Label
    Friend WithEvents CbBxO2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblO1 As System.Windows.Forms.Label
    Friend WithEvents CbBxO1 As System.Windows.Forms.ComboBox
    Friend WithEvents ProcessValues As System.Windows.Forms.TabPage
    Friend WithEvents btnIO_Full As System.Windows.Forms.Button
    Friend WithEvents btnIO_VISO As System.Windows.Forms.Button
    Friend WithEvents LblRestlaufzeit As System.Windows.Forms.Label
    Friend WithEvents TxtBxRestlaufzeit As System.Windows.Forms.TextBox
    Friend WithEvents RTBxAnzeige As System.Windows.Forms.RichTextBox
    Friend WithEvents TxtBxFlammenstrom2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxFlammenstrom As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GrpBxHB As myGroupbox

    Friend WithEvents CbBxKlappeJust As System.Windows.Forms.ComboBox
    Friend WithEvents ChkBxDownDown As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxUpDown As System.Windows.Forms.CheckBox
    Friend WithEvents GrpBxHBModeSoll As System.Windows.Forms.GroupBox
    Friend WithEvents RBtnEingaengeSimulieren As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnKlappeJustieren As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnAnlaufAnsteuern As System.Windows.Forms.RadioButton
    Friend WithEvents BtnHBReset As System.Windows.Forms.Button
    Friend WithEvents BtnHBDown As System.Windows.Forms.Button
    Friend WithEvents BtnHBUp As System.Windows.Forms.Button
    Friend WithEvents BtnHBBack As System.Windows.Forms.Button
    Friend WithEvents BtnHBOK As System.Windows.Forms.Button
    Friend WithEvents BtnDeactivateHB As System.Windows.Forms.Button
End Class
