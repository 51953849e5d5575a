Partial Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
Implements PrideToInterfaces.iSetLanguage

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.lblA079b.Location = New System.Drawing.Point(328, 49)
        Me.lblA079b.Name = "lblA079b"
        Me.lblA079b.Size = New System.Drawing.Size(68, 13)
        Me.lblA079b.TabIndex = 77
        Me.lblA079b.Text = "Zündbrenner"
        '
        'LblA078b
        '
        Me.LblA078b.AutoSize = True
        Me.LblA078b.BackColor = System.Drawing.Color.White
        Me.LblA078b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA078b.Location = New System.Drawing.Point(328, HMIProcAirR2in)
        Me.LblA078b.Name = "LblA078b"
        Me.LblA078b.Size = New System.Drawing.Size(95, 13)
        Me.LblA078b.TabIndex = 76
        Me.LblA078b.Text = "Brennerapplikation"
        '
        'CbBxA079
        '
        Me.CbBxA079.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA079.FormattingEnabled = True
        Me.CbBxA079.Items.AddRange(New Object() {"(0) Mit Abschaltung", "(1) Im Dauerbetrieb", "(2) Mit Abschaltung&Wiederanlauf"})
        Me.CbBxA079.Location = New System.Drawing.Point(58, 46)
        Me.CbBxA079.Name = "CbBxA079"
        Me.CbBxA079.Size = New System.Drawing.Size(264, HMIProcAirR2in)
        Me.CbBxA079.TabIndex = 1
        '
        'grpBxCooling
        '
        Me.grpBxCooling.BackColor = System.Drawing.Color.White
        Me.grpBxCooling.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxCooling.Controls.Add(Me.lblA030b)
        Me.grpBxCooling.Controls.Add(Me.LblA050)
        Me.grpBxCooling.Controls.Add(Me.lblA031b)
        Me.grpBxCooling.Controls.Add(Me.lblA050b)
        Me.grpBxCooling.Controls.Add(Me.txtBxA031)
        Me.grpBxCooling.Controls.Add(Me.CbbxA050)
        Me.grpBxCooling.Controls.Add(Me.cbBxA129)
        Me.grpBxCooling.Controls.Add(Me.CbBxA030)
        Me.grpBxCooling.Controls.Add(Me.lblA129)
        Me.grpBxCooling.Controls.Add(Me.lblA030)
        Me.grpBxCooling.Controls.Add(Me.lblA129b)
        Me.grpBxCooling.Controls.Add(Me.cbBxA029)
        Me.grpBxCooling.Controls.Add(Me.lblA029)
        Me.grpBxCooling.Controls.Add(Me.lblA031)
        Me.grpBxCooling.Controls.Add(Me.lblA029b)
        Me.grpBxCooling.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxCooling.Location = New System.Drawing.Point(3, 338)
        Me.grpBxCooling.Name = "grpBxCooling"
        Me.grpBxCooling.Size = New System.Drawing.Size(870, 103)
        Me.grpBxCooling.TabIndex = 4
        Me.grpBxCooling.TabStop = False
        Me.grpBxCooling.Text = "Kühlen"
        '
        'lblA030b
        '
        Me.lblA030b.AutoSize = True
        Me.lblA030b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA030b.Location = New System.Drawing.Point(643, 23)
        Me.lblA030b.Name = "lblA030b"
        Me.lblA030b.Size = New System.Drawing.Size(75, 13)
        Me.lblA030b.TabIndex = 107
        Me.lblA030b.Text = "Kühlen gestuft"
        Me.lblA030b.Visible = False
        '
        'LblA050
        '
        Me.LblA050.AutoSize = True
        Me.LblA050.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA050.Location = New System.Drawing.Point(6, 79)
        Me.LblA050.Name = "LblA050"
        Me.LblA050.Size = New System.Drawing.Size(32, 13)
        Me.LblA050.TabIndex = 97
        Me.LblA050.Text = "A050"
        '
        'lblA031b
        '
        Me.lblA031b.AutoSize = True
        Me.lblA031b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA031b.Location = New System.Drawing.Point(643, 52)
        Me.lblA031b.Name = "lblA031b"
        Me.lblA031b.Size = New System.Drawing.Size(131, 13)
        Me.lblA031b.TabIndex = 106
        Me.lblA031b.Text = "s Verz. Zeit Kühlen gestuft"
        Me.lblA031b.Visible = False
        '
        'lblA050b
        '
        Me.lblA050b.AutoSize = True
        Me.lblA050b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA050b.Location = New System.Drawing.Point(308, 79)
        Me.lblA050b.Name = "lblA050b"
        Me.lblA050b.Size = New System.Drawing.Size(97, 13)
        Me.lblA050b.TabIndex = 96
        Me.lblA050b.Text = "Kühlen bei Störung"
        '
        'txtBxA031
        '
        Me.txtBxA031.Location = New System.Drawing.Point(531, 49)
        Me.txtBxA031.Name = "txtBxA031"
        Me.txtBxA031.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.txtBxA031.TabIndex = 105
        Me.txtBxA031.Visible = False
        '
        'CbbxA050
        '
        Me.CbbxA050.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxA050.FormattingEnabled = True
        Me.CbbxA050.Items.AddRange(New Object() {"(0) Nicht ansteuerbar", "(1) Extern ansteuerbar"})
        Me.CbbxA050.Location = New System.Drawing.Point(55, 76)
        Me.CbbxA050.Name = "CbbxA050"
        Me.CbbxA050.Size = New System.Drawing.Size(247, HMIProcAirR2in)
        Me.CbbxA050.TabIndex = 7
        '
        'cbBxA129
        '
        Me.cbBxA129.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBxA129.FormattingEnabled = True
        Me.cbBxA129.Items.AddRange(New Object() {"(1) Luftaktor", "(2) Kühlluft", "(3) Luftaktor&Kühlluft", "(4) Abgas", "(5) Luftaktor&Abgas", "(6) Kühlluft&Abgas", "(7) Luftaktor&Kühlluft&Abgas"})
        Me.cbBxA129.Location = New System.Drawing.Point(55, 48)
        Me.cbBxA129.Name = "cbBxA129"
        Me.cbBxA129.Size = New System.Drawing.Size(247, HMIProcAirR2in)
        Me.cbBxA129.TabIndex = 104
        '
        'CbBxA030
        '
        Me.CbBxA030.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA030.FormattingEnabled = True
        Me.CbBxA030.Items.AddRange(New Object() {"(0) Aus", "(1) Stufe 2 über Signal", "(2) Nach Verzögerungszeit"})
        Me.CbBxA030.Location = New System.Drawing.Point(531, 19)
        Me.CbBxA030.Name = "CbBxA030"
        Me.CbBxA030.Size = New System.Drawing.Size(106, HMIProcAirR2in)
        Me.CbBxA030.TabIndex = 98
        Me.CbBxA030.Visible = False
        '
        'lblA129
        '
        Me.lblA129.AutoSize = True
        Me.lblA129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA129.Location = New System.Drawing.Point(6, 51)
        Me.lblA129.Name = "lblA129"
        Me.lblA129.Size = New System.Drawing.Size(32, 13)
        Me.lblA129.TabIndex = 103
        Me.lblA129.Text = "A129"
        '
        'lblA030
        '
        Me.lblA030.AutoSize = True
        Me.lblA030.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA030.Location = New System.Drawing.Point(482, 23)
        Me.lblA030.Name = "lblA030"
        Me.lblA030.Size = New System.Drawing.Size(32, 13)
        Me.lblA030.TabIndex = 100
        Me.lblA030.Text = "A030"
        Me.lblA030.Visible = False
        '
        'lblA129b
        '
        Me.lblA129b.AutoSize = True
        Me.lblA129b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA129b.Location = New System.Drawing.Point(308, 51)
        Me.lblA129b.Name = "lblA129b"
        Me.lblA129b.Size = New System.Drawing.Size(108, 13)
        Me.lblA129b.TabIndex = 102
        Me.lblA129b.Text = "Aktive Kühlausgänge"
        '
        'cbBxA029
        '
        Me.cbBxA029.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBxA029.FormattingEnabled = True
        Me.cbBxA029.Items.AddRange(New Object() {"(0) Anlauf Vorrang vor Kühlen", "(1) Kühlen Vorrang vor Anlauf"})
        Me.cbBxA029.Location = New System.Drawing.Point(55, 19)
        Me.cbBxA029.Name = "cbBxA029"
        Me.cbBxA029.Size = New System.Drawing.Size(247, HMIProcAirR2in)
        Me.cbBxA029.TabIndex = 92
        '
        'lblA029
        '
        Me.lblA029.AutoSize = True
        Me.lblA029.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA029.Location = New System.Drawing.Point(6, 22)
        Me.lblA029.Name = "lblA029"
        Me.lblA029.Size = New System.Drawing.Size(32, 13)
        Me.lblA029.TabIndex = 91
        Me.lblA029.Text = "A029"
        '
        'lblA031
        '
        Me.lblA031.AutoSize = True
        Me.lblA031.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA031.Location = New System.Drawing.Point(482, 52)
        Me.lblA031.Name = "lblA031"
        Me.lblA031.Size = New System.Drawing.Size(32, 13)
        Me.lblA031.TabIndex = 101
        Me.lblA031.Text = "A031"
        Me.lblA031.Visible = False
        '
        'lblA029b
        '
        Me.lblA029b.AutoSize = True
        Me.lblA029b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA029b.Location = New System.Drawing.Point(308, 22)
        Me.lblA029b.Name = "lblA029b"
        Me.lblA029b.Size = New System.Drawing.Size(78, 13)
        Me.lblA029b.TabIndex = 90
        Me.lblA029b.Text = "Priorität Kühlen"
        '
        'grpBxLuftnachlauf
        '
        Me.grpBxLuftnachlauf.BackColor = System.Drawing.Color.White
        Me.grpBxLuftnachlauf.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxLuftnachlauf.Controls.Add(Me.cbbxA043)
        Me.grpBxLuftnachlauf.Controls.Add(Me.lblA139)
        Me.grpBxLuftnachlauf.Controls.Add(Me.lblA139b)
        Me.grpBxLuftnachlauf.Controls.Add(Me.txtBxA139)
        Me.grpBxLuftnachlauf.Controls.Add(Me.lblA039)
        Me.grpBxLuftnachlauf.Controls.Add(Me.txtBxA039)
        Me.grpBxLuftnachlauf.Controls.Add(Me.lblA039b)
        Me.grpBxLuftnachlauf.Controls.Add(Me.CbBxA043_dyn)
        Me.grpBxLuftnachlauf.Controls.Add(Me.lblA043b)
        Me.grpBxLuftnachlauf.Controls.Add(Me.LblA043)
        Me.grpBxLuftnachlauf.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxLuftnachlauf.Location = New System.Drawing.Point(3, 142)
        Me.grpBxLuftnachlauf.Name = "grpBxLuftnachlauf"
        Me.grpBxLuftnachlauf.Size = New System.Drawing.Size(870, 77)
        Me.grpBxLuftnachlauf.TabIndex = 3
        Me.grpBxLuftnachlauf.TabStop = False
        Me.grpBxLuftnachlauf.Text = "Luftnachlauf"
        '
        'cbbxA043
        '
        Me.cbbxA043.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxA043.FormattingEnabled = True
        Me.cbbxA043.Items.AddRange(New Object() {"(0) Aus", "(1) Luftnachlauf", "(2) Kleinlast Rückmeldung Aktor", "(3) Kleinlast zeitgebunden"})
        Me.cbbxA043.Location = New System.Drawing.Point(369, 49)
        Me.cbbxA043.Name = "cbbxA043"
        Me.cbbxA043.Size = New System.Drawing.Size(54, HMIProcAirR2in)
        Me.cbbxA043.TabIndex = 98
        Me.cbbxA043.Visible = False
        '
        'lblA139
        '
        Me.lblA139.AutoSize = True
        Me.lblA139.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA139.Location = New System.Drawing.Point(482, 53)
        Me.lblA139.Name = "lblA139"
        Me.lblA139.Size = New System.Drawing.Size(32, 13)
        Me.lblA139.TabIndex = 97
        Me.lblA139.Text = "A139"
        '
        'lblA139b
        '
        Me.lblA139b.AutoSize = True
        Me.lblA139b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA139b.Location = New System.Drawing.Point(643, 53)
        Me.lblA139b.Name = "lblA139b"
        Me.lblA139b.Size = New System.Drawing.Size(169, 13)
        Me.lblA139b.TabIndex = 96
        Me.lblA139b.Text = "Nachlaufzeit Flammenloser Betrieb"
        '
        'txtBxA139
        '
        Me.txtBxA139.Location = New System.Drawing.Point(531, 50)
        Me.txtBxA139.Name = "txtBxA139"
        Me.txtBxA139.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.txtBxA139.TabIndex = 95
        '
        'lblA039
        '
        Me.lblA039.AutoSize = True
        Me.lblA039.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA039.Location = New System.Drawing.Point(481, 26)
        Me.lblA039.Name = "lblA039"
        Me.lblA039.Size = New System.Drawing.Size(32, 13)
        Me.lblA039.TabIndex = 91
        Me.lblA039.Text = "A039"
        '
        'txtBxA039
        '
        Me.txtBxA039.Location = New System.Drawing.Point(531, 23)
        Me.txtBxA039.Name = "txtBxA039"
        Me.txtBxA039.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.txtBxA039.TabIndex = 3
        '
        'lblA039b
        '
        Me.lblA039b.AutoSize = True
        Me.lblA039b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA039b.Location = New System.Drawing.Point(643, 26)
        Me.lblA039b.Name = "lblA039b"
        Me.lblA039b.Size = New System.Drawing.Size(90, 13)
        Me.lblA039b.TabIndex = 90
        Me.lblA039b.Text = "s Luftnachlaufzeit"
        '
        'CbBxA043_dyn
        '
        Me.CbBxA043_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA043_dyn.FormattingEnabled = True
        Me.CbBxA043_dyn.Location = New System.Drawing.Point(55, 23)
        Me.CbBxA043_dyn.Name = "CbBxA043_dyn"
        Me.CbBxA043_dyn.Size = New System.Drawing.Size(247, HMIProcAirR2in)
        Me.CbBxA043_dyn.TabIndex = 3
        '
        'lblA043b
        '
        Me.lblA043b.AutoSize = True
        Me.lblA043b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA043b.Location = New System.Drawing.Point(309, 26)
        Me.lblA043b.Name = "lblA043b"
        Me.lblA043b.Size = New System.Drawing.Size(87, 13)
        Me.lblA043b.TabIndex = 43
        Me.lblA043b.Text = "Kleinlastnachlauf"
        '
        'LblA043
        '
        Me.LblA043.AutoSize = True
        Me.LblA043.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA043.Location = New System.Drawing.Point(6, 27)
        Me.LblA043.Name = "LblA043"
        Me.LblA043.Size = New System.Drawing.Size(32, 13)
        Me.LblA043.TabIndex = 87
        Me.LblA043.Text = "A043"
        '
        'GrpBxP3x
        '
        Me.GrpBxP3x.BackColor = System.Drawing.Color.White
        Me.GrpBxP3x.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxP3x.Controls.Add(Me.LblA034)
        Me.GrpBxP3x.Controls.Add(Me.TxtBxA034)
        Me.GrpBxP3x.Controls.Add(Me.lblA034b)
        Me.GrpBxP3x.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxP3x.Location = New System.Drawing.Point(3, 6)
        Me.GrpBxP3x.Name = "GrpBxP3x"
        Me.GrpBxP3x.Size = New System.Drawing.Size(870, 51)
        Me.GrpBxP3x.TabIndex = 2
        Me.GrpBxP3x.TabStop = False
        Me.GrpBxP3x.Text = "Spülung"
        '
        'LblA034
        '
        Me.LblA034.AutoSize = True
        Me.LblA034.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA034.Location = New System.Drawing.Point(4, HMIProcAirR2in)
        Me.LblA034.Name = "LblA034"
        Me.LblA034.Size = New System.Drawing.Size(32, 13)
        Me.LblA034.TabIndex = 85
        Me.LblA034.Text = "A034"
        '
        'TxtBxA034
        '
        Me.TxtBxA034.Location = New System.Drawing.Point(55, 18)
        Me.TxtBxA034.Name = "TxtBxA034"
        Me.TxtBxA034.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.TxtBxA034.TabIndex = 0
        '
        'lblA034b
        '
        Me.lblA034b.AutoSize = True
        Me.lblA034b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA034b.Location = New System.Drawing.Point(167, HMIProcAirR2in)
        Me.lblA034b.Name = "lblA034b"
        Me.lblA034b.Size = New System.Drawing.Size(66, 13)
        Me.lblA034b.TabIndex = 29
        Me.lblA034b.Text = "s Vorspülzeit"
        '
        'GrpBxP4x
        '
        Me.GrpBxP4x.BackColor = System.Drawing.Color.White
        Me.GrpBxP4x.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxP4x.Controls.Add(Me.CbBxA048)
        Me.GrpBxP4x.Controls.Add(Me.LblA049)
        Me.GrpBxP4x.Controls.Add(Me.lblA049b)
        Me.GrpBxP4x.Controls.Add(Me.CbbxA049)
        Me.GrpBxP4x.Controls.Add(Me.LblA048)
        Me.GrpBxP4x.Controls.Add(Me.lblA048b)
        Me.GrpBxP4x.Controls.Add(Me.CbBxA048_dyn)
        Me.GrpBxP4x.Controls.Add(Me.LblA044)
        Me.GrpBxP4x.Controls.Add(Me.LblA042)
        Me.GrpBxP4x.Controls.Add(Me.LblA041)
        Me.GrpBxP4x.Controls.Add(Me.CbbxA041)
        Me.GrpBxP4x.Controls.Add(Me.lblA041b)
        Me.GrpBxP4x.Controls.Add(Me.TxtBxA044)
        Me.GrpBxP4x.Controls.Add(Me.lblA042b)
        Me.GrpBxP4x.Controls.Add(Me.lblA044b)
        Me.GrpBxP4x.Controls.Add(Me.TxtBxA042)
        Me.GrpBxP4x.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxP4x.Location = New System.Drawing.Point(3, 225)
        Me.GrpBxP4x.Name = "GrpBxP4x"
        Me.GrpBxP4x.Size = New System.Drawing.Size(870, 107)
        Me.GrpBxP4x.TabIndex = 1
        Me.GrpBxP4x.TabStop = False
        Me.GrpBxP4x.Text = "Leistungssteuerung"
        '
        'CbBxA048
        '
        Me.CbBxA048.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA048.FormattingEnabled = True
        Me.CbBxA048.Items.AddRange(New Object() {"(0) Öffnet bei ext. Ansteuerung", "(1) Öffnet mit Gasstufe 1", "(2) Öffnet mit Gasstufe 2", "(3) Regelfreigabe Betrieb/Standby", "(4) Öffnet mit V4 Zündbrenner", "(5) Regelfreigabe Betrieb", "(6) Öffnet mit Gasstufe 3", "(7) Fla. Max, Fla.-los High", "(8) Fla. High, Fla.-los Max", "(9) Fla. Low/Max, Fla.-los High", "(10) Fla. Low/High, Fla.-los Max"})
        Me.CbBxA048.Location = New System.Drawing.Point(420, 52)
        Me.CbBxA048.Name = "CbBxA048"
        Me.CbBxA048.Size = New System.Drawing.Size(57, HMIProcAirR2in)
        Me.CbBxA048.TabIndex = 98
        Me.CbBxA048.Visible = False
        '
        'LblA049
        '
        Me.LblA049.AutoSize = True
        Me.LblA049.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA049.Location = New System.Drawing.Point(6, 79)
        Me.LblA049.Name = "LblA049"
        Me.LblA049.Size = New System.Drawing.Size(32, 13)
        Me.LblA049.TabIndex = 94
        Me.LblA049.Text = "A049"
        '
        'lblA049b
        '
        Me.lblA049b.AutoSize = True
        Me.lblA049b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA049b.Location = New System.Drawing.Point(309, 79)
        Me.lblA049b.Name = "lblA049b"
        Me.lblA049b.Size = New System.Drawing.Size(107, 13)
        Me.lblA049b.TabIndex = 93
        Me.lblA049b.Text = "Luftaktor beim Anlauf"
        '
        'CbbxA049
        '
        Me.CbbxA049.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxA049.FormattingEnabled = True
        Me.CbbxA049.Items.AddRange(New Object() {"(0) Nicht ansteuerbar", "(1) Extern ansteuerbar"})
        Me.CbbxA049.Location = New System.Drawing.Point(55, 75)
        Me.CbbxA049.Name = "CbbxA049"
        Me.CbbxA049.Size = New System.Drawing.Size(247, HMIProcAirR2in)
        Me.CbbxA049.TabIndex = 6
        '
        'LblA048
        '
        Me.LblA048.AutoSize = True
        Me.LblA048.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA048.Location = New System.Drawing.Point(6, 52)
        Me.LblA048.Name = "LblA048"
        Me.LblA048.Size = New System.Drawing.Size(32, 13)
        Me.LblA048.TabIndex = 91
        Me.LblA048.Text = "A048"
        '
        'lblA048b
        '
        Me.lblA048b.AutoSize = True
        Me.lblA048b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA048b.Location = New System.Drawing.Point(309, 52)
        Me.lblA048b.Name = "lblA048b"
        Me.lblA048b.Size = New System.Drawing.Size(96, 13)
        Me.lblA048b.TabIndex = 90
        Me.lblA048b.Text = "Luftaktorsteuerung"
        '
        'CbBxA048_dyn
        '
        Me.CbBxA048_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA048_dyn.FormattingEnabled = True
        Me.CbBxA048_dyn.Location = New System.Drawing.Point(55, 49)
        Me.CbBxA048_dyn.Name = "CbBxA048_dyn"
        Me.CbBxA048_dyn.Size = New System.Drawing.Size(247, HMIProcAirR2in)
        Me.CbBxA048_dyn.TabIndex = 5
        '
        'LblA044
        '
        Me.LblA044.AutoSize = True
        Me.LblA044.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA044.Location = New System.Drawing.Point(482, 52)
        Me.LblA044.Name = "LblA044"
        Me.LblA044.Size = New System.Drawing.Size(32, 13)
        Me.LblA044.TabIndex = 88
        Me.LblA044.Text = "A044"
        Me.LblA044.Visible = False
        '
        'LblA042
        '
        Me.LblA042.AutoSize = True
        Me.LblA042.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA042.Location = New System.Drawing.Point(482, 25)
        Me.LblA042.Name = "LblA042"
        Me.LblA042.Size = New System.Drawing.Size(32, 13)
        Me.LblA042.TabIndex = 86
        Me.LblA042.Text = "A042"
        '
        'LblA041
        '
        Me.LblA041.AutoSize = True
        Me.LblA041.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA041.Location = New System.Drawing.Point(6, 25)
        Me.LblA041.Name = "LblA041"
        Me.LblA041.Size = New System.Drawing.Size(32, 13)
        Me.LblA041.TabIndex = 85
        Me.LblA041.Text = "A041"
        '
        'CbbxA041
        '
        Me.CbbxA041.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxA041.FormattingEnabled = True
        Me.CbbxA041.Items.AddRange(New Object() {"(0) Aus, Abfrage der Leistungen", "(1) Ein, bis Min./Max. Leistung", "(2) Ein, bis Max. Leistung", "(3) Ein, bis Min. Leistung"})
        Me.CbbxA041.Location = New System.Drawing.Point(55, 22)
        Me.CbbxA041.Name = "CbbxA041"
        Me.CbbxA041.Size = New System.Drawing.Size(247, HMIProcAirR2in)
        Me.CbbxA041.TabIndex = 1
        '
        'lblA041b
        '
        Me.lblA041b.AutoSize = True
        Me.lblA041b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA041b.Location = New System.Drawing.Point(308, 25)
        Me.lblA041b.Name = "lblA041b"
        Me.lblA041b.Size = New System.Drawing.Size(83, 13)
        Me.lblA041b.TabIndex = 25
        Me.lblA041b.Text = "Laufzeitauswahl"
        '
        'TxtBxA044
        '
        Me.TxtBxA044.Location = New System.Drawing.Point(531, 49)
        Me.TxtBxA044.Name = "TxtBxA044"
        Me.TxtBxA044.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.TxtBxA044.TabIndex = 4
        Me.TxtBxA044.Visible = False
        '
        'lblA042b
        '
        Me.lblA042b.AutoSize = True
        Me.lblA042b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA042b.Location = New System.Drawing.Point(643, 25)
        Me.lblA042b.Name = "lblA042b"
        Me.lblA042b.Size = New System.Drawing.Size(52, 13)
        Me.lblA042b.TabIndex = 33
        Me.lblA042b.Text = "s Laufzeit"
        '
        'lblA044b
        '
        Me.lblA044b.AutoSize = True
        Me.lblA044b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA044b.Location = New System.Drawing.Point(643, 52)
        Me.lblA044b.Name = "lblA044b"
        Me.lblA044b.Size = New System.Drawing.Size(165, 13)
        Me.lblA044b.TabIndex = 35
        Me.lblA044b.Text = "s Verzögerungszeit Regelfreigabe"
        Me.lblA044b.Visible = False
        '
        'TxtBxA042
        '
        Me.TxtBxA042.Location = New System.Drawing.Point(531, 22)
        Me.TxtBxA042.Name = "TxtBxA042"
        Me.TxtBxA042.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.TxtBxA042.TabIndex = 2
        '
        'GrpBxLuftVorlauf
        '
        Me.GrpBxLuftVorlauf.BackColor = System.Drawing.Color.White
        Me.GrpBxLuftVorlauf.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxLuftVorlauf.Controls.Add(Me.lblA016)
        Me.GrpBxLuftVorlauf.Controls.Add(Me.lblA016b)
        Me.GrpBxLuftVorlauf.Controls.Add(Me.cbbxA016)
        Me.GrpBxLuftVorlauf.Controls.Add(Me.lblA028)
        Me.GrpBxLuftVorlauf.Controls.Add(Me.TxtBxA028)
        Me.GrpBxLuftVorlauf.Controls.Add(Me.lblA028b)
        Me.GrpBxLuftVorlauf.Controls.Add(Me.LblA036)
        Me.GrpBxLuftVorlauf.Controls.Add(Me.TxtBxA036)
        Me.GrpBxLuftVorlauf.Controls.Add(Me.lblA036b)
        Me.GrpBxLuftVorlauf.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxLuftVorlauf.Location = New System.Drawing.Point(3, 63)
        Me.GrpBxLuftVorlauf.Name = "GrpBxLuftVorlauf"
        Me.GrpBxLuftVorlauf.Size = New System.Drawing.Size(873, 73)
        Me.GrpBxLuftVorlauf.TabIndex = 0
        Me.GrpBxLuftVorlauf.TabStop = False
        Me.GrpBxLuftVorlauf.Text = "Luftvorlauf"
        '
        'lblA016
        '
        Me.lblA016.AutoSize = True
        Me.lblA016.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA016.Location = New System.Drawing.Point(482, HMIProcAirR2in)
        Me.lblA016.Name = "lblA016"
        Me.lblA016.Size = New System.Drawing.Size(32, 13)
        Me.lblA016.TabIndex = 91
        Me.lblA016.Text = "A016"
        '
        'lblA016b
        '
        Me.lblA016b.AutoSize = True
        Me.lblA016b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA016b.Location = New System.Drawing.Point(643, HMIProcAirR2in)
        Me.lblA016b.Name = "lblA016b"
        Me.lblA016b.Size = New System.Drawing.Size(152, 13)
        Me.lblA016b.TabIndex = 90
        Me.lblA016b.Text = "Luftmangelsicherung verzögert"
        '
        'cbbxA016
        '
        Me.cbbxA016.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxA016.FormattingEnabled = True
        Me.cbbxA016.Items.AddRange(New Object() {"(0) Aus", "(1) Ein"})
        Me.cbbxA016.Location = New System.Drawing.Point(531, 18)
        Me.cbbxA016.Name = "cbbxA016"
        Me.cbbxA016.Size = New System.Drawing.Size(106, HMIProcAirR2in)
        Me.cbbxA016.TabIndex = 89
        '
        'lblA028
        '
        Me.lblA028.AutoSize = True
        Me.lblA028.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA028.Location = New System.Drawing.Point(6, 51)
        Me.lblA028.Name = "lblA028"
        Me.lblA028.Size = New System.Drawing.Size(32, 13)
        Me.lblA028.TabIndex = 88
        Me.lblA028.Text = "A028"
        Me.lblA028.Visible = False
        '
        'TxtBxA028
        '
        Me.TxtBxA028.Location = New System.Drawing.Point(55, 48)
        Me.TxtBxA028.Name = "TxtBxA028"
        Me.TxtBxA028.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.TxtBxA028.TabIndex = 0
        Me.TxtBxA028.Visible = False
        '
        'lblA028b
        '
        Me.lblA028b.AutoSize = True
        Me.lblA028b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA028b.Location = New System.Drawing.Point(167, 51)
        Me.lblA028b.Name = "lblA028b"
        Me.lblA028b.Size = New System.Drawing.Size(181, 13)
        Me.lblA028b.TabIndex = 27
        Me.lblA028b.Text = "s Luftvorlaufzeit flammenloser Betrieb"
        Me.lblA028b.Visible = False
        '
        'LblA036
        '
        Me.LblA036.AutoSize = True
        Me.LblA036.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA036.Location = New System.Drawing.Point(6, HMIProcAirR2in)
        Me.LblA036.Name = "LblA036"
        Me.LblA036.Size = New System.Drawing.Size(32, 13)
        Me.LblA036.TabIndex = 87
        Me.LblA036.Text = "A036"
        '
        'TxtBxA036
        '
        Me.TxtBxA036.Location = New System.Drawing.Point(55, 18)
        Me.TxtBxA036.Name = "TxtBxA036"
        Me.TxtBxA036.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.TxtBxA036.TabIndex = 2
        '
        'lblA036b
        '
        Me.lblA036b.AutoSize = True
        Me.lblA036b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA036b.Location = New System.Drawing.Point(167, HMIProcAirR2in)
        Me.lblA036b.Name = "lblA036b"
        Me.lblA036b.Size = New System.Drawing.Size(81, 13)
        Me.lblA036b.TabIndex = 31
        Me.lblA036b.Text = "s Luftvorlaufzeit"
        '
        'grpBxPOC
        '
        Me.grpBxPOC.BackColor = System.Drawing.Color.White
        Me.grpBxPOC.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxPOC.Controls.Add(Me.lblA060b)
        Me.grpBxPOC.Controls.Add(Me.lblA060)
        Me.grpBxPOC.Controls.Add(Me.txtBxA060)
        Me.grpBxPOC.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxPOC.Location = New System.Drawing.Point(3, 138)
        Me.grpBxPOC.Name = "grpBxPOC"
        Me.grpBxPOC.Size = New System.Drawing.Size(870, 44)
        Me.grpBxPOC.TabIndex = 1
        Me.grpBxPOC.TabStop = False
        Me.grpBxPOC.Text = "POC"
        '
        'lblA060b
        '
        Me.lblA060b.AutoSize = True
        Me.lblA060b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA060b.Location = New System.Drawing.Point(169, 16)
        Me.lblA060b.Name = "lblA060b"
        Me.lblA060b.Size = New System.Drawing.Size(86, 13)
        Me.lblA060b.TabIndex = 104
        Me.lblA060b.Text = "s POC Prüfdauer"
        '
        'lblA060
        '
        Me.lblA060.AutoSize = True
        Me.lblA060.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA060.Location = New System.Drawing.Point(3, 16)
        Me.lblA060.Name = "lblA060"
        Me.lblA060.Size = New System.Drawing.Size(32, 13)
        Me.lblA060.TabIndex = 103
        Me.lblA060.Text = "A060"
        '
        'txtBxA060
        '
        Me.txtBxA060.Location = New System.Drawing.Point(50, 13)
        Me.txtBxA060.Name = "txtBxA060"
        Me.txtBxA060.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.txtBxA060.TabIndex = 102
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.BorderColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Controls.Add(Me.CbbxA052)
        Me.GroupBox5.Controls.Add(Me.lblA059)
        Me.GroupBox5.Controls.Add(Me.lblA056)
        Me.GroupBox5.Controls.Add(Me.lblA052)
        Me.GroupBox5.Controls.Add(Me.lblA051)
        Me.GroupBox5.Controls.Add(Me.CbbxA051)
        Me.GroupBox5.Controls.Add(Me.TxtBxA059)
        Me.GroupBox5.Controls.Add(Me.lblA051b)
        Me.GroupBox5.Controls.Add(Me.lblA059b)
        Me.GroupBox5.Controls.Add(Me.CbbxA052_dyn)
        Me.GroupBox5.Controls.Add(Me.TxtBxA056)
        Me.GroupBox5.Controls.Add(Me.lblA052b)
        Me.GroupBox5.Controls.Add(Me.lblA056b)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Location = New System.Drawing.Point(3, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(870, 125)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Dichtheitskontrolle"
        '
        'CbbxA052
        '
        Me.CbbxA052.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxA052.FormattingEnabled = True
        Me.CbbxA052.Items.AddRange(New Object() {"(0) V0", "(1) V1", "(2) V2", "(3) V3", "(4) V4", "(5) V5"})
        Me.CbbxA052.Location = New System.Drawing.Point(514, 47)
        Me.CbbxA052.Name = "CbbxA052"
        Me.CbbxA052.Size = New System.Drawing.Size(153, HMIProcAirR2in)
        Me.CbbxA052.TabIndex = 92
        Me.CbbxA052.Visible = False
        '
        'lblA059
        '
        Me.lblA059.AutoSize = True
        Me.lblA059.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA059.Location = New System.Drawing.Point(3, 101)
        Me.lblA059.Name = "lblA059"
        Me.lblA059.Size = New System.Drawing.Size(32, 13)
        Me.lblA059.TabIndex = 91
        Me.lblA059.Text = "A059"
        '
        'lblA056
        '
        Me.lblA056.AutoSize = True
        Me.lblA056.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA056.Location = New System.Drawing.Point(3, 76)
        Me.lblA056.Name = "lblA056"
        Me.lblA056.Size = New System.Drawing.Size(32, 13)
        Me.lblA056.TabIndex = 90
        Me.lblA056.Text = "A056"
        '
        'lblA052
        '
        Me.lblA052.AutoSize = True
        Me.lblA052.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA052.Location = New System.Drawing.Point(3, 49)
        Me.lblA052.Name = "lblA052"
        Me.lblA052.Size = New System.Drawing.Size(32, 13)
        Me.lblA052.TabIndex = 89
        Me.lblA052.Text = "A052"
        '
        'lblA051
        '
        Me.lblA051.AutoSize = True
        Me.lblA051.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA051.Location = New System.Drawing.Point(3, HMIProcAirR2in)
        Me.lblA051.Name = "lblA051"
        Me.lblA051.Size = New System.Drawing.Size(32, 13)
        Me.lblA051.TabIndex = 88
        Me.lblA051.Text = "A051"
        '
        'CbbxA051
        '
        Me.CbbxA051.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxA051.FormattingEnabled = True
        Me.CbbxA051.Items.AddRange(New Object() {"(0) Aus", "(1) Vor Anlauf", "(2) Nach Abschaltung", "(3) Vor Anlauf und nach Abschaltung"})
        Me.CbbxA051.Location = New System.Drawing.Point(50, 18)
        Me.CbbxA051.Name = "CbbxA051"
        Me.CbbxA051.Size = New System.Drawing.Size(308, HMIProcAirR2in)
        Me.CbbxA051.TabIndex = 0
        '
        'TxtBxA059
        '
        Me.TxtBxA059.Location = New System.Drawing.Point(50, 99)
        Me.TxtBxA059.Name = "TxtBxA059"
        Me.TxtBxA059.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.TxtBxA059.TabIndex = 3
        '
        'lblA051b
        '
        Me.lblA051b.AutoSize = True
        Me.lblA051b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA051b.Location = New System.Drawing.Point(364, HMIProcAirR2in)
        Me.lblA051b.Name = "lblA051b"
        Me.lblA051b.Size = New System.Drawing.Size(135, 13)
        Me.lblA051b.TabIndex = 39
        Me.lblA051b.Text = "Ventilüberwachungssystem"
        '
        'lblA059b
        '
        Me.lblA059b.AutoSize = True
        Me.lblA059b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA059b.Location = New System.Drawing.Point(169, 102)
        Me.lblA059b.Name = "lblA059b"
        Me.lblA059b.Size = New System.Drawing.Size(107, 13)
        Me.lblA059b.TabIndex = 51
        Me.lblA059b.Text = "s Ventilöffnungszeit 1"
        '
        'CbbxA052_dyn
        '
        Me.CbbxA052_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxA052_dyn.Enabled = False
        Me.CbbxA052_dyn.FormattingEnabled = True
        Me.CbbxA052_dyn.Location = New System.Drawing.Point(50, 46)
        Me.CbbxA052_dyn.Name = "CbbxA052_dyn"
        Me.CbbxA052_dyn.Size = New System.Drawing.Size(308, HMIProcAirR2in)
        Me.CbbxA052_dyn.TabIndex = 1
        '
        'TxtBxA056
        '
        Me.TxtBxA056.Location = New System.Drawing.Point(50, 73)
        Me.TxtBxA056.Name = "TxtBxA056"
        Me.TxtBxA056.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.TxtBxA056.TabIndex = 2
        '
        'lblA052b
        '
        Me.lblA052b.AutoSize = True
        Me.lblA052b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA052b.Location = New System.Drawing.Point(364, 49)
        Me.lblA052b.Name = "lblA052b"
        Me.lblA052b.Size = New System.Drawing.Size(100, 13)
        Me.lblA052b.TabIndex = 41
        Me.lblA052b.Text = "Abblaseventil (VPS)"
        '
        'lblA056b
        '
        Me.lblA056b.AutoSize = True
        Me.lblA056b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA056b.Location = New System.Drawing.Point(169, 76)
        Me.lblA056b.Name = "lblA056b"
        Me.lblA056b.Size = New System.Drawing.Size(78, 13)
        Me.lblA056b.TabIndex = 47
        Me.lblA056b.Text = "s Messzeit Vp1"
        '
        'grpBxSensor
        '
        Me.grpBxSensor.BackColor = System.Drawing.Color.White
        Me.grpBxSensor.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxSensor.Controls.Add(Me.CbBxA101)
        Me.grpBxSensor.Controls.Add(Me.CbBxA102)
        Me.grpBxSensor.Controls.Add(Me.CbBxA103)
        Me.grpBxSensor.Controls.Add(Me.lblA101)
        Me.grpBxSensor.Controls.Add(Me.lblA101b)
        Me.grpBxSensor.Controls.Add(Me.CbBxA101_dyn)
        Me.grpBxSensor.Controls.Add(Me.lblA102)
        Me.grpBxSensor.Controls.Add(Me.lblA102b)
        Me.grpBxSensor.Controls.Add(Me.CbBxA102_dyn)
        Me.grpBxSensor.Controls.Add(Me.lblA103)
        Me.grpBxSensor.Controls.Add(Me.lblA103b)
        Me.grpBxSensor.Controls.Add(Me.CbBxA103_dyn)
        Me.grpBxSensor.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxSensor.Location = New System.Drawing.Point(3, 337)
        Me.grpBxSensor.Name = "grpBxSensor"
        Me.grpBxSensor.Size = New System.Drawing.Size(867, 105)
        Me.grpBxSensor.TabIndex = 3
        Me.grpBxSensor.TabStop = False
        Me.grpBxSensor.Text = "Sensorik"
        Me.grpBxSensor.Visible = False
        '
        'CbBxA101
        '
        Me.CbBxA101.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA101.FormattingEnabled = True
        Me.CbBxA101.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) LDW Spül", "(2) LDW Stufe1", "(3) LDW Spül&Stufe1", "(4) LDW Stufe2", "(5) LDW Spül&Stufe2", "(6) LDW Stufe1&Stufe2", "(7) LDW Spül&Stufe1&Stufe2", "(8) LDW Flammenlos", "(9) LDW Spül&Flammenlos", "(10) LDW Stufe1&Flammenlos", "(11) LDW Spül&Stufe1&Flammenlos", "(12) LDW Stufe2&Flammenlos", "(13) LDW Spül&Stufe2&Flammenlos", "(14) LDW Stufe1&2&Flammenlos", "(15) LDW Spül&Stufe1&2&Flammlos", "(16) Keine Funktion", "(17) Keine Funktion", "(18) Keine Funktion", "(19) Keine Funktion", "(20) Keine Funktion", "(21) Keine Funktion", "(22) Keine Funktion", "(23) Keine Funktion", "(24) Keine Funktion", "(25) Keine Funktion", "(26) Keine Funktion", "(27) Keine Funktion", "(28) Keine Funktion", "(29) Keine Funktion", "(30) Keine Funktion", "(31) Keine Funktion", "(32) LDW Extern Low", "(33) LDW Extern Low&Spül", "(34) LDW Extern High", "(35) LDW Extern High&Spül", "(36) LDW Extern Low&High", "(37) LDW Extern Low&High&Spül", "(38) Keine Funktion", "(39) Keine Funktion", "(40) Keine Funktion", "(41) Keine Funktion", "(42) Keine Funktion", "(43) Keine Funktion", "(44) Keine Funktion", "(45) Keine Funktion", "(46) Keine Funktion", "(47) Keine Funktion", "(48) POC V1", "(49) POC V2", "(50) POC V3", "(51) POC V4", "(52) POC V5", "(53) TC", "(54) GDW Flammenbetrieb", "(55) GDW Betrieb flammenlos", "(56) GDW Betrieb"})
        Me.CbBxA101.Location = New System.Drawing.Point(482, HMIProcAirR1in)
        Me.CbBxA101.Name = "CbBxA101"
        Me.CbBxA101.Size = New System.Drawing.Size(77, HMIProcAirR2in)
        Me.CbBxA101.TabIndex = 97
        Me.CbBxA101.Visible = False
        '
        'CbBxA102
        '
        Me.CbBxA102.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA102.FormattingEnabled = True
        Me.CbBxA102.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) LDW Spül", "(2) LDW Stufe1", "(3) LDW Spül&Stufe1", "(4) LDW Stufe2", "(5) LDW Spül&Stufe2", "(6) LDW Stufe1&Stufe2", "(7) LDW Spül&Stufe1&Stufe2", "(8) LDW Flammenlos", "(9) LDW Spül&Flammenlos", "(10) LDW Stufe1&Flammenlos", "(11) LDW Spül&Stufe1&Flammenlos", "(12) LDW Stufe2&Flammenlos", "(13) LDW Spül&Stufe2&Flammenlos", "(14) LDW Stufe1&2&Flammenlos", "(15) LDW Spül&Stufe1&2&Flammlos", "(16) Keine Funktion", "(17) Keine Funktion", "(18) Keine Funktion", "(19) Keine Funktion", "(20) Keine Funktion", "(21) Keine Funktion", "(22) Keine Funktion", "(23) Keine Funktion", "(24) Keine Funktion", "(25) Keine Funktion", "(26) Keine Funktion", "(27) Keine Funktion", "(28) Keine Funktion", "(29) Keine Funktion", "(30) Keine Funktion", "(31) Keine Funktion", "(32) LDW Extern Low", "(33) LDW Extern Low&Spül", "(34) LDW Extern High", "(35) LDW Extern High&Spül", "(36) LDW Extern Low&High", "(37) LDW Extern Low&High&Spül", "(38) Keine Funktion", "(39) Keine Funktion", "(40) Keine Funktion", "(41) Keine Funktion", "(42) Keine Funktion", "(43) Keine Funktion", "(44) Keine Funktion", "(45) Keine Funktion", "(46) Keine Funktion", "(47) Keine Funktion", "(48) POC V1", "(49) POC V2", "(50) POC V3", "(51) POC V4", "(52) POC V5", "(53) TC", "(54) GDW Flammenbetrieb", "(55) GDW Betrieb flammenlos", "(56) GDW Betrieb"})
        Me.CbBxA102.Location = New System.Drawing.Point(482, 47)
        Me.CbBxA102.Name = "CbBxA102"
        Me.CbBxA102.Size = New System.Drawing.Size(77, HMIProcAirR2in)
        Me.CbBxA102.TabIndex = 96
        Me.CbBxA102.Visible = False
        '
        'CbBxA103
        '
        Me.CbBxA103.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA103.FormattingEnabled = True
        Me.CbBxA103.Items.AddRange(New Object() {"(0) Keine Funktion", "(1) LDW Spül", "(2) LDW Stufe1", "(3) LDW Spül&Stufe1", "(4) LDW Stufe2", "(5) LDW Spül&Stufe2", "(6) LDW Stufe1&Stufe2", "(7) LDW Spül&Stufe1&Stufe2", "(8) LDW Flammenlos", "(9) LDW Spül&Flammenlos", "(10) LDW Stufe1&Flammenlos", "(11) LDW Spül&Stufe1&Flammenlos", "(12) LDW Stufe2&Flammenlos", "(13) LDW Spül&Stufe2&Flammenlos", "(14) LDW Stufe1&2&Flammenlos", "(15) LDW Spül&Stufe1&2&Flammlos", "(16) Keine Funktion", "(17) Keine Funktion", "(18) Keine Funktion", "(19) Keine Funktion", "(20) Keine Funktion", "(21) Keine Funktion", "(22) Keine Funktion", "(23) Keine Funktion", "(24) Keine Funktion", "(25) Keine Funktion", "(26) Keine Funktion", "(27) Keine Funktion", "(28) Keine Funktion", "(29) Keine Funktion", "(30) Keine Funktion", "(31) Keine Funktion", "(32) LDW Extern Low", "(33) LDW Extern Low&Spül", "(34) LDW Extern High", "(35) LDW Extern High&Spül", "(36) LDW Extern Low&High", "(37) LDW Extern Low&High&Spül", "(38) Keine Funktion", "(39) Keine Funktion", "(40) Keine Funktion", "(41) Keine Funktion", "(42) Keine Funktion", "(43) Keine Funktion", "(44) Keine Funktion", "(45) Keine Funktion", "(46) Keine Funktion", "(47) Keine Funktion", "(48) POC V1", "(49) POC V2", "(50) POC V3", "(51) POC V4", "(52) POC V5", "(53) TC", "(54) GDW Flammenbetrieb", "(55) GDW Betrieb flammenlos", "(56) GDW Betrieb"})
        Me.CbBxA103.Location = New System.Drawing.Point(482, 74)
        Me.CbBxA103.Name = "CbBxA103"
        Me.CbBxA103.Size = New System.Drawing.Size(77, HMIProcAirR2in)
        Me.CbBxA103.TabIndex = 95
        Me.CbBxA103.Visible = False
        '
        'lblA101
        '
        Me.lblA101.AutoSize = True
        Me.lblA101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA101.Location = New System.Drawing.Point(6, 22)
        Me.lblA101.Name = "lblA101"
        Me.lblA101.Size = New System.Drawing.Size(32, 13)
        Me.lblA101.TabIndex = 92
        Me.lblA101.Text = "A101"
        '
        'lblA101b
        '
        Me.lblA101b.AutoSize = True
        Me.lblA101b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA101b.Location = New System.Drawing.Point(363, 22)
        Me.lblA101b.Name = "lblA101b"
        Me.lblA101b.Size = New System.Drawing.Size(49, 13)
        Me.lblA101b.TabIndex = 91
        Me.lblA101b.Text = "Sensor 1"
        '
        'CbBxA101_dyn
        '
        Me.CbBxA101_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA101_dyn.FormattingEnabled = True
        Me.CbBxA101_dyn.Location = New System.Drawing.Point(49, 19)
        Me.CbBxA101_dyn.Name = "CbBxA101_dyn"
        Me.CbBxA101_dyn.Size = New System.Drawing.Size(308, HMIProcAirR2in)
        Me.CbBxA101_dyn.TabIndex = 90
        '
        'lblA102
        '
        Me.lblA102.AutoSize = True
        Me.lblA102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA102.Location = New System.Drawing.Point(6, 49)
        Me.lblA102.Name = "lblA102"
        Me.lblA102.Size = New System.Drawing.Size(32, 13)
        Me.lblA102.TabIndex = 89
        Me.lblA102.Text = "A102"
        '
        'lblA102b
        '
        Me.lblA102b.AutoSize = True
        Me.lblA102b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA102b.Location = New System.Drawing.Point(363, 49)
        Me.lblA102b.Name = "lblA102b"
        Me.lblA102b.Size = New System.Drawing.Size(49, 13)
        Me.lblA102b.TabIndex = 88
        Me.lblA102b.Text = "Sensor 2"
        '
        'CbBxA102_dyn
        '
        Me.CbBxA102_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA102_dyn.FormattingEnabled = True
        Me.CbBxA102_dyn.Location = New System.Drawing.Point(49, 46)
        Me.CbBxA102_dyn.Name = "CbBxA102_dyn"
        Me.CbBxA102_dyn.Size = New System.Drawing.Size(308, HMIProcAirR2in)
        Me.CbBxA102_dyn.TabIndex = 87
        '
        'lblA103
        '
        Me.lblA103.AutoSize = True
        Me.lblA103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA103.Location = New System.Drawing.Point(6, 76)
        Me.lblA103.Name = "lblA103"
        Me.lblA103.Size = New System.Drawing.Size(32, 13)
        Me.lblA103.TabIndex = 86
        Me.lblA103.Text = "A103"
        '
        'lblA103b
        '
        Me.lblA103b.AutoSize = True
        Me.lblA103b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA103b.Location = New System.Drawing.Point(363, 76)
        Me.lblA103b.Name = "lblA103b"
        Me.lblA103b.Size = New System.Drawing.Size(49, 13)
        Me.lblA103b.TabIndex = 85
        Me.lblA103b.Text = "Sensor 3"
        '
        'CbBxA103_dyn
        '
        Me.CbBxA103_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA103_dyn.FormattingEnabled = True
        Me.CbBxA103_dyn.Location = New System.Drawing.Point(49, 73)
        Me.CbBxA103_dyn.Name = "CbBxA103_dyn"
        Me.CbBxA103_dyn.Size = New System.Drawing.Size(308, HMIProcAirR2in)
        Me.CbBxA103_dyn.TabIndex = 84
        '
        'grpBxSignals
        '
        Me.grpBxSignals.BackColor = System.Drawing.Color.White
        Me.grpBxSignals.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxSignals.Controls.Add(Me.CbBxA086)
        Me.grpBxSignals.Controls.Add(Me.CbBxA085)
        Me.grpBxSignals.Controls.Add(Me.CbBxA087)
        Me.grpBxSignals.Controls.Add(Me.CbBxA088)
        Me.grpBxSignals.Controls.Add(Me.CbBxA089)
        Me.grpBxSignals.Controls.Add(Me.lblA086)
        Me.grpBxSignals.Controls.Add(Me.cbbxA086_dyn)
        Me.grpBxSignals.Controls.Add(Me.lblA086b)
        Me.grpBxSignals.Controls.Add(Me.LblA085)
        Me.grpBxSignals.Controls.Add(Me.CbBxA085_dyn)
        Me.grpBxSignals.Controls.Add(Me.lblA085b)
        Me.grpBxSignals.Controls.Add(Me.lblA089)
        Me.grpBxSignals.Controls.Add(Me.lblA088)
        Me.grpBxSignals.Controls.Add(Me.lblA087)
        Me.grpBxSignals.Controls.Add(Me.CbBxA087_dyn)
        Me.grpBxSignals.Controls.Add(Me.lblA087b)
        Me.grpBxSignals.Controls.Add(Me.CbBxA088_dyn)
        Me.grpBxSignals.Controls.Add(Me.lblA088b)
        Me.grpBxSignals.Controls.Add(Me.CbBxA089_dyn)
        Me.grpBxSignals.Controls.Add(Me.lblA089b)
        Me.grpBxSignals.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxSignals.Location = New System.Drawing.Point(3, 6)
        Me.grpBxSignals.Name = "grpBxSignals"
        Me.grpBxSignals.Size = New System.Drawing.Size(867, 161)
        Me.grpBxSignals.TabIndex = 2
        Me.grpBxSignals.TabStop = False
        Me.grpBxSignals.Text = "Signalzuweisung"
        '
        'CbBxA086
        '
        Me.CbBxA086.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA086.FormattingEnabled = True
        Me.CbBxA086.Items.AddRange(New Object() {"(0) Aus", "(1) Über Safety-Link", "(2) Über Klemme", "(3) NFS Feldbus", "(4) Bus oder Klemme", "(5) Bus und Klemme"})
        Me.CbBxA086.Location = New System.Drawing.Point(531, 132)
        Me.CbBxA086.Name = "CbBxA086"
        Me.CbBxA086.Size = New System.Drawing.Size(241, HMIProcAirR2in)
        Me.CbBxA086.TabIndex = 105
        Me.CbBxA086.Visible = False
        '
        'CbBxA085
        '
        Me.CbBxA085.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA085.FormattingEnabled = True
        Me.CbBxA085.Items.AddRange(New Object() {"(0) Aus", "(1) Über Safety-Link", "(2) Über Klemme", "(3) NFS Feldbus", "(4) Bus oder Klemme", "(5) Bus und Klemme"})
        Me.CbBxA085.Location = New System.Drawing.Point(531, 25)
        Me.CbBxA085.Name = "CbBxA085"
        Me.CbBxA085.Size = New System.Drawing.Size(241, HMIProcAirR2in)
        Me.CbBxA085.TabIndex = 101
        Me.CbBxA085.Visible = False
        '
        'CbBxA087
        '
        Me.CbBxA087.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA087.FormattingEnabled = True
        Me.CbBxA087.Items.AddRange(New Object() {"(0) Aus", "(1) Über Safety-Link", "(2) Über Klemme", "(3) NFS Feldbus", "(4) Bus oder Klemme", "(5) Bus und Klemme"})
        Me.CbBxA087.Location = New System.Drawing.Point(531, 51)
        Me.CbBxA087.Name = "CbBxA087"
        Me.CbBxA087.Size = New System.Drawing.Size(241, HMIProcAirR2in)
        Me.CbBxA087.TabIndex = 102
        Me.CbBxA087.Visible = False
        '
        'CbBxA088
        '
        Me.CbBxA088.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA088.FormattingEnabled = True
        Me.CbBxA088.Items.AddRange(New Object() {"(0) Aus", "(1) Über Safety-Link", "(2) Über Klemme", "(3) NFS Feldbus", "(4) Bus oder Klemme", "(5) Bus und Klemme"})
        Me.CbBxA088.Location = New System.Drawing.Point(531, 78)
        Me.CbBxA088.Name = "CbBxA088"
        Me.CbBxA088.Size = New System.Drawing.Size(241, HMIProcAirR2in)
        Me.CbBxA088.TabIndex = 103
        Me.CbBxA088.Visible = False
        '
        'CbBxA089
        '
        Me.CbBxA089.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA089.FormattingEnabled = True
        Me.CbBxA089.Items.AddRange(New Object() {"(0) Aus", "(1) Über Safety-Link", "(2) Über Klemme", "(3) NFS Feldbus", "(4) Bus oder Klemme", "(5) Bus und Klemme"})
        Me.CbBxA089.Location = New System.Drawing.Point(531, 105)
        Me.CbBxA089.Name = "CbBxA089"
        Me.CbBxA089.Size = New System.Drawing.Size(241, HMIProcAirR2in)
        Me.CbBxA089.TabIndex = 104
        Me.CbBxA089.Visible = False
        '
        'lblA086
        '
        Me.lblA086.AutoSize = True
        Me.lblA086.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA086.Location = New System.Drawing.Point(6, 131)
        Me.lblA086.Name = "lblA086"
        Me.lblA086.Size = New System.Drawing.Size(32, 13)
        Me.lblA086.TabIndex = 100
        Me.lblA086.Text = "A086"
        '
        'cbbxA086_dyn
        '
        Me.cbbxA086_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxA086_dyn.FormattingEnabled = True
        Me.cbbxA086_dyn.Location = New System.Drawing.Point(49, 128)
        Me.cbbxA086_dyn.Name = "cbbxA086_dyn"
        Me.cbbxA086_dyn.Size = New System.Drawing.Size(308, HMIProcAirR2in)
        Me.cbbxA086_dyn.TabIndex = 98
        '
        'lblA086b
        '
        Me.lblA086b.AutoSize = True
        Me.lblA086b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA086b.Location = New System.Drawing.Point(363, 131)
        Me.lblA086b.Name = "lblA086b"
        Me.lblA086b.Size = New System.Drawing.Size(85, 13)
        Me.lblA086b.TabIndex = 99
        Me.lblA086b.Text = "Signal Pre-FLOX"
        '
        'LblA085
        '
        Me.LblA085.AutoSize = True
        Me.LblA085.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA085.Location = New System.Drawing.Point(6, 25)
        Me.LblA085.Name = "LblA085"
        Me.LblA085.Size = New System.Drawing.Size(32, 13)
        Me.LblA085.TabIndex = 97
        Me.LblA085.Text = "A085"
        Me.LblA085.Visible = False
        '
        'CbBxA085_dyn
        '
        Me.CbBxA085_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA085_dyn.FormattingEnabled = True
        Me.CbBxA085_dyn.Location = New System.Drawing.Point(49, HMIProcAirR2in)
        Me.CbBxA085_dyn.Name = "CbBxA085_dyn"
        Me.CbBxA085_dyn.Size = New System.Drawing.Size(308, HMIProcAirR2in)
        Me.CbBxA085_dyn.TabIndex = 0
        Me.CbBxA085_dyn.Visible = False
        '
        'lblA085b
        '
        Me.lblA085b.AutoSize = True
        Me.lblA085b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA085b.Location = New System.Drawing.Point(363, 25)
        Me.lblA085b.Name = "lblA085b"
        Me.lblA085b.Size = New System.Drawing.Size(115, 13)
        Me.lblA085b.TabIndex = 96
        Me.lblA085b.Text = "Signal Sicherheitskette"
        Me.lblA085b.Visible = False
        '
        'lblA089
        '
        Me.lblA089.AutoSize = True
        Me.lblA089.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA089.Location = New System.Drawing.Point(6, 104)
        Me.lblA089.Name = "lblA089"
        Me.lblA089.Size = New System.Drawing.Size(32, 13)
        Me.lblA089.TabIndex = 90
        Me.lblA089.Text = "A089"
        '
        'lblA088
        '
        Me.lblA088.AutoSize = True
        Me.lblA088.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA088.Location = New System.Drawing.Point(6, 78)
        Me.lblA088.Name = "lblA088"
        Me.lblA088.Size = New System.Drawing.Size(32, 13)
        Me.lblA088.TabIndex = 89
        Me.lblA088.Text = "A088"
        '
        'lblA087
        '
        Me.lblA087.AutoSize = True
        Me.lblA087.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA087.Location = New System.Drawing.Point(6, 51)
        Me.lblA087.Name = "lblA087"
        Me.lblA087.Size = New System.Drawing.Size(32, 13)
        Me.lblA087.TabIndex = 88
        Me.lblA087.Text = "A087"
        '
        'CbBxA087_dyn
        '
        Me.CbBxA087_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA087_dyn.FormattingEnabled = True
        Me.CbBxA087_dyn.Location = New System.Drawing.Point(49, 47)
        Me.CbBxA087_dyn.Name = "CbBxA087_dyn"
        Me.CbBxA087_dyn.Size = New System.Drawing.Size(308, HMIProcAirR2in)
        Me.CbBxA087_dyn.TabIndex = 1
        '
        'lblA087b
        '
        Me.lblA087b.AutoSize = True
        Me.lblA087b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA087b.Location = New System.Drawing.Point(363, 51)
        Me.lblA087b.Name = "lblA087b"
        Me.lblA087b.Size = New System.Drawing.Size(78, 13)
        Me.lblA087b.TabIndex = 59
        Me.lblA087b.Text = "Signal Spülung"
        '
        'CbBxA088_dyn
        '
        Me.CbBxA088_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA088_dyn.FormattingEnabled = True
        Me.CbBxA088_dyn.Location = New System.Drawing.Point(49, 74)
        Me.CbBxA088_dyn.Name = "CbBxA088_dyn"
        Me.CbBxA088_dyn.Size = New System.Drawing.Size(308, HMIProcAirR2in)
        Me.CbBxA088_dyn.TabIndex = 2
        '
        'lblA088b
        '
        Me.lblA088b.AutoSize = True
        Me.lblA088b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA088b.Location = New System.Drawing.Point(363, 78)
        Me.lblA088b.Name = "lblA088b"
        Me.lblA088b.Size = New System.Drawing.Size(151, 13)
        Me.lblA088b.TabIndex = 61
        Me.lblA088b.Text = "Signal Hochtemperatur Betrieb"
        '
        'CbBxA089_dyn
        '
        Me.CbBxA089_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA089_dyn.FormattingEnabled = True
        Me.CbBxA089_dyn.Location = New System.Drawing.Point(49, 101)
        Me.CbBxA089_dyn.Name = "CbBxA089_dyn"
        Me.CbBxA089_dyn.Size = New System.Drawing.Size(308, HMIProcAirR2in)
        Me.CbBxA089_dyn.TabIndex = 3
        '
        'lblA089b
        '
        Me.lblA089b.AutoSize = True
        Me.lblA089b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA089b.Location = New System.Drawing.Point(363, 104)
        Me.lblA089b.Name = "lblA089b"
        Me.lblA089b.Size = New System.Drawing.Size(135, 13)
        Me.lblA089b.TabIndex = 63
        Me.lblA089b.Text = "Signal Startbedingung LDS"
        '
        'grpBxManMode
        '
        Me.grpBxManMode.BackColor = System.Drawing.Color.White
        Me.grpBxManMode.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxManMode.Controls.Add(Me.LblA067)
        Me.grpBxManMode.Controls.Add(Me.lblA067b)
        Me.grpBxManMode.Controls.Add(Me.CbbxA067)
        Me.grpBxManMode.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxManMode.Location = New System.Drawing.Point(3, 284)
        Me.grpBxManMode.Name = "grpBxManMode"
        Me.grpBxManMode.Size = New System.Drawing.Size(867, 47)
        Me.grpBxManMode.TabIndex = 1
        Me.grpBxManMode.TabStop = False
        Me.grpBxManMode.Text = "Handbetrieb"
        '
        'LblA067
        '
        Me.LblA067.AutoSize = True
        Me.LblA067.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA067.Location = New System.Drawing.Point(6, HMIProcAirR2in)
        Me.LblA067.Name = "LblA067"
        Me.LblA067.Size = New System.Drawing.Size(32, 13)
        Me.LblA067.TabIndex = 94
        Me.LblA067.Text = "A067"
        '
        'lblA067b
        '
        Me.lblA067b.AutoSize = True
        Me.lblA067b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA067b.Location = New System.Drawing.Point(363, HMIProcAirR2in)
        Me.lblA067b.Name = "lblA067b"
        Me.lblA067b.Size = New System.Drawing.Size(133, 13)
        Me.lblA067b.TabIndex = 59
        Me.lblA067b.Text = "Betriebsdauer Handbetrieb"
        '
        'CbbxA067
        '
        Me.CbbxA067.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxA067.FormattingEnabled = True
        Me.CbbxA067.Items.AddRange(New Object() {"(0) Unbegrenzt", "(1) 5 Minuten"})
        Me.CbbxA067.Location = New System.Drawing.Point(49, 18)
        Me.CbbxA067.Name = "CbbxA067"
        Me.CbbxA067.Size = New System.Drawing.Size(308, HMIProcAirR2in)
        Me.CbbxA067.TabIndex = 0
        '
        'grpBxOpBehave
        '
        Me.grpBxOpBehave.BackColor = System.Drawing.Color.White
        Me.grpBxOpBehave.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxOpBehave.Controls.Add(Me.lblA063)
        Me.grpBxOpBehave.Controls.Add(Me.TxtBxWSMinBrenn)
        Me.grpBxOpBehave.Controls.Add(Me.lblA063b)
        Me.grpBxOpBehave.Controls.Add(Me.lblA161)
        Me.grpBxOpBehave.Controls.Add(Me.txtBxA161)
        Me.grpBxOpBehave.Controls.Add(Me.lblA161b)
        Me.grpBxOpBehave.Controls.Add(Me.lblA162)
        Me.grpBxOpBehave.Controls.Add(Me.txtBxA162)
        Me.grpBxOpBehave.Controls.Add(Me.lblA162b)
        Me.grpBxOpBehave.Controls.Add(Me.LblA062)
        Me.grpBxOpBehave.Controls.Add(Me.LblA061)
        Me.grpBxOpBehave.Controls.Add(Me.TxtBxA061)
        Me.grpBxOpBehave.Controls.Add(Me.lblA061b)
    End Sub

End Class
