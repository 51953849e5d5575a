Partial Class frmDeviceUVC
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeviceUVC))
        Me.TC = New System.Windows.Forms.TabControl()
        Me.ProcessValues = New System.Windows.Forms.TabPage()
        Me.grpbxFlameIntense = New System.Windows.Forms.GroupBox()
        Me.pgbFlameIntense = New System.Windows.Forms.ProgressBar()
        Me.lblPowerOnThreshold = New System.Windows.Forms.Label()
        Me.lbl0 = New System.Windows.Forms.Label()
        Me.lbl10 = New System.Windows.Forms.Label()
        Me.lblShutdownThreshold = New System.Windows.Forms.Label()
        Me.lbl20 = New System.Windows.Forms.Label()
        Me.PictureBoxDrawHystB = New System.Windows.Forms.PictureBox()
        Me.lbl30 = New System.Windows.Forms.Label()
        Me.PictureBoxDrawHystA = New System.Windows.Forms.PictureBox()
        Me.lbl70 = New System.Windows.Forms.Label()
        Me.lbl80 = New System.Windows.Forms.Label()
        Me.lbl40 = New System.Windows.Forms.Label()
        Me.lbl60 = New System.Windows.Forms.Label()
        Me.lbl100 = New System.Windows.Forms.Label()
        Me.lbl50 = New System.Windows.Forms.Label()
        Me.lbl90 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PicBxBetrieb2 = New System.Windows.Forms.PictureBox()
        Me.PicBxStoerung2 = New System.Windows.Forms.PictureBox()
        Me.PicBxFlame2 = New System.Windows.Forms.PictureBox()
        Me.PicBxBetrieb1 = New System.Windows.Forms.PictureBox()
        Me.PicBxStoerung1 = New System.Windows.Forms.PictureBox()
        Me.PicBxFlame1 = New System.Windows.Forms.PictureBox()
        Me.pnlK1Info = New System.Windows.Forms.Panel()
        Me.lblShutThreshold = New System.Windows.Forms.Label()
        Me.lblFCode = New System.Windows.Forms.Label()
        Me.lblOpState = New System.Windows.Forms.Label()
        Me.lblDevicState = New System.Windows.Forms.Label()
        Me.txtAbschalter = New System.Windows.Forms.TextBox()
        Me.TxtBxFCode = New System.Windows.Forms.TextBox()
        Me.CbbxGeraeteStatus = New System.Windows.Forms.ComboBox()
        Me.cbBxBetriebsStatus = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblDeviceName = New System.Windows.Forms.Label()
        Me.txtBxDeviceName = New System.Windows.Forms.TextBox()
        Me.btnK1Logger = New System.Windows.Forms.Button()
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
        Me.lbl200 = New System.Windows.Forms.Label()
        Me.cbbxP4366 = New System.Windows.Forms.ComboBox()
        Me.TbPgExtras = New System.Windows.Forms.TabPage()
        Me.GrpBxHWParas = New System.Windows.Forms.GroupBox()
        Me.BtnWriteHWParas = New System.Windows.Forms.Button()
        Me.BtnHWConfig = New System.Windows.Forms.Button()
        Me.LblHWParasStr = New System.Windows.Forms.Label()
        Me.BtnReadHWParas = New System.Windows.Forms.Button()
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
        Me.GrpBxUserMaxValue = New System.Windows.Forms.GroupBox()
        Me.CbBxUserMaxValue = New System.Windows.Forms.ComboBox()
        Me.GrpBxUserCounter1 = New System.Windows.Forms.GroupBox()
        Me.CbBxCounterTexts = New System.Windows.Forms.ComboBox()
        Me.GrpBxUserTimeCnt = New System.Windows.Forms.GroupBox()
        Me.CbBxUserTimeCnt = New System.Windows.Forms.ComboBox()
        Me.ProgressBarUserStat = New System.Windows.Forms.ProgressBar()
        Me.GrpBxUserErrors1 = New System.Windows.Forms.GroupBox()
        Me.PanelUserErrors1 = New System.Windows.Forms.Panel()
        Me.CbBxFcodesTexts = New System.Windows.Forms.ComboBox()
        Me.BtnResetUserStat = New System.Windows.Forms.Button()
        Me.BtnReadUserStat = New System.Windows.Forms.Button()
        Me.TbPgStat_ges = New System.Windows.Forms.TabPage()
        Me.btnResetStat = New System.Windows.Forms.Button()
        Me.GrpBxMaxValue = New System.Windows.Forms.GroupBox()
        Me.CbBxMaxValue = New System.Windows.Forms.ComboBox()
        Me.GrpBxTimeCnt = New System.Windows.Forms.GroupBox()
        Me.CbBxTimeCnt = New System.Windows.Forms.ComboBox()
        Me.ProgressBarStat = New System.Windows.Forms.ProgressBar()
        Me.BtnSaveStat = New System.Windows.Forms.Button()
        Me.GrpBxErrors1 = New System.Windows.Forms.GroupBox()
        Me.PanelErrors1 = New System.Windows.Forms.Panel()
        Me.BtnReadStat = New System.Windows.Forms.Button()
        Me.GrpBxCounter1 = New System.Windows.Forms.GroupBox()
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
        Me.TbPgStat_FlaHist = New System.Windows.Forms.TabPage()
        Me.grbxFlameHist = New System.Windows.Forms.GroupBox()
        Me.Chart_FlameHist = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Debug = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TbPgTemps = New System.Windows.Forms.TabPage()
        Me.TbPgAir = New System.Windows.Forms.TabPage()
        Me.TbPgTC = New System.Windows.Forms.TabPage()
        Me.TbPgCommon = New System.Windows.Forms.TabPage()
        Me.TimerProzesswerte = New System.Windows.Forms.Timer(Me.components)
        Me.TimerK5 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerServices = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipFCU = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelOnline = New System.Windows.Forms.Panel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TC.SuspendLayout()
        Me.ProcessValues.SuspendLayout()
        Me.grpbxFlameIntense.SuspendLayout()
        CType(Me.PictureBoxDrawHystB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDrawHystA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBxBetrieb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBxStoerung2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBxFlame2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBxBetrieb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBxStoerung1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBxFlame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlK1Info.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TbPgParameters.SuspendLayout()
        Me.GrpBxParasFile.SuspendLayout()
        Me.GrpBxParaTool.SuspendLayout()
        Me.GrpBxParasDev.SuspendLayout()
        Me.TCParameter.SuspendLayout()
        Me.TbPgLimits.SuspendLayout()
        Me.TbPgExtras.SuspendLayout()
        Me.GrpBxHWParas.SuspendLayout()
        Me.GrpBxPassword.SuspendLayout()
        Me.TbPgStat.SuspendLayout()
        Me.TCStat.SuspendLayout()
        Me.TbPgUserStat_.SuspendLayout()
        Me.GrpBxUserMaxValue.SuspendLayout()
        Me.GrpBxUserCounter1.SuspendLayout()
        Me.GrpBxUserTimeCnt.SuspendLayout()
        Me.GrpBxUserErrors1.SuspendLayout()
        Me.PanelUserErrors1.SuspendLayout()
        Me.TbPgStat_ges.SuspendLayout()
        Me.GrpBxMaxValue.SuspendLayout()
        Me.GrpBxTimeCnt.SuspendLayout()
        Me.GrpBxErrors1.SuspendLayout()
        Me.TbPgStat_Hist.SuspendLayout()
        Me.GrpBxHistorie.SuspendLayout()
        Me.GrpBxDiagHist.SuspendLayout()
        Me.TbPgStat_FlaHist.SuspendLayout()
        Me.grbxFlameHist.SuspendLayout()
        CType(Me.Chart_FlameHist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Debug.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ProcessValues)
        Me.TC.Controls.Add(Me.TbPgParameters)
        Me.TC.Controls.Add(Me.TbPgStat)
        Me.TC.Controls.Add(Me.Debug)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.HotTrack = True
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(864, 675)
        Me.TC.TabIndex = 2
        '
        'ProcessValues
        '
        Me.ProcessValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessValues.Controls.Add(Me.grpbxFlameIntense)
        Me.ProcessValues.Controls.Add(Me.PictureBox3)
        Me.ProcessValues.Controls.Add(Me.PictureBox2)
        Me.ProcessValues.Controls.Add(Me.PictureBox1)
        Me.ProcessValues.Controls.Add(Me.PicBxBetrieb2)
        Me.ProcessValues.Controls.Add(Me.PicBxStoerung2)
        Me.ProcessValues.Controls.Add(Me.PicBxFlame2)
        Me.ProcessValues.Controls.Add(Me.PicBxBetrieb1)
        Me.ProcessValues.Controls.Add(Me.PicBxStoerung1)
        Me.ProcessValues.Controls.Add(Me.PicBxFlame1)
        Me.ProcessValues.Controls.Add(Me.pnlK1Info)
        Me.ProcessValues.Controls.Add(Me.Panel2)
        Me.ProcessValues.Controls.Add(Me.btnK1Logger)
        Me.ProcessValues.Location = New System.Drawing.Point(4, 22)
        Me.ProcessValues.Name = "ProcessValues"
        Me.ProcessValues.Padding = New System.Windows.Forms.Padding(3)
        Me.ProcessValues.Size = New System.Drawing.Size(856, 649)
        Me.ProcessValues.TabIndex = 0
        Me.ProcessValues.Text = "Prozesswerte"
        Me.ProcessValues.UseVisualStyleBackColor = True
        '
        'grpbxFlameIntense
        '
        Me.grpbxFlameIntense.Controls.Add(Me.pgbFlameIntense)
        Me.grpbxFlameIntense.Controls.Add(Me.lblPowerOnThreshold)
        Me.grpbxFlameIntense.Controls.Add(Me.lbl0)
        Me.grpbxFlameIntense.Controls.Add(Me.lbl10)
        Me.grpbxFlameIntense.Controls.Add(Me.lblShutdownThreshold)
        Me.grpbxFlameIntense.Controls.Add(Me.lbl20)
        Me.grpbxFlameIntense.Controls.Add(Me.PictureBoxDrawHystB)
        Me.grpbxFlameIntense.Controls.Add(Me.lbl30)
        Me.grpbxFlameIntense.Controls.Add(Me.PictureBoxDrawHystA)
        Me.grpbxFlameIntense.Controls.Add(Me.lbl70)
        Me.grpbxFlameIntense.Controls.Add(Me.lbl80)
        Me.grpbxFlameIntense.Controls.Add(Me.lbl40)
        Me.grpbxFlameIntense.Controls.Add(Me.lbl60)
        Me.grpbxFlameIntense.Controls.Add(Me.lbl100)
        Me.grpbxFlameIntense.Controls.Add(Me.lbl50)
        Me.grpbxFlameIntense.Controls.Add(Me.lbl90)
        Me.grpbxFlameIntense.Location = New System.Drawing.Point(28, 246)
        Me.grpbxFlameIntense.Name = "grpbxFlameIntense"
        Me.grpbxFlameIntense.Size = New System.Drawing.Size(805, 185)
        Me.grpbxFlameIntense.TabIndex = 91
        Me.grpbxFlameIntense.TabStop = False
        Me.grpbxFlameIntense.Text = "Flammenintensität [%]"
        '
        'pgbFlameIntense
        '
        Me.pgbFlameIntense.Location = New System.Drawing.Point(16, 19)
        Me.pgbFlameIntense.MarqueeAnimationSpeed = 0
        Me.pgbFlameIntense.Name = "pgbFlameIntense"
        Me.pgbFlameIntense.Size = New System.Drawing.Size(571, 76)
        Me.pgbFlameIntense.TabIndex = 67
        '
        'lblPowerOnThreshold
        '
        Me.lblPowerOnThreshold.AutoSize = True
        Me.lblPowerOnThreshold.Location = New System.Drawing.Point(646, 31)
        Me.lblPowerOnThreshold.Name = "lblPowerOnThreshold"
        Me.lblPowerOnThreshold.Size = New System.Drawing.Size(91, RWOutputStat)
        Me.lblPowerOnThreshold.TabIndex = 89
        Me.lblPowerOnThreshold.Text = "Einschaltschwelle"
        '
        'lbl0
        '
        Me.lbl0.AutoSize = True
        Me.lbl0.Location = New System.Drawing.Point(16, 131)
        Me.lbl0.Name = "lbl0"
        Me.lbl0.Size = New System.Drawing.Size(RWOutputStat, RWOutputStat)
        Me.lbl0.TabIndex = 68
        Me.lbl0.Text = "0"
        '
        'lbl10
        '
        Me.lbl10.AutoSize = True
        Me.lbl10.Location = New System.Drawing.Point(61, 131)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(19, RWOutputStat)
        Me.lbl10.TabIndex = 69
        Me.lbl10.Text = "10"
        '
        'lblShutdownThreshold
        '
        Me.lblShutdownThreshold.AutoSize = True
        Me.lblShutdownThreshold.Location = New System.Drawing.Point(646, 55)
        Me.lblShutdownThreshold.Name = "lblShutdownThreshold"
        Me.lblShutdownThreshold.Size = New System.Drawing.Size(89, RWOutputStat)
        Me.lblShutdownThreshold.TabIndex = 88
        Me.lblShutdownThreshold.Text = "Abschaltschwelle"
        '
        'lbl20
        '
        Me.lbl20.AutoSize = True
        Me.lbl20.Location = New System.Drawing.Point(124, 131)
        Me.lbl20.Name = "lbl20"
        Me.lbl20.Size = New System.Drawing.Size(19, RWOutputStat)
        Me.lbl20.TabIndex = 70
        Me.lbl20.Text = "20"
        '
        'PictureBoxDrawHystB
        '
        Me.PictureBoxDrawHystB.Location = New System.Drawing.Point(709, 74)
        Me.PictureBoxDrawHystB.Name = "PictureBoxDrawHystB"
        Me.PictureBoxDrawHystB.Size = New System.Drawing.Size(50, 76)
        Me.PictureBoxDrawHystB.TabIndex = 87
        Me.PictureBoxDrawHystB.TabStop = False
        '
        'lbl30
        '
        Me.lbl30.AutoSize = True
        Me.lbl30.Location = New System.Drawing.Point(173, 131)
        Me.lbl30.Name = "lbl30"
        Me.lbl30.Size = New System.Drawing.Size(19, RWOutputStat)
        Me.lbl30.TabIndex = 71
        Me.lbl30.Text = "30"
        '
        'PictureBoxDrawHystA
        '
        Me.PictureBoxDrawHystA.Location = New System.Drawing.Point(646, 74)
        Me.PictureBoxDrawHystA.Name = "PictureBoxDrawHystA"
        Me.PictureBoxDrawHystA.Size = New System.Drawing.Size(50, 76)
        Me.PictureBoxDrawHystA.TabIndex = 86
        Me.PictureBoxDrawHystA.TabStop = False
        '
        'lbl70
        '
        Me.lbl70.AutoSize = True
        Me.lbl70.Location = New System.Drawing.Point(397, 131)
        Me.lbl70.Name = "lbl70"
        Me.lbl70.Size = New System.Drawing.Size(19, RWOutputStat)
        Me.lbl70.TabIndex = 72
        Me.lbl70.Text = "70"
        '
        'lbl80
        '
        Me.lbl80.AutoSize = True
        Me.lbl80.Location = New System.Drawing.Point(464, 131)
        Me.lbl80.Name = "lbl80"
        Me.lbl80.Size = New System.Drawing.Size(19, RWOutputStat)
        Me.lbl80.TabIndex = 73
        Me.lbl80.Text = "80"
        '
        'lbl40
        '
        Me.lbl40.AutoSize = True
        Me.lbl40.Location = New System.Drawing.Point(224, 131)
        Me.lbl40.Name = "lbl40"
        Me.lbl40.Size = New System.Drawing.Size(19, RWOutputStat)
        Me.lbl40.TabIndex = 74
        Me.lbl40.Text = "40"
        '
        'lbl60
        '
        Me.lbl60.AutoSize = True
        Me.lbl60.Location = New System.Drawing.Point(336, 131)
        Me.lbl60.Name = "lbl60"
        Me.lbl60.Size = New System.Drawing.Size(19, RWOutputStat)
        Me.lbl60.TabIndex = 75
        Me.lbl60.Text = "60"
        '
        'lbl100
        '
        Me.lbl100.AutoSize = True
        Me.lbl100.Location = New System.Drawing.Point(598, 131)
        Me.lbl100.Name = "lbl100"
        Me.lbl100.Size = New System.Drawing.Size(25, RWOutputStat)
        Me.lbl100.TabIndex = 78
        Me.lbl100.Text = "100"
        '
        'lbl50
        '
        Me.lbl50.AutoSize = True
        Me.lbl50.Location = New System.Drawing.Point(275, 131)
        Me.lbl50.Name = "lbl50"
        Me.lbl50.Size = New System.Drawing.Size(19, RWOutputStat)
        Me.lbl50.TabIndex = 76
        Me.lbl50.Text = "50"
        '
        'lbl90
        '
        Me.lbl90.AutoSize = True
        Me.lbl90.Location = New System.Drawing.Point(538, 131)
        Me.lbl90.Name = "lbl90"
        Me.lbl90.Size = New System.Drawing.Size(19, RWOutputStat)
        Me.lbl90.TabIndex = 77
        Me.lbl90.Text = "90"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.PrideTo_Betriebsbereit
        Me.PictureBox3.Location = New System.Drawing.Point(540, 190)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(38, 50)
        Me.PictureBox3.TabIndex = 81
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.PrideTo_Störverriegelung
        Me.PictureBox2.Location = New System.Drawing.Point(540, 111)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(47, 50)
        Me.PictureBox2.TabIndex = 80
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.PrideTo_Flamme_on
        Me.PictureBox1.Location = New System.Drawing.Point(540, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(38, 50)
        Me.PictureBox1.TabIndex = 79
        Me.PictureBox1.TabStop = False
        '
        'PicBxBetrieb2
        '
        Me.PicBxBetrieb2.Image = My.Resources.LED_PrideTo_gruen
        Me.PicBxBetrieb2.Location = New System.Drawing.Point(450, 187)
        Me.PicBxBetrieb2.Name = "PicBxBetrieb2"
        Me.PicBxBetrieb2.Size = New System.Drawing.Size(50, 50)
        Me.PicBxBetrieb2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBxBetrieb2.TabIndex = 60
        Me.PicBxBetrieb2.TabStop = False
        '
        'PicBxStoerung2
        '
        Me.PicBxStoerung2.Image = My.Resources.LED_PrideTo_rot
        Me.PicBxStoerung2.Location = New System.Drawing.Point(450, 103)
        Me.PicBxStoerung2.Name = "PicBxStoerung2"
        Me.PicBxStoerung2.Size = New System.Drawing.Size(50, 50)
        Me.PicBxStoerung2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBxStoerung2.TabIndex = 59
        Me.PicBxStoerung2.TabStop = False
        '
        'PicBxFlame2
        '
        Me.PicBxFlame2.Image = My.Resources.LED_PrideTo_gelb
        Me.PicBxFlame2.Location = New System.Drawing.Point(450, 15)
        Me.PicBxFlame2.Name = "PicBxFlame2"
        Me.PicBxFlame2.Size = New System.Drawing.Size(50, 50)
        Me.PicBxFlame2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBxFlame2.TabIndex = 58
        Me.PicBxFlame2.TabStop = False
        '
        'PicBxBetrieb1
        '
        Me.PicBxBetrieb1.Image = My.Resources.LED_PrideTo_inaktiv
        Me.PicBxBetrieb1.Location = New System.Drawing.Point(450, 187)
        Me.PicBxBetrieb1.Name = "PicBxBetrieb1"
        Me.PicBxBetrieb1.Size = New System.Drawing.Size(50, 50)
        Me.PicBxBetrieb1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBxBetrieb1.TabIndex = 57
        Me.PicBxBetrieb1.TabStop = False
        '
        'PicBxStoerung1
        '
        Me.PicBxStoerung1.Image = My.Resources.LED_PrideTo_inaktiv
        Me.PicBxStoerung1.Location = New System.Drawing.Point(450, 103)
        Me.PicBxStoerung1.Name = "PicBxStoerung1"
        Me.PicBxStoerung1.Size = New System.Drawing.Size(50, 50)
        Me.PicBxStoerung1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBxStoerung1.TabIndex = 56
        Me.PicBxStoerung1.TabStop = False
        '
        'PicBxFlame1
        '
        Me.PicBxFlame1.Image = My.Resources.LED_PrideTo_inaktiv
        Me.PicBxFlame1.Location = New System.Drawing.Point(450, 15)
        Me.PicBxFlame1.Name = "PicBxFlame1"
        Me.PicBxFlame1.Size = New System.Drawing.Size(50, 50)
        Me.PicBxFlame1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBxFlame1.TabIndex = 55
        Me.PicBxFlame1.TabStop = False
        '
        'pnlK1Info
        '
        Me.pnlK1Info.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlK1Info.BackColor = System.Drawing.Color.Silver
        Me.pnlK1Info.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlK1Info.Controls.Add(Me.lblShutThreshold)
        Me.pnlK1Info.Controls.Add(Me.lblFCode)
        Me.pnlK1Info.Controls.Add(Me.lblOpState)
        Me.pnlK1Info.Controls.Add(Me.lblDevicState)
        Me.pnlK1Info.Controls.Add(Me.txtAbschalter)
        Me.pnlK1Info.Controls.Add(Me.TxtBxFCode)
        Me.pnlK1Info.Controls.Add(Me.CbbxGeraeteStatus)
        Me.pnlK1Info.Controls.Add(Me.cbBxBetriebsStatus)
        Me.pnlK1Info.Location = New System.Drawing.Point(76, 121)
        Me.pnlK1Info.Name = "pnlK1Info"
        Me.pnlK1Info.Size = New System.Drawing.Size(317, 119)
        Me.pnlK1Info.TabIndex = 53
        '
        'lblShutThreshold
        '
        Me.lblShutThreshold.AutoSize = True
        Me.lblShutThreshold.Location = New System.Drawing.Point(23, 91)
        Me.lblShutThreshold.Name = "lblShutThreshold"
        Me.lblShutThreshold.Size = New System.Drawing.Size(89, RWOutputStat)
        Me.lblShutThreshold.TabIndex = 87
        Me.lblShutThreshold.Text = "Abschaltschwelle"
        '
        'lblFCode
        '
        Me.lblFCode.AutoSize = True
        Me.lblFCode.Location = New System.Drawing.Point(23, 66)
        Me.lblFCode.Name = "lblFCode"
        Me.lblFCode.Size = New System.Drawing.Size(60, RWOutputStat)
        Me.lblFCode.TabIndex = 86
        Me.lblFCode.Text = "Fehlercode"
        '
        'lblOpState
        '
        Me.lblOpState.AutoSize = True
        Me.lblOpState.Location = New System.Drawing.Point(23, 40)
        Me.lblOpState.Name = "lblOpState"
        Me.lblOpState.Size = New System.Drawing.Size(73, RWOutputStat)
        Me.lblOpState.TabIndex = 85
        Me.lblOpState.Text = "Betriebsstatus"
        '
        'lblDevicState
        '
        Me.lblDevicState.AutoSize = True
        Me.lblDevicState.Location = New System.Drawing.Point(23, 14)
        Me.lblDevicState.Name = "lblDevicState"
        Me.lblDevicState.Size = New System.Drawing.Size(67, RWOutputStat)
        Me.lblDevicState.TabIndex = 84
        Me.lblDevicState.Text = "Gerätestatus"
        '
        'txtAbschalter
        '
        Me.txtAbschalter.BackColor = System.Drawing.SystemColors.Control
        Me.txtAbschalter.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtAbschalter.Enabled = False
        Me.txtAbschalter.Location = New System.Drawing.Point(146, 88)
        Me.txtAbschalter.Name = "txtAbschalter"
        Me.txtAbschalter.ReadOnly = True
        Me.txtAbschalter.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAbschalter.Size = New System.Drawing.Size(159, 20)
        Me.txtAbschalter.TabIndex = 83
        Me.txtAbschalter.TabStop = False
        '
        'TxtBxFCode
        '
        Me.TxtBxFCode.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxFCode.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtBxFCode.Enabled = False
        Me.TxtBxFCode.Location = New System.Drawing.Point(146, 63)
        Me.TxtBxFCode.Name = "TxtBxFCode"
        Me.TxtBxFCode.ReadOnly = True
        Me.TxtBxFCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtBxFCode.Size = New System.Drawing.Size(159, 20)
        Me.TxtBxFCode.TabIndex = 6
        Me.TxtBxFCode.TabStop = False
        '
        'CbbxGeraeteStatus
        '
        Me.CbbxGeraeteStatus.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CbbxGeraeteStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.CbbxGeraeteStatus.Enabled = False
        Me.CbbxGeraeteStatus.FormattingEnabled = True
        Me.CbbxGeraeteStatus.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.CbbxGeraeteStatus.Location = New System.Drawing.Point(146, StreamTimeCnt)
        Me.CbbxGeraeteStatus.Name = "CbbxGeraeteStatus"
        Me.CbbxGeraeteStatus.Size = New System.Drawing.Size(159, 20)
        Me.CbbxGeraeteStatus.TabIndex = 16
        '
        'cbBxBetriebsStatus
        '
        Me.cbBxBetriebsStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbBxBetriebsStatus.Enabled = False
        Me.cbBxBetriebsStatus.FormattingEnabled = True
        Me.cbBxBetriebsStatus.Items.AddRange(New Object() {"Anlaufstellung/Standby 00", "Ruhestellungskontrolle d0", "Einschaltverzögerung H0", "Gebläsevorlaufzeit 01", "Warten auf Spülensignal H1", "Maximale Leistung anfahren Ao", "Abfrage Luftmangelsicherung d1", "Vorspülen P1", "Warten auf Startfreigabe H2", "Verzögerung Regelfreigabe H7", "Warten auf Brennerbetrieb H8", "Betrieb/Regelfreibgabe 08", "Zündleistung anfahren Ai", "Luftüberwachung Nachspülzeit d1", "Nachspülen P9", "Minimale Leistung anfahren Ac", "Gebläse AUS Kontrolle d0", "Ventilieren C1", "Störverriegelung", "Sicherheitsabschaltung", "Justierung der Klappe", "Ventilüberwachung ", "Gerät aus", "keine Flamme erkannt", "Flamme erkannt"})
        Me.cbBxBetriebsStatus.Location = New System.Drawing.Point(146, 37)
        Me.cbBxBetriebsStatus.Name = "cbBxBetriebsStatus"
        Me.cbBxBetriebsStatus.Size = New System.Drawing.Size(159, 20)
        Me.cbBxBetriebsStatus.TabIndex = 17
        '
        'Panel2
        '
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lblDeviceName)
        Me.Panel2.Controls.Add(Me.txtBxDeviceName)
        Me.Panel2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Panel2.Location = New System.Drawing.Point(76, 15)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(317, 100)
        Me.Panel2.TabIndex = 52
        '
        'lblDeviceName
        '
        Me.lblDeviceName.AutoSize = True
        Me.lblDeviceName.Location = New System.Drawing.Point(20, 21)
        Me.lblDeviceName.Name = "lblDeviceName"
        Me.lblDeviceName.Size = New System.Drawing.Size(65, RWOutputStat)
        Me.lblDeviceName.TabIndex = 1
        Me.lblDeviceName.Text = "Gerätename"
        '
        'txtBxDeviceName
        '
        Me.txtBxDeviceName.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtBxDeviceName.Enabled = False
        Me.txtBxDeviceName.Location = New System.Drawing.Point(20, 40)
        Me.txtBxDeviceName.Name = "txtBxDeviceName"
        Me.txtBxDeviceName.ReadOnly = True
        Me.txtBxDeviceName.Size = New System.Drawing.Size(242, 20)
        Me.txtBxDeviceName.TabIndex = 0
        '
        'btnK1Logger
        '
        Me.btnK1Logger.Location = New System.Drawing.Point(671, 209)
        Me.btnK1Logger.Name = "btnK1Logger"
        Me.btnK1Logger.Size = New System.Drawing.Size(75, 23)
        Me.btnK1Logger.TabIndex = 51
        Me.btnK1Logger.Text = "K1 Logger"
        Me.btnK1Logger.UseVisualStyleBackColor = True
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
        Me.TbPgParameters.Size = New System.Drawing.Size(856, 649)
        Me.TbPgParameters.TabIndex = 7
        Me.TbPgParameters.Text = "Parameter"
        Me.TbPgParameters.UseVisualStyleBackColor = True
        '
        'GrpBxParasFile
        '
        Me.GrpBxParasFile.Controls.Add(Me.BtnSave)
        Me.GrpBxParasFile.Controls.Add(Me.BtnLoad)
        Me.GrpBxParasFile.Location = New System.Drawing.Point(577, 399)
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
        Me.GrpBxParaTool.Location = New System.Drawing.Point(285, 399)
        Me.GrpBxParaTool.Name = "GrpBxParaTool"
        Me.GrpBxParaTool.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParaTool.TabIndex = 18
        Me.GrpBxParaTool.TabStop = False
        Me.GrpBxParaTool.Visible = False
        '
        'BtnValidateParas
        '
        Me.BtnValidateParas.Location = New System.Drawing.Point(147, 15)
        Me.BtnValidateParas.Name = "BtnValidateParas"
        Me.BtnValidateParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnValidateParas.TabIndex = RWOutputStat
        Me.BtnValidateParas.Text = "ValidateParas"
        Me.BtnValidateParas.UseVisualStyleBackColor = True
        '
        'BtnSetDefaultParas
        '
        Me.BtnSetDefaultParas.Location = New System.Drawing.Point(5, 15)
        Me.BtnSetDefaultParas.Name = "BtnSetDefaultParas"
        Me.BtnSetDefaultParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnSetDefaultParas.TabIndex = RWEventStat
        Me.BtnSetDefaultParas.Text = "SetDefaultParas"
        Me.BtnSetDefaultParas.UseVisualStyleBackColor = True
        '
        'GrpBxParasDev
        '
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasWrite)
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasRead)
        Me.GrpBxParasDev.Location = New System.Drawing.Point(3, 399)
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
        Me.ProgBarParas.Location = New System.Drawing.Point(3, 623)
        Me.ProgBarParas.Name = "ProgBarParas"
        Me.ProgBarParas.Size = New System.Drawing.Size(850, 23)
        Me.ProgBarParas.TabIndex = 7
        Me.ProgBarParas.Visible = False
        '
        'TCParameter
        '
        Me.TCParameter.Controls.Add(Me.TbPgLimits)
        Me.TCParameter.Controls.Add(Me.TbPgExtras)
        Me.TCParameter.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCParameter.ItemSize = New System.Drawing.Size(75, 18)
        Me.TCParameter.Location = New System.Drawing.Point(3, 3)
        Me.TCParameter.Name = "TCParameter"
        Me.TCParameter.SelectedIndex = 0
        Me.TCParameter.Size = New System.Drawing.Size(850, 390)
        Me.TCParameter.TabIndex = 0
        '
        'TbPgLimits
        '
        Me.TbPgLimits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbPgLimits.Controls.Add(Me.lbl200)
        Me.TbPgLimits.Controls.Add(Me.cbbxP4366)
        Me.TbPgLimits.Location = New System.Drawing.Point(4, 22)
        Me.TbPgLimits.Name = "TbPgLimits"
        Me.TbPgLimits.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgLimits.Size = New System.Drawing.Size(842, 364)
        Me.TbPgLimits.TabIndex = 0
        Me.TbPgLimits.Text = "Limits"
        Me.TbPgLimits.UseVisualStyleBackColor = True
        '
        'lbl200
        '
        Me.lbl200.AutoSize = True
        Me.lbl200.Location = New System.Drawing.Point(148, 38)
        Me.lbl200.Name = "lbl200"
        Me.lbl200.Size = New System.Drawing.Size(89, RWOutputStat)
        Me.lbl200.TabIndex = 25
        Me.lbl200.Text = "Abschaltschwelle"
        '
        'cbbxP4366
        '
        Me.cbbxP4366.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxP4366.FormattingEnabled = True
        Me.cbbxP4366.Items.AddRange(New Object() {"20", "30", "40", "50", "60", "70", "80"})
        Me.cbbxP4366.Location = New System.Drawing.Point(21, 35)
        Me.cbbxP4366.Name = "cbbxP4366"
        Me.cbbxP4366.Size = New System.Drawing.Size(121, 21)
        Me.cbbxP4366.TabIndex = 22
        '
        'TbPgExtras
        '
        Me.TbPgExtras.Controls.Add(Me.GrpBxHWParas)
        Me.TbPgExtras.Controls.Add(Me.GrpBxPassword)
        Me.TbPgExtras.Location = New System.Drawing.Point(4, 22)
        Me.TbPgExtras.Name = "TbPgExtras"
        Me.TbPgExtras.Size = New System.Drawing.Size(842, 364)
        Me.TbPgExtras.TabIndex = 5
        Me.TbPgExtras.Text = "Extras"
        Me.TbPgExtras.UseVisualStyleBackColor = True
        '
        'GrpBxHWParas
        '
        Me.GrpBxHWParas.Controls.Add(Me.BtnWriteHWParas)
        Me.GrpBxHWParas.Controls.Add(Me.BtnHWConfig)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWParasStr)
        Me.GrpBxHWParas.Controls.Add(Me.BtnReadHWParas)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara1)
        Me.GrpBxHWParas.Controls.Add(Me.TxtBxHWPara1)
        Me.GrpBxHWParas.Location = New System.Drawing.Point(3, 6)
        Me.GrpBxHWParas.Name = "GrpBxHWParas"
        Me.GrpBxHWParas.Size = New System.Drawing.Size(370, 306)
        Me.GrpBxHWParas.TabIndex = 0
        Me.GrpBxHWParas.TabStop = False
        Me.GrpBxHWParas.Text = "Hardware"
        '
        'BtnWriteHWParas
        '
        Me.BtnWriteHWParas.Location = New System.Drawing.Point(239, 226)
        Me.BtnWriteHWParas.Name = "BtnWriteHWParas"
        Me.BtnWriteHWParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnWriteHWParas.TabIndex = 29
        Me.BtnWriteHWParas.Text = "Eintragen"
        Me.BtnWriteHWParas.UseVisualStyleBackColor = True
        '
        'BtnHWConfig
        '
        Me.BtnHWConfig.Location = New System.Drawing.Point(239, 261)
        Me.BtnHWConfig.Name = "BtnHWConfig"
        Me.BtnHWConfig.Size = New System.Drawing.Size(114, 25)
        Me.BtnHWConfig.TabIndex = 28
        Me.BtnHWConfig.Text = "Übernehmen"
        Me.BtnHWConfig.UseVisualStyleBackColor = True
        Me.BtnHWConfig.Visible = False
        '
        'LblHWParasStr
        '
        Me.LblHWParasStr.AutoSize = True
        Me.LblHWParasStr.Location = New System.Drawing.Point(15, 14)
        Me.LblHWParasStr.Name = "LblHWParasStr"
        Me.LblHWParasStr.Size = New System.Drawing.Size(80, RWOutputStat)
        Me.LblHWParasStr.TabIndex = 15
        Me.LblHWParasStr.Text = "LblHWParasStr"
        '
        'BtnReadHWParas
        '
        Me.BtnReadHWParas.Location = New System.Drawing.Point(15, 261)
        Me.BtnReadHWParas.Name = "BtnReadHWParas"
        Me.BtnReadHWParas.Size = New System.Drawing.Size(100, 23)
        Me.BtnReadHWParas.TabIndex = 0
        Me.BtnReadHWParas.Text = "Auslesen"
        Me.BtnReadHWParas.UseVisualStyleBackColor = True
        '
        'LblHWPara1
        '
        Me.LblHWPara1.AutoSize = True
        Me.LblHWPara1.Location = New System.Drawing.Point(197, 39)
        Me.LblHWPara1.Name = "LblHWPara1"
        Me.LblHWPara1.Size = New System.Drawing.Size(92, RWOutputStat)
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
        Me.LblNewPIN2.Size = New System.Drawing.Size(94, RWOutputStat)
        Me.LblNewPIN2.TabIndex = 6
        Me.LblNewPIN2.Text = "PIN-Wiederholung"
        '
        'LblNewPIN
        '
        Me.LblNewPIN.AutoSize = True
        Me.LblNewPIN.Location = New System.Drawing.Point(145, 22)
        Me.LblNewPIN.Name = "LblNewPIN"
        Me.LblNewPIN.Size = New System.Drawing.Size(54, RWOutputStat)
        Me.LblNewPIN.TabIndex = 5
        Me.LblNewPIN.Text = "Neue PIN"
        '
        'LblPIN
        '
        Me.LblPIN.AutoSize = True
        Me.LblPIN.Location = New System.Drawing.Point(288, 84)
        Me.LblPIN.Name = "LblPIN"
        Me.LblPIN.Size = New System.Drawing.Size(25, RWOutputStat)
        Me.LblPIN.TabIndex = 4
        Me.LblPIN.Text = "PIN"
        Me.LblPIN.Visible = False
        '
        'TxtBxNewPIN2
        '
        Me.TxtBxNewPIN2.Location = New System.Drawing.Point(15, 45)
        Me.TxtBxNewPIN2.MaxLength = 4
        Me.TxtBxNewPIN2.Name = "TxtBxNewPIN2"
        Me.TxtBxNewPIN2.PasswordChar = "*"c
        Me.TxtBxNewPIN2.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxNewPIN2.TabIndex = 1
        Me.TxtBxNewPIN2.UseSystemPasswordChar = True
        '
        'TxtBxNewPIN
        '
        Me.TxtBxNewPIN.Location = New System.Drawing.Point(15, 19)
        Me.TxtBxNewPIN.MaxLength = 4
        Me.TxtBxNewPIN.Name = "TxtBxNewPIN"
        Me.TxtBxNewPIN.PasswordChar = "*"c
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
        Me.TxtBxPIN.PasswordChar = "*"c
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
        'TbPgStat
        '
        Me.TbPgStat.AutoScroll = True
        Me.TbPgStat.Controls.Add(Me.TCStat)
        Me.TbPgStat.Location = New System.Drawing.Point(4, 22)
        Me.TbPgStat.Name = "TbPgStat"
        Me.TbPgStat.Size = New System.Drawing.Size(856, 649)
        Me.TbPgStat.TabIndex = 8
        Me.TbPgStat.Text = "Statistik"
        Me.TbPgStat.UseVisualStyleBackColor = True
        '
        'TCStat
        '
        Me.TCStat.Controls.Add(Me.TbPgUserStat_)
        Me.TCStat.Controls.Add(Me.TbPgStat_ges)
        Me.TCStat.Controls.Add(Me.TbPgStat_Hist)
        Me.TCStat.Controls.Add(Me.TbPgStat_FlaHist)
        Me.TCStat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TCStat.Location = New System.Drawing.Point(0, 0)
        Me.TCStat.Name = "TCStat"
        Me.TCStat.SelectedIndex = 0
        Me.TCStat.Size = New System.Drawing.Size(856, 649)
        Me.TCStat.TabIndex = 0
        '
        'TbPgUserStat_
        '
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserMaxValue)
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserCounter1)
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserTimeCnt)
        Me.TbPgUserStat_.Controls.Add(Me.ProgressBarUserStat)
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserErrors1)
        Me.TbPgUserStat_.Controls.Add(Me.BtnResetUserStat)
        Me.TbPgUserStat_.Controls.Add(Me.BtnReadUserStat)
        Me.TbPgUserStat_.Location = New System.Drawing.Point(4, 22)
        Me.TbPgUserStat_.Name = "TbPgUserStat_"
        Me.TbPgUserStat_.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgUserStat_.Size = New System.Drawing.Size(848, 623)
        Me.TbPgUserStat_.TabIndex = 0
        Me.TbPgUserStat_.Text = "Betreiber"
        Me.TbPgUserStat_.UseVisualStyleBackColor = True
        '
        'GrpBxUserMaxValue
        '
        Me.GrpBxUserMaxValue.Controls.Add(Me.CbBxUserMaxValue)
        Me.GrpBxUserMaxValue.Location = New System.Drawing.Point(422, 141)
        Me.GrpBxUserMaxValue.Name = "GrpBxUserMaxValue"
        Me.GrpBxUserMaxValue.Size = New System.Drawing.Size(397, 240)
        Me.GrpBxUserMaxValue.TabIndex = RWOutputStat
        Me.GrpBxUserMaxValue.TabStop = False
        Me.GrpBxUserMaxValue.Text = "Extremwerte"
        '
        'CbBxUserMaxValue
        '
        Me.CbBxUserMaxValue.FormattingEnabled = True
        Me.CbBxUserMaxValue.Items.AddRange(New Object() {"4390;] Maximale Temperatur", "4391;] Minimale Temperatur", "4392;[V] Maximale Spannung", "4393;] Maximale Temperatur", "4394;] Minimale Temperatur", "4395;[V] Maximale Spannung"})
        Me.CbBxUserMaxValue.Location = New System.Drawing.Point(3, 19)
        Me.CbBxUserMaxValue.Name = "CbBxUserMaxValue"
        Me.CbBxUserMaxValue.Size = New System.Drawing.Size(214, 21)
        Me.CbBxUserMaxValue.TabIndex = 4
        Me.CbBxUserMaxValue.UseWaitCursor = True
        Me.CbBxUserMaxValue.Visible = False
        '
        'GrpBxUserCounter1
        '
        Me.GrpBxUserCounter1.Controls.Add(Me.CbBxCounterTexts)
        Me.GrpBxUserCounter1.Location = New System.Drawing.Point(3, 3)
        Me.GrpBxUserCounter1.Name = "GrpBxUserCounter1"
        Me.GrpBxUserCounter1.Size = New System.Drawing.Size(844, 107)
        Me.GrpBxUserCounter1.TabIndex = 7
        Me.GrpBxUserCounter1.TabStop = False
        Me.GrpBxUserCounter1.Text = "Zähler"
        '
        'CbBxCounterTexts
        '
        Me.CbBxCounterTexts.Items.AddRange(New Object() {"3456;[n] Netzspannung", "3457;", "4374;[n] Flamme Ein", "4375;", "4378;[n] Reset Ein", "4379;", "4382;[n] Shutter Zu", "4383;", "3756;[n] Netzspannung", "3757;", "4376;[n] Flamme Ein", "4377;", "4380;[n] Reset Ein", "4381;", "4384;[n] Shutter Ein", "4385;"})
        Me.CbBxCounterTexts.Location = New System.Drawing.Point(14, 39)
        Me.CbBxCounterTexts.Name = "CbBxCounterTexts"
        Me.CbBxCounterTexts.Size = New System.Drawing.Size(214, 21)
        Me.CbBxCounterTexts.TabIndex = 1
        Me.CbBxCounterTexts.UseWaitCursor = True
        Me.CbBxCounterTexts.Visible = False
        '
        'GrpBxUserTimeCnt
        '
        Me.GrpBxUserTimeCnt.Controls.Add(Me.CbBxUserTimeCnt)
        Me.GrpBxUserTimeCnt.Location = New System.Drawing.Point(3, 141)
        Me.GrpBxUserTimeCnt.Name = "GrpBxUserTimeCnt"
        Me.GrpBxUserTimeCnt.Size = New System.Drawing.Size(415, 240)
        Me.GrpBxUserTimeCnt.TabIndex = 14
        Me.GrpBxUserTimeCnt.TabStop = False
        Me.GrpBxUserTimeCnt.Text = "Zeiten"
        '
        'CbBxUserTimeCnt
        '
        Me.CbBxUserTimeCnt.FormattingEnabled = True
        Me.CbBxUserTimeCnt.Items.AddRange(New Object() {"4372;[h] Betriebstunden Power On", "4373;", "4388;[h] Betriebsstunden Flamme", "4389;", "4370;[h] Betriebstunden Power On", "4371;", "4386;[h] Betriebsstunden Flamme", "4387;"})
        Me.CbBxUserTimeCnt.Location = New System.Drawing.Point(14, 33)
        Me.CbBxUserTimeCnt.Name = "CbBxUserTimeCnt"
        Me.CbBxUserTimeCnt.Size = New System.Drawing.Size(214, 21)
        Me.CbBxUserTimeCnt.TabIndex = 2
        Me.CbBxUserTimeCnt.UseWaitCursor = True
        Me.CbBxUserTimeCnt.Visible = False
        '
        'ProgressBarUserStat
        '
        Me.ProgressBarUserStat.Location = New System.Drawing.Point(294, 527)
        Me.ProgressBarUserStat.Name = "ProgressBarUserStat"
        Me.ProgressBarUserStat.Size = New System.Drawing.Size(546, 22)
        Me.ProgressBarUserStat.TabIndex = RWEventStat
        Me.ProgressBarUserStat.Visible = False
        '
        'GrpBxUserErrors1
        '
        Me.GrpBxUserErrors1.Controls.Add(Me.PanelUserErrors1)
        Me.GrpBxUserErrors1.Location = New System.Drawing.Point(3, 384)
        Me.GrpBxUserErrors1.Name = "GrpBxUserErrors1"
        Me.GrpBxUserErrors1.Size = New System.Drawing.Size(671, 137)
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
        Me.PanelUserErrors1.Size = New System.Drawing.Size(665, 118)
        Me.PanelUserErrors1.TabIndex = 0
        '
        'CbBxFcodesTexts
        '
        Me.CbBxFcodesTexts.FormattingEnabled = True
        Me.CbBxFcodesTexts.Items.AddRange(New Object() {"1;01;Fremdlicht", "2;02;Keine Flamme Sicherheitszeit 1", "3;03;Flammenausfall Flammenstabilisierungszeit 1", "4;04;Keine Flamme Sicherheitszeit 1", "5;05;Flammenausfall Flammenstabilisierungszeit 1", "6;06;Flammenausfall Sicherheitszeit 2", "7;07;Flammenausfall Flammenstabilisierungszeit 2", "8;08;Flammenausfall im Betrieb", "10;10;Zu häufig fernentriegelt", "11;11;Zu viele Wiederanläufe", "12;12;Zu viele Wiederanläufe Brenner 2", "20;20;Ausgang Reglerfreigabe (Kl. 56)", "21;21;Gleichzeitige Ansteuerung (Kl. 51, 52)", "22;22;Verdrahtung Stellantrieb (Kl. 52-55)", "23;23;Rückmeldung Stellantrieb (Kl. 52)", "24;24;Busregelung Max/Min gleichzeitig", "30;30;NFS-Parameter inkonsistent", "31;31;FS-Parameter inkonsistent", "32;32;Netzspannung", "33;33;Fehlerhafte Parametrierung", "34;34;Ansteuerung Luftventil defekt", "35;35;Busmodul inkompatibel", "36;36;Leistungsmodul defekt", "37;37;Funktionskontrolle Schütze (Kl. 68)", "38;38;Gebläse nicht betriebsbereit ", "39;39;Sicherung defekt", "40;40;Leckage Eingangsventil(e)", "41;41;Leckage Ausgangsventil(e)", "42;42;Leckage Brennerventil(e)", "44;44;Verdrahtung Druckwächter/Gasventile", "45;45;Verdrahtung Gasventile", "50;50;Freigabe/Not-Halt", "51;51;Sicherung defekt", "52;52;Permanente Fernentriegelung", "53;53;Taktzyklus zu kurz", "54;54;Wartet auf Zündstellung (LDS)", "56;56;Verdrahtung Mehrflammenüberwachung", "57;57;Menox ohne HT-Signal", "60;60;Übertemperatur STB", "62;62;Leitungsbruch Thermoelement 1", "63;63;Leitungsbruch Thermoelement 2", "64;64;Kurzschluss Thermoelement 1", "65;65;Kurzschluss Thermoelement 2", "66;66;Grenzwert Temperaturdifferenz", "67;67;Ofentemp. außerhalb Messbereich", "70;70;Betriebsmeldung Brennersteuerungen ", "72;72;Brennersteuerungen nicht bereit", "80;80;Interner Fehler", "81;81;Interner Fehler", "82;82;Interner Fehler", "83;83;Interner Fehler", "84;84;Interner Fehler", "85;85;Interner Fehler", "86;86;Interner Fehler", "87;87;Interner Fehler", "88;88;Interner Fehler", "89;89;Interner Fehler", "90;90;Interner Fehler", "91;91;Interner Fehler", "92;92;Interner Fehler", "93;93;Interner Fehler", "94;94;Interner Fehler", "95;95;Interner Fehler", "96;96;Interner Fehler", "97;97;Interner Fehler", "98;98;Interner Fehler", "99;99;Interner Fehler", "100;100;Interner Fehler", "101;101;Interner Fehler", "102;Ac;Min. Leistung wird nicht erreicht", "103;Ao;Max. Leistung wird nicht erreicht", "104;Ai;Zündleistung wird nicht erreicht", "105;Ao;Mittlere Leistung wird nicht erreicht", "106;04;Flammenausfall im Betrieb Brenner 1", "107;01;Fremdlicht Brenner 1", "110;08;Flammenausfall im Betrieb Brenner 2", "111;05;Fremdlicht Brenner 2", "113;c1;POC-Ventil offen", "118;c8;POC-Ventil geschlossen", "120;d0;Ruhestellung Luftüberwachung", "121;d1;Luftmangel", "122;d2;Luftmangel", "123;d3;Luftmangel", "124;d4;Luftmangel", "125;d5;Luftmangel", "126;d6;Luftmangel", "127;d7;Luftmangel", "128;d8;Luftmangel", "129;d9;Luftmangel", "130;o0;Gasüberdruck", "131;o1;Gasüberdruck", "132;o2;Gasüberdruck", "133;o3;Gasüberdruck", "134;o4;Gasüberdruck", "135;o5;Gasüberdruck", "136;o6;Gasüberdruck", "137;o7;Gasüberdruck", "138;o8;Gasüberdruck", "139;o9;Gasüberdruck", "140;u0;Gasmangel", "141;u1;Gasmangel", "142;u2;Gasmangel", "143;u3;Gasmangel", "144;u4;Gasmangel", "145;u5;Gasmangel", "146;u6;Gasmangel", "147;u7;Gasmangel", "148;u8;Gasmangel", "149;u9;Gasmangel", "150;n0;Wartet auf Verbindung", "151;n1;Ungültige Adresse", "152;n2;Ungültige Konfiguration", "153;n3;Ungültiger Netzwerkname", "154;n4;Controller in STOP", "155;n5;Neustart Busmodul", "171;F1;Fremdlicht Brenner 1 (MFC)", "172;F2;Keine Flamme Sicherheitszeit 1 (MFC)", "173;F3;Flammenausfall Flammenstabilisierungszeit 1 (MFC)", "174;F4;Flammenausfall Betrieb Brenner 1 (MFC)", "181;A1;Fremdlicht Brenner 1", "182;A2;Keine Flamme Sicherheitszeit 1", "183;A3;Flammenausfall Flammenstabilisierungszeit 1", "184;A4;Flammenausfall im Betrieb Brenner 1", "185;A5;Fremdlicht Brenner 2", "186;A6;Flammenausfall Sicherheitszeit 2", "187;A7;Flammenausfall Flammenstabilisierungszeit 2", "188;A8;Flammenausfall Betrieb Brenner 2", "210;51;Sicherheitskette unterbrochen", "211;11;Zu viele Wiederanläufe Brenner 1", "216;OT;Übertemperatur", "217;UV;UV-Sensor defekt", "230;bc;Parameter-Chip-Card (PCC)", "231;bE;Kommunikation mit Busmodul ", "232;dP;Luftströmung Vorspülung", "233;FF;Flamme-Flox", "234;PB;Busfehler", "235;tc;Dichtheitskontrolle"})
        Me.CbBxFcodesTexts.Location = New System.Drawing.Point(93, 28)
        Me.CbBxFcodesTexts.Name = "CbBxFcodesTexts"
        Me.CbBxFcodesTexts.Size = New System.Drawing.Size(216, 21)
        Me.CbBxFcodesTexts.TabIndex = 1
        Me.CbBxFcodesTexts.Visible = False
        '
        'BtnResetUserStat
        '
        Me.BtnResetUserStat.Location = New System.Drawing.Point(144, 527)
        Me.BtnResetUserStat.Name = "BtnResetUserStat"
        Me.BtnResetUserStat.Size = New System.Drawing.Size(120, 23)
        Me.BtnResetUserStat.TabIndex = 5
        Me.BtnResetUserStat.Text = "Rücksetzen"
        Me.BtnResetUserStat.UseVisualStyleBackColor = True
        '
        'BtnReadUserStat
        '
        Me.BtnReadUserStat.Location = New System.Drawing.Point(3, 527)
        Me.BtnReadUserStat.Name = "BtnReadUserStat"
        Me.BtnReadUserStat.Size = New System.Drawing.Size(120, 23)
        Me.BtnReadUserStat.TabIndex = 4
        Me.BtnReadUserStat.Text = "Auslesen"
        Me.BtnReadUserStat.UseVisualStyleBackColor = True
        '
        'TbPgStat_ges
        '
        Me.TbPgStat_ges.Controls.Add(Me.btnResetStat)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxMaxValue)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxTimeCnt)
        Me.TbPgStat_ges.Controls.Add(Me.ProgressBarStat)
        Me.TbPgStat_ges.Controls.Add(Me.BtnSaveStat)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxErrors1)
        Me.TbPgStat_ges.Controls.Add(Me.BtnReadStat)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxCounter1)
        Me.TbPgStat_ges.Location = New System.Drawing.Point(4, 22)
        Me.TbPgStat_ges.Name = "TbPgStat_ges"
        Me.TbPgStat_ges.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgStat_ges.Size = New System.Drawing.Size(848, 623)
        Me.TbPgStat_ges.TabIndex = 1
        Me.TbPgStat_ges.Text = "Gesamt"
        Me.TbPgStat_ges.UseVisualStyleBackColor = True
        '
        'btnResetStat
        '
        Me.btnResetStat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResetStat.Location = New System.Drawing.Point(281, 588)
        Me.btnResetStat.Name = "btnResetStat"
        Me.btnResetStat.Size = New System.Drawing.Size(120, 23)
        Me.btnResetStat.TabIndex = 18
        Me.btnResetStat.Text = "Rücksetzen"
        Me.btnResetStat.UseVisualStyleBackColor = True
        Me.btnResetStat.Visible = False
        '
        'GrpBxMaxValue
        '
        Me.GrpBxMaxValue.Controls.Add(Me.CbBxMaxValue)
        Me.GrpBxMaxValue.Location = New System.Drawing.Point(441, 81)
        Me.GrpBxMaxValue.Name = "GrpBxMaxValue"
        Me.GrpBxMaxValue.Size = New System.Drawing.Size(400, 270)
        Me.GrpBxMaxValue.TabIndex = 17
        Me.GrpBxMaxValue.TabStop = False
        Me.GrpBxMaxValue.Text = "Extremwerte"
        '
        'CbBxMaxValue
        '
        Me.CbBxMaxValue.FormattingEnabled = True
        Me.CbBxMaxValue.Items.AddRange(New Object() {"4390;[°C] Maximale Temperatur", "4391;[°C] Minimale Temperatur", "4392;[V] Maximale Spannung", "4393;[°C] Maximale Temperatur", "4394;[°C] Minimale Temperatur", "4395;[V] Maximale Spannung"})
        Me.CbBxMaxValue.Location = New System.Drawing.Point(6, 29)
        Me.CbBxMaxValue.Name = "CbBxMaxValue"
        Me.CbBxMaxValue.Size = New System.Drawing.Size(214, 21)
        Me.CbBxMaxValue.TabIndex = 4
        Me.CbBxMaxValue.UseWaitCursor = True
        Me.CbBxMaxValue.Visible = False
        '
        'GrpBxTimeCnt
        '
        Me.GrpBxTimeCnt.Controls.Add(Me.CbBxTimeCnt)
        Me.GrpBxTimeCnt.Location = New System.Drawing.Point(3, 81)
        Me.GrpBxTimeCnt.Name = "GrpBxTimeCnt"
        Me.GrpBxTimeCnt.Size = New System.Drawing.Size(415, 269)
        Me.GrpBxTimeCnt.TabIndex = 16
        Me.GrpBxTimeCnt.TabStop = False
        Me.GrpBxTimeCnt.Text = "Zeiten"
        '
        'CbBxTimeCnt
        '
        Me.CbBxTimeCnt.FormattingEnabled = True
        Me.CbBxTimeCnt.Location = New System.Drawing.Point(RWOutputStat, 28)
        Me.CbBxTimeCnt.Name = "CbBxTimeCnt"
        Me.CbBxTimeCnt.Size = New System.Drawing.Size(214, 21)
        Me.CbBxTimeCnt.TabIndex = 2
        Me.CbBxTimeCnt.UseWaitCursor = True
        Me.CbBxTimeCnt.Visible = False
        '
        'ProgressBarStat
        '
        Me.ProgressBarStat.Location = New System.Drawing.Point(441, 588)
        Me.ProgressBarStat.Name = "ProgressBarStat"
        Me.ProgressBarStat.Size = New System.Drawing.Size(397, 22)
        Me.ProgressBarStat.TabIndex = 15
        Me.ProgressBarStat.Visible = False
        '
        'BtnSaveStat
        '
        Me.BtnSaveStat.Location = New System.Drawing.Point(144, 588)
        Me.BtnSaveStat.Name = "BtnSaveStat"
        Me.BtnSaveStat.Size = New System.Drawing.Size(120, 23)
        Me.BtnSaveStat.TabIndex = 14
        Me.BtnSaveStat.Text = "Speichern"
        Me.ToolTipFCU.SetToolTip(Me.BtnSaveStat, "Speichert alle Statistikdaten")
        Me.BtnSaveStat.UseVisualStyleBackColor = True
        '
        'GrpBxErrors1
        '
        Me.GrpBxErrors1.Controls.Add(Me.PanelErrors1)
        Me.GrpBxErrors1.Location = New System.Drawing.Point(3, 390)
        Me.GrpBxErrors1.Name = "GrpBxErrors1"
        Me.GrpBxErrors1.Size = New System.Drawing.Size(838, 192)
        Me.GrpBxErrors1.TabIndex = 8
        Me.GrpBxErrors1.TabStop = False
        Me.GrpBxErrors1.Text = "Fehler/Warnungen"
        '
        'PanelErrors1
        '
        Me.PanelErrors1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelErrors1.Location = New System.Drawing.Point(3, 16)
        Me.PanelErrors1.Name = "PanelErrors1"
        Me.PanelErrors1.Size = New System.Drawing.Size(832, 173)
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
        'GrpBxCounter1
        '
        Me.GrpBxCounter1.Location = New System.Drawing.Point(3, 3)
        Me.GrpBxCounter1.Name = "GrpBxCounter1"
        Me.GrpBxCounter1.Size = New System.Drawing.Size(844, 72)
        Me.GrpBxCounter1.TabIndex = 9
        Me.GrpBxCounter1.TabStop = False
        Me.GrpBxCounter1.Text = "Zähler"
        '
        'TbPgStat_Hist
        '
        Me.TbPgStat_Hist.Controls.Add(Me.BtnResetHistorie)
        Me.TbPgStat_Hist.Controls.Add(Me.BtnReadHistorie)
        Me.TbPgStat_Hist.Controls.Add(Me.GrpBxHistorie)
        Me.TbPgStat_Hist.Location = New System.Drawing.Point(4, 22)
        Me.TbPgStat_Hist.Name = "TbPgStat_Hist"
        Me.TbPgStat_Hist.Size = New System.Drawing.Size(848, 623)
        Me.TbPgStat_Hist.TabIndex = 2
        Me.TbPgStat_Hist.Text = "Fehlerhistorie"
        Me.TbPgStat_Hist.UseVisualStyleBackColor = True
        '
        'BtnResetHistorie
        '
        Me.BtnResetHistorie.Location = New System.Drawing.Point(130, 351)
        Me.BtnResetHistorie.Name = "BtnResetHistorie"
        Me.BtnResetHistorie.Size = New System.Drawing.Size(120, 23)
        Me.BtnResetHistorie.TabIndex = 7
        Me.BtnResetHistorie.Text = "Rücksetzen"
        Me.BtnResetHistorie.UseVisualStyleBackColor = True
        '
        'BtnReadHistorie
        '
        Me.BtnReadHistorie.Location = New System.Drawing.Point(4, 351)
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
        Me.GrpBxHistorie.Size = New System.Drawing.Size(836, 342)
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
        Me.Label55.Size = New System.Drawing.Size(145, RWOutputStat)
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
        Me.Label54.Size = New System.Drawing.Size(108, RWOutputStat)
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
        Me.Label53.Size = New System.Drawing.Size(62, RWOutputStat)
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
        Me.Label52.Size = New System.Drawing.Size(62, RWOutputStat)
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
        Me.Label51.Size = New System.Drawing.Size(29, RWOutputStat)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Step"
        '
        'LblAktuell
        '
        Me.LblAktuell.AutoSize = True
        Me.LblAktuell.Location = New System.Drawing.Point(20, 63)
        Me.LblAktuell.Name = "LblAktuell"
        Me.LblAktuell.Size = New System.Drawing.Size(42, RWOutputStat)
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
        Me.LblBetriebsstd.Size = New System.Drawing.Size(77, RWOutputStat)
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
        Me.LblError10.Size = New System.Drawing.Size(22, RWOutputStat)
        Me.LblError10.TabIndex = 25
        Me.LblError10.Text = "10:"
        '
        'LblError9
        '
        Me.LblError9.AutoSize = True
        Me.LblError9.Location = New System.Drawing.Point(20, 280)
        Me.LblError9.Name = "LblError9"
        Me.LblError9.Size = New System.Drawing.Size(16, RWOutputStat)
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
        Me.LblError8.Size = New System.Drawing.Size(16, RWOutputStat)
        Me.LblError8.TabIndex = 21
        Me.LblError8.Text = "8:"
        '
        'LblError7
        '
        Me.LblError7.AutoSize = True
        Me.LblError7.Location = New System.Drawing.Point(20, 233)
        Me.LblError7.Name = "LblError7"
        Me.LblError7.Size = New System.Drawing.Size(16, RWOutputStat)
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
        Me.LblError6.Size = New System.Drawing.Size(16, RWOutputStat)
        Me.LblError6.TabIndex = 17
        Me.LblError6.Text = "6:"
        '
        'LblError5
        '
        Me.LblError5.AutoSize = True
        Me.LblError5.Location = New System.Drawing.Point(20, 185)
        Me.LblError5.Name = "LblError5"
        Me.LblError5.Size = New System.Drawing.Size(16, RWOutputStat)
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
        Me.LblError4.Size = New System.Drawing.Size(16, RWOutputStat)
        Me.LblError4.TabIndex = RWOutputStat
        Me.LblError4.Text = "4:"
        '
        'LblError3
        '
        Me.LblError3.AutoSize = True
        Me.LblError3.Location = New System.Drawing.Point(20, 138)
        Me.LblError3.Name = "LblError3"
        Me.LblError3.Size = New System.Drawing.Size(16, RWOutputStat)
        Me.LblError3.TabIndex = RWEventStat
        Me.LblError3.Text = "3:"
        '
        'TxtBxError2
        '
        Me.TxtBxError2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError2.Location = New System.Drawing.Point(82, 111)
        Me.TxtBxError2.Name = "TxtBxError2"
        Me.TxtBxError2.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError2.TabIndex = StreamTimeCnt
        Me.TxtBxError2.TabStop = False
        '
        'TxtBxError1
        '
        Me.TxtBxError1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError1.Location = New System.Drawing.Point(82, 87)
        Me.TxtBxError1.Name = "TxtBxError1"
        Me.TxtBxError1.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError1.TabIndex = StreamMaxValue
        Me.TxtBxError1.TabStop = False
        '
        'LblError2
        '
        Me.LblError2.AutoSize = True
        Me.LblError2.Location = New System.Drawing.Point(20, 114)
        Me.LblError2.Name = "LblError2"
        Me.LblError2.Size = New System.Drawing.Size(16, RWOutputStat)
        Me.LblError2.TabIndex = 2
        Me.LblError2.Text = "2:"
        '
        'LblError1
        '
        Me.LblError1.AutoSize = True
        Me.LblError1.Location = New System.Drawing.Point(20, 90)
        Me.LblError1.Name = "LblError1"
        Me.LblError1.Size = New System.Drawing.Size(39, RWOutputStat)
        Me.LblError1.TabIndex = 1
        Me.LblError1.Text = "Letzte:"
        '
        'LblErrorMessage
        '
        Me.LblErrorMessage.AutoSize = True
        Me.LblErrorMessage.Location = New System.Drawing.Point(79, 44)
        Me.LblErrorMessage.Name = "LblErrorMessage"
        Me.LblErrorMessage.Size = New System.Drawing.Size(66, RWOutputStat)
        Me.LblErrorMessage.TabIndex = 0
        Me.LblErrorMessage.Text = "Störmeldung"
        '
        'TbPgStat_FlaHist
        '
        Me.TbPgStat_FlaHist.Controls.Add(Me.grbxFlameHist)
        Me.TbPgStat_FlaHist.Controls.Add(Me.btnUpdate)
        Me.TbPgStat_FlaHist.Location = New System.Drawing.Point(4, 22)
        Me.TbPgStat_FlaHist.Name = "TbPgStat_FlaHist"
        Me.TbPgStat_FlaHist.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgStat_FlaHist.Size = New System.Drawing.Size(848, 623)
        Me.TbPgStat_FlaHist.TabIndex = 4
        Me.TbPgStat_FlaHist.Text = "Flammenhistorie"
        Me.TbPgStat_FlaHist.UseVisualStyleBackColor = True
        '
        'grbxFlameHist
        '
        Me.grbxFlameHist.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.grbxFlameHist.Controls.Add(Me.Chart_FlameHist)
        Me.grbxFlameHist.Dock = System.Windows.Forms.DockStyle.Top
        Me.grbxFlameHist.Location = New System.Drawing.Point(3, 3)
        Me.grbxFlameHist.Name = "grbxFlameHist"
        Me.grbxFlameHist.Size = New System.Drawing.Size(842, 577)
        Me.grbxFlameHist.TabIndex = 67
        Me.grbxFlameHist.TabStop = False
        '
        'Chart_FlameHist
        '
        Me.Chart_FlameHist.BackColor = System.Drawing.SystemColors.Menu
        Me.Chart_FlameHist.BorderSkin.BackColor = System.Drawing.Color.Transparent
        Me.Chart_FlameHist.BorderSkin.BackSecondaryColor = System.Drawing.Color.Transparent
        Me.Chart_FlameHist.BorderSkin.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.Chart_FlameHist.BorderSkin.PageColor = System.Drawing.Color.Transparent
        ChartArea1.AxisX.LabelStyle.Interval = 1.0R
        ChartArea1.AxisX.LabelStyle.IntervalOffset = 0.0R
        ChartArea1.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisX.MinorGrid.Enabled = True
        ChartArea1.AxisX.MinorGrid.Interval = 1.0R
        ChartArea1.AxisX.MinorTickMark.Enabled = True
        ChartArea1.AxisX.MinorTickMark.Interval = 1.0R
        ChartArea1.AxisX.Title = "Zeit [s]"
        ChartArea1.AxisY.Title = "UV-Strom [%]"
        ChartArea1.BackColor = System.Drawing.Color.Silver
        ChartArea1.BackImageTransparentColor = System.Drawing.Color.Transparent
        ChartArea1.BackSecondaryColor = System.Drawing.Color.White
        ChartArea1.Name = "ChartArea1"
        Me.Chart_FlameHist.ChartAreas.Add(ChartArea1)
        Me.Chart_FlameHist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_FlameHist.Enabled = False
        Me.Chart_FlameHist.Location = New System.Drawing.Point(3, 16)
        Me.Chart_FlameHist.Name = "Chart_FlameHist"
        Me.Chart_FlameHist.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Berry
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.LabelAngle = 45
        Series1.LegendText = "Flammensignal (History)"
        Series1.Name = "SerieOutpHist"
        Series1.SmartLabelStyle.Enabled = False
        Me.Chart_FlameHist.Series.Add(Series1)
        Me.Chart_FlameHist.Size = New System.Drawing.Size(836, 558)
        Me.Chart_FlameHist.TabIndex = 68
        Me.Chart_FlameHist.Text = "Chart2"
        '
        'btnUpdate
        '
        Me.btnUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUpdate.Location = New System.Drawing.Point(19, 632)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 66
        Me.btnUpdate.Text = "update"
        Me.btnUpdate.UseVisualStyleBackColor = True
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
        Me.Debug.Size = New System.Drawing.Size(856, 649)
        Me.Debug.TabIndex = 6
        Me.Debug.Text = "Debug"
        Me.Debug.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, RWOutputStat)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Breite"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, RWOutputStat)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, RWOutputStat)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Formular"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(78, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(RWOutputStat, RWOutputStat)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(78, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(RWOutputStat, RWOutputStat)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, RWOutputStat)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Höhe"
        '
        'TbPgTemps
        '
        Me.TbPgTemps.Location = New System.Drawing.Point(4, 22)
        Me.TbPgTemps.Name = "TbPgTemps"
        Me.TbPgTemps.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgTemps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TbPgTemps.Size = New System.Drawing.Size(838, 564)
        Me.TbPgTemps.TabIndex = 1
        Me.TbPgTemps.Text = "Temperaturüberwachung"
        Me.TbPgTemps.UseVisualStyleBackColor = True
        '
        'TbPgAir
        '
        Me.TbPgAir.Location = New System.Drawing.Point(4, 22)
        Me.TbPgAir.Name = "TbPgAir"
        Me.TbPgAir.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgAir.Size = New System.Drawing.Size(838, 564)
        Me.TbPgAir.TabIndex = 2
        Me.TbPgAir.Text = "Luft"
        Me.TbPgAir.UseVisualStyleBackColor = True
        '
        'TbPgTC
        '
        Me.TbPgTC.Location = New System.Drawing.Point(4, 22)
        Me.TbPgTC.Name = "TbPgTC"
        Me.TbPgTC.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgTC.Size = New System.Drawing.Size(838, 564)
        Me.TbPgTC.TabIndex = 3
        Me.TbPgTC.Text = "TC"
        Me.TbPgTC.UseVisualStyleBackColor = True
        '
        'TbPgCommon
        '
        Me.TbPgCommon.Location = New System.Drawing.Point(4, 22)
        Me.TbPgCommon.Name = "TbPgCommon"
        Me.TbPgCommon.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgCommon.Size = New System.Drawing.Size(838, 564)
        Me.TbPgCommon.TabIndex = 4
        Me.TbPgCommon.Text = "Allgemein"
        Me.TbPgCommon.UseVisualStyleBackColor = True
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
        Me.PanelOnline.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelOnline.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOnline.Location = New System.Drawing.Point(0, 0)
        Me.PanelOnline.Name = "PanelOnline"
        Me.PanelOnline.Size = New System.Drawing.Size(864, 5)
        Me.PanelOnline.TabIndex = 3
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "PrideTo_Betriebsbereit.png")
        Me.ImageList1.Images.SetKeyName(1, "PrideTo_Flamme_off.png")
        Me.ImageList1.Images.SetKeyName(2, "PrideTo_Flamme_on.png")
        Me.ImageList1.Images.SetKeyName(3, "PrideTo_Gerätefehler.png")
        Me.ImageList1.Images.SetKeyName(4, "PrideTo_Sicherheitsabschaltung.png")
        Me.ImageList1.Images.SetKeyName(5, "PrideTo_Störverriegelung.png")
        Me.ImageList1.Images.SetKeyName(6, "PrideTo_Warnung.png")
        '
        'frmDeviceUVC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(864, 675)
        Me.Controls.Add(Me.PanelOnline)
        Me.Controls.Add(Me.TC)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(870, 550)
        Me.Name = "frmDeviceUVC"
        Me.Text = "UVC"
        Me.TC.ResumeLayout(False)
        Me.ProcessValues.ResumeLayout(False)
        Me.grpbxFlameIntense.ResumeLayout(False)
        Me.grpbxFlameIntense.PerformLayout()
        CType(Me.PictureBoxDrawHystB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDrawHystA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBxBetrieb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBxStoerung2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBxFlame2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBxBetrieb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBxStoerung1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBxFlame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlK1Info.ResumeLayout(False)
        Me.pnlK1Info.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TbPgParameters.ResumeLayout(False)
        Me.GrpBxParasFile.ResumeLayout(False)
        Me.GrpBxParaTool.ResumeLayout(False)
        Me.GrpBxParasDev.ResumeLayout(False)
        Me.TCParameter.ResumeLayout(False)
        Me.TbPgLimits.ResumeLayout(False)
        Me.TbPgLimits.PerformLayout()
        Me.TbPgExtras.ResumeLayout(False)
        Me.GrpBxHWParas.ResumeLayout(False)
        Me.GrpBxHWParas.PerformLayout()
        Me.GrpBxPassword.ResumeLayout(False)
        Me.GrpBxPassword.PerformLayout()
        Me.TbPgStat.ResumeLayout(False)
        Me.TCStat.ResumeLayout(False)
        Me.TbPgUserStat_.ResumeLayout(False)
        Me.GrpBxUserMaxValue.ResumeLayout(False)
        Me.GrpBxUserCounter1.ResumeLayout(False)
        Me.GrpBxUserTimeCnt.ResumeLayout(False)
        Me.GrpBxUserErrors1.ResumeLayout(False)
        Me.PanelUserErrors1.ResumeLayout(False)
        Me.TbPgStat_ges.ResumeLayout(False)
        Me.GrpBxMaxValue.ResumeLayout(False)
        Me.GrpBxTimeCnt.ResumeLayout(False)
        Me.GrpBxErrors1.ResumeLayout(False)
        Me.TbPgStat_Hist.ResumeLayout(False)
        Me.GrpBxHistorie.ResumeLayout(False)
        Me.GrpBxHistorie.PerformLayout()
        Me.GrpBxDiagHist.ResumeLayout(False)
        Me.GrpBxDiagHist.PerformLayout()
        Me.TbPgStat_FlaHist.ResumeLayout(False)
        Me.grbxFlameHist.ResumeLayout(False)
        CType(Me.Chart_FlameHist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Debug.ResumeLayout(False)
        Me.Debug.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents ProcessValues As System.Windows.Forms.TabPage
    Friend WithEvents TbPgStat As System.Windows.Forms.TabPage
    Friend WithEvents TCStat As System.Windows.Forms.TabControl
    Friend WithEvents TbPgStat_Hist As System.Windows.Forms.TabPage
    Friend WithEvents BtnReadHistorie As System.Windows.Forms.Button
    Friend WithEvents GrpBxHistorie As System.Windows.Forms.GroupBox
    Friend WithEvents LblAktuell As System.Windows.Forms.Label
    Friend WithEvents TxtBxHistAktBetriebstd As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour7 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour8 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour9 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour10 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour1 As System.Windows.Forms.TextBox
    Friend WithEvents LblBetriebsstd As System.Windows.Forms.Label
    Friend WithEvents TxtBxError10 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxError9 As System.Windows.Forms.TextBox
    Friend WithEvents LblError10 As System.Windows.Forms.Label
    Friend WithEvents LblError9 As System.Windows.Forms.Label
    Friend WithEvents TxtBxError8 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxError7 As System.Windows.Forms.TextBox
    Friend WithEvents LblError8 As System.Windows.Forms.Label
    Friend WithEvents LblError7 As System.Windows.Forms.Label
    Friend WithEvents TxtBxError6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxError5 As System.Windows.Forms.TextBox
    Friend WithEvents LblError6 As System.Windows.Forms.Label
    Friend WithEvents LblError5 As System.Windows.Forms.Label
    Friend WithEvents TxtBxError4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxError3 As System.Windows.Forms.TextBox
    Friend WithEvents LblError4 As System.Windows.Forms.Label
    Friend WithEvents LblError3 As System.Windows.Forms.Label
    Friend WithEvents TxtBxError2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxError1 As System.Windows.Forms.TextBox
    Friend WithEvents LblError2 As System.Windows.Forms.Label
    Friend WithEvents LblError1 As System.Windows.Forms.Label
    Friend WithEvents LblErrorMessage As System.Windows.Forms.Label
    Friend WithEvents BtnResetHistorie As System.Windows.Forms.Button
    Friend WithEvents TbPgStat_ges As System.Windows.Forms.TabPage
    Friend WithEvents TbPgStat_FlaHist As System.Windows.Forms.TabPage
    Friend WithEvents TbPgUserStat_ As System.Windows.Forms.TabPage
    Friend WithEvents BtnResetUserStat As System.Windows.Forms.Button
    Friend WithEvents BtnReadUserStat As System.Windows.Forms.Button
    Friend WithEvents BtnSaveStat As System.Windows.Forms.Button
    Friend WithEvents BtnReadStat As System.Windows.Forms.Button
    Friend WithEvents TimerProzesswerte As System.Windows.Forms.Timer
    Friend WithEvents GrpBxCounter1 As System.Windows.Forms.GroupBox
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
    Friend WithEvents TimerK5 As System.Windows.Forms.Timer
    Friend WithEvents ProgressBarStat As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBarUserStat As System.Windows.Forms.ProgressBar
    Friend WithEvents GrpBxMaxValue As System.Windows.Forms.GroupBox
    Friend WithEvents GrpBxTimeCnt As System.Windows.Forms.GroupBox
    Friend WithEvents CbBxMaxValue As System.Windows.Forms.ComboBox
    Friend WithEvents CbBxTimeCnt As System.Windows.Forms.ComboBox
    Friend WithEvents GrpBxUserMaxValue As System.Windows.Forms.GroupBox
    Friend WithEvents CbBxUserMaxValue As System.Windows.Forms.ComboBox
    Friend WithEvents GrpBxUserTimeCnt As System.Windows.Forms.GroupBox
    Friend WithEvents CbBxUserTimeCnt As System.Windows.Forms.ComboBox
    Friend WithEvents GrpBxUserCounter1 As System.Windows.Forms.GroupBox
    Friend WithEvents CbBxCounterTexts As System.Windows.Forms.ComboBox
    Friend WithEvents GrpBxUserErrors1 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelUserErrors1 As System.Windows.Forms.Panel
    Friend WithEvents CbBxFcodesTexts As System.Windows.Forms.ComboBox
    Friend WithEvents GrpBxErrors1 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelErrors1 As System.Windows.Forms.Panel
    Friend WithEvents TimerServices As System.Windows.Forms.Timer
    Friend WithEvents TCParameter As System.Windows.Forms.TabControl
    Friend WithEvents TbPgLimits As System.Windows.Forms.TabPage
    Friend WithEvents TbPgTemps As System.Windows.Forms.TabPage
    Friend WithEvents TbPgAir As System.Windows.Forms.TabPage
    Friend WithEvents TbPgTC As System.Windows.Forms.TabPage
    Friend WithEvents TbPgCommon As System.Windows.Forms.TabPage
    Friend WithEvents TbPgParameters As System.Windows.Forms.TabPage
    Friend WithEvents GrpBxParasFile As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnLoad As System.Windows.Forms.Button
    Friend WithEvents GrpBxParaTool As System.Windows.Forms.GroupBox
    Friend WithEvents BtnValidateParas As System.Windows.Forms.Button
    Friend WithEvents BtnSetDefaultParas As System.Windows.Forms.Button
    Friend WithEvents GrpBxParasDev As System.Windows.Forms.GroupBox
    Friend WithEvents BtnParasWrite As System.Windows.Forms.Button
    Friend WithEvents BtnParasRead As System.Windows.Forms.Button
    Friend WithEvents ProgBarParas As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolTipFCU As System.Windows.Forms.ToolTip
    Friend WithEvents PanelOnline As System.Windows.Forms.Panel
    Friend WithEvents TbPgExtras As System.Windows.Forms.TabPage
    Friend WithEvents GrpBxHWParas As System.Windows.Forms.GroupBox
    Friend WithEvents BtnWriteHWParas As System.Windows.Forms.Button
    Friend WithEvents BtnHWConfig As System.Windows.Forms.Button
    Friend WithEvents LblHWParasStr As System.Windows.Forms.Label
    Friend WithEvents BtnReadHWParas As System.Windows.Forms.Button
    Friend WithEvents LblHWPara1 As System.Windows.Forms.Label
    Friend WithEvents TxtBxHWPara1 As System.Windows.Forms.TextBox
    Friend WithEvents GrpBxPassword As System.Windows.Forms.GroupBox
    Friend WithEvents LblNewPIN2 As System.Windows.Forms.Label
    Friend WithEvents LblNewPIN As System.Windows.Forms.Label
    Friend WithEvents LblPIN As System.Windows.Forms.Label
    Friend WithEvents TxtBxNewPIN2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxNewPIN As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxPIN As System.Windows.Forms.TextBox
    Friend WithEvents BtnChangePIN As System.Windows.Forms.Button
    Friend WithEvents Debug As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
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
    Friend WithEvents btnResetStat As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private components As System.ComponentModel.IContainer
    Friend WithEvents grbxFlameHist As System.Windows.Forms.GroupBox
    Friend WithEvents Chart_FlameHist As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents pnlK1Info As System.Windows.Forms.Panel
    Friend WithEvents txtAbschalter As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxFCode As System.Windows.Forms.TextBox
    Friend WithEvents CbbxGeraeteStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cbBxBetriebsStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblDeviceName As System.Windows.Forms.Label
    Friend WithEvents txtBxDeviceName As System.Windows.Forms.TextBox
    Friend WithEvents btnK1Logger As System.Windows.Forms.Button
    Friend WithEvents lblShutThreshold As System.Windows.Forms.Label
    Friend WithEvents lblFCode As System.Windows.Forms.Label
    Friend WithEvents lblOpState As System.Windows.Forms.Label
    Friend WithEvents lblDevicState As System.Windows.Forms.Label
    Friend WithEvents grpbxFlameIntense As System.Windows.Forms.GroupBox
    Friend WithEvents pgbFlameIntense As System.Windows.Forms.ProgressBar
    Friend WithEvents lblPowerOnThreshold As System.Windows.Forms.Label
    Friend WithEvents lbl0 As System.Windows.Forms.Label
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents lblShutdownThreshold As System.Windows.Forms.Label
    Friend WithEvents lbl20 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxDrawHystB As System.Windows.Forms.PictureBox
    Friend WithEvents lbl30 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxDrawHystA As System.Windows.Forms.PictureBox
    Friend WithEvents lbl70 As System.Windows.Forms.Label
    Friend WithEvents lbl80 As System.Windows.Forms.Label
    Friend WithEvents lbl40 As System.Windows.Forms.Label
    Friend WithEvents lbl60 As System.Windows.Forms.Label
    Friend WithEvents lbl100 As System.Windows.Forms.Label
    Friend WithEvents lbl50 As System.Windows.Forms.Label
    Friend WithEvents lbl90 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBxBetrieb2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBxStoerung2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBxFlame2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBxBetrieb1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBxStoerung1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBxFlame1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl200 As System.Windows.Forms.Label
    Friend WithEvents cbbxP4366 As ComboBox
End Class
