Partial Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form

    Friend WithEvents GrpBxP28 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl28 As System.Windows.Forms.Label
    Friend WithEvents TxtBxP28 As System.Windows.Forms.TextBox
    Friend WithEvents LblP28 As System.Windows.Forms.Label
    Friend WithEvents TbPgTC As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl59 As System.Windows.Forms.Label
    Friend WithEvents Lbl56 As System.Windows.Forms.Label
    Friend WithEvents Lbl52 As System.Windows.Forms.Label
    Friend WithEvents Lbl51 As System.Windows.Forms.Label
    Friend WithEvents CbbxP51 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtBxP59 As System.Windows.Forms.TextBox
    Friend WithEvents LblP51 As System.Windows.Forms.Label
    Friend WithEvents LblP59 As System.Windows.Forms.Label
    Friend WithEvents CbbxP52 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtBxP56 As System.Windows.Forms.TextBox
    Friend WithEvents LblP52 As System.Windows.Forms.Label
    Friend WithEvents LblP56 As System.Windows.Forms.Label
    Friend WithEvents TbPgCommon As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl75 As System.Windows.Forms.Label
    Friend WithEvents Lbl80 As System.Windows.Forms.Label
    Friend WithEvents CbbxP75 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP75 As System.Windows.Forms.Label
    Friend WithEvents CbbxP80 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP80 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl68 As System.Windows.Forms.Label
    Friend WithEvents CbBxP68 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP68 As System.Windows.Forms.Label
    Friend WithEvents Lbl73 As System.Windows.Forms.Label
    Friend WithEvents Lbl72 As System.Windows.Forms.Label
    Friend WithEvents Lbl71 As System.Windows.Forms.Label
    Friend WithEvents Lbl70 As System.Windows.Forms.Label
    Friend WithEvents Lbl69 As System.Windows.Forms.Label
    Friend WithEvents CbbxP69 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP69 As System.Windows.Forms.Label
    Friend WithEvents CbbxP70 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP70 As System.Windows.Forms.Label
    Friend WithEvents CbbxP71 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP71 As System.Windows.Forms.Label
    Friend WithEvents CbbxP72 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP72 As System.Windows.Forms.Label
    Friend WithEvents CbbxP73 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP73 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl67 As System.Windows.Forms.Label
    Friend WithEvents LblP67 As System.Windows.Forms.Label
    Friend WithEvents CbbxP67 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CbBxP64 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl64 As System.Windows.Forms.Label
    Friend WithEvents LblP64 As System.Windows.Forms.Label
    Friend WithEvents Lbl62 As System.Windows.Forms.Label
    Friend WithEvents Lbl61 As System.Windows.Forms.Label
    Friend WithEvents TxtBxP61 As System.Windows.Forms.TextBox
    Friend WithEvents LblP61 As System.Windows.Forms.Label
    Friend WithEvents TxtBxP62 As System.Windows.Forms.TextBox
    Friend WithEvents LblP62 As System.Windows.Forms.Label
    Friend WithEvents TbPgExtras As System.Windows.Forms.TabPage
    Friend WithEvents GrpBxDevicename As System.Windows.Forms.GroupBox
    Friend WithEvents LblKundenName As System.Windows.Forms.Label
    Friend WithEvents TxtBxKundenName As System.Windows.Forms.TextBox
    Friend WithEvents BtnWriteKdName As System.Windows.Forms.Button
    Friend WithEvents BtnReadKdName As System.Windows.Forms.Button
    Friend WithEvents GrpBxHWParas As System.Windows.Forms.GroupBox
    Friend WithEvents BtnWriteHWParas As System.Windows.Forms.Button
    Friend WithEvents LblFw As System.Windows.Forms.Label
    Friend WithEvents CbBxFW As System.Windows.Forms.ComboBox
    Friend WithEvents BtnHWConfig As System.Windows.Forms.Button
    Friend WithEvents LblHWPara8 As System.Windows.Forms.Label
    Friend WithEvents TxtBxHWPara8 As System.Windows.Forms.TextBox
    Friend WithEvents LblHWPara7 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara7 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWParasStr As System.Windows.Forms.Label
    Friend WithEvents BtnReadHWParas As System.Windows.Forms.Button
    Friend WithEvents LblHWPara6 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara6 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWPara5 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara5 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWPara4 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara4 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWPara3 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara3 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWPara2 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara2 As System.Windows.Forms.ComboBox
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
    Friend WithEvents TbPgBusmodul As System.Windows.Forms.TabPage
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TxtBxCodierschalter As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtBxNetworkname As System.Windows.Forms.TextBox
    Friend WithEvents ProcessValues As System.Windows.Forms.TabPage
    Friend WithEvents LblRestlaufzeit As System.Windows.Forms.Label
    Friend WithEvents TxtBxRestlaufzeit As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxProcessP73 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxProcessP72 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxProcessP71 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxProcessP70 As System.Windows.Forms.TextBox
    Friend WithEvents RTBxAnzeige As System.Windows.Forms.RichTextBox
    Friend WithEvents TxtBxFlammenstrom2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxFlammenstrom As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxProcessP69 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GrpBxHB As System.Windows.Forms.GroupBox
    Friend WithEvents ChkBxFreigabeButtons As System.Windows.Forms.CheckBox
    Friend WithEvents CbBxKlappeJust As System.Windows.Forms.ComboBox
    Friend WithEvents ChkBxDownDown As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxUpDown As System.Windows.Forms.CheckBox
    Friend WithEvents GrpBxHBModeSoll As System.Windows.Forms.GroupBox
    Friend WithEvents RBtnEingaengeSimulieren As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnKlappeJustieren As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnAnlaufAnsteuern As System.Windows.Forms.RadioButton
    Friend WithEvents BtnHBReset As System.Windows.Forms.Button
    Friend WithEvents BtnHBDown As System.Windows.Forms.Button
    Friend WithEvents BtnHBUp As System.Windows.Forms.Button
    Friend WithEvents BtnHBBack As System.Windows.Forms.Button
    Friend WithEvents BtnHBOK As System.Windows.Forms.Button
    Friend WithEvents BtnDeactivateHB As System.Windows.Forms.Button
    Friend WithEvents BtnActivateHB As System.Windows.Forms.Button
    Friend WithEvents GrpBxProcess As System.Windows.Forms.GroupBox
    Friend WithEvents TxtBxCOMAccess As System.Windows.Forms.TextBox
    Friend WithEvents CbBxHBStep As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.GrpBxP28.Location = New System.Drawing.Point(3, 7)
        Me.GrpBxP28.Name = "GrpBxP28"
        Me.GrpBxP28.Size = New System.Drawing.Size(829, 50)
        Me.GrpBxP28.TabIndex = 0
        Me.GrpBxP28.TabStop = False
        Me.GrpBxP28.Text = "Gebläse"
        Me.Lbl28.AutoSize = True
        Me.Lbl28.Location = New System.Drawing.Point(6, 22)
        Me.Lbl28.Name = "Lbl28"
        Me.Lbl28.Size = New System.Drawing.Size(26, 13)
        Me.Lbl28.TabIndex = 88
        Me.Lbl28.Text = "P28"
        Me.TxtBxP28.Location = New System.Drawing.Point(55, 18)
        Me.TxtBxP28.Name = "TxtBxP28"
        Me.TxtBxP28.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP28.TabIndex = 0
        Me.LblP28.AutoSize = True
        Me.LblP28.Location = New System.Drawing.Point(186, 22)
        Me.LblP28.Name = "LblP28"
        Me.LblP28.Size = New System.Drawing.Size(116, 13)
        Me.LblP28.TabIndex = 27
        Me.LblP28.Text = "s Luftvorlaufzeit Menox"
        Me.TbPgTC.Controls.Add(Me.GroupBox5)
        Me.TbPgTC.Location = New System.Drawing.Point(4, 22)
        Me.TbPgTC.Name = "TbPgTC"
        Me.TbPgTC.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgTC.Size = New System.Drawing.Size(838, 526)
        Me.TbPgTC.TabIndex = 3
        Me.TbPgTC.Text = "TC"
        Me.TbPgTC.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.Lbl59)
        Me.GroupBox5.Controls.Add(Me.Lbl56)
        Me.GroupBox5.Controls.Add(Me.Lbl52)
        Me.GroupBox5.Controls.Add(Me.Lbl51)
        Me.GroupBox5.Controls.Add(Me.CbbxP51)
        Me.GroupBox5.Controls.Add(Me.TxtBxP59)
        Me.GroupBox5.Controls.Add(Me.LblP51)
        Me.GroupBox5.Controls.Add(Me.LblP59)
        Me.GroupBox5.Controls.Add(Me.CbbxP52)
        Me.GroupBox5.Controls.Add(Me.TxtBxP56)
        Me.GroupBox5.Controls.Add(Me.LblP52)
        Me.GroupBox5.Controls.Add(Me.LblP56)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(829, 134)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.Lbl59.AutoSize = True
        Me.Lbl59.Location = New System.Drawing.Point(18, 102)
        Me.Lbl59.Name = "Lbl59"
        Me.Lbl59.Size = New System.Drawing.Size(26, 13)
        Me.Lbl59.TabIndex = 91
        Me.Lbl59.Text = "P59"
        Me.Lbl56.AutoSize = True
        Me.Lbl56.Location = New System.Drawing.Point(18, 75)
        Me.Lbl56.Name = "Lbl56"
        Me.Lbl56.Size = New System.Drawing.Size(26, 13)
        Me.Lbl56.TabIndex = 90
        Me.Lbl56.Text = "P56"
        Me.Lbl52.AutoSize = True
        Me.Lbl52.Location = New System.Drawing.Point(18, 48)
        Me.Lbl52.Name = "Lbl52"
        Me.Lbl52.Size = New System.Drawing.Size(26, 13)
        Me.Lbl52.TabIndex = 89
        Me.Lbl52.Text = "P52"
        Me.Lbl51.AutoSize = True
        Me.Lbl51.Location = New System.Drawing.Point(18, 22)
        Me.Lbl51.Name = "Lbl51"
        Me.Lbl51.Size = New System.Drawing.Size(26, 13)
        Me.Lbl51.TabIndex = 88
        Me.Lbl51.Text = "P51"
        Me.CbbxP51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP51.FormattingEnabled = True
        Me.CbbxP51.Items.AddRange(New Object() {"(0) Aus", "(1) Vor Anlauf", "(2) Nach Abschaltung", "(3) Vor Anlauf und nach Abschaltung", "(4) POC-Funktion"})
        Me.CbbxP51.Location = New System.Drawing.Point(62, 18)
        Me.CbbxP51.Name = "CbbxP51"
        Me.CbbxP51.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP51.TabIndex = 0
        Me.TxtBxP59.Location = New System.Drawing.Point(62, 98)
        Me.TxtBxP59.Name = "TxtBxP59"
        Me.TxtBxP59.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP59.TabIndex = 3
        Me.LblP51.AutoSize = True
        Me.LblP51.Location = New System.Drawing.Point(394, 26)
        Me.LblP51.Name = "LblP51"
        Me.LblP51.Size = New System.Drawing.Size(135, 13)
        Me.LblP51.TabIndex = 39
        Me.LblP51.Text = "Ventilüberwachungssystem"
        Me.LblP59.AutoSize = True
        Me.LblP59.Location = New System.Drawing.Point(193, 104)
        Me.LblP59.Name = "LblP59"
        Me.LblP59.Size = New System.Drawing.Size(107, 13)
        Me.LblP59.TabIndex = 51
        Me.LblP59.Text = "s Ventilöffnungszeit 1"
        Me.CbbxP52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP52.FormattingEnabled = True
        Me.CbbxP52.Items.AddRange(New Object() {"(2) V2", "(3) V3", "(4) V4"})
        Me.CbbxP52.Location = New System.Drawing.Point(62, 46)
        Me.CbbxP52.Name = "CbbxP52"
        Me.CbbxP52.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP52.TabIndex = 1
        Me.TxtBxP56.Location = New System.Drawing.Point(62, 72)
        Me.TxtBxP56.Name = "TxtBxP56"
        Me.TxtBxP56.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP56.TabIndex = 2
        Me.LblP52.AutoSize = True
        Me.LblP52.Location = New System.Drawing.Point(394, 53)
        Me.LblP52.Name = "LblP52"
        Me.LblP52.Size = New System.Drawing.Size(100, 13)
        Me.LblP52.TabIndex = 41
        Me.LblP52.Text = "Abblaseventil (VPS)"
        Me.LblP56.AutoSize = True
        Me.LblP56.Location = New System.Drawing.Point(193, 78)
        Me.LblP56.Name = "LblP56"
        Me.LblP56.Size = New System.Drawing.Size(78, 13)
        Me.LblP56.TabIndex = 47
        Me.LblP56.Text = "s Messzeit Vp1"
        Me.TbPgCommon.Controls.Add(Me.GroupBox4)
        Me.TbPgCommon.Controls.Add(Me.GroupBox3)
        Me.TbPgCommon.Controls.Add(Me.GroupBox2)
        Me.TbPgCommon.Controls.Add(Me.GroupBox1)
        Me.TbPgCommon.Location = New System.Drawing.Point(4, 22)
        Me.TbPgCommon.Name = "TbPgCommon"
        Me.TbPgCommon.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgCommon.Size = New System.Drawing.Size(838, 526)
        Me.TbPgCommon.TabIndex = 4
        Me.TbPgCommon.Text = "Allgemein"
        Me.TbPgCommon.UseVisualStyleBackColor = True
        Me.GroupBox4.Controls.Add(Me.Lbl75)
        Me.GroupBox4.Controls.Add(Me.Lbl80)
        Me.GroupBox4.Controls.Add(Me.CbbxP75)
        Me.GroupBox4.Controls.Add(Me.LblP75)
        Me.GroupBox4.Controls.Add(Me.CbbxP80)
        Me.GroupBox4.Controls.Add(Me.LblP80)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 382)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(829, 81)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Feldbus"
        Me.Lbl75.AutoSize = True
        Me.Lbl75.Location = New System.Drawing.Point(6, 48)
        Me.Lbl75.Name = "Lbl75"
        Me.Lbl75.Size = New System.Drawing.Size(26, 13)
        Me.Lbl75.TabIndex = 95
        Me.Lbl75.Text = "P75"
        Me.Lbl80.AutoSize = True
        Me.Lbl80.Location = New System.Drawing.Point(6, 22)
        Me.Lbl80.Name = "Lbl80"
        Me.Lbl80.Size = New System.Drawing.Size(26, 13)
        Me.Lbl80.TabIndex = 94
        Me.Lbl80.Text = "P80"
        Me.CbbxP75.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP75.FormattingEnabled = True
        Me.CbbxP75.Items.AddRange(New Object() {"(0) Aus", "(1) MAX bis MIN", "(2) MAX bis KLEINLAST", "(3) MAX bis ZÜND", "(4) MAX bis MIN, reduz. Vorspülmenge", "(5) MAX bis ZÜND, reduz. Vorspülmenge"})
        Me.CbbxP75.Location = New System.Drawing.Point(49, 46)
        Me.CbbxP75.Name = "CbbxP75"
        Me.CbbxP75.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP75.TabIndex = 1
        Me.LblP75.AutoSize = True
        Me.LblP75.Location = New System.Drawing.Point(382, 53)
        Me.LblP75.Name = "LblP75"
        Me.LblP75.Size = New System.Drawing.Size(126, 13)
        Me.LblP75.TabIndex = 69
        Me.LblP75.Text = "Leistungssteuerung (Bus)"
        Me.CbbxP80.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP80.FormattingEnabled = True
        Me.CbbxP80.Items.AddRange(New Object() {"(0) Aus (BC-Soft möglich)", "(1) Mit Adressprüfung", "(2) Ohne Adressprüfung"})
        Me.CbbxP80.Location = New System.Drawing.Point(49, 18)
        Me.CbbxP80.Name = "CbbxP80"
        Me.CbbxP80.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP80.TabIndex = 0
        Me.LblP80.AutoSize = True
        Me.LblP80.Location = New System.Drawing.Point(382, 26)
        Me.LblP80.Name = "LblP80"
        Me.LblP80.Size = New System.Drawing.Size(115, 13)
        Me.LblP80.TabIndex = 75
        Me.LblP80.Text = "Feldbuskommunikation"
        Me.GroupBox3.Controls.Add(Me.Lbl68)
        Me.GroupBox3.Controls.Add(Me.CbBxP68)
        Me.GroupBox3.Controls.Add(Me.LblP68)
        Me.GroupBox3.Controls.Add(Me.Lbl73)
        Me.GroupBox3.Controls.Add(Me.Lbl72)
        Me.GroupBox3.Controls.Add(Me.Lbl71)
        Me.GroupBox3.Controls.Add(Me.Lbl70)
        Me.GroupBox3.Controls.Add(Me.Lbl69)
        Me.GroupBox3.Controls.Add(Me.CbbxP69)
        Me.GroupBox3.Controls.Add(Me.LblP69)
        Me.GroupBox3.Controls.Add(Me.CbbxP70)
        Me.GroupBox3.Controls.Add(Me.LblP70)
        Me.GroupBox3.Controls.Add(Me.CbbxP71)
        Me.GroupBox3.Controls.Add(Me.LblP71)
        Me.GroupBox3.Controls.Add(Me.CbbxP72)
        Me.GroupBox3.Controls.Add(Me.LblP72)
        Me.GroupBox3.Controls.Add(Me.CbbxP73)
        Me.GroupBox3.Controls.Add(Me.LblP73)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 188)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(829, 188)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Optionale Klemmen"
        Me.Lbl68.AutoSize = True
        Me.Lbl68.Location = New System.Drawing.Point(6, 25)
        Me.Lbl68.Name = "Lbl68"
        Me.Lbl68.Size = New System.Drawing.Size(26, 13)
        Me.Lbl68.TabIndex = 97
        Me.Lbl68.Text = "P68"
        Me.CbBxP68.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxP68.FormattingEnabled = True
        Me.CbBxP68.Items.AddRange(New Object() {"(0) Aus", "(23) Spülen mit Low-Signal", "(24) Spülen mit High-Signal"})
        Me.CbBxP68.Location = New System.Drawing.Point(49, 21)
        Me.CbBxP68.Name = "CbBxP68"
        Me.CbBxP68.Size = New System.Drawing.Size(308, 21)
        Me.CbBxP68.TabIndex = 0
        Me.LblP68.AutoSize = True
        Me.LblP68.Location = New System.Drawing.Point(381, 25)
        Me.LblP68.Name = "LblP68"
        Me.LblP68.Size = New System.Drawing.Size(103, 13)
        Me.LblP68.TabIndex = 96
        Me.LblP68.Text = "Funktion Klemme 50"
        Me.Lbl73.AutoSize = True
        Me.Lbl73.Location = New System.Drawing.Point(6, 157)
        Me.Lbl73.Name = "Lbl73"
        Me.Lbl73.Size = New System.Drawing.Size(26, 13)
        Me.Lbl73.TabIndex = 94
        Me.Lbl73.Text = "P73"
        Me.Lbl72.AutoSize = True
        Me.Lbl72.Location = New System.Drawing.Point(6, 131)
        Me.Lbl72.Name = "Lbl72"
        Me.Lbl72.Size = New System.Drawing.Size(26, 13)
        Me.Lbl72.TabIndex = 91
        Me.Lbl72.Text = "P72"
        Me.Lbl71.AutoSize = True
        Me.Lbl71.Location = New System.Drawing.Point(6, 104)
        Me.Lbl71.Name = "Lbl71"
        Me.Lbl71.Size = New System.Drawing.Size(26, 13)
        Me.Lbl71.TabIndex = 90
        Me.Lbl71.Text = "P71"
        Me.Lbl70.AutoSize = True
        Me.Lbl70.Location = New System.Drawing.Point(6, 78)
        Me.Lbl70.Name = "Lbl70"
        Me.Lbl70.Size = New System.Drawing.Size(26, 13)
        Me.Lbl70.TabIndex = 89
        Me.Lbl70.Text = "P70"
        Me.Lbl69.AutoSize = True
        Me.Lbl69.Location = New System.Drawing.Point(6, 51)
        Me.Lbl69.Name = "Lbl69"
        Me.Lbl69.Size = New System.Drawing.Size(26, 13)
        Me.Lbl69.TabIndex = 88
        Me.Lbl69.Text = "P69"
        Me.CbbxP69.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP69.FormattingEnabled = True
        Me.CbbxP69.Items.AddRange(New Object() {"(0) Aus", "(8) UND mit Not-Halt (Kl. 46)", "(9) UND mit Luft min. (Kl. 47)", "(10) UND mit Luftströmung (Kl. 48)", "(13) Rückmeldung maximale Leistung IC 40/RBW"})
        Me.CbbxP69.Location = New System.Drawing.Point(49, 47)
        Me.CbbxP69.Name = "CbbxP69"
        Me.CbbxP69.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP69.TabIndex = 1
        Me.LblP69.AutoSize = True
        Me.LblP69.Location = New System.Drawing.Point(381, 51)
        Me.LblP69.Name = "LblP69"
        Me.LblP69.Size = New System.Drawing.Size(103, 13)
        Me.LblP69.TabIndex = 59
        Me.LblP69.Text = "Funktion Klemme 51"
        Me.CbbxP70.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP70.FormattingEnabled = True
        Me.CbbxP70.Items.AddRange(New Object() {"(0) Aus", "(8) UND mit Not-Halt (Kl. 46)", "(9) UND mit Luft min. (Kl. 47)", "(10) UND mit Luftströmung (Kl. 48)"})
        Me.CbbxP70.Location = New System.Drawing.Point(49, 74)
        Me.CbbxP70.Name = "CbbxP70"
        Me.CbbxP70.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP70.TabIndex = 2
        Me.LblP70.AutoSize = True
        Me.LblP70.Location = New System.Drawing.Point(381, 78)
        Me.LblP70.Name = "LblP70"
        Me.LblP70.Size = New System.Drawing.Size(103, 13)
        Me.LblP70.TabIndex = 61
        Me.LblP70.Text = "Funktion Klemme 65"
        Me.CbbxP71.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP71.FormattingEnabled = True
        Me.CbbxP71.Items.AddRange(New Object() {"(0) Aus", "(8) UND mit Not-Halt (Kl. 46)", "(9) UND mit Luft min. (Kl. 47)", "(10) UND mit Luftströmung (Kl. 48)", "(20) LDS-Abfrage Zündstellung"})
        Me.CbbxP71.Location = New System.Drawing.Point(49, 101)
        Me.CbbxP71.Name = "CbbxP71"
        Me.CbbxP71.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP71.TabIndex = 3
        Me.LblP71.AutoSize = True
        Me.LblP71.Location = New System.Drawing.Point(381, 104)
        Me.LblP71.Name = "LblP71"
        Me.LblP71.Size = New System.Drawing.Size(103, 13)
        Me.LblP71.TabIndex = 63
        Me.LblP71.Text = "Funktion Klemme 66"
        Me.CbbxP72.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP72.FormattingEnabled = True
        Me.CbbxP72.Items.AddRange(New Object() {"(0) Aus", "(8) UND mit Not-Halt (Kl. 46)", "(9) UND mit Luft min. (Kl. 47)", "(10) UND mit Luftströmung (Kl. 48)", "(21) Startbedingung MFC"})
        Me.CbbxP72.Location = New System.Drawing.Point(49, 127)
        Me.CbbxP72.Name = "CbbxP72"
        Me.CbbxP72.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP72.TabIndex = 4
        Me.LblP72.AutoSize = True
        Me.LblP72.Location = New System.Drawing.Point(381, 131)
        Me.LblP72.Name = "LblP72"
        Me.LblP72.Size = New System.Drawing.Size(103, 13)
        Me.LblP72.TabIndex = 65
        Me.LblP72.Text = "Funktion Klemme 67"
        Me.CbbxP73.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP73.FormattingEnabled = True
        Me.CbbxP73.Items.AddRange(New Object() {"(0) Aus", "(8) UND mit Not-Halt (Kl. 46)", "(9) UND mit Luft min. (Kl. 47)", "(10) UND mit Luftströmung (Kl. 48)", "(22) Betriebsbedingung MFC"})
        Me.CbbxP73.Location = New System.Drawing.Point(48, 154)
        Me.CbbxP73.Name = "CbbxP73"
        Me.CbbxP73.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP73.TabIndex = 5
        Me.LblP73.AutoSize = True
        Me.LblP73.Location = New System.Drawing.Point(381, 157)
        Me.LblP73.Name = "LblP73"
        Me.LblP73.Size = New System.Drawing.Size(103, 13)
        Me.LblP73.TabIndex = 67
        Me.LblP73.Text = "Funktion Klemme 68"
        Me.GroupBox2.Controls.Add(Me.Lbl67)
        Me.GroupBox2.Controls.Add(Me.LblP67)
        Me.GroupBox2.Controls.Add(Me.CbbxP67)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 115)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(829, 68)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Handbetrieb"
        Me.Lbl67.AutoSize = True
        Me.Lbl67.Location = New System.Drawing.Point(6, 22)
        Me.Lbl67.Name = "Lbl67"
        Me.Lbl67.Size = New System.Drawing.Size(26, 13)
        Me.Lbl67.TabIndex = 94
        Me.Lbl67.Text = "P67"
        Me.LblP67.AutoSize = True
        Me.LblP67.Location = New System.Drawing.Point(382, 26)
        Me.LblP67.Name = "LblP67"
        Me.LblP67.Size = New System.Drawing.Size(133, 13)
        Me.LblP67.TabIndex = 59
        Me.LblP67.Text = "Betriebsdauer Handbetrieb"
        Me.CbbxP67.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP67.FormattingEnabled = True
        Me.CbbxP67.Items.AddRange(New Object() {"(0) Unbegrenzt", "(1) 5 Minuten"})
        Me.CbbxP67.Location = New System.Drawing.Point(49, 18)
        Me.CbbxP67.Name = "CbbxP67"
        Me.CbbxP67.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP67.TabIndex = 0
        Me.GroupBox1.Controls.Add(Me.CbBxP64)
        Me.GroupBox1.Controls.Add(Me.Lbl64)
        Me.GroupBox1.Controls.Add(Me.LblP64)
        Me.GroupBox1.Controls.Add(Me.Lbl62)
        Me.GroupBox1.Controls.Add(Me.Lbl61)
        Me.GroupBox1.Controls.Add(Me.TxtBxP61)
        Me.GroupBox1.Controls.Add(Me.LblP61)
        Me.GroupBox1.Controls.Add(Me.TxtBxP62)
        Me.GroupBox1.Controls.Add(Me.LblP62)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(829, 102)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Betriebsverhalten"
        Me.CbBxP64.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxP64.FormattingEnabled = True
        Me.CbBxP64.Items.AddRange(New Object() {"(0) Beim nächsten Brennerstart", "(1) Sofort"})
        Me.CbBxP64.Location = New System.Drawing.Point(49, 71)
        Me.CbBxP64.Name = "CbBxP64"
        Me.CbBxP64.Size = New System.Drawing.Size(307, 21)
        Me.CbBxP64.TabIndex = 2
        Me.Lbl64.AutoSize = True
        Me.Lbl64.Location = New System.Drawing.Point(6, 74)
        Me.Lbl64.Name = "Lbl64"
        Me.Lbl64.Size = New System.Drawing.Size(26, 13)
        Me.Lbl64.TabIndex = 97
        Me.Lbl64.Text = "P64"
        Me.LblP64.AutoSize = True
        Me.LblP64.Location = New System.Drawing.Point(382, 74)
        Me.LblP64.Name = "LblP64"
        Me.LblP64.Size = New System.Drawing.Size(122, 13)
        Me.LblP64.TabIndex = 96
        Me.LblP64.Text = "Umschaltung auf Menox"
        Me.Lbl62.AutoSize = True
        Me.Lbl62.Location = New System.Drawing.Point(6, 48)
        Me.Lbl62.Name = "Lbl62"
        Me.Lbl62.Size = New System.Drawing.Size(26, 13)
        Me.Lbl62.TabIndex = 92
        Me.Lbl62.Text = "P62"
        Me.Lbl61.AutoSize = True
        Me.Lbl61.Location = New System.Drawing.Point(6, 22)
        Me.Lbl61.Name = "Lbl61"
        Me.Lbl61.Size = New System.Drawing.Size(26, 13)
        Me.Lbl61.TabIndex = 91
        Me.Lbl61.Text = "P61"
        Me.TxtBxP61.Location = New System.Drawing.Point(49, 18)
        Me.TxtBxP61.Name = "TxtBxP61"
        Me.TxtBxP61.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP61.TabIndex = 0
        Me.LblP61.AutoSize = True
        Me.LblP61.Location = New System.Drawing.Point(180, 26)
        Me.LblP61.Name = "LblP61"
        Me.LblP61.Size = New System.Drawing.Size(124, 13)
        Me.LblP61.TabIndex = 83
        Me.LblP61.Text = "s Minimale Betriebsdauer"
        Me.TxtBxP62.Location = New System.Drawing.Point(49, 46)
        Me.TxtBxP62.Name = "TxtBxP62"
        Me.TxtBxP62.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP62.TabIndex = 1
        Me.LblP62.AutoSize = True
        Me.LblP62.Location = New System.Drawing.Point(180, 52)
        Me.LblP62.Name = "LblP62"
        Me.LblP62.Size = New System.Drawing.Size(111, 13)
        Me.LblP62.TabIndex = 81
        Me.LblP62.Text = "s Minimale Pausenzeit"
        Me.TbPgExtras.Controls.Add(Me.GrpBxDevicename)
        Me.TbPgExtras.Controls.Add(Me.GrpBxHWParas)
        Me.TbPgExtras.Controls.Add(Me.GrpBxPassword)
        Me.TbPgExtras.Location = New System.Drawing.Point(4, 22)
        Me.TbPgExtras.Name = "TbPgExtras"
        Me.TbPgExtras.Size = New System.Drawing.Size(838, 526)
        Me.TbPgExtras.TabIndex = 5
        Me.TbPgExtras.Text = "Extras"
        Me.TbPgExtras.UseVisualStyleBackColor = True
        Me.GrpBxDevicename.Controls.Add(Me.LblKundenName)
        Me.GrpBxDevicename.Controls.Add(Me.TxtBxKundenName)
        Me.GrpBxDevicename.Controls.Add(Me.BtnWriteKdName)
        Me.GrpBxDevicename.Controls.Add(Me.BtnReadKdName)
        Me.GrpBxDevicename.Location = New System.Drawing.Point(432, 178)
        Me.GrpBxDevicename.Name = "GrpBxDevicename"
        Me.GrpBxDevicename.Size = New System.Drawing.Size(387, 147)
        Me.GrpBxDevicename.TabIndex = 5
        Me.GrpBxDevicename.TabStop = False
        Me.GrpBxDevicename.Text = "DeviceName"
        Me.GrpBxDevicename.Visible = False
        Me.LblKundenName.AutoSize = True
        Me.LblKundenName.Location = New System.Drawing.Point(9, 24)
        Me.LblKundenName.Name = "LblKundenName"
        Me.LblKundenName.Size = New System.Drawing.Size(188, 13)
        Me.LblKundenName.TabIndex = 4
        Me.LblKundenName.Text = "Gerätebezeichnung (max. 20 Zeichen)"
        Me.TxtBxKundenName.Location = New System.Drawing.Point(12, 49)
        Me.TxtBxKundenName.MaxLength = 20
        Me.TxtBxKundenName.Name = "TxtBxKundenName"
        Me.TxtBxKundenName.Size = New System.Drawing.Size(238, 20)
        Me.TxtBxKundenName.TabIndex = 5
        Me.BtnWriteKdName.Location = New System.Drawing.Point(153, 113)
        Me.BtnWriteKdName.Name = "BtnWriteKdName"
        Me.BtnWriteKdName.Size = New System.Drawing.Size(128, 22)
        Me.BtnWriteKdName.TabIndex = 3
        Me.BtnWriteKdName.Text = "Eintragen"
        Me.BtnWriteKdName.UseVisualStyleBackColor = True
        Me.BtnReadKdName.Location = New System.Drawing.Point(8, 113)
        Me.BtnReadKdName.Name = "BtnReadKdName"
        Me.BtnReadKdName.Size = New System.Drawing.Size(128, 22)
        Me.BtnReadKdName.TabIndex = 2
        Me.BtnReadKdName.Text = "Auslesen"
        Me.BtnReadKdName.UseVisualStyleBackColor = True
        Me.GrpBxHWParas.Controls.Add(Me.BtnWriteHWParas)
        Me.GrpBxHWParas.Controls.Add(Me.LblFw)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxFW)
        Me.GrpBxHWParas.Controls.Add(Me.BtnHWConfig)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara8)
        Me.GrpBxHWParas.Controls.Add(Me.TxtBxHWPara8)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara7)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara7)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWParasStr)
        Me.GrpBxHWParas.Controls.Add(Me.BtnReadHWParas)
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
        Me.GrpBxHWParas.Size = New System.Drawing.Size(394, 346)
        Me.GrpBxHWParas.TabIndex = 3
        Me.GrpBxHWParas.TabStop = False
        Me.GrpBxHWParas.Text = "Hardware"
        Me.BtnWriteHWParas.Location = New System.Drawing.Point(176, 279)
        Me.BtnWriteHWParas.Name = "BtnWriteHWParas"
        Me.BtnWriteHWParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnWriteHWParas.TabIndex = 25
        Me.BtnWriteHWParas.Text = "Eintragen"
        Me.BtnWriteHWParas.UseVisualStyleBackColor = True
        Me.LblFw.AutoSize = True
        Me.LblFw.Location = New System.Drawing.Point(197, 247)
        Me.LblFw.Name = "LblFw"
        Me.LblFw.Size = New System.Drawing.Size(49, 13)
        Me.LblFw.TabIndex = 24
        Me.LblFw.Text = "Firmware"
        Me.LblFw.Visible = False
        Me.CbBxFW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxFW.FormattingEnabled = True
        Me.CbBxFW.Items.AddRange(New Object() {"Fw 01 xx"})
        Me.CbBxFW.Location = New System.Drawing.Point(16, 244)
        Me.CbBxFW.Name = "CbBxFW"
        Me.CbBxFW.Size = New System.Drawing.Size(163, 21)
        Me.CbBxFW.TabIndex = 23
        Me.CbBxFW.Visible = False
        Me.BtnHWConfig.Location = New System.Drawing.Point(179, 310)
        Me.BtnHWConfig.Name = "BtnHWConfig"
        Me.BtnHWConfig.Size = New System.Drawing.Size(114, 25)
        Me.BtnHWConfig.TabIndex = 22
        Me.BtnHWConfig.Text = "Übernehmen"
        Me.BtnHWConfig.UseVisualStyleBackColor = True
        Me.BtnHWConfig.Visible = False
        Me.LblHWPara8.AutoSize = True
        Me.LblHWPara8.Location = New System.Drawing.Point(197, 222)
        Me.LblHWPara8.Name = "LblHWPara8"
        Me.LblHWPara8.Size = New System.Drawing.Size(92, 13)
        Me.LblHWPara8.TabIndex = 19
        Me.LblHWPara8.Text = "Geräteausführung"
        Me.TxtBxHWPara8.Enabled = False
        Me.TxtBxHWPara8.Location = New System.Drawing.Point(16, 218)
        Me.TxtBxHWPara8.Name = "TxtBxHWPara8"
        Me.TxtBxHWPara8.Size = New System.Drawing.Size(163, 20)
        Me.TxtBxHWPara8.TabIndex = 18
        Me.LblHWPara7.AutoSize = True
        Me.LblHWPara7.Location = New System.Drawing.Point(197, 195)
        Me.LblHWPara7.Name = "LblHWPara7"
        Me.LblHWPara7.Size = New System.Drawing.Size(115, 13)
        Me.LblHWPara7.TabIndex = 17
        Me.LblHWPara7.Text = "Hochtemperaturbetrieb"
        Me.CbBxHWPara7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara7.Enabled = False
        Me.CbBxHWPara7.FormattingEnabled = True
        Me.CbBxHWPara7.Items.AddRange(New Object() {"D0: Ohne HT", "D1: HT-Betrieb", "D2: Menox"})
        Me.CbBxHWPara7.Location = New System.Drawing.Point(16, 192)
        Me.CbBxHWPara7.Name = "CbBxHWPara7"
        Me.CbBxHWPara7.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara7.TabIndex = 16
        Me.LblHWParasStr.AutoSize = True
        Me.LblHWParasStr.Location = New System.Drawing.Point(16, 14)
        Me.LblHWParasStr.Name = "LblHWParasStr"
        Me.LblHWParasStr.Size = New System.Drawing.Size(80, 13)
        Me.LblHWParasStr.TabIndex = 15
        Me.LblHWParasStr.Text = "LblHWParasStr"
        Me.BtnReadHWParas.Location = New System.Drawing.Point(16, 279)
        Me.BtnReadHWParas.Name = "BtnReadHWParas"
        Me.BtnReadHWParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnReadHWParas.TabIndex = 0
        Me.BtnReadHWParas.Text = "Auslesen"
        Me.BtnReadHWParas.UseVisualStyleBackColor = True
        Me.LblHWPara6.AutoSize = True
        Me.LblHWPara6.Location = New System.Drawing.Point(197, 168)
        Me.LblHWPara6.Name = "LblHWPara6"
        Me.LblHWPara6.Size = New System.Drawing.Size(96, 13)
        Me.LblHWPara6.TabIndex = 11
        Me.LblHWPara6.Text = "Flammenverstärker"
        Me.CbBxHWPara6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara6.Enabled = False
        Me.CbBxHWPara6.FormattingEnabled = True
        Me.CbBxHWPara6.Items.AddRange(New Object() {"U0: Ionisation,UV,Gas", "U1: ÖL"})
        Me.CbBxHWPara6.Location = New System.Drawing.Point(16, 166)
        Me.CbBxHWPara6.Name = "CbBxHWPara6"
        Me.CbBxHWPara6.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara6.TabIndex = 5
        Me.LblHWPara5.AutoSize = True
        Me.LblHWPara5.Location = New System.Drawing.Point(197, 142)
        Me.LblHWPara5.Name = "LblHWPara5"
        Me.LblHWPara5.Size = New System.Drawing.Size(93, 13)
        Me.LblHWPara5.TabIndex = 9
        Me.LblHWPara5.Text = "Leistungsregelung"
        Me.CbBxHWPara5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara5.Enabled = False
        Me.CbBxHWPara5.FormattingEnabled = True
        Me.CbBxHWPara5.Items.AddRange(New Object() {"F0: Stufig (ohne Klappensteuerung)", "F1: Modulierend mit IC-Schnittstelle", "F2: Modulierend mit RBW-Schnittstelle", "F3: Stufig Luftventilsteuerung"})
        Me.CbBxHWPara5.Location = New System.Drawing.Point(16, 139)
        Me.CbBxHWPara5.Name = "CbBxHWPara5"
        Me.CbBxHWPara5.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara5.TabIndex = 4
        Me.LblHWPara4.AutoSize = True
        Me.LblHWPara4.Location = New System.Drawing.Point(197, 115)
        Me.LblHWPara4.Name = "LblHWPara4"
        Me.LblHWPara4.Size = New System.Drawing.Size(94, 13)
        Me.LblHWPara4.TabIndex = 7
        Me.LblHWPara4.Text = "Dichtheitskontrolle"
        Me.CbBxHWPara4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara4.Enabled = False
        Me.CbBxHWPara4.FormattingEnabled = True
        Me.CbBxHWPara4.Items.AddRange(New Object() {"C0: ohne", "C1: TC oder POC"})
        Me.CbBxHWPara4.Location = New System.Drawing.Point(16, 112)
        Me.CbBxHWPara4.Name = "CbBxHWPara4"
        Me.CbBxHWPara4.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara4.TabIndex = 3
        Me.LblHWPara3.AutoSize = True
        Me.LblHWPara3.Location = New System.Drawing.Point(197, 89)
        Me.LblHWPara3.Name = "LblHWPara3"
        Me.LblHWPara3.Size = New System.Drawing.Size(76, 13)
        Me.LblHWPara3.TabIndex = 5
        Me.LblHWPara3.Text = "Netzspannung"
        Me.CbBxHWPara3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara3.Enabled = False
        Me.CbBxHWPara3.FormattingEnabled = True
        Me.CbBxHWPara3.Items.AddRange(New Object() {"P: 100VAC/50/60Hz", "Q: 120VAC/50/60Hz", "Y: 200VAC/50/60Hz", "W: 230VAC/50/60Hz"})
        Me.CbBxHWPara3.Location = New System.Drawing.Point(16, 86)
        Me.CbBxHWPara3.Name = "CbBxHWPara3"
        Me.CbBxHWPara3.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara3.TabIndex = 2
        Me.LblHWPara2.AutoSize = True
        Me.LblHWPara2.Location = New System.Drawing.Point(197, 62)
        Me.LblHWPara2.Name = "LblHWPara2"
        Me.LblHWPara2.Size = New System.Drawing.Size(32, 13)
        Me.LblHWPara2.TabIndex = 3
        Me.LblHWPara2.Text = "Norm"
        Me.CbBxHWPara2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxHWPara2.Enabled = False
        Me.CbBxHWPara2.FormattingEnabled = True
        Me.CbBxHWPara2.Items.AddRange(New Object() {"ohne", "E0: EU", "T0: EU,FM", "T1: EU,CSA,FM", "T2: EU,UL,FM,CSA"})
        Me.CbBxHWPara2.Location = New System.Drawing.Point(16, 59)
        Me.CbBxHWPara2.Name = "CbBxHWPara2"
        Me.CbBxHWPara2.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara2.TabIndex = 1
        Me.LblHWPara1.AutoSize = True
        Me.LblHWPara1.Location = New System.Drawing.Point(197, 38)
        Me.LblHWPara1.Name = "LblHWPara1"
        Me.LblHWPara1.Size = New System.Drawing.Size(92, 13)
        Me.LblHWPara1.TabIndex = 1
        Me.LblHWPara1.Text = "Geräteausführung"
        Me.TxtBxHWPara1.Enabled = False
        Me.TxtBxHWPara1.Location = New System.Drawing.Point(16, 33)
        Me.TxtBxHWPara1.Name = "TxtBxHWPara1"
        Me.TxtBxHWPara1.Size = New System.Drawing.Size(163, 20)
        Me.TxtBxHWPara1.TabIndex = 0
        Me.GrpBxPassword.Controls.Add(Me.LblNewPIN2)
        Me.GrpBxPassword.Controls.Add(Me.LblNewPIN)
        Me.GrpBxPassword.Controls.Add(Me.LblPIN)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxNewPIN2)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxNewPIN)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxPIN)
        Me.GrpBxPassword.Controls.Add(Me.BtnChangePIN)
        Me.GrpBxPassword.Location = New System.Drawing.Point(425, 6)
        Me.GrpBxPassword.Name = "GrpBxPassword"
        Me.GrpBxPassword.Size = New System.Drawing.Size(394, 115)
        Me.GrpBxPassword.TabIndex = 4
        Me.GrpBxPassword.TabStop = False
        Me.GrpBxPassword.Text = "PIN ändern"
        Me.LblNewPIN2.AutoSize = True
        Me.LblNewPIN2.Location = New System.Drawing.Point(154, 47)
        Me.LblNewPIN2.Name = "LblNewPIN2"
        Me.LblNewPIN2.Size = New System.Drawing.Size(94, 13)
        Me.LblNewPIN2.TabIndex = 6
        Me.LblNewPIN2.Text = "PIN-Wiederholung"
        Me.LblNewPIN.AutoSize = True
        Me.LblNewPIN.Location = New System.Drawing.Point(154, 22)
        Me.LblNewPIN.Name = "LblNewPIN"
        Me.LblNewPIN.Size = New System.Drawing.Size(54, 13)
        Me.LblNewPIN.TabIndex = 5
        Me.LblNewPIN.Text = "Neue PIN"
        Me.LblPIN.AutoSize = True
        Me.LblPIN.Location = New System.Drawing.Point(307, 82)
        Me.LblPIN.Name = "LblPIN"
        Me.LblPIN.Size = New System.Drawing.Size(25, 13)
        Me.LblPIN.TabIndex = 4
        Me.LblPIN.Text = "PIN"
        Me.LblPIN.Visible = False
        Me.TxtBxNewPIN2.Location = New System.Drawing.Point(16, 44)
        Me.TxtBxNewPIN2.MaxLength = 4
        Me.TxtBxNewPIN2.Name = "TxtBxNewPIN2"
        Me.TxtBxNewPIN2.PasswordChar = "*"c
        Me.TxtBxNewPIN2.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxNewPIN2.TabIndex = 1
        Me.TxtBxNewPIN2.UseSystemPasswordChar = True
        Me.TxtBxNewPIN.Location = New System.Drawing.Point(16, 18)
        Me.TxtBxNewPIN.MaxLength = 4
        Me.TxtBxNewPIN.Name = "TxtBxNewPIN"
        Me.TxtBxNewPIN.PasswordChar = "*"c
        Me.TxtBxNewPIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtBxNewPIN.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxNewPIN.TabIndex = 0
        Me.TxtBxNewPIN.UseSystemPasswordChar = True
        Me.TxtBxPIN.Location = New System.Drawing.Point(169, 80)
        Me.TxtBxPIN.MaxLength = 4
        Me.TxtBxPIN.Name = "TxtBxPIN"
        Me.TxtBxPIN.PasswordChar = "*"c
        Me.TxtBxPIN.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxPIN.TabIndex = 1
        Me.TxtBxPIN.UseSystemPasswordChar = True
        Me.TxtBxPIN.Visible = False
        Me.BtnChangePIN.Location = New System.Drawing.Point(16, 80)
        Me.BtnChangePIN.Name = "BtnChangePIN"
        Me.BtnChangePIN.Size = New System.Drawing.Size(106, 22)
        Me.BtnChangePIN.TabIndex = 2
        Me.BtnChangePIN.Text = "OK"
        Me.BtnChangePIN.UseVisualStyleBackColor = True
        Me.TbPgBusmodul.Controls.Add(Me.Label49)
        Me.TbPgBusmodul.Controls.Add(Me.TxtBxCodierschalter)
        Me.TbPgBusmodul.Controls.Add(Me.Label16)
        Me.TbPgBusmodul.Controls.Add(Me.TxtBxNetworkname)
        Me.TbPgBusmodul.Location = New System.Drawing.Point(4, 22)
        Me.TbPgBusmodul.Name = "TbPgBusmodul"
        Me.TbPgBusmodul.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgBusmodul.Size = New System.Drawing.Size(838, 526)
        Me.TbPgBusmodul.TabIndex = 7
        Me.TbPgBusmodul.Text = "Busmodul"
        Me.TbPgBusmodul.UseVisualStyleBackColor = True
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(16, 70)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(74, 13)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = "Codierschalter"
        Me.TxtBxCodierschalter.Location = New System.Drawing.Point(19, 94)
        Me.TxtBxCodierschalter.MaxLength = 20
        Me.TxtBxCodierschalter.Name = "TxtBxCodierschalter"
        Me.TxtBxCodierschalter.ReadOnly = True
        Me.TxtBxCodierschalter.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxCodierschalter.TabIndex = 6
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Netzwerkname"
        Me.TxtBxNetworkname.Location = New System.Drawing.Point(19, 38)
        Me.TxtBxNetworkname.MaxLength = 20
        Me.TxtBxNetworkname.Name = "TxtBxNetworkname"
        Me.TxtBxNetworkname.ReadOnly = True
        Me.TxtBxNetworkname.Size = New System.Drawing.Size(522, 20)
        Me.TxtBxNetworkname.TabIndex = 4
        Me.ProcessValues.BackColor = System.Drawing.Color.White
        Me.ProcessValues.Controls.Add(Me.LblRestlaufzeit)
        Me.ProcessValues.Controls.Add(Me.TxtBxRestlaufzeit)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP73)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP72)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP71)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP70)
        Me.ProcessValues.Controls.Add(Me.RTBxAnzeige)
        Me.ProcessValues.Controls.Add(Me.TxtBxFlammenstrom2)
        Me.ProcessValues.Controls.Add(Me.TxtBxFlammenstrom)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP69)
        Me.ProcessValues.Controls.Add(Me.PictureBox2)
        Me.ProcessValues.Controls.Add(Me.GrpBxHB)
        Me.ProcessValues.Controls.Add(Me.GrpBxProcess)
        Me.ProcessValues.Controls.Add(Me.TxtBxBetriebsStatus)
        Me.ProcessValues.Controls.Add(Me.TxtBxFCode)
        Me.ProcessValues.Controls.Add(Me.TxtBxWCode)
        Me.ProcessValues.Controls.Add(Me.TxtBxGeraeteStatus)
        Me.ProcessValues.Controls.Add(Me.PictureBox1)
        Me.ProcessValues.Location = New System.Drawing.Point(4, 22)
        Me.ProcessValues.Name = "ProcessValues"
        Me.ProcessValues.Padding = New System.Windows.Forms.Padding(3)
        Me.ProcessValues.Size = New System.Drawing.Size(852, 631)
        Me.ProcessValues.TabIndex = 0
        Me.ProcessValues.Text = "Prozesswerte"
        Me.LblRestlaufzeit.AutoSize = True
        Me.LblRestlaufzeit.Location = New System.Drawing.Point(370, 323)
        Me.LblRestlaufzeit.Name = "LblRestlaufzeit"
        Me.LblRestlaufzeit.Size = New System.Drawing.Size(76, 13)
        Me.LblRestlaufzeit.TabIndex = 69
        Me.LblRestlaufzeit.Text = "[s] Restlaufzeit"
        Me.TxtBxRestlaufzeit.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxRestlaufzeit.Location = New System.Drawing.Point(275, 320)
        Me.TxtBxRestlaufzeit.Name = "TxtBxRestlaufzeit"
        Me.TxtBxRestlaufzeit.ReadOnly = True
        Me.TxtBxRestlaufzeit.Size = New System.Drawing.Size(86, 20)
        Me.TxtBxRestlaufzeit.TabIndex = 68
        Me.TxtBxRestlaufzeit.TabStop = False
        Me.TxtBxProcessP73.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP73.Location = New System.Drawing.Point(251, 512)
        Me.TxtBxProcessP73.Name = "TxtBxProcessP73"
        Me.TxtBxProcessP73.ReadOnly = True
        Me.TxtBxProcessP73.Size = New System.Drawing.Size(334, 20)
        Me.TxtBxProcessP73.TabIndex = 67
        Me.TxtBxProcessP72.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP72.Location = New System.Drawing.Point(251, 489)
        Me.TxtBxProcessP72.Name = "TxtBxProcessP72"
        Me.TxtBxProcessP72.ReadOnly = True
        Me.TxtBxProcessP72.Size = New System.Drawing.Size(334, 20)
        Me.TxtBxProcessP72.TabIndex = 66
        Me.TxtBxProcessP71.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP71.Location = New System.Drawing.Point(251, 466)
        Me.TxtBxProcessP71.Name = "TxtBxProcessP71"
        Me.TxtBxProcessP71.ReadOnly = True
        Me.TxtBxProcessP71.Size = New System.Drawing.Size(334, 20)
        Me.TxtBxProcessP71.TabIndex = 65
        Me.TxtBxProcessP70.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP70.Location = New System.Drawing.Point(251, 444)
        Me.TxtBxProcessP70.Name = "TxtBxProcessP70"
        Me.TxtBxProcessP70.ReadOnly = True
        Me.TxtBxProcessP70.Size = New System.Drawing.Size(334, 20)
        Me.TxtBxProcessP70.TabIndex = 64
        Me.RTBxAnzeige.BackColor = System.Drawing.SystemColors.Window
        Me.RTBxAnzeige.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTBxAnzeige.Font = New System.Drawing.Font("Arial", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.RTBxAnzeige.ForeColor = System.Drawing.Color.Black
        Me.RTBxAnzeige.Location = New System.Drawing.Point(519, 198)
        Me.RTBxAnzeige.Name = "RTBxAnzeige"
        Me.RTBxAnzeige.ReadOnly = True
        Me.RTBxAnzeige.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RTBxAnzeige.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RTBxAnzeige.Size = New System.Drawing.Size(59, 43)
        Me.RTBxAnzeige.TabIndex = 63
        Me.RTBxAnzeige.TabStop = False
        Me.RTBxAnzeige.Text = "88"
        Me.TxtBxFlammenstrom2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxFlammenstrom2.Location = New System.Drawing.Point(287, 109)
        Me.TxtBxFlammenstrom2.Name = "TxtBxFlammenstrom2"
        Me.TxtBxFlammenstrom2.ReadOnly = True
        Me.TxtBxFlammenstrom2.Size = New System.Drawing.Size(86, 20)
        Me.TxtBxFlammenstrom2.TabIndex = 62
        Me.TxtBxFlammenstrom2.TabStop = False
        Me.TxtBxFlammenstrom.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxFlammenstrom.Location = New System.Drawing.Point(355, 70)
        Me.TxtBxFlammenstrom.Name = "TxtBxFlammenstrom"
        Me.TxtBxFlammenstrom.ReadOnly = True
        Me.TxtBxFlammenstrom.Size = New System.Drawing.Size(86, 20)
        Me.TxtBxFlammenstrom.TabIndex = 61
        Me.TxtBxFlammenstrom.TabStop = False
        Me.TxtBxProcessP69.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP69.Location = New System.Drawing.Point(251, 421)
        Me.TxtBxProcessP69.Name = "TxtBxProcessP69"
        Me.TxtBxProcessP69.ReadOnly = True
        Me.TxtBxProcessP69.Size = New System.Drawing.Size(334, 20)
        Me.TxtBxProcessP69.TabIndex = 22
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(6, 498)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(107, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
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
        Me.GrpBxHB.Location = New System.Drawing.Point(7, 549)
        Me.GrpBxHB.Name = "GrpBxHB"
        Me.GrpBxHB.Size = New System.Drawing.Size(905, 89)
        Me.GrpBxHB.TabIndex = 2
        Me.GrpBxHB.TabStop = False
        Me.GrpBxHB.Text = "Handbetrieb"
        Me.ChkBxFreigabeButtons.AutoSize = True
        Me.ChkBxFreigabeButtons.Location = New System.Drawing.Point(816, 38)
        Me.ChkBxFreigabeButtons.Name = "ChkBxFreigabeButtons"
        Me.ChkBxFreigabeButtons.Size = New System.Drawing.Size(81, 17)
        Me.ChkBxFreigabeButtons.TabIndex = 11
        Me.ChkBxFreigabeButtons.Text = "CheckBox1"
        Me.ChkBxFreigabeButtons.UseVisualStyleBackColor = True
        Me.ChkBxFreigabeButtons.Visible = False
        Me.CbBxKlappeJust.FormattingEnabled = True
        Me.CbBxKlappeJust.Items.AddRange(New Object() {"Maximale Leistung finden", "Zündleistung finden", "Minimale Leistung finden", "Stellantrieb verfahren"})
        Me.CbBxKlappeJust.Location = New System.Drawing.Point(366, 55)
        Me.CbBxKlappeJust.Name = "CbBxKlappeJust"
        Me.CbBxKlappeJust.Size = New System.Drawing.Size(246, 21)
        Me.CbBxKlappeJust.TabIndex = 10
        Me.CbBxKlappeJust.Visible = False
        Me.ChkBxDownDown.AutoSize = True
        Me.ChkBxDownDown.Enabled = False
        Me.ChkBxDownDown.Location = New System.Drawing.Point(740, 57)
        Me.ChkBxDownDown.Name = "ChkBxDownDown"
        Me.ChkBxDownDown.Size = New System.Drawing.Size(54, 17)
        Me.ChkBxDownDown.TabIndex = 9
        Me.ChkBxDownDown.Text = "Down"
        Me.ChkBxDownDown.UseVisualStyleBackColor = True
        Me.ChkBxDownDown.Visible = False
        Me.ChkBxUpDown.AutoSize = True
        Me.ChkBxUpDown.Enabled = False
        Me.ChkBxUpDown.Location = New System.Drawing.Point(740, 27)
        Me.ChkBxUpDown.Name = "ChkBxUpDown"
        Me.ChkBxUpDown.Size = New System.Drawing.Size(54, 17)
        Me.ChkBxUpDown.TabIndex = 8
        Me.ChkBxUpDown.Text = "Down"
        Me.ChkBxUpDown.UseVisualStyleBackColor = True
        Me.ChkBxUpDown.Visible = False
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnEingaengeSimulieren)
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnKlappeJustieren)
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnAnlaufAnsteuern)
        Me.GrpBxHBModeSoll.Location = New System.Drawing.Point(124, 14)
        Me.GrpBxHBModeSoll.Name = "GrpBxHBModeSoll"
        Me.GrpBxHBModeSoll.Size = New System.Drawing.Size(236, 64)
        Me.GrpBxHBModeSoll.TabIndex = 2
        Me.GrpBxHBModeSoll.TabStop = False
        Me.GrpBxHBModeSoll.Visible = False
        Me.RBtnEingaengeSimulieren.AutoSize = True
        Me.RBtnEingaengeSimulieren.Location = New System.Drawing.Point(7, 39)
        Me.RBtnEingaengeSimulieren.Name = "RBtnEingaengeSimulieren"
        Me.RBtnEingaengeSimulieren.Size = New System.Drawing.Size(119, 17)
        Me.RBtnEingaengeSimulieren.TabIndex = 2
        Me.RBtnEingaengeSimulieren.TabStop = True
        Me.RBtnEingaengeSimulieren.Text = "Eingänge simulieren"
        Me.RBtnEingaengeSimulieren.UseVisualStyleBackColor = True
        Me.RBtnKlappeJustieren.AutoSize = True
        Me.RBtnKlappeJustieren.Location = New System.Drawing.Point(7, 22)
        Me.RBtnKlappeJustieren.Name = "RBtnKlappeJustieren"
        Me.RBtnKlappeJustieren.Size = New System.Drawing.Size(119, 17)
        Me.RBtnKlappeJustieren.TabIndex = 1
        Me.RBtnKlappeJustieren.TabStop = True
        Me.RBtnKlappeJustieren.Text = "Stellantrieb justieren"
        Me.RBtnKlappeJustieren.UseVisualStyleBackColor = True
        Me.RBtnAnlaufAnsteuern.AutoSize = True
        Me.RBtnAnlaufAnsteuern.Location = New System.Drawing.Point(7, 7)
        Me.RBtnAnlaufAnsteuern.Name = "RBtnAnlaufAnsteuern"
        Me.RBtnAnlaufAnsteuern.Size = New System.Drawing.Size(90, 17)
        Me.RBtnAnlaufAnsteuern.TabIndex = 0
        Me.RBtnAnlaufAnsteuern.TabStop = True
        Me.RBtnAnlaufAnsteuern.Text = "Anlauf starten"
        Me.RBtnAnlaufAnsteuern.UseVisualStyleBackColor = True
        Me.BtnHBReset.Location = New System.Drawing.Point(542, 22)
        Me.BtnHBReset.Name = "BtnHBReset"
        Me.BtnHBReset.Size = New System.Drawing.Size(86, 22)
        Me.BtnHBReset.TabIndex = 20
        Me.BtnHBReset.Text = "Reset"
        Me.BtnHBReset.UseVisualStyleBackColor = True
        Me.BtnHBReset.Visible = False
        Me.BtnHBDown.Location = New System.Drawing.Point(634, 57)
        Me.BtnHBDown.Name = "BtnHBDown"
        Me.BtnHBDown.Size = New System.Drawing.Size(86, 22)
        Me.BtnHBDown.TabIndex = 4
        Me.BtnHBDown.Text = "Down"
        Me.BtnHBDown.UseVisualStyleBackColor = True
        Me.BtnHBDown.Visible = False
        Me.BtnHBUp.Location = New System.Drawing.Point(634, 22)
        Me.BtnHBUp.Name = "BtnHBUp"
        Me.BtnHBUp.Size = New System.Drawing.Size(86, 22)
        Me.BtnHBUp.TabIndex = 3
        Me.BtnHBUp.Text = "Up"
        Me.BtnHBUp.UseVisualStyleBackColor = True
        Me.BtnHBUp.Visible = False
        Me.BtnHBBack.Enabled = False
        Me.BtnHBBack.Location = New System.Drawing.Point(455, 22)
        Me.BtnHBBack.Name = "BtnHBBack"
        Me.BtnHBBack.Size = New System.Drawing.Size(80, 22)
        Me.BtnHBBack.TabIndex = 6
        Me.BtnHBBack.Text = "Back"
        Me.BtnHBBack.UseVisualStyleBackColor = True
        Me.BtnHBBack.Visible = False
        Me.BtnHBOK.Location = New System.Drawing.Point(366, 22)
        Me.BtnHBOK.Name = "BtnHBOK"
        Me.BtnHBOK.Size = New System.Drawing.Size(80, 22)
        Me.BtnHBOK.TabIndex = 5
        Me.BtnHBOK.Text = "OK"
        Me.BtnHBOK.UseVisualStyleBackColor = True
        Me.BtnHBOK.Visible = False
        Me.BtnDeactivateHB.Location = New System.Drawing.Point(13, 56)
        Me.BtnDeactivateHB.Name = "BtnDeactivateHB"
        Me.BtnDeactivateHB.Size = New System.Drawing.Size(100, 22)
        Me.BtnDeactivateHB.TabIndex = 1
        Me.BtnDeactivateHB.Text = "Deaktivieren"
        Me.BtnDeactivateHB.UseVisualStyleBackColor = True
        Me.BtnDeactivateHB.Visible = False
        Me.BtnActivateHB.Enabled = False
        Me.BtnActivateHB.Location = New System.Drawing.Point(13, 22)
        Me.BtnActivateHB.Name = "BtnActivateHB"
        Me.BtnActivateHB.Size = New System.Drawing.Size(100, 22)
        Me.BtnActivateHB.TabIndex = 0
        Me.BtnActivateHB.Text = "Aktivieren"
        Me.BtnActivateHB.UseVisualStyleBackColor = True
        Me.GrpBxProcess.Controls.Add(Me.TxtBxCOMAccess)
        Me.GrpBxProcess.Controls.Add(Me.CbBxHBStep)
        Me.GrpBxProcess.Controls.Add(Me.LblHBStep)
        Me.GrpBxProcess.Controls.Add(Me.LblHBModus)
        Me.GrpBxProcess.Controls.Add(Me.TxtBxHBModus)
        Me.GrpBxProcess.Controls.Add(Me.TxtBxHBStep)
        Me.GrpBxProcess.Controls.Add(Me.GrpBxValues)
        Me.GrpBxProcess.Controls.Add(Me.LblGeraeteStatus)
        Me.GrpBxProcess.Controls.Add(Me.LblBetriebsStatus)
        Me.GrpBxProcess.Controls.Add(Me.cbBxBetriebsStatus)
        Me.GrpBxProcess.Controls.Add(Me.CbbxGeraeteStatus)
        Me.GrpBxProcess.Controls.Add(Me.LblWCode)
        Me.GrpBxProcess.Controls.Add(Me.LblError)
        Me.GrpBxProcess.Controls.Add(Me.CbBxFCode)
        Me.GrpBxProcess.Controls.Add(Me.CbBxCOMAccess)
        Me.GrpBxProcess.Controls.Add(Me.CbBxHBModus)
        Me.GrpBxProcess.Controls.Add(Me.GrpBxInputs)
        Me.GrpBxProcess.Controls.Add(Me.GrpBxOutputs)
        Me.GrpBxProcess.Location = New System.Drawing.Point(778, 33)
        Me.GrpBxProcess.Name = "GrpBxProcess"
        Me.GrpBxProcess.Size = New System.Drawing.Size(910, 537)
        Me.GrpBxProcess.TabIndex = 1
        Me.GrpBxProcess.TabStop = False
        Me.TxtBxCOMAccess.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxCOMAccess.Location = New System.Drawing.Point(593, 466)
        Me.TxtBxCOMAccess.Name = "TxtBxCOMAccess"
        Me.TxtBxCOMAccess.ReadOnly = True
        Me.TxtBxCOMAccess.Size = New System.Drawing.Size(244, 20)
        Me.TxtBxCOMAccess.TabIndex = 34
        Me.TxtBxCOMAccess.TabStop = False
        Me.TxtBxCOMAccess.Visible = False
        Me.CbBxHBStep.FormattingEnabled = True
        Me.CbBxHBStep.Items.AddRange(New Object() {"0 Automat in Standby fahren", "1 Automat in Betriebsstellung fahren", "2 Automat in maximale Leistung fahren", "3 Automat in minimale Leistung fahren", "4 Automateneingänge werden simuliert", "5 Automat in Gebläsevorlauf fahren", "6 Automat in 1. Flammenstabilisierung fahren", "7", "8", "9 Handbetrieb im Justiermodus Gebläse Ein", "10 Handbetrieb im Justiermodus für IC 20", "11 Maximale Leistung suchen, Messung durchführen", "12 Minimale Leistung suchen, Messung durchführen", "13 Zündleistung suchen, Messung durchführen", "14 Max. Leistung suchen, Prüfen ob Auf Position ansteht", "15 Min. Leistung suchen, Pruefen ob Zu Position ansteht", "16 Zündleistung suchen, Pruefen ob Zuend Position ansteht", "17 Maximale Leistung wird angefahren", "18 Minimale Leistung wird angefahren", "19 Zündleistung wird angefahren", "20 Maximale Leistung erreicht", "21 Minimale Leistung ist erreicht", "22 Zündleistung ist erreicht", "23 ZU und AUF Position liegen sehr nah beieinander", "24 Vorspuelen", "25 Brenner 1 BCU56x in Betrieb ohne Luftaktor", "26 Brenner 1 BCU56x in Betrieb stufig", "27 Brenner 1 BCU56x in Betrieb modulierend", "28 Brenner 1 BCU580 in Betrieb", "29 Automat in 2. Flammenstabilisierung fahren", "30 Brenner 2 in Betrieb ohne Luftaktor", "31 Brenner 2 in Betrieb stufig", "32 Brenner 2 in Betrieb modulierend", "33 Automat im Betriebsstellung Brenner 1 Klappe auf fahren", "34 Automat im Betriebsstellung Brenner 1 Großlast", "35 Automat im Betriebsstellung Brenner 1 Klappe zu fahren", "36 Automat im Betriebsstellung Brenner 2 Klappe auf fahren", "37 Automat im Betriebsstellung Brenner 2 Großlast", "38 Automat im Betriebsstellung Brenner 2 Klappe zu fahren", "255 Handbetrieb ist ausgeschaltet"})
        Me.CbBxHBStep.Location = New System.Drawing.Point(781, 98)
    End Sub

End Class
