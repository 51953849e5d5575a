Partial Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    Friend WithEvents BtnDiag10 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag9 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag8 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag7 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag6 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag5 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag4 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag3 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag2 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag1 As System.Windows.Forms.Button
    Friend WithEvents GrpBxDiagHist As System.Windows.Forms.GroupBox
    Friend WithEvents LstBxErrorInputs2 As System.Windows.Forms.ListBox
    Friend WithEvents LstBxErrorInputs1 As System.Windows.Forms.ListBox
    Friend WithEvents CbBxInputCaptions As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents CbBxErrorInputs2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents CbBxErrorInputs1 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtBxDiagErrorcode2 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TxtBxDiagErrorcode1 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TxtBxDiagStep As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents CbBxCounterTexts As System.Windows.Forms.ComboBox
    Friend WithEvents PanelUserErrors1 As System.Windows.Forms.Panel
    Friend WithEvents CbBxFcodesTexts As System.Windows.Forms.ComboBox
    Friend WithEvents ProgressBarUserStat As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBarStat As System.Windows.Forms.ProgressBar
    Friend WithEvents ChckBxFlamme2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChckBxFremdlicht2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxMenox As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxStart2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxBetrieb2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxBetrieb1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxLuftHL As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxBetr_Stoer As System.Windows.Forms.CheckBox
    Friend WithEvents cbbxP09 As System.Windows.Forms.ComboBox
    Friend WithEvents ChckBxPurgeHB As System.Windows.Forms.CheckBox
    Friend WithEvents ChckBxMenoxHB As System.Windows.Forms.CheckBox
    Friend WithEvents ChckBxStart2HB As System.Windows.Forms.CheckBox
    Friend WithEvents PanelOnline As System.Windows.Forms.Panel
    Friend WithEvents BtnSaveStat As System.Windows.Forms.Button
    Friend WithEvents GrpBxParaTool As System.Windows.Forms.GroupBox
    Friend WithEvents GrpBxParasDev As System.Windows.Forms.GroupBox
    Friend WithEvents BtnParasRead As System.Windows.Forms.Button
    Friend WithEvents BtnValidateParas As System.Windows.Forms.Button
    Friend WithEvents BtnSetDefaultParas As System.Windows.Forms.Button
    Friend WithEvents GrpBxParasFile As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnLoad As System.Windows.Forms.Button
End Class
