Partial Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Statistics = New System.Windows.Forms.TabPage()
        Me.TCStat = New System.Windows.Forms.TabControl()
        Me.TbPgUserStat_ = New System.Windows.Forms.TabPage()
        Me.lblResetDate = New System.Windows.Forms.Label()
        Me.GrpBxUserTimeCnt = New FDU500.myGroupbox()
        Me.pnlUserTimeCnt = New System.Windows.Forms.Panel()
        Me.CbBxUserTimeCnt = New System.Windows.Forms.ComboBox()
        Me.GrpBxUserMaxValue = New FDU500.myGroupbox()
        Me.pnlUserMaxValue = New System.Windows.Forms.Panel()
        Me.CbBxUserMaxValue = New System.Windows.Forms.ComboBox()
        Me.GrpBxUserCounter1 = New FDU500.myGroupbox()
        Me.pnlUserCounter = New System.Windows.Forms.Panel()
        Me.CbBxCounterTexts = New System.Windows.Forms.ComboBox()
        Me.txtBxResetDate = New System.Windows.Forms.TextBox()
        Me.GrpBxUserErrors1 = New FDU500.myGroupbox()
        Me.PanelUserErrors1 = New System.Windows.Forms.Panel()
        Me.CbBxFcodesTexts = New System.Windows.Forms.ComboBox()
        Me.ProgressBarUserStat = New System.Windows.Forms.ProgressBar()
        Me.BtnResetUserStat = New System.Windows.Forms.Button()
        Me.BtnReadUserStat = New System.Windows.Forms.Button()
        Me.GrpBxUserOutputCounter = New FDU500.myGroupbox()
        Me.pnlUserOutputCounter = New System.Windows.Forms.Panel()
        Me.CbBxUserOutputCounter = New System.Windows.Forms.ComboBox()
        Me.TbPgStat_ges = New System.Windows.Forms.TabPage()
        Me.GrpBxTimeCnt = New FDU500.myGroupbox()
        Me.pnlTimeCnt = New System.Windows.Forms.Panel()
        Me.btnResetStat = New System.Windows.Forms.Button()
        Me.ProgressBarStat = New System.Windows.Forms.ProgressBar()
        Me.BtnSaveStat = New System.Windows.Forms.Button()
        Me.BtnReadStat = New System.Windows.Forms.Button()
        Me.GrpBxMaxValue = New FDU500.myGroupbox()
        Me.pnlMaxValue = New System.Windows.Forms.Panel()
        Me.GrpBxErrors1 = New FDU500.myGroupbox()
        Me.PanelErrors1 = New System.Windows.Forms.Panel()
        Me.GrpBxCounter1 = New FDU500.myGroupbox()
        Me.pnlCounter = New System.Windows.Forms.Panel()
        Me.GrpBxOutputCounter = New FDU500.myGroupbox()
        Me.pnlOutputCounter = New System.Windows.Forms.Panel()
        Me.TbPgStat_Hist = New System.Windows.Forms.TabPage()
        Me.GrpBxHistorie = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.LstBxErrorInputs2 = New System.Windows.Forms.ListBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.LstBxErrorInputs1 = New System.Windows.Forms.ListBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.BtnResetHistorie = New System.Windows.Forms.Button()
        Me.BtnReadHistorie = New System.Windows.Forms.Button()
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
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtBxMainVolt = New System.Windows.Forms.TextBox()
        Me.txtBxTemperatur = New System.Windows.Forms.TextBox()
        Me.CbBxInputCaptions = New System.Windows.Forms.ComboBox()
        Me.CbBxErrorInputs2 = New System.Windows.Forms.ComboBox()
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
        Me.Parameters = New System.Windows.Forms.TabPage()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.ProgBarCheckSum = New System.Windows.Forms.ProgressBar()
        Me.TC_Parameter = New System.Windows.Forms.TabControl()
        Me.TbPgPara_Application = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New FDU500.myGroupbox()
        Me.CbBxA018 = New System.Windows.Forms.ComboBox()
        Me.LblA018 = New System.Windows.Forms.Label()
        Me.lblA018b = New System.Windows.Forms.Label()
        Me.LblA001 = New System.Windows.Forms.Label()
        Me.txtBxA001 = New System.Windows.Forms.TextBox()
        Me.lblA001b = New System.Windows.Forms.Label()
        Me.TbPgPara_interface = New System.Windows.Forms.TabPage()
        Me.GrpBxParaIODiv = New FDU500.myGroupbox()
        Me.cbbxI058 = New System.Windows.Forms.ComboBox()
        Me.lblI090b = New System.Windows.Forms.Label()
        Me.LblI058 = New System.Windows.Forms.Label()
        Me.lblI004 = New System.Windows.Forms.Label()
        Me.lblI004b = New System.Windows.Forms.Label()
        Me.CbBxParaIOI004 = New System.Windows.Forms.ComboBox()
        Me.TbPgPara_Comm = New System.Windows.Forms.TabPage()
        Me.grpBxCommunication = New FDU500.myGroupbox()
        Me.cbbxA080 = New System.Windows.Forms.ComboBox()
        Me.lblA080b = New System.Windows.Forms.Label()
        Me.lblA075b = New System.Windows.Forms.Label()
        Me.cbbxA075 = New System.Windows.Forms.ComboBox()
        Me.LblA080 = New System.Windows.Forms.Label()
        Me.lblA075 = New System.Windows.Forms.Label()
        Me.btnWritePassphrase = New System.Windows.Forms.Button()
        Me.lblWritePassphrase = New System.Windows.Forms.Label()
        Me.txtBxPassphrase = New System.Windows.Forms.TextBox()
        Me.txtBxParaComGA = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtBxParaComNM = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtBxParaComIP = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TBNetzwerkname = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TxtBxCodierschalter = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtBxNetworkname = New System.Windows.Forms.TextBox()
        Me.TbPgPara_Feature = New System.Windows.Forms.TabPage()
        Me.GrpBxFeature = New System.Windows.Forms.GroupBox()
        Me.cbBxF007 = New System.Windows.Forms.ComboBox()
        Me.lblF007b = New System.Windows.Forms.Label()
        Me.lblF07 = New System.Windows.Forms.Label()
        Me.TbPgExtras2 = New System.Windows.Forms.TabPage()
        Me.GrpBxUpdateFirmware = New FDU500.myGroupbox()
        Me.PrgBarFw = New System.Windows.Forms.ProgressBar()
        Me.BtnSelectFileB = New System.Windows.Forms.Button()
        Me.TxtbxFileNameB = New System.Windows.Forms.TextBox()
        Me.btnFactoryUpgrade = New System.Windows.Forms.Button()
        Me.btnFactoryReset = New System.Windows.Forms.Button()
        Me.BtnSelectFileA = New System.Windows.Forms.Button()
        Me.TxtBxFileNameA = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.grpBxDongle = New FDU500.myGroupbox()
        Me.lblDongleNo = New System.Windows.Forms.Label()
        Me.txtBxDongle = New System.Windows.Forms.TextBox()
        Me.GrpBxHWParas = New FDU500.myGroupbox()
        Me.TxtBxHWParaVisu = New System.Windows.Forms.TextBox()
        Me.CbBxHWPara8 = New System.Windows.Forms.ComboBox()
        Me.LblFw = New System.Windows.Forms.Label()
        Me.CbBxFW = New System.Windows.Forms.ComboBox()
        Me.BtnHWConfig = New System.Windows.Forms.Button()
        Me.LblHWPara8 = New System.Windows.Forms.Label()
        Me.LblHWParasStr = New System.Windows.Forms.Label()
        Me.BtnReadHWParas = New System.Windows.Forms.Button()
        Me.LblHWPara3 = New System.Windows.Forms.Label()
        Me.CbBxHWPara3 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara1 = New System.Windows.Forms.Label()
        Me.TxtBxHWPara1 = New System.Windows.Forms.TextBox()
        Me.GrpBxPassword = New FDU500.myGroupbox()
        Me.btnchgPinCancel = New System.Windows.Forms.Button()
        Me.LblNewPIN2 = New System.Windows.Forms.Label()
        Me.GrpBxDevicename = New System.Windows.Forms.GroupBox()
        Me.LblKundenName = New System.Windows.Forms.Label()
        Me.TxtBxKundenName = New System.Windows.Forms.TextBox()
        Me.BtnWriteKdName = New System.Windows.Forms.Button()
        Me.BtnReadKdName = New System.Windows.Forms.Button()
        Me.LblNewPIN = New System.Windows.Forms.Label()
        Me.LblPIN = New System.Windows.Forms.Label()
        Me.TxtBxNewPIN2 = New System.Windows.Forms.TextBox()
        Me.TxtBxNewPIN = New System.Windows.Forms.TextBox()
        Me.TxtBxPIN = New System.Windows.Forms.TextBox()
        Me.BtnChangePIN = New System.Windows.Forms.Button()
        Me.ProgBarParas = New System.Windows.Forms.ProgressBar()
        Me.GrpBxParasFile = New FDU500.myGroupbox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnLoad = New System.Windows.Forms.Button()
        Me.GrpBxParaTool = New FDU500.myGroupbox()
        Me.BtnValidateParas = New System.Windows.Forms.Button()
        Me.BtnSetDefaultParas = New System.Windows.Forms.Button()
        Me.GrpBxParasDev = New FDU500.myGroupbox()
        Me.BtnParasRead = New System.Windows.Forms.Button()
        Me.BtnParasWrite = New System.Windows.Forms.Button()
        Me.TbPgDev = New System.Windows.Forms.TabPage()
        Me.GrpBxDevConfiguration = New FDU500.myGroupbox()
        Me.TxtBxD010 = New System.Windows.Forms.TextBox()
        Me.TxtBxD009 = New System.Windows.Forms.TextBox()
        Me.TxtBxD008 = New System.Windows.Forms.TextBox()
        Me.TxtBxD007 = New System.Windows.Forms.TextBox()
        Me.TxtBxD006 = New System.Windows.Forms.TextBox()
        Me.TxtBxD005 = New System.Windows.Forms.TextBox()
        Me.TxtBxD004 = New System.Windows.Forms.TextBox()
        Me.TxtBxD003 = New System.Windows.Forms.TextBox()
        Me.TxtBxD002 = New System.Windows.Forms.TextBox()
        Me.TxtBxD001 = New System.Windows.Forms.TextBox()
        Me.lblD010b = New System.Windows.Forms.Label()
        Me.lblD010 = New System.Windows.Forms.Label()
        Me.lblD009b = New System.Windows.Forms.Label()
        Me.lblD009 = New System.Windows.Forms.Label()
        Me.lblD007b = New System.Windows.Forms.Label()
        Me.lblD007 = New System.Windows.Forms.Label()
        Me.lblD006b = New System.Windows.Forms.Label()
        Me.lblD008b = New System.Windows.Forms.Label()
        Me.lblD006 = New System.Windows.Forms.Label()
        Me.lblD008 = New System.Windows.Forms.Label()
        Me.lblD005b = New System.Windows.Forms.Label()
        Me.lblD005 = New System.Windows.Forms.Label()
        Me.lblD004b = New System.Windows.Forms.Label()
        Me.lblD004 = New System.Windows.Forms.Label()
        Me.lblD002b = New System.Windows.Forms.Label()
        Me.lblD002 = New System.Windows.Forms.Label()
        Me.lblD001b = New System.Windows.Forms.Label()
        Me.lblD003b = New System.Windows.Forms.Label()
        Me.lblD001 = New System.Windows.Forms.Label()
        Me.lblD003 = New System.Windows.Forms.Label()
        Me.btnK3 = New System.Windows.Forms.Button()
        Me.btnTB = New System.Windows.Forms.Button()
        Me.btnrWriteDevParas = New System.Windows.Forms.Button()
        Me.btnReadDevParas = New System.Windows.Forms.Button()
        Me.TC = New System.Windows.Forms.TabControl()
        Me.ProcessValues = New System.Windows.Forms.TabPage()
        Me.grpBxPrStatus3 = New System.Windows.Forms.GroupBox()
        Me.TxtBxFCode = New System.Windows.Forms.TextBox()
        Me.TxtBxWCode = New System.Windows.Forms.TextBox()
        Me.TxtBxGeraeteStatus = New System.Windows.Forms.TextBox()
        Me.lblWarncode = New System.Windows.Forms.Label()
        Me.TxtBxBetriebsStatus = New System.Windows.Forms.TextBox()
        Me.lblFehlercode = New System.Windows.Forms.Label()
        Me.LblBetriebsStatus = New System.Windows.Forms.Label()
        Me.LblGeraeteStatus = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PicBxBetrieb1 = New System.Windows.Forms.PictureBox()
        Me.PicBxFlame1 = New System.Windows.Forms.PictureBox()
        Me.grpBxPrStatus2 = New FDU500.myGroupbox()
        Me.lblPr05VOutput = New System.Windows.Forms.Label()
        Me.TxtBxOutputVol = New System.Windows.Forms.TextBox()
        Me.lblPrFlame1 = New System.Windows.Forms.Label()
        Me.txtBxPrTemp = New System.Windows.Forms.TextBox()
        Me.lblPrTemp = New System.Windows.Forms.Label()
        Me.txtBxPrMainVoltage = New System.Windows.Forms.TextBox()
        Me.lblPrMainVoltage = New System.Windows.Forms.Label()
        Me.TxtBxFlamme1 = New System.Windows.Forms.TextBox()
        Me.grpBxPrStatus = New FDU500.myGroupbox()
        Me.RTBxAnzeige = New System.Windows.Forms.RichTextBox()
        Me.cbBxBetriebsStatus = New System.Windows.Forms.ComboBox()
        Me.CbbxGeraeteStatus = New System.Windows.Forms.ComboBox()
        Me.CbBxFCode = New System.Windows.Forms.ComboBox()
        Me.btnIO_Full = New System.Windows.Forms.Button()
        Me.PicBxFlame2 = New System.Windows.Forms.PictureBox()
        Me.PicBxBetrieb2 = New System.Windows.Forms.PictureBox()
        Me.grpBxPrHT = New System.Windows.Forms.GroupBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrHTin = New System.Windows.Forms.PictureBox()
        Me.grpBxPrError = New System.Windows.Forms.GroupBox()
        Me.pctBxPrResetout = New System.Windows.Forms.PictureBox()
        Me.PictureBox49 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrFaultin = New System.Windows.Forms.PictureBox()
        Me.grpBxPrAirR2 = New System.Windows.Forms.GroupBox()
        Me.pctBxPrAirR2out = New System.Windows.Forms.PictureBox()
        Me.PictureBox46 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrAirR2in = New System.Windows.Forms.PictureBox()
        Me.grpBxPrAirR1 = New System.Windows.Forms.GroupBox()
        Me.pctBxPrAirR1out = New System.Windows.Forms.PictureBox()
        Me.PictureBox40 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrAirR1in = New System.Windows.Forms.PictureBox()
        Me.grpBxPrStart2 = New System.Windows.Forms.GroupBox()
        Me.pctBxPrStart2out = New System.Windows.Forms.PictureBox()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrStart2in = New System.Windows.Forms.PictureBox()
        Me.grpBxPrCoolAir = New System.Windows.Forms.GroupBox()
        Me.pctBxPrCoolAirout = New System.Windows.Forms.PictureBox()
        Me.PictureBox43 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrCoolAirin = New System.Windows.Forms.PictureBox()
        Me.grpBxPrStart1 = New System.Windows.Forms.GroupBox()
        Me.pctBxPrStart1out = New System.Windows.Forms.PictureBox()
        Me.PictureBox37 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrStart1in = New System.Windows.Forms.PictureBox()
        Me.grpBxPrXGas = New System.Windows.Forms.GroupBox()
        Me.pctBxPrXGasout = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrXGasin = New System.Windows.Forms.PictureBox()
        Me.grpBxPrVent = New System.Windows.Forms.GroupBox()
        Me.pctBxPrAirout = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrAirin = New System.Windows.Forms.PictureBox()
        Me.grpBxPrMenox = New System.Windows.Forms.GroupBox()
        Me.pctBxPrMenoxout = New System.Windows.Forms.PictureBox()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrMenoxin = New System.Windows.Forms.PictureBox()
        Me.grpBxPrPurge = New System.Windows.Forms.GroupBox()
        Me.pctBxPrPurgeout = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrPurgein = New System.Windows.Forms.PictureBox()
        Me.grpBxPrLDS = New System.Windows.Forms.GroupBox()
        Me.pctBxPrLDSout = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrLDSin = New System.Windows.Forms.PictureBox()
        Me.grpBxPrTC = New System.Windows.Forms.GroupBox()
        Me.pctBxPrTCout = New System.Windows.Forms.PictureBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrTCin = New System.Windows.Forms.PictureBox()
        Me.grpBxPrSK = New System.Windows.Forms.GroupBox()
        Me.pctBxPrSKout = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.pctBxPrSKin = New System.Windows.Forms.PictureBox()
        Me.TimerProzesswerte = New System.Windows.Forms.Timer(Me.components)
        Me.TimerK5 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerServices = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipFCU = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelOnline = New System.Windows.Forms.Panel()
        Me.lblUserStatRes = New System.Windows.Forms.Label()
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
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txtBxResUserStat = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Klemmen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SafetyLink = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFSBus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Funktion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFSBusOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SafetyLinkOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KlemmenOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog5 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog6 = New System.Windows.Forms.OpenFileDialog()
        Me.TimerBlink = New System.Windows.Forms.Timer(Me.components)
        Me.TimerK3 = New System.Windows.Forms.Timer(Me.components)
        Me.Statistics.SuspendLayout()
        Me.TCStat.SuspendLayout()
        Me.TbPgUserStat_.SuspendLayout()
        Me.GrpBxUserTimeCnt.SuspendLayout()
        Me.pnlUserTimeCnt.SuspendLayout()
        Me.GrpBxUserMaxValue.SuspendLayout()
        Me.pnlUserMaxValue.SuspendLayout()
        Me.GrpBxUserCounter1.SuspendLayout()
        Me.pnlUserCounter.SuspendLayout()
        Me.GrpBxUserErrors1.SuspendLayout()
        Me.PanelUserErrors1.SuspendLayout()
        Me.GrpBxUserOutputCounter.SuspendLayout()
        Me.pnlUserOutputCounter.SuspendLayout()
        Me.TbPgStat_ges.SuspendLayout()
        Me.GrpBxTimeCnt.SuspendLayout()
        Me.GrpBxMaxValue.SuspendLayout()
        Me.GrpBxErrors1.SuspendLayout()
        Me.GrpBxCounter1.SuspendLayout()
        Me.GrpBxOutputCounter.SuspendLayout()
        Me.TbPgStat_Hist.SuspendLayout()
        Me.GrpBxHistorie.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GrpBxDiagHist.SuspendLayout()
        Me.Parameters.SuspendLayout()
        Me.TC_Parameter.SuspendLayout()
        Me.TbPgPara_Application.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TbPgPara_interface.SuspendLayout()
        Me.GrpBxParaIODiv.SuspendLayout()
        Me.TbPgPara_Comm.SuspendLayout()
        Me.grpBxCommunication.SuspendLayout()
        Me.TbPgPara_Feature.SuspendLayout()
        Me.GrpBxFeature.SuspendLayout()
        Me.TbPgExtras2.SuspendLayout()
        Me.GrpBxUpdateFirmware.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpBxDongle.SuspendLayout()
        Me.GrpBxHWParas.SuspendLayout()
        Me.GrpBxPassword.SuspendLayout()
        Me.GrpBxDevicename.SuspendLayout()
        Me.GrpBxParasFile.SuspendLayout()
        Me.GrpBxParaTool.SuspendLayout()
        Me.GrpBxParasDev.SuspendLayout()
        Me.TbPgDev.SuspendLayout()
        Me.GrpBxDevConfiguration.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.ProcessValues.SuspendLayout()
        Me.grpBxPrStatus3.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBxBetrieb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBxFlame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBxPrStatus2.SuspendLayout()
        Me.grpBxPrStatus.SuspendLayout()
        CType(Me.PicBxFlame2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBxBetrieb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrHTin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrResetout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrFaultin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrAirR2out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrAirR2in, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrAirR1out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrAirR1in, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrStart2out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrStart2in, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrCoolAirout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrCoolAirin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrStart1out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrStart1in, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrXGasout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrXGasin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrAirout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrAirin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrMenoxout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrMenoxin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrPurgeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrPurgein, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrLDSout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrLDSin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrTCout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrTCin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrSKout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctBxPrSKin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Statistics
        '
        Me.Statistics.Controls.Add(Me.TCStat)
        Me.Statistics.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.Statistics.Name = "Statistics"
        Me.Statistics.Size = New System.Drawing.Size(701, 403)
        Me.Statistics.TabIndex = 3
        Me.Statistics.Text = "Statistik"
        Me.Statistics.UseVisualStyleBackColor = True
        '
        'TCStat
        '
        Me.TCStat.Controls.Add(Me.TbPgUserStat_)
        Me.TCStat.Controls.Add(Me.TbPgStat_ges)
        Me.TCStat.Controls.Add(Me.TbPgStat_Hist)
        Me.TCStat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TCStat.Location = New System.Drawing.Point(0, 0)
        Me.TCStat.Name = "TCStat"
        Me.TCStat.SelectedIndex = 0
        Me.TCStat.Size = New System.Drawing.Size(701, 403)
        Me.TCStat.TabIndex = 1
        '
        'TbPgUserStat_
        '
        Me.TbPgUserStat_.BackColor = System.Drawing.Color.White
        Me.TbPgUserStat_.Controls.Add(Me.lblResetDate)
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserTimeCnt)
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserMaxValue)
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserCounter1)
        Me.TbPgUserStat_.Controls.Add(Me.txtBxResetDate)
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserErrors1)
        Me.TbPgUserStat_.Controls.Add(Me.ProgressBarUserStat)
        Me.TbPgUserStat_.Controls.Add(Me.BtnResetUserStat)
        Me.TbPgUserStat_.Controls.Add(Me.BtnReadUserStat)
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserOutputCounter)
        Me.TbPgUserStat_.ForeColor = System.Drawing.SystemColors.Control
        Me.TbPgUserStat_.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.TbPgUserStat_.Name = "TbPgUserStat_"
        Me.TbPgUserStat_.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgUserStat_.Size = New System.Drawing.Size(693, 377)
        Me.TbPgUserStat_.TabIndex = 0
        Me.TbPgUserStat_.Text = "Betreiber"
        '
        'lblResetDate
        '
        Me.lblResetDate.AutoSize = True
        Me.lblResetDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResetDate.Location = New System.Drawing.Point(617, 517)
        Me.lblResetDate.Name = "lblResetDate"
        Me.lblResetDate.Size = New System.Drawing.Size(174, 13)
        Me.lblResetDate.TabIndex = RWNfsParas
        Me.lblResetDate.Text = "Rücksetzdatum der Kundenstatistik"
        Me.lblResetDate.Visible = False
        '
        'GrpBxUserTimeCnt
        '
        Me.GrpBxUserTimeCnt.BackColor = System.Drawing.Color.White
        Me.GrpBxUserTimeCnt.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserTimeCnt.Controls.Add(Me.pnlUserTimeCnt)
        Me.GrpBxUserTimeCnt.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserTimeCnt.Location = New System.Drawing.Point(289, 275)
        Me.GrpBxUserTimeCnt.Name = "GrpBxUserTimeCnt"
        Me.GrpBxUserTimeCnt.Size = New System.Drawing.Size(287, 116)
        Me.GrpBxUserTimeCnt.TabIndex = 25
        Me.GrpBxUserTimeCnt.TabStop = False
        Me.GrpBxUserTimeCnt.Text = "Zeiten"
        '
        'pnlUserTimeCnt
        '
        Me.pnlUserTimeCnt.Controls.Add(Me.CbBxUserTimeCnt)
        Me.pnlUserTimeCnt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUserTimeCnt.Location = New System.Drawing.Point(3, 16)
        Me.pnlUserTimeCnt.Name = "pnlUserTimeCnt"
        Me.pnlUserTimeCnt.Size = New System.Drawing.Size(281, 97)
        Me.pnlUserTimeCnt.TabIndex = 0
        '
        'CbBxUserTimeCnt
        '
        Me.CbBxUserTimeCnt.FormattingEnabled = True
        Me.CbBxUserTimeCnt.Items.AddRange(New Object() {"3770;[h] Betriebsstunden Brenner 1", "3771;", "3772;[h] Betriebsstunden Brenner 2", "3773;", "3780;[h] Betriebsstunden Hochtemperatur", "3781;", "4632;[h] Betriebsstunden LowNox", "4633;", "3758;[h] Betriebsstunden Spannungsversorgung", "3759;", "3762;[h] Betriebsstunden Geräte ein", "3763;", "4660;[h] Betriebsstunden Betrieb", "4661;", "4636;[h] Maximaler Zyklus Brenner 1", "4637;", "4640;[h] Maximaler Zyklus Brenner 2 ", "4641;", "4644;[h] Maximaler Zyklus LowNox ", "4645;", "4648;[h] Maximaler Zyklus Hochtemperatur ", "4649;", "4652;[h] Maximaler Zyklus Spannungsversorgung ", "4653;", "4656;[h] Maximaler Zyklus bei Übertemperatur ", "4657;", "3470;[h] Betriebsstunden Brenner 1", "3471;", "3472;[h] Betriebsstunden Brenner 2", "3473;", "3480;[h] Betriebsstunden Hochtemperatur", "3481;", "4630;[h] Betriebsstunden LowNox", "4631;", "3458;[h] Betriebsstunden Spannungsversorgung", "3459;", "3462;[h] Betriebsstunden Geräte ein", "3463;", "4658;[h] Betriebsstunden Betrieb", "4659;", "4634;[h] Maximaler Zyklus Brenner 1", "4635;", "4638;[h] Maximaler Zyklus Brenner 2", "4639;", "4642;[h] Maximaler Zyklus LowNox", "4643;", "4646;[h] Maximaler Zyklus Hochtemperatur", "4647;", "4650;[h] Maximaler Zyklus Spannungsversorgung", "4651;", "4654;[h] Maximaler Zyklus bei Übertemperatur", "4655;"})
        Me.CbBxUserTimeCnt.Location = New System.Drawing.Point(13, 33)
        Me.CbBxUserTimeCnt.Name = "CbBxUserTimeCnt"
        Me.CbBxUserTimeCnt.Size = New System.Drawing.Size(213, 21)
        Me.CbBxUserTimeCnt.TabIndex = 2
        Me.CbBxUserTimeCnt.UseWaitCursor = True
        Me.CbBxUserTimeCnt.Visible = False
        '
        'GrpBxUserMaxValue
        '
        Me.GrpBxUserMaxValue.BackColor = System.Drawing.Color.White
        Me.GrpBxUserMaxValue.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserMaxValue.Controls.Add(Me.pnlUserMaxValue)
        Me.GrpBxUserMaxValue.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserMaxValue.Location = New System.Drawing.Point(8, 151)
        Me.GrpBxUserMaxValue.Name = "GrpBxUserMaxValue"
        Me.GrpBxUserMaxValue.Size = New System.Drawing.Size(276, 161)
        Me.GrpBxUserMaxValue.TabIndex = 24
        Me.GrpBxUserMaxValue.TabStop = False
        Me.GrpBxUserMaxValue.Text = "Extremwerte"
        '
        'pnlUserMaxValue
        '
        Me.pnlUserMaxValue.Controls.Add(Me.CbBxUserMaxValue)
        Me.pnlUserMaxValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUserMaxValue.Location = New System.Drawing.Point(3, 16)
        Me.pnlUserMaxValue.Name = "pnlUserMaxValue"
        Me.pnlUserMaxValue.Size = New System.Drawing.Size(270, 142)
        Me.pnlUserMaxValue.TabIndex = 0
        '
        'CbBxUserMaxValue
        '
        Me.CbBxUserMaxValue.FormattingEnabled = True
        Me.CbBxUserMaxValue.Items.AddRange(New Object() {"4390;] Maximale Temperatur", "4391;] Minimale Temperatur", "4392;] Maximale Spannung", "4608;] Minimale Spannung", "4393;] Maximale Temperatur", "4394;] Minimale Temperatur", "4395;] Maximale Spannung", "4609;] Minimale Spannung"})
        Me.CbBxUserMaxValue.Location = New System.Drawing.Point(37, 24)
        Me.CbBxUserMaxValue.Name = "CbBxUserMaxValue"
        Me.CbBxUserMaxValue.Size = New System.Drawing.Size(121, 21)
        Me.CbBxUserMaxValue.TabIndex = 0
        Me.CbBxUserMaxValue.Visible = False
        '
        'GrpBxUserCounter1
        '
        Me.GrpBxUserCounter1.BackColor = System.Drawing.Color.White
        Me.GrpBxUserCounter1.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserCounter1.Controls.Add(Me.pnlUserCounter)
        Me.GrpBxUserCounter1.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserCounter1.Location = New System.Drawing.Point(5, 5)
        Me.GrpBxUserCounter1.Name = "GrpBxUserCounter1"
        Me.GrpBxUserCounter1.Size = New System.Drawing.Size(248, 89)
        Me.GrpBxUserCounter1.TabIndex = 21
        Me.GrpBxUserCounter1.TabStop = False
        Me.GrpBxUserCounter1.Text = "Zähler"
        '
        'pnlUserCounter
        '
        Me.pnlUserCounter.Controls.Add(Me.CbBxCounterTexts)
        Me.pnlUserCounter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUserCounter.Location = New System.Drawing.Point(3, 16)
        Me.pnlUserCounter.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.pnlUserCounter.Name = "pnlUserCounter"
        Me.pnlUserCounter.Size = New System.Drawing.Size(242, 70)
        Me.pnlUserCounter.TabIndex = 0
        '
        'CbBxCounterTexts
        '
        Me.CbBxCounterTexts.Items.AddRange(New Object() {"3844;[n] UAE Relais", "3845", "4664;[n] Power Relais Low", "4665", "4259;[n] Zündung", "4260", "3764;[n] Flamme Brenner 1", "3765", "3766;[n] Flamme Brenner 2", "3767", "3782;[n] Hochtemperatur", "3783", "4352;[n] LowNox", "4353", "4614;[n] Startversuche Brenner 1", "4615", "4616;[n] Startversuche Brenner 2", "4617", "3776;[n] Neustart Brenner 1", "3777", "3778;[n] Neustart Brenner 2", "3779", "4624;[n] Sensor 1", "4625", "4626;[n] Sensor 2", "4627", "4628;[n] Sensor 3", "4629", "3756;Netz Ein", "3757", "3760;[n] Gerät ein", "3761", "3790;[n] Betriebszustand", "3791", "3842;[n] UAE Relais             ", "3843                            ", "4662;[n] Power Relais Low       ", "4663                            ", "4257;[n] Zündung                ", "4258                            ", "3464;[n] Flamme Brenner 1       ", "3465                            ", "3466;[n] Flamme Brenner 2       ", "3467                            ", "3482;[n] Hochtemperatur         ", "3483                            ", "4350;[n] LowNox                 ", "4351                            ", "4610;[n] Startversuche Brenner 1", "4611                            ", "4612;[n] Startversuche Brenner 2", "4613                            ", "3476;[n] Neustart Brenner 1     ", "3477                            ", "3478;[n] Neustart Brenner 2     ", "3479                            ", "4618;[n] Sensor 1               ", "4619                            ", "4620;[n] Sensor 2               ", "4621                            ", "4622;[n] Sensor 3               ", "4623                            ", "3456;[n] Netzspannung           ", "3457                            ", "3460;[n] Gerät ein              ", "3461                            ", "3498;[n] Betriebszustand        ", "3499    ", "3758;[n] Power On Low", "3759;[n] Power On High", "3458;[n] Power On Low", "3459;[n] Power On High", "3770;[h] Betriebsstunden Brenner 1", "3771;", "3470;[h] Betriebsstunden Brenner 1", "3471;"})
        Me.CbBxCounterTexts.Location = New System.Drawing.Point(3, 9)
        Me.CbBxCounterTexts.Name = "CbBxCounterTexts"
        Me.CbBxCounterTexts.Size = New System.Drawing.Size(213, 21)
        Me.CbBxCounterTexts.TabIndex = 1
        Me.CbBxCounterTexts.UseWaitCursor = True
        Me.CbBxCounterTexts.Visible = False
        '
        'txtBxResetDate
        '
        Me.txtBxResetDate.Enabled = False
        Me.txtBxResetDate.Location = New System.Drawing.Point(505, 513)
        Me.txtBxResetDate.Name = "txtBxResetDate"
        Me.txtBxResetDate.Size = New System.Drawing.Size(100, 20)
        Me.txtBxResetDate.TabIndex = 17
        Me.txtBxResetDate.Visible = False
        '
        'GrpBxUserErrors1
        '
        Me.GrpBxUserErrors1.BackColor = System.Drawing.Color.White
        Me.GrpBxUserErrors1.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserErrors1.Controls.Add(Me.PanelUserErrors1)
        Me.GrpBxUserErrors1.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserErrors1.Location = New System.Drawing.Point(292, 132)
        Me.GrpBxUserErrors1.Name = "GrpBxUserErrors1"
        Me.GrpBxUserErrors1.Size = New System.Drawing.Size(337, 137)
        Me.GrpBxUserErrors1.TabIndex = 20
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
        Me.PanelUserErrors1.Size = New System.Drawing.Size(331, 118)
        Me.PanelUserErrors1.TabIndex = 0
        '
        'CbBxFcodesTexts
        '
        Me.CbBxFcodesTexts.FormattingEnabled = True
        Me.CbBxFcodesTexts.Items.AddRange(New Object() {"", "1;01;Fremdlicht                                 ", "2;02;Keine Flamme Sicherheitszeit 1             ", "3;03;Flammenausfall Flammenstabilisierungszeit 1", "4;04;Keine Flamme Sicherheitszeit 1             ", "5;05;Flammenausfall Flammenstabilisierungszeit 1", "6;06;Flammenausfall Sicherheitszeit 2           ", "7;07;Flammenausfall Flammenstabilisierungszeit 2", "8;08;Flammenausfall im Betrieb                  ", "10;10;Zu häufig fernentriegelt                   ", "22;22;Verdrahtung Stellantrieb (Kl. 52-55)       ", "30;30;NFS-Parameter inkonsistent                 ", "31;31;FS-Parameter inkonsistent                  ", "32;32;Netzspannung                               ", "33;33;Fehlerhafte Parametrierung                 ", "34;34;Ansteuerung Luftventil defekt              ", "35;35;Busmodul inkompatibel", "36;36;Leistungsmodul defekt", "40;40;Leckage Eingangsventil(e)", "41;41;Leckage Ausgangsventil(e)", "44;44;Verdrahtung Druckwächter/Gasventile", "52;52;Permanente Fernentriegelung", "54;54;Wartet auf Zündstellung (LDS)", "57;57;Menox ohne HT-Signal", "80;80;Interner Fehler", "82;82;Interner Fehler", "85;85;Interner Fehler", "89;89;Interner Fehler", "90;90;Interner Fehler", "91;91;Interner Fehler", "92;92;Interner Fehler", "94;94;Interner Fehler", "95;95;Interner Fehler", "96;96;Interner Fehler", "97;97;Interner Fehler", "98;98;Interner Fehler", "99;99;Interner Fehler", "100;Ac;Min. Leistung wird nicht erreicht", "101;Ao;Max. Leistung wird nicht erreicht", "102;Ai;Zündleistung wird nicht erreicht", "104;04;Flammenausfall im Betrieb Brenner 1", "105;01;Fremdlicht Brenner 1", "106;A1;Fremdlicht Brenner 1", "111;c1;POC-Ventil offen", "118;c8;POC-Ventil geschlossen", "120;d0;Ruhestellung Luftüberwachung                                          ", "121;d1;Luftmangel", "122;d2;Luftmangel", "123;d3;Luftmangel", "124;d4;Luftmangel", "125;d5;Luftmangel", "126;d6;Luftmangel", "127;d7;Luftmangel", "128;d8;Luftmangel", "140;u0;Gasmangel", "141;u1;Gasmangel", "142;u2;Gasmangel", "143;u3;Gasmangel", "144;u4;Gasmangel", "145;u5;Gasmangel", "146;u6;Gasmangel", "147;u7;Gasmangel", "148;u8;Gasmangel", "149;u9;Gasmangel", "150;n0;Wartet auf Verbindung", "151;n1;Ungültige Adresse", "152;n2;Ungültige Konfiguration", "153;n3;Ungültiger Netzwerkname", "154;n4;Controller in STOP", "155;n5;Neustart Busmodul", "160;b0;FSoE b0", "161;b1;FSoE b1", "162;b2;FSoE b2", "163;b3;FSoE b3", "164;b4;FSoE b4", "165;b5;FSoE b5", "166;b6;FSoE b6", "167;b7;FSoE b7", "168;b8;FSoE b8", "169;b9;FSoE b9", "181;A1;Fremdlicht Brenner 1", "182;A2;Keine Flamme Sicherheitszeit 1", "183;A3;Flammenausfall Flammenstabilisierungszeit 1", "184;A4;Flammenausfall im Betrieb Brenner 1", "185;A5;Fremdlicht Brenner 2", "186;A6;Flammenausfall Sicherheitszeit 2", "187;A7;Flammenausfall Flammenstabilisierungszeit 2", "188;A8;Flammenausfall Betrieb Brenner 2", "210;51;Sicherheitskette unterbrochen", "213;UT;Untertemperatur", "216;OT;Übertemperatur", "220;5;Interne Störung", "230;bc;Parameter-Chip-Card (PCC)", "231;bE;Kommunikation mit Busmodul ", "232;dP;Luftströmung Vorspülung", "233;FF;Flamme-FLOX", "234;PB;Busfehler", "247;co;Verbindungsunterbrechung zur HMI", "248;nF;Kein Eingang im FLOX Handbetrieb", "214;uv;Undervoltage", "215;ov;Overvoltage"})
        Me.CbBxFcodesTexts.Location = New System.Drawing.Point(93, 28)
        Me.CbBxFcodesTexts.Name = "CbBxFcodesTexts"
        Me.CbBxFcodesTexts.Size = New System.Drawing.Size(216, 21)
        Me.CbBxFcodesTexts.TabIndex = 1
        Me.CbBxFcodesTexts.Visible = False
        '
        'ProgressBarUserStat
        '
        Me.ProgressBarUserStat.Location = New System.Drawing.Point(311, 481)
        Me.ProgressBarUserStat.Name = "ProgressBarUserStat"
        Me.ProgressBarUserStat.Size = New System.Drawing.Size(545, 21)
        Me.ProgressBarUserStat.TabIndex = 11
        Me.ProgressBarUserStat.Visible = False
        '
        'BtnResetUserStat
        '
        Me.BtnResetUserStat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnResetUserStat.Location = New System.Drawing.Point(163, 481)
        Me.BtnResetUserStat.Name = "BtnResetUserStat"
        Me.BtnResetUserStat.Size = New System.Drawing.Size(128, 21)
        Me.BtnResetUserStat.TabIndex = 5
        Me.BtnResetUserStat.Text = "Rücksetzen"
        Me.BtnResetUserStat.UseVisualStyleBackColor = True
        Me.BtnResetUserStat.Visible = False
        '
        'BtnReadUserStat
        '
        Me.BtnReadUserStat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnReadUserStat.Location = New System.Drawing.Point(20, 481)
        Me.BtnReadUserStat.Name = "BtnReadUserStat"
        Me.BtnReadUserStat.Size = New System.Drawing.Size(128, 21)
        Me.BtnReadUserStat.TabIndex = 4
        Me.BtnReadUserStat.Text = "Auslesen"
        Me.BtnReadUserStat.UseVisualStyleBackColor = True
        '
        'GrpBxUserOutputCounter
        '
        Me.GrpBxUserOutputCounter.BackColor = System.Drawing.Color.White
        Me.GrpBxUserOutputCounter.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserOutputCounter.Controls.Add(Me.pnlUserOutputCounter)
        Me.GrpBxUserOutputCounter.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserOutputCounter.Location = New System.Drawing.Point(403, 39)
        Me.GrpBxUserOutputCounter.Name = "GrpBxUserOutputCounter"
        Me.GrpBxUserOutputCounter.Size = New System.Drawing.Size(265, 74)
        Me.GrpBxUserOutputCounter.TabIndex = RWNfsParas
        Me.GrpBxUserOutputCounter.TabStop = False
        Me.GrpBxUserOutputCounter.Text = "Ausgangszähler"
        '
        'pnlUserOutputCounter
        '
        Me.pnlUserOutputCounter.Controls.Add(Me.CbBxUserOutputCounter)
        Me.pnlUserOutputCounter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUserOutputCounter.Location = New System.Drawing.Point(3, 16)
        Me.pnlUserOutputCounter.Name = "pnlUserOutputCounter"
        Me.pnlUserOutputCounter.Size = New System.Drawing.Size(259, 55)
        Me.pnlUserOutputCounter.TabIndex = 0
        '
        'CbBxUserOutputCounter
        '
        Me.CbBxUserOutputCounter.Items.AddRange(New Object() {"3786;[n] V1", "3787", "3768;[n] V2", "3769", "3788;[n] V3", "3789", "4253;[n] V4", "4254", "3836;[n] Luft 1", "3837", "3856;[n] Luft 2", "3857", "3848;[n] Luft 3", "3849", "3852;[n] Luft 4", "3853", "3774;[n] Luftventil", "3775", "4588;[n] Kontakt 1", "4589", "4590;[n] Kontakt 2", "4591", "4592;[n] Kontakt 3", "4593", "4594;[n] Kontakt 4", "4595", "4596;[n] Kontakt 5", "4597", "3844;[n] UAE", "3845", "4664;[n] Power Relais", "4665", "4259;[n] Zündung", "4260", "3494;[n] V1", "3495", "3468;[n] V2", "3469", "3496;[n] V3", "3497", "4251;[n] V4", "4252", "3834;[n] Luft 1", "3835", "3854;[n] Luft 2", "3855", "3846;[n] Luft 3", "3847", "3850;[n] Luft 4", "3851", "3474;[n] Luftventil", "3475", "4578;[n] Kontakt 1", "4579", "4580;[n] Kontakt 2", "4581", "4582;[n] Kontakt 3", "4583", "4584;[n] Kontakt 4", "4585", "4586;[n] Kontakt 5", "4587", "3842;[n] UAE", "3843", "4662;[n] Power Relais", "4663", "4257;[n] Zündung", "4258", "3896;[n] V1", "3897", "3898;[n] V2", "3899", "3900;[n] V3", "3901", "4255;[n] V4", "4256", "3908;[n] Luft 1", "3909", "3918;[n] Luft 2", "3919", "3914;[n] Luft 3", "3915", "3916;[n] Luft 4", "3917", "4666;[n] Luftventil", "4667", "4598;[n] Kontakt 1", "4599", "4600;[n] Kontakt 2", "4601", "4602;[n] Kontakt 3", "4603", "4604;[n] Kontakt 4", "4605", "4606;[n] Kontakt 5", "4607", "5149;Flame signal 31/33", "5150;", "5151;Flame signal 21/23", "5152;", "5145;Flame signal 31/33", "5146;", "5147;Flame signal 21/23", "5148;"})
        Me.CbBxUserOutputCounter.Location = New System.Drawing.Point(31, 27)
        Me.CbBxUserOutputCounter.Name = "CbBxUserOutputCounter"
        Me.CbBxUserOutputCounter.Size = New System.Drawing.Size(214, 21)
        Me.CbBxUserOutputCounter.TabIndex = 1
        Me.CbBxUserOutputCounter.UseWaitCursor = True
        Me.CbBxUserOutputCounter.Visible = False
        '
        'TbPgStat_ges
        '
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxTimeCnt)
        Me.TbPgStat_ges.Controls.Add(Me.btnResetStat)
        Me.TbPgStat_ges.Controls.Add(Me.ProgressBarStat)
        Me.TbPgStat_ges.Controls.Add(Me.BtnSaveStat)
        Me.TbPgStat_ges.Controls.Add(Me.BtnReadStat)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxMaxValue)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxErrors1)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxCounter1)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxOutputCounter)
        Me.TbPgStat_ges.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.TbPgStat_ges.Name = "TbPgStat_ges"
        Me.TbPgStat_ges.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgStat_ges.Size = New System.Drawing.Size(693, 377)
        Me.TbPgStat_ges.TabIndex = 1
        Me.TbPgStat_ges.Text = "Gesamt"
        Me.TbPgStat_ges.UseVisualStyleBackColor = True
        '
        'GrpBxTimeCnt
        '
        Me.GrpBxTimeCnt.BackColor = System.Drawing.Color.White
        Me.GrpBxTimeCnt.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxTimeCnt.Controls.Add(Me.pnlTimeCnt)
        Me.GrpBxTimeCnt.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxTimeCnt.Location = New System.Drawing.Point(392, 21)
        Me.GrpBxTimeCnt.Name = "GrpBxTimeCnt"
        Me.GrpBxTimeCnt.Size = New System.Drawing.Size(287, 116)
        Me.GrpBxTimeCnt.TabIndex = 27
        Me.GrpBxTimeCnt.TabStop = False
        Me.GrpBxTimeCnt.Text = "Zeiten"
        '
        'pnlTimeCnt
        '
        Me.pnlTimeCnt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTimeCnt.Location = New System.Drawing.Point(3, 16)
        Me.pnlTimeCnt.Name = "pnlTimeCnt"
        Me.pnlTimeCnt.Size = New System.Drawing.Size(281, 97)
        Me.pnlTimeCnt.TabIndex = 0
        '
        'btnResetStat
        '
        Me.btnResetStat.BackColor = System.Drawing.Color.Transparent
        Me.btnResetStat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResetStat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnResetStat.Location = New System.Drawing.Point(276, 507)
        Me.btnResetStat.Name = "btnResetStat"
        Me.btnResetStat.Size = New System.Drawing.Size(128, 21)
        Me.btnResetStat.TabIndex = 26
        Me.btnResetStat.Text = "Rücksetzen"
        Me.btnResetStat.UseVisualStyleBackColor = False
        Me.btnResetStat.Visible = False
        '
        'ProgressBarStat
        '
        Me.ProgressBarStat.Location = New System.Drawing.Point(436, 507)
        Me.ProgressBarStat.Name = "ProgressBarStat"
        Me.ProgressBarStat.Size = New System.Drawing.Size(397, 21)
        Me.ProgressBarStat.TabIndex = 24
        Me.ProgressBarStat.Visible = False
        '
        'BtnSaveStat
        '
        Me.BtnSaveStat.Location = New System.Drawing.Point(139, 507)
        Me.BtnSaveStat.Name = "BtnSaveStat"
        Me.BtnSaveStat.Size = New System.Drawing.Size(128, 21)
        Me.BtnSaveStat.TabIndex = RWFeatureParas
        Me.BtnSaveStat.Text = "Speichern"
        Me.ToolTipFCU.SetToolTip(Me.BtnSaveStat, "Speichert alle Statistikdaten")
        Me.BtnSaveStat.UseVisualStyleBackColor = True
        '
        'BtnReadStat
        '
        Me.BtnReadStat.Location = New System.Drawing.Point(3, 507)
        Me.BtnReadStat.Name = "BtnReadStat"
        Me.BtnReadStat.Size = New System.Drawing.Size(128, 21)
        Me.BtnReadStat.TabIndex = 20
        Me.BtnReadStat.Text = "Auslesen"
        Me.BtnReadStat.UseVisualStyleBackColor = True
        '
        'GrpBxMaxValue
        '
        Me.GrpBxMaxValue.BackColor = System.Drawing.Color.White
        Me.GrpBxMaxValue.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxMaxValue.Controls.Add(Me.pnlMaxValue)
        Me.GrpBxMaxValue.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxMaxValue.Location = New System.Drawing.Point(11, 84)
        Me.GrpBxMaxValue.Name = "GrpBxMaxValue"
        Me.GrpBxMaxValue.Size = New System.Drawing.Size(195, 120)
        Me.GrpBxMaxValue.TabIndex = 25
        Me.GrpBxMaxValue.TabStop = False
        Me.GrpBxMaxValue.Text = "Extremwerte"
        '
        'pnlMaxValue
        '
        Me.pnlMaxValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMaxValue.Location = New System.Drawing.Point(3, 16)
        Me.pnlMaxValue.Name = "pnlMaxValue"
        Me.pnlMaxValue.Size = New System.Drawing.Size(189, 101)
        Me.pnlMaxValue.TabIndex = 0
        '
        'GrpBxErrors1
        '
        Me.GrpBxErrors1.BackColor = System.Drawing.Color.White
        Me.GrpBxErrors1.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxErrors1.Controls.Add(Me.PanelErrors1)
        Me.GrpBxErrors1.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxErrors1.Location = New System.Drawing.Point(237, 142)
        Me.GrpBxErrors1.Name = "GrpBxErrors1"
        Me.GrpBxErrors1.Size = New System.Drawing.Size(284, 105)
        Me.GrpBxErrors1.TabIndex = 21
        Me.GrpBxErrors1.TabStop = False
        Me.GrpBxErrors1.Text = "Fehler/Warnungen"
        '
        'PanelErrors1
        '
        Me.PanelErrors1.AutoScroll = True
        Me.PanelErrors1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelErrors1.Location = New System.Drawing.Point(3, 16)
        Me.PanelErrors1.Name = "PanelErrors1"
        Me.PanelErrors1.Size = New System.Drawing.Size(278, 86)
        Me.PanelErrors1.TabIndex = 1
        '
        'GrpBxCounter1
        '
        Me.GrpBxCounter1.BackColor = System.Drawing.Color.White
        Me.GrpBxCounter1.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxCounter1.Controls.Add(Me.pnlCounter)
        Me.GrpBxCounter1.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxCounter1.Location = New System.Drawing.Point(8, 5)
        Me.GrpBxCounter1.Name = "GrpBxCounter1"
        Me.GrpBxCounter1.Size = New System.Drawing.Size(285, 72)
        Me.GrpBxCounter1.TabIndex = RWNfsParas
        Me.GrpBxCounter1.TabStop = False
        Me.GrpBxCounter1.Text = "Zähler"
        '
        'pnlCounter
        '
        Me.pnlCounter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCounter.Location = New System.Drawing.Point(3, 16)
        Me.pnlCounter.Name = "pnlCounter"
        Me.pnlCounter.Size = New System.Drawing.Size(279, 53)
        Me.pnlCounter.TabIndex = 0
        '
        'GrpBxOutputCounter
        '
        Me.GrpBxOutputCounter.BackColor = System.Drawing.Color.White
        Me.GrpBxOutputCounter.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxOutputCounter.Controls.Add(Me.pnlOutputCounter)
        Me.GrpBxOutputCounter.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxOutputCounter.Location = New System.Drawing.Point(300, 6)
        Me.GrpBxOutputCounter.Name = "GrpBxOutputCounter"
        Me.GrpBxOutputCounter.Size = New System.Drawing.Size(326, 107)
        Me.GrpBxOutputCounter.TabIndex = 28
        Me.GrpBxOutputCounter.TabStop = False
        Me.GrpBxOutputCounter.Text = "Ausgangszähler"
        '
        'pnlOutputCounter
        '
        Me.pnlOutputCounter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOutputCounter.Location = New System.Drawing.Point(3, 16)
        Me.pnlOutputCounter.Name = "pnlOutputCounter"
        Me.pnlOutputCounter.Size = New System.Drawing.Size(320, 88)
        Me.pnlOutputCounter.TabIndex = 0
        '
        'TbPgStat_Hist
        '
        Me.TbPgStat_Hist.Controls.Add(Me.GrpBxHistorie)
        Me.TbPgStat_Hist.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.TbPgStat_Hist.Margin = New System.Windows.Forms.Padding(2)
        Me.TbPgStat_Hist.Name = "TbPgStat_Hist"
        Me.TbPgStat_Hist.Size = New System.Drawing.Size(693, 377)
        Me.TbPgStat_Hist.TabIndex = 2
        Me.TbPgStat_Hist.Text = "Fehlerhistorie"
        Me.TbPgStat_Hist.UseVisualStyleBackColor = True
        '
        'GrpBxHistorie
        '
        Me.GrpBxHistorie.BackColor = System.Drawing.Color.White
        Me.GrpBxHistorie.Controls.Add(Me.GroupBox7)
        Me.GrpBxHistorie.Controls.Add(Me.BtnResetHistorie)
        Me.GrpBxHistorie.Controls.Add(Me.BtnReadHistorie)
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
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()

    End Sub

End Class
