Partial Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    Friend WithEvents TxtBxDiagStep As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TxtBxDiagErrorcode2 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TxtBxDiagErrorcode1 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents CbBxErrorInputs2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents CbBxErrorInputs1 As System.Windows.Forms.ComboBox
    Friend WithEvents CbBxInputCaptions As System.Windows.Forms.ComboBox
    Friend WithEvents BtnDiag1 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag3 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag2 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag10 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag9 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag8 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag7 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag6 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag5 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag4 As System.Windows.Forms.Button
    Friend WithEvents LstBxErrorInputs1 As System.Windows.Forms.ListBox
    Friend WithEvents LstBxErrorInputs2 As System.Windows.Forms.ListBox
    Friend WithEvents TxtBxRestlaufzeit As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxP60 As System.Windows.Forms.TextBox
    Friend WithEvents LblP60 As System.Windows.Forms.Label
    Friend WithEvents Lbl60 As System.Windows.Forms.Label
    Friend WithEvents LblP22Limits As System.Windows.Forms.Label
    Friend WithEvents TbPgBusmodul As System.Windows.Forms.TabPage
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TxtBxCodierschalter As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TxtBxNetworkname As System.Windows.Forms.TextBox
    Friend WithEvents PanelOnline As System.Windows.Forms.Panel
    Friend WithEvents GrpBxDevicename As System.Windows.Forms.GroupBox
    Friend WithEvents BtnWriteKdName As System.Windows.Forms.Button
    Friend WithEvents BtnReadKdName As System.Windows.Forms.Button
    Friend WithEvents LblKundenName As System.Windows.Forms.Label
    Friend WithEvents TxtBxKundenName As System.Windows.Forms.TextBox
    Friend WithEvents BtnSaveStat As System.Windows.Forms.Button
    Friend WithEvents LblRestlaufzeit As System.Windows.Forms.Label
    Friend WithEvents GrpBxParasFile As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnLoad As System.Windows.Forms.Button
    Friend WithEvents GrpBxParaTool As System.Windows.Forms.GroupBox
    Friend WithEvents BtnValidateParas As System.Windows.Forms.Button
    Friend WithEvents BtnSetDefaultParas As System.Windows.Forms.Button
    Friend WithEvents GrpBxParasDev As System.Windows.Forms.GroupBox
    Friend WithEvents BtnParasWrite As System.Windows.Forms.Button
    Friend WithEvents BtnParasRead As System.Windows.Forms.Button
    Friend WithEvents CbBxCounterTexts As System.Windows.Forms.ComboBox
    Friend WithEvents CbBxFcodesTexts As System.Windows.Forms.ComboBox
    Friend WithEvents ProgressBarUserStat As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBarStat As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnHWConfig As System.Windows.Forms.Button
    Friend WithEvents LblFw As System.Windows.Forms.Label
    Friend WithEvents CbBxFW As System.Windows.Forms.ComboBox
    Friend WithEvents GrpBxBCS3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnLoadBCS3 As System.Windows.Forms.Button
    Friend WithEvents BtnWriteHWParas As System.Windows.Forms.Button

    Public Event frmGotFocus As frmGotFocusEventHandler
End Class
