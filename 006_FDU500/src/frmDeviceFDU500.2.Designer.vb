Partial Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form

#Region "Vom Windows Form Designer generierter Code"
    ''' <summary>
    ''' Erforderliche Methode für die Designerunterstützung.
    ''' Der Inhalt der Methode kann nicht mit dem Code-Editor geändert werden.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'grpBxDongle
        '
        Me.grpBxDongle.Location = New System.Drawing.Point(37, 379)
        Me.grpBxDongle.Name = "grpBxDongle"
        Me.grpBxDongle.Size = New System.Drawing.Size(393, 105)
        Me.grpBxDongle.TabIndex = 12
        Me.grpBxDongle.TabStop = False
        Me.grpBxDongle.Text = "Dongle"
        '
        'lblDongleNo
        '
        Me.lblDongleNo.AutoSize = True
        Me.lblDongleNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDongleNo.Location = New System.Drawing.Point(197, 21)
        Me.lblDongleNo.Name = "lblDongleNo"
        Me.lblDongleNo.Size = New System.Drawing.Size(46, 13)
        Me.lblDongleNo.TabIndex = 2
        Me.lblDongleNo.Text = "Nummer"
        '
        'txtBxDongle
        '
        Me.txtBxDongle.Enabled = False
        Me.txtBxDongle.Location = New System.Drawing.Point(16, 19)
        Me.txtBxDongle.Name = "txtBxDongle"
        Me.txtBxDongle.ReadOnly = True
        Me.txtBxDongle.Size = New System.Drawing.Size(163, 20)
        Me.txtBxDongle.TabIndex = 1
        '
        'GrpBxHWParas
        '
        Me.GrpBxHWParas.BackColor = System.Drawing.Color.White
        Me.GrpBxHWParas.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxHWParas.Controls.Add(Me.TxtBxHWParaVisu)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara8)
        Me.GrpBxHWParas.Controls.Add(Me.LblFw)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxFW)
        Me.GrpBxHWParas.Controls.Add(Me.BtnHWConfig)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara8)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWParasStr)
        Me.GrpBxHWParas.Controls.Add(Me.BtnReadHWParas)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara3)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara3)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara1)
        Me.GrpBxHWParas.Controls.Add(Me.TxtBxHWPara1)
        Me.GrpBxHWParas.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxHWParas.Location = New System.Drawing.Point(5, 11)
        Me.GrpBxHWParas.Name = "GrpBxHWParas"
        Me.GrpBxHWParas.Size = New System.Drawing.Size(267, 161)
        Me.GrpBxHWParas.TabIndex = 8
        Me.GrpBxHWParas.TabStop = False
        Me.GrpBxHWParas.Text = "Hardware"
        '
        'TxtBxHWParaVisu
        '
        Me.TxtBxHWParaVisu.Enabled = False
        Me.TxtBxHWParaVisu.Location = New System.Drawing.Point(6, 33)
        Me.TxtBxHWParaVisu.Name = "TxtBxHWParaVisu"
        Me.TxtBxHWParaVisu.Size = New System.Drawing.Size(114, 20)
        Me.TxtBxHWParaVisu.TabIndex = 27
        Me.TxtBxHWParaVisu.Visible = False
        '
        'CbBxHWPara8
        '
        Me.CbBxHWPara8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara8.Enabled = False
        Me.CbBxHWPara8.FormattingEnabled = True
        Me.CbBxHWPara8.Items.AddRange(New Object() {"-", "Z01:", "Z02: Kunde B", "Z03: Kunde C", "Z04: Kunde D"})
        Me.CbBxHWPara8.Location = New System.Drawing.Point(5, 81)
        Me.CbBxHWPara8.Name = "CbBxHWPara8"
        Me.CbBxHWPara8.Size = New System.Drawing.Size(115, 21)
        Me.CbBxHWPara8.TabIndex = 26
        '
        'LblFw
        '
        Me.LblFw.AutoSize = True
        Me.LblFw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblFw.Location = New System.Drawing.Point(125, 109)
        Me.LblFw.Name = "LblFw"
        Me.LblFw.Size = New System.Drawing.Size(49, 13)
        Me.LblFw.TabIndex = 24
        Me.LblFw.Text = "Firmware"
        Me.LblFw.Visible = False
        '
        'CbBxFW
        '
        Me.CbBxFW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxFW.FormattingEnabled = True
        Me.CbBxFW.Items.AddRange(New Object() {"Fw 01 xx"})
        Me.CbBxFW.Location = New System.Drawing.Point(5, 105)
        Me.CbBxFW.Name = "CbBxFW"
        Me.CbBxFW.Size = New System.Drawing.Size(115, 21)
        Me.CbBxFW.TabIndex = RWFeatureParas
        Me.CbBxFW.Visible = False
        '
        'BtnHWConfig
        '
        Me.BtnHWConfig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnHWConfig.Location = New System.Drawing.Point(107, 131)
        Me.BtnHWConfig.Name = "BtnHWConfig"
        Me.BtnHWConfig.Size = New System.Drawing.Size(101, 25)
        Me.BtnHWConfig.TabIndex = RWNfsParas
        Me.BtnHWConfig.Text = "Übernehmen"
        Me.BtnHWConfig.UseVisualStyleBackColor = True
        Me.BtnHWConfig.Visible = False
        '
        'LblHWPara8
        '
        Me.LblHWPara8.AutoSize = True
        Me.LblHWPara8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblHWPara8.Location = New System.Drawing.Point(125, 83)
        Me.LblHWPara8.Name = "LblHWPara8"
        Me.LblHWPara8.Size = New System.Drawing.Size(138, 13)
        Me.LblHWPara8.TabIndex = 19
        Me.LblHWPara8.Text = "Kundenspezifische Variante"
        '
        'LblHWParasStr
        '
        Me.LblHWParasStr.AutoSize = True
        Me.LblHWParasStr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblHWParasStr.Location = New System.Drawing.Point(5, 13)
        Me.LblHWParasStr.Name = "LblHWParasStr"
        Me.LblHWParasStr.Size = New System.Drawing.Size(80, 13)
        Me.LblHWParasStr.TabIndex = 15
        Me.LblHWParasStr.Text = "LblHWParasStr"
        '
        'BtnReadHWParas
        '
        Me.BtnReadHWParas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnReadHWParas.Location = New System.Drawing.Point(5, 131)
        Me.BtnReadHWParas.Name = "BtnReadHWParas"
        Me.BtnReadHWParas.Size = New System.Drawing.Size(97, 25)
        Me.BtnReadHWParas.TabIndex = 0
        Me.BtnReadHWParas.Text = "Auslesen"
        Me.BtnReadHWParas.UseVisualStyleBackColor = True
        '
        'LblHWPara3
        '
        Me.LblHWPara3.AutoSize = True
        Me.LblHWPara3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblHWPara3.Location = New System.Drawing.Point(125, 59)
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
        Me.CbBxHWPara3.Location = New System.Drawing.Point(5, 57)
        Me.CbBxHWPara3.Name = "CbBxHWPara3"
        Me.CbBxHWPara3.Size = New System.Drawing.Size(115, 21)
        Me.CbBxHWPara3.TabIndex = 2
        '
        'LblHWPara1
        '
        Me.LblHWPara1.AutoSize = True
        Me.LblHWPara1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblHWPara1.Location = New System.Drawing.Point(125, 33)
        Me.LblHWPara1.Name = "LblHWPara1"
        Me.LblHWPara1.Size = New System.Drawing.Size(92, 13)
        Me.LblHWPara1.TabIndex = 1
        Me.LblHWPara1.Text = "Geräteausführung"
        '
        'TxtBxHWPara1
        '
        Me.TxtBxHWPara1.Enabled = False
        Me.TxtBxHWPara1.Location = New System.Drawing.Point(5, 33)
        Me.TxtBxHWPara1.Name = "TxtBxHWPara1"
        Me.TxtBxHWPara1.Size = New System.Drawing.Size(115, 20)
        Me.TxtBxHWPara1.TabIndex = 0
        '
        'GrpBxPassword
        '
        Me.GrpBxPassword.BackColor = System.Drawing.Color.White
        Me.GrpBxPassword.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxPassword.Controls.Add(Me.btnchgPinCancel)
        Me.GrpBxPassword.Controls.Add(Me.LblNewPIN2)
        Me.GrpBxPassword.Controls.Add(Me.GrpBxDevicename)
        Me.GrpBxPassword.Controls.Add(Me.LblNewPIN)
        Me.GrpBxPassword.Controls.Add(Me.LblPIN)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxNewPIN2)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxNewPIN)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxPIN)
        Me.GrpBxPassword.Controls.Add(Me.BtnChangePIN)
        Me.GrpBxPassword.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxPassword.Location = New System.Drawing.Point(285, 11)
        Me.GrpBxPassword.Name = "GrpBxPassword"
        Me.GrpBxPassword.Size = New System.Drawing.Size(261, 123)
        Me.GrpBxPassword.TabIndex = 9
        Me.GrpBxPassword.TabStop = False
        Me.GrpBxPassword.Text = "PIN ändern"
        '
        'btnchgPinCancel
        '
        Me.btnchgPinCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnchgPinCancel.Location = New System.Drawing.Point(210, 13)
        Me.btnchgPinCancel.Name = "btnchgPinCancel"
        Me.btnchgPinCancel.Size = New System.Drawing.Size(105, 21)
        Me.btnchgPinCancel.TabIndex = 7
        Me.btnchgPinCancel.Text = "Cancel"
        Me.btnchgPinCancel.UseVisualStyleBackColor = True
        Me.btnchgPinCancel.Visible = False
        '
        'LblNewPIN2
        '
        Me.LblNewPIN2.AutoSize = True
        Me.LblNewPIN2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblNewPIN2.Location = New System.Drawing.Point(143, 51)
        Me.LblNewPIN2.Name = "LblNewPIN2"
        Me.LblNewPIN2.Size = New System.Drawing.Size(94, 13)
        Me.LblNewPIN2.TabIndex = 6
        Me.LblNewPIN2.Text = "PIN-Wiederholung"
        '
        'GrpBxDevicename
        '
        Me.GrpBxDevicename.Controls.Add(Me.LblKundenName)
        Me.GrpBxDevicename.Controls.Add(Me.TxtBxKundenName)
        Me.GrpBxDevicename.Controls.Add(Me.BtnWriteKdName)
        Me.GrpBxDevicename.Controls.Add(Me.BtnReadKdName)
        Me.GrpBxDevicename.Location = New System.Drawing.Point(5, 107)
        Me.GrpBxDevicename.Name = "GrpBxDevicename"
        Me.GrpBxDevicename.Size = New System.Drawing.Size(387, 147)
        Me.GrpBxDevicename.TabIndex = 10
        Me.GrpBxDevicename.TabStop = False
        Me.GrpBxDevicename.Text = "DeviceName"
        Me.GrpBxDevicename.Visible = False
        '
        'LblKundenName
        '
        Me.LblKundenName.AutoSize = True
        Me.LblKundenName.Location = New System.Drawing.Point(9, 24)
        Me.LblKundenName.Name = "LblKundenName"
        Me.LblKundenName.Size = New System.Drawing.Size(188, 13)
        Me.LblKundenName.TabIndex = 4
        Me.LblKundenName.Text = "Gerätebezeichnung (max. 20 Zeichen)"
        '
        'TxtBxKundenName
        '
        Me.TxtBxKundenName.Location = New System.Drawing.Point(12, 49)
        Me.TxtBxKundenName.MaxLength = 20
        Me.TxtBxKundenName.Name = "TxtBxKundenName"
        Me.TxtBxKundenName.Size = New System.Drawing.Size(237, 20)
        Me.TxtBxKundenName.TabIndex = 5
        '
        'BtnWriteKdName
        '
        Me.BtnWriteKdName.Location = New System.Drawing.Point(153, 113)
        Me.BtnWriteKdName.Name = "BtnWriteKdName"
        Me.BtnWriteKdName.Size = New System.Drawing.Size(128, 21)
        Me.BtnWriteKdName.TabIndex = 3
        Me.BtnWriteKdName.Text = "Eintragen"
        Me.BtnWriteKdName.UseVisualStyleBackColor = True
        '
        'BtnReadKdName
        '
        Me.BtnReadKdName.Location = New System.Drawing.Point(8, 113)
        Me.BtnReadKdName.Name = "BtnReadKdName"
        Me.BtnReadKdName.Size = New System.Drawing.Size(128, 21)
        Me.BtnReadKdName.TabIndex = 2
        Me.BtnReadKdName.Text = "Auslesen"
        Me.BtnReadKdName.UseVisualStyleBackColor = True
        '
        'LblNewPIN
        '
        Me.LblNewPIN.AutoSize = True
        Me.LblNewPIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblNewPIN.Location = New System.Drawing.Point(150, 21)
        Me.LblNewPIN.Name = "LblNewPIN"
        Me.LblNewPIN.Size = New System.Drawing.Size(54, 13)
        Me.LblNewPIN.TabIndex = 5
        Me.LblNewPIN.Text = "Neue PIN"
        '
        'LblPIN
        '
        Me.LblPIN.AutoSize = True
        Me.LblPIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblPIN.Location = New System.Drawing.Point(307, 81)
        Me.LblPIN.Name = "LblPIN"
        Me.LblPIN.Size = New System.Drawing.Size(25, 13)
        Me.LblPIN.TabIndex = 4
        Me.LblPIN.Text = "PIN"
        Me.LblPIN.Visible = False
        '
        'TxtBxNewPIN2
        '
        Me.TxtBxNewPIN2.Location = New System.Drawing.Point(16, 44)
        Me.TxtBxNewPIN2.MaxLength = 4
        Me.TxtBxNewPIN2.Name = "TxtBxNewPIN2"
        Me.TxtBxNewPIN2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtBxNewPIN2.Size = New System.Drawing.Size(105, 20)
        Me.TxtBxNewPIN2.TabIndex = 1
        Me.TxtBxNewPIN2.UseSystemPasswordChar = True
        '
        'TxtBxNewPIN
        '
        Me.TxtBxNewPIN.Location = New System.Drawing.Point(16, 17)
        Me.TxtBxNewPIN.MaxLength = 4
        Me.TxtBxNewPIN.Name = "TxtBxNewPIN"
        Me.TxtBxNewPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtBxNewPIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtBxNewPIN.Size = New System.Drawing.Size(105, 20)
        Me.TxtBxNewPIN.TabIndex = 0
        Me.TxtBxNewPIN.UseSystemPasswordChar = True
        '
        'TxtBxPIN
        '
        Me.TxtBxPIN.Location = New System.Drawing.Point(169, 80)
        Me.TxtBxPIN.MaxLength = 4
        Me.TxtBxPIN.Name = "TxtBxPIN"
        Me.TxtBxPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtBxPIN.Size = New System.Drawing.Size(105, 20)
        Me.TxtBxPIN.TabIndex = 1
        Me.TxtBxPIN.UseSystemPasswordChar = True
        Me.TxtBxPIN.Visible = False
        '
        'BtnChangePIN
        '
        Me.BtnChangePIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnChangePIN.Location = New System.Drawing.Point(16, 80)
        Me.BtnChangePIN.Name = "BtnChangePIN"
        Me.BtnChangePIN.Size = New System.Drawing.Size(105, 21)
        Me.BtnChangePIN.TabIndex = 2
        Me.BtnChangePIN.Text = "OK"
        Me.BtnChangePIN.UseVisualStyleBackColor = True
        '
        'ProgBarParas
        '
        Me.ProgBarParas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgBarParas.Location = New System.Drawing.Point(3, 380)
        Me.ProgBarParas.Name = "ProgBarParas"
        Me.ProgBarParas.Size = New System.Drawing.Size(695, 20)
        Me.ProgBarParas.TabIndex = 10
        Me.ProgBarParas.Visible = False
        '
        'GrpBxParasFile
        '
        Me.GrpBxParasFile.BackColor = System.Drawing.Color.White
        Me.GrpBxParasFile.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxParasFile.Controls.Add(Me.BtnSave)
        Me.GrpBxParasFile.Controls.Add(Me.BtnLoad)
        Me.GrpBxParasFile.Location = New System.Drawing.Point(530, 287)
        Me.GrpBxParasFile.Name = "GrpBxParasFile"
        Me.GrpBxParasFile.Size = New System.Drawing.Size(171, 52)
        Me.GrpBxParasFile.TabIndex = 16
        Me.GrpBxParasFile.TabStop = False
        Me.GrpBxParasFile.Text = "Projektdaten"
        '
        'BtnSave
        '
        Me.BtnSave.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnSave.Location = New System.Drawing.Point(85, 18)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(78, 25)
        Me.BtnSave.TabIndex = 15
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnLoad
        '
        Me.BtnLoad.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnLoad.Location = New System.Drawing.Point(5, 18)
        Me.BtnLoad.Name = "BtnLoad"
        Me.BtnLoad.Size = New System.Drawing.Size(67, 25)
        Me.BtnLoad.TabIndex = 14
        Me.BtnLoad.Text = "Load"
        Me.BtnLoad.UseVisualStyleBackColor = True
        '
        'GrpBxParaTool
        '
        Me.GrpBxParaTool.BackColor = System.Drawing.Color.White
        Me.GrpBxParaTool.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxParaTool.Controls.Add(Me.BtnValidateParas)
        Me.GrpBxParaTool.Controls.Add(Me.BtnSetDefaultParas)
        Me.GrpBxParaTool.Location = New System.Drawing.Point(213, 290)
        Me.GrpBxParaTool.Name = "GrpBxParaTool"
        Me.GrpBxParaTool.Size = New System.Drawing.Size(312, 52)
        Me.GrpBxParaTool.TabIndex = 15
        Me.GrpBxParaTool.TabStop = False
        Me.GrpBxParaTool.Text = "Tools"
        '
        'BtnValidateParas
        '
        Me.BtnValidateParas.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnValidateParas.Location = New System.Drawing.Point(158, 15)
        Me.BtnValidateParas.Name = "BtnValidateParas"
        Me.BtnValidateParas.Size = New System.Drawing.Size(149, 25)
        Me.BtnValidateParas.TabIndex = 12
        Me.BtnValidateParas.Text = "Prüfung Paras"
        Me.BtnValidateParas.UseVisualStyleBackColor = True
        '
        'BtnSetDefaultParas
        '
        Me.BtnSetDefaultParas.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnSetDefaultParas.Location = New System.Drawing.Point(5, 15)
        Me.BtnSetDefaultParas.Name = "BtnSetDefaultParas"
        Me.BtnSetDefaultParas.Size = New System.Drawing.Size(147, 25)
        Me.BtnSetDefaultParas.TabIndex = 11
        Me.BtnSetDefaultParas.Text = "Standard Paras"
        Me.BtnSetDefaultParas.UseVisualStyleBackColor = True
        '
        'GrpBxParasDev
        '
        Me.GrpBxParasDev.BackColor = System.Drawing.Color.White
        Me.GrpBxParasDev.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasRead)
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasWrite)
        Me.GrpBxParasDev.Location = New System.Drawing.Point(11, 290)
        Me.GrpBxParasDev.Name = "GrpBxParasDev"
        Me.GrpBxParasDev.Size = New System.Drawing.Size(197, 52)
        Me.GrpBxParasDev.TabIndex = 14
        Me.GrpBxParasDev.TabStop = False
        Me.GrpBxParasDev.Text = "Gerät"
        '
        'BtnParasRead
        '
        Me.BtnParasRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnParasRead.Location = New System.Drawing.Point(13, 15)
        Me.BtnParasRead.Name = "BtnParasRead"
        Me.BtnParasRead.Size = New System.Drawing.Size(81, 25)
        Me.BtnParasRead.TabIndex = 9
        Me.BtnParasRead.Text = "Auslesen"
        Me.BtnParasRead.UseVisualStyleBackColor = True
        '
        'BtnParasWrite
        '
        Me.BtnParasWrite.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnParasWrite.Location = New System.Drawing.Point(108, 15)
        Me.BtnParasWrite.Name = "BtnParasWrite"
        Me.BtnParasWrite.Size = New System.Drawing.Size(77, 25)
        Me.BtnParasWrite.TabIndex = 10
        Me.BtnParasWrite.Text = "Eintragen"
        Me.BtnParasWrite.UseVisualStyleBackColor = True
        '
        'TbPgDev
        '
        Me.TbPgDev.Controls.Add(Me.GrpBxDevConfiguration)
        Me.TbPgDev.Controls.Add(Me.btnK3)
        Me.TbPgDev.Controls.Add(Me.btnTB)
        Me.TbPgDev.Controls.Add(Me.btnrWriteDevParas)
        Me.TbPgDev.Controls.Add(Me.btnReadDevParas)
        Me.TbPgDev.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.TbPgDev.Margin = New System.Windows.Forms.Padding(1)
        Me.TbPgDev.Name = "TbPgDev"
        Me.TbPgDev.Size = New System.Drawing.Size(687, 256)
        Me.TbPgDev.TabIndex = 6
        Me.TbPgDev.Text = "Dev"
        Me.TbPgDev.UseVisualStyleBackColor = True
        '
        'GrpBxDevConfiguration
        '
        Me.GrpBxDevConfiguration.BackColor = System.Drawing.Color.White
        Me.GrpBxDevConfiguration.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxDevConfiguration.Controls.Add(Me.TxtBxD010)
        Me.GrpBxDevConfiguration.Controls.Add(Me.TxtBxD009)
        Me.GrpBxDevConfiguration.Controls.Add(Me.TxtBxD008)
        Me.GrpBxDevConfiguration.Controls.Add(Me.TxtBxD007)
        Me.GrpBxDevConfiguration.Controls.Add(Me.TxtBxD006)
        Me.GrpBxDevConfiguration.Controls.Add(Me.TxtBxD005)
        Me.GrpBxDevConfiguration.Controls.Add(Me.TxtBxD004)
        Me.GrpBxDevConfiguration.Controls.Add(Me.TxtBxD003)
        Me.GrpBxDevConfiguration.Controls.Add(Me.TxtBxD002)
        Me.GrpBxDevConfiguration.Controls.Add(Me.TxtBxD001)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD010b)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD010)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD009b)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD009)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD007b)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD007)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD006b)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD008b)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD006)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD008)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD005b)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD005)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD004b)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD004)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD002b)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD002)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD001b)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD003b)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD001)
        Me.GrpBxDevConfiguration.Controls.Add(Me.lblD003)
        Me.GrpBxDevConfiguration.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxDevConfiguration.Location = New System.Drawing.Point(3, 9)
        Me.GrpBxDevConfiguration.Name = "GrpBxDevConfiguration"
        Me.GrpBxDevConfiguration.Size = New System.Drawing.Size(679, 188)
        Me.GrpBxDevConfiguration.TabIndex = 122
        Me.GrpBxDevConfiguration.TabStop = False
        Me.GrpBxDevConfiguration.Text = "Konfiguration"
        '
        'TxtBxD010
        '
        Me.TxtBxD010.Location = New System.Drawing.Point(53, 152)
        Me.TxtBxD010.Name = "TxtBxD010"
        Me.TxtBxD010.Size = New System.Drawing.Size(84, 20)
        Me.TxtBxD010.TabIndex = 138
        '
        'TxtBxD009
        '
        Me.TxtBxD009.Location = New System.Drawing.Point(389, 105)
        Me.TxtBxD009.Name = "TxtBxD009"
        Me.TxtBxD009.Size = New System.Drawing.Size(84, 20)
        Me.TxtBxD009.TabIndex = 137
        '
        'TxtBxD008
        '
        Me.TxtBxD008.Location = New System.Drawing.Point(389, 80)
        Me.TxtBxD008.Name = "TxtBxD008"
        Me.TxtBxD008.Size = New System.Drawing.Size(84, 20)
        Me.TxtBxD008.TabIndex = 136
        '
        'TxtBxD007
        '
        Me.TxtBxD007.Location = New System.Drawing.Point(389, 55)
        Me.TxtBxD007.Name = "TxtBxD007"
        Me.TxtBxD007.Size = New System.Drawing.Size(84, 20)
        Me.TxtBxD007.TabIndex = 135
        '
        'TxtBxD006
        '
        Me.TxtBxD006.Location = New System.Drawing.Point(389, 29)
        Me.TxtBxD006.Name = "TxtBxD006"
        Me.TxtBxD006.Size = New System.Drawing.Size(84, 20)
        Me.TxtBxD006.TabIndex = 134
        '
        'TxtBxD005
        '
        Me.TxtBxD005.Location = New System.Drawing.Point(53, 127)
        Me.TxtBxD005.Name = "TxtBxD005"
        Me.TxtBxD005.Size = New System.Drawing.Size(84, 20)
        Me.TxtBxD005.TabIndex = 133
        '
        'TxtBxD004
        '
        Me.TxtBxD004.Location = New System.Drawing.Point(53, 101)
        Me.TxtBxD004.Name = "TxtBxD004"
        Me.TxtBxD004.Size = New System.Drawing.Size(84, 20)
        Me.TxtBxD004.TabIndex = 132
        '
        'TxtBxD003
        '
        Me.TxtBxD003.Location = New System.Drawing.Point(53, 76)
        Me.TxtBxD003.Name = "TxtBxD003"
        Me.TxtBxD003.Size = New System.Drawing.Size(84, 20)
        Me.TxtBxD003.TabIndex = 131
        '
        'TxtBxD002
        '
        Me.TxtBxD002.Location = New System.Drawing.Point(53, 51)
        Me.TxtBxD002.Name = "TxtBxD002"
        Me.TxtBxD002.Size = New System.Drawing.Size(84, 20)
        Me.TxtBxD002.TabIndex = 130
        '
        'TxtBxD001
        '
        Me.TxtBxD001.Location = New System.Drawing.Point(53, 25)
        Me.TxtBxD001.Name = "TxtBxD001"
        Me.TxtBxD001.Size = New System.Drawing.Size(84, 20)
        Me.TxtBxD001.TabIndex = 129
        '
        'lblD010b
        '
        Me.lblD010b.AutoSize = True
        Me.lblD010b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD010b.Location = New System.Drawing.Point(141, 156)
        Me.lblD010b.Name = "lblD010b"
        Me.lblD010b.Size = New System.Drawing.Size(134, 13)
        Me.lblD010b.TabIndex = 127
        Me.lblD010b.Text = "CRC Testbench-Parameter"
        '
        'lblD010
        '
        Me.lblD010.AutoSize = True
        Me.lblD010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD010.Location = New System.Drawing.Point(0, 155)
        Me.lblD010.Name = "lblD010"
        Me.lblD010.Size = New System.Drawing.Size(48, 13)
        Me.lblD010.TabIndex = 128
        Me.lblD010.Text = "INF3885"
        '
        'lblD009b
        '
        Me.lblD009b.AutoSize = True
        Me.lblD009b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD009b.Location = New System.Drawing.Point(480, 109)
        Me.lblD009b.Name = "lblD009b"
        Me.lblD009b.Size = New System.Drawing.Size(121, 13)
        Me.lblD009b.TabIndex = 124
        Me.lblD009b.Text = "Hysterese Testwert FVS"
        '
        'lblD009
        '
        Me.lblD009.AutoSize = True
        Me.lblD009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD009.Location = New System.Drawing.Point(337, 109)
        Me.lblD009.Name = "lblD009"
        Me.lblD009.Size = New System.Drawing.Size(48, 13)
        Me.lblD009.TabIndex = 125
        Me.lblD009.Text = "INF4672"
        '
        'lblD007b
        '
        Me.lblD007b.AutoSize = True
        Me.lblD007b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD007b.Location = New System.Drawing.Point(477, 57)
        Me.lblD007b.Name = "lblD007b"
        Me.lblD007b.Size = New System.Drawing.Size(75, 13)
        Me.lblD007b.TabIndex = 121
        Me.lblD007b.Text = "Offset FVS ZB"
        '
        'lblD007
        '
        Me.lblD007.AutoSize = True
        Me.lblD007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD007.Location = New System.Drawing.Point(337, 57)
        Me.lblD007.Name = "lblD007"
        Me.lblD007.Size = New System.Drawing.Size(48, 13)
        Me.lblD007.TabIndex = 122
        Me.lblD007.Text = "INF3168"
        '
        'lblD006b
        '
        Me.lblD006b.AutoSize = True
        Me.lblD006b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD006b.Location = New System.Drawing.Point(477, 29)
        Me.lblD006b.Name = "lblD006b"
        Me.lblD006b.Size = New System.Drawing.Size(203, 13)
        Me.lblD006b.TabIndex = 117
        Me.lblD006b.Text = "Steigung bei der Netzspannungsmessung"
        '
        'lblD008b
        '
        Me.lblD008b.AutoSize = True
        Me.lblD008b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD008b.Location = New System.Drawing.Point(477, 83)
        Me.lblD008b.Name = "lblD008b"
        Me.lblD008b.Size = New System.Drawing.Size(88, 13)
        Me.lblD008b.TabIndex = 116
        Me.lblD008b.Text = "Testwert FVS ZB"
        '
        'lblD006
        '
        Me.lblD006.AutoSize = True
        Me.lblD006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD006.Location = New System.Drawing.Point(337, 31)
        Me.lblD006.Name = "lblD006"
        Me.lblD006.Size = New System.Drawing.Size(48, 13)
        Me.lblD006.TabIndex = 118
        Me.lblD006.Text = "INF3928"
        '
        'lblD008
        '
        Me.lblD008.AutoSize = True
        Me.lblD008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD008.Location = New System.Drawing.Point(337, 83)
        Me.lblD008.Name = "lblD008"
        Me.lblD008.Size = New System.Drawing.Size(48, 13)
        Me.lblD008.TabIndex = 119
        Me.lblD008.Text = "INF3169"
        '
        'lblD005b
        '
        Me.lblD005b.AutoSize = True
        Me.lblD005b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD005b.Location = New System.Drawing.Point(141, 131)
        Me.lblD005b.Name = "lblD005b"
        Me.lblD005b.Size = New System.Drawing.Size(189, 13)
        Me.lblD005b.TabIndex = 112
        Me.lblD005b.Text = "Offset bei der Netzspannungsmessung"
        '
        'lblD005
        '
        Me.lblD005.AutoSize = True
        Me.lblD005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD005.Location = New System.Drawing.Point(0, 129)
        Me.lblD005.Name = "lblD005"
        Me.lblD005.Size = New System.Drawing.Size(48, 13)
        Me.lblD005.TabIndex = 113
        Me.lblD005.Text = "INF3874"
        '
        'lblD004b
        '
        Me.lblD004b.AutoSize = True
        Me.lblD004b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD004b.Location = New System.Drawing.Point(141, 105)
        Me.lblD004b.Name = "lblD004b"
        Me.lblD004b.Size = New System.Drawing.Size(187, 13)
        Me.lblD004b.TabIndex = 108
        Me.lblD004b.Text = "Einschaltschwelle bei Ueberspannung"
        '
        'lblD004
        '
        Me.lblD004.AutoSize = True
        Me.lblD004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD004.Location = New System.Drawing.Point(0, 103)
        Me.lblD004.Name = "lblD004"
        Me.lblD004.Size = New System.Drawing.Size(48, 13)
        Me.lblD004.TabIndex = 109
        Me.lblD004.Text = "INF3873"
        '
        'lblD002b
        '
        Me.lblD002b.AutoSize = True
        Me.lblD002b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD002b.Location = New System.Drawing.Point(141, 55)
        Me.lblD002b.Name = "lblD002b"
        Me.lblD002b.Size = New System.Drawing.Size(184, 13)
        Me.lblD002b.TabIndex = 103
        Me.lblD002b.Text = "Einschaltschwelle bei Unterspannung"
        '
        'lblD002
        '
        Me.lblD002.AutoSize = True
        Me.lblD002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD002.Location = New System.Drawing.Point(0, 51)
        Me.lblD002.Name = "lblD002"
        Me.lblD002.Size = New System.Drawing.Size(48, 13)
        Me.lblD002.TabIndex = 104
        Me.lblD002.Text = "INF3871"
        '
        'lblD001b
        '
        Me.lblD001b.AutoSize = True
        Me.lblD001b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD001b.Location = New System.Drawing.Point(141, 29)
        Me.lblD001b.Name = "lblD001b"
        Me.lblD001b.Size = New System.Drawing.Size(182, 13)
        Me.lblD001b.TabIndex = 99
        Me.lblD001b.Text = "Abschaltschwelle bei Unterspannung"
        '
        'lblD003b
        '
        Me.lblD003b.AutoSize = True
        Me.lblD003b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD003b.Location = New System.Drawing.Point(141, 80)
        Me.lblD003b.Name = "lblD003b"
        Me.lblD003b.Size = New System.Drawing.Size(185, 13)
        Me.lblD003b.TabIndex = 98
        Me.lblD003b.Text = "Abschaltschwelle bei Ueberspannung"
        '
        'lblD001
        '
        Me.lblD001.AutoSize = True
        Me.lblD001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD001.Location = New System.Drawing.Point(0, 25)
        Me.lblD001.Name = "lblD001"
        Me.lblD001.Size = New System.Drawing.Size(48, 13)
        Me.lblD001.TabIndex = 100
        Me.lblD001.Text = "INF3870"
        '
        'lblD003
        '
        Me.lblD003.AutoSize = True
        Me.lblD003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD003.Location = New System.Drawing.Point(0, 77)
        Me.lblD003.Name = "lblD003"
        Me.lblD003.Size = New System.Drawing.Size(48, 13)
        Me.lblD003.TabIndex = 101
        Me.lblD003.Text = "INF3872"
        '
        'btnK3
        '
        Me.btnK3.Location = New System.Drawing.Point(317, 223)
        Me.btnK3.Margin = New System.Windows.Forms.Padding(2)
        Me.btnK3.Name = "btnK3"
        Me.btnK3.Size = New System.Drawing.Size(81, 24)
        Me.btnK3.TabIndex = 120
        Me.btnK3.Text = "K3 - On"
        Me.btnK3.UseVisualStyleBackColor = True
        '
        'btnTB
        '
        Me.btnTB.Location = New System.Drawing.Point(219, 225)
        Me.btnTB.Name = "btnTB"
        Me.btnTB.Size = New System.Drawing.Size(84, RWNfsParas)
        Me.btnTB.TabIndex = 119
        Me.btnTB.Text = "Testbench"
        Me.btnTB.UseVisualStyleBackColor = True
        '
        'btnrWriteDevParas
        '
        Me.btnrWriteDevParas.Location = New System.Drawing.Point(128, 225)
        Me.btnrWriteDevParas.Margin = New System.Windows.Forms.Padding(2)
        Me.btnrWriteDevParas.Name = "btnrWriteDevParas"
        Me.btnrWriteDevParas.Size = New System.Drawing.Size(84, RWNfsParas)
        Me.btnrWriteDevParas.TabIndex = 118
        Me.btnrWriteDevParas.Text = "Write"
        Me.btnrWriteDevParas.UseVisualStyleBackColor = True
        '
        'btnReadDevParas
        '
        Me.btnReadDevParas.Location = New System.Drawing.Point(33, 225)
        Me.btnReadDevParas.Margin = New System.Windows.Forms.Padding(2)
        Me.btnReadDevParas.Name = "btnReadDevParas"
        Me.btnReadDevParas.Size = New System.Drawing.Size(84, RWNfsParas)
        Me.btnReadDevParas.TabIndex = 117
        Me.btnReadDevParas.Text = "Read"
        Me.btnReadDevParas.UseVisualStyleBackColor = True
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ProcessValues)
        Me.TC.Controls.Add(Me.Parameters)
        Me.TC.Controls.Add(Me.Statistics)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Top
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Multiline = True
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(709, 429)
        Me.TC.TabIndex = 5
        '
        'ProcessValues
        '
        Me.ProcessValues.BackColor = System.Drawing.Color.White
        Me.ProcessValues.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ProcessValues.Controls.Add(Me.grpBxPrStatus3)
        Me.ProcessValues.Controls.Add(Me.PictureBox6)
        Me.ProcessValues.Controls.Add(Me.PictureBox1)
        Me.ProcessValues.Controls.Add(Me.PictureBox5)
        Me.ProcessValues.Controls.Add(Me.PicBxBetrieb1)
        Me.ProcessValues.Controls.Add(Me.PicBxFlame1)
        Me.ProcessValues.Controls.Add(Me.grpBxPrStatus2)
        Me.ProcessValues.Controls.Add(Me.grpBxPrStatus)
        Me.ProcessValues.Controls.Add(Me.btnIO_Full)
        Me.ProcessValues.Controls.Add(Me.PicBxFlame2)
        Me.ProcessValues.Controls.Add(Me.PicBxBetrieb2)
        Me.ProcessValues.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.ProcessValues.Name = "ProcessValues"
        Me.ProcessValues.Padding = New System.Windows.Forms.Padding(3)
        Me.ProcessValues.Size = New System.Drawing.Size(701, 403)
        Me.ProcessValues.TabIndex = 0
        Me.ProcessValues.Text = "Prozesswerte"
        '
        'grpBxPrStatus3
        '
        Me.grpBxPrStatus3.Controls.Add(Me.TxtBxFCode)
        Me.grpBxPrStatus3.Controls.Add(Me.TxtBxWCode)
        Me.grpBxPrStatus3.Controls.Add(Me.TxtBxGeraeteStatus)
        Me.grpBxPrStatus3.Controls.Add(Me.lblWarncode)
        Me.grpBxPrStatus3.Controls.Add(Me.TxtBxBetriebsStatus)
        Me.grpBxPrStatus3.Controls.Add(Me.lblFehlercode)
        Me.grpBxPrStatus3.Controls.Add(Me.LblBetriebsStatus)
        Me.grpBxPrStatus3.Controls.Add(Me.LblGeraeteStatus)
        Me.grpBxPrStatus3.Location = New System.Drawing.Point(17, 132)
        Me.grpBxPrStatus3.Margin = New System.Windows.Forms.Padding(2)
        Me.grpBxPrStatus3.Name = "grpBxPrStatus3"
        Me.grpBxPrStatus3.Padding = New System.Windows.Forms.Padding(2)
        Me.grpBxPrStatus3.Size = New System.Drawing.Size(312, 134)
        Me.grpBxPrStatus3.TabIndex = 94
        Me.grpBxPrStatus3.TabStop = False
        Me.grpBxPrStatus3.Text = "Status"
        '
        'TxtBxFCode
        '
        Me.TxtBxFCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxFCode.Location = New System.Drawing.Point(15, 16)
        Me.TxtBxFCode.Name = "TxtBxFCode"
        Me.TxtBxFCode.ReadOnly = True
        Me.TxtBxFCode.Size = New System.Drawing.Size(169, 20)
        Me.TxtBxFCode.TabIndex = 78
        '
        'TxtBxWCode
        '
        Me.TxtBxWCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxWCode.Location = New System.Drawing.Point(15, 41)
        Me.TxtBxWCode.Name = "TxtBxWCode"
        Me.TxtBxWCode.ReadOnly = True
        Me.TxtBxWCode.Size = New System.Drawing.Size(169, 20)
        Me.TxtBxWCode.TabIndex = 79
        '
        'TxtBxGeraeteStatus
        '
        Me.TxtBxGeraeteStatus.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxGeraeteStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBxGeraeteStatus.Location = New System.Drawing.Point(15, 68)
        Me.TxtBxGeraeteStatus.Name = "TxtBxGeraeteStatus"
        Me.TxtBxGeraeteStatus.ReadOnly = True
        Me.TxtBxGeraeteStatus.Size = New System.Drawing.Size(169, RWNfsParas)
        Me.TxtBxGeraeteStatus.TabIndex = 80
        Me.TxtBxGeraeteStatus.TabStop = False
        '
        'lblWarncode
        '
        Me.lblWarncode.AutoSize = True
        Me.lblWarncode.ForeColor = System.Drawing.Color.Black
        Me.lblWarncode.Location = New System.Drawing.Point(201, 46)
        Me.lblWarncode.Name = "lblWarncode"
        Me.lblWarncode.Size = New System.Drawing.Size(80, 13)
        Me.lblWarncode.TabIndex = 85
        Me.lblWarncode.Text = "Warnungscode"
        '
        'TxtBxBetriebsStatus
        '
        Me.TxtBxBetriebsStatus.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxBetriebsStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBxBetriebsStatus.Location = New System.Drawing.Point(15, 98)
        Me.TxtBxBetriebsStatus.Name = "TxtBxBetriebsStatus"
        Me.TxtBxBetriebsStatus.ReadOnly = True
        Me.TxtBxBetriebsStatus.Size = New System.Drawing.Size(169, RWNfsParas)
        Me.TxtBxBetriebsStatus.TabIndex = 81
        Me.TxtBxBetriebsStatus.TabStop = False
        '
        'lblFehlercode
        '
        Me.lblFehlercode.AutoSize = True
        Me.lblFehlercode.ForeColor = System.Drawing.Color.Black
        Me.lblFehlercode.Location = New System.Drawing.Point(201, 17)
        Me.lblFehlercode.Name = "lblFehlercode"
        Me.lblFehlercode.Size = New System.Drawing.Size(60, 13)
        Me.lblFehlercode.TabIndex = 84
        Me.lblFehlercode.Text = "Fehlercode"
        '
        'LblBetriebsStatus
        '
        Me.LblBetriebsStatus.AutoSize = True
        Me.LblBetriebsStatus.ForeColor = System.Drawing.Color.Black
        Me.LblBetriebsStatus.Location = New System.Drawing.Point(201, 103)
        Me.LblBetriebsStatus.Name = "LblBetriebsStatus"
        Me.LblBetriebsStatus.Size = New System.Drawing.Size(75, 13)
        Me.LblBetriebsStatus.TabIndex = 82
        Me.LblBetriebsStatus.Text = "BetriebsStatus"
        '
        'LblGeraeteStatus
        '
        Me.LblGeraeteStatus.AutoSize = True
        Me.LblGeraeteStatus.ForeColor = System.Drawing.Color.Black
        Me.LblGeraeteStatus.Location = New System.Drawing.Point(201, 73)
        Me.LblGeraeteStatus.Name = "LblGeraeteStatus"
        Me.LblGeraeteStatus.Size = New System.Drawing.Size(75, 13)
        Me.LblGeraeteStatus.TabIndex = 83
        Me.LblGeraeteStatus.Text = "GeraeteStatus"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.FDU
        Me.PictureBox6.Location = New System.Drawing.Point(474, 2)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(152, 163)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 93
        Me.PictureBox6.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.PrideTo_Betriebsbereit
        Me.PictureBox1.Location = New System.Drawing.Point(341, 96)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 46)
        Me.PictureBox1.TabIndex = 90
        Me.PictureBox1.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.PrideTo_Flamme_on
        Me.PictureBox5.Location = New System.Drawing.Point(410, 96)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(37, 46)
        Me.PictureBox5.TabIndex = 88
        Me.PictureBox5.TabStop = False
        '
        'PicBxBetrieb1
        '
        Me.PicBxBetrieb1.Image = My.Resources.Resources.LED_PrideTo_inaktiv
        Me.PicBxBetrieb1.Location = New System.Drawing.Point(335, 33)
        Me.PicBxBetrieb1.Name = "PicBxBetrieb1"
        Me.PicBxBetrieb1.Size = New System.Drawing.Size(49, 51)
        Me.PicBxBetrieb1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBxBetrieb1.TabIndex = 84
        Me.PicBxBetrieb1.TabStop = False
        '
        'PicBxFlame1
        '
        Me.PicBxFlame1.Image = My.Resources.Resources.LED_PrideTo_inaktiv
        Me.PicBxFlame1.Location = New System.Drawing.Point(403, 31)
        Me.PicBxFlame1.Name = "PicBxFlame1"
        Me.PicBxFlame1.Size = New System.Drawing.Size(49, 51)
        Me.PicBxFlame1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBxFlame1.TabIndex = 82
        Me.PicBxFlame1.TabStop = False
        '
        'grpBxPrStatus2
        '
        Me.grpBxPrStatus2.BackColor = System.Drawing.Color.White
        Me.grpBxPrStatus2.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxPrStatus2.Controls.Add(Me.lblPr05VOutput)
        Me.grpBxPrStatus2.Controls.Add(Me.TxtBxOutputVol)
        Me.grpBxPrStatus2.Controls.Add(Me.lblPrFlame1)
        Me.grpBxPrStatus2.Controls.Add(Me.txtBxPrTemp)
        Me.grpBxPrStatus2.Controls.Add(Me.lblPrTemp)
        Me.grpBxPrStatus2.Controls.Add(Me.txtBxPrMainVoltage)
        Me.grpBxPrStatus2.Controls.Add(Me.lblPrMainVoltage)
        Me.grpBxPrStatus2.Controls.Add(Me.TxtBxFlamme1)
        Me.grpBxPrStatus2.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxPrStatus2.Location = New System.Drawing.Point(14, 11)
        Me.grpBxPrStatus2.Name = "grpBxPrStatus2"
        Me.grpBxPrStatus2.Size = New System.Drawing.Size(315, 116)
        Me.grpBxPrStatus2.TabIndex = 76
        Me.grpBxPrStatus2.TabStop = False
        Me.grpBxPrStatus2.Text = "Values"
        '
        'lblPr05VOutput
        '
        Me.lblPr05VOutput.AutoSize = True
        Me.lblPr05VOutput.ForeColor = System.Drawing.Color.Black
        Me.lblPr05VOutput.Location = New System.Drawing.Point(203, 84)
        Me.lblPr05VOutput.Name = "lblPr05VOutput"
        Me.lblPr05VOutput.Size = New System.Drawing.Size(73, 13)
        Me.lblPr05VOutput.TabIndex = 79
        Me.lblPr05VOutput.Text = "[V] 0-5 Output"
        '
        'TxtBxOutputVol
        '
        Me.TxtBxOutputVol.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxOutputVol.Location = New System.Drawing.Point(17, 84)
        Me.TxtBxOutputVol.Name = "TxtBxOutputVol"
        Me.TxtBxOutputVol.ReadOnly = True
        Me.TxtBxOutputVol.Size = New System.Drawing.Size(169, 20)
        Me.TxtBxOutputVol.TabIndex = 78
        Me.TxtBxOutputVol.TabStop = False
        '
        'lblPrFlame1
        '
        Me.lblPrFlame1.AutoSize = True
        Me.lblPrFlame1.ForeColor = System.Drawing.Color.Black
        Me.lblPrFlame1.Location = New System.Drawing.Point(203, 67)
        Me.lblPrFlame1.Name = "lblPrFlame1"
        Me.lblPrFlame1.Size = New System.Drawing.Size(93, 13)
        Me.lblPrFlame1.TabIndex = 74
        Me.lblPrFlame1.Text = "[µA] Flame current"
        '
        'txtBxPrTemp
        '
        Me.txtBxPrTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtBxPrTemp.Location = New System.Drawing.Point(17, 45)
        Me.txtBxPrTemp.Name = "txtBxPrTemp"
        Me.txtBxPrTemp.ReadOnly = True
        Me.txtBxPrTemp.Size = New System.Drawing.Size(169, 20)
        Me.txtBxPrTemp.TabIndex = 72
        Me.txtBxPrTemp.TabStop = False
        '
        'lblPrTemp
        '
        Me.lblPrTemp.AutoSize = True
        Me.lblPrTemp.ForeColor = System.Drawing.Color.Black
        Me.lblPrTemp.Location = New System.Drawing.Point(203, 49)
        Me.lblPrTemp.Name = "lblPrTemp"
        Me.lblPrTemp.Size = New System.Drawing.Size(70, 13)
        Me.lblPrTemp.TabIndex = 73
        Me.lblPrTemp.Text = "]  Temperatur"
        '
        'txtBxPrMainVoltage
        '
        Me.txtBxPrMainVoltage.BackColor = System.Drawing.SystemColors.Window
        Me.txtBxPrMainVoltage.Location = New System.Drawing.Point(17, 19)
        Me.txtBxPrMainVoltage.Name = "txtBxPrMainVoltage"
        Me.txtBxPrMainVoltage.ReadOnly = True
        Me.txtBxPrMainVoltage.Size = New System.Drawing.Size(169, 20)
        Me.txtBxPrMainVoltage.TabIndex = 70
        Me.txtBxPrMainVoltage.TabStop = False
        '
        'lblPrMainVoltage
        '
        Me.lblPrMainVoltage.AutoSize = True
        Me.lblPrMainVoltage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrMainVoltage.Location = New System.Drawing.Point(203, 20)
        Me.lblPrMainVoltage.Name = "lblPrMainVoltage"
        Me.lblPrMainVoltage.Size = New System.Drawing.Size(92, 13)
        Me.lblPrMainVoltage.TabIndex = 71
        Me.lblPrMainVoltage.Text = "[V] Netzspannung"
        '
        'TxtBxFlamme1
        '
        Me.TxtBxFlamme1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxFlamme1.Location = New System.Drawing.Point(17, 67)
        Me.TxtBxFlamme1.Name = "TxtBxFlamme1"
        Me.TxtBxFlamme1.ReadOnly = True
        Me.TxtBxFlamme1.Size = New System.Drawing.Size(169, 20)
        Me.TxtBxFlamme1.TabIndex = 61
        Me.TxtBxFlamme1.TabStop = False
        '
        'grpBxPrStatus
        '
        Me.grpBxPrStatus.BackColor = System.Drawing.Color.White
        Me.grpBxPrStatus.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxPrStatus.Controls.Add(Me.RTBxAnzeige)
        Me.grpBxPrStatus.Controls.Add(Me.cbBxBetriebsStatus)
        Me.grpBxPrStatus.Controls.Add(Me.CbbxGeraeteStatus)
        Me.grpBxPrStatus.Controls.Add(Me.CbBxFCode)
        Me.grpBxPrStatus.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxPrStatus.Location = New System.Drawing.Point(467, 236)
        Me.grpBxPrStatus.Name = "grpBxPrStatus"
        Me.grpBxPrStatus.Size = New System.Drawing.Size(237, 131)
        Me.grpBxPrStatus.TabIndex = 75
        Me.grpBxPrStatus.TabStop = False
        Me.grpBxPrStatus.Text = "BCU-Name"
        Me.grpBxPrStatus.Visible = False
        '
        'RTBxAnzeige
        '
        Me.RTBxAnzeige.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.RTBxAnzeige.BackColor = System.Drawing.SystemColors.Window
        Me.RTBxAnzeige.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RTBxAnzeige.Cursor = System.Windows.Forms.Cursors.Default
        Me.RTBxAnzeige.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.RTBxAnzeige.ForeColor = System.Drawing.Color.Black
        Me.RTBxAnzeige.Location = New System.Drawing.Point(104, 21)
        Me.RTBxAnzeige.Multiline = False
        Me.RTBxAnzeige.Name = "RTBxAnzeige"
        Me.RTBxAnzeige.ReadOnly = True
        Me.RTBxAnzeige.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RTBxAnzeige.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RTBxAnzeige.Size = New System.Drawing.Size(129, 9)
        Me.RTBxAnzeige.TabIndex = 63
        Me.RTBxAnzeige.TabStop = False
        Me.RTBxAnzeige.Text = ""
        '
        'cbBxBetriebsStatus
        '
        Me.cbBxBetriebsStatus.FormattingEnabled = True
        Me.cbBxBetriebsStatus.Items.AddRange(New Object() {"Anlaufstellung/Standby", "Ruhestellungskontrolle Luftmangelsicherung", "Einschaltverzögerung/min. Pausenzeit", "Gebläsevorlaufzeit tGV", "Warten auf Spuelsignal der Ofen-FCU", "Maximale Leistung anfahren", "Abfrage Luftmangelsicherung", "Vorspülen", "Warten auf Startfreigabe", "Einschaltverzögerung Regelfreigabe", "Warten auf Brenner-Betriebsmeldung", "Betrieb/Regelfreigabe", "Zündleistung anfahren", "Luftüberwachung vor der Nachspülzeit", "Nachspülen", "Minimale Leistung anfahren", "Ruhekontrolle Gebläse", "Ventilieren", "Störverriegelung", "Sicherheitsabschaltung", "Justieren der Klappe", "Ventilüberwachung", "Gerät ist aus", "Vorzündzeit", "Sicherheitszeit 1", "Flammenstabilisierungszeit 1", "Sicherheitszeit 2", "Flammenstabilisierungszeit 2", "Verzögerte Regelfreigabe", "", "Kühlung", "Vorspülen", "", "Warten, dass Ruhekontrolle beendet/min. Pausenzeit ", "Sicherheitszeit 1", "Sicherheitszeit 1 mit Luft", "Flammenstabilisierungszeit 1", "Flammenstabilisierungszeit 1 mit Luft", "", "Betrieb Brenner 1", "Betrieb Brenner 1 mit Luft", "Luftvorlaufzeit1", "Warten aufgrund Ruhekontrolle", "", "Warten, dass Ruhekontrolle Brenner2 beendet", "Sicherheitszeit 2", "Sicherheitszeit 2 mit Luft", "Flammenstabilisierungszeit 2", "Flammenstabilisierungszeit 2 mit Luft", "", "Betrieb Brenner 2", "Betrieb Brenner 2 mit Luft", "", "", "", "", "Luftnachlauf Brenner1", "Luftnachlauf Brenner2", "Kleinlastnachlauf 1", "Kleinlastnachlauf 2", "Externes Vorspuelen bei Stoerung mit HT", "Luftueberwachung zum Vorspuelen", "Luftueberwachung zum Vorspuelen mit HT", "Keine Flamme", "Flamme detektiert", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "Anlaufstellung/Standby mit HT", "Reserve: Application", "Reserve: Einschaltverzögerung/min. Pausenzeit  mit HT", "Reserve: Application", "Warten aufgrund Ruhekontrolle mit Luft ", "Maximale Leistung anfahren  mit HT", "Reserve: Application", "Vorspülzeit mit HT", "Warten auf Startfreigabe mit HT", "Reserve: Application", "Alarmmeldung", "Initialisierung", "Programmiermodus", "Prüfstandsmodus", "FSoE Verifizierung aktiv", "Reserve: Application", "Reserve: Application", "Vorzündzeit", "Warten aufgrund Ruhekontrolle im Menox", "Warten aufgrund Ruhekontrolle mit Luft im Menox", "Reserve: Application", "Ventilüberwachung  mit HT", "Reserve: Application", "Vorzündzeit mit HT", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Kühlung 2.Stufe", "Kühlung 2.Stufe mit HT", "Kühlung mit HT", "Vorspülen mit HT", "Vorzündzeit", "Warten, dass Ruhekontrolle beendet/min. Pausenzeit mit HT", "Sicherheitszeit 1 mit HT", "Sicherheitszeit 1 mit Luft mit HT", "Flammenstabilisierungszeit 1 mit HT", "Flammenstabilisierungszeit 1 mit Luft mit HT", "Reserve: Application", "Betrieb Brenner 1 mit HT", "Betrieb Brenner 1 mit Luft mit HT", "Luftvorlaufzeit1 mit HT", "Warten aufgrund Ruhekontrolle mit HT", "Warten aufgrund Ruhekontrolle mit Luft und HT", "Sicherheitszeit 1 NOX", "Sicherheitszeit 1 mit Luft NOX", "Flammenstabilisierungszeit 1 NOX", "Flammenstabilisierungszeit 1 mit Luft NOX", "Reserve", "Betrieb Brenner 1 NOX", "Betrieb Brenner 1 mit Luft NOX", "Luftvorlaufzeit1 NOX", "Reserve: Application", "Reserve: Application", "Warten, dass Ruhekontrolle Brenner2 beendet", "Sicherheitszeit 2  mit HT", "Sicherheitszeit 2 mit Luft mit HT", "Flammenstabilisierungszeit 2 mit HT", "Flammenstabilisierungszeit 2 mit Luft mit HT", "Reserve: Application", "Betrieb Brenner 2 mit HT", "Betrieb Brenner 2 mit Luft mit HT", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Luftnachlauf Brenner1  mit HT", "Luftnachlauf NOX", "Luftnachlauf Brenner2 mit HT", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Betrieb Brenner 1 mit Luft", "Betrieb Brenner 1 und Zusatzgas", "Betrieb Brenner 1 mit Luft und Zusatzgas", "MenoxBetriebszustand1 + Zusatz-Gas", "MenoxBetriebszustand1 mit Luft+ Zusatz-Gas", "Betrieb Brenner 1 und Zusatzgas mit HT", "Betrieb Brenner 1 mit Luft und Zusatzgas mit HT", "Anlaufversuch 1 ", "Anlaufversuch 2 ", "Wiederanlauf 1 ", "Wiederanlauf 2 ", "Standby Brenner1 (AUS)", "Standby Brenner2 (AUS)"})
        Me.cbBxBetriebsStatus.Location = New System.Drawing.Point(60, 51)
        Me.cbBxBetriebsStatus.Name = "cbBxBetriebsStatus"
        Me.cbBxBetriebsStatus.Size = New System.Drawing.Size(129, 21)
        Me.cbBxBetriebsStatus.TabIndex = 19
        Me.cbBxBetriebsStatus.Visible = False
        '
        'CbbxGeraeteStatus
        '
        Me.CbbxGeraeteStatus.FormattingEnabled = True
        Me.CbbxGeraeteStatus.Items.AddRange(New Object() {"Initialisierung", "Normaler Betrieb", "Handbetriebsmodus", "Blockadezustand", "Ausgeschaltet", "Geraetefehler", "Programiermodus", "Prüfstandsmodus", "Prüfstandsmodus/Programiermodus", "Sicherheitsabschaltung", "Stoerverriegelung", "(0xF0)   Zustandsmeldung des Geraets in SO2", "Sicherheitsvalidierung"})
        Me.CbbxGeraeteStatus.Location = New System.Drawing.Point(60, 21)
        Me.CbbxGeraeteStatus.Name = "CbbxGeraeteStatus"
        Me.CbbxGeraeteStatus.Size = New System.Drawing.Size(129, 21)
        Me.CbbxGeraeteStatus.TabIndex = 18
        Me.CbbxGeraeteStatus.Visible = False
        '
        'CbBxFCode
        '
        Me.CbBxFCode.FormattingEnabled = True
        Me.CbBxFCode.Items.AddRange(New Object() {"", "35 Busmodul inkompatibel", "40 Leckage Eingangsventil(e)", "41 Leckage Ausgangsventil(e)", "42 Leckage Brennerventil(e)", "44 Verdrahtung Druckwächter/Gasventile", "01 Fremdlicht", "04 Flammenausfall im Betrieb", "05 Flammenausfall 1. Stabilisierungszeit", "06 Keine Flamme 2. Sicherheitszeit", "07 Flammenausfall 2. Stabilisierungszeit", "08 Flammenausfall im Betrieb", "09 Flammenausfall im Nachlauf", "23 Rückmeldung Stellantrieb (Kl. 52)", "36 Leistungsmodul defekt", "50 Freigabe/Not-Halt", "c1 POC-Ventil offen", "c8 POC-Ventil geschlossen", "d0 Ruhestellung Luftüberwachung", "d1 Luftmangel im Programmschritt 1", "d2 Luftmangel im Programmschritt 2", "d3 Luftmangel im Programmschritt 3", "d4 Luftmangel im Programmschritt 4", "d5 Luftmangel im Programmschritt 5", "d6 Luftmangel im Programmschritt 6", "d7 Luftmangel im Programmschritt 7", "d8 Luftmangel im Programmschritt 8", "d9 Luftmangel im Programmschritt 9", "dP Luftmangel in der Vorspülung ", "o0 Gasüberdruck im Programmschritt 0", "o1 Gasüberdruck im Programmschritt 1", "o2 Gasüberdruck im Programmschritt 2", "o3 Gasüberdruck im Programmschritt 3", "o4 Gasüberdruck im Programmschritt 4", "o5 Gasüberdruck im Programmschritt 5", "o6 Gasüberdruck im Programmschritt 6", "o7 Gasüberdruck im Programmschritt 7", "o8 Gasüberdruck im Programmschritt 8", "o9 Gasüberdruck im Programmschritt 9", "u0 Gasmangel  im Programmschritt 0", "u1 Gasmangel  im Programmschritt 1", "u2 Gasmangel  im Programmschritt 2", "u3 Gasmangel  im Programmschritt 3", "u4 Gasmangel  im Programmschritt 4", "u5 Gasmangel  im Programmschritt 5", "u6 Gasmangel  im Programmschritt 6", "u7 Gasmangel  im Programmschritt 7", "u8 Gasmangel  im Programmschritt 8", "u9 Gasmangel  im Programmschritt 9", "24 Busregelung Max/Min gleichzeitig", "21 Gleichzeitige Ansteuerung (Kl. 51 und 52)", "Ac Minimale Leistung wird nicht erreicht", "Ao Maximale Leistung wird nicht erreicht", "Ai Zündleistung wird nicht erreicht", "22 Verdrahtung Stellantrieb (Kl. 52 - 55)", "20 Ausgang Regelfreigabe (Kl. 56)", "11 Zu viele Wiederanläufe", "53 Taktzyklus zu kurz", "32 Netzspannung", "10 Zu häufig fernentriegelt", "52 Permanente Fernentriegelung", "n0 Wartet auf Verbindung", "n1 Ungültige Adresse", "n2 Ungültige Konfiguration", "n3 Ungültiger Netzwerkname", "n4 Steuerung in STOP", "99 Interner Fehler", "n5 Neustart Busmodul", "bE Kommunikation mit Busmodul", "99 Interner Fehler", "80 Interner Fehler", "99 Klappenansteuerung fehlerhaft", "51 Sicherung defekt", "36 Leistungsmodul defekt", "96 Fehler SFR Test", "98 Fehler EEP schreiben", "95 Fehler digitale Ausgänge", "94 Fehler digitale Eingänge", "33 Fehlerhafte Parametrierung", "bc Parameter-Chip-Card (PCC)", "30 NFS-Parameter inkonsistent", "31 FS-Parameter inkonsistent", "bc Fehler der BCC ID", "36 Fehler der ID Leistungsmodul", "97 Fehler EEP lesen", "89 CRC Fehler", "90 FLOX Handbetrieb"})
        Me.CbBxFCode.Location = New System.Drawing.Point(60, 83)
        Me.CbBxFCode.Name = "CbBxFCode"
        Me.CbBxFCode.Size = New System.Drawing.Size(240, 21)
        Me.CbBxFCode.TabIndex = 1
        Me.CbBxFCode.Visible = False
        '
        'btnIO_Full
        '
        Me.btnIO_Full.Enabled = False
        Me.btnIO_Full.Location = New System.Drawing.Point(740, 593)
        Me.btnIO_Full.Name = "btnIO_Full"
        Me.btnIO_Full.Size = New System.Drawing.Size(75, RWFeatureParas)
        Me.btnIO_Full.TabIndex = 72
        Me.btnIO_Full.Text = "IO_Full"
        Me.btnIO_Full.UseVisualStyleBackColor = True
        Me.btnIO_Full.Visible = False
        '
        'PicBxFlame2
        '
        Me.PicBxFlame2.Image = My.Resources.Resources.LED_PrideTo_gelb
        Me.PicBxFlame2.Location = New System.Drawing.Point(403, 31)
        Me.PicBxFlame2.Name = "PicBxFlame2"
        Me.PicBxFlame2.Size = New System.Drawing.Size(49, 51)
        Me.PicBxFlame2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBxFlame2.TabIndex = 85
        Me.PicBxFlame2.TabStop = False
        Me.PicBxFlame2.Visible = False
        '
        'PicBxBetrieb2
        '
        Me.PicBxBetrieb2.Image = My.Resources.Resources.LED_PrideTo_gruen
        Me.PicBxBetrieb2.Location = New System.Drawing.Point(335, 33)
        Me.PicBxBetrieb2.Name = "PicBxBetrieb2"
        Me.PicBxBetrieb2.Size = New System.Drawing.Size(49, 51)
        Me.PicBxBetrieb2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBxBetrieb2.TabIndex = 87
        Me.PicBxBetrieb2.TabStop = False
        Me.PicBxBetrieb2.Visible = False
        '
        'grpBxPrHT
        '
        Me.grpBxPrHT.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrHT.Name = "grpBxPrHT"
        Me.grpBxPrHT.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrHT.TabIndex = 0
        Me.grpBxPrHT.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'PictureBox27
        '
        Me.PictureBox27.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox27.TabIndex = 0
        Me.PictureBox27.TabStop = False
        '
        'pctBxPrHTin
        '
        Me.pctBxPrHTin.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrHTin.Name = "pctBxPrHTin"
        Me.pctBxPrHTin.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrHTin.TabIndex = 0
        Me.pctBxPrHTin.TabStop = False
        '
        'grpBxPrError
        '
        Me.grpBxPrError.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrError.Name = "grpBxPrError"
        Me.grpBxPrError.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrError.TabIndex = 0
        Me.grpBxPrError.TabStop = False
        '
        'pctBxPrResetout
        '
        Me.pctBxPrResetout.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrResetout.Name = "pctBxPrResetout"
        Me.pctBxPrResetout.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrResetout.TabIndex = 0
    End Sub

#End Region

End Class
