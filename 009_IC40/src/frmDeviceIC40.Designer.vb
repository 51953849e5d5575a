Partial Class frmDeviceIC40
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblLimitDirection = New System.Windows.Forms.Label()
        Me.TC = New System.Windows.Forms.TabControl()
        Me.ProcessValues = New System.Windows.Forms.TabPage()
        Me.btnManRestart = New System.Windows.Forms.Button()
        Me.grpBxManPos = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnManPosSet = New System.Windows.Forms.Button()
        Me.btnManPosFastDec = New System.Windows.Forms.Button()
        Me.btnManPosSlowDec = New System.Windows.Forms.Button()
        Me.lblManLowPos = New System.Windows.Forms.Label()
        Me.lblManMidPos = New System.Windows.Forms.Label()
        Me.btnManPosMedDec = New System.Windows.Forms.Button()
        Me.lblManHighPos = New System.Windows.Forms.Label()
        Me.btnSetHigh = New System.Windows.Forms.Button()
        Me.btnManPosSlowInc = New System.Windows.Forms.Button()
        Me.btnSetLow = New System.Windows.Forms.Button()
        Me.btnSetMid = New System.Windows.Forms.Button()
        Me.btnManPosFastInc = New System.Windows.Forms.Button()
        Me.btnManPosDeak = New System.Windows.Forms.Button()
        Me.txtBxManMidPos = New System.Windows.Forms.TextBox()
        Me.btnManPosGoToPos = New System.Windows.Forms.Button()
        Me.txtBxManHighPos = New System.Windows.Forms.TextBox()
        Me.txtBxManLowPos = New System.Windows.Forms.TextBox()
        Me.btnManPosMedInc = New System.Windows.Forms.Button()
        Me.txtBxManPos = New System.Windows.Forms.TextBox()
        Me.grpBxManInSim = New System.Windows.Forms.GroupBox()
        Me.lblProcManSim = New System.Windows.Forms.Label()
        Me.cBxManDI2 = New System.Windows.Forms.CheckBox()
        Me.cBxManDI1 = New System.Windows.Forms.CheckBox()
        Me.btnManSimGoToPos = New System.Windows.Forms.Button()
        Me.btnManDeaktSimIN = New System.Windows.Forms.Button()
        Me.btnMan_plus008 = New System.Windows.Forms.Button()
        Me.btnMan_plus033 = New System.Windows.Forms.Button()
        Me.btnMan_minus033 = New System.Windows.Forms.Button()
        Me.btnMan_minus008 = New System.Windows.Forms.Button()
        Me.txtBxManSimIn = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grpBxCommissioning = New System.Windows.Forms.GroupBox()
        Me.grpBxCalBVA = New System.Windows.Forms.GroupBox()
        Me.lblCalBVAopen2 = New System.Windows.Forms.Label()
        Me.lblCalBVAclose2 = New System.Windows.Forms.Label()
        Me.lblCalBVAopen1 = New System.Windows.Forms.Label()
        Me.lblCalBVAclose1 = New System.Windows.Forms.Label()
        Me.btnCalPosFastDec = New System.Windows.Forms.Button()
        Me.btnCalPosSlowDec = New System.Windows.Forms.Button()
        Me.btnCalPosMedDec = New System.Windows.Forms.Button()
        Me.btnCalPosSlowInc = New System.Windows.Forms.Button()
        Me.btnCalPosFastInc = New System.Windows.Forms.Button()
        Me.btnCalPosMedInc = New System.Windows.Forms.Button()
        Me.btnCalSetNullPos = New System.Windows.Forms.Button()
        Me.grpBxDevelIntRef = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.grpBxCalibAI = New System.Windows.Forms.GroupBox()
        Me.txtBxCalAnaIN = New System.Windows.Forms.TextBox()
        Me.btnCal20mA = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.btnCal4mA = New System.Windows.Forms.Button()
        Me.grpBxCalibNull = New System.Windows.Forms.GroupBox()
        Me.lblCalibStatus2 = New System.Windows.Forms.Label()
        Me.cbBxCalibStatusTmp = New System.Windows.Forms.ComboBox()
        Me.btnCalStop = New System.Windows.Forms.Button()
        Me.btnCalStart = New System.Windows.Forms.Button()
        Me.grpBxCalDrive = New System.Windows.Forms.GroupBox()
        Me.rbBVA = New System.Windows.Forms.RadioButton()
        Me.rbBVH = New System.Windows.Forms.RadioButton()
        Me.grpBxPositon = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblProcPos = New System.Windows.Forms.Label()
        Me.lblProcISTValue = New System.Windows.Forms.Label()
        Me.lblProcSOLLValue = New System.Windows.Forms.Label()
        Me.btnManPos = New System.Windows.Forms.Button()
        Me.txtBxSollPosGrd = New System.Windows.Forms.TextBox()
        Me.txtBxIstPosGrd = New System.Windows.Forms.TextBox()
        Me.txtBxSollPosProz = New System.Windows.Forms.TextBox()
        Me.txtBxIstPosProz = New System.Windows.Forms.TextBox()
        Me.grpBxOut = New System.Windows.Forms.GroupBox()
        Me.pctBxOut2 = New System.Windows.Forms.PictureBox()
        Me.pctBxOut1 = New System.Windows.Forms.PictureBox()
        Me.lblRO2 = New System.Windows.Forms.Label()
        Me.lblRO1 = New System.Windows.Forms.Label()
        Me.grpBxIn = New System.Windows.Forms.GroupBox()
        Me.lblProcPrio = New System.Windows.Forms.Label()
        Me.btnManSimIN = New System.Windows.Forms.Button()
        Me.lblNegDI2 = New System.Windows.Forms.Label()
        Me.lblNegDI1 = New System.Windows.Forms.Label()
        Me.lblAnaIN = New System.Windows.Forms.Label()
        Me.txtBxAnaIN = New System.Windows.Forms.TextBox()
        Me.pctBxDigIN2 = New System.Windows.Forms.PictureBox()
        Me.pctBxDigIN1 = New System.Windows.Forms.PictureBox()
        Me.lblDigIN1 = New System.Windows.Forms.Label()
        Me.lblDigIN2 = New System.Windows.Forms.Label()
        Me.grpBxStatus = New System.Windows.Forms.GroupBox()
        Me.lblActorPos = New System.Windows.Forms.Label()
        Me.cbBxCalibStatus = New System.Windows.Forms.ComboBox()
        Me.txtBxWarning = New System.Windows.Forms.TextBox()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.pctBxNull = New System.Windows.Forms.PictureBox()
        Me.pctBxCalibration = New System.Windows.Forms.PictureBox()
        Me.prgBrPosition = New System.Windows.Forms.ProgressBar()
        Me.pctBxManualMode = New System.Windows.Forms.PictureBox()
        Me.lblHandbetrieb = New System.Windows.Forms.Label()
        Me.lblDevicState = New System.Windows.Forms.Label()
        Me.lblKalibration = New System.Windows.Forms.Label()
        Me.cbBxBetriebsStatus = New System.Windows.Forms.ComboBox()
        Me.lblNullabgleich = New System.Windows.Forms.Label()
        Me.CbbxGeraeteStatus = New System.Windows.Forms.ComboBox()
        Me.lblTemperature = New System.Windows.Forms.Label()
        Me.TxtBxFCode = New System.Windows.Forms.TextBox()
        Me.lblFCode = New System.Windows.Forms.Label()
        Me.txtBxtemperature = New System.Windows.Forms.TextBox()
        Me.lblOpState = New System.Windows.Forms.Label()
        Me.TbPgParameters = New System.Windows.Forms.TabPage()
        Me.GrpBxParasFile = New System.Windows.Forms.GroupBox()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnLoad = New System.Windows.Forms.Button()
        Me.GrpBxParaTool = New System.Windows.Forms.GroupBox()
        Me.BtnValidateParas = New System.Windows.Forms.Button()
        Me.BtnSetDefaultParas = New System.Windows.Forms.Button()
        Me.GrpBxParasDev = New System.Windows.Forms.GroupBox()
        Me.BtnParasWrite = New System.Windows.Forms.Button()
        Me.BtnParasRead = New System.Windows.Forms.Button()
        Me.ProgBarParas = New System.Windows.Forms.ProgressBar()
        Me.TCParameter = New System.Windows.Forms.TabControl()
        Me.TbPgLimits = New System.Windows.Forms.TabPage()
        Me.BVCurve1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.pcBxOpBehave = New System.Windows.Forms.PictureBox()
        Me.lblParaSet = New System.Windows.Forms.Label()
        Me.lbl_t4 = New System.Windows.Forms.Label()
        Me.txtBx_t4 = New System.Windows.Forms.TextBox()
        Me.cbBxParaSet = New System.Windows.Forms.ComboBox()
        Me.lbl_t2 = New System.Windows.Forms.Label()
        Me.txtBx_t2 = New System.Windows.Forms.TextBox()
        Me.lbl_t3 = New System.Windows.Forms.Label()
        Me.txtBx_t3 = New System.Windows.Forms.TextBox()
        Me.lbl_t5 = New System.Windows.Forms.Label()
        Me.txtBx_t5 = New System.Windows.Forms.TextBox()
        Me.lbl_t6 = New System.Windows.Forms.Label()
        Me.txtBx_t6 = New System.Windows.Forms.TextBox()
        Me.lbl_t1 = New System.Windows.Forms.Label()
        Me.txtBx_t1 = New System.Windows.Forms.TextBox()
        Me.lblMidPos = New System.Windows.Forms.Label()
        Me.txtBxMid = New System.Windows.Forms.TextBox()
        Me.lblLowPos = New System.Windows.Forms.Label()
        Me.txtBxLow = New System.Windows.Forms.TextBox()
        Me.lblHighPos = New System.Windows.Forms.Label()
        Me.txtBxHigh = New System.Windows.Forms.TextBox()
        Me.grpBxCurve2 = New System.Windows.Forms.GroupBox()
        Me.btnCurve2 = New System.Windows.Forms.Button()
        Me.lblCurve2_20mA = New System.Windows.Forms.Label()
        Me.txtBxCurve2_20mA = New System.Windows.Forms.TextBox()
        Me.lblCurve2_16mA = New System.Windows.Forms.Label()
        Me.txtBxCurve2_16mA = New System.Windows.Forms.TextBox()
        Me.lblCurve2_12mA = New System.Windows.Forms.Label()
        Me.txtBxCurve2_12mA = New System.Windows.Forms.TextBox()
        Me.lblCurve2_8mA = New System.Windows.Forms.Label()
        Me.txtBxCurve2_8mA = New System.Windows.Forms.TextBox()
        Me.lblCurve2_4mA = New System.Windows.Forms.Label()
        Me.txtBxCurve2_4mA = New System.Windows.Forms.TextBox()
        Me.ckBxShowCurve = New System.Windows.Forms.CheckBox()
        Me.grpBxCurve1 = New System.Windows.Forms.GroupBox()
        Me.btnCurve1 = New System.Windows.Forms.Button()
        Me.lblCurve1_20mA = New System.Windows.Forms.Label()
        Me.txtBxCurve1_20mA = New System.Windows.Forms.TextBox()
        Me.lblCurve1_16mA = New System.Windows.Forms.Label()
        Me.txtBxCurve1_16mA = New System.Windows.Forms.TextBox()
        Me.lblCurve1_12mA = New System.Windows.Forms.Label()
        Me.txtBxCurve1_12mA = New System.Windows.Forms.TextBox()
        Me.lblCurve1_8mA = New System.Windows.Forms.Label()
        Me.txtBxCurve1_8mA = New System.Windows.Forms.TextBox()
        Me.lblCurve1_4mA = New System.Windows.Forms.Label()
        Me.txtBxCurve1_4mA = New System.Windows.Forms.TextBox()
        Me.grpBxRuntime = New System.Windows.Forms.GroupBox()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.txtBxClose = New System.Windows.Forms.TextBox()
        Me.lblOpen = New System.Windows.Forms.Label()
        Me.txtBxOpen = New System.Windows.Forms.TextBox()
        Me.grpBxPriority = New System.Windows.Forms.GroupBox()
        Me.rbAnaIn = New System.Windows.Forms.RadioButton()
        Me.rbDigIN = New System.Windows.Forms.RadioButton()
        Me.lblOperation = New System.Windows.Forms.Label()
        Me.cbBxOpBehave = New System.Windows.Forms.ComboBox()
        Me.TbPgIO = New System.Windows.Forms.TabPage()
        Me.grpBxIOLimits = New System.Windows.Forms.GroupBox()
        Me.lblLimitFullCycle = New System.Windows.Forms.Label()
        Me.lblLimitRelay = New System.Windows.Forms.Label()
        Me.txtBxLimitDirection = New System.Windows.Forms.TextBox()
        Me.txtBxLimitFullCycle = New System.Windows.Forms.TextBox()
        Me.txtBxLimitRelay = New System.Windows.Forms.TextBox()
        Me.grpBxIOAIn = New System.Windows.Forms.GroupBox()
        Me.btnIOHystereseUp = New System.Windows.Forms.Button()
        Me.btnIOHystereseDown = New System.Windows.Forms.Button()
        Me.txtBxIOHysterese = New System.Windows.Forms.TextBox()
        Me.btnIOFilterUp = New System.Windows.Forms.Button()
        Me.btnIOFilterDown = New System.Windows.Forms.Button()
        Me.txtBxIOFilter = New System.Windows.Forms.TextBox()
        Me.lblIOHysterese = New System.Windows.Forms.Label()
        Me.lblIOFilter = New System.Windows.Forms.Label()
        Me.grpBxIOWarnings = New System.Windows.Forms.GroupBox()
        Me.ckBxIOAI = New System.Windows.Forms.CheckBox()
        Me.ckBxIOmaintenance = New System.Windows.Forms.CheckBox()
        Me.ckBxIOPosTempErr = New System.Windows.Forms.CheckBox()
        Me.ckBxIOPosErr = New System.Windows.Forms.CheckBox()
        Me.grpBxIORelRO1 = New System.Windows.Forms.GroupBox()
        Me.lblIORO1Max = New System.Windows.Forms.Label()
        Me.lblIORO1Min = New System.Windows.Forms.Label()
        Me.txtBxIORO1Max = New System.Windows.Forms.TextBox()
        Me.txtBxIORO1Min = New System.Windows.Forms.TextBox()
        Me.cbBxIORO1Comp = New System.Windows.Forms.ComboBox()
        Me.lblIORO1Comp = New System.Windows.Forms.Label()
        Me.cbBxIORO1SwitchingPoint = New System.Windows.Forms.ComboBox()
        Me.lblIORO1schwitchPoint = New System.Windows.Forms.Label()
        Me.grpBxIODigIn = New System.Windows.Forms.GroupBox()
        Me.ckBxDI2inv = New System.Windows.Forms.CheckBox()
        Me.ckBxDI1inv = New System.Windows.Forms.CheckBox()
        Me.grpBxIORelRO2 = New System.Windows.Forms.GroupBox()
        Me.lblIORO2Max = New System.Windows.Forms.Label()
        Me.cbBxIORO2Comp = New System.Windows.Forms.ComboBox()
        Me.lblIORO2Min = New System.Windows.Forms.Label()
        Me.lblIORO2Comp = New System.Windows.Forms.Label()
        Me.txtBxIORO2Max = New System.Windows.Forms.TextBox()
        Me.cbBxIORO2SwitchingPoint = New System.Windows.Forms.ComboBox()
        Me.txtBxIORO2Min = New System.Windows.Forms.TextBox()
        Me.lblIORO2schwitchPoint = New System.Windows.Forms.Label()
        Me.TbPgExtras = New System.Windows.Forms.TabPage()
        Me.GrpBxHWParas = New System.Windows.Forms.GroupBox()
        Me.BtnWriteHWParas = New System.Windows.Forms.Button()
        Me.BtnHWConfig = New System.Windows.Forms.Button()
        Me.LblHWPara9 = New System.Windows.Forms.Label()
        Me.CbBxHWPara9 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara8 = New System.Windows.Forms.Label()
        Me.CbBxHWPara8 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara7 = New System.Windows.Forms.Label()
        Me.CbBxHWPara7 = New System.Windows.Forms.ComboBox()
        Me.LblHWParasStr = New System.Windows.Forms.Label()
        Me.BtnReadHWParas = New System.Windows.Forms.Button()
        Me.ChkBxHWPara1 = New System.Windows.Forms.CheckBox()
        Me.LblHWPara6 = New System.Windows.Forms.Label()
        Me.CbBxHWPara6 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara5 = New System.Windows.Forms.Label()
        Me.CbBxHWPara5 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara4 = New System.Windows.Forms.Label()
        Me.CbBxHWPara4 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara3 = New System.Windows.Forms.Label()
        Me.CbBxHWPara3 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara2 = New System.Windows.Forms.Label()
        Me.CbBxHWPara2 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara1 = New System.Windows.Forms.Label()
        Me.TxtBxHWPara1 = New System.Windows.Forms.TextBox()
        Me.GrpBxPassword = New System.Windows.Forms.GroupBox()
        Me.LblNewPIN2 = New System.Windows.Forms.Label()
        Me.LblNewPIN = New System.Windows.Forms.Label()
        Me.LblPIN = New System.Windows.Forms.Label()
        Me.TxtBxNewPIN2 = New System.Windows.Forms.TextBox()
        Me.TxtBxNewPIN = New System.Windows.Forms.TextBox()
        Me.TxtBxPIN = New System.Windows.Forms.TextBox()
        Me.BtnChangePIN = New System.Windows.Forms.Button()
        Me.TbPgStat = New System.Windows.Forms.TabPage()
        Me.TCStat = New System.Windows.Forms.TabControl()
        Me.TbPgUserStat_ = New System.Windows.Forms.TabPage()
        Me.lblUserStatRes = New System.Windows.Forms.Label()
        Me.grpBxUserStatStatus = New System.Windows.Forms.GroupBox()
        Me.txtBxWarn23Cnt = New System.Windows.Forms.TextBox()
        Me.txtBxWarn22Cnt = New System.Windows.Forms.TextBox()
        Me.txtBxWarn21Cnt = New System.Windows.Forms.TextBox()
        Me.btnMaintReset = New System.Windows.Forms.Button()
        Me.lblWarn23 = New System.Windows.Forms.Label()
        Me.lblWarn22 = New System.Windows.Forms.Label()
        Me.lblWarn21 = New System.Windows.Forms.Label()
        Me.lblResetWarn = New System.Windows.Forms.Label()
        Me.txtBxWarn23 = New System.Windows.Forms.TextBox()
        Me.txtBxWarn22 = New System.Windows.Forms.TextBox()
        Me.txtBxWarn21 = New System.Windows.Forms.TextBox()
        Me.GrpBxUserTimeCnt = New System.Windows.Forms.GroupBox()
        Me.CbBxUserTimeCnt = New System.Windows.Forms.ComboBox()
        Me.GrpBxUserMaxValue = New System.Windows.Forms.GroupBox()
        Me.CbBxUserMaxValue = New System.Windows.Forms.ComboBox()
        Me.GrpBxUserCounter1 = New System.Windows.Forms.GroupBox()
        Me.CbBxCounterTexts = New System.Windows.Forms.ComboBox()
        Me.ProgressBarUserStat = New System.Windows.Forms.ProgressBar()
        Me.txtBxResUserStat = New System.Windows.Forms.TextBox()
        Me.GrpBxUserErrors1 = New System.Windows.Forms.GroupBox()
        Me.PanelUserErrors1 = New System.Windows.Forms.Panel()
        Me.CbBxFcodesTexts = New System.Windows.Forms.ComboBox()
        Me.BtnResetUserStat = New System.Windows.Forms.Button()
        Me.BtnReadUserStat = New System.Windows.Forms.Button()
        Me.TbPgStat_ges = New System.Windows.Forms.TabPage()
        Me.GrpBxTimeCnt = New System.Windows.Forms.GroupBox()
        Me.btnResetStat = New System.Windows.Forms.Button()
        Me.GrpBxMaxValue = New System.Windows.Forms.GroupBox()
        Me.ProgressBarStat = New System.Windows.Forms.ProgressBar()
        Me.BtnSaveStat = New System.Windows.Forms.Button()
        Me.GrpBxErrors1 = New System.Windows.Forms.GroupBox()
        Me.PanelErrors1 = New System.Windows.Forms.Panel()
        Me.BtnReadStat = New System.Windows.Forms.Button()
        Me.GrpBxCounter1 = New System.Windows.Forms.GroupBox()
        Me.TbPgStat_Hist = New System.Windows.Forms.TabPage()
        Me.lblResErrorHist = New System.Windows.Forms.Label()
        Me.txtBxResErrorHist = New System.Windows.Forms.TextBox()
        Me.BtnResetHistorie = New System.Windows.Forms.Button()
        Me.BtnReadHistorie = New System.Windows.Forms.Button()
        Me.GrpBxHistorie = New System.Windows.Forms.GroupBox()
        Me.BtnDiag10 = New System.Windows.Forms.Button()
        Me.BtnDiag9 = New System.Windows.Forms.Button()
        Me.BtnDiag8 = New System.Windows.Forms.Button()
        Me.BtnDiag7 = New System.Windows.Forms.Button()
        Me.BtnDiag6 = New System.Windows.Forms.Button()
        Me.BtnDiag5 = New System.Windows.Forms.Button()
        Me.BtnDiag4 = New System.Windows.Forms.Button()
        Me.BtnDiag3 = New System.Windows.Forms.Button()
        Me.BtnDiag2 = New System.Windows.Forms.Button()
        Me.BtnDiag1 = New System.Windows.Forms.Button()
        Me.GrpBxDiagHist = New System.Windows.Forms.GroupBox()
        Me.LstBxErrorInputs2 = New System.Windows.Forms.ListBox()
        Me.LstBxErrorInputs1 = New System.Windows.Forms.ListBox()
        Me.CbBxInputCaptions = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.CbBxErrorInputs2 = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.CbBxErrorInputs1 = New System.Windows.Forms.ComboBox()
        Me.TxtBxDiagErrorcode2 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TxtBxDiagErrorcode1 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TxtBxDiagStep = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.LblAktuell = New System.Windows.Forms.Label()
        Me.TxtBxHistAktBetriebstd = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour2 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour3 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour4 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour5 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour6 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour7 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour8 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour9 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour10 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour1 = New System.Windows.Forms.TextBox()
        Me.LblBetriebsstd = New System.Windows.Forms.Label()
        Me.TxtBxError10 = New System.Windows.Forms.TextBox()
        Me.TxtBxError9 = New System.Windows.Forms.TextBox()
        Me.LblError10 = New System.Windows.Forms.Label()
        Me.LblError9 = New System.Windows.Forms.Label()
        Me.TxtBxError8 = New System.Windows.Forms.TextBox()
        Me.TxtBxError7 = New System.Windows.Forms.TextBox()
        Me.LblError8 = New System.Windows.Forms.Label()
        Me.LblError7 = New System.Windows.Forms.Label()
        Me.TxtBxError6 = New System.Windows.Forms.TextBox()
        Me.TxtBxError5 = New System.Windows.Forms.TextBox()
        Me.LblError6 = New System.Windows.Forms.Label()
        Me.LblError5 = New System.Windows.Forms.Label()
        Me.TxtBxError4 = New System.Windows.Forms.TextBox()
        Me.TxtBxError3 = New System.Windows.Forms.TextBox()
        Me.LblError4 = New System.Windows.Forms.Label()
        Me.LblError3 = New System.Windows.Forms.Label()
        Me.TxtBxError2 = New System.Windows.Forms.TextBox()
        Me.TxtBxError1 = New System.Windows.Forms.TextBox()
        Me.LblError2 = New System.Windows.Forms.Label()
        Me.LblError1 = New System.Windows.Forms.Label()
        Me.LblErrorMessage = New System.Windows.Forms.Label()
        Me.Debug = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnCommissioning = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.TbPgTemps = New System.Windows.Forms.TabPage()
        Me.TbPgAir = New System.Windows.Forms.TabPage()
        Me.TbPgTC = New System.Windows.Forms.TabPage()
        Me.TbPgCommon = New System.Windows.Forms.TabPage()
        Me.TimerProzesswerte = New System.Windows.Forms.Timer(Me.components)
        Me.TimerK5 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerServices = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipFCU = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelOnline = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ilBV = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.K1_LogTimer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerStatMaintanence = New System.Windows.Forms.Timer(Me.components)
        Me.TC.SuspendLayout()
        Me.ProcessValues.SuspendLayout()
        Me.grpBxManPos.SuspendLayout()
        Me.grpBxManInSim.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBxCommissioning.SuspendLayout()
        Me.grpBxCalBVA.SuspendLayout()
        Me.grpBxDevelIntRef.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.grpBxCalibAI.SuspendLayout()
        Me.grpBxCalibNull.SuspendLayout()
        Me.grpBxCalDrive.SuspendLayout()
        Me.grpBxPositon.SuspendLayout()
        Me.grpBxOut.SuspendLayout()
        CType(Me.pctBxOut2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxOut1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBxIn.SuspendLayout()
        CType(Me.pctBxDigIN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxDigIN1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBxStatus.SuspendLayout()
        CType(Me.pctBxNull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxCalibration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxManualMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbPgParameters.SuspendLayout()
        Me.GrpBxParasFile.SuspendLayout()
        Me.GrpBxParaTool.SuspendLayout()
        Me.GrpBxParasDev.SuspendLayout()
        Me.TCParameter.SuspendLayout()
        Me.TbPgLimits.SuspendLayout()
        CType(Me.BVCurve1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcBxOpBehave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBxCurve2.SuspendLayout()
        Me.grpBxCurve1.SuspendLayout()
        Me.grpBxRuntime.SuspendLayout()
        Me.grpBxPriority.SuspendLayout()
        Me.TbPgIO.SuspendLayout()
        Me.grpBxIOLimits.SuspendLayout()
        Me.grpBxIOAIn.SuspendLayout()
        Me.grpBxIOWarnings.SuspendLayout()
        Me.grpBxIORelRO1.SuspendLayout()
        Me.grpBxIODigIn.SuspendLayout()
        Me.grpBxIORelRO2.SuspendLayout()
        Me.TbPgExtras.SuspendLayout()
        Me.GrpBxHWParas.SuspendLayout()
        Me.GrpBxPassword.SuspendLayout()
        Me.TbPgStat.SuspendLayout()
        Me.TCStat.SuspendLayout()
        Me.TbPgUserStat_.SuspendLayout()
        Me.grpBxUserStatStatus.SuspendLayout()
        Me.GrpBxUserTimeCnt.SuspendLayout()
        Me.GrpBxUserMaxValue.SuspendLayout()
        Me.GrpBxUserCounter1.SuspendLayout()
        Me.GrpBxUserErrors1.SuspendLayout()
        Me.PanelUserErrors1.SuspendLayout()
        Me.TbPgStat_ges.SuspendLayout()
        Me.GrpBxErrors1.SuspendLayout()
        Me.TbPgStat_Hist.SuspendLayout()
        Me.GrpBxHistorie.SuspendLayout()
        Me.GrpBxDiagHist.SuspendLayout()
        Me.Debug.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLimitDirection
        '
        Me.lblLimitDirection.AutoSize = True
        Me.lblLimitDirection.Location = New System.Drawing.Point(188, 75)
        Me.lblLimitDirection.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLimitDirection.Name = "lblLimitDirection"
        Me.lblLimitDirection.Size = New System.Drawing.Size(220, 20)
        Me.lblLimitDirection.TabIndex = 4
        Me.lblLimitDirection.Text = "Anzahl Richtungsänderungen"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ProcessValues)
        Me.TC.Controls.Add(Me.TbPgParameters)
        Me.TC.Controls.Add(Me.TbPgStat)
        Me.TC.Controls.Add(Me.Debug)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Top
        Me.TC.HotTrack = True
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(1298, 878)
        Me.TC.TabIndex = 2
        '
        'ProcessValues
        '
        Me.ProcessValues.Controls.Add(Me.btnManRestart)
        Me.ProcessValues.Controls.Add(Me.grpBxManPos)
        Me.ProcessValues.Controls.Add(Me.grpBxManInSim)
        Me.ProcessValues.Controls.Add(Me.PictureBox1)
        Me.ProcessValues.Controls.Add(Me.grpBxCommissioning)
        Me.ProcessValues.Controls.Add(Me.grpBxPositon)
        Me.ProcessValues.Controls.Add(Me.grpBxOut)
        Me.ProcessValues.Controls.Add(Me.grpBxIn)
        Me.ProcessValues.Controls.Add(Me.grpBxStatus)
        Me.ProcessValues.Location = New System.Drawing.Point(4, 29)
        Me.ProcessValues.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ProcessValues.Name = "ProcessValues"
        Me.ProcessValues.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ProcessValues.Size = New System.Drawing.Size(1290, 845)
        Me.ProcessValues.TabIndex = 0
        Me.ProcessValues.Text = "Prozesswerte"
        Me.ProcessValues.UseVisualStyleBackColor = True
        '
        'btnManRestart
        '
        Me.btnManRestart.Location = New System.Drawing.Point(669, 228)
        Me.btnManRestart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManRestart.Name = "btnManRestart"
        Me.btnManRestart.Size = New System.Drawing.Size(183, 35)
        Me.btnManRestart.TabIndex = 0
        Me.btnManRestart.Text = "Neustart"
        Me.btnManRestart.UseVisualStyleBackColor = True
        Me.btnManRestart.Visible = False
        '
        'grpBxManPos
        '
        Me.grpBxManPos.Controls.Add(Me.Label11)
        Me.grpBxManPos.Controls.Add(Me.btnManPosSet)
        Me.grpBxManPos.Controls.Add(Me.btnManPosFastDec)
        Me.grpBxManPos.Controls.Add(Me.btnManPosSlowDec)
        Me.grpBxManPos.Controls.Add(Me.lblManLowPos)
        Me.grpBxManPos.Controls.Add(Me.lblManMidPos)
        Me.grpBxManPos.Controls.Add(Me.btnManPosMedDec)
        Me.grpBxManPos.Controls.Add(Me.lblManHighPos)
        Me.grpBxManPos.Controls.Add(Me.btnSetHigh)
        Me.grpBxManPos.Controls.Add(Me.btnManPosSlowInc)
        Me.grpBxManPos.Controls.Add(Me.btnSetLow)
        Me.grpBxManPos.Controls.Add(Me.btnSetMid)
        Me.grpBxManPos.Controls.Add(Me.btnManPosFastInc)
        Me.grpBxManPos.Controls.Add(Me.btnManPosDeak)
        Me.grpBxManPos.Controls.Add(Me.txtBxManMidPos)
        Me.grpBxManPos.Controls.Add(Me.btnManPosGoToPos)
        Me.grpBxManPos.Controls.Add(Me.txtBxManHighPos)
        Me.grpBxManPos.Controls.Add(Me.txtBxManLowPos)
        Me.grpBxManPos.Controls.Add(Me.btnManPosMedInc)
        Me.grpBxManPos.Controls.Add(Me.txtBxManPos)
        Me.grpBxManPos.Location = New System.Drawing.Point(9, 328)
        Me.grpBxManPos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxManPos.Name = "grpBxManPos"
        Me.grpBxManPos.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxManPos.Size = New System.Drawing.Size(636, 260)
        Me.grpBxManPos.TabIndex = 96
        Me.grpBxManPos.TabStop = False
        Me.grpBxManPos.Text = "[Handbetrieb] Position"
        Me.grpBxManPos.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(435, 91)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 20)
        Me.Label11.TabIndex = 130
        Me.Label11.Text = "[%]"
        '
        'btnManPosSet
        '
        Me.btnManPosSet.Location = New System.Drawing.Point(386, 205)
        Me.btnManPosSet.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManPosSet.Name = "btnManPosSet"
        Me.btnManPosSet.Size = New System.Drawing.Size(202, 35)
        Me.btnManPosSet.TabIndex = 129
        Me.btnManPosSet.Text = "Positionen übernehmen"
        Me.btnManPosSet.UseVisualStyleBackColor = True
        '
        'btnManPosFastDec
        '
        Me.btnManPosFastDec.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManPosFastDec.Location = New System.Drawing.Point(15, 83)
        Me.btnManPosFastDec.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManPosFastDec.Name = "btnManPosFastDec"
        Me.btnManPosFastDec.Size = New System.Drawing.Size(52, 35)
        Me.btnManPosFastDec.TabIndex = 128
        Me.btnManPosFastDec.Text = "<<<"
        Me.btnManPosFastDec.UseVisualStyleBackColor = True
        '
        'btnManPosSlowDec
        '
        Me.btnManPosSlowDec.Location = New System.Drawing.Point(117, 83)
        Me.btnManPosSlowDec.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManPosSlowDec.Name = "btnManPosSlowDec"
        Me.btnManPosSlowDec.Size = New System.Drawing.Size(52, 35)
        Me.btnManPosSlowDec.TabIndex = 127
        Me.btnManPosSlowDec.Text = "<"
        Me.btnManPosSlowDec.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManPosSlowDec.UseVisualStyleBackColor = True
        '
        'lblManLowPos
        '
        Me.lblManLowPos.AutoSize = True
        Me.lblManLowPos.Location = New System.Drawing.Point(204, 214)
        Me.lblManLowPos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblManLowPos.Name = "lblManLowPos"
        Me.lblManLowPos.Size = New System.Drawing.Size(190, 20)
        Me.lblManLowPos.TabIndex = 116
        Me.lblManLowPos.Text = "[%] Kleinlast-Position [low]"
        '
        'lblManMidPos
        '
        Me.lblManMidPos.AutoSize = True
        Me.lblManMidPos.Location = New System.Drawing.Point(204, 177)
        Me.lblManMidPos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblManMidPos.Name = "lblManMidPos"
        Me.lblManMidPos.Size = New System.Drawing.Size(221, 20)
        Me.lblManMidPos.TabIndex = 115
        Me.lblManMidPos.Text = "[%] Zwischen-Position [middle]"
        '
        'btnManPosMedDec
        '
        Me.btnManPosMedDec.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManPosMedDec.Location = New System.Drawing.Point(66, 83)
        Me.btnManPosMedDec.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManPosMedDec.Name = "btnManPosMedDec"
        Me.btnManPosMedDec.Size = New System.Drawing.Size(52, 35)
        Me.btnManPosMedDec.TabIndex = 126
        Me.btnManPosMedDec.Text = "<<"
        Me.btnManPosMedDec.UseVisualStyleBackColor = True
        '
        'lblManHighPos
        '
        Me.lblManHighPos.AutoSize = True
        Me.lblManHighPos.Location = New System.Drawing.Point(204, 140)
        Me.lblManHighPos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblManHighPos.Name = "lblManHighPos"
        Me.lblManHighPos.Size = New System.Drawing.Size(163, 20)
        Me.lblManHighPos.TabIndex = 114
        Me.lblManHighPos.Text = "[%] Auf-Position [high]"
        '
        'btnSetHigh
        '
        Me.btnSetHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSetHigh.Location = New System.Drawing.Point(15, 135)
        Me.btnSetHigh.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSetHigh.Name = "btnSetHigh"
        Me.btnSetHigh.Size = New System.Drawing.Size(69, 34)
        Me.btnSetHigh.TabIndex = 113
        Me.btnSetHigh.Text = ">>"
        Me.btnSetHigh.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSetHigh.UseVisualStyleBackColor = True
        '
        'btnManPosSlowInc
        '
        Me.btnManPosSlowInc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManPosSlowInc.Location = New System.Drawing.Point(278, 83)
        Me.btnManPosSlowInc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManPosSlowInc.Name = "btnManPosSlowInc"
        Me.btnManPosSlowInc.Size = New System.Drawing.Size(52, 35)
        Me.btnManPosSlowInc.TabIndex = 125
        Me.btnManPosSlowInc.Text = ">"
        Me.btnManPosSlowInc.UseVisualStyleBackColor = True
        '
        'btnSetLow
        '
        Me.btnSetLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSetLow.Location = New System.Drawing.Point(15, 209)
        Me.btnSetLow.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSetLow.Name = "btnSetLow"
        Me.btnSetLow.Size = New System.Drawing.Size(69, 34)
        Me.btnSetLow.TabIndex = 112
        Me.btnSetLow.Text = ">>"
        Me.btnSetLow.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSetLow.UseVisualStyleBackColor = True
        '
        'btnSetMid
        '
        Me.btnSetMid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSetMid.Location = New System.Drawing.Point(15, 172)
        Me.btnSetMid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSetMid.Name = "btnSetMid"
        Me.btnSetMid.Size = New System.Drawing.Size(69, 34)
        Me.btnSetMid.TabIndex = 111
        Me.btnSetMid.Text = ">>"
        Me.btnSetMid.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSetMid.UseVisualStyleBackColor = True
        '
        'btnManPosFastInc
        '
        Me.btnManPosFastInc.Location = New System.Drawing.Point(380, 83)
        Me.btnManPosFastInc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManPosFastInc.Name = "btnManPosFastInc"
        Me.btnManPosFastInc.Size = New System.Drawing.Size(52, 35)
        Me.btnManPosFastInc.TabIndex = 124
        Me.btnManPosFastInc.Text = ">>>"
        Me.btnManPosFastInc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManPosFastInc.UseVisualStyleBackColor = True
        '
        'btnManPosDeak
        '
        Me.btnManPosDeak.ForeColor = System.Drawing.Color.Red
        Me.btnManPosDeak.Location = New System.Drawing.Point(434, 18)
        Me.btnManPosDeak.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManPosDeak.Name = "btnManPosDeak"
        Me.btnManPosDeak.Size = New System.Drawing.Size(194, 35)
        Me.btnManPosDeak.TabIndex = 109
        Me.btnManPosDeak.Tag = "0"
        Me.btnManPosDeak.Text = "Deaktivieren"
        Me.btnManPosDeak.UseVisualStyleBackColor = True
        '
        'txtBxManMidPos
        '
        Me.txtBxManMidPos.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxManMidPos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBxManMidPos.Location = New System.Drawing.Point(93, 174)
        Me.txtBxManMidPos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxManMidPos.Name = "txtBxManMidPos"
        Me.txtBxManMidPos.Size = New System.Drawing.Size(84, 26)
        Me.txtBxManMidPos.TabIndex = 6
        Me.txtBxManMidPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnManPosGoToPos
        '
        Me.btnManPosGoToPos.Location = New System.Drawing.Point(476, 86)
        Me.btnManPosGoToPos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManPosGoToPos.Name = "btnManPosGoToPos"
        Me.btnManPosGoToPos.Size = New System.Drawing.Size(112, 35)
        Me.btnManPosGoToPos.TabIndex = 122
        Me.btnManPosGoToPos.Text = "anfahren"
        Me.btnManPosGoToPos.UseVisualStyleBackColor = True
        '
        'txtBxManHighPos
        '
        Me.txtBxManHighPos.AcceptsReturn = True
        Me.txtBxManHighPos.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxManHighPos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBxManHighPos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtBxManHighPos.Location = New System.Drawing.Point(93, 137)
        Me.txtBxManHighPos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxManHighPos.Name = "txtBxManHighPos"
        Me.txtBxManHighPos.Size = New System.Drawing.Size(84, 26)
        Me.txtBxManHighPos.TabIndex = 4
        Me.txtBxManHighPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBxManLowPos
        '
        Me.txtBxManLowPos.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxManLowPos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBxManLowPos.Location = New System.Drawing.Point(93, 211)
        Me.txtBxManLowPos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxManLowPos.Name = "txtBxManLowPos"
        Me.txtBxManLowPos.Size = New System.Drawing.Size(84, 26)
        Me.txtBxManLowPos.TabIndex = 3
        Me.txtBxManLowPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnManPosMedInc
        '
        Me.btnManPosMedInc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManPosMedInc.Location = New System.Drawing.Point(328, 83)
        Me.btnManPosMedInc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManPosMedInc.Name = "btnManPosMedInc"
        Me.btnManPosMedInc.Size = New System.Drawing.Size(52, 35)
        Me.btnManPosMedInc.TabIndex = 120
        Me.btnManPosMedInc.Text = ">>"
        Me.btnManPosMedInc.UseVisualStyleBackColor = True
        '
        'txtBxManPos
        '
        Me.txtBxManPos.BackColor = System.Drawing.Color.White
        Me.txtBxManPos.Location = New System.Drawing.Point(178, 86)
        Me.txtBxManPos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxManPos.Name = "txtBxManPos"
        Me.txtBxManPos.Size = New System.Drawing.Size(88, 26)
        Me.txtBxManPos.TabIndex = 117
        Me.txtBxManPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpBxManInSim
        '
        Me.grpBxManInSim.Controls.Add(Me.lblProcManSim)
        Me.grpBxManInSim.Controls.Add(Me.cBxManDI2)
        Me.grpBxManInSim.Controls.Add(Me.cBxManDI1)
        Me.grpBxManInSim.Controls.Add(Me.btnManSimGoToPos)
        Me.grpBxManInSim.Controls.Add(Me.btnManDeaktSimIN)
        Me.grpBxManInSim.Controls.Add(Me.btnMan_plus008)
        Me.grpBxManInSim.Controls.Add(Me.btnMan_plus033)
        Me.grpBxManInSim.Controls.Add(Me.btnMan_minus033)
        Me.grpBxManInSim.Controls.Add(Me.btnMan_minus008)
        Me.grpBxManInSim.Controls.Add(Me.txtBxManSimIn)
        Me.grpBxManInSim.ForeColor = System.Drawing.Color.Black
        Me.grpBxManInSim.Location = New System.Drawing.Point(677, 346)
        Me.grpBxManInSim.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxManInSim.Name = "grpBxManInSim"
        Me.grpBxManInSim.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxManInSim.Size = New System.Drawing.Size(638, 174)
        Me.grpBxManInSim.TabIndex = 102
        Me.grpBxManInSim.TabStop = False
        Me.grpBxManInSim.Text = "[Handbetrieb] Eingänge simulieren"
        Me.grpBxManInSim.Visible = False
        '
        'lblProcManSim
        '
        Me.lblProcManSim.AutoSize = True
        Me.lblProcManSim.Location = New System.Drawing.Point(340, 128)
        Me.lblProcManSim.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProcManSim.Name = "lblProcManSim"
        Me.lblProcManSim.Size = New System.Drawing.Size(41, 20)
        Me.lblProcManSim.TabIndex = 111
        Me.lblProcManSim.Text = "[mA]"
        '
        'cBxManDI2
        '
        Me.cBxManDI2.AutoSize = True
        Me.cBxManDI2.Location = New System.Drawing.Point(34, 83)
        Me.cBxManDI2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cBxManDI2.Name = "cBxManDI2"
        Me.cBxManDI2.Size = New System.Drawing.Size(166, 24)
        Me.cBxManDI2.TabIndex = 110
        Me.cBxManDI2.Text = "Digitaleingäng DI2"
        Me.cBxManDI2.UseVisualStyleBackColor = True
        '
        'cBxManDI1
        '
        Me.cBxManDI1.AutoSize = True
        Me.cBxManDI1.Location = New System.Drawing.Point(34, 43)
        Me.cBxManDI1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cBxManDI1.Name = "cBxManDI1"
        Me.cBxManDI1.Size = New System.Drawing.Size(166, 24)
        Me.cBxManDI1.TabIndex = 109
        Me.cBxManDI1.Text = "Digitaleingäng DI1"
        Me.cBxManDI1.UseVisualStyleBackColor = True
        '
        'btnManSimGoToPos
        '
        Me.btnManSimGoToPos.Location = New System.Drawing.Point(435, 120)
        Me.btnManSimGoToPos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManSimGoToPos.Name = "btnManSimGoToPos"
        Me.btnManSimGoToPos.Size = New System.Drawing.Size(112, 35)
        Me.btnManSimGoToPos.TabIndex = 108
        Me.btnManSimGoToPos.Text = "anfahren"
        Me.btnManSimGoToPos.UseVisualStyleBackColor = True
        '
        'btnManDeaktSimIN
        '
        Me.btnManDeaktSimIN.ForeColor = System.Drawing.Color.Red
        Me.btnManDeaktSimIN.Location = New System.Drawing.Point(435, 23)
        Me.btnManDeaktSimIN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManDeaktSimIN.Name = "btnManDeaktSimIN"
        Me.btnManDeaktSimIN.Size = New System.Drawing.Size(194, 35)
        Me.btnManDeaktSimIN.TabIndex = 103
        Me.btnManDeaktSimIN.Tag = "0"
        Me.btnManDeaktSimIN.Text = "Deaktivieren"
        Me.btnManDeaktSimIN.UseVisualStyleBackColor = True
        '
        'btnMan_plus008
        '
        Me.btnMan_plus008.Location = New System.Drawing.Point(237, 120)
        Me.btnMan_plus008.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMan_plus008.Name = "btnMan_plus008"
        Me.btnMan_plus008.Size = New System.Drawing.Size(48, 35)
        Me.btnMan_plus008.TabIndex = 107
        Me.btnMan_plus008.Text = ">"
        Me.btnMan_plus008.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMan_plus008.UseVisualStyleBackColor = True
        '
        'btnMan_plus033
        '
        Me.btnMan_plus033.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMan_plus033.Location = New System.Drawing.Point(284, 120)
        Me.btnMan_plus033.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMan_plus033.Name = "btnMan_plus033"
        Me.btnMan_plus033.Size = New System.Drawing.Size(48, 35)
        Me.btnMan_plus033.TabIndex = 106
        Me.btnMan_plus033.Text = ">>"
        Me.btnMan_plus033.UseVisualStyleBackColor = True
        '
        'btnMan_minus033
        '
        Me.btnMan_minus033.Location = New System.Drawing.Point(34, 120)
        Me.btnMan_minus033.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMan_minus033.Name = "btnMan_minus033"
        Me.btnMan_minus033.Size = New System.Drawing.Size(48, 35)
        Me.btnMan_minus033.TabIndex = 105
        Me.btnMan_minus033.Text = "<<"
        Me.btnMan_minus033.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMan_minus033.UseVisualStyleBackColor = True
        '
        'btnMan_minus008
        '
        Me.btnMan_minus008.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMan_minus008.Location = New System.Drawing.Point(81, 120)
        Me.btnMan_minus008.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMan_minus008.Name = "btnMan_minus008"
        Me.btnMan_minus008.Size = New System.Drawing.Size(48, 35)
        Me.btnMan_minus008.TabIndex = 104
        Me.btnMan_minus008.Text = "<"
        Me.btnMan_minus008.UseVisualStyleBackColor = True
        '
        'txtBxManSimIn
        '
        Me.txtBxManSimIn.BackColor = System.Drawing.Color.White
        Me.txtBxManSimIn.Location = New System.Drawing.Point(138, 123)
        Me.txtBxManSimIn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxManSimIn.Name = "txtBxManSimIn"
        Me.txtBxManSimIn.Size = New System.Drawing.Size(88, 26)
        Me.txtBxManSimIn.TabIndex = 98
        Me.txtBxManSimIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Re_IC_40
        Me.PictureBox1.Location = New System.Drawing.Point(918, 6)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(363, 266)
        Me.PictureBox1.TabIndex = 102
        Me.PictureBox1.TabStop = False
        '
        'grpBxCommissioning
        '
        Me.grpBxCommissioning.Controls.Add(Me.grpBxCalBVA)
        Me.grpBxCommissioning.Controls.Add(Me.grpBxDevelIntRef)
        Me.grpBxCommissioning.Controls.Add(Me.grpBxCalibAI)
        Me.grpBxCommissioning.Controls.Add(Me.grpBxCalibNull)
        Me.grpBxCommissioning.Location = New System.Drawing.Point(801, 639)
        Me.grpBxCommissioning.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxCommissioning.Name = "grpBxCommissioning"
        Me.grpBxCommissioning.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxCommissioning.Size = New System.Drawing.Size(1218, 422)
        Me.grpBxCommissioning.TabIndex = 100
        Me.grpBxCommissioning.TabStop = False
        Me.grpBxCommissioning.Text = "Inbetriebnahme"
        Me.grpBxCommissioning.Visible = False
        '
        'grpBxCalBVA
        '
        Me.grpBxCalBVA.Controls.Add(Me.lblCalBVAopen2)
        Me.grpBxCalBVA.Controls.Add(Me.lblCalBVAclose2)
        Me.grpBxCalBVA.Controls.Add(Me.lblCalBVAopen1)
        Me.grpBxCalBVA.Controls.Add(Me.lblCalBVAclose1)
        Me.grpBxCalBVA.Controls.Add(Me.btnCalPosFastDec)
        Me.grpBxCalBVA.Controls.Add(Me.btnCalPosSlowDec)
        Me.grpBxCalBVA.Controls.Add(Me.btnCalPosMedDec)
        Me.grpBxCalBVA.Controls.Add(Me.btnCalPosSlowInc)
        Me.grpBxCalBVA.Controls.Add(Me.btnCalPosFastInc)
        Me.grpBxCalBVA.Controls.Add(Me.btnCalPosMedInc)
        Me.grpBxCalBVA.Controls.Add(Me.btnCalSetNullPos)
        Me.grpBxCalBVA.Location = New System.Drawing.Point(664, 31)
        Me.grpBxCalBVA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxCalBVA.Name = "grpBxCalBVA"
        Me.grpBxCalBVA.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxCalBVA.Size = New System.Drawing.Size(520, 218)
        Me.grpBxCalBVA.TabIndex = 103
        Me.grpBxCalBVA.TabStop = False
        Me.grpBxCalBVA.Text = "Einstellen der Nullposition (ZU)"
        Me.grpBxCalBVA.Visible = False
        '
        'lblCalBVAopen2
        '
        Me.lblCalBVAopen2.AutoSize = True
        Me.lblCalBVAopen2.Location = New System.Drawing.Point(214, 74)
        Me.lblCalBVAopen2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCalBVAopen2.Name = "lblCalBVAopen2"
        Me.lblCalBVAopen2.Size = New System.Drawing.Size(136, 20)
        Me.lblCalBVAopen2.TabIndex = 139
        Me.lblCalBVAopen2.Text = "Drehrichtung links"
        '
        'lblCalBVAclose2
        '
        Me.lblCalBVAclose2.AutoSize = True
        Me.lblCalBVAclose2.Location = New System.Drawing.Point(26, 74)
        Me.lblCalBVAclose2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCalBVAclose2.Name = "lblCalBVAclose2"
        Me.lblCalBVAclose2.Size = New System.Drawing.Size(149, 20)
        Me.lblCalBVAclose2.TabIndex = 138
        Me.lblCalBVAclose2.Text = "Drehrichtung rechts"
        '
        'lblCalBVAopen1
        '
        Me.lblCalBVAopen1.AutoSize = True
        Me.lblCalBVAopen1.Location = New System.Drawing.Point(214, 45)
        Me.lblCalBVAopen1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCalBVAopen1.Name = "lblCalBVAopen1"
        Me.lblCalBVAopen1.Size = New System.Drawing.Size(92, 20)
        Me.lblCalBVAopen1.TabIndex = 137
        Me.lblCalBVAopen1.Text = "AUF fahren"
        '
        'lblCalBVAclose1
        '
        Me.lblCalBVAclose1.AutoSize = True
        Me.lblCalBVAclose1.Location = New System.Drawing.Point(93, 45)
        Me.lblCalBVAclose1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCalBVAclose1.Name = "lblCalBVAclose1"
        Me.lblCalBVAclose1.Size = New System.Drawing.Size(81, 20)
        Me.lblCalBVAclose1.TabIndex = 136
        Me.lblCalBVAclose1.Text = "ZU fahren"
        '
        'btnCalPosFastDec
        '
        Me.btnCalPosFastDec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalPosFastDec.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCalPosFastDec.Location = New System.Drawing.Point(21, 109)
        Me.btnCalPosFastDec.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalPosFastDec.Name = "btnCalPosFastDec"
        Me.btnCalPosFastDec.Size = New System.Drawing.Size(52, 35)
        Me.btnCalPosFastDec.TabIndex = 135
        Me.btnCalPosFastDec.Tag = "0"
        Me.btnCalPosFastDec.Text = "<<<"
        Me.btnCalPosFastDec.UseVisualStyleBackColor = True
        '
        'btnCalPosSlowDec
        '
        Me.btnCalPosSlowDec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalPosSlowDec.Location = New System.Drawing.Point(123, 109)
        Me.btnCalPosSlowDec.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalPosSlowDec.Name = "btnCalPosSlowDec"
        Me.btnCalPosSlowDec.Size = New System.Drawing.Size(52, 35)
        Me.btnCalPosSlowDec.TabIndex = 134
        Me.btnCalPosSlowDec.Text = "<"
        Me.btnCalPosSlowDec.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCalPosSlowDec.UseVisualStyleBackColor = True
        '
        'btnCalPosMedDec
        '
        Me.btnCalPosMedDec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalPosMedDec.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCalPosMedDec.Location = New System.Drawing.Point(72, 109)
        Me.btnCalPosMedDec.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalPosMedDec.Name = "btnCalPosMedDec"
        Me.btnCalPosMedDec.Size = New System.Drawing.Size(52, 35)
        Me.btnCalPosMedDec.TabIndex = 133
        Me.btnCalPosMedDec.Text = "<<"
        Me.btnCalPosMedDec.UseVisualStyleBackColor = True
        '
        'btnCalPosSlowInc
        '
        Me.btnCalPosSlowInc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalPosSlowInc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCalPosSlowInc.Location = New System.Drawing.Point(219, 109)
        Me.btnCalPosSlowInc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalPosSlowInc.Name = "btnCalPosSlowInc"
        Me.btnCalPosSlowInc.Size = New System.Drawing.Size(52, 35)
        Me.btnCalPosSlowInc.TabIndex = 132
        Me.btnCalPosSlowInc.Text = ">"
        Me.btnCalPosSlowInc.UseVisualStyleBackColor = True
        '
        'btnCalPosFastInc
        '
        Me.btnCalPosFastInc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalPosFastInc.Location = New System.Drawing.Point(321, 109)
        Me.btnCalPosFastInc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalPosFastInc.Name = "btnCalPosFastInc"
        Me.btnCalPosFastInc.Size = New System.Drawing.Size(52, 35)
        Me.btnCalPosFastInc.TabIndex = 131
        Me.btnCalPosFastInc.Text = ">>>"
        Me.btnCalPosFastInc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCalPosFastInc.UseVisualStyleBackColor = True
        '
        'btnCalPosMedInc
        '
        Me.btnCalPosMedInc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalPosMedInc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCalPosMedInc.Location = New System.Drawing.Point(270, 109)
        Me.btnCalPosMedInc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalPosMedInc.Name = "btnCalPosMedInc"
        Me.btnCalPosMedInc.Size = New System.Drawing.Size(52, 35)
        Me.btnCalPosMedInc.TabIndex = 130
        Me.btnCalPosMedInc.Text = ">>"
        Me.btnCalPosMedInc.UseVisualStyleBackColor = True
        '
        'btnCalSetNullPos
        '
        Me.btnCalSetNullPos.Location = New System.Drawing.Point(21, 168)
        Me.btnCalSetNullPos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalSetNullPos.Name = "btnCalSetNullPos"
        Me.btnCalSetNullPos.Size = New System.Drawing.Size(200, 35)
        Me.btnCalSetNullPos.TabIndex = 0
        Me.btnCalSetNullPos.Text = "Nullposition übernehmen"
        Me.btnCalSetNullPos.UseVisualStyleBackColor = True
        '
        'grpBxDevelIntRef
        '
        Me.grpBxDevelIntRef.Controls.Add(Me.GroupBox11)
        Me.grpBxDevelIntRef.Controls.Add(Me.GroupBox10)
        Me.grpBxDevelIntRef.Controls.Add(Me.Button9)
        Me.grpBxDevelIntRef.Controls.Add(Me.Button8)
        Me.grpBxDevelIntRef.Controls.Add(Me.Button7)
        Me.grpBxDevelIntRef.Location = New System.Drawing.Point(664, 258)
        Me.grpBxDevelIntRef.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxDevelIntRef.Name = "grpBxDevelIntRef"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
