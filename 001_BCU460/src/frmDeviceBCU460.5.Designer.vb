Partial Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage


    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()

        grpBxOpBehave.Controls.Add(TxtBxA062)

        grpBxOpBehave.Controls.Add(lblA062b)
        grpBxOpBehave.ForeColor = System.Drawing.SystemColors.Control
        grpBxOpBehave.Location = New System.Drawing.Point(3, 173)
        grpBxOpBehave.Name = "grpBxOpBehave"
        grpBxOpBehave.Size = New System.Drawing.Size(867, 105)
        grpBxOpBehave.TabIndex = 0
        grpBxOpBehave.TabStop = False
        grpBxOpBehave.Text = "Betriebsverhalten"
        '
        'lblA063
        '
        lblA063.AutoSize = True
        lblA063.ForeColor = System.Drawing.SystemColors.ControlText
        lblA063.Location = New System.Drawing.Point(6, 20)
        lblA063.Name = "lblA063"
        lblA063.Size = New System.Drawing.Size(32, 13)
        lblA063.TabIndex = 106
        lblA063.Text = "A063"
        '
        'TxtBxWSMinBrenn
        '
        TxtBxWSMinBrenn.Location = New System.Drawing.Point(49, 17)
        TxtBxWSMinBrenn.Name = "TxtBxWSMinBrenn"
        TxtBxWSMinBrenn.Size = New System.Drawing.Size(106, 20)
        TxtBxWSMinBrenn.TabIndex = 104
        '
        'lblA063b
        '
        lblA063b.AutoSize = True
        lblA063b.ForeColor = System.Drawing.SystemColors.ControlText
        lblA063b.Location = New System.Drawing.Point(161, 20)
        lblA063b.Name = "lblA063b"
        lblA063b.Size = New System.Drawing.Size(114, 13)
        lblA063b.TabIndex = 105
        lblA063b.Text = "s Minimale Brenndauer"
        '
        'lblA161
        '
        lblA161.AutoSize = True
        lblA161.ForeColor = System.Drawing.SystemColors.ControlText
        lblA161.Location = New System.Drawing.Point(488, 48)
        lblA161.Name = "lblA161"
        lblA161.Size = New System.Drawing.Size(32, 13)
        lblA161.TabIndex = 103
        lblA161.Text = "A161"
        lblA161.Visible = False
        '
        'txtBxA161
        '
        txtBxA161.Location = New System.Drawing.Point(531, 44)
        txtBxA161.Name = "txtBxA161"
        txtBxA161.Size = New System.Drawing.Size(106, 20)
        txtBxA161.TabIndex = 101
        txtBxA161.Visible = False
        '
        'lblA161b
        '
        lblA161b.AutoSize = True
        lblA161b.ForeColor = System.Drawing.SystemColors.ControlText
        lblA161b.Location = New System.Drawing.Point(643, 46)
        lblA161b.Name = "lblA161b"
        lblA161b.Size = New System.Drawing.Size(156, 13)
        lblA161b.TabIndex = 102
        lblA161b.Text = "Min Dauer flammenloser Betrieb"
        lblA161b.Visible = False
        '
        'lblA162
        '
        lblA162.AutoSize = True
        lblA162.ForeColor = System.Drawing.SystemColors.ControlText
        lblA162.Location = New System.Drawing.Point(488, 73)
        lblA162.Name = "lblA162"
        lblA162.Size = New System.Drawing.Size(32, 13)
        lblA162.TabIndex = 100
        lblA162.Text = "A162"
        lblA162.Visible = False
        '
        'txtBxA162
        '
        txtBxA162.Location = New System.Drawing.Point(531, 69)
        txtBxA162.Name = "txtBxA162"
        txtBxA162.Size = New System.Drawing.Size(106, 20)
        txtBxA162.TabIndex = 98
        txtBxA162.Visible = False
        '
        'lblA162b
        '
        lblA162b.AutoSize = True
        lblA162b.ForeColor = System.Drawing.SystemColors.ControlText
        lblA162b.Location = New System.Drawing.Point(643, 71)
        lblA162b.Name = "lblA162b"
        lblA162b.Size = New System.Drawing.Size(157, 13)
        lblA162b.TabIndex = 99
        lblA162b.Text = "Min Pause flammenloser Betrieb"
        lblA162b.Visible = False
        '
        'LblA062
        '
        LblA062.AutoSize = True
        LblA062.ForeColor = System.Drawing.SystemColors.ControlText
        LblA062.Location = New System.Drawing.Point(6, 71)
        LblA062.Name = "LblA062"
        LblA062.Size = New System.Drawing.Size(32, 13)
        LblA062.TabIndex = 92
        LblA062.Text = "A062"
        '
        'LblA061
        '
        LblA061.AutoSize = True
        LblA061.ForeColor = System.Drawing.SystemColors.ControlText
        LblA061.Location = New System.Drawing.Point(6, 47)
        LblA061.Name = "LblA061"
        LblA061.Size = New System.Drawing.Size(32, 13)
        LblA061.TabIndex = 91
        LblA061.Text = "A061"
        '
        'TxtBxA061
        '
        TxtBxA061.Location = New System.Drawing.Point(49, 43)
        TxtBxA061.Name = "TxtBxA061"
        TxtBxA061.Size = New System.Drawing.Size(106, 20)
        TxtBxA061.TabIndex = 0
        '
        'lblA061b
        '
        lblA061b.AutoSize = True
        lblA061b.ForeColor = System.Drawing.SystemColors.ControlText
        lblA061b.Location = New System.Drawing.Point(161, 46)
        lblA061b.Name = "lblA061b"
        lblA061b.Size = New System.Drawing.Size(124, 13)
        lblA061b.TabIndex = 83
        lblA061b.Text = "s Minimale Betriebsdauer"
        '
        'TxtBxA062
        '
        TxtBxA062.Location = New System.Drawing.Point(49, 69)
        TxtBxA062.Name = "TxtBxA062"
        TxtBxA062.Size = New System.Drawing.Size(106, 20)
        TxtBxA062.TabIndex = 1
        '
        'lblA062b
        '
        lblA062b.AutoSize = True
        lblA062b.ForeColor = System.Drawing.SystemColors.ControlText
        lblA062b.Location = New System.Drawing.Point(161, 72)
        lblA062b.Name = "lblA062b"
        lblA062b.Size = New System.Drawing.Size(111, 13)
        lblA062b.TabIndex = 81
        lblA062b.Text = "s Minimale Pausenzeit"
        '
        'GrpBxParaIODiv
        '
        GrpBxParaIODiv.BackColor = System.Drawing.Color.White
        GrpBxParaIODiv.BorderColor = System.Drawing.SystemColors.Control
        GrpBxParaIODiv.Controls.Add(lblI040)
        GrpBxParaIODiv.Controls.Add(CbBxParaIOI040)
        GrpBxParaIODiv.Controls.Add(lblI020)
        GrpBxParaIODiv.Controls.Add(CbBxParaIOI020)
        GrpBxParaIODiv.Controls.Add(lblI004)
        GrpBxParaIODiv.Controls.Add(lblI040b)
        GrpBxParaIODiv.Controls.Add(lblI020b)
        GrpBxParaIODiv.Controls.Add(lblI004b)
        GrpBxParaIODiv.Controls.Add(CbBxParaIOI040_dyn)
        GrpBxParaIODiv.Controls.Add(CbBxParaIOI020_dyn)
        GrpBxParaIODiv.Controls.Add(CbBxParaIOI004)
        GrpBxParaIODiv.ForeColor = System.Drawing.SystemColors.Control
        GrpBxParaIODiv.Location = New System.Drawing.Point(6, 352)
        GrpBxParaIODiv.Name = "GrpBxParaIODiv"
        GrpBxParaIODiv.Size = New System.Drawing.Size(880, 101)
        GrpBxParaIODiv.TabIndex = 2
        GrpBxParaIODiv.TabStop = False
        GrpBxParaIODiv.Text = "Diverse"
        '
        'lblI040
        '
        lblI040.AutoSize = True
        lblI040.ForeColor = System.Drawing.SystemColors.ControlText
        lblI040.Location = New System.Drawing.Point(7, 76)
        lblI040.Name = "lblI040"
        lblI040.Size = New System.Drawing.Size(28, 13)
        lblI040.TabIndex = 77
        lblI040.Text = "I040"
        '
        'CbBxParaIOI040
        '
        CbBxParaIOI040.FormattingEnabled = True
        CbBxParaIOI040.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Regelfreigabe", "(2) V5", "(3) BusAusgang 1"})
        CbBxParaIOI040.Location = New System.Drawing.Point(326, 73)
        CbBxParaIOI040.Name = "CbBxParaIOI040"
        CbBxParaIOI040.Size = New System.Drawing.Size(121, 21)
        CbBxParaIOI040.TabIndex = 46
        CbBxParaIOI040.Visible = False
        '
        'lblI020
        '
        lblI020.AutoSize = True
        lblI020.ForeColor = System.Drawing.SystemColors.ControlText
        lblI020.Location = New System.Drawing.Point(7, 49)
        lblI020.Name = "lblI020"
        lblI020.Size = New System.Drawing.Size(28, 13)
        lblI020.TabIndex = 76
        lblI020.Text = "I020"
        '
        'CbBxParaIOI020
        '
        CbBxParaIOI020.FormattingEnabled = True
        CbBxParaIOI020.Items.AddRange(New Object() {"(0) Aus", "(1) IC 20", "(2) IC 40", "(3) RBW", "(4) Frequenzumrichter", "(5) Luftventil"})
        CbBxParaIOI020.Location = New System.Drawing.Point(326, 46)
        CbBxParaIOI020.Name = "CbBxParaIOI020"
        CbBxParaIOI020.Size = New System.Drawing.Size(121, 21)
        CbBxParaIOI020.TabIndex = 45
        CbBxParaIOI020.Visible = False
        '
        'lblI004
        '
        lblI004.AutoSize = True
        lblI004.ForeColor = System.Drawing.SystemColors.ControlText
        lblI004.Location = New System.Drawing.Point(7, 22)
        lblI004.Name = "lblI004"
        lblI004.Size = New System.Drawing.Size(28, 13)
        lblI004.TabIndex = 75
        lblI004.Text = "I004"
        '
        'lblI040b
        '
        lblI040b.AutoSize = True
        lblI040b.ForeColor = System.Drawing.SystemColors.ControlText
        lblI040b.Location = New System.Drawing.Point(224, 76)
        lblI040b.Name = "lblI040b"
        lblI040b.Size = New System.Drawing.Size(105, 13)
        lblI040b.TabIndex = 44
        lblI040b.Text = "Ausgangsklemme 64"
        '
        'lblI020b
        '
        lblI020b.AutoSize = True
        lblI020b.ForeColor = System.Drawing.SystemColors.ControlText
        lblI020b.Location = New System.Drawing.Point(224, 49)
        lblI020b.Name = "lblI020b"
        lblI020b.Size = New System.Drawing.Size(49, 13)
        lblI020b.TabIndex = 43
        lblI020b.Text = "Luftaktor"
        '
        'lblI004b
        '
        lblI004b.AutoSize = True
        lblI004b.ForeColor = System.Drawing.SystemColors.ControlText
        lblI004b.Location = New System.Drawing.Point(224, 22)
        lblI004b.Name = "lblI004b"
        lblI004b.Size = New System.Drawing.Size(114, 13)
        lblI004b.TabIndex = 42
        lblI004b.Text = "Flammenüberwachung"
        '
        'CbBxParaIOI040_dyn
        '
        CbBxParaIOI040_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI040_dyn.FormattingEnabled = True
        CbBxParaIOI040_dyn.Location = New System.Drawing.Point(41, 73)
        CbBxParaIOI040_dyn.Name = "CbBxParaIOI040_dyn"
        CbBxParaIOI040_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI040_dyn.TabIndex = 41
        '
        'CbBxParaIOI020_dyn
        '
        CbBxParaIOI020_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI020_dyn.FormattingEnabled = True
        CbBxParaIOI020_dyn.Location = New System.Drawing.Point(41, 46)
        CbBxParaIOI020_dyn.Name = "CbBxParaIOI020_dyn"
        CbBxParaIOI020_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI020_dyn.TabIndex = 40
        '
        'CbBxParaIOI004
        '
        CbBxParaIOI004.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI004.FormattingEnabled = True
        CbBxParaIOI004.Items.AddRange(New Object() {"(0) Ionisation", "(1) UVS", "(2) UVC", "(3) Ionisation 1 und UVS 2", "(4) Ionisation 1 und UVC 2", "(5) UVS 1 und Ionisation 2", "(6) UVS 1 und UVC 2", "(7) UVC 1 und Ionisation 2", "(8) UVC 1 und UVS 2"})
        CbBxParaIOI004.Location = New System.Drawing.Point(41, 19)
        CbBxParaIOI004.Name = "CbBxParaIOI004"
        CbBxParaIOI004.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI004.TabIndex = 39
        '
        'GrpBxParaIOContact
        '
        GrpBxParaIOContact.BackColor = System.Drawing.Color.White
        GrpBxParaIOContact.BorderColor = System.Drawing.SystemColors.Control
        GrpBxParaIOContact.Controls.Add(lblI054)
        GrpBxParaIOContact.Controls.Add(lblI053)
        GrpBxParaIOContact.Controls.Add(lblI052)
        GrpBxParaIOContact.Controls.Add(CbBxParaIOI054)
        GrpBxParaIOContact.Controls.Add(lblI051)
        GrpBxParaIOContact.Controls.Add(CbBxParaIOI053)
        GrpBxParaIOContact.Controls.Add(lblI050)
        GrpBxParaIOContact.Controls.Add(CbBxParaIOI052)
        GrpBxParaIOContact.Controls.Add(CbBxParaIOI051)
        GrpBxParaIOContact.Controls.Add(CbBxParaIOI050)
        GrpBxParaIOContact.Controls.Add(lblParaIOContact5)
        GrpBxParaIOContact.Controls.Add(CbBxParaIOI054_dyn)
        GrpBxParaIOContact.Controls.Add(lblParaIOContact4)
        GrpBxParaIOContact.Controls.Add(lblParaIOContact3)
        GrpBxParaIOContact.Controls.Add(lblParaIOContact2)
        GrpBxParaIOContact.Controls.Add(lblParaIOContact1)
        GrpBxParaIOContact.Controls.Add(CbBxParaIOI053_dyn)
        GrpBxParaIOContact.Controls.Add(CbBxParaIOI052_dyn)
        GrpBxParaIOContact.Controls.Add(CbBxParaIOI051_dyn)
        GrpBxParaIOContact.Controls.Add(CbBxParaIOI050_dyn)
        GrpBxParaIOContact.ForeColor = System.Drawing.SystemColors.Control
        GrpBxParaIOContact.Location = New System.Drawing.Point(6, 237)
        GrpBxParaIOContact.Name = "GrpBxParaIOContact"
        GrpBxParaIOContact.Size = New System.Drawing.Size(880, 109)
        GrpBxParaIOContact.TabIndex = 1
        GrpBxParaIOContact.TabStop = False
        GrpBxParaIOContact.Text = "Kontakte"
        '
        'lblI054
        '
        lblI054.AutoSize = True
        lblI054.ForeColor = System.Drawing.SystemColors.ControlText
        lblI054.Location = New System.Drawing.Point(362, 49)
        lblI054.Name = "lblI054"
        lblI054.Size = New System.Drawing.Size(28, 13)
        lblI054.TabIndex = 74
        lblI054.Text = "I054"
        '
        'lblI053
        '
        lblI053.AutoSize = True
        lblI053.ForeColor = System.Drawing.SystemColors.ControlText
        lblI053.Location = New System.Drawing.Point(362, 22)
        lblI053.Name = "lblI053"
        lblI053.Size = New System.Drawing.Size(28, 13)
        lblI053.TabIndex = 73
        lblI053.Text = "I053"
        '
        'lblI052
        '
        lblI052.AutoSize = True
        lblI052.ForeColor = System.Drawing.SystemColors.ControlText
        lblI052.Location = New System.Drawing.Point(7, 76)
        lblI052.Name = "lblI052"
        lblI052.Size = New System.Drawing.Size(28, 13)
        lblI052.TabIndex = 72
        lblI052.Text = "I052"
        '
        'CbBxParaIOI054
        '
        CbBxParaIOI054.FormattingEnabled = True
        CbBxParaIOI054.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Bereitmeldung", "(2) Luftmeldung", "(3) Spuelmeldung", "(4) Kuehlluftventil", "(5) Abgasventil", "(6) Stoermeldung", "(7) Betriebsmeldung Brenner 1", "(8) Betriebsmeldung Brenner 2"})
        CbBxParaIOI054.Location = New System.Drawing.Point(657, 46)
        CbBxParaIOI054.Name = "CbBxParaIOI054"
        CbBxParaIOI054.Size = New System.Drawing.Size(45, 21)
        CbBxParaIOI054.TabIndex = 46
        CbBxParaIOI054.Visible = False
        '
        'lblI051
        '
        lblI051.AutoSize = True
        lblI051.ForeColor = System.Drawing.SystemColors.ControlText
        lblI051.Location = New System.Drawing.Point(7, 49)
        lblI051.Name = "lblI051"
        lblI051.Size = New System.Drawing.Size(28, 13)
        lblI051.TabIndex = 71
        lblI051.Text = "I051"
        '
        'CbBxParaIOI053
        '
        CbBxParaIOI053.FormattingEnabled = True
        CbBxParaIOI053.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Bereitmeldung", "(2) Luftmeldung", "(3) Spuelmeldung", "(4) Kuehlluftventil", "(5) Abgasventil", "(6) Stoermeldung", "(7) Betriebsmeldung Brenner 1", "(8) Betriebsmeldung Brenner 2"})
        CbBxParaIOI053.Location = New System.Drawing.Point(657, 19)
        CbBxParaIOI053.Name = "CbBxParaIOI053"
        CbBxParaIOI053.Size = New System.Drawing.Size(45, 21)
        CbBxParaIOI053.TabIndex = 45
        CbBxParaIOI053.Visible = False
        '
        'lblI050
        '
        lblI050.AutoSize = True
        lblI050.ForeColor = System.Drawing.SystemColors.ControlText
        lblI050.Location = New System.Drawing.Point(7, 22)
        lblI050.Name = "lblI050"
        lblI050.Size = New System.Drawing.Size(28, 13)
        lblI050.TabIndex = 70
        lblI050.Text = "I050"
        '
        'CbBxParaIOI052
        '
        CbBxParaIOI052.FormattingEnabled = True
        CbBxParaIOI052.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Bereitmeldung", "(2) Luftmeldung", "(3) Spuelmeldung", "(4) Kuehlluftventil", "(5) Abgasventil", "(6) Stoermeldung", "(7) Betriebsmeldung Brenner 1", "(8) Betriebsmeldung Brenner 2"})
        CbBxParaIOI052.Location = New System.Drawing.Point(304, 73)
        CbBxParaIOI052.Name = "CbBxParaIOI052"
        CbBxParaIOI052.Size = New System.Drawing.Size(56, 21)
        CbBxParaIOI052.TabIndex = 44
        CbBxParaIOI052.Visible = False
        '
        'CbBxParaIOI051
        '
        CbBxParaIOI051.FormattingEnabled = True
        CbBxParaIOI051.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Bereitmeldung", "(2) Luftmeldung", "(3) Spuelmeldung", "(4) Kuehlluftventil", "(5) Abgasventil", "(6) Stoermeldung", "(7) Betriebsmeldung Brenner 1", "(8) Betriebsmeldung Brenner 2"})
        CbBxParaIOI051.Location = New System.Drawing.Point(304, 46)
        CbBxParaIOI051.Name = "CbBxParaIOI051"
        CbBxParaIOI051.Size = New System.Drawing.Size(56, 21)
        CbBxParaIOI051.TabIndex = 43
        CbBxParaIOI051.Visible = False
        '
        'CbBxParaIOI050
        '
        CbBxParaIOI050.FormattingEnabled = True
        CbBxParaIOI050.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Bereitmeldung", "(2) Luftmeldung", "(3) Spuelmeldung", "(4) Kuehlluftventil", "(5) Abgasventil", "(6) Stoermeldung", "(7) Betriebsmeldung Brenner 1", "(8) Betriebsmeldung Brenner 2"})
        CbBxParaIOI050.Location = New System.Drawing.Point(304, 19)
        CbBxParaIOI050.Name = "CbBxParaIOI050"
        CbBxParaIOI050.Size = New System.Drawing.Size(56, 21)
        CbBxParaIOI050.TabIndex = 42
        CbBxParaIOI050.Visible = False
        '
        'lblParaIOContact5
        '
        lblParaIOContact5.AutoSize = True
        lblParaIOContact5.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOContact5.Location = New System.Drawing.Point(577, 49)
        lblParaIOContact5.Name = "lblParaIOContact5"
        lblParaIOContact5.Size = New System.Drawing.Size(94, 13)
        lblParaIOContact5.TabIndex = 41
        lblParaIOContact5.Text = "Klemme 85, 86/87"
        '
        'CbBxParaIOI054_dyn
        '
        CbBxParaIOI054_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI054_dyn.FormattingEnabled = True
        CbBxParaIOI054_dyn.Location = New System.Drawing.Point(396, 46)
        CbBxParaIOI054_dyn.Name = "CbBxParaIOI054_dyn"
        CbBxParaIOI054_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI054_dyn.TabIndex = 40
        '
        'lblParaIOContact4
        '
        lblParaIOContact4.AutoSize = True
        lblParaIOContact4.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOContact4.Location = New System.Drawing.Point(577, 22)
        lblParaIOContact4.Name = "lblParaIOContact4"
        lblParaIOContact4.Size = New System.Drawing.Size(77, 13)
        lblParaIOContact4.TabIndex = 39
        lblParaIOContact4.Text = "Klemme 95, 97"
        '
        'lblParaIOContact3
        '
        lblParaIOContact3.AutoSize = True
        lblParaIOContact3.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOContact3.Location = New System.Drawing.Point(224, 76)
        lblParaIOContact3.Name = "lblParaIOContact3"
        lblParaIOContact3.Size = New System.Drawing.Size(77, 13)
        lblParaIOContact3.TabIndex = 38
        lblParaIOContact3.Text = "Klemme 95, 96"
        '
        'lblParaIOContact2
        '
        lblParaIOContact2.AutoSize = True
        lblParaIOContact2.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOContact2.Location = New System.Drawing.Point(224, 49)
        lblParaIOContact2.Name = "lblParaIOContact2"
        lblParaIOContact2.Size = New System.Drawing.Size(94, 13)
        lblParaIOContact2.TabIndex = 37
        lblParaIOContact2.Text = "Klemme 90, 91/92"
        '
        'lblParaIOContact1
        '
        lblParaIOContact1.AutoSize = True
        lblParaIOContact1.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOContact1.Location = New System.Drawing.Point(224, 22)
        lblParaIOContact1.Name = "lblParaIOContact1"
        lblParaIOContact1.Size = New System.Drawing.Size(94, 13)
        lblParaIOContact1.TabIndex = 36
        lblParaIOContact1.Text = "Klemme 80, 81/82"
        '
        'CbBxParaIOI053_dyn
        '
        CbBxParaIOI053_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI053_dyn.FormattingEnabled = True
        CbBxParaIOI053_dyn.Location = New System.Drawing.Point(396, 19)
        CbBxParaIOI053_dyn.Name = "CbBxParaIOI053_dyn"
        CbBxParaIOI053_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI053_dyn.TabIndex = 35
        '
        'CbBxParaIOI052_dyn
        '
        CbBxParaIOI052_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI052_dyn.FormattingEnabled = True
        CbBxParaIOI052_dyn.Location = New System.Drawing.Point(41, 73)
        CbBxParaIOI052_dyn.Name = "CbBxParaIOI052_dyn"
        CbBxParaIOI052_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI052_dyn.TabIndex = 34
        '
        'CbBxParaIOI051_dyn
        '
        CbBxParaIOI051_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI051_dyn.FormattingEnabled = True
        CbBxParaIOI051_dyn.Location = New System.Drawing.Point(41, 46)
        CbBxParaIOI051_dyn.Name = "CbBxParaIOI051_dyn"
        CbBxParaIOI051_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI051_dyn.TabIndex = 33
        '
        'CbBxParaIOI050_dyn
        '
        CbBxParaIOI050_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI050_dyn.FormattingEnabled = True
        CbBxParaIOI050_dyn.Location = New System.Drawing.Point(41, 19)
        CbBxParaIOI050_dyn.Name = "CbBxParaIOI050_dyn"
        CbBxParaIOI050_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI050_dyn.TabIndex = 32
        '
        'GrpBxParaIOInput
        '
        GrpBxParaIOInput.BackColor = System.Drawing.Color.White
        GrpBxParaIOInput.BorderColor = System.Drawing.SystemColors.Control
        GrpBxParaIOInput.Controls.Add(lblParaIOI074)
        GrpBxParaIOInput.Controls.Add(lblParaIOI073)
        GrpBxParaIOInput.Controls.Add(lblParaIOI072)
        GrpBxParaIOInput.Controls.Add(lblParaIOI071)
        GrpBxParaIOInput.Controls.Add(lblParaIOI070)
        GrpBxParaIOInput.Controls.Add(lblParaIOI069)
        GrpBxParaIOInput.Controls.Add(lblParaIOI068)
        GrpBxParaIOInput.Controls.Add(lblParaIOI067)
        GrpBxParaIOInput.Controls.Add(lblParaIOI066)
        GrpBxParaIOInput.Controls.Add(lblParaIOI065)
        GrpBxParaIOInput.Controls.Add(lblParaIOI064)
        GrpBxParaIOInput.Controls.Add(lblParaIOI063)
        GrpBxParaIOInput.Controls.Add(lblParaIOI062)
        GrpBxParaIOInput.Controls.Add(lblParaIOI061)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI067)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI066)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI065)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI064)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI063)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI062)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI061)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI074)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI073)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI072)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI071)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI070)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI069)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI068)
        GrpBxParaIOInput.Controls.Add(lblParaIOI074b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI073b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI072b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI071b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI070b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI069b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI068b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI067b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI066b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI065b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI064b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI063b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI062b)
        GrpBxParaIOInput.Controls.Add(lblParaIOI061b)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI074_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI073_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI072_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI071_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI070_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI069_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI068_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI067_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI066_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI065_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI064_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI063_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI062_dyn)
        GrpBxParaIOInput.Controls.Add(CbBxParaIOI061_dyn)
        GrpBxParaIOInput.ForeColor = System.Drawing.SystemColors.Control
        GrpBxParaIOInput.Location = New System.Drawing.Point(6, 6)
        GrpBxParaIOInput.Name = "GrpBxParaIOInput"
        GrpBxParaIOInput.Size = New System.Drawing.Size(880, 225)
        GrpBxParaIOInput.TabIndex = 0
        GrpBxParaIOInput.TabStop = False
        GrpBxParaIOInput.Text = "Eingänge"
        '
        'lblParaIOI074
        '
        lblParaIOI074.AutoSize = True
        lblParaIOI074.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI074.Location = New System.Drawing.Point(362, 185)
        lblParaIOI074.Name = "lblParaIOI074"
        lblParaIOI074.Size = New System.Drawing.Size(28, 13)
        lblParaIOI074.TabIndex = 69
        lblParaIOI074.Text = "I074"
        '
        'lblParaIOI073
        '
        lblParaIOI073.AutoSize = True
        lblParaIOI073.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI073.Location = New System.Drawing.Point(362, 158)
        lblParaIOI073.Name = "lblParaIOI073"
        lblParaIOI073.Size = New System.Drawing.Size(28, 13)
        lblParaIOI073.TabIndex = 68
        lblParaIOI073.Text = "I073"
        '
        'lblParaIOI072
        '
        lblParaIOI072.AutoSize = True
        lblParaIOI072.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI072.Location = New System.Drawing.Point(362, 131)
        lblParaIOI072.Name = "lblParaIOI072"
        lblParaIOI072.Size = New System.Drawing.Size(28, 13)
        lblParaIOI072.TabIndex = 67
        lblParaIOI072.Text = "I072"
        '
        'lblParaIOI071
        '
        lblParaIOI071.AutoSize = True
        lblParaIOI071.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI071.Location = New System.Drawing.Point(362, 104)
        lblParaIOI071.Name = "lblParaIOI071"
        lblParaIOI071.Size = New System.Drawing.Size(28, 13)
        lblParaIOI071.TabIndex = 66
        lblParaIOI071.Text = "I071"
        '
        'lblParaIOI070
        '
        lblParaIOI070.AutoSize = True
        lblParaIOI070.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI070.Location = New System.Drawing.Point(362, 77)
        lblParaIOI070.Name = "lblParaIOI070"
        lblParaIOI070.Size = New System.Drawing.Size(28, 13)
        lblParaIOI070.TabIndex = 65
        lblParaIOI070.Text = "I070"
        '
        'lblParaIOI069
        '
        lblParaIOI069.AutoSize = True
        lblParaIOI069.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI069.Location = New System.Drawing.Point(362, 49)
        lblParaIOI069.Name = "lblParaIOI069"
        lblParaIOI069.Size = New System.Drawing.Size(28, 13)
        lblParaIOI069.TabIndex = 64
        lblParaIOI069.Text = "I069"
        '
        'lblParaIOI068
        '
        lblParaIOI068.AutoSize = True
        lblParaIOI068.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI068.Location = New System.Drawing.Point(362, 23)
        lblParaIOI068.Name = "lblParaIOI068"
        lblParaIOI068.Size = New System.Drawing.Size(28, 13)
        lblParaIOI068.TabIndex = 63
        lblParaIOI068.Text = "I068"
        '
        'lblParaIOI067
        '
        lblParaIOI067.AutoSize = True
        lblParaIOI067.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI067.Location = New System.Drawing.Point(7, 185)
        lblParaIOI067.Name = "lblParaIOI067"
        lblParaIOI067.Size = New System.Drawing.Size(28, 13)
        lblParaIOI067.TabIndex = 62
        lblParaIOI067.Text = "I067"
        '
        'lblParaIOI066
        '
        lblParaIOI066.AutoSize = True
        lblParaIOI066.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI066.Location = New System.Drawing.Point(7, 158)
        lblParaIOI066.Name = "lblParaIOI066"
        lblParaIOI066.Size = New System.Drawing.Size(28, 13)
        lblParaIOI066.TabIndex = 61
        lblParaIOI066.Text = "I066"
        '
        'lblParaIOI065
        '
        lblParaIOI065.AutoSize = True
        lblParaIOI065.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI065.Location = New System.Drawing.Point(7, 131)
        lblParaIOI065.Name = "lblParaIOI065"
        lblParaIOI065.Size = New System.Drawing.Size(28, 13)
        lblParaIOI065.TabIndex = 60
        lblParaIOI065.Text = "I065"
        '
        'lblParaIOI064
        '
        lblParaIOI064.AutoSize = True
        lblParaIOI064.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI064.Location = New System.Drawing.Point(7, 104)
        lblParaIOI064.Name = "lblParaIOI064"
        lblParaIOI064.Size = New System.Drawing.Size(28, 13)
        lblParaIOI064.TabIndex = 59
        lblParaIOI064.Text = "I064"
        '
        'lblParaIOI063
        '
        lblParaIOI063.AutoSize = True
        lblParaIOI063.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI063.Location = New System.Drawing.Point(7, 77)
        lblParaIOI063.Name = "lblParaIOI063"
        lblParaIOI063.Size = New System.Drawing.Size(28, 13)
        lblParaIOI063.TabIndex = 58
        lblParaIOI063.Text = "I063"
        '
        'lblParaIOI062
        '
        lblParaIOI062.AutoSize = True
        lblParaIOI062.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI062.Location = New System.Drawing.Point(7, 49)
        lblParaIOI062.Name = "lblParaIOI062"
        lblParaIOI062.Size = New System.Drawing.Size(28, 13)
        lblParaIOI062.TabIndex = 57
        lblParaIOI062.Text = "I062"
        '
        'lblParaIOI061
        '
        lblParaIOI061.AutoSize = True
        lblParaIOI061.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI061.Location = New System.Drawing.Point(7, 23)
        lblParaIOI061.Name = "lblParaIOI061"
        lblParaIOI061.Size = New System.Drawing.Size(28, 13)
        lblParaIOI061.TabIndex = 56
        lblParaIOI061.Text = "I061"
        '
        'CbBxParaIOI067
        '
        CbBxParaIOI067.FormattingEnabled = True
        CbBxParaIOI067.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI067.Location = New System.Drawing.Point(302, 181)
        CbBxParaIOI067.Name = "CbBxParaIOI067"
        CbBxParaIOI067.Size = New System.Drawing.Size(51, 21)
        CbBxParaIOI067.TabIndex = 55
        CbBxParaIOI067.Visible = False
        '
        'CbBxParaIOI066
        '
        CbBxParaIOI066.FormattingEnabled = True
        CbBxParaIOI066.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI066.Location = New System.Drawing.Point(302, 154)
        CbBxParaIOI066.Name = "CbBxParaIOI066"
        CbBxParaIOI066.Size = New System.Drawing.Size(51, 21)
        CbBxParaIOI066.TabIndex = 54
        CbBxParaIOI066.Visible = False
        '
        'CbBxParaIOI065
        '
        CbBxParaIOI065.FormattingEnabled = True
        CbBxParaIOI065.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI065.Location = New System.Drawing.Point(302, 127)
        CbBxParaIOI065.Name = "CbBxParaIOI065"
        CbBxParaIOI065.Size = New System.Drawing.Size(51, 21)
        CbBxParaIOI065.TabIndex = 53
        CbBxParaIOI065.Visible = False
        '
        'CbBxParaIOI064
        '
        CbBxParaIOI064.FormattingEnabled = True
        CbBxParaIOI064.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI064.Location = New System.Drawing.Point(302, 100)
        CbBxParaIOI064.Name = "CbBxParaIOI064"
        CbBxParaIOI064.Size = New System.Drawing.Size(51, 21)
        CbBxParaIOI064.TabIndex = 52
        CbBxParaIOI064.Visible = False
        '
        'CbBxParaIOI063
        '
        CbBxParaIOI063.FormattingEnabled = True
        CbBxParaIOI063.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI063.Location = New System.Drawing.Point(302, 73)
        CbBxParaIOI063.Name = "CbBxParaIOI063"
        CbBxParaIOI063.Size = New System.Drawing.Size(51, 21)
        CbBxParaIOI063.TabIndex = 51
        CbBxParaIOI063.Visible = False
        '
        'CbBxParaIOI062
        '
        CbBxParaIOI062.FormattingEnabled = True
        CbBxParaIOI062.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI062.Location = New System.Drawing.Point(302, 46)
        CbBxParaIOI062.Name = "CbBxParaIOI062"
        CbBxParaIOI062.Size = New System.Drawing.Size(51, 21)
        CbBxParaIOI062.TabIndex = 50
        CbBxParaIOI062.Visible = False
        '
        'CbBxParaIOI061
        '
        CbBxParaIOI061.FormattingEnabled = True
        CbBxParaIOI061.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI061.Location = New System.Drawing.Point(302, 19)
        CbBxParaIOI061.Name = "CbBxParaIOI061"
        CbBxParaIOI061.Size = New System.Drawing.Size(51, 21)
        CbBxParaIOI061.TabIndex = 49
        CbBxParaIOI061.Visible = False
        '
        'CbBxParaIOI074
        '
        CbBxParaIOI074.FormattingEnabled = True
        CbBxParaIOI074.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI074.Location = New System.Drawing.Point(647, 185)
        CbBxParaIOI074.Name = "CbBxParaIOI074"
        CbBxParaIOI074.Size = New System.Drawing.Size(121, 21)
        CbBxParaIOI074.TabIndex = 48
        CbBxParaIOI074.Visible = False
        '
        'CbBxParaIOI073
        '
        CbBxParaIOI073.FormattingEnabled = True
        CbBxParaIOI073.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI073.Location = New System.Drawing.Point(647, 158)
        CbBxParaIOI073.Name = "CbBxParaIOI073"
        CbBxParaIOI073.Size = New System.Drawing.Size(121, 21)
        CbBxParaIOI073.TabIndex = 47
        CbBxParaIOI073.Visible = False
        '
        'CbBxParaIOI072
        '
        CbBxParaIOI072.FormattingEnabled = True
        CbBxParaIOI072.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI072.Location = New System.Drawing.Point(647, 131)
        CbBxParaIOI072.Name = "CbBxParaIOI072"
        CbBxParaIOI072.Size = New System.Drawing.Size(121, 21)
        CbBxParaIOI072.TabIndex = 46
        CbBxParaIOI072.Visible = False
        '
        'CbBxParaIOI071
        '
        CbBxParaIOI071.FormattingEnabled = True
        CbBxParaIOI071.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI071.Location = New System.Drawing.Point(647, 104)
        CbBxParaIOI071.Name = "CbBxParaIOI071"
        CbBxParaIOI071.Size = New System.Drawing.Size(121, 21)
        CbBxParaIOI071.TabIndex = 45
        CbBxParaIOI071.Visible = False
        '
        'CbBxParaIOI070
        '
        CbBxParaIOI070.FormattingEnabled = True
        CbBxParaIOI070.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI070.Location = New System.Drawing.Point(647, 77)
        CbBxParaIOI070.Name = "CbBxParaIOI070"
        CbBxParaIOI070.Size = New System.Drawing.Size(121, 21)
        CbBxParaIOI070.TabIndex = 44
        CbBxParaIOI070.Visible = False
        '
        'CbBxParaIOI069
        '
        CbBxParaIOI069.FormattingEnabled = True
        CbBxParaIOI069.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI069.Location = New System.Drawing.Point(647, 50)
        CbBxParaIOI069.Name = "CbBxParaIOI069"
        CbBxParaIOI069.Size = New System.Drawing.Size(121, 21)
        CbBxParaIOI069.TabIndex = 43
        CbBxParaIOI069.Visible = False
        '
        'CbBxParaIOI068
        '
        CbBxParaIOI068.FormattingEnabled = True
        CbBxParaIOI068.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) Sensor1", "(2) Sensor2", "(3) Sensor3", "(4) SK", "(5) Luft", "(6) Kuehlluft", "(7) Luftaktor R1", "(8) Luftaktor R2", "(9) Start1", "(10) Start2", "(11) Reset", "(12) Purge", "(13) LDS", "(14) HT", "(15) Flammenbetrieb", "(16) Flammenloser Betrieb", "(17) Menox", "(18) Pre-FLOX", "(19) ZusatzGas"})
        CbBxParaIOI068.Location = New System.Drawing.Point(647, 23)
        CbBxParaIOI068.Name = "CbBxParaIOI068"
        CbBxParaIOI068.Size = New System.Drawing.Size(121, 21)
        CbBxParaIOI068.TabIndex = 42
        CbBxParaIOI068.Visible = False
        '
        'lblParaIOI074b
        '
        lblParaIOI074b.AutoSize = True
        lblParaIOI074b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI074b.Location = New System.Drawing.Point(577, 185)
        lblParaIOI074b.Name = "lblParaIOI074b"
        lblParaIOI074b.Size = New System.Drawing.Size(59, 13)
        lblParaIOI074b.TabIndex = 41
        lblParaIOI074b.Text = "Klemme 41"
        '
        'lblParaIOI073b
        '
        lblParaIOI073b.AutoSize = True
        lblParaIOI073b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI073b.Location = New System.Drawing.Point(577, 158)
        lblParaIOI073b.Name = "lblParaIOI073b"
        lblParaIOI073b.Size = New System.Drawing.Size(59, 13)
        lblParaIOI073b.TabIndex = 40
        lblParaIOI073b.Text = "Klemme 40"
        '
        'lblParaIOI072b
        '
        lblParaIOI072b.AutoSize = True
        lblParaIOI072b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI072b.Location = New System.Drawing.Point(577, 131)
        lblParaIOI072b.Name = "lblParaIOI072b"
        lblParaIOI072b.Size = New System.Drawing.Size(59, 13)
        lblParaIOI072b.TabIndex = 39
        lblParaIOI072b.Text = "Klemme 39"
        '
        'lblParaIOI071b
        '
        lblParaIOI071b.AutoSize = True
        lblParaIOI071b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI071b.Location = New System.Drawing.Point(577, 104)
        lblParaIOI071b.Name = "lblParaIOI071b"
        lblParaIOI071b.Size = New System.Drawing.Size(59, 13)
        lblParaIOI071b.TabIndex = 38
        lblParaIOI071b.Text = "Klemme 38"
        '
        'lblParaIOI070b
        '
        lblParaIOI070b.AutoSize = True
        lblParaIOI070b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI070b.Location = New System.Drawing.Point(577, 77)
        lblParaIOI070b.Name = "lblParaIOI070b"
        lblParaIOI070b.Size = New System.Drawing.Size(59, 13)
        lblParaIOI070b.TabIndex = 37
        lblParaIOI070b.Text = "Klemme 37"
        '
        'lblParaIOI069b
        '
        lblParaIOI069b.AutoSize = True
        lblParaIOI069b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI069b.Location = New System.Drawing.Point(577, 50)
        lblParaIOI069b.Name = "lblParaIOI069b"
        lblParaIOI069b.Size = New System.Drawing.Size(59, 13)
        lblParaIOI069b.TabIndex = 36
        lblParaIOI069b.Text = "Klemme 36"
        '
        'lblParaIOI068b
        '
        lblParaIOI068b.AutoSize = True
        lblParaIOI068b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI068b.Location = New System.Drawing.Point(577, 23)
        lblParaIOI068b.Name = "lblParaIOI068b"
        lblParaIOI068b.Size = New System.Drawing.Size(59, 13)
        lblParaIOI068b.TabIndex = 35
        lblParaIOI068b.Text = "Klemme 35"
        '
        'lblParaIOI067b
        '
        lblParaIOI067b.AutoSize = True
        lblParaIOI067b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI067b.Location = New System.Drawing.Point(224, 185)
        lblParaIOI067b.Name = "lblParaIOI067b"
        lblParaIOI067b.Size = New System.Drawing.Size(53, 13)
        lblParaIOI067b.TabIndex = 34
        lblParaIOI067b.Text = "Klemme 7"
        '
        'lblParaIOI066b
        '
        lblParaIOI066b.AutoSize = True
        lblParaIOI066b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI066b.Location = New System.Drawing.Point(224, 158)
        lblParaIOI066b.Name = "lblParaIOI066b"
        lblParaIOI066b.Size = New System.Drawing.Size(53, 13)
        lblParaIOI066b.TabIndex = 33
        lblParaIOI066b.Text = "Klemme 6"
        '
        'lblParaIOI065b
        '
        lblParaIOI065b.AutoSize = True
        lblParaIOI065b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI065b.Location = New System.Drawing.Point(224, 131)
        lblParaIOI065b.Name = "lblParaIOI065b"
        lblParaIOI065b.Size = New System.Drawing.Size(53, 13)
        lblParaIOI065b.TabIndex = 32
        lblParaIOI065b.Text = "Klemme 5"
        '
        'lblParaIOI064b
        '
        lblParaIOI064b.AutoSize = True
        lblParaIOI064b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI064b.Location = New System.Drawing.Point(224, 104)
        lblParaIOI064b.Name = "lblParaIOI064b"
        lblParaIOI064b.Size = New System.Drawing.Size(53, 13)
        lblParaIOI064b.TabIndex = 31
        lblParaIOI064b.Text = "Klemme 4"
        '
        'lblParaIOI063b
        '
        lblParaIOI063b.AutoSize = True
        lblParaIOI063b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI063b.Location = New System.Drawing.Point(224, 77)
        lblParaIOI063b.Name = "lblParaIOI063b"
        lblParaIOI063b.Size = New System.Drawing.Size(53, 13)
        lblParaIOI063b.TabIndex = 30
        lblParaIOI063b.Text = "Klemme 3"
        '
        'lblParaIOI062b
        '
        lblParaIOI062b.AutoSize = True
        lblParaIOI062b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI062b.Location = New System.Drawing.Point(224, 50)
        lblParaIOI062b.Name = "lblParaIOI062b"
        lblParaIOI062b.Size = New System.Drawing.Size(53, 13)
        lblParaIOI062b.TabIndex = 29
        lblParaIOI062b.Text = "Klemme 2"
        '
        'lblParaIOI061b
        '
        lblParaIOI061b.AutoSize = True
        lblParaIOI061b.ForeColor = System.Drawing.SystemColors.ControlText
        lblParaIOI061b.Location = New System.Drawing.Point(224, 23)
        lblParaIOI061b.Name = "lblParaIOI061b"
        lblParaIOI061b.Size = New System.Drawing.Size(53, 13)
        lblParaIOI061b.TabIndex = 28
        lblParaIOI061b.Text = "Klemme 1"
        '
        'CbBxParaIOI074_dyn
        '
        CbBxParaIOI074_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI074_dyn.FormattingEnabled = True
        CbBxParaIOI074_dyn.Location = New System.Drawing.Point(396, 182)
        CbBxParaIOI074_dyn.Name = "CbBxParaIOI074_dyn"
        CbBxParaIOI074_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI074_dyn.TabIndex = 26
        '
        'CbBxParaIOI073_dyn
        '
        CbBxParaIOI073_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI073_dyn.FormattingEnabled = True
        CbBxParaIOI073_dyn.Location = New System.Drawing.Point(396, 155)
        CbBxParaIOI073_dyn.Name = "CbBxParaIOI073_dyn"
        CbBxParaIOI073_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI073_dyn.TabIndex = 24
        '
        'CbBxParaIOI072_dyn
        '
        CbBxParaIOI072_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI072_dyn.FormattingEnabled = True
        CbBxParaIOI072_dyn.Location = New System.Drawing.Point(396, 128)
        CbBxParaIOI072_dyn.Name = "CbBxParaIOI072_dyn"
        CbBxParaIOI072_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI072_dyn.TabIndex = 22
        '
        'CbBxParaIOI071_dyn
        '
        CbBxParaIOI071_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI071_dyn.FormattingEnabled = True
        CbBxParaIOI071_dyn.Location = New System.Drawing.Point(396, 101)
        CbBxParaIOI071_dyn.Name = "CbBxParaIOI071_dyn"
        CbBxParaIOI071_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI071_dyn.TabIndex = 20
        '
        'CbBxParaIOI070_dyn
        '
        CbBxParaIOI070_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI070_dyn.FormattingEnabled = True
        CbBxParaIOI070_dyn.Location = New System.Drawing.Point(396, 74)
        CbBxParaIOI070_dyn.Name = "CbBxParaIOI070_dyn"
        CbBxParaIOI070_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI070_dyn.TabIndex = 18
        '
        'CbBxParaIOI069_dyn
        '
        CbBxParaIOI069_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI069_dyn.FormattingEnabled = True
        CbBxParaIOI069_dyn.Location = New System.Drawing.Point(396, 47)
        CbBxParaIOI069_dyn.Name = "CbBxParaIOI069_dyn"
        CbBxParaIOI069_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI069_dyn.TabIndex = 16
        '
        'CbBxParaIOI068_dyn
        '
        CbBxParaIOI068_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI068_dyn.FormattingEnabled = True
        CbBxParaIOI068_dyn.Location = New System.Drawing.Point(396, 20)
        CbBxParaIOI068_dyn.Name = "CbBxParaIOI068_dyn"
        CbBxParaIOI068_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI068_dyn.TabIndex = 14
        '
        'CbBxParaIOI067_dyn
        '
        CbBxParaIOI067_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI067_dyn.FormattingEnabled = True
        CbBxParaIOI067_dyn.Location = New System.Drawing.Point(41, 182)
        CbBxParaIOI067_dyn.Name = "CbBxParaIOI067_dyn"
        CbBxParaIOI067_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI067_dyn.TabIndex = 12
        '
        'CbBxParaIOI066_dyn
        '
        CbBxParaIOI066_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI066_dyn.FormattingEnabled = True
        CbBxParaIOI066_dyn.Location = New System.Drawing.Point(41, 155)
        CbBxParaIOI066_dyn.Name = "CbBxParaIOI066_dyn"
        CbBxParaIOI066_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI066_dyn.TabIndex = 10
        '
        'CbBxParaIOI065_dyn
        '
        CbBxParaIOI065_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI065_dyn.FormattingEnabled = True
        CbBxParaIOI065_dyn.Location = New System.Drawing.Point(41, 128)
        CbBxParaIOI065_dyn.Name = "CbBxParaIOI065_dyn"
        CbBxParaIOI065_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI065_dyn.TabIndex = 8
        '
        'CbBxParaIOI064_dyn
        '
        CbBxParaIOI064_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI064_dyn.FormattingEnabled = True
        CbBxParaIOI064_dyn.Location = New System.Drawing.Point(41, 101)
        CbBxParaIOI064_dyn.Name = "CbBxParaIOI064_dyn"
        CbBxParaIOI064_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI064_dyn.TabIndex = 6
        '
        'CbBxParaIOI063_dyn
        '
        CbBxParaIOI063_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI063_dyn.FormattingEnabled = True
        CbBxParaIOI063_dyn.Location = New System.Drawing.Point(41, 74)
        CbBxParaIOI063_dyn.Name = "CbBxParaIOI063_dyn"
        CbBxParaIOI063_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI063_dyn.TabIndex = 4
        '
        'CbBxParaIOI062_dyn
        '
        CbBxParaIOI062_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI062_dyn.FormattingEnabled = True
        CbBxParaIOI062_dyn.Location = New System.Drawing.Point(41, 47)
        CbBxParaIOI062_dyn.Name = "CbBxParaIOI062_dyn"
        CbBxParaIOI062_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI062_dyn.TabIndex = 2
        '
        'CbBxParaIOI061_dyn
        '
        CbBxParaIOI061_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxParaIOI061_dyn.FormattingEnabled = True
        CbBxParaIOI061_dyn.Location = New System.Drawing.Point(41, 20)
        CbBxParaIOI061_dyn.Name = "CbBxParaIOI061_dyn"
        CbBxParaIOI061_dyn.Size = New System.Drawing.Size(177, 21)
        CbBxParaIOI061_dyn.TabIndex = 0
        '
        'grpBxCommunication
        '
        grpBxCommunication.BackColor = System.Drawing.Color.White
        grpBxCommunication.BorderColor = System.Drawing.SystemColors.Control
        grpBxCommunication.Controls.Add(cbbxA080)
        grpBxCommunication.Controls.Add(lblA080b)
        grpBxCommunication.Controls.Add(lblA075b)
        grpBxCommunication.Controls.Add(cbbxA075)
        grpBxCommunication.Controls.Add(LblA080)
        grpBxCommunication.Controls.Add(lblA075)
        grpBxCommunication.Controls.Add(lblA081b)
        grpBxCommunication.Controls.Add(cbBxA081)
        grpBxCommunication.Controls.Add(lblA081)
        grpBxCommunication.ForeColor = System.Drawing.SystemColors.Control
        grpBxCommunication.Location = New System.Drawing.Point(8, 6)
        grpBxCommunication.Name = "grpBxCommunication"
        grpBxCommunication.Size = New System.Drawing.Size(878, 104)
        grpBxCommunication.TabIndex = 115
        grpBxCommunication.TabStop = False
        grpBxCommunication.Text = "Konfiguration"
        '
        'cbbxA080
        '
        cbbxA080.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbbxA080.ForeColor = System.Drawing.SystemColors.ControlText
        cbbxA080.FormattingEnabled = True
        cbbxA080.Items.AddRange(New Object() {"(0) Aus (BC-Soft möglich)", "(1) Mit Adressprüfung", "(2) Ohne Adressprüfung"})
        cbbxA080.Location = New System.Drawing.Point(48, 22)
        cbbxA080.Name = "cbbxA080"
        cbbxA080.Size = New System.Drawing.Size(308, 21)
        cbbxA080.TabIndex = 96
        '
        'lblA080b
        '
        lblA080b.AutoSize = True
        lblA080b.ForeColor = System.Drawing.SystemColors.ControlText
        lblA080b.Location = New System.Drawing.Point(381, 30)
        lblA080b.Name = "lblA080b"
        lblA080b.Size = New System.Drawing.Size(115, 13)
        lblA080b.TabIndex = 99
        lblA080b.Text = "Feldbuskommunikation"
        '
        'lblA075b
        '
        lblA075b.AutoSize = True
        lblA075b.ForeColor = System.Drawing.SystemColors.ControlText
        lblA075b.Location = New System.Drawing.Point(381, 83)
        lblA075b.Name = "lblA075b"
        lblA075b.Size = New System.Drawing.Size(126, 13)
        lblA075b.TabIndex = 98
        lblA075b.Text = "Leistungssteuerung (Bus)"
        lblA075b.Visible = False
        '
        'cbbxA075
        '
        cbbxA075.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbbxA075.ForeColor = System.Drawing.SystemColors.ControlText
        cbbxA075.FormattingEnabled = True
        cbbxA075.Items.AddRange(New Object() {"(0) Aus", "(1) MAX bis MIN", "(2) MAX bis KLEINLAST", "(3) MAX bis ZÜND", "(4) MAX bis MIN, reduz. Vorspülmenge", "(5) MAX bis ZÜND, reduz. Vorspülmenge"})
        cbbxA075.Location = New System.Drawing.Point(48, 76)
        cbbxA075.Name = "cbbxA075"
        cbbxA075.Size = New System.Drawing.Size(308, 21)
        cbbxA075.TabIndex = 97
        cbbxA075.Visible = False
        '
        'LblA080
        '
        LblA080.AutoSize = True
        LblA080.ForeColor = System.Drawing.SystemColors.ControlText
        LblA080.Location = New System.Drawing.Point(6, 25)
        LblA080.Name = "LblA080"

    End Sub


End Class
