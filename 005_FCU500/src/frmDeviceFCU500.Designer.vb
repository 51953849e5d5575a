Partial Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeviceFCU500))
        Me.TC = New System.Windows.Forms.TabControl()
        Me.ProcessValues = New System.Windows.Forms.TabPage()
        Me.LblRestlaufzeit = New System.Windows.Forms.Label()
        Me.TxtBxRestlaufzeit = New System.Windows.Forms.TextBox()
        Me.TxtBxProcessP73 = New System.Windows.Forms.TextBox()
        Me.TxtBxProcessP72 = New System.Windows.Forms.TextBox()
        Me.TxtBxProcessP71 = New System.Windows.Forms.TextBox()
        Me.TxtBxProcessP70 = New System.Windows.Forms.TextBox()
        Me.TxtBxProcessP69 = New System.Windows.Forms.TextBox()
        Me.GrpBxHB = New System.Windows.Forms.GroupBox()
        Me.CbBxHBModus = New System.Windows.Forms.ComboBox()
        Me.CbBxHBStep = New System.Windows.Forms.ComboBox()
        Me.ChkBxFreigabeButtons = New System.Windows.Forms.CheckBox()
        Me.CbBxKlappeJust = New System.Windows.Forms.ComboBox()
        Me.ChkBxDownDown = New System.Windows.Forms.CheckBox()
        Me.ChkBxUpDown = New System.Windows.Forms.CheckBox()
        Me.GrpBxHBModeSoll = New System.Windows.Forms.GroupBox()
        Me.RBtnEingaengeSimulieren = New System.Windows.Forms.RadioButton()
        Me.RBtnKlappeJustieren = New System.Windows.Forms.RadioButton()
        Me.RBtnAnlaufAnsteuern = New System.Windows.Forms.RadioButton()
        Me.BtnHBReset = New System.Windows.Forms.Button()
        Me.BtnHBDown = New System.Windows.Forms.Button()
        Me.BtnHBUp = New System.Windows.Forms.Button()
        Me.BtnHBBack = New System.Windows.Forms.Button()
        Me.BtnHBOK = New System.Windows.Forms.Button()
        Me.BtnDeactivateHB = New System.Windows.Forms.Button()
        Me.BtnActivateHB = New System.Windows.Forms.Button()
        Me.ChkBxBusSPS = New System.Windows.Forms.CheckBox()
        Me.ChkBxBusClose = New System.Windows.Forms.CheckBox()
        Me.ChkBxBusOpen = New System.Windows.Forms.CheckBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cbBxBetriebsStatus = New System.Windows.Forms.ComboBox()
        Me.CbbxGeraeteStatus = New System.Windows.Forms.ComboBox()
        Me.ChkBxHBReset = New System.Windows.Forms.CheckBox()
        Me.ChkBxHBVentilation = New System.Windows.Forms.CheckBox()
        Me.ChkBxHBStart = New System.Windows.Forms.CheckBox()
        Me.RTBxTemp = New System.Windows.Forms.RichTextBox()
        Me.RTBxAnzeige = New System.Windows.Forms.RichTextBox()
        Me.TxtBxFCode = New System.Windows.Forms.TextBox()
        Me.TxtBxWCode = New System.Windows.Forms.TextBox()
        Me.TxtBxBetriebsStatus = New System.Windows.Forms.TextBox()
        Me.TxtBxGeraeteStatus = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TbPgParameters = New System.Windows.Forms.TabPage()
        Me.GrpBxParasFile = New System.Windows.Forms.GroupBox()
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Caption19 = New System.Windows.Forms.Label()
        Me.ParamCaption19 = New System.Windows.Forms.Label()
        Me.ParamCombo19 = New System.Windows.Forms.ComboBox()
        Me.ParamCaption15 = New System.Windows.Forms.Label()
        Me.ParamCombo15 = New System.Windows.Forms.ComboBox()
        Me.ParamCaption13 = New System.Windows.Forms.Label()
        Me.ParamCombo13 = New System.Windows.Forms.ComboBox()
        Me.ParamCaption12 = New System.Windows.Forms.Label()
        Me.ParamCombo12 = New System.Windows.Forms.ComboBox()
        Me.ParamCaption10 = New System.Windows.Forms.Label()
        Me.ParamCombo10 = New System.Windows.Forms.ComboBox()
        Me.Caption15 = New System.Windows.Forms.Label()
        Me.Caption13 = New System.Windows.Forms.Label()
        Me.Caption12 = New System.Windows.Forms.Label()
        Me.Caption10 = New System.Windows.Forms.Label()
        Me.TbPgTemps = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.LblP22Limits = New System.Windows.Forms.Label()
        Me.Lbl26 = New System.Windows.Forms.Label()
        Me.Lbl24 = New System.Windows.Forms.Label()
        Me.Lbl23 = New System.Windows.Forms.Label()
        Me.Lbl25 = New System.Windows.Forms.Label()
        Me.Lbl22 = New System.Windows.Forms.Label()
        Me.Lbl20 = New System.Windows.Forms.Label()
        Me.TxtBxP26 = New System.Windows.Forms.TextBox()
        Me.LblP26 = New System.Windows.Forms.Label()
        Me.TxtBxP23 = New System.Windows.Forms.TextBox()
        Me.LblP23 = New System.Windows.Forms.Label()
        Me.TxtBxP25 = New System.Windows.Forms.TextBox()
        Me.TxtBxP24 = New System.Windows.Forms.TextBox()
        Me.LblP25 = New System.Windows.Forms.Label()
        Me.LblP24 = New System.Windows.Forms.Label()
        Me.LblP22 = New System.Windows.Forms.Label()
        Me.CbbxP22 = New System.Windows.Forms.ComboBox()
        Me.LblP20 = New System.Windows.Forms.Label()
        Me.CbbxP20 = New System.Windows.Forms.ComboBox()
        Me.TbPgAir = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Lbl32 = New System.Windows.Forms.Label()
        Me.CbbxP32 = New System.Windows.Forms.ComboBox()
        Me.LblP32 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Lbl46 = New System.Windows.Forms.Label()
        Me.Lbl47 = New System.Windows.Forms.Label()
        Me.Lbl44 = New System.Windows.Forms.Label()
        Me.Lbl45 = New System.Windows.Forms.Label()
        Me.TxtBxP47 = New System.Windows.Forms.TextBox()
        Me.Lbl42 = New System.Windows.Forms.Label()
        Me.LblP47 = New System.Windows.Forms.Label()
        Me.Lbl41 = New System.Windows.Forms.Label()
        Me.LblP46 = New System.Windows.Forms.Label()
        Me.Lbl40 = New System.Windows.Forms.Label()
        Me.CbbxP46 = New System.Windows.Forms.ComboBox()
        Me.CbbxP40 = New System.Windows.Forms.ComboBox()
        Me.TxtBxP45 = New System.Windows.Forms.TextBox()
        Me.LblP45 = New System.Windows.Forms.Label()
        Me.LblP40 = New System.Windows.Forms.Label()
        Me.CbbxP41 = New System.Windows.Forms.ComboBox()
        Me.TxtBxP44 = New System.Windows.Forms.TextBox()
        Me.LblP41 = New System.Windows.Forms.Label()
        Me.LblP44 = New System.Windows.Forms.Label()
        Me.LblP42 = New System.Windows.Forms.Label()
        Me.TxtBxP42 = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Lbl38 = New System.Windows.Forms.Label()
        Me.ChkBxTimerK5 = New System.Windows.Forms.CheckBox()
        Me.Lbl37 = New System.Windows.Forms.Label()
        Me.TxtBxP37 = New System.Windows.Forms.TextBox()
        Me.Lbl35 = New System.Windows.Forms.Label()
        Me.LblP37 = New System.Windows.Forms.Label()
        Me.Lbl34 = New System.Windows.Forms.Label()
        Me.TxtBxP34 = New System.Windows.Forms.TextBox()
        Me.LblP34 = New System.Windows.Forms.Label()
        Me.CbbxP35 = New System.Windows.Forms.ComboBox()
        Me.LblP38 = New System.Windows.Forms.Label()
        Me.LblP35 = New System.Windows.Forms.Label()
        Me.CbbxP38 = New System.Windows.Forms.ComboBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Lbl31 = New System.Windows.Forms.Label()
        Me.Lbl29 = New System.Windows.Forms.Label()
        Me.Lbl27 = New System.Windows.Forms.Label()
        Me.Lbl30 = New System.Windows.Forms.Label()
        Me.LblP27 = New System.Windows.Forms.Label()
        Me.TxtBxP30 = New System.Windows.Forms.TextBox()
        Me.CbbxP27 = New System.Windows.Forms.ComboBox()
        Me.LblP30 = New System.Windows.Forms.Label()
        Me.CbbxP29 = New System.Windows.Forms.ComboBox()
        Me.LblP29 = New System.Windows.Forms.Label()
        Me.CbbxP31 = New System.Windows.Forms.ComboBox()
        Me.LblP31 = New System.Windows.Forms.Label()
        Me.TbPgTC = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TxtBxP60 = New System.Windows.Forms.TextBox()
        Me.LblP60 = New System.Windows.Forms.Label()
        Me.Lbl60 = New System.Windows.Forms.Label()
        Me.Lbl57 = New System.Windows.Forms.Label()
        Me.Lbl55 = New System.Windows.Forms.Label()
        Me.Lbl54 = New System.Windows.Forms.Label()
        Me.ParamCaption54 = New System.Windows.Forms.Label()
        Me.ParamCombo54 = New System.Windows.Forms.ComboBox()
        Me.ParamTextBox57 = New System.Windows.Forms.TextBox()
        Me.ParamCaption57 = New System.Windows.Forms.Label()
        Me.ParamTextBox55 = New System.Windows.Forms.TextBox()
        Me.ParamCaption55 = New System.Windows.Forms.Label()
        Me.ParamTextBox59 = New System.Windows.Forms.TextBox()
        Me.ParamCaption59 = New System.Windows.Forms.Label()
        Me.ParamTextBox56 = New System.Windows.Forms.TextBox()
        Me.ParamCaption56 = New System.Windows.Forms.Label()
        Me.ParamCaption53 = New System.Windows.Forms.Label()
        Me.ParamCombo53 = New System.Windows.Forms.ComboBox()
        Me.ParamCaption51 = New System.Windows.Forms.Label()
        Me.ParamCombo51 = New System.Windows.Forms.ComboBox()
        Me.Caption59 = New System.Windows.Forms.Label()
        Me.Caption56 = New System.Windows.Forms.Label()
        Me.Caption53 = New System.Windows.Forms.Label()
        Me.Caption51 = New System.Windows.Forms.Label()
        Me.TbPgCommon = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Lbl80 = New System.Windows.Forms.Label()
        Me.CbbxP80 = New System.Windows.Forms.ComboBox()
        Me.LblP80 = New System.Windows.Forms.Label()
        Me.ParamCaption75 = New System.Windows.Forms.Label()
        Me.ParamCombo75 = New System.Windows.Forms.ComboBox()
        Me.Caption75 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ParamCaption73 = New System.Windows.Forms.Label()
        Me.ParamCombo73 = New System.Windows.Forms.ComboBox()
        Me.ParamCaption72 = New System.Windows.Forms.Label()
        Me.ParamCombo72 = New System.Windows.Forms.ComboBox()
        Me.ParamCaption71 = New System.Windows.Forms.Label()
        Me.ParamCombo71 = New System.Windows.Forms.ComboBox()
        Me.ParamCaption70 = New System.Windows.Forms.Label()
        Me.ParamCombo70 = New System.Windows.Forms.ComboBox()
        Me.ParamCaption69 = New System.Windows.Forms.Label()
        Me.ParamCombo69 = New System.Windows.Forms.ComboBox()
        Me.Caption73 = New System.Windows.Forms.Label()
        Me.Caption72 = New System.Windows.Forms.Label()
        Me.Caption71 = New System.Windows.Forms.Label()
        Me.Caption70 = New System.Windows.Forms.Label()
        Me.Caption69 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ParamCaption67 = New System.Windows.Forms.Label()
        Me.ParamCombo67 = New System.Windows.Forms.ComboBox()
        Me.Caption67 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ParamTextBox65 = New System.Windows.Forms.TextBox()
        Me.ParamCaption65 = New System.Windows.Forms.Label()
        Me.ParamTextBox63 = New System.Windows.Forms.TextBox()
        Me.ParamCaption63 = New System.Windows.Forms.Label()
        Me.ParamTextBox62 = New System.Windows.Forms.TextBox()
        Me.ParamCaption62 = New System.Windows.Forms.Label()
        Me.Caption65 = New System.Windows.Forms.Label()
        Me.Caption63 = New System.Windows.Forms.Label()
        Me.Caption62 = New System.Windows.Forms.Label()
        Me.TbPgExtras = New System.Windows.Forms.TabPage()
        Me.GrpBxBCS3 = New System.Windows.Forms.GroupBox()
        Me.BtnLoadBCS3 = New System.Windows.Forms.Button()
        Me.GrpBxDevicename = New System.Windows.Forms.GroupBox()
        Me.BtnWriteKdName = New System.Windows.Forms.Button()
        Me.BtnReadKdName = New System.Windows.Forms.Button()
        Me.LblKundenName = New System.Windows.Forms.Label()
        Me.TxtBxKundenName = New System.Windows.Forms.TextBox()
        Me.GrpBxHWParas = New System.Windows.Forms.GroupBox()
        Me.BtnWriteHWParas = New System.Windows.Forms.Button()
        Me.LblFw = New System.Windows.Forms.Label()
        Me.CbBxFW = New System.Windows.Forms.ComboBox()
        Me.BtnHWConfig = New System.Windows.Forms.Button()
        Me.LblHWParasStr = New System.Windows.Forms.Label()
        Me.BtnReadHWParas = New System.Windows.Forms.Button()
        Me.ChkBxHWPara7 = New System.Windows.Forms.CheckBox()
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
        Me.TbPgBusmodul = New System.Windows.Forms.TabPage()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TxtBxCodierschalter = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TxtBxNetworkname = New System.Windows.Forms.TextBox()
        Me.TbPgStat = New System.Windows.Forms.TabPage()
        Me.TCStat = New System.Windows.Forms.TabControl()
        Me.TbPgUserStat_ = New System.Windows.Forms.TabPage()
        Me.ProgressBarUserStat = New System.Windows.Forms.ProgressBar()
        Me.GrpBxUserCounter1 = New System.Windows.Forms.GroupBox()
        Me.CbBxCounterTexts = New System.Windows.Forms.ComboBox()
        Me.GrpBxUserErrors1 = New System.Windows.Forms.GroupBox()
        Me.PanelUserErrors1 = New System.Windows.Forms.Panel()
        Me.CbBxFcodesTexts = New System.Windows.Forms.ComboBox()
        Me.BtnResetUserStat = New System.Windows.Forms.Button()
        Me.BtnReadUserStat = New System.Windows.Forms.Button()
        Me.TbPgStat_ges = New System.Windows.Forms.TabPage()
        Me.ProgressBarStat = New System.Windows.Forms.ProgressBar()
        Me.BtnSaveStat = New System.Windows.Forms.Button()
        Me.GrpBxCounter1 = New System.Windows.Forms.GroupBox()
        Me.GrpBxErrors1 = New System.Windows.Forms.GroupBox()
        Me.PanelErrors1 = New System.Windows.Forms.Panel()
        Me.BtnReadStat = New System.Windows.Forms.Button()
        Me.TbPgStat_Hist = New System.Windows.Forms.TabPage()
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
        Me.TbPgPowerModul = New System.Windows.Forms.TabPage()
        Me.GrpBxPowerModul = New System.Windows.Forms.GroupBox()
        Me.BtnReadPowerStat = New System.Windows.Forms.Button()
        Me.Debug = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TimerProzesswerte = New System.Windows.Forms.Timer(Me.components)
        Me.TimerK5 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerServices = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipFCU = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelOnline = New System.Windows.Forms.Panel()
        Me.TC.SuspendLayout()
        Me.ProcessValues.SuspendLayout()
        Me.GrpBxHB.SuspendLayout()
        Me.GrpBxHBModeSoll.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbPgParameters.SuspendLayout()
        Me.GrpBxParasFile.SuspendLayout()
        Me.GrpBxParaTool.SuspendLayout()
        Me.GrpBxParasDev.SuspendLayout()
        Me.TCParameter.SuspendLayout()
        Me.TbPgLimits.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TbPgTemps.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TbPgAir.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TbPgTC.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TbPgCommon.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TbPgExtras.SuspendLayout()
        Me.GrpBxBCS3.SuspendLayout()
        Me.GrpBxDevicename.SuspendLayout()
        Me.GrpBxHWParas.SuspendLayout()
        Me.GrpBxPassword.SuspendLayout()
        Me.TbPgBusmodul.SuspendLayout()
        Me.TbPgStat.SuspendLayout()
        Me.TCStat.SuspendLayout()
        Me.TbPgUserStat_.SuspendLayout()
        Me.GrpBxUserCounter1.SuspendLayout()
        Me.GrpBxUserErrors1.SuspendLayout()
        Me.PanelUserErrors1.SuspendLayout()
        Me.TbPgStat_ges.SuspendLayout()
        Me.GrpBxErrors1.SuspendLayout()
        Me.TbPgStat_Hist.SuspendLayout()
        Me.GrpBxHistorie.SuspendLayout()
        Me.GrpBxDiagHist.SuspendLayout()
        Me.TbPgPowerModul.SuspendLayout()
        Me.Debug.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ProcessValues)
        Me.TC.Controls.Add(Me.TbPgParameters)
        Me.TC.Controls.Add(Me.TbPgStat)
        Me.TC.Controls.Add(Me.Debug)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TC.Location = New System.Drawing.Point(0, 7)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(860, 705)
        Me.TC.TabIndex = 2
        '
        'ProcessValues
        '
        Me.ProcessValues.Controls.Add(Me.LblRestlaufzeit)
        Me.ProcessValues.Controls.Add(Me.TxtBxRestlaufzeit)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP73)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP72)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP71)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP70)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP69)
        Me.ProcessValues.Controls.Add(Me.GrpBxHB)
        Me.ProcessValues.Controls.Add(Me.ChkBxBusSPS)
        Me.ProcessValues.Controls.Add(Me.ChkBxBusClose)
        Me.ProcessValues.Controls.Add(Me.ChkBxBusOpen)
        Me.ProcessValues.Controls.Add(Me.PictureBox2)
        Me.ProcessValues.Controls.Add(Me.cbBxBetriebsStatus)
        Me.ProcessValues.Controls.Add(Me.CbbxGeraeteStatus)
        Me.ProcessValues.Controls.Add(Me.ChkBxHBReset)
        Me.ProcessValues.Controls.Add(Me.ChkBxHBVentilation)
        Me.ProcessValues.Controls.Add(Me.ChkBxHBStart)
        Me.ProcessValues.Controls.Add(Me.RTBxTemp)
        Me.ProcessValues.Controls.Add(Me.RTBxAnzeige)
        Me.ProcessValues.Controls.Add(Me.TxtBxFCode)
        Me.ProcessValues.Controls.Add(Me.TxtBxWCode)
        Me.ProcessValues.Controls.Add(Me.TxtBxBetriebsStatus)
        Me.ProcessValues.Controls.Add(Me.TxtBxGeraeteStatus)
        Me.ProcessValues.Controls.Add(Me.PictureBox1)
        Me.ProcessValues.Location = New System.Drawing.Point(4, 22)
        Me.ProcessValues.Name = "ProcessValues"
        Me.ProcessValues.Padding = New System.Windows.Forms.Padding(3)
        Me.ProcessValues.Size = New System.Drawing.Size(852, 679)
        Me.ProcessValues.TabIndex = 0
        Me.ProcessValues.Text = "Prozesswerte"
        Me.ProcessValues.UseVisualStyleBackColor = True
        '
        'LblRestlaufzeit
        '
        Me.LblRestlaufzeit.AutoSize = True
        Me.LblRestlaufzeit.Location = New System.Drawing.Point(354, 356)
        Me.LblRestlaufzeit.Name = "LblRestlaufzeit"
        Me.LblRestlaufzeit.Size = New System.Drawing.Size(76, 13)
        Me.LblRestlaufzeit.TabIndex = 33
        Me.LblRestlaufzeit.Text = "[s] Restlaufzeit"
        '
        'TxtBxRestlaufzeit
        '
        Me.TxtBxRestlaufzeit.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxRestlaufzeit.Location = New System.Drawing.Point(275, 353)
        Me.TxtBxRestlaufzeit.Name = "TxtBxRestlaufzeit"
        Me.TxtBxRestlaufzeit.ReadOnly = True
        Me.TxtBxRestlaufzeit.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtBxRestlaufzeit.Size = New System.Drawing.Size(73, 20)
        Me.TxtBxRestlaufzeit.TabIndex = 32
        Me.TxtBxRestlaufzeit.TabStop = False
        '
        'TxtBxProcessP73
        '
        Me.TxtBxProcessP73.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP73.Location = New System.Drawing.Point(255, 550)
        Me.TxtBxProcessP73.Name = "TxtBxProcessP73"
        Me.TxtBxProcessP73.ReadOnly = True
        Me.TxtBxProcessP73.Size = New System.Drawing.Size(332, 20)
        Me.TxtBxProcessP73.TabIndex = 31
        '
        'TxtBxProcessP72
        '
        Me.TxtBxProcessP72.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP72.Location = New System.Drawing.Point(255, 527)
        Me.TxtBxProcessP72.Name = "TxtBxProcessP72"
        Me.TxtBxProcessP72.ReadOnly = True
        Me.TxtBxProcessP72.Size = New System.Drawing.Size(332, 20)
        Me.TxtBxProcessP72.TabIndex = 30
        '
        'TxtBxProcessP71
        '
        Me.TxtBxProcessP71.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP71.Location = New System.Drawing.Point(255, 504)
        Me.TxtBxProcessP71.Name = "TxtBxProcessP71"
        Me.TxtBxProcessP71.ReadOnly = True
        Me.TxtBxProcessP71.Size = New System.Drawing.Size(332, 20)
        Me.TxtBxProcessP71.TabIndex = 29
        '
        'TxtBxProcessP70
        '
        Me.TxtBxProcessP70.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP70.Location = New System.Drawing.Point(255, 482)
        Me.TxtBxProcessP70.Name = "TxtBxProcessP70"
        Me.TxtBxProcessP70.ReadOnly = True
        Me.TxtBxProcessP70.Size = New System.Drawing.Size(332, 20)
        Me.TxtBxProcessP70.TabIndex = 28
        '
        'TxtBxProcessP69
        '
        Me.TxtBxProcessP69.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP69.Location = New System.Drawing.Point(255, 459)
        Me.TxtBxProcessP69.Name = "TxtBxProcessP69"
        Me.TxtBxProcessP69.ReadOnly = True
        Me.TxtBxProcessP69.Size = New System.Drawing.Size(332, 20)
        Me.TxtBxProcessP69.TabIndex = 27
        '
        'GrpBxHB
        '
        Me.GrpBxHB.Controls.Add(Me.CbBxHBModus)
        Me.GrpBxHB.Controls.Add(Me.CbBxHBStep)
        Me.GrpBxHB.Controls.Add(Me.ChkBxFreigabeButtons)
        Me.GrpBxHB.Controls.Add(Me.CbBxKlappeJust)
        Me.GrpBxHB.Controls.Add(Me.ChkBxDownDown)
        Me.GrpBxHB.Controls.Add(Me.ChkBxUpDown)
        Me.GrpBxHB.Controls.Add(Me.GrpBxHBModeSoll)
        Me.GrpBxHB.Controls.Add(Me.BtnHBReset)
        Me.GrpBxHB.Controls.Add(Me.BtnHBDown)
        Me.GrpBxHB.Controls.Add(Me.BtnHBUp)
        Me.GrpBxHB.Controls.Add(Me.BtnHBBack)
        Me.GrpBxHB.Controls.Add(Me.BtnHBOK)
        Me.GrpBxHB.Controls.Add(Me.BtnDeactivateHB)
        Me.GrpBxHB.Controls.Add(Me.BtnActivateHB)
        Me.GrpBxHB.Location = New System.Drawing.Point(3, 591)
        Me.GrpBxHB.Name = "GrpBxHB"
        Me.GrpBxHB.Size = New System.Drawing.Size(845, 82)
        Me.GrpBxHB.TabIndex = 24
        Me.GrpBxHB.TabStop = False
        Me.GrpBxHB.Text = "Handbetrieb"
        '
        'CbBxHBModus
        '
        Me.CbBxHBModus.FormattingEnabled = True
        Me.CbBxHBModus.Items.AddRange(New Object() {"Aus", "Handbetrieb via Steuerung", "Handbetrieb via OCU", "Fernsteuerung via Opto", "Fernsteuerung via LAN"})
        Me.CbBxHBModus.Location = New System.Drawing.Point(754, 12)
        Me.CbBxHBModus.Name = "CbBxHBModus"
        Me.CbBxHBModus.Size = New System.Drawing.Size(86, 21)
        Me.CbBxHBModus.TabIndex = 33
        Me.CbBxHBModus.Visible = False
        '
        'CbBxHBStep
        '
        Me.CbBxHBStep.FormattingEnabled = True
        Me.CbBxHBStep.Items.AddRange(New Object() {"0 Automat in Standby fahren", "1 Automat in Betriebsstellung fahren", "2 Automat in maximale Leistung fahren", "3 Automat in minimale Leistung fahren", "4 Automateneingänge werden simuliert", "5 Automat in Gebläsevorlauf fahren", "6 Automat in 1. Flammenstabilisierung fahren", "7", "8", "9 Handbetrieb im Justiermodus Gebläse Ein", "10 Handbetrieb im Justiermodus für IC 20", "11 Maximale Leistung suchen, Messung durchführen", "12 Minimale Leistung suchen, Messung durchführen", "13 Zündleistung suchen, Messung durchführen", "14 Max. Leistung suchen, Prüfen ob Auf Position ansteht", "15 Min. Leistung suchen, Pruefen ob Zu Position ansteht", "16 Zündleistung suchen, Pruefen ob Zuend Position ansteht", "17 Maximale Leistung wird angefahren", "18 Minimale Leistung wird angefahren", "19 Zündleistung wird angefahren", "20 Maximale Leistung erreicht", "21 Minimale Leistung ist erreicht", "22 Zündleistung ist erreicht", "23 ZU und AUF Position liegen sehr nah beieinander", "255 Handbetrieb ist ausgeschaltet"})
        Me.CbBxHBStep.Location = New System.Drawing.Point(754, 52)
        Me.CbBxHBStep.Name = "CbBxHBStep"
        Me.CbBxHBStep.Size = New System.Drawing.Size(86, 21)
        Me.CbBxHBStep.TabIndex = 32
        Me.CbBxHBStep.Visible = False
        '
        'ChkBxFreigabeButtons
        '
        Me.ChkBxFreigabeButtons.AutoSize = True
        Me.ChkBxFreigabeButtons.Location = New System.Drawing.Point(765, 39)
        Me.ChkBxFreigabeButtons.Name = "ChkBxFreigabeButtons"
        Me.ChkBxFreigabeButtons.Size = New System.Drawing.Size(81, 17)
        Me.ChkBxFreigabeButtons.TabIndex = 11
        Me.ChkBxFreigabeButtons.Text = "CheckBox1"
        Me.ChkBxFreigabeButtons.UseVisualStyleBackColor = True
        Me.ChkBxFreigabeButtons.Visible = False
        '
        'CbBxKlappeJust
        '
        Me.CbBxKlappeJust.FormattingEnabled = True
        Me.CbBxKlappeJust.Items.AddRange(New Object() {"Maximale Leistung finden", "Zündleistung finden", "Minimale Leistung finden", "Stellantrieb verfahren"})
        Me.CbBxKlappeJust.Location = New System.Drawing.Point(343, 49)
        Me.CbBxKlappeJust.Name = "CbBxKlappeJust"
        Me.CbBxKlappeJust.Size = New System.Drawing.Size(231, 21)
        Me.CbBxKlappeJust.TabIndex = 10
        Me.CbBxKlappeJust.Visible = False
        '
        'ChkBxDownDown
        '
        Me.ChkBxDownDown.AutoSize = True
        Me.ChkBxDownDown.Enabled = False
        Me.ChkBxDownDown.Location = New System.Drawing.Point(694, 58)
        Me.ChkBxDownDown.Name = "ChkBxDownDown"
        Me.ChkBxDownDown.Size = New System.Drawing.Size(54, 17)
        Me.ChkBxDownDown.TabIndex = 9
        Me.ChkBxDownDown.Text = "Down"
        Me.ChkBxDownDown.UseVisualStyleBackColor = True
        Me.ChkBxDownDown.Visible = False
        '
        'ChkBxUpDown
        '
        Me.ChkBxUpDown.AutoSize = True
        Me.ChkBxUpDown.Enabled = False
        Me.ChkBxUpDown.Location = New System.Drawing.Point(694, 28)
        Me.ChkBxUpDown.Name = "ChkBxUpDown"
        Me.ChkBxUpDown.Size = New System.Drawing.Size(54, 17)
        Me.ChkBxUpDown.TabIndex = 8
        Me.ChkBxUpDown.Text = "Down"
        Me.ChkBxUpDown.UseVisualStyleBackColor = True
        Me.ChkBxUpDown.Visible = False
        '
        'GrpBxHBModeSoll
        '
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnEingaengeSimulieren)
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnKlappeJustieren)
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnAnlaufAnsteuern)
        Me.GrpBxHBModeSoll.Location = New System.Drawing.Point(108, 13)
        Me.GrpBxHBModeSoll.Name = "GrpBxHBModeSoll"
        Me.GrpBxHBModeSoll.Size = New System.Drawing.Size(221, 60)
        Me.GrpBxHBModeSoll.TabIndex = 2
        Me.GrpBxHBModeSoll.TabStop = False
        Me.GrpBxHBModeSoll.Visible = False
        '
        'RBtnEingaengeSimulieren
        '
        Me.RBtnEingaengeSimulieren.AutoSize = True
        Me.RBtnEingaengeSimulieren.Location = New System.Drawing.Point(7, 40)
        Me.RBtnEingaengeSimulieren.Name = "RBtnEingaengeSimulieren"
        Me.RBtnEingaengeSimulieren.Size = New System.Drawing.Size(119, 17)
        Me.RBtnEingaengeSimulieren.TabIndex = 2
        Me.RBtnEingaengeSimulieren.TabStop = True
        Me.RBtnEingaengeSimulieren.Text = "Eingänge simulieren"
        Me.RBtnEingaengeSimulieren.UseVisualStyleBackColor = True
        '
        'RBtnKlappeJustieren
        '
        Me.RBtnKlappeJustieren.AutoSize = True
        Me.RBtnKlappeJustieren.Location = New System.Drawing.Point(7, 23)
        Me.RBtnKlappeJustieren.Name = "RBtnKlappeJustieren"
        Me.RBtnKlappeJustieren.Size = New System.Drawing.Size(119, 17)
        Me.RBtnKlappeJustieren.TabIndex = 1
        Me.RBtnKlappeJustieren.TabStop = True
        Me.RBtnKlappeJustieren.Text = "Stellantrieb justieren"
        Me.RBtnKlappeJustieren.UseVisualStyleBackColor = True
        '
        'RBtnAnlaufAnsteuern
        '
        Me.RBtnAnlaufAnsteuern.AutoSize = True
        Me.RBtnAnlaufAnsteuern.Location = New System.Drawing.Point(7, 7)
        Me.RBtnAnlaufAnsteuern.Name = "RBtnAnlaufAnsteuern"
        Me.RBtnAnlaufAnsteuern.Size = New System.Drawing.Size(90, 17)
        Me.RBtnAnlaufAnsteuern.TabIndex = 0
        Me.RBtnAnlaufAnsteuern.TabStop = True
        Me.RBtnAnlaufAnsteuern.Text = "Anlauf starten"
        Me.RBtnAnlaufAnsteuern.UseVisualStyleBackColor = True
        '
        'BtnHBReset
        '
        Me.BtnHBReset.Location = New System.Drawing.Point(508, 18)
        Me.BtnHBReset.Name = "BtnHBReset"
        Me.BtnHBReset.Size = New System.Drawing.Size(80, 23)
        Me.BtnHBReset.TabIndex = 20
        Me.BtnHBReset.Text = "Reset"
        Me.BtnHBReset.UseVisualStyleBackColor = True
        Me.BtnHBReset.Visible = False
        '
        'BtnHBDown
        '
        Me.BtnHBDown.Location = New System.Drawing.Point(594, 50)
        Me.BtnHBDown.Name = "BtnHBDown"
        Me.BtnHBDown.Size = New System.Drawing.Size(80, 23)
        Me.BtnHBDown.TabIndex = 4
        Me.BtnHBDown.Text = "Down"
        Me.BtnHBDown.UseVisualStyleBackColor = True
        Me.BtnHBDown.Visible = False
        '
        'BtnHBUp
        '
        Me.BtnHBUp.Location = New System.Drawing.Point(594, 18)
        Me.BtnHBUp.Name = "BtnHBUp"
        Me.BtnHBUp.Size = New System.Drawing.Size(80, 23)
        Me.BtnHBUp.TabIndex = 3
        Me.BtnHBUp.Text = "Up"
        Me.BtnHBUp.UseVisualStyleBackColor = True
        Me.BtnHBUp.Visible = False
        '
        'BtnHBBack
        '
        Me.BtnHBBack.Enabled = False
        Me.BtnHBBack.Location = New System.Drawing.Point(427, 18)
        Me.BtnHBBack.Name = "BtnHBBack"
        Me.BtnHBBack.Size = New System.Drawing.Size(75, 23)
        Me.BtnHBBack.TabIndex = 6
        Me.BtnHBBack.Text = "Back"
        Me.BtnHBBack.UseVisualStyleBackColor = True
        Me.BtnHBBack.Visible = False
        '
        'BtnHBOK
        '
        Me.BtnHBOK.Location = New System.Drawing.Point(343, 18)
        Me.BtnHBOK.Name = "BtnHBOK"
        Me.BtnHBOK.Size = New System.Drawing.Size(75, 23)
        Me.BtnHBOK.TabIndex = 5
        Me.BtnHBOK.Text = "OK"
        Me.BtnHBOK.UseVisualStyleBackColor = True
        Me.BtnHBOK.Visible = False
        '
        'BtnDeactivateHB
        '
        Me.BtnDeactivateHB.Location = New System.Drawing.Point(7, 45)
        Me.BtnDeactivateHB.Name = "BtnDeactivateHB"
        Me.BtnDeactivateHB.Size = New System.Drawing.Size(94, 23)
        Me.BtnDeactivateHB.TabIndex = 1
        Me.BtnDeactivateHB.Text = "Deaktivieren"
        Me.BtnDeactivateHB.UseVisualStyleBackColor = True
        Me.BtnDeactivateHB.Visible = False
        '
        'BtnActivateHB
        '
        Me.BtnActivateHB.Enabled = False
        Me.BtnActivateHB.Location = New System.Drawing.Point(7, 18)
        Me.BtnActivateHB.Name = "BtnActivateHB"
        Me.BtnActivateHB.Size = New System.Drawing.Size(94, 23)
        Me.BtnActivateHB.TabIndex = 0
        Me.BtnActivateHB.Text = "Aktivieren"
        Me.BtnActivateHB.UseVisualStyleBackColor = True
        '
        'ChkBxBusSPS
        '
        Me.ChkBxBusSPS.AutoSize = True
        Me.ChkBxBusSPS.BackColor = System.Drawing.Color.White
        Me.ChkBxBusSPS.Location = New System.Drawing.Point(299, 192)
        Me.ChkBxBusSPS.Name = "ChkBxBusSPS"
        Me.ChkBxBusSPS.Size = New System.Drawing.Size(32, 17)
        Me.ChkBxBusSPS.TabIndex = 23
        Me.ChkBxBusSPS.Text = "_"
        Me.ChkBxBusSPS.UseVisualStyleBackColor = False
        Me.ChkBxBusSPS.Visible = False
        '
        'ChkBxBusClose
        '
        Me.ChkBxBusClose.AutoSize = True
        Me.ChkBxBusClose.BackColor = System.Drawing.Color.White
        Me.ChkBxBusClose.Location = New System.Drawing.Point(299, 155)
        Me.ChkBxBusClose.Name = "ChkBxBusClose"
        Me.ChkBxBusClose.Size = New System.Drawing.Size(32, 17)
        Me.ChkBxBusClose.TabIndex = 22
        Me.ChkBxBusClose.Text = "_"
        Me.ChkBxBusClose.UseVisualStyleBackColor = False
        Me.ChkBxBusClose.Visible = False
        '
        'ChkBxBusOpen
        '
        Me.ChkBxBusOpen.AutoSize = True
        Me.ChkBxBusOpen.BackColor = System.Drawing.Color.White
        Me.ChkBxBusOpen.Location = New System.Drawing.Point(299, 132)
        Me.ChkBxBusOpen.Name = "ChkBxBusOpen"
        Me.ChkBxBusOpen.Size = New System.Drawing.Size(32, 17)
        Me.ChkBxBusOpen.TabIndex = 21
        Me.ChkBxBusOpen.Text = "_"
        Me.ChkBxBusOpen.UseVisualStyleBackColor = False
        Me.ChkBxBusOpen.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(6, 537)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'cbBxBetriebsStatus
        '
        Me.cbBxBetriebsStatus.FormattingEnabled = True
        Me.cbBxBetriebsStatus.Items.AddRange(New Object() {"Anlaufstellung/Standby 00", "Ruhestellungskontrolle d0", "Einschaltverzögerung H0", "Gebläsevorlaufzeit 01", "Warten auf Spülensignal H1", "Maximale Leistung anfahren Ao", "Abfrage Luftmangelsicherung d1", "Vorspülen P1", "Warten auf Startfreigabe H2", "Verzögerung Regelfreigabe H7", "Warten auf Brennerbetrieb H8", "Betrieb/Regelfreibgabe 08", "Zündleistung anfahren Ai", "Luftüberwachung Nachspülzeit d1", "Nachspülen P9", "Minimale Leistung anfahren Ac", "Gebläse AUS Kontrolle d0", "Ventilieren C1", "Störverriegelung", "Sicherheitsabschaltung", "Justierung der Klappe", "Ventilüberwachung ", "Gerät aus"})
        Me.cbBxBetriebsStatus.Location = New System.Drawing.Point(268, 426)
        Me.cbBxBetriebsStatus.Name = "cbBxBetriebsStatus"
        Me.cbBxBetriebsStatus.Size = New System.Drawing.Size(121, 21)
        Me.cbBxBetriebsStatus.TabIndex = 17
        Me.cbBxBetriebsStatus.Visible = False
        '
        'CbbxGeraeteStatus
        '
        Me.CbbxGeraeteStatus.FormattingEnabled = True
        Me.CbbxGeraeteStatus.Items.AddRange(New Object() {"Initialisierung", "Normaler Betrieb", "Handbetriebsmodus", "Blockadezustand", "Ausgeschaltet", "Gerätefehler", "Programiermodus", "Prüfstandsmodus", "Prüfstandsmodus/Programiermodus"})
        Me.CbbxGeraeteStatus.Location = New System.Drawing.Point(268, 455)
        Me.CbbxGeraeteStatus.Name = "CbbxGeraeteStatus"
        Me.CbbxGeraeteStatus.Size = New System.Drawing.Size(121, 21)
        Me.CbbxGeraeteStatus.TabIndex = 16
        Me.CbbxGeraeteStatus.Visible = False
        '
        'ChkBxHBReset
        '
        Me.ChkBxHBReset.AutoSize = True
        Me.ChkBxHBReset.BackColor = System.Drawing.Color.White
        Me.ChkBxHBReset.Location = New System.Drawing.Point(299, 109)
        Me.ChkBxHBReset.Name = "ChkBxHBReset"
        Me.ChkBxHBReset.Size = New System.Drawing.Size(32, 17)
        Me.ChkBxHBReset.TabIndex = 11
        Me.ChkBxHBReset.Text = "_"
        Me.ChkBxHBReset.UseVisualStyleBackColor = False
        Me.ChkBxHBReset.Visible = False
        '
        'ChkBxHBVentilation
        '
        Me.ChkBxHBVentilation.AutoSize = True
        Me.ChkBxHBVentilation.BackColor = System.Drawing.Color.White
        Me.ChkBxHBVentilation.Location = New System.Drawing.Point(299, 87)
        Me.ChkBxHBVentilation.Name = "ChkBxHBVentilation"
        Me.ChkBxHBVentilation.Size = New System.Drawing.Size(32, 17)
        Me.ChkBxHBVentilation.TabIndex = 10
        Me.ChkBxHBVentilation.Text = "_"
        Me.ChkBxHBVentilation.UseVisualStyleBackColor = False
        Me.ChkBxHBVentilation.Visible = False
        '
        'ChkBxHBStart
        '
        Me.ChkBxHBStart.AutoSize = True
        Me.ChkBxHBStart.BackColor = System.Drawing.Color.White
        Me.ChkBxHBStart.Location = New System.Drawing.Point(299, 65)
        Me.ChkBxHBStart.Name = "ChkBxHBStart"
        Me.ChkBxHBStart.Size = New System.Drawing.Size(32, 17)
        Me.ChkBxHBStart.TabIndex = 9
        Me.ChkBxHBStart.Text = "_"
        Me.ChkBxHBStart.UseVisualStyleBackColor = False
        Me.ChkBxHBStart.Visible = False
        '
        'RTBxTemp
        '
        Me.RTBxTemp.BackColor = System.Drawing.SystemColors.Window
        Me.RTBxTemp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTBxTemp.Font = New System.Drawing.Font("Arial", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.RTBxTemp.ForeColor = System.Drawing.Color.Black
        Me.RTBxTemp.Location = New System.Drawing.Point(373, 115)
        Me.RTBxTemp.Name = "RTBxTemp"
        Me.RTBxTemp.ReadOnly = True
        Me.RTBxTemp.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RTBxTemp.Size = New System.Drawing.Size(112, 65)
        Me.RTBxTemp.TabIndex = 8
        Me.RTBxTemp.TabStop = False
        Me.RTBxTemp.Text = " 8888"
        '
        'RTBxAnzeige
        '
        Me.RTBxAnzeige.BackColor = System.Drawing.SystemColors.Window
        Me.RTBxAnzeige.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTBxAnzeige.Font = New System.Drawing.Font("Arial", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.RTBxAnzeige.ForeColor = System.Drawing.Color.Black
        Me.RTBxAnzeige.Location = New System.Drawing.Point(518, 241)
        Me.RTBxAnzeige.Name = "RTBxAnzeige"
        Me.RTBxAnzeige.ReadOnly = True
        Me.RTBxAnzeige.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RTBxAnzeige.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RTBxAnzeige.Size = New System.Drawing.Size(60, 43)
        Me.RTBxAnzeige.TabIndex = 7
        Me.RTBxAnzeige.TabStop = False
        Me.RTBxAnzeige.Text = "88"
        '
        'TxtBxFCode
        '
        Me.TxtBxFCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxFCode.Location = New System.Drawing.Point(275, 316)
        Me.TxtBxFCode.Name = "TxtBxFCode"
        Me.TxtBxFCode.ReadOnly = True
        Me.TxtBxFCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtBxFCode.Size = New System.Drawing.Size(303, 20)
        Me.TxtBxFCode.TabIndex = 6
        Me.TxtBxFCode.TabStop = False
        '
        'TxtBxWCode
        '
        Me.TxtBxWCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxWCode.Location = New System.Drawing.Point(275, 290)
        Me.TxtBxWCode.Name = "TxtBxWCode"
        Me.TxtBxWCode.ReadOnly = True
        Me.TxtBxWCode.Size = New System.Drawing.Size(303, 20)
        Me.TxtBxWCode.TabIndex = 5
        Me.TxtBxWCode.TabStop = False
        '
        'TxtBxBetriebsStatus
        '
        Me.TxtBxBetriebsStatus.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxBetriebsStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBxBetriebsStatus.Location = New System.Drawing.Point(275, 241)
        Me.TxtBxBetriebsStatus.Name = "TxtBxBetriebsStatus"
        Me.TxtBxBetriebsStatus.ReadOnly = True
        Me.TxtBxBetriebsStatus.Size = New System.Drawing.Size(229, 20)
        Me.TxtBxBetriebsStatus.TabIndex = 4
        Me.TxtBxBetriebsStatus.TabStop = False
        '
        'TxtBxGeraeteStatus
        '
        Me.TxtBxGeraeteStatus.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxGeraeteStatus.Location = New System.Drawing.Point(275, 266)
        Me.TxtBxGeraeteStatus.Name = "TxtBxGeraeteStatus"
        Me.TxtBxGeraeteStatus.ReadOnly = True
        Me.TxtBxGeraeteStatus.Size = New System.Drawing.Size(229, 20)
        Me.TxtBxGeraeteStatus.TabIndex = 3
        Me.TxtBxGeraeteStatus.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(850, 584)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TbPgParameters
        '
        Me.TbPgParameters.Controls.Add(Me.GrpBxParasFile)
        Me.TbPgParameters.Controls.Add(Me.GrpBxParaTool)
        Me.TbPgParameters.Controls.Add(Me.GrpBxParasDev)
        Me.TbPgParameters.Controls.Add(Me.ProgBarParas)
        Me.TbPgParameters.Controls.Add(Me.TCParameter)
        Me.TbPgParameters.Location = New System.Drawing.Point(4, 22)
        Me.TbPgParameters.Name = "TbPgParameters"
        Me.TbPgParameters.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgParameters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TbPgParameters.Size = New System.Drawing.Size(852, 679)
        Me.TbPgParameters.TabIndex = 7
        Me.TbPgParameters.Text = "Parameter"
        Me.TbPgParameters.UseVisualStyleBackColor = True
        '
        'GrpBxParasFile
        '
        Me.GrpBxParasFile.Controls.Add(Me.BtnSave)
        Me.GrpBxParasFile.Controls.Add(Me.BtnLoad)
        Me.GrpBxParasFile.Location = New System.Drawing.Point(577, 602)
        Me.GrpBxParasFile.Name = "GrpBxParasFile"
        Me.GrpBxParasFile.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParasFile.TabIndex = 19
        Me.GrpBxParasFile.TabStop = False
        Me.GrpBxParasFile.Text = "Projektdaten"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(147, 15)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(114, 25)
        Me.BtnSave.TabIndex = 17
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnLoad
        '
        Me.BtnLoad.Location = New System.Drawing.Point(5, 15)
        Me.BtnLoad.Name = "BtnLoad"
        Me.BtnLoad.Size = New System.Drawing.Size(114, 25)
        Me.BtnLoad.TabIndex = 16
        Me.BtnLoad.Text = "Load"
        Me.BtnLoad.UseVisualStyleBackColor = True
        '
        'GrpBxParaTool
        '
        Me.GrpBxParaTool.Controls.Add(Me.BtnValidateParas)
        Me.GrpBxParaTool.Controls.Add(Me.BtnSetDefaultParas)
        Me.GrpBxParaTool.Location = New System.Drawing.Point(285, 602)
        Me.GrpBxParaTool.Name = "GrpBxParaTool"
        Me.GrpBxParaTool.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParaTool.TabIndex = 18
        Me.GrpBxParaTool.TabStop = False
        '
        'BtnValidateParas
        '
        Me.BtnValidateParas.Location = New System.Drawing.Point(147, 15)
        Me.BtnValidateParas.Name = "BtnValidateParas"
        Me.BtnValidateParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnValidateParas.TabIndex = 13
        Me.BtnValidateParas.Text = "ValidateParas"
        Me.BtnValidateParas.UseVisualStyleBackColor = True
        '
        'BtnSetDefaultParas
        '
        Me.BtnSetDefaultParas.Location = New System.Drawing.Point(5, 15)
        Me.BtnSetDefaultParas.Name = "BtnSetDefaultParas"
        Me.BtnSetDefaultParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnSetDefaultParas.TabIndex = 12
        Me.BtnSetDefaultParas.Text = "SetDefaultParas"
        Me.BtnSetDefaultParas.UseVisualStyleBackColor = True
        '
        'GrpBxParasDev
        '
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasWrite)
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasRead)
        Me.GrpBxParasDev.Location = New System.Drawing.Point(3, 602)
        Me.GrpBxParasDev.Name = "GrpBxParasDev"
        Me.GrpBxParasDev.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParasDev.TabIndex = 17
        Me.GrpBxParasDev.TabStop = False
        Me.GrpBxParasDev.Text = "Gerät"
        '
        'BtnParasWrite
        '
        Me.BtnParasWrite.Location = New System.Drawing.Point(147, 15)
        Me.BtnParasWrite.Name = "BtnParasWrite"
        Me.BtnParasWrite.Size = New System.Drawing.Size(114, 25)
        Me.BtnParasWrite.TabIndex = 7
        Me.BtnParasWrite.Text = "Eintragen"
        Me.BtnParasWrite.UseVisualStyleBackColor = True
        '
        'BtnParasRead
        '
        Me.BtnParasRead.Location = New System.Drawing.Point(5, 15)
        Me.BtnParasRead.Name = "BtnParasRead"
        Me.BtnParasRead.Size = New System.Drawing.Size(114, 25)
        Me.BtnParasRead.TabIndex = 6
        Me.BtnParasRead.Text = "Auslesen"
        Me.BtnParasRead.UseVisualStyleBackColor = True
        '
        'ProgBarParas
        '
        Me.ProgBarParas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgBarParas.Location = New System.Drawing.Point(3, 653)
        Me.ProgBarParas.Name = "ProgBarParas"
        Me.ProgBarParas.Size = New System.Drawing.Size(846, 23)
        Me.ProgBarParas.TabIndex = 7
        Me.ProgBarParas.Visible = False
        '
        'TCParameter
        '
        Me.TCParameter.Controls.Add(Me.TbPgLimits)
        Me.TCParameter.Controls.Add(Me.TbPgTemps)
        Me.TCParameter.Controls.Add(Me.TbPgAir)
        Me.TCParameter.Controls.Add(Me.TbPgTC)
        Me.TCParameter.Controls.Add(Me.TbPgCommon)
        Me.TCParameter.Controls.Add(Me.TbPgExtras)
        Me.TCParameter.Controls.Add(Me.TbPgBusmodul)
        Me.TCParameter.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCParameter.ItemSize = New System.Drawing.Size(75, 18)
        Me.TCParameter.Location = New System.Drawing.Point(3, 3)
        Me.TCParameter.Name = "TCParameter"
        Me.TCParameter.SelectedIndex = 0
        Me.TCParameter.Size = New System.Drawing.Size(846, 590)
        Me.TCParameter.TabIndex = 0
        '
        'TbPgLimits
        '
        Me.TbPgLimits.Controls.Add(Me.GroupBox1)
        Me.TbPgLimits.Location = New System.Drawing.Point(4, 22)
        Me.TbPgLimits.Name = "TbPgLimits"
        Me.TbPgLimits.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgLimits.Size = New System.Drawing.Size(838, 564)
        Me.TbPgLimits.TabIndex = 0
        Me.TbPgLimits.Text = "Limits"
        Me.TbPgLimits.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Caption19)
        Me.GroupBox1.Controls.Add(Me.ParamCaption19)
        Me.GroupBox1.Controls.Add(Me.ParamCombo19)
        Me.GroupBox1.Controls.Add(Me.ParamCaption15)
        Me.GroupBox1.Controls.Add(Me.ParamCombo15)
        Me.GroupBox1.Controls.Add(Me.ParamCaption13)
        Me.GroupBox1.Controls.Add(Me.ParamCombo13)
        Me.GroupBox1.Controls.Add(Me.ParamCaption12)
        Me.GroupBox1.Controls.Add(Me.ParamCombo12)
        Me.GroupBox1.Controls.Add(Me.ParamCaption10)
        Me.GroupBox1.Controls.Add(Me.ParamCombo10)
        Me.GroupBox1.Controls.Add(Me.Caption15)
        Me.GroupBox1.Controls.Add(Me.Caption13)
        Me.GroupBox1.Controls.Add(Me.Caption12)
        Me.GroupBox1.Controls.Add(Me.Caption10)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(829, 158)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'Caption19
        '
        Me.Caption19.AutoSize = True
        Me.Caption19.Location = New System.Drawing.Point(6, 130)
        Me.Caption19.Name = "Lbl19"
        Me.Caption19.Size = New System.Drawing.Size(26, 13)
        Me.Caption19.TabIndex = 98
        Me.Caption19.Text = "P19"
        '
        'ParamCaption19
        '
        Me.ParamCaption19.AutoSize = True
        Me.ParamCaption19.Location = New System.Drawing.Point(374, 130)
        Me.ParamCaption19.Name = "LblP19"
        Me.ParamCaption19.Size = New System.Drawing.Size(111, 13)
        Me.ParamCaption19.TabIndex = 97
        Me.ParamCaption19.Text = "Sicherheitszeit Betrieb"
        '
        'ParamCombo19
        '
        Me.ParamCombo19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo19.FormattingEnabled = True
        Me.ParamCombo19.Items.AddRange(New Object() {"1 s", "2 s"})
        Me.ParamCombo19.Location = New System.Drawing.Point(53, 127)
        Me.ParamCombo19.Name = "CbbxP19"
        Me.ParamCombo19.Size = New System.Drawing.Size(290, 21)
        Me.ParamCombo19.TabIndex = 5
        '
        'ParamCaption15
        '
        Me.ParamCaption15.AutoSize = True
        Me.ParamCaption15.Location = New System.Drawing.Point(374, 103)
        Me.ParamCaption15.Name = "LblP15"
        Me.ParamCaption15.Size = New System.Drawing.Size(90, 13)
        Me.ParamCaption15.TabIndex = 95
        Me.ParamCaption15.Text = "Luftüberwachung"
        '
        'ParamCombo15
        '
        Me.ParamCombo15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo15.FormattingEnabled = True
        Me.ParamCombo15.Items.AddRange(New Object() {"(0) Funktion Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.ParamCombo15.Location = New System.Drawing.Point(53, 100)
        Me.ParamCombo15.Name = "CbbxP15"
        Me.ParamCombo15.Size = New System.Drawing.Size(290, 21)
        Me.ParamCombo15.TabIndex = 3
        '
        'ParamCaption13
        '
        Me.ParamCaption13.AutoSize = True
        Me.ParamCaption13.Location = New System.Drawing.Point(374, 76)
        Me.ParamCaption13.Name = "LblP13"
        Me.ParamCaption13.Size = New System.Drawing.Size(106, 13)
        Me.ParamCaption13.TabIndex = 93
        Me.ParamCaption13.Text = "Gasmangelsicherung"
        '
        'ParamCombo13
        '
        Me.ParamCombo13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo13.FormattingEnabled = True
        Me.ParamCombo13.Items.AddRange(New Object() {"(0) Funktion Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.ParamCombo13.Location = New System.Drawing.Point(53, 73)
        Me.ParamCombo13.Name = "CbbxP13"
        Me.ParamCombo13.Size = New System.Drawing.Size(290, 21)
        Me.ParamCombo13.TabIndex = 2
        '
        'ParamCaption12
        '
        Me.ParamCaption12.AutoSize = True
        Me.ParamCaption12.Location = New System.Drawing.Point(374, 49)
        Me.ParamCaption12.Name = "LblP12"
        Me.ParamCaption12.Size = New System.Drawing.Size(120, 13)
        Me.ParamCaption12.TabIndex = 91
        Me.ParamCaption12.Text = "Gasüberdrucksicherung"
        '
        'ParamCombo12
        '
        Me.ParamCombo12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo12.FormattingEnabled = True
        Me.ParamCombo12.Items.AddRange(New Object() {"(0) Funktion Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.ParamCombo12.Location = New System.Drawing.Point(53, 46)
        Me.ParamCombo12.Name = "CbbxP12"
        Me.ParamCombo12.Size = New System.Drawing.Size(290, 21)
        Me.ParamCombo12.TabIndex = 1
        '
        'ParamCaption10
        '
        Me.ParamCaption10.AutoSize = True
        Me.ParamCaption10.Location = New System.Drawing.Point(374, 22)
        Me.ParamCaption10.Name = "LblP10"
        Me.ParamCaption10.Size = New System.Drawing.Size(46, 13)
        Me.ParamCaption10.TabIndex = 89
        Me.ParamCaption10.Text = "Not-Halt"
        '
        'ParamCombo10
        '
        Me.ParamCombo10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo10.FormattingEnabled = True
        Me.ParamCombo10.Items.AddRange(New Object() {"(0) Funktion Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.ParamCombo10.Location = New System.Drawing.Point(53, 19)
        Me.ParamCombo10.Name = "CbBxP10"
        Me.ParamCombo10.Size = New System.Drawing.Size(290, 21)
        Me.ParamCombo10.TabIndex = 0
        '
        'Caption15
        '
        Me.Caption15.AutoSize = True
        Me.Caption15.Location = New System.Drawing.Point(6, 103)
        Me.Caption15.Name = "Lbl15"
        Me.Caption15.Size = New System.Drawing.Size(26, 13)
        Me.Caption15.TabIndex = 87
        Me.Caption15.Text = "P15"
        '
        'Caption13
        '
        Me.Caption13.AutoSize = True
        Me.Caption13.Location = New System.Drawing.Point(6, 76)
        Me.Caption13.Name = "Lbl13"
        Me.Caption13.Size = New System.Drawing.Size(26, 13)
        Me.Caption13.TabIndex = 86
        Me.Caption13.Text = "P13"
        '
        'Caption12
        '
        Me.Caption12.AutoSize = True
        Me.Caption12.Location = New System.Drawing.Point(6, 49)
        Me.Caption12.Name = "Lbl12"
        Me.Caption12.Size = New System.Drawing.Size(26, 13)
        Me.Caption12.TabIndex = 85
        Me.Caption12.Text = "P12"
        '
        'Caption10
        '
        Me.Caption10.AutoSize = True
        Me.Caption10.Location = New System.Drawing.Point(6, 22)
        Me.Caption10.Name = "Lbl10"
        Me.Caption10.Size = New System.Drawing.Size(26, 13)
        Me.Caption10.TabIndex = 84
        Me.Caption10.Text = "P10"
        '
        'TbPgTemps
        '
        Me.TbPgTemps.Controls.Add(Me.GroupBox7)
        Me.TbPgTemps.Location = New System.Drawing.Point(4, 22)
        Me.TbPgTemps.Name = "TbPgTemps"
        Me.TbPgTemps.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgTemps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TbPgTemps.Size = New System.Drawing.Size(838, 564)
        Me.TbPgTemps.TabIndex = 1
        Me.TbPgTemps.Text = "Temperaturüberwachung"
        Me.TbPgTemps.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LblP22Limits)
        Me.GroupBox7.Controls.Add(Me.Lbl26)
        Me.GroupBox7.Controls.Add(Me.Lbl24)
        Me.GroupBox7.Controls.Add(Me.Lbl23)
        Me.GroupBox7.Controls.Add(Me.Lbl25)
        Me.GroupBox7.Controls.Add(Me.Lbl22)
        Me.GroupBox7.Controls.Add(Me.Lbl20)
        Me.GroupBox7.Controls.Add(Me.TxtBxP26)
        Me.GroupBox7.Controls.Add(Me.LblP26)
        Me.GroupBox7.Controls.Add(Me.TxtBxP23)
        Me.GroupBox7.Controls.Add(Me.LblP23)
        Me.GroupBox7.Controls.Add(Me.TxtBxP25)
        Me.GroupBox7.Controls.Add(Me.TxtBxP24)
        Me.GroupBox7.Controls.Add(Me.LblP25)
        Me.GroupBox7.Controls.Add(Me.LblP24)
        Me.GroupBox7.Controls.Add(Me.LblP22)
        Me.GroupBox7.Controls.Add(Me.CbbxP22)
        Me.GroupBox7.Controls.Add(Me.LblP20)
        Me.GroupBox7.Controls.Add(Me.CbbxP20)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(829, 198)
        Me.GroupBox7.TabIndex = 22
        Me.GroupBox7.TabStop = False
        '
        'LblP22Limits
        '
        Me.LblP22Limits.AutoSize = True
        Me.LblP22Limits.Location = New System.Drawing.Point(566, 49)
        Me.LblP22Limits.Name = "LblP22Limits"
        Me.LblP22Limits.Size = New System.Drawing.Size(13, 13)
        Me.LblP22Limits.TabIndex = 115
        Me.LblP22Limits.Text = "[]"
        '
        'Lbl26
        '
        Me.Lbl26.AutoSize = True
        Me.Lbl26.Location = New System.Drawing.Point(6, 152)
        Me.Lbl26.Name = "Lbl26"
        Me.Lbl26.Size = New System.Drawing.Size(26, 13)
        Me.Lbl26.TabIndex = 114
        Me.Lbl26.Text = "P26"
        '
        'Lbl24
        '
        Me.Lbl24.AutoSize = True
        Me.Lbl24.Location = New System.Drawing.Point(6, 100)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.Size = New System.Drawing.Size(26, 13)
        Me.Lbl24.TabIndex = 113
        Me.Lbl24.Text = "P24"
        '
        'Lbl23
        '
        Me.Lbl23.AutoSize = True
        Me.Lbl23.Location = New System.Drawing.Point(6, 76)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.Size = New System.Drawing.Size(26, 13)
        Me.Lbl23.TabIndex = 112
        Me.Lbl23.Text = "P23"
        '
        'Lbl25
        '
        Me.Lbl25.AutoSize = True
        Me.Lbl25.Location = New System.Drawing.Point(6, 126)
        Me.Lbl25.Name = "Lbl25"
        Me.Lbl25.Size = New System.Drawing.Size(26, 13)
        Me.Lbl25.TabIndex = 111
        Me.Lbl25.Text = "P25"
        '
        'Lbl22
        '
        Me.Lbl22.AutoSize = True
        Me.Lbl22.Location = New System.Drawing.Point(6, 49)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.Size = New System.Drawing.Size(26, 13)
        Me.Lbl22.TabIndex = 110
        Me.Lbl22.Text = "P22"
        '
        'Lbl20
        '
        Me.Lbl20.AutoSize = True
        Me.Lbl20.Location = New System.Drawing.Point(6, 22)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.Size = New System.Drawing.Size(26, 13)
        Me.Lbl20.TabIndex = 109
        Me.Lbl20.Text = "P20"
        '
        'TxtBxP26
        '
        Me.TxtBxP26.Location = New System.Drawing.Point(243, 149)
        Me.TxtBxP26.Name = "TxtBxP26"
        Me.TxtBxP26.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP26.TabIndex = 5
        '
        'LblP26
        '
        Me.LblP26.AutoSize = True
        Me.LblP26.Location = New System.Drawing.Point(374, 152)
        Me.LblP26.Name = "LblP26"
        Me.LblP26.Size = New System.Drawing.Size(116, 13)
        Me.LblP26.TabIndex = 33
        Me.LblP26.Text = "K Temperaturhysterese"
        '
        'TxtBxP23
        '
        Me.TxtBxP23.Location = New System.Drawing.Point(243, 73)
        Me.TxtBxP23.Name = "TxtBxP23"
        Me.TxtBxP23.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP23.TabIndex = 2
        '
        'LblP23
        '
        Me.LblP23.AutoSize = True
        Me.LblP23.Location = New System.Drawing.Point(374, 76)
        Me.LblP23.Name = "LblP23"
        Me.LblP23.Size = New System.Drawing.Size(162, 13)
        Me.LblP23.TabIndex = 31
        Me.LblP23.Text = "K Grenzwert Temperaturdifferenz"
        '
        'TxtBxP25
        '
        Me.TxtBxP25.Location = New System.Drawing.Point(243, 123)
        Me.TxtBxP25.Name = "TxtBxP25"
        Me.TxtBxP25.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP25.TabIndex = 4
        '
        'TxtBxP24
        '
        Me.TxtBxP24.Location = New System.Drawing.Point(243, 97)
        Me.TxtBxP24.Name = "TxtBxP24"
        Me.TxtBxP24.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP24.TabIndex = 3
        '
        'LblP25
        '
        Me.LblP25.AutoSize = True
        Me.LblP25.Location = New System.Drawing.Point(374, 126)
        Me.LblP25.Name = "LblP25"
        Me.LblP25.Size = New System.Drawing.Size(122, 13)
        Me.LblP25.TabIndex = 29
        Me.LblP25.Text = "K Grenzwert STB/ASTB"
        '
        'LblP24
        '
        Me.LblP24.AutoSize = True
        Me.LblP24.Location = New System.Drawing.Point(374, 100)
        Me.LblP24.Name = "LblP24"
        Me.LblP24.Size = New System.Drawing.Size(93, 13)
        Me.LblP24.TabIndex = 27
        Me.LblP24.Text = "K Grenzwert STW"
        '
        'LblP22
        '
        Me.LblP22.AutoSize = True
        Me.LblP22.Location = New System.Drawing.Point(374, 49)
        Me.LblP22.Name = "LblP22"
        Me.LblP22.Size = New System.Drawing.Size(80, 13)
        Me.LblP22.TabIndex = 25
        Me.LblP22.Text = "Thermoelement"
        '
        'CbbxP22
        '
        Me.CbbxP22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP22.FormattingEnabled = True
        Me.CbbxP22.Items.AddRange(New Object() {"(1) Typ K", "(2) Typ N", "(3) Typ S"})
        Me.CbbxP22.Location = New System.Drawing.Point(53, 46)
        Me.CbbxP22.Name = "CbbxP22"
        Me.CbbxP22.Size = New System.Drawing.Size(290, 21)
        Me.CbbxP22.TabIndex = 1
        '
        'LblP20
        '
        Me.LblP20.AutoSize = True
        Me.LblP20.Location = New System.Drawing.Point(374, 22)
        Me.LblP20.Name = "LblP20"
        Me.LblP20.Size = New System.Drawing.Size(179, 13)
        Me.LblP20.TabIndex = 23
        Me.LblP20.Text = "Temperaturüberwachung Betriebsart"
        '
        'CbbxP20
        '
        Me.CbbxP20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP20.FormattingEnabled = True
        Me.CbbxP20.Items.AddRange(New Object() {"(0) Funktion Aus", "(1) STW-Funktion", "(2) STB-Funktion", "(3) STW- und STB-Funktion"})
        Me.CbbxP20.Location = New System.Drawing.Point(53, 19)
        Me.CbbxP20.Name = "CbbxP20"
        Me.CbbxP20.Size = New System.Drawing.Size(290, 21)
        Me.CbbxP20.TabIndex = 0
        '
        'TbPgAir
        '
        Me.TbPgAir.Controls.Add(Me.GroupBox11)
        Me.TbPgAir.Controls.Add(Me.GroupBox9)
        Me.TbPgAir.Controls.Add(Me.GroupBox10)
        Me.TbPgAir.Controls.Add(Me.GroupBox8)
        Me.TbPgAir.Location = New System.Drawing.Point(4, 22)
        Me.TbPgAir.Name = "TbPgAir"
        Me.TbPgAir.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgAir.Size = New System.Drawing.Size(838, 564)
        Me.TbPgAir.TabIndex = 2
        Me.TbPgAir.Text = "Luft"
        Me.TbPgAir.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Lbl32)
        Me.GroupBox11.Controls.Add(Me.CbbxP32)
        Me.GroupBox11.Controls.Add(Me.LblP32)
        Me.GroupBox11.Location = New System.Drawing.Point(3, 486)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(829, 57)
        Me.GroupBox11.TabIndex = 47
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Ventilieren"
        '
        'Lbl32
        '
        Me.Lbl32.AutoSize = True
        Me.Lbl32.Location = New System.Drawing.Point(6, 22)
        Me.Lbl32.Name = "Lbl32"
        Me.Lbl32.Size = New System.Drawing.Size(26, 13)
        Me.Lbl32.TabIndex = 88
        Me.Lbl32.Text = "P32"
        '
        'CbbxP32
        '
        Me.CbbxP32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP32.FormattingEnabled = True
        Me.CbbxP32.Items.AddRange(New Object() {"(0) Aus, maximale Leistung", "(1) Ein, maximale Leistung", "(2) Aus, Regelfreigabe"})
        Me.CbbxP32.Location = New System.Drawing.Point(53, 19)
        Me.CbbxP32.Name = "CbbxP32"
        Me.CbbxP32.Size = New System.Drawing.Size(290, 21)
        Me.CbbxP32.TabIndex = 16
        '
        'LblP32
        '
        Me.LblP32.AutoSize = True
        Me.LblP32.Location = New System.Drawing.Point(374, 22)
        Me.LblP32.Name = "LblP32"
        Me.LblP32.Size = New System.Drawing.Size(120, 13)
        Me.LblP32.TabIndex = 17
        Me.LblP32.Text = "Luftströmung Ventilieren"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Lbl46)
        Me.GroupBox9.Controls.Add(Me.Lbl47)
        Me.GroupBox9.Controls.Add(Me.Lbl44)
        Me.GroupBox9.Controls.Add(Me.Lbl45)
        Me.GroupBox9.Controls.Add(Me.TxtBxP47)
        Me.GroupBox9.Controls.Add(Me.Lbl42)
        Me.GroupBox9.Controls.Add(Me.LblP47)
        Me.GroupBox9.Controls.Add(Me.Lbl41)
        Me.GroupBox9.Controls.Add(Me.LblP46)
        Me.GroupBox9.Controls.Add(Me.Lbl40)
        Me.GroupBox9.Controls.Add(Me.CbbxP46)
        Me.GroupBox9.Controls.Add(Me.CbbxP40)
        Me.GroupBox9.Controls.Add(Me.TxtBxP45)
        Me.GroupBox9.Controls.Add(Me.LblP45)
        Me.GroupBox9.Controls.Add(Me.LblP40)
        Me.GroupBox9.Controls.Add(Me.CbbxP41)
        Me.GroupBox9.Controls.Add(Me.TxtBxP44)
        Me.GroupBox9.Controls.Add(Me.LblP41)
        Me.GroupBox9.Controls.Add(Me.LblP44)
        Me.GroupBox9.Controls.Add(Me.LblP42)
        Me.GroupBox9.Controls.Add(Me.TxtBxP42)
        Me.GroupBox9.Location = New System.Drawing.Point(3, 144)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(829, 205)
        Me.GroupBox9.TabIndex = 45
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Leistungssteuerung"
        '
        'Lbl46
        '
        Me.Lbl46.AutoSize = True
        Me.Lbl46.Location = New System.Drawing.Point(6, 154)
        Me.Lbl46.Name = "Lbl46"
        Me.Lbl46.Size = New System.Drawing.Size(26, 13)
        Me.Lbl46.TabIndex = 90
        Me.Lbl46.Text = "P46"
        '
        'Lbl47
        '
        Me.Lbl47.AutoSize = True
        Me.Lbl47.Location = New System.Drawing.Point(6, 181)
        Me.Lbl47.Name = "Lbl47"
        Me.Lbl47.Size = New System.Drawing.Size(26, 13)
        Me.Lbl47.TabIndex = 89
        Me.Lbl47.Text = "P47"
        '
        'Lbl44
        '
        Me.Lbl44.AutoSize = True
        Me.Lbl44.Location = New System.Drawing.Point(7, 102)
        Me.Lbl44.Name = "Lbl44"
        Me.Lbl44.Size = New System.Drawing.Size(26, 13)
        Me.Lbl44.TabIndex = 88
        Me.Lbl44.Text = "P44"
        '
        'Lbl45
        '
        Me.Lbl45.AutoSize = True
        Me.Lbl45.Location = New System.Drawing.Point(6, 128)
        Me.Lbl45.Name = "Lbl45"
        Me.Lbl45.Size = New System.Drawing.Size(26, 13)
        Me.Lbl45.TabIndex = 87
        Me.Lbl45.Text = "P45"
        '
        'TxtBxP47
        '
        Me.TxtBxP47.Location = New System.Drawing.Point(243, 178)
        Me.TxtBxP47.Name = "TxtBxP47"
        Me.TxtBxP47.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP47.TabIndex = 6
        '
        'Lbl42
        '
        Me.Lbl42.AutoSize = True
        Me.Lbl42.Location = New System.Drawing.Point(7, 76)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.Size = New System.Drawing.Size(26, 13)
        Me.Lbl42.TabIndex = 86
        Me.Lbl42.Text = "P42"
        '
        'LblP47
        '
        Me.LblP47.AutoSize = True
        Me.LblP47.Location = New System.Drawing.Point(375, 181)
        Me.LblP47.Name = "LblP47"
        Me.LblP47.Size = New System.Drawing.Size(130, 13)
        Me.LblP47.TabIndex = 41
        Me.LblP47.Text = "min Zeitlimit Regelfreigabe"
        '
        'Lbl41
        '
        Me.Lbl41.AutoSize = True
        Me.Lbl41.Location = New System.Drawing.Point(6, 49)
        Me.Lbl41.Name = "Lbl41"
        Me.Lbl41.Size = New System.Drawing.Size(26, 13)
        Me.Lbl41.TabIndex = 85
        Me.Lbl41.Text = "P41"
        '
        'LblP46
        '
        Me.LblP46.AutoSize = True
        Me.LblP46.Location = New System.Drawing.Point(374, 154)
        Me.LblP46.Name = "LblP46"
        Me.LblP46.Size = New System.Drawing.Size(145, 13)
        Me.LblP46.TabIndex = 39
        Me.LblP46.Text = "Rückmeldung Brennerbetrieb"
        '
        'Lbl40
        '
        Me.Lbl40.AutoSize = True
        Me.Lbl40.Location = New System.Drawing.Point(6, 22)
        Me.Lbl40.Name = "Lbl40"
        Me.Lbl40.Size = New System.Drawing.Size(26, 13)
        Me.Lbl40.TabIndex = 84
        Me.Lbl40.Text = "P40"
        '
        'CbbxP46
        '
        Me.CbbxP46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP46.FormattingEnabled = True
        Me.CbbxP46.Items.AddRange(New Object() {"(0) Aus", "(1) Ein"})
        Me.CbbxP46.Location = New System.Drawing.Point(53, 151)
        Me.CbbxP46.Name = "CbbxP46"
        Me.CbbxP46.Size = New System.Drawing.Size(290, 21)
        Me.CbbxP46.TabIndex = 5
        '
        'CbbxP40
        '
        Me.CbbxP40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP40.FormattingEnabled = True
        Me.CbbxP40.Items.AddRange(New Object() {"(0) Aus", "(1) Mit IC 20", "(2) Mit IC 40", "(3) Mit RBW", "(4) Mit Frequenzumrichter"})
        Me.CbbxP40.Location = New System.Drawing.Point(53, 19)
        Me.CbbxP40.Name = "CbbxP40"
        Me.CbbxP40.Size = New System.Drawing.Size(290, 21)
        Me.CbbxP40.TabIndex = 0
        '
        'TxtBxP45
        '
        Me.TxtBxP45.Location = New System.Drawing.Point(243, 125)
        Me.TxtBxP45.Name = "TxtBxP45"
        Me.TxtBxP45.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP45.TabIndex = 4
        '
        'LblP45
        '
        Me.LblP45.AutoSize = True
        Me.LblP45.Location = New System.Drawing.Point(374, 128)
        Me.LblP45.Name = "LblP45"
        Me.LblP45.Size = New System.Drawing.Size(116, 13)
        Me.LblP45.TabIndex = 37
        Me.LblP45.Text = "s Minimale Freigabezeit"
        '
        'LblP40
        '
        Me.LblP40.AutoSize = True
        Me.LblP40.Location = New System.Drawing.Point(374, 22)
        Me.LblP40.Name = "LblP40"
        Me.LblP40.Size = New System.Drawing.Size(99, 13)
        Me.LblP40.TabIndex = 23
        Me.LblP40.Text = "Leistungssteuerung"
        '
        'CbbxP41
        '
        Me.CbbxP41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP41.FormattingEnabled = True
        Me.CbbxP41.Items.AddRange(New Object() {"(0) Aus, Abfrage der Leistungen", "(1) Ein, bis Min./Max. Leistung", "(2) Ein, bis Max. Leistung", "(3) Ein, bis Min. Leistung"})
        Me.CbbxP41.Location = New System.Drawing.Point(53, 46)
        Me.CbbxP41.Name = "CbbxP41"
        Me.CbbxP41.Size = New System.Drawing.Size(290, 21)
        Me.CbbxP41.TabIndex = 1
        '
        'TxtBxP44
        '
        Me.TxtBxP44.Location = New System.Drawing.Point(243, 99)
        Me.TxtBxP44.Name = "TxtBxP44"
        Me.TxtBxP44.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP44.TabIndex = 3
        '
        'LblP41
        '
        Me.LblP41.AutoSize = True
        Me.LblP41.Location = New System.Drawing.Point(374, 49)
        Me.LblP41.Name = "LblP41"
        Me.LblP41.Size = New System.Drawing.Size(112, 13)
        Me.LblP41.TabIndex = 25
        Me.LblP41.Text = "Laufzeitauswahl RBW"
        '
        'LblP44
        '
        Me.LblP44.AutoSize = True
        Me.LblP44.Location = New System.Drawing.Point(374, 102)
        Me.LblP44.Name = "LblP44"
        Me.LblP44.Size = New System.Drawing.Size(165, 13)
        Me.LblP44.TabIndex = 35
        Me.LblP44.Text = "s Verzögerungszeit Regelfreigabe"
        '
        'LblP42
        '
        Me.LblP42.AutoSize = True
        Me.LblP42.Location = New System.Drawing.Point(374, 76)
        Me.LblP42.Name = "LblP42"
        Me.LblP42.Size = New System.Drawing.Size(81, 13)
        Me.LblP42.TabIndex = 33
        Me.LblP42.Text = "s Laufzeit RBW"
        '
        'TxtBxP42
        '
        Me.TxtBxP42.Location = New System.Drawing.Point(243, 73)
        Me.TxtBxP42.Name = "TxtBxP42"
        Me.TxtBxP42.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP42.TabIndex = 2
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Lbl38)
        Me.GroupBox10.Controls.Add(Me.ChkBxTimerK5)
        Me.GroupBox10.Controls.Add(Me.Lbl37)
        Me.GroupBox10.Controls.Add(Me.TxtBxP37)
        Me.GroupBox10.Controls.Add(Me.Lbl35)
        Me.GroupBox10.Controls.Add(Me.LblP37)
        Me.GroupBox10.Controls.Add(Me.Lbl34)
        Me.GroupBox10.Controls.Add(Me.TxtBxP34)
        Me.GroupBox10.Controls.Add(Me.LblP34)
        Me.GroupBox10.Controls.Add(Me.CbbxP35)
        Me.GroupBox10.Controls.Add(Me.LblP38)
        Me.GroupBox10.Controls.Add(Me.LblP35)
        Me.GroupBox10.Controls.Add(Me.CbbxP38)
        Me.GroupBox10.Location = New System.Drawing.Point(3, 355)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(829, 125)
        Me.GroupBox10.TabIndex = 46
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Spülung"
        '
        'Lbl38
        '
        Me.Lbl38.AutoSize = True
        Me.Lbl38.Location = New System.Drawing.Point(6, 102)
        Me.Lbl38.Name = "Lbl38"
        Me.Lbl38.Size = New System.Drawing.Size(26, 13)
        Me.Lbl38.TabIndex = 88
        Me.Lbl38.Text = "P38"
        '
        'ChkBxTimerK5
        '
        Me.ChkBxTimerK5.AutoSize = True
        Me.ChkBxTimerK5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ChkBxTimerK5.Location = New System.Drawing.Point(702, 21)
        Me.ChkBxTimerK5.Name = "ChkBxTimerK5"
        Me.ChkBxTimerK5.Size = New System.Drawing.Size(97, 17)
        Me.ChkBxTimerK5.TabIndex = 6
        Me.ChkBxTimerK5.Text = "TimerK5 active"
        Me.ChkBxTimerK5.UseVisualStyleBackColor = True
        Me.ChkBxTimerK5.Visible = False
        '
        'Lbl37
        '
        Me.Lbl37.AutoSize = True
        Me.Lbl37.Location = New System.Drawing.Point(6, 75)
        Me.Lbl37.Name = "Lbl37"
        Me.Lbl37.Size = New System.Drawing.Size(26, 13)
        Me.Lbl37.TabIndex = 87
        Me.Lbl37.Text = "P37"
        '
        'TxtBxP37
        '
        Me.TxtBxP37.Location = New System.Drawing.Point(243, 72)
        Me.TxtBxP37.Name = "TxtBxP37"
        Me.TxtBxP37.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP37.TabIndex = 2
        '
        'Lbl35
        '
        Me.Lbl35.AutoSize = True
        Me.Lbl35.Location = New System.Drawing.Point(7, 49)
        Me.Lbl35.Name = "Lbl35"
        Me.Lbl35.Size = New System.Drawing.Size(26, 13)
        Me.Lbl35.TabIndex = 86
        Me.Lbl35.Text = "P35"
        '
        'LblP37
        '
        Me.LblP37.AutoSize = True
        Me.LblP37.Location = New System.Drawing.Point(375, 75)
        Me.LblP37.Name = "LblP37"
        Me.LblP37.Size = New System.Drawing.Size(76, 13)
        Me.LblP37.TabIndex = 31
        Me.LblP37.Text = "s Nachspülzeit"
        '
        'Lbl34
        '
        Me.Lbl34.AutoSize = True
        Me.Lbl34.Location = New System.Drawing.Point(6, 22)
        Me.Lbl34.Name = "Lbl34"
        Me.Lbl34.Size = New System.Drawing.Size(26, 13)
        Me.Lbl34.TabIndex = 85
        Me.Lbl34.Text = "P34"
        '
        'TxtBxP34
        '
        Me.TxtBxP34.Location = New System.Drawing.Point(243, 19)
        Me.TxtBxP34.Name = "TxtBxP34"
        Me.TxtBxP34.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP34.TabIndex = 0
        '
        'LblP34
        '
        Me.LblP34.AutoSize = True
        Me.LblP34.Location = New System.Drawing.Point(375, 22)
        Me.LblP34.Name = "LblP34"
        Me.LblP34.Size = New System.Drawing.Size(66, 13)
        Me.LblP34.TabIndex = 29
        Me.LblP34.Text = "s Vorspülzeit"
        '
        'CbbxP35
        '
        Me.CbbxP35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP35.FormattingEnabled = True
        Me.CbbxP35.Items.AddRange(New Object() {"(0) Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.CbbxP35.Location = New System.Drawing.Point(53, 46)
        Me.CbbxP35.Name = "CbbxP35"
        Me.CbbxP35.Size = New System.Drawing.Size(290, 21)
        Me.CbbxP35.TabIndex = 1
        '
        'LblP38
        '
        Me.LblP38.AutoSize = True
        Me.LblP38.Location = New System.Drawing.Point(375, 102)
        Me.LblP38.Name = "LblP38"
        Me.LblP38.Size = New System.Drawing.Size(128, 13)
        Me.LblP38.TabIndex = 21
        Me.LblP38.Text = "Luftströmung Nachspülen"
        '
        'LblP35
        '
        Me.LblP35.AutoSize = True
        Me.LblP35.Location = New System.Drawing.Point(375, 49)
        Me.LblP35.Name = "LblP35"
        Me.LblP35.Size = New System.Drawing.Size(118, 13)
        Me.LblP35.TabIndex = 19
        Me.LblP35.Text = "Luftströmung Vorspülen"
        '
        'CbbxP38
        '
        Me.CbbxP38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP38.FormattingEnabled = True
        Me.CbbxP38.Items.AddRange(New Object() {"(0) Ein, maximale Leistung", "(1) Aus, maximale Leistung", "(2) Aus, Zündleistung", "(3) Aus, Regelfreigabe", "", ""})
        Me.CbbxP38.Location = New System.Drawing.Point(53, 99)
        Me.CbbxP38.Name = "CbbxP38"
        Me.CbbxP38.Size = New System.Drawing.Size(290, 21)
        Me.CbbxP38.TabIndex = 3
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Lbl31)
        Me.GroupBox8.Controls.Add(Me.Lbl29)
        Me.GroupBox8.Controls.Add(Me.Lbl27)
        Me.GroupBox8.Controls.Add(Me.Lbl30)
        Me.GroupBox8.Controls.Add(Me.LblP27)
        Me.GroupBox8.Controls.Add(Me.TxtBxP30)
        Me.GroupBox8.Controls.Add(Me.CbbxP27)
        Me.GroupBox8.Controls.Add(Me.LblP30)
        Me.GroupBox8.Controls.Add(Me.CbbxP29)
        Me.GroupBox8.Controls.Add(Me.LblP29)
        Me.GroupBox8.Controls.Add(Me.CbbxP31)
        Me.GroupBox8.Controls.Add(Me.LblP31)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(829, 132)
        Me.GroupBox8.TabIndex = 44
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Gebläse"
        '
        'Lbl31
        '
        Me.Lbl31.AutoSize = True
        Me.Lbl31.Location = New System.Drawing.Point(6, 102)
        Me.Lbl31.Name = "Lbl31"
        Me.Lbl31.Size = New System.Drawing.Size(26, 13)
        Me.Lbl31.TabIndex = 91
        Me.Lbl31.Text = "P31"
        '
        'Lbl29
        '
        Me.Lbl29.AutoSize = True
        Me.Lbl29.Location = New System.Drawing.Point(6, 49)
        Me.Lbl29.Name = "Lbl29"
        Me.Lbl29.Size = New System.Drawing.Size(26, 13)
        Me.Lbl29.TabIndex = 90
        Me.Lbl29.Text = "P29"
        '
        'Lbl27
        '
        Me.Lbl27.AutoSize = True
        Me.Lbl27.Location = New System.Drawing.Point(6, 22)
        Me.Lbl27.Name = "Lbl27"
        Me.Lbl27.Size = New System.Drawing.Size(26, 13)
        Me.Lbl27.TabIndex = 89
        Me.Lbl27.Text = "P27"
        '
        'Lbl30
        '
        Me.Lbl30.AutoSize = True
        Me.Lbl30.Location = New System.Drawing.Point(7, 76)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.Size = New System.Drawing.Size(26, 13)
        Me.Lbl30.TabIndex = 88
        Me.Lbl30.Text = "P30"
        '
        'LblP27
        '
        Me.LblP27.AutoSize = True
        Me.LblP27.Location = New System.Drawing.Point(374, 22)
        Me.LblP27.Name = "LblP27"
        Me.LblP27.Size = New System.Drawing.Size(125, 13)
        Me.LblP27.TabIndex = 43
        Me.LblP27.Text = "Vorspülen bei HT-Betrieb"
        '
        'TxtBxP30
        '
        Me.TxtBxP30.Location = New System.Drawing.Point(243, 73)
        Me.TxtBxP30.Name = "TxtBxP30"
        Me.TxtBxP30.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP30.TabIndex = 2
        '
        'CbbxP27
        '
        Me.CbbxP27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP27.FormattingEnabled = True
        Me.CbbxP27.Items.AddRange(New Object() {"(0) Aus", "(1) Ein"})
        Me.CbbxP27.Location = New System.Drawing.Point(53, 19)
        Me.CbbxP27.Name = "CbbxP27"
        Me.CbbxP27.Size = New System.Drawing.Size(290, 21)
        Me.CbbxP27.TabIndex = 0
        '
        'LblP30
        '
        Me.LblP30.AutoSize = True
        Me.LblP30.Location = New System.Drawing.Point(374, 76)
        Me.LblP30.Name = "LblP30"
        Me.LblP30.Size = New System.Drawing.Size(102, 13)
        Me.LblP30.TabIndex = 27
        Me.LblP30.Text = "s Gebläsevorlaufzeit"
        '
        'CbbxP29
        '
        Me.CbbxP29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP29.FormattingEnabled = True
        Me.CbbxP29.Items.AddRange(New Object() {"(0) Aus", "(1) Ein"})
        Me.CbbxP29.Location = New System.Drawing.Point(53, 46)
        Me.CbbxP29.Name = "CbbxP29"
        Me.CbbxP29.Size = New System.Drawing.Size(290, 21)
        Me.CbbxP29.TabIndex = 1
        '
        'LblP29
        '
        Me.LblP29.AutoSize = True
        Me.LblP29.Location = New System.Drawing.Point(374, 49)
        Me.LblP29.Name = "LblP29"
        Me.LblP29.Size = New System.Drawing.Size(103, 13)
        Me.LblP29.TabIndex = 13
        Me.LblP29.Text = "Gebläse bei Störung"
        '
        'CbbxP31
        '
        Me.CbbxP31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP31.FormattingEnabled = True
        Me.CbbxP31.Items.AddRange(New Object() {"(0) Funktion Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.CbbxP31.Location = New System.Drawing.Point(53, 99)
        Me.CbbxP31.Name = "CbbxP31"
        Me.CbbxP31.Size = New System.Drawing.Size(290, 21)
        Me.CbbxP31.TabIndex = 3
        '
        'LblP31
        '
        Me.LblP31.AutoSize = True
        Me.LblP31.Location = New System.Drawing.Point(375, 102)
        Me.LblP31.Name = "LblP31"
        Me.LblP31.Size = New System.Drawing.Size(112, 13)
        Me.LblP31.TabIndex = 15
        Me.LblP31.Text = "Gebläse betriebsbereit"
        '
        'TbPgTC
        '
        Me.TbPgTC.Controls.Add(Me.GroupBox6)
        Me.TbPgTC.Location = New System.Drawing.Point(4, 22)
        Me.TbPgTC.Name = "TbPgTC"
        Me.TbPgTC.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgTC.Size = New System.Drawing.Size(838, 564)
        Me.TbPgTC.TabIndex = 3
        Me.TbPgTC.Text = "TC"
        Me.TbPgTC.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TxtBxP60)
        Me.GroupBox6.Controls.Add(Me.LblP60)
        Me.GroupBox6.Controls.Add(Me.Lbl60)
        Me.GroupBox6.Controls.Add(Me.Lbl57)
        Me.GroupBox6.Controls.Add(Me.Lbl55)
        Me.GroupBox6.Controls.Add(Me.Lbl54)
        Me.GroupBox6.Controls.Add(Me.ParamCaption54)
        Me.GroupBox6.Controls.Add(Me.ParamCombo54)
        Me.GroupBox6.Controls.Add(Me.ParamTextBox57)
        Me.GroupBox6.Controls.Add(Me.ParamCaption57)
        Me.GroupBox6.Controls.Add(Me.ParamTextBox55)
        Me.GroupBox6.Controls.Add(Me.ParamCaption55)
        Me.GroupBox6.Controls.Add(Me.ParamTextBox59)
        Me.GroupBox6.Controls.Add(Me.ParamCaption59)
        Me.GroupBox6.Controls.Add(Me.ParamTextBox56)
        Me.GroupBox6.Controls.Add(Me.ParamCaption56)
        Me.GroupBox6.Controls.Add(Me.ParamCaption53)
        Me.GroupBox6.Controls.Add(Me.ParamCombo53)
        Me.GroupBox6.Controls.Add(Me.ParamCaption51)
        Me.GroupBox6.Controls.Add(Me.ParamCombo51)
        Me.GroupBox6.Controls.Add(Me.Caption59)
        Me.GroupBox6.Controls.Add(Me.Caption56)
        Me.GroupBox6.Controls.Add(Me.Caption53)
        Me.GroupBox6.Controls.Add(Me.Caption51)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(829, 278)
        Me.GroupBox6.TabIndex = 52
        Me.GroupBox6.TabStop = False
        '
        'TxtBxP60
        '
        Me.TxtBxP60.Location = New System.Drawing.Point(243, 178)
        Me.TxtBxP60.Name = "TxtBxP60"
        Me.TxtBxP60.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP60.TabIndex = 6
        '
        'LblP60
        '
        Me.LblP60.AutoSize = True
        Me.LblP60.Location = New System.Drawing.Point(374, 181)
        Me.LblP60.Name = "LblP60"
        Me.LblP60.Size = New System.Drawing.Size(107, 13)
        Me.LblP60.TabIndex = 111
        Me.LblP60.Text = "s Ventilöffnungszeit 2"
        '
        'Lbl60
        '
        Me.Lbl60.AutoSize = True
        Me.Lbl60.Location = New System.Drawing.Point(6, 181)
        Me.Lbl60.Name = "Lbl60"
        Me.Lbl60.Size = New System.Drawing.Size(26, 13)
        Me.Lbl60.TabIndex = 109
        Me.Lbl60.Text = "P60"
        '
        'Lbl57
        '
        Me.Lbl57.AutoSize = True
        Me.Lbl57.Location = New System.Drawing.Point(6, 129)
        Me.Lbl57.Name = "Lbl57"
        Me.Lbl57.Size = New System.Drawing.Size(26, 13)
        Me.Lbl57.TabIndex = 108
        Me.Lbl57.Text = "P57"
        '
        'Lbl55
        '
        Me.Lbl55.AutoSize = True
        Me.Lbl55.Location = New System.Drawing.Point(6, 212)
        Me.Lbl55.Name = "Lbl55"
        Me.Lbl55.Size = New System.Drawing.Size(26, 13)
        Me.Lbl55.TabIndex = 107
        Me.Lbl55.Text = "P55"
        '
        'Lbl54
        '
        Me.Lbl54.AutoSize = True
        Me.Lbl54.Location = New System.Drawing.Point(6, 76)
        Me.Lbl54.Name = "Lbl54"
        Me.Lbl54.Size = New System.Drawing.Size(26, 13)
        Me.Lbl54.TabIndex = 106
        Me.Lbl54.Text = "P54"
        '
        'ParamCaption54
        '
        Me.ParamCaption54.AutoSize = True
        Me.ParamCaption54.Location = New System.Drawing.Point(374, 76)
        Me.ParamCaption54.Name = "LblP54"
        Me.ParamCaption54.Size = New System.Drawing.Size(88, 13)
        Me.ParamCaption54.TabIndex = 105
        Me.ParamCaption54.Text = "Druckabbau Vp2"
        '
        'ParamCombo54
        '
        Me.ParamCombo54.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo54.FormattingEnabled = True
        Me.ParamCombo54.Items.AddRange(New Object() {"(0) Im Standby", "(1) Bei Anlauf"})
        Me.ParamCombo54.Location = New System.Drawing.Point(53, 73)
        Me.ParamCombo54.Name = "CbbxP54"
        Me.ParamCombo54.Size = New System.Drawing.Size(290, 21)
        Me.ParamCombo54.TabIndex = 2
        '
        'ParamTextBox57
        '
        Me.ParamTextBox57.Location = New System.Drawing.Point(243, 126)
        Me.ParamTextBox57.Name = "TxtBxP57"
        Me.ParamTextBox57.Size = New System.Drawing.Size(100, 20)
        Me.ParamTextBox57.TabIndex = 4
        '
        'ParamCaption57
        '
        Me.ParamCaption57.AutoSize = True
        Me.ParamCaption57.Location = New System.Drawing.Point(374, 129)
        Me.ParamCaption57.Name = "LblP57"
        Me.ParamCaption57.Size = New System.Drawing.Size(112, 13)
        Me.ParamCaption57.TabIndex = 103
        Me.ParamCaption57.Text = "s Messzeit  Vp1 + Vp2"
        '
        'ParamTextBox55
        '
        Me.ParamTextBox55.Location = New System.Drawing.Point(243, 209)
        Me.ParamTextBox55.Name = "TxtBxP55"
        Me.ParamTextBox55.Size = New System.Drawing.Size(100, 20)
        Me.ParamTextBox55.TabIndex = 7
        '
        'ParamCaption55
        '
        Me.ParamCaption55.AutoSize = True
        Me.ParamCaption55.Location = New System.Drawing.Point(374, 212)
        Me.ParamCaption55.Name = "LblP55"
        Me.ParamCaption55.Size = New System.Drawing.Size(90, 13)
        Me.ParamCaption55.TabIndex = 101
        Me.ParamCaption55.Text = "s Öffnungszeit V3"
        '
        'ParamTextBox59
        '
        Me.ParamTextBox59.Location = New System.Drawing.Point(243, 152)
        Me.ParamTextBox59.Name = "TxtBxP59"
        Me.ParamTextBox59.Size = New System.Drawing.Size(100, 20)
        Me.ParamTextBox59.TabIndex = 5
        '
        'ParamCaption59
        '
        Me.ParamCaption59.AutoSize = True
        Me.ParamCaption59.Location = New System.Drawing.Point(374, 155)
        Me.ParamCaption59.Name = "LblP59"
        Me.ParamCaption59.Size = New System.Drawing.Size(114, 13)
        Me.ParamCaption59.TabIndex = 99
        Me.ParamCaption59.Text = "s Ventilöffnungszeit V1"
        '
        'ParamTextBox56
        '
        Me.ParamTextBox56.Location = New System.Drawing.Point(243, 100)
        Me.ParamTextBox56.Name = "TxtBxP56"
        Me.ParamTextBox56.Size = New System.Drawing.Size(100, 20)
        Me.ParamTextBox56.TabIndex = 3
        '
        'ParamCaption56
        '
        Me.ParamCaption56.AutoSize = True
        Me.ParamCaption56.Location = New System.Drawing.Point(374, 103)
        Me.ParamCaption56.Name = "LblP56"
        Me.ParamCaption56.Size = New System.Drawing.Size(78, 13)
        Me.ParamCaption56.TabIndex = 97
        Me.ParamCaption56.Text = "s Messzeit Vp1"
        '
        'ParamCaption53
        '
        Me.ParamCaption53.AutoSize = True
        Me.ParamCaption53.Location = New System.Drawing.Point(374, 49)
        Me.ParamCaption53.Name = "LblP53"
        Me.ParamCaption53.Size = New System.Drawing.Size(156, 13)
        Me.ParamCaption53.TabIndex = 95
        Me.ParamCaption53.Text = "Dichtheitskontrolle Prüfvolumen"
        '
        'ParamCombo53
        '
        Me.ParamCombo53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo53.FormattingEnabled = True
        Me.ParamCombo53.Items.AddRange(New Object() {"(1) Vp1", "(2) Vp1, Druckabbau über V3", "(3) Vp1 + Vp2, Druckabbau über V3"})
        Me.ParamCombo53.Location = New System.Drawing.Point(53, 46)
        Me.ParamCombo53.Name = "CbbxP53"
        Me.ParamCombo53.Size = New System.Drawing.Size(290, 21)
        Me.ParamCombo53.TabIndex = 1
        '
        'ParamCaption51
        '
        Me.ParamCaption51.AutoSize = True
        Me.ParamCaption51.Location = New System.Drawing.Point(374, 22)
        Me.ParamCaption51.Name = "LblP51"
        Me.ParamCaption51.Size = New System.Drawing.Size(135, 13)
        Me.ParamCaption51.TabIndex = 93
        Me.ParamCaption51.Text = "Ventilüberwachungssystem"
        '
        'ParamCombo51
        '
        Me.ParamCombo51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo51.FormattingEnabled = True
        Me.ParamCombo51.Items.AddRange(New Object() {"(0) Aus", "(1) Vor Anlauf", "(2) Nach Abschaltung", "(3) Vor Anlauf und nach Abschaltung", "(4) POC-Funktion"})
        Me.ParamCombo51.Location = New System.Drawing.Point(53, 19)
        Me.ParamCombo51.Name = "CbbxP51"
        Me.ParamCombo51.Size = New System.Drawing.Size(290, 21)
        Me.ParamCombo51.TabIndex = 0
        '
        'Caption59
        '
        Me.Caption59.AutoSize = True
        Me.Caption59.Location = New System.Drawing.Point(6, 155)
        Me.Caption59.Name = "Lbl59"
        Me.Caption59.Size = New System.Drawing.Size(26, 13)
        Me.Caption59.TabIndex = 91
        Me.Caption59.Text = "P59"
        '
        'Caption56
        '
        Me.Caption56.AutoSize = True
        Me.Caption56.Location = New System.Drawing.Point(6, 103)
        Me.Caption56.Name = "Lbl56"
        Me.Caption56.Size = New System.Drawing.Size(26, 13)
        Me.Caption56.TabIndex = 90
        Me.Caption56.Text = "P56"
        '
        'Caption53
        '
        Me.Caption53.AutoSize = True
        Me.Caption53.Location = New System.Drawing.Point(6, 49)
        Me.Caption53.Name = "Lbl53"
        Me.Caption53.Size = New System.Drawing.Size(26, 13)
        Me.Caption53.TabIndex = 89
        Me.Caption53.Text = "P53"
        '
        'Caption51
        '
        Me.Caption51.AutoSize = True
        Me.Caption51.Location = New System.Drawing.Point(6, 22)
        Me.Caption51.Name = "Lbl51"
        Me.Caption51.Size = New System.Drawing.Size(26, 13)
        Me.Caption51.TabIndex = 88
        Me.Caption51.Text = "P51"
        '
        'TbPgCommon
        '
        Me.TbPgCommon.Controls.Add(Me.GroupBox5)
        Me.TbPgCommon.Controls.Add(Me.GroupBox4)
        Me.TbPgCommon.Controls.Add(Me.GroupBox3)
        Me.TbPgCommon.Controls.Add(Me.GroupBox2)
        Me.TbPgCommon.Location = New System.Drawing.Point(4, 22)
        Me.TbPgCommon.Name = "TbPgCommon"
        Me.TbPgCommon.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgCommon.Size = New System.Drawing.Size(838, 564)
        Me.TbPgCommon.TabIndex = 4
        Me.TbPgCommon.Text = "Allgemein"
        Me.TbPgCommon.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Lbl80)
        Me.GroupBox5.Controls.Add(Me.CbbxP80)
        Me.GroupBox5.Controls.Add(Me.LblP80)
        Me.GroupBox5.Controls.Add(Me.ParamCaption75)
        Me.GroupBox5.Controls.Add(Me.ParamCombo75)
        Me.GroupBox5.Controls.Add(Me.Caption75)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 343)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(829, 114)
        Me.GroupBox5.TabIndex = 73
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Feldbus"
        '
        'Lbl80
        '
        Me.Lbl80.AutoSize = True
        Me.Lbl80.Location = New System.Drawing.Point(6, 22)
        Me.Lbl80.Name = "Lbl80"
        Me.Lbl80.Size = New System.Drawing.Size(26, 13)
        Me.Lbl80.TabIndex = 100
        Me.Lbl80.Text = "P80"
        '
        'CbbxP80
        '
        Me.CbbxP80.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP80.FormattingEnabled = True
        Me.CbbxP80.Items.AddRange(New Object() {"(0) Aus (BC-Soft möglich)", "(1) Mit Adressprüfung", "(2) Ohne Adressprüfung"})
        Me.CbbxP80.Location = New System.Drawing.Point(53, 19)
        Me.CbbxP80.Name = "CbbxP80"
        Me.CbbxP80.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP80.TabIndex = 0
        '
        'LblP80
        '
        Me.LblP80.AutoSize = True
        Me.LblP80.Location = New System.Drawing.Point(374, 22)
        Me.LblP80.Name = "LblP80"
        Me.LblP80.Size = New System.Drawing.Size(115, 13)
        Me.LblP80.TabIndex = 99
        Me.LblP80.Text = "Feldbuskommunikation"
        '
        'ParamCaption75
        '
        Me.ParamCaption75.AutoSize = True
        Me.ParamCaption75.Location = New System.Drawing.Point(374, 49)
        Me.ParamCaption75.Name = "LblP75"
        Me.ParamCaption75.Size = New System.Drawing.Size(126, 13)
        Me.ParamCaption75.TabIndex = 97
        Me.ParamCaption75.Text = "Leistungssteuerung (Bus)"
        '
        'ParamCombo75
        '
        Me.ParamCombo75.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo75.FormattingEnabled = True
        Me.ParamCombo75.Items.AddRange(New Object() {"(0) Aus", "(1) MAX bis MIN", "(2) MAX bis KLEINLAST", "(3) MAX bis ZÜND", "(4) MAX bis MIN, reduz. Vorspülmenge", "(5) MAX bis ZÜND, reduz. Vorspülmenge"})
        Me.ParamCombo75.Location = New System.Drawing.Point(53, 46)
        Me.ParamCombo75.Name = "CbbxP75"
        Me.ParamCombo75.Size = New System.Drawing.Size(289, 21)
        Me.ParamCombo75.TabIndex = 1
        '
        'Caption75
        '
        Me.Caption75.AutoSize = True
        Me.Caption75.Location = New System.Drawing.Point(6, 49)
        Me.Caption75.Name = "Lbl75"
        Me.Caption75.Size = New System.Drawing.Size(26, 13)
        Me.Caption75.TabIndex = 95
        Me.Caption75.Text = "P75"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ParamCaption73)
        Me.GroupBox4.Controls.Add(Me.ParamCombo73)
        Me.GroupBox4.Controls.Add(Me.ParamCaption72)
        Me.GroupBox4.Controls.Add(Me.ParamCombo72)
        Me.GroupBox4.Controls.Add(Me.ParamCaption71)
        Me.GroupBox4.Controls.Add(Me.ParamCombo71)
        Me.GroupBox4.Controls.Add(Me.ParamCaption70)
        Me.GroupBox4.Controls.Add(Me.ParamCombo70)
        Me.GroupBox4.Controls.Add(Me.ParamCaption69)
        Me.GroupBox4.Controls.Add(Me.ParamCombo69)
        Me.GroupBox4.Controls.Add(Me.Caption73)
        Me.GroupBox4.Controls.Add(Me.Caption72)
        Me.GroupBox4.Controls.Add(Me.Caption71)
        Me.GroupBox4.Controls.Add(Me.Caption70)
        Me.GroupBox4.Controls.Add(Me.Caption69)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 177)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(829, 160)
        Me.GroupBox4.TabIndex = 72
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Optionale Klemmen"
        '
        'ParamCaption73
        '
        Me.ParamCaption73.AutoSize = True
        Me.ParamCaption73.Location = New System.Drawing.Point(374, 130)
        Me.ParamCaption73.Name = "LblP73"
        Me.ParamCaption73.Size = New System.Drawing.Size(103, 13)
        Me.ParamCaption73.TabIndex = 104
        Me.ParamCaption73.Text = "Funktion Klemme 68"
        '
        'ParamCombo73
        '
        Me.ParamCombo73.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo73.FormattingEnabled = True
        Me.ParamCombo73.Items.AddRange(New Object() {"(0) Aus", "(1) Rückmeldung Schütze", "(2) UND mit Not-Halt (Kl. 46)", "(3) UND mit Luft min. (Kl. 47)", "(4) UND mit Luftströmung (Kl. 48)", "(5) UND mit Gas min. (Kl. 49)", "(6) UND mit Gas max. (Kl. 50)"})
        Me.ParamCombo73.Location = New System.Drawing.Point(53, 127)
        Me.ParamCombo73.Name = "CbbxP73"
        Me.ParamCombo73.Size = New System.Drawing.Size(289, 21)
        Me.ParamCombo73.TabIndex = 4
        '
        'ParamCaption72
        '
        Me.ParamCaption72.AutoSize = True
        Me.ParamCaption72.Location = New System.Drawing.Point(374, 103)
        Me.ParamCaption72.Name = "LblP72"
        Me.ParamCaption72.Size = New System.Drawing.Size(103, 13)
        Me.ParamCaption72.TabIndex = 102
        Me.ParamCaption72.Text = "Funktion Klemme 67"
        '
        'ParamCombo72
        '
        Me.ParamCombo72.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo72.FormattingEnabled = True
        Me.ParamCombo72.Items.AddRange(New Object() {"(0) Aus", "(1) BCU bereit; sonst Sicherheitsabschaltung", "(2) BCU bereit; sonst Störabschaltung", "(3) UND mit Not-Halt (Kl. 46)", "(4) UND mit Luft min. (Kl. 47)", "(5) UND mit Luftströmung (Kl. 48)", "(6) UND mit Gas min. (Kl. 49)", "(7) UND mit Gas max. (Kl. 50)"})
        Me.ParamCombo72.Location = New System.Drawing.Point(53, 100)
        Me.ParamCombo72.Name = "CbbxP72"
        Me.ParamCombo72.Size = New System.Drawing.Size(289, 21)
        Me.ParamCombo72.TabIndex = 3
        '
        'ParamCaption71
        '
        Me.ParamCaption71.AutoSize = True
        Me.ParamCaption71.Location = New System.Drawing.Point(374, 76)
        Me.ParamCaption71.Name = "LblP71"
        Me.ParamCaption71.Size = New System.Drawing.Size(103, 13)
        Me.ParamCaption71.TabIndex = 100
        Me.ParamCaption71.Text = "Funktion Klemme 66"
        '
        'ParamCombo71
        '
        Me.ParamCombo71.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo71.FormattingEnabled = True
        Me.ParamCombo71.Items.AddRange(New Object() {"(0) Aus", "(1) FCU als Zonensteuerung", "(2) Externes HT- Signal", "(3) UND mit Not-Halt (Kl. 46)", "(4) UND mit Luft min. (Kl. 47)", "(5) UND mit Luftströmung (Kl. 48)", "(6) UND mit Gas min. (Kl. 49)", "(7) UND mit Gas max. (Kl. 50)"})
        Me.ParamCombo71.Location = New System.Drawing.Point(53, 73)
        Me.ParamCombo71.Name = "CbbxP71"
        Me.ParamCombo71.Size = New System.Drawing.Size(289, 21)
        Me.ParamCombo71.TabIndex = 2
        '
        'ParamCaption70
        '
        Me.ParamCaption70.AutoSize = True
        Me.ParamCaption70.Location = New System.Drawing.Point(374, 49)
        Me.ParamCaption70.Name = "LblP70"
        Me.ParamCaption70.Size = New System.Drawing.Size(103, 13)
        Me.ParamCaption70.TabIndex = 98
        Me.ParamCaption70.Text = "Funktion Klemme 65"
        '
        'ParamCombo70
        '
        Me.ParamCombo70.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo70.FormattingEnabled = True
        Me.ParamCombo70.Items.AddRange(New Object() {"(0) Aus", "(1) DG verkürzte Prüfdauer", "(2) UND mit Not-Halt (Kl. 46)", "(3) UND mit Luft min. (Kl. 47)", "(4) UND mit Luftströmung (Kl. 48)", "(5) UND mit Gas min. (Kl. 49)", "(6) UND mit Gas max. (Kl. 50)"})
        Me.ParamCombo70.Location = New System.Drawing.Point(53, 46)
        Me.ParamCombo70.Name = "CbbxP70"
        Me.ParamCombo70.Size = New System.Drawing.Size(289, 21)
        Me.ParamCombo70.TabIndex = 1
        '
        'ParamCaption69
        '
        Me.ParamCaption69.AutoSize = True
        Me.ParamCaption69.Location = New System.Drawing.Point(374, 22)
        Me.ParamCaption69.Name = "LblP69"
        Me.ParamCaption69.Size = New System.Drawing.Size(103, 13)
        Me.ParamCaption69.TabIndex = 96
        Me.ParamCaption69.Text = "Funktion Klemme 51"
        '
        'ParamCombo69
        '
        Me.ParamCombo69.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo69.FormattingEnabled = True
        Me.ParamCombo69.Items.AddRange(New Object() {"(0) Aus", "(1) Rückmeldung maximale Leistung IC 40/RBW", "(2) UND mit Not-Halt (Kl. 46)", "(3) UND mit Luft min. (Kl. 47)", "(4) UND mit Luftströmung (Kl. 48)", "(5) UND mit Gas min. (Kl. 49)", "(6) UND mit Gas max. (Kl. 50)"})
        Me.ParamCombo69.Location = New System.Drawing.Point(53, 19)
        Me.ParamCombo69.Name = "CbbxP69"
        Me.ParamCombo69.Size = New System.Drawing.Size(289, 21)
        Me.ParamCombo69.TabIndex = 0
        '
        'Caption73
        '
        Me.Caption73.AutoSize = True
        Me.Caption73.Location = New System.Drawing.Point(6, 130)
        Me.Caption73.Name = "Lbl73"
        Me.Caption73.Size = New System.Drawing.Size(26, 13)
        Me.Caption73.TabIndex = 94
        Me.Caption73.Text = "P73"
        '
        'Caption72
        '
        Me.Caption72.AutoSize = True
        Me.Caption72.Location = New System.Drawing.Point(6, 103)
        Me.Caption72.Name = "Lbl72"
        Me.Caption72.Size = New System.Drawing.Size(26, 13)
        Me.Caption72.TabIndex = 91
        Me.Caption72.Text = "P72"
        '
        'Caption71
        '
        Me.Caption71.AutoSize = True
        Me.Caption71.Location = New System.Drawing.Point(6, 76)
        Me.Caption71.Name = "Lbl71"
        Me.Caption71.Size = New System.Drawing.Size(26, 13)
        Me.Caption71.TabIndex = 90
        Me.Caption71.Text = "P71"
        '
        'Caption70
        '
        Me.Caption70.AutoSize = True
        Me.Caption70.Location = New System.Drawing.Point(6, 49)
        Me.Caption70.Name = "Lbl70"
        Me.Caption70.Size = New System.Drawing.Size(26, 13)
        Me.Caption70.TabIndex = 89
        Me.Caption70.Text = "P70"
        '
        'Caption69
        '
        Me.Caption69.AutoSize = True
        Me.Caption69.Location = New System.Drawing.Point(6, 22)
        Me.Caption69.Name = "Lbl69"
        Me.Caption69.Size = New System.Drawing.Size(26, 13)
        Me.Caption69.TabIndex = 88
        Me.Caption69.Text = "P69"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ParamCaption67)
        Me.GroupBox3.Controls.Add(Me.ParamCombo67)
        Me.GroupBox3.Controls.Add(Me.Caption67)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 115)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(829, 56)
        Me.GroupBox3.TabIndex = 71
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Handbetrieb"
        '
        'ParamCaption67
        '
        Me.ParamCaption67.AutoSize = True
        Me.ParamCaption67.Location = New System.Drawing.Point(374, 22)
        Me.ParamCaption67.Name = "LblP67"
        Me.ParamCaption67.Size = New System.Drawing.Size(133, 13)
        Me.ParamCaption67.TabIndex = 96
        Me.ParamCaption67.Text = "Betriebsdauer Handbetrieb"
        '
        'ParamCombo67
        '
        Me.ParamCombo67.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParamCombo67.FormattingEnabled = True
        Me.ParamCombo67.Items.AddRange(New Object() {"(0) Unbegrenzt", "(1) 5 Minuten"})
        Me.ParamCombo67.Location = New System.Drawing.Point(53, 19)
        Me.ParamCombo67.Name = "CbbxP67"
        Me.ParamCombo67.Size = New System.Drawing.Size(290, 21)
        Me.ParamCombo67.TabIndex = 0
        '
        'Caption67
        '
        Me.Caption67.AutoSize = True
        Me.Caption67.Location = New System.Drawing.Point(6, 22)
        Me.Caption67.Name = "Lbl67"
        Me.Caption67.Size = New System.Drawing.Size(26, 13)
        Me.Caption67.TabIndex = 94
        Me.Caption67.Text = "P67"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ParamTextBox65)
        Me.GroupBox2.Controls.Add(Me.ParamCaption65)
        Me.GroupBox2.Controls.Add(Me.ParamTextBox63)
        Me.GroupBox2.Controls.Add(Me.ParamCaption63)
        Me.GroupBox2.Controls.Add(Me.ParamTextBox62)
        Me.GroupBox2.Controls.Add(Me.ParamCaption62)
        Me.GroupBox2.Controls.Add(Me.Caption65)
        Me.GroupBox2.Controls.Add(Me.Caption63)
        Me.GroupBox2.Controls.Add(Me.Caption62)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(829, 103)
        Me.GroupBox2.TabIndex = 70
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Betriebsverhalten"
        '
        'ParamTextBox65
        '
        Me.ParamTextBox65.Location = New System.Drawing.Point(243, 71)
        Me.ParamTextBox65.Name = "TxtBxP65"
        Me.ParamTextBox65.Size = New System.Drawing.Size(100, 20)
        Me.ParamTextBox65.TabIndex = 2
        '
        'ParamCaption65
        '
        Me.ParamCaption65.AutoSize = True
        Me.ParamCaption65.Location = New System.Drawing.Point(374, 74)
        Me.ParamCaption65.Name = "LblP65"
        Me.ParamCaption65.Size = New System.Drawing.Size(108, 13)
        Me.ParamCaption65.TabIndex = 99
        Me.ParamCaption65.Text = "s Befüllzeit vor Anlauf"
        '
        'ParamTextBox63
        '
        Me.ParamTextBox63.Location = New System.Drawing.Point(243, 45)
        Me.ParamTextBox63.Name = "TxtBxP63"
        Me.ParamTextBox63.Size = New System.Drawing.Size(100, 20)
        Me.ParamTextBox63.TabIndex = 1
        '
        'ParamCaption63
        '
        Me.ParamCaption63.AutoSize = True
        Me.ParamCaption63.Location = New System.Drawing.Point(374, 48)
        Me.ParamCaption63.Name = "LblP63"
        Me.ParamCaption63.Size = New System.Drawing.Size(138, 13)
        Me.ParamCaption63.TabIndex = 97
        Me.ParamCaption63.Text = "s Einschaltverzögerungszeit"
        '
        'ParamTextBox62
        '
        Me.ParamTextBox62.Location = New System.Drawing.Point(243, 19)
        Me.ParamTextBox62.Name = "TxtBxP62"
        Me.ParamTextBox62.Size = New System.Drawing.Size(100, 20)
        Me.ParamTextBox62.TabIndex = 0
        '
        'ParamCaption62
        '
        Me.ParamCaption62.AutoSize = True
        Me.ParamCaption62.Location = New System.Drawing.Point(374, 22)
        Me.ParamCaption62.Name = "LblP62"
        Me.ParamCaption62.Size = New System.Drawing.Size(111, 13)
        Me.ParamCaption62.TabIndex = 95
        Me.ParamCaption62.Text = "s Minimale Pausenzeit"
        '
        'Caption65
        '
        Me.Caption65.AutoSize = True
        Me.Caption65.Location = New System.Drawing.Point(6, 76)
        Me.Caption65.Name = "Lbl65"
        Me.Caption65.Size = New System.Drawing.Size(26, 13)
        Me.Caption65.TabIndex = 93
        Me.Caption65.Text = "P65"
        '
        'Caption63
        '
        Me.Caption63.AutoSize = True
        Me.Caption63.Location = New System.Drawing.Point(6, 49)
        Me.Caption63.Name = "Lbl63"
        Me.Caption63.Size = New System.Drawing.Size(26, 13)
        Me.Caption63.TabIndex = 92
        Me.Caption63.Text = "P63"
        '
        'Caption62
        '
        Me.Caption62.AutoSize = True
        Me.Caption62.Location = New System.Drawing.Point(6, 22)
        Me.Caption62.Name = "Lbl62"
        Me.Caption62.Size = New System.Drawing.Size(26, 13)
        Me.Caption62.TabIndex = 91
        Me.Caption62.Text = "P62"
        '
        'TbPgExtras
        '
        Me.TbPgExtras.Controls.Add(Me.GrpBxBCS3)
        Me.TbPgExtras.Controls.Add(Me.GrpBxDevicename)
        Me.TbPgExtras.Controls.Add(Me.GrpBxHWParas)
        Me.TbPgExtras.Controls.Add(Me.GrpBxPassword)
        Me.TbPgExtras.Location = New System.Drawing.Point(4, 22)
        Me.TbPgExtras.Name = "TbPgExtras"
        Me.TbPgExtras.Size = New System.Drawing.Size(838, 564)
        Me.TbPgExtras.TabIndex = 5
        Me.TbPgExtras.Text = "Extras"
        Me.TbPgExtras.UseVisualStyleBackColor = True
        '
        'GrpBxBCS3
        '
        Me.GrpBxBCS3.Controls.Add(Me.BtnLoadBCS3)
        Me.GrpBxBCS3.Location = New System.Drawing.Point(406, 129)
        Me.GrpBxBCS3.Name = "GrpBxBCS3"
        Me.GrpBxBCS3.Size = New System.Drawing.Size(370, 71)
        Me.GrpBxBCS3.TabIndex = 12
        Me.GrpBxBCS3.TabStop = False
        Me.GrpBxBCS3.Text = "PrideTo3x Epk-file"
        Me.GrpBxBCS3.Visible = False
        '
        'BtnLoadBCS3
        '
        Me.BtnLoadBCS3.Location = New System.Drawing.Point(17, 26)
        Me.BtnLoadBCS3.Name = "BtnLoadBCS3"
        Me.BtnLoadBCS3.Size = New System.Drawing.Size(100, 23)
        Me.BtnLoadBCS3.TabIndex = 0
        Me.BtnLoadBCS3.Text = "Load"
        Me.BtnLoadBCS3.UseVisualStyleBackColor = True
        '
        'GrpBxDevicename
        '
        Me.GrpBxDevicename.Controls.Add(Me.BtnWriteKdName)
        Me.GrpBxDevicename.Controls.Add(Me.BtnReadKdName)
        Me.GrpBxDevicename.Controls.Add(Me.LblKundenName)
        Me.GrpBxDevicename.Controls.Add(Me.TxtBxKundenName)
        Me.GrpBxDevicename.Location = New System.Drawing.Point(406, 225)
        Me.GrpBxDevicename.Name = "GrpBxDevicename"
        Me.GrpBxDevicename.Size = New System.Drawing.Size(331, 173)
        Me.GrpBxDevicename.TabIndex = 11
        Me.GrpBxDevicename.TabStop = False
        Me.GrpBxDevicename.Text = "GroupBox12"
        Me.GrpBxDevicename.Visible = False
        '
        'BtnWriteKdName
        '
        Me.BtnWriteKdName.Location = New System.Drawing.Point(175, 110)
        Me.BtnWriteKdName.Name = "BtnWriteKdName"
        Me.BtnWriteKdName.Size = New System.Drawing.Size(120, 23)
        Me.BtnWriteKdName.TabIndex = 11
        Me.BtnWriteKdName.Text = "Eintragen"
        Me.BtnWriteKdName.UseVisualStyleBackColor = True
        '
        'BtnReadKdName
        '
        Me.BtnReadKdName.Location = New System.Drawing.Point(39, 110)
        Me.BtnReadKdName.Name = "BtnReadKdName"
        Me.BtnReadKdName.Size = New System.Drawing.Size(120, 23)
        Me.BtnReadKdName.TabIndex = 10
        Me.BtnReadKdName.Text = "Auslesen"
        Me.BtnReadKdName.UseVisualStyleBackColor = True
        '
        'LblKundenName
        '
        Me.LblKundenName.AutoSize = True
        Me.LblKundenName.Location = New System.Drawing.Point(36, 39)
        Me.LblKundenName.Name = "LblKundenName"
        Me.LblKundenName.Size = New System.Drawing.Size(188, 13)
        Me.LblKundenName.TabIndex = 9
        Me.LblKundenName.Text = "Gerätebezeichnung (max. 20 Zeichen)"
        '
        'TxtBxKundenName
        '
        Me.TxtBxKundenName.Location = New System.Drawing.Point(39, 64)
        Me.TxtBxKundenName.MaxLength = 20
        Me.TxtBxKundenName.Name = "TxtBxKundenName"
        Me.TxtBxKundenName.Size = New System.Drawing.Size(223, 20)
        Me.TxtBxKundenName.TabIndex = 8
        '
        'GrpBxHWParas
        '
        Me.GrpBxHWParas.Controls.Add(Me.BtnWriteHWParas)
        Me.GrpBxHWParas.Controls.Add(Me.LblFw)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxFW)
        Me.GrpBxHWParas.Controls.Add(Me.BtnHWConfig)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWParasStr)
        Me.GrpBxHWParas.Controls.Add(Me.BtnReadHWParas)
        Me.GrpBxHWParas.Controls.Add(Me.ChkBxHWPara7)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara6)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara6)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara5)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara5)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara4)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara4)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara3)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara3)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara2)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara2)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara1)
        Me.GrpBxHWParas.Controls.Add(Me.TxtBxHWPara1)
        Me.GrpBxHWParas.Location = New System.Drawing.Point(3, 6)
        Me.GrpBxHWParas.Name = "GrpBxHWParas"
        Me.GrpBxHWParas.Size = New System.Drawing.Size(370, 310)
        Me.GrpBxHWParas.TabIndex = 0
        Me.GrpBxHWParas.TabStop = False
        Me.GrpBxHWParas.Text = "Hardware"
        '
        'BtnWriteHWParas
        '
        Me.BtnWriteHWParas.Location = New System.Drawing.Point(200, 248)
        Me.BtnWriteHWParas.Name = "BtnWriteHWParas"
        Me.BtnWriteHWParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnWriteHWParas.TabIndex = 26
        Me.BtnWriteHWParas.Text = "Eintragen"
        Me.BtnWriteHWParas.UseVisualStyleBackColor = True
        '
        'LblFw
        '
        Me.LblFw.AutoSize = True
        Me.LblFw.Location = New System.Drawing.Point(197, 222)
        Me.LblFw.Name = "LblFw"
        Me.LblFw.Size = New System.Drawing.Size(49, 13)
        Me.LblFw.TabIndex = 18
        Me.LblFw.Text = "Firmware"
        Me.LblFw.Visible = False
        '
        'CbBxFW
        '
        Me.CbBxFW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxFW.FormattingEnabled = True
        Me.CbBxFW.Items.AddRange(New Object() {"Fw 03 xx"})
        Me.CbBxFW.Location = New System.Drawing.Point(15, 219)
        Me.CbBxFW.Name = "CbBxFW"
        Me.CbBxFW.Size = New System.Drawing.Size(168, 21)
        Me.CbBxFW.TabIndex = 17
        Me.CbBxFW.Visible = False
        '
        'BtnHWConfig
        '
        Me.BtnHWConfig.Location = New System.Drawing.Point(241, 248)
        Me.BtnHWConfig.Name = "BtnHWConfig"
        Me.BtnHWConfig.Size = New System.Drawing.Size(114, 25)
        Me.BtnHWConfig.TabIndex = 16
        Me.BtnHWConfig.Text = "Übernehmen"
        Me.BtnHWConfig.UseVisualStyleBackColor = True
        Me.BtnHWConfig.Visible = False
        '
        'LblHWParasStr
        '
        Me.LblHWParasStr.AutoSize = True
        Me.LblHWParasStr.Location = New System.Drawing.Point(15, 14)
        Me.LblHWParasStr.Name = "LblHWParasStr"
        Me.LblHWParasStr.Size = New System.Drawing.Size(80, 13)
        Me.LblHWParasStr.TabIndex = 15
        Me.LblHWParasStr.Text = "LblHWParasStr"
        '
        'BtnReadHWParas
        '
        Me.BtnReadHWParas.Location = New System.Drawing.Point(15, 248)
        Me.BtnReadHWParas.Name = "BtnReadHWParas"
        Me.BtnReadHWParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnReadHWParas.TabIndex = 0
        Me.BtnReadHWParas.Text = "Auslesen"
        Me.BtnReadHWParas.UseVisualStyleBackColor = True
        '
        'ChkBxHWPara7
        '
        Me.ChkBxHWPara7.AutoSize = True
        Me.ChkBxHWPara7.Enabled = False
        Me.ChkBxHWPara7.Location = New System.Drawing.Point(15, 196)
        Me.ChkBxHWPara7.Name = "ChkBxHWPara7"
        Me.ChkBxHWPara7.Size = New System.Drawing.Size(157, 17)
        Me.ChkBxHWPara7.TabIndex = 13
        Me.ChkBxHWPara7.Text = "Kundenspezifische Variante"
        Me.ChkBxHWPara7.UseVisualStyleBackColor = True
        '
        'LblHWPara6
        '
        Me.LblHWPara6.AutoSize = True
        Me.LblHWPara6.Location = New System.Drawing.Point(197, 171)
        Me.LblHWPara6.Name = "LblHWPara6"
        Me.LblHWPara6.Size = New System.Drawing.Size(126, 13)
        Me.LblHWPara6.TabIndex = 11
        Me.LblHWPara6.Text = "Temperaturüberwachung"
        '
        'CbBxHWPara6
        '
        Me.CbBxHWPara6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara6.Enabled = False
        Me.CbBxHWPara6.FormattingEnabled = True
        Me.CbBxHWPara6.Items.AddRange(New Object() {"H0: ohne", "H1: mit"})
        Me.CbBxHWPara6.Location = New System.Drawing.Point(15, 168)
        Me.CbBxHWPara6.Name = "CbBxHWPara6"
        Me.CbBxHWPara6.Size = New System.Drawing.Size(168, 21)
        Me.CbBxHWPara6.TabIndex = 10
        '
        'LblHWPara5
        '
        Me.LblHWPara5.AutoSize = True
        Me.LblHWPara5.Location = New System.Drawing.Point(197, 144)
        Me.LblHWPara5.Name = "LblHWPara5"
        Me.LblHWPara5.Size = New System.Drawing.Size(93, 13)
        Me.LblHWPara5.TabIndex = 9
        Me.LblHWPara5.Text = "Leistungsregelung"
        '
        'CbBxHWPara5
        '
        Me.CbBxHWPara5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara5.Enabled = False
        Me.CbBxHWPara5.FormattingEnabled = True
        Me.CbBxHWPara5.Items.AddRange(New Object() {"F0: Stufig (ohne Klappensteuerung)", "F1: Modulierend mit IC-Schnittstelle", "F2: Modulierend mit RBW-Schnittstelle"})
        Me.CbBxHWPara5.Location = New System.Drawing.Point(15, 141)
        Me.CbBxHWPara5.Name = "CbBxHWPara5"
        Me.CbBxHWPara5.Size = New System.Drawing.Size(168, 21)
        Me.CbBxHWPara5.TabIndex = 8
        '
        'LblHWPara4
        '
        Me.LblHWPara4.AutoSize = True
        Me.LblHWPara4.Location = New System.Drawing.Point(197, 117)
        Me.LblHWPara4.Name = "LblHWPara4"
        Me.LblHWPara4.Size = New System.Drawing.Size(94, 13)
        Me.LblHWPara4.TabIndex = 7
        Me.LblHWPara4.Text = "Dichtheitskontrolle"
        '
        'CbBxHWPara4
        '
        Me.CbBxHWPara4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara4.Enabled = False
        Me.CbBxHWPara4.FormattingEnabled = True
        Me.CbBxHWPara4.Items.AddRange(New Object() {"C0: ohne", "C1: TC oder POC"})
        Me.CbBxHWPara4.Location = New System.Drawing.Point(15, 114)
        Me.CbBxHWPara4.Name = "CbBxHWPara4"
        Me.CbBxHWPara4.Size = New System.Drawing.Size(168, 21)
        Me.CbBxHWPara4.TabIndex = 6
        '
        'LblHWPara3
        '
        Me.LblHWPara3.AutoSize = True
        Me.LblHWPara3.Location = New System.Drawing.Point(197, 90)
        Me.LblHWPara3.Name = "LblHWPara3"
        Me.LblHWPara3.Size = New System.Drawing.Size(76, 13)
        Me.LblHWPara3.TabIndex = 5
        Me.LblHWPara3.Text = "Netzspannung"
        '
        'CbBxHWPara3
        '
        Me.CbBxHWPara3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara3.Enabled = False
        Me.CbBxHWPara3.FormattingEnabled = True
        Me.CbBxHWPara3.Items.AddRange(New Object() {"P: 100VAC/50/60Hz", "Q: 120VAC/50/60Hz", "Y: 200VAC/50/60Hz", "W: 230VAC/50/60Hz"})
        Me.CbBxHWPara3.Location = New System.Drawing.Point(15, 87)
        Me.CbBxHWPara3.Name = "CbBxHWPara3"
        Me.CbBxHWPara3.Size = New System.Drawing.Size(168, 21)
        Me.CbBxHWPara3.TabIndex = 4
        '
        'LblHWPara2
        '
        Me.LblHWPara2.AutoSize = True
        Me.LblHWPara2.Location = New System.Drawing.Point(197, 63)
        Me.LblHWPara2.Name = "LblHWPara2"
        Me.LblHWPara2.Size = New System.Drawing.Size(32, 13)
        Me.LblHWPara2.TabIndex = 3
        Me.LblHWPara2.Text = "Norm"
        '
        'CbBxHWPara2
        '
        Me.CbBxHWPara2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara2.Enabled = False
        Me.CbBxHWPara2.FormattingEnabled = True
        Me.CbBxHWPara2.Items.AddRange(New Object() {"ohne", "E0: EU", "T0: EU,FM", "T1: EU,CSA,FM", "T2: EU,UL,FM,CSA"})
        Me.CbBxHWPara2.Location = New System.Drawing.Point(15, 60)
        Me.CbBxHWPara2.Name = "CbBxHWPara2"
        Me.CbBxHWPara2.Size = New System.Drawing.Size(168, 21)
        Me.CbBxHWPara2.TabIndex = 2
        '
        'LblHWPara1
        '
        Me.LblHWPara1.AutoSize = True
        Me.LblHWPara1.Location = New System.Drawing.Point(197, 39)
        Me.LblHWPara1.Name = "LblHWPara1"
        Me.LblHWPara1.Size = New System.Drawing.Size(92, 13)
        Me.LblHWPara1.TabIndex = 1
        Me.LblHWPara1.Text = "Geräteausführung"
        '
        'TxtBxHWPara1
        '
        Me.TxtBxHWPara1.Enabled = False
        Me.TxtBxHWPara1.Location = New System.Drawing.Point(15, 33)
        Me.TxtBxHWPara1.Name = "TxtBxHWPara1"
        Me.TxtBxHWPara1.Size = New System.Drawing.Size(168, 20)
        Me.TxtBxHWPara1.TabIndex = 0
        '
        'GrpBxPassword
        '
        Me.GrpBxPassword.Controls.Add(Me.LblNewPIN2)
        Me.GrpBxPassword.Controls.Add(Me.LblNewPIN)
        Me.GrpBxPassword.Controls.Add(Me.LblPIN)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxNewPIN2)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxNewPIN)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxPIN)
        Me.GrpBxPassword.Controls.Add(Me.BtnChangePIN)
        Me.GrpBxPassword.Location = New System.Drawing.Point(406, 6)
        Me.GrpBxPassword.Name = "GrpBxPassword"
        Me.GrpBxPassword.Size = New System.Drawing.Size(370, 117)
        Me.GrpBxPassword.TabIndex = 8
        Me.GrpBxPassword.TabStop = False
        Me.GrpBxPassword.Text = "PIN ändern"
        '
        'LblNewPIN2
        '
        Me.LblNewPIN2.AutoSize = True
        Me.LblNewPIN2.Location = New System.Drawing.Point(145, 48)
        Me.LblNewPIN2.Name = "LblNewPIN2"
        Me.LblNewPIN2.Size = New System.Drawing.Size(94, 13)
        Me.LblNewPIN2.TabIndex = 6
        Me.LblNewPIN2.Text = "PIN-Wiederholung"
        '
        'LblNewPIN
        '
        Me.LblNewPIN.AutoSize = True
        Me.LblNewPIN.Location = New System.Drawing.Point(145, 22)
        Me.LblNewPIN.Name = "LblNewPIN"
        Me.LblNewPIN.Size = New System.Drawing.Size(54, 13)
        Me.LblNewPIN.TabIndex = 5
        Me.LblNewPIN.Text = "Neue PIN"
        '
        'LblPIN
        '
        Me.LblPIN.AutoSize = True
        Me.LblPIN.Location = New System.Drawing.Point(288, 84)
        Me.LblPIN.Name = "LblPIN"
        Me.LblPIN.Size = New System.Drawing.Size(25, 13)
        Me.LblPIN.TabIndex = 4
        Me.LblPIN.Text = "PIN"
        Me.LblPIN.Visible = False
        '
        'TxtBxNewPIN2
        '
        Me.TxtBxNewPIN2.Location = New System.Drawing.Point(15, 45)
        Me.TxtBxNewPIN2.MaxLength = 4
        Me.TxtBxNewPIN2.Name = "TxtBxNewPIN2"
        Me.TxtBxNewPIN2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtBxNewPIN2.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxNewPIN2.TabIndex = 1
        Me.TxtBxNewPIN2.UseSystemPasswordChar = True
        '
        'TxtBxNewPIN
        '
        Me.TxtBxNewPIN.Location = New System.Drawing.Point(15, 19)
        Me.TxtBxNewPIN.MaxLength = 4
        Me.TxtBxNewPIN.Name = "TxtBxNewPIN"
        Me.TxtBxNewPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtBxNewPIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtBxNewPIN.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxNewPIN.TabIndex = 0
        Me.TxtBxNewPIN.UseSystemPasswordChar = True
        '
        'TxtBxPIN
        '
        Me.TxtBxPIN.Location = New System.Drawing.Point(158, 81)
        Me.TxtBxPIN.MaxLength = 4
        Me.TxtBxPIN.Name = "TxtBxPIN"
        Me.TxtBxPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtBxPIN.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxPIN.TabIndex = 1
        Me.TxtBxPIN.UseSystemPasswordChar = True
        Me.TxtBxPIN.Visible = False
        '
        'BtnChangePIN
        '
        Me.BtnChangePIN.Location = New System.Drawing.Point(15, 81)
        Me.BtnChangePIN.Name = "BtnChangePIN"
        Me.BtnChangePIN.Size = New System.Drawing.Size(100, 23)
        Me.BtnChangePIN.TabIndex = 2
        Me.BtnChangePIN.Text = "OK"
        Me.BtnChangePIN.UseVisualStyleBackColor = True
        '
        'TbPgBusmodul
        '
        Me.TbPgBusmodul.Controls.Add(Me.Label56)
        Me.TbPgBusmodul.Controls.Add(Me.TxtBxCodierschalter)
        Me.TbPgBusmodul.Controls.Add(Me.Label57)
        Me.TbPgBusmodul.Controls.Add(Me.TxtBxNetworkname)
        Me.TbPgBusmodul.Location = New System.Drawing.Point(4, 22)
        Me.TbPgBusmodul.Name = "TbPgBusmodul"
        Me.TbPgBusmodul.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgBusmodul.Size = New System.Drawing.Size(838, 564)
        Me.TbPgBusmodul.TabIndex = 7
        Me.TbPgBusmodul.Text = "Busmodul"
        Me.TbPgBusmodul.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(15, 71)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(74, 13)
        Me.Label56.TabIndex = 5
        Me.Label56.Text = "Codierschalter"
        '
        'TxtBxCodierschalter
        '
        Me.TxtBxCodierschalter.Location = New System.Drawing.Point(18, 96)
        Me.TxtBxCodierschalter.MaxLength = 20
        Me.TxtBxCodierschalter.Name = "TxtBxCodierschalter"
        Me.TxtBxCodierschalter.ReadOnly = True
        Me.TxtBxCodierschalter.Size = New System.Drawing.Size(99, 20)
        Me.TxtBxCodierschalter.TabIndex = 6
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(15, 13)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(78, 13)
        Me.Label57.TabIndex = 3
        Me.Label57.Text = "Netzwerkname"
        '
        'TxtBxNetworkname
        '
        Me.TxtBxNetworkname.Location = New System.Drawing.Point(18, 38)
        Me.TxtBxNetworkname.MaxLength = 20
        Me.TxtBxNetworkname.Name = "TxtBxNetworkname"
        Me.TxtBxNetworkname.ReadOnly = True
        Me.TxtBxNetworkname.Size = New System.Drawing.Size(490, 20)
        Me.TxtBxNetworkname.TabIndex = 4
        '
        'TbPgStat
        '
        Me.TbPgStat.Controls.Add(Me.TCStat)
        Me.TbPgStat.Location = New System.Drawing.Point(4, 22)
        Me.TbPgStat.Name = "TbPgStat"
        Me.TbPgStat.Size = New System.Drawing.Size(852, 679)
        Me.TbPgStat.TabIndex = 8
        Me.TbPgStat.Text = "Statistik"
        Me.TbPgStat.UseVisualStyleBackColor = True
        '
        'TCStat
        '
        Me.TCStat.Controls.Add(Me.TbPgUserStat_)
        Me.TCStat.Controls.Add(Me.TbPgStat_ges)
        Me.TCStat.Controls.Add(Me.TbPgStat_Hist)
        Me.TCStat.Controls.Add(Me.TbPgPowerModul)
        Me.TCStat.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCStat.Location = New System.Drawing.Point(0, 0)
        Me.TCStat.Name = "TCStat"
        Me.TCStat.SelectedIndex = 0
        Me.TCStat.Size = New System.Drawing.Size(852, 643)
        Me.TCStat.TabIndex = 0
        '
        'TbPgUserStat_
        '
        Me.TbPgUserStat_.Controls.Add(Me.ProgressBarUserStat)
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserCounter1)
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserErrors1)
        Me.TbPgUserStat_.Controls.Add(Me.BtnResetUserStat)
        Me.TbPgUserStat_.Controls.Add(Me.BtnReadUserStat)
        Me.TbPgUserStat_.Location = New System.Drawing.Point(4, 22)
        Me.TbPgUserStat_.Name = "TbPgUserStat_"
        Me.TbPgUserStat_.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgUserStat_.Size = New System.Drawing.Size(844, 617)
        Me.TbPgUserStat_.TabIndex = 0
        Me.TbPgUserStat_.Text = "Betreiber"
        Me.TbPgUserStat_.UseVisualStyleBackColor = True
        '
        'ProgressBarUserStat
        '
        Me.ProgressBarUserStat.Location = New System.Drawing.Point(294, 588)
        Me.ProgressBarUserStat.Name = "ProgressBarUserStat"
        Me.ProgressBarUserStat.Size = New System.Drawing.Size(546, 22)
        Me.ProgressBarUserStat.TabIndex = 12
        Me.ProgressBarUserStat.Visible = False
        '
        'GrpBxUserCounter1
        '
        Me.GrpBxUserCounter1.Controls.Add(Me.CbBxCounterTexts)
        Me.GrpBxUserCounter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpBxUserCounter1.Location = New System.Drawing.Point(3, 3)
        Me.GrpBxUserCounter1.Name = "GrpBxUserCounter1"
        Me.GrpBxUserCounter1.Size = New System.Drawing.Size(838, 197)
        Me.GrpBxUserCounter1.TabIndex = 7
        Me.GrpBxUserCounter1.TabStop = False
        Me.GrpBxUserCounter1.Text = "Zähler"
        '
        'CbBxCounterTexts
        '
        Me.CbBxCounterTexts.FormattingEnabled = True
        Me.CbBxCounterTexts.Items.AddRange(New Object() {"3458;[h] Netzspannung", "3459;", "3462;[h] Gerät Ein", "3463;", "3470;[h] Betrieb Brenner 1", "3471;", "3472;[h] Betrieb Brenner 2", "3473;", "3480;[h] HT-Modus", "3481;", "3456;[n] Netzspannung", "3457;", "3460;[n] Gerät Ein", "3461;", "3474;[n] Luftventil", "3475;", "3476;[n] Wiederanlauf Brenner 1", "3477;", "3478;[n] Wiederanlauf Brenner 2", "3479;", "3482;[n] HT-Modus", "3483;", "3494;[n] Gasventil V1", "3495;", "3468;[n] Gasventil V2", "3469;", "3496;[n] Gasventil V3", "3497;", "4251;[n] Gasventil V4", "4252;", "3464;[n] Anlauf Brenner 1", "3465;", "3466;[n] Anlauf Brenner 2", "3467;", "4350;[n] Anlauf Menox", "4351;", "3834;[n] Regelfreigabe", "3835;", "3842;[n] Unabhängiges Abschaltelement", "3843;", "3846;[n] Max. Leistung", "3847;", "3850;[n] Min. Leistung", "3851;", "3854;[n] Zündleistung", "3855;", "3862;[n] Störung", "3863;", "3498;[n] Betrieb", "3499;", "4346;[n] Bereit nicht Störung", "4347;", "4257;[n] Zündung", "4258;", "3866;[n] UAE Check", "3867;", "3758;[h] Netzspannung", "3759;", "3762;[h] Gerät Ein", "3763;", "3770;[h] Betrieb Brenner 1", "3771;", "3772;[h] Betrieb Brenner 2", "3773;", "3780;[h] HT-Modus", "3781;", "3756;[n] Netzspannung", "3757;", "3760;[n] Gerät Ein", "3761;", "3774;[n] Luftventil", "3775;", "3776;[n] Wiederanlauf Brenner 1", "3777;", "3778;[n] Wiederanlauf Brenner 2", "3779;", "3782;[n] HT-Modus", "3783;", "3786;[n] Gasventil V1", "3787;", "3768;[n] Gasventil V2", "3769;", "3788;[n] Gasventil V3", "3789;", "4253;[n] Gasventil V4", "4254;", "3764;[n] Anlauf Brenner 1", "3765;", "3766;[n] Anlauf Brenner 2", "3767;", "4352;[n] Anlauf Menox", "4353;", "3836;[n] Regelfreigabe", "3837;", "3844;[n] Unabhängiges Abschaltelement", "3845;", "3848;[n] Max. Leistung", "3849;", "3852;[n] Min. Leistung", "3853;", "3856;[n] Zündleistung", "3857;", "3864;[n] Störung", "3865;", "3790;[n] Betrieb", "3791;", "4344;[n] Bereit nicht Störung", "4345;", "4259;[n] Zündung", "4260;", "3868;[n] UAE Check", "3869", "3896;[n] Gasventil V1", "3897;", "3898;[n] Gasventil V2", "3899;", "3900;[n] Gasventil V3", "3901", "4255;[n] Gasventil V4", "4256;", "3908;[n] Regelfreigabe", "3909;", "3912;[n] Unabhängiges Abschaltelement", "3913;", "3914;[n] Max. Leistung", "3915;", "3916;[n] Min. Leistung", "3917;", "3918;[n] Zündleistung", "3919;", "3924;[n] Betrieb", "3925;", "4348;[n] Bereit nicht Störung", "4349;", "3926;[n] UAE Check", "3927;", "3792;[n] Betrieb", "3793;", "3492;[n] Betrieb", "3493;", "3832;[n] LDS", "3833;", "3830;[n] LDS", "3831;", "3840;[n] SK-out", "3841;", "3838;[n] SK-out", "3839;", "3860;[n] Gebläse", "3861;", "3858;[n] Gebläse", "3859;", "3902;[n] HT-Modus", "3903;", "3904;[n] Spülen", "3905;", "3906;[n] LDS", "3907;", "3910;[n] SK-Out", "3911;", "3920;[n] Gebläse", "3921;"})
        Me.CbBxCounterTexts.Location = New System.Drawing.Point(312, 67)
        Me.CbBxCounterTexts.Name = "CbBxCounterTexts"
        Me.CbBxCounterTexts.Size = New System.Drawing.Size(214, 21)
        Me.CbBxCounterTexts.TabIndex = 1
        Me.CbBxCounterTexts.UseWaitCursor = True
        Me.CbBxCounterTexts.Visible = False
        '
        'GrpBxUserErrors1
        '
        Me.GrpBxUserErrors1.Controls.Add(Me.PanelUserErrors1)
        Me.GrpBxUserErrors1.Location = New System.Drawing.Point(3, 206)
        Me.GrpBxUserErrors1.Name = "GrpBxUserErrors1"
        Me.GrpBxUserErrors1.Size = New System.Drawing.Size(838, 376)
        Me.GrpBxUserErrors1.TabIndex = 6
        Me.GrpBxUserErrors1.TabStop = False
        Me.GrpBxUserErrors1.Text = "Fehler/Warnungen"
        '
        'PanelUserErrors1
        '
        Me.PanelUserErrors1.AutoScroll = True
        Me.PanelUserErrors1.Controls.Add(Me.CbBxFcodesTexts)
        Me.PanelUserErrors1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelUserErrors1.Location = New System.Drawing.Point(3, 16)
        Me.PanelUserErrors1.Name = "PanelUserErrors1"
        Me.PanelUserErrors1.Size = New System.Drawing.Size(832, 357)
        Me.PanelUserErrors1.TabIndex = 2
        '
        'CbBxFcodesTexts
        '
        Me.CbBxFcodesTexts.FormattingEnabled = True
        Me.CbBxFcodesTexts.Items.AddRange(New Object() {"1;01;Fremdlicht", "2;02;Keine Flamme Sicherheitszeit 1", "3;03;Flammenausfall Flammenstabilisierungszeit 1", "4;04;Keine Flamme Sicherheitszeit 1", "5;05;Flammenausfall Flammenstabilisierungszeit 1", "6;06;Flammenausfall Sicherheitszeit 2", "7;07;Flammenausfall Flammenstabilisierungszeit 2", "8;08;Flammenausfall im Betrieb", "10;10;Zu häufig fernentriegelt", "11;11;Zu viele Wiederanläufe", "12;12;Zu viele Wiederanläufe Brenner 2", "20;20;Ausgang Reglerfreigabe (Kl. 56)", "21;21;Gleichzeitige Ansteuerung (Kl. 51, 52)", "22;22;Verdrahtung Stellantrieb (Kl. 52-55)", "23;23;Rückmeldung Stellantrieb (Kl. 52)", "24;24;Busregelung Max/Min gleichzeitig", "30;30;NFS-Parameter inkonsistent", "31;31;FS-Parameter inkonsistent", "32;32;Netzspannung", "33;33;Fehlerhafte Parametrierung", "34;34;Ansteuerung Luftventil defekt", "35;35;Busmodul inkompatibel", "36;36;Leistungsmodul defekt", "37;37;Funktionskontrolle Schütze (Kl. 68)", "38;38;Gebläse nicht betriebsbereit ", "39;39;Sicherung defekt", "40;40;Leckage Eingangsventil(e)", "41;41;Leckage Ausgangsventil(e)", "42;42;Leckage Brennerventil(e)", "44;44;Verdrahtung Druckwächter/Gasventile", "45;45;Verdrahtung Gasventile", "50;50;Freigabe/Not-Halt", "51;51;Sicherung defekt", "52;52;Permanente Fernentriegelung", "53;53;Taktzyklus zu kurz", "54;54;Wartet auf Zündstellung (LDS)", "56;56;Verdrahtung Mehrflammenüberwachung", "57;57;Menox ohne HT-Signal", "60;60;Übertemperatur STB", "62;62;Leitungsbruch Thermoelement 1", "63;63;Leitungsbruch Thermoelement 2", "64;64;Kurzschluss Thermoelement 1", "65;65;Kurzschluss Thermoelement 2", "66;66;Grenzwert Temperaturdifferenz", "67;67;Ofentemp. außerhalb Messbereich", "70;70;Betriebsmeldung Brennersteuerungen ", "72;72;Brennersteuerungen nicht bereit", "80;80;Interner Fehler", "81;81;Interner Fehler", "82;82;Interner Fehler", "83;83;Interner Fehler", "84;84;Interner Fehler", "85;85;Interner Fehler", "86;86;Interner Fehler", "87;87;Interner Fehler", "88;88;Interner Fehler", "89;89;Interner Fehler", "90;90;Interner Fehler", "91;91;Interner Fehler", "92;92;Interner Fehler", "93;93;Interner Fehler", "94;94;Interner Fehler", "95;95;Interner Fehler", "96;96;Interner Fehler", "97;97;Interner Fehler", "98;98;Interner Fehler", "99;99;Interner Fehler", "100;100;Interner Fehler", "101;101;Interner Fehler", "102;Ac;Min. Leistung wird nicht erreicht", "103;Ao;Max. Leistung wird nicht erreicht", "104;Ai;Zündleistung wird nicht erreicht", "105;Ao;Mittlere Leistung wird nicht erreicht", "106;04;Flammenausfall im Betrieb Brenner 1", "107;01;Fremdlicht Brenner 1", "110;08;Flammenausfall im Betrieb Brenner 2", "111;05;Fremdlicht Brenner 2", "113;c1;POC-Ventil offen", "118;c8;POC-Ventil geschlossen", "120;d0;Ruhestellung Luftüberwachung", "121;d1;Luftmangel", "122;d2;Luftmangel", "123;d3;Luftmangel", "124;d4;Luftmangel", "125;d5;Luftmangel", "126;d6;Luftmangel", "127;d7;Luftmangel", "128;d8;Luftmangel", "129;d9;Luftmangel", "130;o0;Gasüberdruck", "131;o1;Gasüberdruck", "132;o2;Gasüberdruck", "133;o3;Gasüberdruck", "134;o4;Gasüberdruck", "135;o5;Gasüberdruck", "136;o6;Gasüberdruck", "137;o7;Gasüberdruck", "138;o8;Gasüberdruck", "139;o9;Gasüberdruck", "140;u0;Gasmangel", "141;u1;Gasmangel", "142;u2;Gasmangel", "143;u3;Gasmangel", "144;u4;Gasmangel", "145;u5;Gasmangel", "146;u6;Gasmangel", "147;u7;Gasmangel", "148;u8;Gasmangel", "149;u9;Gasmangel", "150;n0;Wartet auf Verbindung", "151;n1;Ungültige Adresse", "152;n2;Ungültige Konfiguration", "153;n3;Ungültiger Netzwerkname", "154;n4;Controller in STOP", "155;n5;Neustart Busmodul", "171;F1;Fremdlicht Brenner 1 (MFC)", "172;F2;Keine Flamme Sicherheitszeit 1 (MFC)", "173;F3;Flammenausfall Flammenstabilisierungszeit 1 (MFC)", "174;F4;Flammenausfall Betrieb Brenner 1 (MFC)", "181;A1;Fremdlicht Brenner 1", "182;A2;Keine Flamme Sicherheitszeit 1", "183;A3;Flammenausfall Flammenstabilisierungszeit 1", "184;A4;Flammenausfall im Betrieb Brenner 1", "185;A5;Fremdlicht Brenner 2", "186;A6;Flammenausfall Sicherheitszeit 2", "187;A7;Flammenausfall Flammenstabilisierungszeit 2", "188;A8;Flammenausfall Betrieb Brenner 2", "210;51;Sicherheitskette unterbrochen", "211;11;Zu viele Wiederanläufe Brenner 1", "230;bc;Parameter-Chip-Card (PCC)", "231;bE;Kommunikation mit Busmodul ", "232;dP;Luftströmung Vorspülung", "233;FF;Flamme-Flox", "234;PB;Busfehler", "235;tc;Dichtheitskontrolle"})
        Me.CbBxFcodesTexts.Location = New System.Drawing.Point(583, 21)
        Me.CbBxFcodesTexts.Name = "CbBxFcodesTexts"
        Me.CbBxFcodesTexts.Size = New System.Drawing.Size(216, 21)
        Me.CbBxFcodesTexts.TabIndex = 1
        Me.CbBxFcodesTexts.Visible = False
        '
        'BtnResetUserStat
        '
        Me.BtnResetUserStat.Location = New System.Drawing.Point(144, 588)
        Me.BtnResetUserStat.Name = "BtnResetUserStat"
        Me.BtnResetUserStat.Size = New System.Drawing.Size(120, 23)
        Me.BtnResetUserStat.TabIndex = 5
        Me.BtnResetUserStat.Text = "Rücksetzen"
        Me.BtnResetUserStat.UseVisualStyleBackColor = True
        '
        'BtnReadUserStat
        '
        Me.BtnReadUserStat.Location = New System.Drawing.Point(8, 588)
        Me.BtnReadUserStat.Name = "BtnReadUserStat"
        Me.BtnReadUserStat.Size = New System.Drawing.Size(120, 23)
        Me.BtnReadUserStat.TabIndex = 4
        Me.BtnReadUserStat.Text = "Auslesen"
        Me.BtnReadUserStat.UseVisualStyleBackColor = True
        '
        'TbPgStat_ges
        '
        Me.TbPgStat_ges.Controls.Add(Me.ProgressBarStat)
        Me.TbPgStat_ges.Controls.Add(Me.BtnSaveStat)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxCounter1)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxErrors1)
        Me.TbPgStat_ges.Controls.Add(Me.BtnReadStat)
        Me.TbPgStat_ges.Location = New System.Drawing.Point(4, 22)
        Me.TbPgStat_ges.Name = "TbPgStat_ges"
        Me.TbPgStat_ges.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgStat_ges.Size = New System.Drawing.Size(844, 617)
        Me.TbPgStat_ges.TabIndex = 1
        Me.TbPgStat_ges.Text = "Gesamt"
        Me.TbPgStat_ges.UseVisualStyleBackColor = True
        '
        'ProgressBarStat
        '
        Me.ProgressBarStat.Location = New System.Drawing.Point(330, 588)
        Me.ProgressBarStat.Name = "ProgressBarStat"
        Me.ProgressBarStat.Size = New System.Drawing.Size(500, 22)
        Me.ProgressBarStat.TabIndex = 15
        Me.ProgressBarStat.Visible = False
        '
        'BtnSaveStat
        '
        Me.BtnSaveStat.Location = New System.Drawing.Point(144, 588)
        Me.BtnSaveStat.Name = "BtnSaveStat"
        Me.BtnSaveStat.Size = New System.Drawing.Size(150, 23)
        Me.BtnSaveStat.TabIndex = 14
        Me.BtnSaveStat.Text = "Protokolldatei speichern"
        Me.BtnSaveStat.UseVisualStyleBackColor = True
        '
        'GrpBxCounter1
        '
        Me.GrpBxCounter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpBxCounter1.Location = New System.Drawing.Point(3, 3)
        Me.GrpBxCounter1.Name = "GrpBxCounter1"
        Me.GrpBxCounter1.Size = New System.Drawing.Size(838, 197)
        Me.GrpBxCounter1.TabIndex = 9
        Me.GrpBxCounter1.TabStop = False
        Me.GrpBxCounter1.Text = "Zähler"
        '
        'GrpBxErrors1
        '
        Me.GrpBxErrors1.Controls.Add(Me.PanelErrors1)
        Me.GrpBxErrors1.Location = New System.Drawing.Point(3, 206)
        Me.GrpBxErrors1.Name = "GrpBxErrors1"
        Me.GrpBxErrors1.Size = New System.Drawing.Size(838, 376)
        Me.GrpBxErrors1.TabIndex = 8
        Me.GrpBxErrors1.TabStop = False
        Me.GrpBxErrors1.Text = "Fehler/Warnungen"
        '
        'PanelErrors1
        '
        Me.PanelErrors1.AutoScroll = True
        Me.PanelErrors1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelErrors1.Location = New System.Drawing.Point(3, 16)
        Me.PanelErrors1.Name = "PanelErrors1"
        Me.PanelErrors1.Size = New System.Drawing.Size(832, 357)
        Me.PanelErrors1.TabIndex = 1
        '
        'BtnReadStat
        '
        Me.BtnReadStat.Location = New System.Drawing.Point(8, 588)
        Me.BtnReadStat.Name = "BtnReadStat"
        Me.BtnReadStat.Size = New System.Drawing.Size(120, 23)
        Me.BtnReadStat.TabIndex = 4
        Me.BtnReadStat.Text = "Auslesen"
        Me.BtnReadStat.UseVisualStyleBackColor = True
        '
        'TbPgStat_Hist
        '
        Me.TbPgStat_Hist.Controls.Add(Me.BtnResetHistorie)
        Me.TbPgStat_Hist.Controls.Add(Me.BtnReadHistorie)
        Me.TbPgStat_Hist.Controls.Add(Me.GrpBxHistorie)
        Me.TbPgStat_Hist.Location = New System.Drawing.Point(4, 22)
        Me.TbPgStat_Hist.Name = "TbPgStat_Hist"
        Me.TbPgStat_Hist.Size = New System.Drawing.Size(844, 617)
        Me.TbPgStat_Hist.TabIndex = 2
        Me.TbPgStat_Hist.Text = "Fehlerhistorie"
        Me.TbPgStat_Hist.UseVisualStyleBackColor = True
        '
        'BtnResetHistorie
        '
        Me.BtnResetHistorie.Location = New System.Drawing.Point(144, 588)
        Me.BtnResetHistorie.Name = "BtnResetHistorie"
        Me.BtnResetHistorie.Size = New System.Drawing.Size(120, 23)
        Me.BtnResetHistorie.TabIndex = 7
        Me.BtnResetHistorie.Text = "Rücksetzen"
        Me.BtnResetHistorie.UseVisualStyleBackColor = True
        '
        'BtnReadHistorie
        '
        Me.BtnReadHistorie.Location = New System.Drawing.Point(8, 588)
        Me.BtnReadHistorie.Name = "BtnReadHistorie"
        Me.BtnReadHistorie.Size = New System.Drawing.Size(120, 23)
        Me.BtnReadHistorie.TabIndex = 6
        Me.BtnReadHistorie.Text = "Auslesen"
        Me.BtnReadHistorie.UseVisualStyleBackColor = True
        '
        'GrpBxHistorie
        '
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag10)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag9)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag8)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag7)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag6)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag5)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag4)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag3)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag2)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag1)
        Me.GrpBxHistorie.Controls.Add(Me.GrpBxDiagHist)
        Me.GrpBxHistorie.Controls.Add(Me.LblAktuell)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxHistAktBetriebstd)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour2)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour3)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour4)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour5)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour6)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour7)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour8)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour9)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour10)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour1)
        Me.GrpBxHistorie.Controls.Add(Me.LblBetriebsstd)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError10)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError9)
        Me.GrpBxHistorie.Controls.Add(Me.LblError10)
        Me.GrpBxHistorie.Controls.Add(Me.LblError9)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError8)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError7)
        Me.GrpBxHistorie.Controls.Add(Me.LblError8)
        Me.GrpBxHistorie.Controls.Add(Me.LblError7)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError6)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError5)
        Me.GrpBxHistorie.Controls.Add(Me.LblError6)
        Me.GrpBxHistorie.Controls.Add(Me.LblError5)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError4)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError3)
        Me.GrpBxHistorie.Controls.Add(Me.LblError4)
        Me.GrpBxHistorie.Controls.Add(Me.LblError3)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError2)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError1)
        Me.GrpBxHistorie.Controls.Add(Me.LblError2)
        Me.GrpBxHistorie.Controls.Add(Me.LblError1)
        Me.GrpBxHistorie.Controls.Add(Me.LblErrorMessage)
        Me.GrpBxHistorie.Location = New System.Drawing.Point(3, 3)
        Me.GrpBxHistorie.Name = "GrpBxHistorie"
        Me.GrpBxHistorie.Size = New System.Drawing.Size(836, 579)
        Me.GrpBxHistorie.TabIndex = 1
        Me.GrpBxHistorie.TabStop = False
        '
        'BtnDiag10
        '
        Me.BtnDiag10.Location = New System.Drawing.Point(531, 301)
        Me.BtnDiag10.Name = "BtnDiag10"
        Me.BtnDiag10.Size = New System.Drawing.Size(34, 20)
        Me.BtnDiag10.TabIndex = 63
        Me.BtnDiag10.Text = "Info"
        Me.BtnDiag10.UseVisualStyleBackColor = True
        '
        'BtnDiag9
        '
        Me.BtnDiag9.Location = New System.Drawing.Point(531, 278)
        Me.BtnDiag9.Name = "BtnDiag9"
        Me.BtnDiag9.Size = New System.Drawing.Size(34, 20)
        Me.BtnDiag9.TabIndex = 62
        Me.BtnDiag9.Text = "Info"
        Me.BtnDiag9.UseVisualStyleBackColor = True
        '
        'BtnDiag8
        '
        Me.BtnDiag8.Location = New System.Drawing.Point(531, 254)
        Me.BtnDiag8.Name = "BtnDiag8"
        Me.BtnDiag8.Size = New System.Drawing.Size(34, 20)
        Me.BtnDiag8.TabIndex = 61
        Me.BtnDiag8.Text = "Info"
        Me.BtnDiag8.UseVisualStyleBackColor = True
        '
        'BtnDiag7
        '
        Me.BtnDiag7.Location = New System.Drawing.Point(531, 230)
        Me.BtnDiag7.Name = "BtnDiag7"
        Me.BtnDiag7.Size = New System.Drawing.Size(34, 20)
        Me.BtnDiag7.TabIndex = 60
        Me.BtnDiag7.Text = "Info"
        Me.BtnDiag7.UseVisualStyleBackColor = True
        '
        'BtnDiag6
        '
        Me.BtnDiag6.Location = New System.Drawing.Point(531, 207)
        Me.BtnDiag6.Name = "BtnDiag6"
        Me.BtnDiag6.Size = New System.Drawing.Size(34, 20)
        Me.BtnDiag6.TabIndex = 59
        Me.BtnDiag6.Text = "Info"
        Me.BtnDiag6.UseVisualStyleBackColor = True
        '
        'BtnDiag5
        '
        Me.BtnDiag5.Location = New System.Drawing.Point(531, 183)
        Me.BtnDiag5.Name = "BtnDiag5"
        Me.BtnDiag5.Size = New System.Drawing.Size(34, 20)
        Me.BtnDiag5.TabIndex = 58
        Me.BtnDiag5.Text = "Info"
        Me.BtnDiag5.UseVisualStyleBackColor = True
        '
        'BtnDiag4
        '
        Me.BtnDiag4.Location = New System.Drawing.Point(531, 159)
        Me.BtnDiag4.Name = "BtnDiag4"
        Me.BtnDiag4.Size = New System.Drawing.Size(34, 20)
        Me.BtnDiag4.TabIndex = 57
        Me.BtnDiag4.Text = "Info"
        Me.BtnDiag4.UseVisualStyleBackColor = True
        '
        'BtnDiag3
        '
        Me.BtnDiag3.Location = New System.Drawing.Point(531, 135)
        Me.BtnDiag3.Name = "BtnDiag3"
        Me.BtnDiag3.Size = New System.Drawing.Size(34, 20)
        Me.BtnDiag3.TabIndex = 56
        Me.BtnDiag3.Text = "Info"
        Me.BtnDiag3.UseVisualStyleBackColor = True
        '
        'BtnDiag2
        '
        Me.BtnDiag2.Location = New System.Drawing.Point(531, 111)
        Me.BtnDiag2.Name = "BtnDiag2"
        Me.BtnDiag2.Size = New System.Drawing.Size(34, 20)
        Me.BtnDiag2.TabIndex = 55
        Me.BtnDiag2.Text = "Info"
        Me.BtnDiag2.UseVisualStyleBackColor = True
        '
        'BtnDiag1
        '
        Me.BtnDiag1.Location = New System.Drawing.Point(531, 87)
        Me.BtnDiag1.Name = "BtnDiag1"
        Me.BtnDiag1.Size = New System.Drawing.Size(34, 20)
        Me.BtnDiag1.TabIndex = 54
        Me.BtnDiag1.Text = "Info"
        Me.BtnDiag1.UseVisualStyleBackColor = True
        '
        'GrpBxDiagHist
        '
        Me.GrpBxDiagHist.Controls.Add(Me.LstBxErrorInputs2)
        Me.GrpBxDiagHist.Controls.Add(Me.LstBxErrorInputs1)
        Me.GrpBxDiagHist.Controls.Add(Me.CbBxInputCaptions)
        Me.GrpBxDiagHist.Controls.Add(Me.Label55)
        Me.GrpBxDiagHist.Controls.Add(Me.CbBxErrorInputs2)
        Me.GrpBxDiagHist.Controls.Add(Me.Label54)
        Me.GrpBxDiagHist.Controls.Add(Me.CbBxErrorInputs1)
        Me.GrpBxDiagHist.Controls.Add(Me.TxtBxDiagErrorcode2)
        Me.GrpBxDiagHist.Controls.Add(Me.Label53)
        Me.GrpBxDiagHist.Controls.Add(Me.TxtBxDiagErrorcode1)
        Me.GrpBxDiagHist.Controls.Add(Me.Label52)
        Me.GrpBxDiagHist.Controls.Add(Me.TxtBxDiagStep)
        Me.GrpBxDiagHist.Controls.Add(Me.Label51)
        Me.GrpBxDiagHist.Location = New System.Drawing.Point(580, 81)
        Me.GrpBxDiagHist.Name = "GrpBxDiagHist"
        Me.GrpBxDiagHist.Size = New System.Drawing.Size(239, 240)
        Me.GrpBxDiagHist.TabIndex = 43
        Me.GrpBxDiagHist.TabStop = False
        Me.GrpBxDiagHist.Text = "Diagnose"
        '
        'LstBxErrorInputs2
        '
        Me.LstBxErrorInputs2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LstBxErrorInputs2.FormattingEnabled = True
        Me.LstBxErrorInputs2.Location = New System.Drawing.Point(19, 185)
        Me.LstBxErrorInputs2.Name = "LstBxErrorInputs2"
        Me.LstBxErrorInputs2.Size = New System.Drawing.Size(205, 43)
        Me.LstBxErrorInputs2.TabIndex = 51
        '
        'LstBxErrorInputs1
        '
        Me.LstBxErrorInputs1.BackColor = System.Drawing.SystemColors.Control
        Me.LstBxErrorInputs1.FormattingEnabled = True
        Me.LstBxErrorInputs1.Location = New System.Drawing.Point(19, 119)
        Me.LstBxErrorInputs1.Name = "LstBxErrorInputs1"
        Me.LstBxErrorInputs1.Size = New System.Drawing.Size(205, 43)
        Me.LstBxErrorInputs1.TabIndex = 50
        '
        'CbBxInputCaptions
        '
        Me.CbBxInputCaptions.FormattingEnabled = True
        Me.CbBxInputCaptions.Items.AddRange(New Object() {"(1) Ofenstart", "(2) Gebläse", "(3) Fernentriegelung", "(4) Betrieb-Brenner", "(44) RM Gebläse", "(45) TC_POC", "(46) Sicherheitskette", "(47) DW-Luft", "(48) DW-Purge", "(49) DW-Gas Min", "(50) DW-Gas Max", "(51) Option", "(52) Rückmeldung Klappe", "(65) Option", "(66) Option", "(67) Option", "(68) Option", "Bit 2.1", "Bit 2.2", "Bit 2.3", "Bit 2.4", "Bit 2.5", "Bit 2.6", "Bit 2.7", "Bit 3.0", "Bit 3.1", "Bit 3.2", "Bit 3.3", "Bit 3.4", "Bit 3.5", "Bit 3.6", "Bit 3.7"})
        Me.CbBxInputCaptions.Location = New System.Drawing.Point(167, 76)
        Me.CbBxInputCaptions.Name = "CbBxInputCaptions"
        Me.CbBxInputCaptions.Size = New System.Drawing.Size(205, 21)
        Me.CbBxInputCaptions.TabIndex = 49
        Me.CbBxInputCaptions.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(16, 168)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(145, 13)
        Me.Label55.TabIndex = 48
        Me.Label55.Text = "Weitere fehlerhafte Eingänge"
        '
        'CbBxErrorInputs2
        '
        Me.CbBxErrorInputs2.FormattingEnabled = True
        Me.CbBxErrorInputs2.Location = New System.Drawing.Point(167, 49)
        Me.CbBxErrorInputs2.Name = "CbBxErrorInputs2"
        Me.CbBxErrorInputs2.Size = New System.Drawing.Size(205, 21)
        Me.CbBxErrorInputs2.TabIndex = 47
        Me.CbBxErrorInputs2.Visible = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(16, 99)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(108, 13)
        Me.Label54.TabIndex = 46
        Me.Label54.Text = "Fehlerhafte Eingänge"
        '
        'CbBxErrorInputs1
        '
        Me.CbBxErrorInputs1.FormattingEnabled = True
        Me.CbBxErrorInputs1.Location = New System.Drawing.Point(152, 20)
        Me.CbBxErrorInputs1.Name = "CbBxErrorInputs1"
        Me.CbBxErrorInputs1.Size = New System.Drawing.Size(205, 21)
        Me.CbBxErrorInputs1.TabIndex = 45
        Me.CbBxErrorInputs1.Visible = False
        '
        'TxtBxDiagErrorcode2
        '
        Me.TxtBxDiagErrorcode2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxDiagErrorcode2.Location = New System.Drawing.Point(19, 69)
        Me.TxtBxDiagErrorcode2.Name = "TxtBxDiagErrorcode2"
        Me.TxtBxDiagErrorcode2.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxDiagErrorcode2.TabIndex = 44
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(99, 72)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(62, 13)
        Me.Label53.TabIndex = 43
        Me.Label53.Text = "Errorcode 2"
        '
        'TxtBxDiagErrorcode1
        '
        Me.TxtBxDiagErrorcode1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxDiagErrorcode1.Location = New System.Drawing.Point(19, 45)
        Me.TxtBxDiagErrorcode1.Name = "TxtBxDiagErrorcode1"
        Me.TxtBxDiagErrorcode1.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxDiagErrorcode1.TabIndex = 42
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(99, 48)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(62, 13)
        Me.Label52.TabIndex = 41
        Me.Label52.Text = "Errorcode 1"
        '
        'TxtBxDiagStep
        '
        Me.TxtBxDiagStep.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxDiagStep.Location = New System.Drawing.Point(19, 20)
        Me.TxtBxDiagStep.Name = "TxtBxDiagStep"
        Me.TxtBxDiagStep.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxDiagStep.TabIndex = 40
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(99, 23)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(29, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Step"
        '
        'LblAktuell
        '
        Me.LblAktuell.AutoSize = True
        Me.LblAktuell.Location = New System.Drawing.Point(20, 63)
        Me.LblAktuell.Name = "LblAktuell"
        Me.LblAktuell.Size = New System.Drawing.Size(42, 13)
        Me.LblAktuell.TabIndex = 40
        Me.LblAktuell.Text = "Aktuell:"
        '
        'TxtBxHistAktBetriebstd
        '
        Me.TxtBxHistAktBetriebstd.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxHistAktBetriebstd.Location = New System.Drawing.Point(451, 60)
        Me.TxtBxHistAktBetriebstd.Name = "TxtBxHistAktBetriebstd"
        Me.TxtBxHistAktBetriebstd.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxHistAktBetriebstd.TabIndex = 39
        Me.TxtBxHistAktBetriebstd.TabStop = False
        '
        'TxtBxErrorHour2
        '
        Me.TxtBxErrorHour2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour2.Location = New System.Drawing.Point(451, 111)
        Me.TxtBxErrorHour2.Name = "TxtBxErrorHour2"
        Me.TxtBxErrorHour2.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour2.TabIndex = 38
        Me.TxtBxErrorHour2.TabStop = False
        '
        'TxtBxErrorHour3
        '
        Me.TxtBxErrorHour3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour3.Location = New System.Drawing.Point(451, 135)
        Me.TxtBxErrorHour3.Name = "TxtBxErrorHour3"
        Me.TxtBxErrorHour3.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour3.TabIndex = 37
        Me.TxtBxErrorHour3.TabStop = False
        '
        'TxtBxErrorHour4
        '
        Me.TxtBxErrorHour4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour4.Location = New System.Drawing.Point(451, 159)
        Me.TxtBxErrorHour4.Name = "TxtBxErrorHour4"
        Me.TxtBxErrorHour4.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour4.TabIndex = 36
        Me.TxtBxErrorHour4.TabStop = False
        '
        'TxtBxErrorHour5
        '
        Me.TxtBxErrorHour5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour5.Location = New System.Drawing.Point(451, 182)
        Me.TxtBxErrorHour5.Name = "TxtBxErrorHour5"
        Me.TxtBxErrorHour5.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour5.TabIndex = 35
        Me.TxtBxErrorHour5.TabStop = False
        '
        'TxtBxErrorHour6
        '
        Me.TxtBxErrorHour6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour6.Location = New System.Drawing.Point(451, 206)
        Me.TxtBxErrorHour6.Name = "TxtBxErrorHour6"
        Me.TxtBxErrorHour6.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour6.TabIndex = 34
        Me.TxtBxErrorHour6.TabStop = False
        '
        'TxtBxErrorHour7
        '
        Me.TxtBxErrorHour7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour7.Location = New System.Drawing.Point(451, 230)
        Me.TxtBxErrorHour7.Name = "TxtBxErrorHour7"
        Me.TxtBxErrorHour7.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour7.TabIndex = 33
        Me.TxtBxErrorHour7.TabStop = False
        '
        'TxtBxErrorHour8
        '
        Me.TxtBxErrorHour8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour8.Location = New System.Drawing.Point(451, 254)
        Me.TxtBxErrorHour8.Name = "TxtBxErrorHour8"
        Me.TxtBxErrorHour8.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour8.TabIndex = 32
        Me.TxtBxErrorHour8.TabStop = False
        '
        'TxtBxErrorHour9
        '
        Me.TxtBxErrorHour9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour9.Location = New System.Drawing.Point(451, 277)
        Me.TxtBxErrorHour9.Name = "TxtBxErrorHour9"
        Me.TxtBxErrorHour9.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour9.TabIndex = 31
        Me.TxtBxErrorHour9.TabStop = False
        '
        'TxtBxErrorHour10
        '
        Me.TxtBxErrorHour10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour10.Location = New System.Drawing.Point(451, 301)
        Me.TxtBxErrorHour10.Name = "TxtBxErrorHour10"
        Me.TxtBxErrorHour10.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour10.TabIndex = 30
        Me.TxtBxErrorHour10.TabStop = False
        '
        'TxtBxErrorHour1
        '
        Me.TxtBxErrorHour1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour1.Location = New System.Drawing.Point(451, 87)
        Me.TxtBxErrorHour1.Name = "TxtBxErrorHour1"
        Me.TxtBxErrorHour1.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour1.TabIndex = 29
        Me.TxtBxErrorHour1.TabStop = False
        '
        'LblBetriebsstd
        '
        Me.LblBetriebsstd.AutoSize = True
        Me.LblBetriebsstd.Location = New System.Drawing.Point(448, 44)
        Me.LblBetriebsstd.Name = "LblBetriebsstd"
        Me.LblBetriebsstd.Size = New System.Drawing.Size(77, 13)
        Me.LblBetriebsstd.TabIndex = 28
        Me.LblBetriebsstd.Text = "Betriebsstunde"
        '
        'TxtBxError10
        '
        Me.TxtBxError10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError10.Location = New System.Drawing.Point(82, 301)
        Me.TxtBxError10.Name = "TxtBxError10"
        Me.TxtBxError10.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError10.TabIndex = 27
        Me.TxtBxError10.TabStop = False
        '
        'TxtBxError9
        '
        Me.TxtBxError9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError9.Location = New System.Drawing.Point(82, 277)
        Me.TxtBxError9.Name = "TxtBxError9"
        Me.TxtBxError9.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError9.TabIndex = 26
        Me.TxtBxError9.TabStop = False
        '
        'LblError10
        '
        Me.LblError10.AutoSize = True
        Me.LblError10.Location = New System.Drawing.Point(20, 304)
        Me.LblError10.Name = "LblError10"
        Me.LblError10.Size = New System.Drawing.Size(22, 13)
        Me.LblError10.TabIndex = 25
        Me.LblError10.Text = "10:"
        '
        'LblError9
        '
        Me.LblError9.AutoSize = True
        Me.LblError9.Location = New System.Drawing.Point(20, 280)
        Me.LblError9.Name = "LblError9"
        Me.LblError9.Size = New System.Drawing.Size(16, 13)
        Me.LblError9.TabIndex = 24
        Me.LblError9.Text = "9:"
        '
        'TxtBxError8
        '
        Me.TxtBxError8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError8.Location = New System.Drawing.Point(82, 254)
        Me.TxtBxError8.Name = "TxtBxError8"
        Me.TxtBxError8.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError8.TabIndex = 23
        Me.TxtBxError8.TabStop = False
        '
        'TxtBxError7
        '
        Me.TxtBxError7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError7.Location = New System.Drawing.Point(82, 230)
        Me.TxtBxError7.Name = "TxtBxError7"
        Me.TxtBxError7.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError7.TabIndex = 22
        Me.TxtBxError7.TabStop = False
        '
        'LblError8
        '
        Me.LblError8.AutoSize = True
        Me.LblError8.Location = New System.Drawing.Point(20, 257)
        Me.LblError8.Name = "LblError8"
        Me.LblError8.Size = New System.Drawing.Size(16, 13)
        Me.LblError8.TabIndex = 21
        Me.LblError8.Text = "8:"
        '
        'LblError7
        '
        Me.LblError7.AutoSize = True
        Me.LblError7.Location = New System.Drawing.Point(20, 233)
        Me.LblError7.Name = "LblError7"
        Me.LblError7.Size = New System.Drawing.Size(16, 13)
        Me.LblError7.TabIndex = 20
        Me.LblError7.Text = "7:"
        '
        'TxtBxError6
        '
        Me.TxtBxError6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError6.Location = New System.Drawing.Point(82, 206)
        Me.TxtBxError6.Name = "TxtBxError6"
        Me.TxtBxError6.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError6.TabIndex = 19
        Me.TxtBxError6.TabStop = False
        '
        'TxtBxError5
        '
        Me.TxtBxError5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError5.Location = New System.Drawing.Point(82, 182)
        Me.TxtBxError5.Name = "TxtBxError5"
        Me.TxtBxError5.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError5.TabIndex = 18
        Me.TxtBxError5.TabStop = False
        '
        'LblError6
        '
        Me.LblError6.AutoSize = True
        Me.LblError6.Location = New System.Drawing.Point(20, 209)
        Me.LblError6.Name = "LblError6"
        Me.LblError6.Size = New System.Drawing.Size(16, 13)
        Me.LblError6.TabIndex = 17
        Me.LblError6.Text = "6:"
        '
        'LblError5
        '
        Me.LblError5.AutoSize = True
        Me.LblError5.Location = New System.Drawing.Point(20, 185)
        Me.LblError5.Name = "LblError5"
        Me.LblError5.Size = New System.Drawing.Size(16, 13)
        Me.LblError5.TabIndex = 16
        Me.LblError5.Text = "5:"
        '
        'TxtBxError4
        '
        Me.TxtBxError4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError4.Location = New System.Drawing.Point(82, 159)
        Me.TxtBxError4.Name = "TxtBxError4"
        Me.TxtBxError4.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError4.TabIndex = 15
        Me.TxtBxError4.TabStop = False
        '
        'TxtBxError3
        '
        Me.TxtBxError3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError3.Location = New System.Drawing.Point(82, 135)
        Me.TxtBxError3.Name = "TxtBxError3"
        Me.TxtBxError3.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError3.TabIndex = 14
        Me.TxtBxError3.TabStop = False
        '
        'LblError4
        '
        Me.LblError4.AutoSize = True
        Me.LblError4.Location = New System.Drawing.Point(20, 162)
        Me.LblError4.Name = "LblError4"
        Me.LblError4.Size = New System.Drawing.Size(16, 13)
        Me.LblError4.TabIndex = 13
        Me.LblError4.Text = "4:"
        '
        'LblError3
        '
        Me.LblError3.AutoSize = True
        Me.LblError3.Location = New System.Drawing.Point(20, 138)
        Me.LblError3.Name = "LblError3"
        Me.LblError3.Size = New System.Drawing.Size(16, 13)
        Me.LblError3.TabIndex = 12
        Me.LblError3.Text = "3:"
        '
        'TxtBxError2
        '
        Me.TxtBxError2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError2.Location = New System.Drawing.Point(82, 111)
        Me.TxtBxError2.Name = "TxtBxError2"
        Me.TxtBxError2.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError2.TabIndex = 11
        Me.TxtBxError2.TabStop = False
        '
        'TxtBxError1
        '
        Me.TxtBxError1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError1.Location = New System.Drawing.Point(82, 87)
        Me.TxtBxError1.Name = "TxtBxError1"
        Me.TxtBxError1.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError1.TabIndex = 10
        Me.TxtBxError1.TabStop = False
        '
        'LblError2
        '
        Me.LblError2.AutoSize = True
        Me.LblError2.Location = New System.Drawing.Point(20, 114)
        Me.LblError2.Name = "LblError2"
        Me.LblError2.Size = New System.Drawing.Size(16, 13)
        Me.LblError2.TabIndex = 2
        Me.LblError2.Text = "2:"
        '
        'LblError1
        '
        Me.LblError1.AutoSize = True
        Me.LblError1.Location = New System.Drawing.Point(20, 90)
        Me.LblError1.Name = "LblError1"
        Me.LblError1.Size = New System.Drawing.Size(39, 13)
        Me.LblError1.TabIndex = 1
        Me.LblError1.Text = "Letzte:"
        '
        'LblErrorMessage
        '
        Me.LblErrorMessage.AutoSize = True
        Me.LblErrorMessage.Location = New System.Drawing.Point(79, 44)
        Me.LblErrorMessage.Name = "LblErrorMessage"
        Me.LblErrorMessage.Size = New System.Drawing.Size(66, 13)
        Me.LblErrorMessage.TabIndex = 0
        Me.LblErrorMessage.Text = "Störmeldung"
        '
        'TbPgPowerModul
        '
        Me.TbPgPowerModul.Controls.Add(Me.GrpBxPowerModul)
        Me.TbPgPowerModul.Controls.Add(Me.BtnReadPowerStat)
        Me.TbPgPowerModul.Location = New System.Drawing.Point(4, 22)
        Me.TbPgPowerModul.Name = "TbPgPowerModul"
        Me.TbPgPowerModul.Size = New System.Drawing.Size(844, 617)
        Me.TbPgPowerModul.TabIndex = 3
        Me.TbPgPowerModul.Text = "Powermodul"
        Me.TbPgPowerModul.UseVisualStyleBackColor = True
        '
        'GrpBxPowerModul
        '
        Me.GrpBxPowerModul.Location = New System.Drawing.Point(3, 3)
        Me.GrpBxPowerModul.Name = "GrpBxPowerModul"
        Me.GrpBxPowerModul.Size = New System.Drawing.Size(836, 579)
        Me.GrpBxPowerModul.TabIndex = 6
        Me.GrpBxPowerModul.TabStop = False
        '
        'BtnReadPowerStat
        '
        Me.BtnReadPowerStat.Location = New System.Drawing.Point(8, 588)
        Me.BtnReadPowerStat.Name = "BtnReadPowerStat"
        Me.BtnReadPowerStat.Size = New System.Drawing.Size(120, 23)
        Me.BtnReadPowerStat.TabIndex = 5
        Me.BtnReadPowerStat.Text = "Auslesen"
        Me.BtnReadPowerStat.UseVisualStyleBackColor = True
        '
        'Debug
        '
        Me.Debug.Controls.Add(Me.Label2)
        Me.Debug.Controls.Add(Me.Label1)
        Me.Debug.Controls.Add(Me.Label5)
        Me.Debug.Controls.Add(Me.Label4)
        Me.Debug.Controls.Add(Me.Label3)
        Me.Debug.Location = New System.Drawing.Point(4, 22)
        Me.Debug.Name = "Debug"
        Me.Debug.Size = New System.Drawing.Size(852, 679)
        Me.Debug.TabIndex = 6
        Me.Debug.Text = "Debug"
        Me.Debug.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Breite"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Formular"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(78, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(78, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Höhe"
        '
        'TimerK5
        '
        Me.TimerK5.Interval = 200
        '
        'TimerServices
        '
        Me.TimerServices.Interval = 2000
        '
        'PanelOnline
        '
        Me.PanelOnline.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOnline.Location = New System.Drawing.Point(0, 0)
        Me.PanelOnline.Name = "PanelOnline"
        Me.PanelOnline.Size = New System.Drawing.Size(860, 5)
        Me.PanelOnline.TabIndex = 3
        '
        'frmDeviceFCU500
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 712)
        Me.Controls.Add(Me.PanelOnline)
        Me.Controls.Add(Me.TC)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDeviceFCU500"
        Me.Text = "FCU 500"
        Me.TC.ResumeLayout(False)
        Me.ProcessValues.ResumeLayout(False)
        Me.ProcessValues.PerformLayout()
        Me.GrpBxHB.ResumeLayout(False)
        Me.GrpBxHB.PerformLayout()
        Me.GrpBxHBModeSoll.ResumeLayout(False)
        Me.GrpBxHBModeSoll.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbPgParameters.ResumeLayout(False)
        Me.GrpBxParasFile.ResumeLayout(False)
        Me.GrpBxParaTool.ResumeLayout(False)
        Me.GrpBxParasDev.ResumeLayout(False)
        Me.TCParameter.ResumeLayout(False)
        Me.TbPgLimits.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TbPgTemps.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TbPgAir.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TbPgTC.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TbPgCommon.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TbPgExtras.ResumeLayout(False)
        Me.GrpBxBCS3.ResumeLayout(False)
        Me.GrpBxDevicename.ResumeLayout(False)
        Me.GrpBxDevicename.PerformLayout()
        Me.GrpBxHWParas.ResumeLayout(False)
        Me.GrpBxHWParas.PerformLayout()
        Me.GrpBxPassword.ResumeLayout(False)
        Me.GrpBxPassword.PerformLayout()
        Me.TbPgBusmodul.ResumeLayout(False)
        Me.TbPgBusmodul.PerformLayout()
        Me.TbPgStat.ResumeLayout(False)
        Me.TCStat.ResumeLayout(False)
        Me.TbPgUserStat_.ResumeLayout(False)
        Me.GrpBxUserCounter1.ResumeLayout(False)
        Me.GrpBxUserErrors1.ResumeLayout(False)
        Me.PanelUserErrors1.ResumeLayout(False)
        Me.TbPgStat_ges.ResumeLayout(False)
        Me.GrpBxErrors1.ResumeLayout(False)
        Me.TbPgStat_Hist.ResumeLayout(False)
        Me.GrpBxHistorie.ResumeLayout(False)
        Me.GrpBxHistorie.PerformLayout()
        Me.GrpBxDiagHist.ResumeLayout(False)
        Me.GrpBxDiagHist.PerformLayout()
        Me.TbPgPowerModul.ResumeLayout(False)
        Me.Debug.ResumeLayout(False)
        Me.Debug.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
