Partial Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form



    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        '
        'LblA080
        '
        Me.LblA080.Size = New System.Drawing.Size(32, 13)
        Me.LblA080.TabIndex = 100
        Me.LblA080.Text = "A080"
        '
        'lblA075
        '
        Me.lblA075.AutoSize = True
        Me.lblA075.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA075.Location = New System.Drawing.Point(6, 77)
        Me.lblA075.Name = "lblA075"
        Me.lblA075.Size = New System.Drawing.Size(32, 13)
        Me.lblA075.TabIndex = 101
        Me.lblA075.Text = "A075"
        Me.lblA075.Visible = False
        '
        'lblA081b
        '
        Me.lblA081b.AutoSize = True
        Me.lblA081b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA081b.Location = New System.Drawing.Point(381, 57)
        Me.lblA081b.Name = "lblA081b"
        Me.lblA081b.Size = New System.Drawing.Size(57, 13)
        Me.lblA081b.TabIndex = 103
        Me.lblA081b.Text = "SafetyLink"
        '
        'cbBxA081
        '
        Me.cbBxA081.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBxA081.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbBxA081.FormattingEnabled = True
        Me.cbBxA081.Items.AddRange(New Object() {"(0) Aus", "(1) Ein"})
        Me.cbBxA081.Location = New System.Drawing.Point(48, 49)
        Me.cbBxA081.Name = "cbBxA081"
        Me.cbBxA081.Size = New System.Drawing.Size(308, 21)
        Me.cbBxA081.TabIndex = 102
        '
        'lblA081
        '
        Me.lblA081.AutoSize = True
        Me.lblA081.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA081.Location = New System.Drawing.Point(6, 52)
        Me.lblA081.Name = "lblA081"
        Me.lblA081.Size = New System.Drawing.Size(32, 13)
        Me.lblA081.TabIndex = 104
        Me.lblA081.Text = "A081"
        '
        'grpBxFeature
        '
        Me.grpBxFeature.BackColor = System.Drawing.Color.White
        Me.grpBxFeature.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxFeature.Controls.Add(Me.lblF001)
        Me.grpBxFeature.Controls.Add(Me.CbBxF002)
        Me.grpBxFeature.Controls.Add(Me.lblF002)
        Me.grpBxFeature.Controls.Add(Me.CbBxF001)
        Me.grpBxFeature.Controls.Add(Me.lblF003)
        Me.grpBxFeature.Controls.Add(Me.CbBxF002_dyn)
        Me.grpBxFeature.Controls.Add(Me.lblF004)
        Me.grpBxFeature.Controls.Add(Me.CbBxF003)
        Me.grpBxFeature.Controls.Add(Me.lblF005)
        Me.grpBxFeature.Controls.Add(Me.CbBxF004)
        Me.grpBxFeature.Controls.Add(Me.lblF006)
        Me.grpBxFeature.Controls.Add(Me.lblF001b)
        Me.grpBxFeature.Controls.Add(Me.lblF002b)
        Me.grpBxFeature.Controls.Add(Me.lblF003b)
        Me.grpBxFeature.Controls.Add(Me.lblF006b)
        Me.grpBxFeature.Controls.Add(Me.lblF004b)
        Me.grpBxFeature.Controls.Add(Me.CbBxF006)
        Me.grpBxFeature.Controls.Add(Me.CbBxF005)
        Me.grpBxFeature.Controls.Add(Me.lblF005b)
        Me.grpBxFeature.Location = New System.Drawing.Point(3, 3)
        Me.grpBxFeature.Name = "grpBxFeature"
        Me.grpBxFeature.Size = New System.Drawing.Size(880, 187)
        Me.grpBxFeature.TabIndex = 64
        Me.grpBxFeature.TabStop = False
        Me.grpBxFeature.Text = "Feature"
        '
        'lblF001
        '
        Me.lblF001.AutoSize = True
        Me.lblF001.Location = New System.Drawing.Point(6, 25)
        Me.lblF001.Name = "lblF001"
        Me.lblF001.Size = New System.Drawing.Size(31, 13)
        Me.lblF001.TabIndex = 57
        Me.lblF001.Text = "F001"
        '
        'CbBxF002
        '
        Me.CbBxF002.FormattingEnabled = True
        Me.CbBxF002.Items.AddRange(New Object() {"(D0) Ohne", "(D1) Hochtemperaturbetrieb", "(D2) Flammenloser_Betrieb"})
        Me.CbBxF002.Location = New System.Drawing.Point(475, 62)
        Me.CbBxF002.Name = "CbBxF002"
        Me.CbBxF002.Size = New System.Drawing.Size(33, 21)
        Me.CbBxF002.TabIndex = 44
        Me.CbBxF002.Visible = False
        '
        'lblF002
        '
        Me.lblF002.AutoSize = True
        Me.lblF002.Location = New System.Drawing.Point(6, 52)
        Me.lblF002.Name = "lblF002"
        Me.lblF002.Size = New System.Drawing.Size(31, 13)
        Me.lblF002.TabIndex = 63
        Me.lblF002.Text = "F002"
        '
        'CbBxF001
        '
        Me.CbBxF001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxF001.FormattingEnabled = True
        Me.CbBxF001.Items.AddRange(New Object() {"(C0) Ohne", "(C1) TC&POC", "(C2) POC"})
        Me.CbBxF001.Location = New System.Drawing.Point(51, 22)
        Me.CbBxF001.Name = "CbBxF001"
        Me.CbBxF001.Size = New System.Drawing.Size(195, 21)
        Me.CbBxF001.TabIndex = 32
        '
        'lblF003
        '
        Me.lblF003.AutoSize = True
        Me.lblF003.Location = New System.Drawing.Point(6, 79)
        Me.lblF003.Name = "lblF003"
        Me.lblF003.Size = New System.Drawing.Size(31, 13)
        Me.lblF003.TabIndex = 62
        Me.lblF003.Text = "F003"
        '
        'CbBxF002_dyn
        '
        Me.CbBxF002_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxF002_dyn.FormattingEnabled = True
        Me.CbBxF002_dyn.Location = New System.Drawing.Point(51, 49)
        Me.CbBxF002_dyn.Name = "CbBxF002_dyn"
        Me.CbBxF002_dyn.Size = New System.Drawing.Size(195, 21)
        Me.CbBxF002_dyn.TabIndex = 33
        '
        'lblF004
        '
        Me.lblF004.AutoSize = True
        Me.lblF004.Location = New System.Drawing.Point(6, 106)
        Me.lblF004.Name = "lblF004"
        Me.lblF004.Size = New System.Drawing.Size(31, 13)
        Me.lblF004.TabIndex = 61
        Me.lblF004.Text = "F004"
        '
        'CbBxF003
        '
        Me.CbBxF003.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxF003.FormattingEnabled = True
        Me.CbBxF003.Items.AddRange(New Object() {"(0) Ohne", "(1) Luftdruckwächter (LDW)", "(2) Gasdruckwächter (GDW)", "(3) LDW&GDW"})
        Me.CbBxF003.Location = New System.Drawing.Point(51, 76)
        Me.CbBxF003.Name = "CbBxF003"
        Me.CbBxF003.Size = New System.Drawing.Size(195, 21)
        Me.CbBxF003.TabIndex = 34
        '
        'lblF005
        '
        Me.lblF005.AutoSize = True
        Me.lblF005.Location = New System.Drawing.Point(6, 133)
        Me.lblF005.Name = "lblF005"
        Me.lblF005.Size = New System.Drawing.Size(31, 13)
        Me.lblF005.TabIndex = 60
        Me.lblF005.Text = "F005"
        '
        'CbBxF004
        '
        Me.CbBxF004.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxF004.FormattingEnabled = True
        Me.CbBxF004.Items.AddRange(New Object() {"(0) Aus", "(1) Ein"})
        Me.CbBxF004.Location = New System.Drawing.Point(51, 103)
        Me.CbBxF004.Name = "CbBxF004"
        Me.CbBxF004.Size = New System.Drawing.Size(195, 21)
        Me.CbBxF004.TabIndex = 35
        '
        'lblF006
        '
        Me.lblF006.AutoSize = True
        Me.lblF006.Location = New System.Drawing.Point(6, 160)
        Me.lblF006.Name = "lblF006"
        Me.lblF006.Size = New System.Drawing.Size(31, 13)
        Me.lblF006.TabIndex = 59
        Me.lblF006.Text = "F006"
        '
        'lblF001b
        '
        Me.lblF001b.AutoSize = True
        Me.lblF001b.Location = New System.Drawing.Point(252, 25)
        Me.lblF001b.Name = "lblF001b"
        Me.lblF001b.Size = New System.Drawing.Size(135, 13)
        Me.lblF001b.TabIndex = 36
        Me.lblF001b.Text = "Ventilüberwachungssystem"
        '
        'lblF002b
        '
        Me.lblF002b.AutoSize = True
        Me.lblF002b.Location = New System.Drawing.Point(252, 52)
        Me.lblF002b.Name = "lblF002b"
        Me.lblF002b.Size = New System.Drawing.Size(115, 13)
        Me.lblF002b.TabIndex = 37
        Me.lblF002b.Text = "Hochtemperaturbetrieb"
        '
        'lblF003b
        '
        Me.lblF003b.AutoSize = True
        Me.lblF003b.Location = New System.Drawing.Point(252, 79)
        Me.lblF003b.Name = "lblF003b"
        Me.lblF003b.Size = New System.Drawing.Size(78, 13)
        Me.lblF003b.TabIndex = 38
        Me.lblF003b.Text = "Sensorfunktion"
        '
        'lblF006b
        '
        Me.lblF006b.AutoSize = True
        Me.lblF006b.Location = New System.Drawing.Point(252, 160)
        Me.lblF006b.Name = "lblF006b"
        Me.lblF006b.Size = New System.Drawing.Size(53, 13)
        Me.lblF006b.TabIndex = 43
        Me.lblF006b.Text = "Pre-FLOX"
        '
        'lblF004b
        '
        Me.lblF004b.AutoSize = True
        Me.lblF004b.Location = New System.Drawing.Point(252, 106)
        Me.lblF004b.Name = "lblF004b"
        Me.lblF004b.Size = New System.Drawing.Size(103, 13)
        Me.lblF004b.TabIndex = 39
        Me.lblF004b.Text = "Startbedingung LDS"
        '
        'CbBxF006
        '
        Me.CbBxF006.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxF006.FormattingEnabled = True
        Me.CbBxF006.Items.AddRange(New Object() {"(0) Aus", "(1) Ein"})
        Me.CbBxF006.Location = New System.Drawing.Point(51, 157)
        Me.CbBxF006.Name = "CbBxF006"
        Me.CbBxF006.Size = New System.Drawing.Size(195, 21)
        Me.CbBxF006.TabIndex = 42
        '
        'CbBxF005
        '
        Me.CbBxF005.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxF005.FormattingEnabled = True
        Me.CbBxF005.Items.AddRange(New Object() {"(0) Aus", "(1) Ein"})
        Me.CbBxF005.Location = New System.Drawing.Point(51, 130)
        Me.CbBxF005.Name = "CbBxF005"
        Me.CbBxF005.Size = New System.Drawing.Size(195, 21)
        Me.CbBxF005.TabIndex = 40
        '
        'lblF005b
        '
        Me.lblF005b.AutoSize = True
        Me.lblF005b.Location = New System.Drawing.Point(252, 133)
        Me.lblF005b.Name = "lblF005b"
        Me.lblF005b.Size = New System.Drawing.Size(116, 13)
        Me.lblF005b.TabIndex = 41
        Me.lblF005b.Text = "Zusatzgasfunktion (V4)"
        '
        'grpBxOutputModule
        '
        Me.grpBxOutputModule.BackColor = System.Drawing.Color.White
        Me.grpBxOutputModule.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxOutputModule.Controls.Add(Me.CbBxO1)
        Me.grpBxOutputModule.Controls.Add(Me.cbBxOutpCostumerVers)
        Me.grpBxOutputModule.Controls.Add(Me.lblO1)
        Me.grpBxOutputModule.Controls.Add(Me.lblCV)
        Me.grpBxOutputModule.Controls.Add(Me.CbBxO2)
        Me.grpBxOutputModule.Controls.Add(Me.lblID)
        Me.grpBxOutputModule.Controls.Add(Me.lblO2)
        Me.grpBxOutputModule.Controls.Add(Me.CbBxID)
        Me.grpBxOutputModule.Controls.Add(Me.CbBxO3)
        Me.grpBxOutputModule.Controls.Add(Me.lblO3)
        Me.grpBxOutputModule.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxOutputModule.Location = New System.Drawing.Point(6, 6)
        Me.grpBxOutputModule.Name = "grpBxOutputModule"
        Me.grpBxOutputModule.Size = New System.Drawing.Size(881, 167)
        Me.grpBxOutputModule.TabIndex = 29
        Me.grpBxOutputModule.TabStop = False
        Me.grpBxOutputModule.Text = "Konfiguration"
        '
        'CbBxO1
        '
        Me.CbBxO1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxO1.Enabled = False
        Me.CbBxO1.FormattingEnabled = True
        Me.CbBxO1.Items.AddRange(New Object() {"(P) 100VAC/50/60Hz", "(Q) 120VAC/50/60Hz", "(Y) 200VAC/50/60Hz", "(W) 230VAC/50/60Hz"})
        Me.CbBxO1.Location = New System.Drawing.Point(7, 19)
        Me.CbBxO1.Name = "CbBxO1"
        Me.CbBxO1.Size = New System.Drawing.Size(163, 21)
        Me.CbBxO1.TabIndex = 12
        '
        'cbBxOutpCostumerVers
        '
        Me.cbBxOutpCostumerVers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBxOutpCostumerVers.FormattingEnabled = True
        Me.cbBxOutpCostumerVers.Items.AddRange(New Object() {"-", "(Z01)", "(Z02) ALLANIX", "(Z03) Rentafen", "(Z04) WS"})
        Me.cbBxOutpCostumerVers.Location = New System.Drawing.Point(7, 126)
        Me.cbBxOutpCostumerVers.Name = "cbBxOutpCostumerVers"
        Me.cbBxOutpCostumerVers.Size = New System.Drawing.Size(163, 21)
        Me.cbBxOutpCostumerVers.TabIndex = 28
        '
        'lblO1
        '
        Me.lblO1.AutoSize = True
        Me.lblO1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblO1.Location = New System.Drawing.Point(188, 22)
        Me.lblO1.Name = "lblO1"
        Me.lblO1.Size = New System.Drawing.Size(76, 13)
        Me.lblO1.TabIndex = 15
        Me.lblO1.Text = "Netzspannung"
        '
        'lblCV
        '
        Me.lblCV.AutoSize = True
        Me.lblCV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCV.Location = New System.Drawing.Point(188, 129)
        Me.lblCV.Name = "lblCV"
        Me.lblCV.Size = New System.Drawing.Size(92, 13)
        Me.lblCV.TabIndex = 27
        Me.lblCV.Text = "Geräteausführung"
        '
        'CbBxO2
        '
        Me.CbBxO2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxO2.FormattingEnabled = True
        Me.CbBxO2.Items.AddRange(New Object() {"(F0) Ohne", "(F1) IC-Schnittstelle", "(F2) RBW-Schnittstelle", "(F3) Luftventilsteuerung"})
        Me.CbBxO2.Location = New System.Drawing.Point(7, 45)
        Me.CbBxO2.Name = "CbBxO2"
        Me.CbBxO2.Size = New System.Drawing.Size(163, 21)
        Me.CbBxO2.TabIndex = 13
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblID.Location = New System.Drawing.Point(188, 101)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(124, 13)
        Me.lblID.TabIndex = 19
        Me.lblID.Text = "Variante Ausgangsmodul"
        '
        'lblO2
        '
        Me.lblO2.AutoSize = True
        Me.lblO2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblO2.Location = New System.Drawing.Point(188, 48)
        Me.lblO2.Name = "lblO2"
        Me.lblO2.Size = New System.Drawing.Size(49, 13)
        Me.lblO2.TabIndex = 17
        Me.lblO2.Text = "Luftaktor"
        '
        'CbBxID
        '
        Me.CbBxID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxID.FormattingEnabled = True
        Me.CbBxID.Items.AddRange(New Object() {"(E0) StromversorgungSK", "(E1) StromversorgungL1"})
        Me.CbBxID.Location = New System.Drawing.Point(7, 99)
        Me.CbBxID.Name = "CbBxID"
        Me.CbBxID.Size = New System.Drawing.Size(163, 21)
        Me.CbBxID.TabIndex = 16
        '
        'CbBxO3
        '
        Me.CbBxO3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxO3.FormattingEnabled = True
        Me.CbBxO3.Items.AddRange(New Object() {"(O0) Ohne", "(O1) NFS parametrierbar", "(O2) FS parametrierbar"})
        Me.CbBxO3.Location = New System.Drawing.Point(7, 72)
        Me.CbBxO3.Name = "CbBxO3"
        Me.CbBxO3.Size = New System.Drawing.Size(163, 21)
        Me.CbBxO3.TabIndex = 14
        '
        'lblO3
        '
        Me.lblO3.AutoSize = True
        Me.lblO3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblO3.Location = New System.Drawing.Point(188, 75)
        Me.lblO3.Name = "lblO3"
        Me.lblO3.Size = New System.Drawing.Size(100, 13)
        Me.lblO3.TabIndex = 18
        Me.lblO3.Text = "Optionaler Ausgang"
        '
        'grpBxDongle
        '
        Me.grpBxDongle.BackColor = System.Drawing.Color.White
        Me.grpBxDongle.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxDongle.Controls.Add(Me.lblDongleNo)
        Me.grpBxDongle.Controls.Add(Me.txtBxDongle)
        Me.grpBxDongle.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxDongle.Location = New System.Drawing.Point(38, 379)
        Me.grpBxDongle.Name = "grpBxDongle"
        Me.grpBxDongle.Size = New System.Drawing.Size(394, 105)
        Me.grpBxDongle.TabIndex = 12
        Me.grpBxDongle.TabStop = False
        Me.grpBxDongle.Text = "Dongle"
        '
        'lblDongleNo
        '
        Me.lblDongleNo.AutoSize = True
        Me.lblDongleNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDongleNo.Location = New System.Drawing.Point(197, 22)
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
        'GrpBxWSLogin
        '
        Me.GrpBxWSLogin.BackColor = System.Drawing.Color.White
        Me.GrpBxWSLogin.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxWSLogin.Controls.Add(Me.btnCngPin)
        Me.GrpBxWSLogin.Controls.Add(Me.txtBxWSLogin)
        Me.GrpBxWSLogin.Controls.Add(Me.btnLogout)
        Me.GrpBxWSLogin.Controls.Add(Me.cbBxWSLoginUser)
        Me.GrpBxWSLogin.Controls.Add(Me.Label33)
        Me.GrpBxWSLogin.Controls.Add(Me.Label35)
        Me.GrpBxWSLogin.Controls.Add(Me.txtBxWSLoginUser)
        Me.GrpBxWSLogin.Controls.Add(Me.btnWSLoginUser)
        Me.GrpBxWSLogin.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxWSLogin.Location = New System.Drawing.Point(460, 26)
        Me.GrpBxWSLogin.Name = "GrpBxWSLogin"
        Me.GrpBxWSLogin.Size = New System.Drawing.Size(394, 155)
        Me.GrpBxWSLogin.TabIndex = 11
        Me.GrpBxWSLogin.TabStop = False
        Me.GrpBxWSLogin.Text = "User Login"
        Me.GrpBxWSLogin.Visible = False
        '
        'btnCngPin
        '
        Me.btnCngPin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCngPin.Location = New System.Drawing.Point(281, 105)
        Me.btnCngPin.Name = "btnCngPin"
        Me.btnCngPin.Size = New System.Drawing.Size(106, 22)
        Me.btnCngPin.TabIndex = 10
        Me.btnCngPin.Text = "Pin ändern"
        Me.btnCngPin.UseVisualStyleBackColor = True
        '
        'txtBxWSLogin
        '
        Me.txtBxWSLogin.Location = New System.Drawing.Point(16, 19)
        Me.txtBxWSLogin.Name = "txtBxWSLogin"
        Me.txtBxWSLogin.ReadOnly = True
        Me.txtBxWSLogin.Size = New System.Drawing.Size(106, 20)
        Me.txtBxWSLogin.TabIndex = 9
        Me.txtBxWSLogin.Text = "Standard"
        Me.txtBxWSLogin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnLogout
        '
        Me.btnLogout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLogout.Location = New System.Drawing.Point(281, 19)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.Size = New System.Drawing.Size(106, 22)
        Me.btnLogout.TabIndex = 8
        Me.btnLogout.Text = "Logout"
        Me.btnLogout.UseVisualStyleBackColor = True
        '
        'cbBxWSLoginUser
        '
        Me.cbBxWSLoginUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBxWSLoginUser.FormattingEnabled = True
        Me.cbBxWSLoginUser.Items.AddRange(New Object() {"Standard", "Experte", "Service"})
        Me.cbBxWSLoginUser.Location = New System.Drawing.Point(16, 54)
        Me.cbBxWSLoginUser.Name = "cbBxWSLoginUser"
        Me.cbBxWSLoginUser.Size = New System.Drawing.Size(106, 21)
        Me.cbBxWSLoginUser.TabIndex = 7
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(128, 57)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(33, 13)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "Login"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(128, 83)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(25, 13)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "PIN"
        '
        'txtBxWSLoginUser
        '
        Me.txtBxWSLoginUser.Location = New System.Drawing.Point(16, 80)
        Me.txtBxWSLoginUser.MaxLength = 4
        Me.txtBxWSLoginUser.Name = "txtBxWSLoginUser"
        Me.txtBxWSLoginUser.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtBxWSLoginUser.Size = New System.Drawing.Size(106, 20)
        Me.txtBxWSLoginUser.TabIndex = 1
        Me.txtBxWSLoginUser.UseSystemPasswordChar = True
        '
        'btnWSLoginUser
        '
        Me.btnWSLoginUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnWSLoginUser.Location = New System.Drawing.Point(16, 105)
        Me.btnWSLoginUser.Name = "btnWSLoginUser"
        Me.btnWSLoginUser.Size = New System.Drawing.Size(106, 22)
        Me.btnWSLoginUser.TabIndex = 2
        Me.btnWSLoginUser.Text = "OK"
        Me.btnWSLoginUser.UseVisualStyleBackColor = True
        '
        'GrpBxHWParas
        '
        Me.GrpBxHWParas.BackColor = System.Drawing.Color.White
        Me.GrpBxHWParas.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxHWParas.Controls.Add(Me.TxtBxHWPara1WS)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara8)
        Me.GrpBxHWParas.Controls.Add(Me.BtnWriteHWParas)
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
        Me.GrpBxHWParas.Location = New System.Drawing.Point(38, 26)
        Me.GrpBxHWParas.Name = "GrpBxHWParas"
        Me.GrpBxHWParas.Size = New System.Drawing.Size(394, 180)
        Me.GrpBxHWParas.TabIndex = 8
        Me.GrpBxHWParas.TabStop = False
        Me.GrpBxHWParas.Text = "Hardware"
        '
        'TxtBxHWPara1WS
        '
        Me.TxtBxHWPara1WS.Enabled = False
        Me.TxtBxHWPara1WS.Location = New System.Drawing.Point(105, 33)
        Me.TxtBxHWPara1WS.Name = "TxtBxHWPara1WS"
        Me.TxtBxHWPara1WS.Size = New System.Drawing.Size(163, 20)
        Me.TxtBxHWPara1WS.TabIndex = 27
        Me.TxtBxHWPara1WS.Visible = False
        '
        'CbBxHWPara8
        '
        Me.CbBxHWPara8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara8.Enabled = False
        Me.CbBxHWPara8.FormattingEnabled = True
        Me.CbBxHWPara8.Items.AddRange(New Object() {"-", "Z01:", "Z02: ALLANIX", "Z03: Rentafen", "Z04: WS"})
        Me.CbBxHWPara8.Location = New System.Drawing.Point(16, 86)
        Me.CbBxHWPara8.Name = "CbBxHWPara8"
        Me.CbBxHWPara8.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara8.TabIndex = 26
        '
        'BtnWriteHWParas
        '
        Me.BtnWriteHWParas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnWriteHWParas.Location = New System.Drawing.Point(177, 142)
        Me.BtnWriteHWParas.Name = "BtnWriteHWParas"
        Me.BtnWriteHWParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnWriteHWParas.TabIndex = 25
        Me.BtnWriteHWParas.Text = "Eintragen"
        Me.BtnWriteHWParas.UseVisualStyleBackColor = True
        '
        'LblFw
        '
        Me.LblFw.AutoSize = True
        Me.LblFw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblFw.Location = New System.Drawing.Point(197, 116)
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
        Me.CbBxFW.Location = New System.Drawing.Point(16, 113)
        Me.CbBxFW.Name = "CbBxFW"
        Me.CbBxFW.Size = New System.Drawing.Size(163, 21)
        Me.CbBxFW.TabIndex = 23
        Me.CbBxFW.Visible = False
        '
        'BtnHWConfig
        '
        Me.BtnHWConfig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnHWConfig.Location = New System.Drawing.Point(200, 142)
        Me.BtnHWConfig.Name = "BtnHWConfig"
        Me.BtnHWConfig.Size = New System.Drawing.Size(114, 25)
        Me.BtnHWConfig.TabIndex = 22
        Me.BtnHWConfig.Text = "Übernehmen"
        Me.BtnHWConfig.UseVisualStyleBackColor = True
        Me.BtnHWConfig.Visible = False
        '
        'LblHWPara8
        '
        Me.LblHWPara8.AutoSize = True
        Me.LblHWPara8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblHWPara8.Location = New System.Drawing.Point(197, 89)
        Me.LblHWPara8.Name = "LblHWPara8"
        Me.LblHWPara8.Size = New System.Drawing.Size(138, 13)
        Me.LblHWPara8.TabIndex = 19
        Me.LblHWPara8.Text = "Kundenspezifische Variante"
        '
        'LblHWParasStr
        '
        Me.LblHWParasStr.AutoSize = True
        Me.LblHWParasStr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblHWParasStr.Location = New System.Drawing.Point(16, 14)
        Me.LblHWParasStr.Name = "LblHWParasStr"
        Me.LblHWParasStr.Size = New System.Drawing.Size(80, 13)
        Me.LblHWParasStr.TabIndex = 15
        Me.LblHWParasStr.Text = "LblHWParasStr"
        '
        'BtnReadHWParas
        '
        Me.BtnReadHWParas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnReadHWParas.Location = New System.Drawing.Point(16, 143)
        Me.BtnReadHWParas.Name = "BtnReadHWParas"
        Me.BtnReadHWParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnReadHWParas.TabIndex = 0
        Me.BtnReadHWParas.Text = "Auslesen"
        Me.BtnReadHWParas.UseVisualStyleBackColor = True
        '
        'LblHWPara3
        '
        Me.LblHWPara3.AutoSize = True
        Me.LblHWPara3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblHWPara3.Location = New System.Drawing.Point(197, 62)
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
        Me.CbBxHWPara3.Location = New System.Drawing.Point(16, 59)
        Me.CbBxHWPara3.Name = "CbBxHWPara3"
        Me.CbBxHWPara3.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara3.TabIndex = 2
        '
        'LblHWPara1
        '
        Me.LblHWPara1.AutoSize = True
        Me.LblHWPara1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblHWPara1.Location = New System.Drawing.Point(197, 36)
        Me.LblHWPara1.Name = "LblHWPara1"
        Me.LblHWPara1.Size = New System.Drawing.Size(92, 13)
        Me.LblHWPara1.TabIndex = 1
        Me.LblHWPara1.Text = "Geräteausführung"
        '
        'TxtBxHWPara1
        '
        Me.TxtBxHWPara1.Enabled = False
        Me.TxtBxHWPara1.Location = New System.Drawing.Point(16, 33)
        Me.TxtBxHWPara1.Name = "TxtBxHWPara1"
        Me.TxtBxHWPara1.Size = New System.Drawing.Size(163, 20)
        Me.TxtBxHWPara1.TabIndex = 0
        '
        'GrpBxPassword
        '
        Me.GrpBxPassword.BackColor = System.Drawing.Color.White
        Me.GrpBxPassword.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxPassword.Controls.Add(Me.btnchgPinCancel)
        Me.GrpBxPassword.Controls.Add(Me.LblNewPIN2)
        Me.GrpBxPassword.Controls.Add(Me.LblNewPIN)
        Me.GrpBxPassword.Controls.Add(Me.LblPIN)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxNewPIN2)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxNewPIN)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxPIN)
        Me.GrpBxPassword.Controls.Add(Me.BtnChangePIN)
        Me.GrpBxPassword.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxPassword.Location = New System.Drawing.Point(460, 228)
        Me.GrpBxPassword.Name = "GrpBxPassword"
        Me.GrpBxPassword.Size = New System.Drawing.Size(394, 115)
        Me.GrpBxPassword.TabIndex = 9
        Me.GrpBxPassword.TabStop = False
        Me.GrpBxPassword.Text = "PIN ändern"
        Me.GrpBxPassword.Visible = False
        '
        'btnchgPinCancel
        '
        Me.btnchgPinCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnchgPinCancel.Location = New System.Drawing.Point(281, 19)
        Me.btnchgPinCancel.Name = "btnchgPinCancel"
        Me.btnchgPinCancel.Size = New System.Drawing.Size(106, 22)
        Me.btnchgPinCancel.TabIndex = 7
        Me.btnchgPinCancel.Text = "Cancel"
        Me.btnchgPinCancel.UseVisualStyleBackColor = True
        Me.btnchgPinCancel.Visible = False
        '
        'LblNewPIN2
        '
        Me.LblNewPIN2.AutoSize = True
        Me.LblNewPIN2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblNewPIN2.Location = New System.Drawing.Point(154, 47)
        Me.LblNewPIN2.Name = "LblNewPIN2"
        Me.LblNewPIN2.Size = New System.Drawing.Size(94, 13)
        Me.LblNewPIN2.TabIndex = 6
        Me.LblNewPIN2.Text = "PIN-Wiederholung"
        '
        'LblNewPIN
        '
        Me.LblNewPIN.AutoSize = True
        Me.LblNewPIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblNewPIN.Location = New System.Drawing.Point(154, 22)
        Me.LblNewPIN.Name = "LblNewPIN"
        Me.LblNewPIN.Size = New System.Drawing.Size(54, 13)
        Me.LblNewPIN.TabIndex = 5
        Me.LblNewPIN.Text = "Neue PIN"
        '
        'LblPIN
        '
        Me.LblPIN.AutoSize = True
        Me.LblPIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblPIN.Location = New System.Drawing.Point(307, 82)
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
        Me.TxtBxNewPIN2.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxNewPIN2.TabIndex = 1
        Me.TxtBxNewPIN2.UseSystemPasswordChar = True
        '
        'TxtBxNewPIN
        '
        Me.TxtBxNewPIN.Location = New System.Drawing.Point(16, 18)
        Me.TxtBxNewPIN.MaxLength = 4
        Me.TxtBxNewPIN.Name = "TxtBxNewPIN"
        Me.TxtBxNewPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtBxNewPIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtBxNewPIN.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxNewPIN.TabIndex = 0
        Me.TxtBxNewPIN.UseSystemPasswordChar = True
        '
        'TxtBxPIN
        '
        Me.TxtBxPIN.Location = New System.Drawing.Point(169, 80)
        Me.TxtBxPIN.MaxLength = 4
        Me.TxtBxPIN.Name = "TxtBxPIN"
        Me.TxtBxPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtBxPIN.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxPIN.TabIndex = 1
        Me.TxtBxPIN.UseSystemPasswordChar = True
        Me.TxtBxPIN.Visible = False
        '
        'BtnChangePIN
        '
        Me.BtnChangePIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnChangePIN.Location = New System.Drawing.Point(16, 80)
        Me.BtnChangePIN.Name = "BtnChangePIN"
        Me.BtnChangePIN.Size = New System.Drawing.Size(106, 22)
        Me.BtnChangePIN.TabIndex = 2
        Me.BtnChangePIN.Text = "OK"
        Me.BtnChangePIN.UseVisualStyleBackColor = True
        '
        'GrpBxParasFile
        '
        Me.GrpBxParasFile.BackColor = System.Drawing.Color.White
        Me.GrpBxParasFile.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxParasFile.Controls.Add(Me.btnImport)
        Me.GrpBxParasFile.Controls.Add(Me.BtnSave)
        Me.GrpBxParasFile.Controls.Add(Me.BtnLoad)
        Me.GrpBxParasFile.Location = New System.Drawing.Point(622, 512)
        Me.GrpBxParasFile.Name = "GrpBxParasFile"
        Me.GrpBxParasFile.Size = New System.Drawing.Size(279, 46)
        Me.GrpBxParasFile.TabIndex = 16
        Me.GrpBxParasFile.TabStop = False
        Me.GrpBxParasFile.Text = "Projektdaten"
        '
        'btnImport
        '
        Me.btnImport.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnImport.Location = New System.Drawing.Point(92, 21)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(114, 25)
        Me.btnImport.TabIndex = 16
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        Me.btnImport.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnSave.Location = New System.Drawing.Point(157, 15)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(114, 25)
        Me.BtnSave.TabIndex = 15
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnLoad
        '
        Me.BtnLoad.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnLoad.Location = New System.Drawing.Point(6, 15)
        Me.BtnLoad.Name = "BtnLoad"
        Me.BtnLoad.Size = New System.Drawing.Size(114, 25)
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
        Me.GrpBxParaTool.Location = New System.Drawing.Point(315, 512)
        Me.GrpBxParaTool.Name = "GrpBxParaTool"
        Me.GrpBxParaTool.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParaTool.TabIndex = 15
        Me.GrpBxParaTool.TabStop = False
        Me.GrpBxParaTool.Text = "Tools"
        '
        'BtnValidateParas
        '
        Me.BtnValidateParas.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnValidateParas.Location = New System.Drawing.Point(147, 15)
        Me.BtnValidateParas.Name = "BtnValidateParas"
        Me.BtnValidateParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnValidateParas.TabIndex = 12
        Me.BtnValidateParas.Text = "Prüfung Paras"
        Me.BtnValidateParas.UseVisualStyleBackColor = True
        '
        'BtnSetDefaultParas
        '
        Me.BtnSetDefaultParas.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnSetDefaultParas.Location = New System.Drawing.Point(5, 15)
        Me.BtnSetDefaultParas.Name = "BtnSetDefaultParas"
        Me.BtnSetDefaultParas.Size = New System.Drawing.Size(114, 25)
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
        Me.GrpBxParasDev.Location = New System.Drawing.Point(3, 512)
        Me.GrpBxParasDev.Name = "GrpBxParasDev"
        Me.GrpBxParasDev.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParasDev.TabIndex = 14
        Me.GrpBxParasDev.TabStop = False
        Me.GrpBxParasDev.Text = "Gerät"
        '
        'BtnParasRead
        '
        Me.BtnParasRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnParasRead.Location = New System.Drawing.Point(5, 15)
        Me.BtnParasRead.Name = "BtnParasRead"
        Me.BtnParasRead.Size = New System.Drawing.Size(114, 25)
        Me.BtnParasRead.TabIndex = 9
        Me.BtnParasRead.Text = "Auslesen"
        Me.BtnParasRead.UseVisualStyleBackColor = True
        '
        'BtnParasWrite
        '
        Me.BtnParasWrite.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnParasWrite.Location = New System.Drawing.Point(147, 15)
        Me.BtnParasWrite.Name = "BtnParasWrite"
        Me.BtnParasWrite.Size = New System.Drawing.Size(114, 25)
        Me.BtnParasWrite.TabIndex = 10
        Me.BtnParasWrite.Text = "Eintragen"
        Me.BtnParasWrite.UseVisualStyleBackColor = True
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
        Me.GrpBxUserOutputCounter.TabIndex = 22
        Me.GrpBxUserOutputCounter.TabStop = False
        Me.GrpBxUserOutputCounter.Text = "Ausgangszähler"
        '
        'pnlUserOutputCounter
        '
        Me.pnlUserOutputCounter.AutoScroll = True
        Me.pnlUserOutputCounter.Controls.Add(Me.CbBxUserOutputCounter)
        Me.pnlUserOutputCounter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUserOutputCounter.Location = New System.Drawing.Point(3, 16)
        Me.pnlUserOutputCounter.Name = "pnlUserOutputCounter"
        Me.pnlUserOutputCounter.Size = New System.Drawing.Size(259, 55)
        Me.pnlUserOutputCounter.TabIndex = 0
        '
        'CbBxUserOutputCounter
        '
        Me.CbBxUserOutputCounter.Items.AddRange(New Object() {"3786;[n] V1", "3787;", "3768;[n] V2", "3769;", "3788;[n] V3", "3789;", "4253;[n] V4", "4254;", "3836;[n] Luft 1", "3837", "3856;[n] Luft 2", "3857", "3848;[n] Luft 3", "3849", "3852;[n] Luft 4", "3853", "3774;[n] Luftventil", "3775", "4588;[n] Kontakt 1", "4589", "4590;[n] Kontakt 2", "4591", "4592;[n] Kontakt 3", "4593", "4594;[n] Kontakt 4", "4595", "4596;[n] Kontakt 5", "4597", "3844;[n] UAE", "3845", "4664;[n] Power Relais", "4665", "4259;[n] Zündung", "4260", "3494;[n] V1", "3495", "3468;[n] V2", "3469", "3496;[n] V3", "3497", "4251;[n] V4", "4252", "3834;[n] Luft 1", "3835", "3854;[n] Luft 2", "3855", "3846;[n] Luft 3", "3847", "3850;[n] Luft 4", "3851", "3474;[n] Luftventil", "3475", "4578;[n] Kontakt 1", "4579", "4580;[n] Kontakt 2", "4581", "4582;[n] Kontakt 3", "4583", "4584;[n] Kontakt 4", "4585", "4586;[n] Kontakt 5", "4587", "3842;[n] UAE", "3843", "4662;[n] Power Relais", "4663", "4257;[n] Zündung", "4258", "3896;[n] V1", "3897", "3898;[n] V2", "3899", "3900;[n] V3", "3901", "4255;[n] V4", "4256", "3908;[n] Luft 1", "3909", "3918;[n] Luft 2", "3919", "3914;[n] Luft 3", "3915", "3916;[n] Luft 4", "3917", "4666;[n] Luftventil", "4667", "4598;[n] Kontakt 1", "4599", "4600;[n] Kontakt 2", "4601", "4602;[n] Kontakt 3", "4603", "4604;[n] Kontakt 4", "4605", "4606;[n] Kontakt 5", "4607"})
        Me.CbBxUserOutputCounter.Location = New System.Drawing.Point(31, 27)
        Me.CbBxUserOutputCounter.Name = "CbBxUserOutputCounter"
        Me.CbBxUserOutputCounter.Size = New System.Drawing.Size(214, 21)
        Me.CbBxUserOutputCounter.TabIndex = 1
        Me.CbBxUserOutputCounter.UseWaitCursor = True
        Me.CbBxUserOutputCounter.Visible = False
        '
        'GrpBxUserTimeCnt
        '
        Me.GrpBxUserTimeCnt.BackColor = System.Drawing.Color.White
        Me.GrpBxUserTimeCnt.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserTimeCnt.Controls.Add(Me.pnlUserTimeCnt)
        Me.GrpBxUserTimeCnt.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserTimeCnt.Location = New System.Drawing.Point(531, 310)
        Me.GrpBxUserTimeCnt.Name = "GrpBxUserTimeCnt"
        Me.GrpBxUserTimeCnt.Size = New System.Drawing.Size(287, 116)
        Me.GrpBxUserTimeCnt.TabIndex = 25
        Me.GrpBxUserTimeCnt.TabStop = False
        Me.GrpBxUserTimeCnt.Text = "Zeiten"
        '
        'pnlUserTimeCnt
        '
        Me.pnlUserTimeCnt.AutoScroll = True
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
        Me.CbBxUserTimeCnt.Location = New System.Drawing.Point(14, 33)
        Me.CbBxUserTimeCnt.Name = "CbBxUserTimeCnt"
        Me.CbBxUserTimeCnt.Size = New System.Drawing.Size(214, 21)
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
        Me.GrpBxUserMaxValue.Location = New System.Drawing.Point(196, 137)
        Me.GrpBxUserMaxValue.Name = "GrpBxUserMaxValue"
        Me.GrpBxUserMaxValue.Size = New System.Drawing.Size(276, 162)
        Me.GrpBxUserMaxValue.TabIndex = 24
        Me.GrpBxUserMaxValue.TabStop = False
        Me.GrpBxUserMaxValue.Text = "Extremwerte"
        '
        'pnlUserMaxValue
        '
        Me.pnlUserMaxValue.AutoScroll = True
        Me.pnlUserMaxValue.Controls.Add(Me.CbBxUserMaxValue)
        Me.pnlUserMaxValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUserMaxValue.Location = New System.Drawing.Point(3, 16)
        Me.pnlUserMaxValue.Name = "pnlUserMaxValue"
        Me.pnlUserMaxValue.Size = New System.Drawing.Size(270, 143)
        Me.pnlUserMaxValue.TabIndex = 0
        '
        'CbBxUserMaxValue
        '
        Me.CbBxUserMaxValue.FormattingEnabled = True
        Me.CbBxUserMaxValue.Items.AddRange(New Object() {"4390;] Maximale Temperatur", "4391;] Minimale Temperatur", "4392;] Maximale Spannung", "4608;] Minimale Spannung", "4393;] Maximale Temperatur", "4394;] Minimale Temperatur", "4395;] Maximale Spannung", "4609;] Minimale Spannung"})
        Me.CbBxUserMaxValue.Location = New System.Drawing.Point(38, 24)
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
        Me.GrpBxUserCounter1.Location = New System.Drawing.Point(138, 23)
        Me.GrpBxUserCounter1.Name = "GrpBxUserCounter1"
        Me.GrpBxUserCounter1.Size = New System.Drawing.Size(244, 90)
        Me.GrpBxUserCounter1.TabIndex = 21
        Me.GrpBxUserCounter1.TabStop = False
        Me.GrpBxUserCounter1.Text = "Zähler"
        '
        'pnlUserCounter
        '
        Me.pnlUserCounter.AutoScroll = True
        Me.pnlUserCounter.Controls.Add(Me.CbBxCounterTexts)
        Me.pnlUserCounter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUserCounter.Location = New System.Drawing.Point(3, 16)
        Me.pnlUserCounter.Name = "pnlUserCounter"
        Me.pnlUserCounter.Size = New System.Drawing.Size(238, 71)
        Me.pnlUserCounter.TabIndex = 0
        '
        'CbBxCounterTexts
        '
        Me.CbBxCounterTexts.Items.AddRange(New Object() {"3844;[n] UAE Relais", "3845", "4664;[n] Power Relais Low", "4665", "4259;[n] Zündung", "4260", "3764;[n] Flamme Brenner 1", "3765", "3766;[n] Flamme Brenner 2", "3767", "3782;[n] Hochtemperatur", "3783", "4352;[n] LowNox", "4353", "4614;[n] Startversuche Brenner 1", "4615", "4616;[n] Startversuche Brenner 2", "4617", "3776;[n] Neustart Brenner 1", "3777", "3778;[n] Neustart Brenner 2", "3779", "4624;[n] Sensor 1", "4625", "4626;[n] Sensor 2", "4627", "4628;[n] Sensor 3", "4629", "3756;[n] Netzspannung", "3757", "3760;[n] Gerät ein", "3761", "3790;[n] Betriebszustand", "3791", "3842;[n] UAE Relais             ", "3843                            ", "4662;[n] Power Relais Low       ", "4663                            ", "4257;[n] Zündung                ", "4258                            ", "3464;[n] Flamme Brenner 1       ", "3465                            ", "3466;[n] Flamme Brenner 2       ", "3467                            ", "3482;[n] Hochtemperatur         ", "3483                            ", "4350;[n] LowNox                 ", "4351                            ", "4610;[n] Startversuche Brenner 1", "4611                            ", "4612;[n] Startversuche Brenner 2", "4613                            ", "3476;[n] Neustart Brenner 1     ", "3477                            ", "3478;[n] Neustart Brenner 2     ", "3479                            ", "4618;[n] Sensor 1               ", "4619                            ", "4620;[n] Sensor 2               ", "4621                            ", "4622;[n] Sensor 3               ", "4623                            ", "3456;[n] Netzspannung           ", "3457                            ", "3460;[n] Gerät ein              ", "3461                            ", "3498;[n] Betriebszustand        ", "3499    "})
        Me.CbBxCounterTexts.Location = New System.Drawing.Point(3, 10)
        Me.CbBxCounterTexts.Name = "CbBxCounterTexts"
        Me.CbBxCounterTexts.Size = New System.Drawing.Size(214, 21)
        Me.CbBxCounterTexts.TabIndex = 1
        Me.CbBxCounterTexts.UseWaitCursor = True
        Me.CbBxCounterTexts.Visible = False
        '
        'GrpBxUserErrors1
        '
        Me.GrpBxUserErrors1.BackColor = System.Drawing.Color.White
        Me.GrpBxUserErrors1.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserErrors1.Controls.Add(Me.PanelUserErrors1)
        Me.GrpBxUserErrors1.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxUserErrors1.Location = New System.Drawing.Point(505, 127)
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
        Me.CbBxFcodesTexts.Items.AddRange(New Object() {"", "1;01;Fremdlicht                                 ", "2;02;Keine Flamme Sicherheitszeit 1             ", "3;03;Flammenausfall Flammenstabilisierungszeit 1", "4;04;Keine Flamme Sicherheitszeit 1             ", "5;05;Flammenausfall Flammenstabilisierungszeit 1", "6;06;Flammenausfall Sicherheitszeit 2           ", "7;07;Flammenausfall Flammenstabilisierungszeit 2", "8;08;Flammenausfall im Betrieb                  ", "10;10;Zu häufig fernentriegelt", "12;12;Zu viele Wiederanläufe Brenner 2", "21;21;Gleichzeitige Ansteuerung (Kl. 51, 52)   ", "22;22;Verdrahtung Stellantrieb (Kl. 52-55)", "23;23;Rückmeldung Stellantrieb (Kl. 40, 41)" & vbTab & "    ", "30;30;NFS-Parameter inkonsistent                 ", "31;31;FS-Parameter inkonsistent                  ", "32;32;Netzspannung                               ", "33;33;Fehlerhafte Parametrierung                 ", "34;34;Ansteuerung Luftventil defekt              ", "35;35;Busmodul inkompatibel", "36;36;Leistungsmodul defekt", "40;40;Leckage Eingangsventil(e)", "41;41;Leckage Ausgangsventil(e)", "44;44;Verdrahtung Druckwächter/Gasventile", "52;52;Permanente Fernentriegelung", "53;53;Taktsperre", "54;54;Wartet auf Zündstellung (LDS)", "57;57;Menox ohne HT-Signal", "80;80;Interner Fehler", "85;85;Interner Fehler", "89;89;Interner Fehler", "90;90;Interner Fehler", "91;91;Interner Fehler", "92;92;Interner Fehler", "94;94;Interner Fehler", "95;95;Interner Fehler", "96;96;Interner Fehler", "97;97;Interner Fehler", "98;98;Interner Fehler", "99;99;Interner Fehler", "100;Ac;Min. Leistung wird nicht erreicht", "101;Ao;Max. Leistung wird nicht erreicht", "102;Ai;Zündleistung wird nicht erreicht", "104;04;Flammenausfall im Betrieb Brenner 1", "105;01;Fremdlicht Brenner 1", "106;A1;Fremdlicht Brenner 1", "108;08;Flammenausfall im Betrieb Brenner 2", "111;c1;POC-Ventil offen", "118;c8;POC-Ventil geschlossen", "120;d0;Ruhestellung Luftüberwachung                                          ", "121;d1;Luftmangel", "122;d2;Luftmangel", "123;d3;Luftmangel", "124;d4;Luftmangel", "125;d5;Luftmangel", "126;d6;Luftmangel", "127;d7;Luftmangel", "128;d8;Luftmangel", "140;u0;Gasmangel", "141;u1;Gasmangel", "142;u2;Gasmangel", "143;u3;Gasmangel", "144;u4;Gasmangel", "145;u5;Gasmangel", "146;u6;Gasmangel", "147;u7;Gasmangel", "148;u8;Gasmangel", "149;u9;Gasmangel", "150;n0;Wartet auf Verbindung", "151;n1;Ungültige Adresse", "152;n2;Ungültige Konfiguration", "153;n3;Ungültiger Netzwerkname", "154;n4;Controller in STOP", "155;n5;Neustart Busmodul", "160;b0;FSoE b0", "161;b1;FSoE b1", "162;b2;FSoE b2", "163;b3;FSoE b3", "164;b4;FSoE b4", "165;b5;FSoE b5", "166;b6;FSoE b6", "167;b7;FSoE b7", "168;b8;FSoE b8", "169;b9;FSoE b9", "181;A1;Fremdlicht Brenner 1", "182;A2;Keine Flamme Sicherheitszeit 1", "183;A3;Flammenausfall Flammenstabilisierungszeit 1", "184;A4;Flammenausfall im Betrieb Brenner 1", "185;A5;Fremdlicht Brenner 2", "186;A6;Flammenausfall Sicherheitszeit 2", "187;A7;Flammenausfall Flammenstabilisierungszeit 2", "188;A8;Flammenausfall Betrieb Brenner 2", "210;51;Sicherheitskette unterbrochen", "213;UT;Untertemperatur", "216;OT;Übertemperatur", "220;5;Interne Störung", "230;bc;Parameter-Chip-Card (PCC)", "231;bE;Kommunikation mit Busmodul ", "232;dP;Luftströmung Vorspülung", "233;FF;Flamme-FLOX", "234;PB;Busfehler", "247;co;Verbindungsunterbrechung zur HMI", "248;nF;Kein Eingang im FLOX Handbetrieb"})
        Me.CbBxFcodesTexts.Location = New System.Drawing.Point(93, 28)
        Me.CbBxFcodesTexts.Name = "CbBxFcodesTexts"
        Me.CbBxFcodesTexts.Size = New System.Drawing.Size(216, 21)
        Me.CbBxFcodesTexts.TabIndex = 1
        Me.CbBxFcodesTexts.Visible = False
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
        Me.pnlOutputCounter.AutoScroll = True
        Me.pnlOutputCounter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOutputCounter.Location = New System.Drawing.Point(3, 16)
        Me.pnlOutputCounter.Name = "pnlOutputCounter"
        Me.pnlOutputCounter.Size = New System.Drawing.Size(320, 88)
        Me.pnlOutputCounter.TabIndex = 0
        '
        'GrpBxTimeCnt
        '
        Me.GrpBxTimeCnt.BackColor = System.Drawing.Color.White
        Me.GrpBxTimeCnt.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxTimeCnt.Controls.Add(Me.pnlTimeCnt)
        Me.GrpBxTimeCnt.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxTimeCnt.Location = New System.Drawing.Point(212, 119)
        Me.GrpBxTimeCnt.Name = "GrpBxTimeCnt"
        Me.GrpBxTimeCnt.Size = New System.Drawing.Size(287, 116)
        Me.GrpBxTimeCnt.TabIndex = 27
        Me.GrpBxTimeCnt.TabStop = False
        Me.GrpBxTimeCnt.Text = "Zeiten"
        '
        'pnlTimeCnt
        '
        Me.pnlTimeCnt.AutoScroll = True
        Me.pnlTimeCnt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTimeCnt.Location = New System.Drawing.Point(3, 16)
        Me.pnlTimeCnt.Name = "pnlTimeCnt"
        Me.pnlTimeCnt.Size = New System.Drawing.Size(281, 97)
        Me.pnlTimeCnt.TabIndex = 0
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
        Me.pnlMaxValue.AutoScroll = True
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
        Me.GrpBxErrors1.Location = New System.Drawing.Point(31, 238)
        Me.GrpBxErrors1.Name = "GrpBxErrors1"
        Me.GrpBxErrors1.Size = New System.Drawing.Size(284, 106)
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
        Me.PanelErrors1.Size = New System.Drawing.Size(278, 87)
        Me.PanelErrors1.TabIndex = 1
        '
        'GrpBxCounter1
        '
        Me.GrpBxCounter1.BackColor = System.Drawing.Color.White
        Me.GrpBxCounter1.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxCounter1.Controls.Add(Me.pnlCounter)
        Me.GrpBxCounter1.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxCounter1.Location = New System.Drawing.Point(8, 6)
        Me.GrpBxCounter1.Name = "GrpBxCounter1"
        Me.GrpBxCounter1.Size = New System.Drawing.Size(286, 72)
        Me.GrpBxCounter1.TabIndex = 22
        Me.GrpBxCounter1.TabStop = False
        Me.GrpBxCounter1.Text = "Zähler"
        '
        'pnlCounter
        '
        Me.pnlCounter.AutoScroll = True
        Me.pnlCounter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCounter.Location = New System.Drawing.Point(3, 16)
        Me.pnlCounter.Name = "pnlCounter"
        Me.pnlCounter.Size = New System.Drawing.Size(280, 53)
        Me.pnlCounter.TabIndex = 0
        '
        'GrpBxDiagHist
        '
        Me.GrpBxDiagHist.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxDiagHist.Controls.Add(Me.Label34)
        Me.GrpBxDiagHist.Controls.Add(Me.Label36)
        Me.GrpBxDiagHist.Controls.Add(Me.txtBxMainVolt)
        Me.GrpBxDiagHist.Controls.Add(Me.txtBxTemperatur)
        Me.GrpBxDiagHist.Controls.Add(Me.CbBxInputCaptions)
        Me.GrpBxDiagHist.Controls.Add(Me.CbBxErrorInputs2)
        Me.GrpBxDiagHist.Controls.Add(Me.CbBxErrorInputs1)
        Me.GrpBxDiagHist.Controls.Add(Me.TxtBxDiagErrorcode2)
        Me.GrpBxDiagHist.Controls.Add(Me.Label53)
        Me.GrpBxDiagHist.Controls.Add(Me.TxtBxDiagErrorcode1)
        Me.GrpBxDiagHist.Controls.Add(Me.Label52)
        Me.GrpBxDiagHist.Controls.Add(Me.TxtBxDiagStep)
        Me.GrpBxDiagHist.Controls.Add(Me.Label51)
        Me.GrpBxDiagHist.ForeColor = System.Drawing.SystemColors.ControlText
    End Sub

End Class
