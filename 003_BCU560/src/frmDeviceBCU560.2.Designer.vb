Partial Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'LblAktuell
        '
        Me.LblAktuell.Size = New System.Drawing.Size(42, 13)
        Me.LblAktuell.TabIndex = 40
        Me.LblAktuell.Text = "Aktuell:"
        '
        'TxtBxHistAktBetriebstd
        '
        Me.TxtBxHistAktBetriebstd.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxHistAktBetriebstd.Location = New System.Drawing.Point(464, 59)
        Me.TxtBxHistAktBetriebstd.Name = "TxtBxHistAktBetriebstd"
        Me.TxtBxHistAktBetriebstd.ReadOnly = True
        Me.TxtBxHistAktBetriebstd.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxHistAktBetriebstd.TabIndex = 39
        Me.TxtBxHistAktBetriebstd.TabStop = False
        '
        'TxtBxErrorHour2
        '
        Me.TxtBxErrorHour2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour2.Location = New System.Drawing.Point(464, 110)
        Me.TxtBxErrorHour2.Name = "TxtBxErrorHour2"
        Me.TxtBxErrorHour2.ReadOnly = True
        Me.TxtBxErrorHour2.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour2.TabIndex = 38
        Me.TxtBxErrorHour2.TabStop = False
        '
        'TxtBxErrorHour3
        '
        Me.TxtBxErrorHour3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour3.Location = New System.Drawing.Point(464, 133)
        Me.TxtBxErrorHour3.Name = "TxtBxErrorHour3"
        Me.TxtBxErrorHour3.ReadOnly = True
        Me.TxtBxErrorHour3.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour3.TabIndex = 37
        Me.TxtBxErrorHour3.TabStop = False
        '
        'TxtBxErrorHour4
        '
        Me.TxtBxErrorHour4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour4.Location = New System.Drawing.Point(464, 157)
        Me.TxtBxErrorHour4.Name = "TxtBxErrorHour4"
        Me.TxtBxErrorHour4.ReadOnly = True
        Me.TxtBxErrorHour4.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour4.TabIndex = 36
        Me.TxtBxErrorHour4.TabStop = False
        '
        'TxtBxErrorHour5
        '
        Me.TxtBxErrorHour5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour5.Location = New System.Drawing.Point(464, 179)
        Me.TxtBxErrorHour5.Name = "TxtBxErrorHour5"
        Me.TxtBxErrorHour5.ReadOnly = True
        Me.TxtBxErrorHour5.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour5.TabIndex = 35
        Me.TxtBxErrorHour5.TabStop = False
        '
        'TxtBxErrorHour6
        '
        Me.TxtBxErrorHour6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour6.Location = New System.Drawing.Point(464, 203)
        Me.TxtBxErrorHour6.Name = "TxtBxErrorHour6"
        Me.TxtBxErrorHour6.ReadOnly = True
        Me.TxtBxErrorHour6.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour6.TabIndex = 34
        Me.TxtBxErrorHour6.TabStop = False
        '
        'TxtBxErrorHour7
        '
        Me.TxtBxErrorHour7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour7.Location = New System.Drawing.Point(464, 226)
        Me.TxtBxErrorHour7.Name = "TxtBxErrorHour7"
        Me.TxtBxErrorHour7.ReadOnly = True
        Me.TxtBxErrorHour7.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour7.TabIndex = 33
        Me.TxtBxErrorHour7.TabStop = False
        '
        'TxtBxErrorHour8
        '
        Me.TxtBxErrorHour8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour8.Location = New System.Drawing.Point(464, 250)
        Me.TxtBxErrorHour8.Name = "TxtBxErrorHour8"
        Me.TxtBxErrorHour8.ReadOnly = True
        Me.TxtBxErrorHour8.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour8.TabIndex = 32
        Me.TxtBxErrorHour8.TabStop = False
        '
        'TxtBxErrorHour9
        '
        Me.TxtBxErrorHour9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour9.Location = New System.Drawing.Point(464, 273)
        Me.TxtBxErrorHour9.Name = "TxtBxErrorHour9"
        Me.TxtBxErrorHour9.ReadOnly = True
        Me.TxtBxErrorHour9.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour9.TabIndex = 31
        Me.TxtBxErrorHour9.TabStop = False
        '
        'TxtBxErrorHour10
        '
        Me.TxtBxErrorHour10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour10.Location = New System.Drawing.Point(464, 296)
        Me.TxtBxErrorHour10.Name = "TxtBxErrorHour10"
        Me.TxtBxErrorHour10.ReadOnly = True
        Me.TxtBxErrorHour10.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour10.TabIndex = 30
        Me.TxtBxErrorHour10.TabStop = False
        '
        'TxtBxErrorHour1
        '
        Me.TxtBxErrorHour1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour1.Location = New System.Drawing.Point(464, 86)
        Me.TxtBxErrorHour1.Name = "TxtBxErrorHour1"
        Me.TxtBxErrorHour1.ReadOnly = True
        Me.TxtBxErrorHour1.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour1.TabIndex = 29
        Me.TxtBxErrorHour1.TabStop = False
        '
        'LblBetriebsstd
        '
        Me.LblBetriebsstd.AutoSize = True
        Me.LblBetriebsstd.Location = New System.Drawing.Point(461, 43)
        Me.LblBetriebsstd.Name = "LblBetriebsstd"
        Me.LblBetriebsstd.Size = New System.Drawing.Size(77, 13)
        Me.LblBetriebsstd.TabIndex = 28
        Me.LblBetriebsstd.Text = "Betriebsstunde"
        '
        'TxtBxError10
        '
        Me.TxtBxError10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError10.Location = New System.Drawing.Point(71, 296)
        Me.TxtBxError10.Name = "TxtBxError10"
        Me.TxtBxError10.ReadOnly = True
        Me.TxtBxError10.Size = New System.Drawing.Size(378, 20)
        Me.TxtBxError10.TabIndex = 27
        Me.TxtBxError10.TabStop = False
        '
        'TxtBxError9
        '
        Me.TxtBxError9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError9.Location = New System.Drawing.Point(71, 273)
        Me.TxtBxError9.Name = "TxtBxError9"
        Me.TxtBxError9.ReadOnly = True
        Me.TxtBxError9.Size = New System.Drawing.Size(378, 20)
        Me.TxtBxError9.TabIndex = 26
        Me.TxtBxError9.TabStop = False
        '
        'LblError10
        '
        Me.LblError10.AutoSize = True
        Me.LblError10.Location = New System.Drawing.Point(10, 299)
        Me.LblError10.Name = "LblError10"
        Me.LblError10.Size = New System.Drawing.Size(22, 13)
        Me.LblError10.TabIndex = 25
        Me.LblError10.Text = "10:"
        '
        'LblError9
        '
        Me.LblError9.AutoSize = True
        Me.LblError9.Location = New System.Drawing.Point(10, 276)
        Me.LblError9.Name = "LblError9"
        Me.LblError9.Size = New System.Drawing.Size(16, 13)
        Me.LblError9.TabIndex = 24
        Me.LblError9.Text = "9:"
        '
        'TxtBxError8
        '
        Me.TxtBxError8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError8.Location = New System.Drawing.Point(71, 250)
        Me.TxtBxError8.Name = "TxtBxError8"
        Me.TxtBxError8.ReadOnly = True
        Me.TxtBxError8.Size = New System.Drawing.Size(378, 20)
        Me.TxtBxError8.TabIndex = 23
        Me.TxtBxError8.TabStop = False
        '
        'TxtBxError7
        '
        Me.TxtBxError7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError7.Location = New System.Drawing.Point(71, 226)
        Me.TxtBxError7.Name = "TxtBxError7"
        Me.TxtBxError7.ReadOnly = True
        Me.TxtBxError7.Size = New System.Drawing.Size(378, 20)
        Me.TxtBxError7.TabIndex = 22
        Me.TxtBxError7.TabStop = False
        '
        'LblError8
        '
        Me.LblError8.AutoSize = True
        Me.LblError8.Location = New System.Drawing.Point(10, 253)
        Me.LblError8.Name = "LblError8"
        Me.LblError8.Size = New System.Drawing.Size(16, 13)
        Me.LblError8.TabIndex = 21
        Me.LblError8.Text = "8:"
        '
        'LblError7
        '
        Me.LblError7.AutoSize = True
        Me.LblError7.Location = New System.Drawing.Point(10, 230)
        Me.LblError7.Name = "LblError7"
        Me.LblError7.Size = New System.Drawing.Size(16, 13)
        Me.LblError7.TabIndex = 20
        Me.LblError7.Text = "7:"
        '
        'TxtBxError6
        '
        Me.TxtBxError6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError6.Location = New System.Drawing.Point(71, 203)
        Me.TxtBxError6.Name = "TxtBxError6"
        Me.TxtBxError6.ReadOnly = True
        Me.TxtBxError6.Size = New System.Drawing.Size(378, 20)
        Me.TxtBxError6.TabIndex = 19
        Me.TxtBxError6.TabStop = False
        '
        'TxtBxError5
        '
        Me.TxtBxError5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError5.Location = New System.Drawing.Point(71, 179)
        Me.TxtBxError5.Name = "TxtBxError5"
        Me.TxtBxError5.ReadOnly = True
        Me.TxtBxError5.Size = New System.Drawing.Size(378, 20)
        Me.TxtBxError5.TabIndex = 18
        Me.TxtBxError5.TabStop = False
        '
        'LblError6
        '
        Me.LblError6.AutoSize = True
        Me.LblError6.Location = New System.Drawing.Point(10, 206)
        Me.LblError6.Name = "LblError6"
        Me.LblError6.Size = New System.Drawing.Size(16, 13)
        Me.LblError6.TabIndex = 17
        Me.LblError6.Text = "6:"
        '
        'LblError5
        '
        Me.LblError5.AutoSize = True
        Me.LblError5.Location = New System.Drawing.Point(10, 182)
        Me.LblError5.Name = "LblError5"
        Me.LblError5.Size = New System.Drawing.Size(16, 13)
        Me.LblError5.TabIndex = 16
        Me.LblError5.Text = "5:"
        '
        'TxtBxError4
        '
        Me.TxtBxError4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError4.Location = New System.Drawing.Point(71, 157)
        Me.TxtBxError4.Name = "TxtBxError4"
        Me.TxtBxError4.ReadOnly = True
        Me.TxtBxError4.Size = New System.Drawing.Size(378, 20)
        Me.TxtBxError4.TabIndex = 15
        Me.TxtBxError4.TabStop = False
        '
        'TxtBxError3
        '
        Me.TxtBxError3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError3.Location = New System.Drawing.Point(71, 133)
        Me.TxtBxError3.Name = "TxtBxError3"
        Me.TxtBxError3.ReadOnly = True
        Me.TxtBxError3.Size = New System.Drawing.Size(378, 20)
        Me.TxtBxError3.TabIndex = 14
        Me.TxtBxError3.TabStop = False
        '
        'LblError4
        '
        Me.LblError4.AutoSize = True
        Me.LblError4.Location = New System.Drawing.Point(10, 159)
        Me.LblError4.Name = "LblError4"
        Me.LblError4.Size = New System.Drawing.Size(16, 13)
        Me.LblError4.TabIndex = 13
        Me.LblError4.Text = "4:"
        '
        'LblError3
        '
        Me.LblError3.AutoSize = True
        Me.LblError3.Location = New System.Drawing.Point(10, 136)
        Me.LblError3.Name = "LblError3"
        Me.LblError3.Size = New System.Drawing.Size(16, 13)
        Me.LblError3.TabIndex = 12
        Me.LblError3.Text = "3:"
        '
        'TxtBxError2
        '
        Me.TxtBxError2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError2.Location = New System.Drawing.Point(71, 110)
        Me.TxtBxError2.Name = "TxtBxError2"
        Me.TxtBxError2.ReadOnly = True
        Me.TxtBxError2.Size = New System.Drawing.Size(378, 20)
        Me.TxtBxError2.TabIndex = 11
        Me.TxtBxError2.TabStop = False
        '
        'TxtBxError1
        '
        Me.TxtBxError1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError1.Location = New System.Drawing.Point(71, 86)
        Me.TxtBxError1.Name = "TxtBxError1"
        Me.TxtBxError1.ReadOnly = True
        Me.TxtBxError1.Size = New System.Drawing.Size(378, 20)
        Me.TxtBxError1.TabIndex = 10
        Me.TxtBxError1.TabStop = False
        '
        'LblError2
        '
        Me.LblError2.AutoSize = True
        Me.LblError2.Location = New System.Drawing.Point(10, 112)
        Me.LblError2.Name = "LblError2"
        Me.LblError2.Size = New System.Drawing.Size(16, 13)
        Me.LblError2.TabIndex = 2
        Me.LblError2.Text = "2:"
        '
        'LblError1
        '
        Me.LblError1.AutoSize = True
        Me.LblError1.Location = New System.Drawing.Point(10, 89)
        Me.LblError1.Name = "LblError1"
        Me.LblError1.Size = New System.Drawing.Size(39, 13)
        Me.LblError1.TabIndex = 1
        Me.LblError1.Text = "Letzte:"
        '
        'LblErrorMessage
        '
        Me.LblErrorMessage.AutoSize = True
        Me.LblErrorMessage.Location = New System.Drawing.Point(68, 43)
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
        Me.TbPgPowerModul.Size = New System.Drawing.Size(844, 605)
        Me.TbPgPowerModul.TabIndex = 3
        Me.TbPgPowerModul.Text = "Powermodul"
        Me.TbPgPowerModul.UseVisualStyleBackColor = True
        '
        'GrpBxPowerModul
        '
        Me.GrpBxPowerModul.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpBxPowerModul.Location = New System.Drawing.Point(0, 0)
        Me.GrpBxPowerModul.Name = "GrpBxPowerModul"
        Me.GrpBxPowerModul.Size = New System.Drawing.Size(844, 573)
        Me.GrpBxPowerModul.TabIndex = 6
        Me.GrpBxPowerModul.TabStop = False
        '
        'BtnReadPowerStat
        '
        Me.BtnReadPowerStat.Location = New System.Drawing.Point(9, 579)
        Me.BtnReadPowerStat.Name = "BtnReadPowerStat"
        Me.BtnReadPowerStat.Size = New System.Drawing.Size(128, 22)
        Me.BtnReadPowerStat.TabIndex = 5
        Me.BtnReadPowerStat.Text = "Auslesen"
        Me.BtnReadPowerStat.UseVisualStyleBackColor = True
        '
        'Parameters
        '
        Me.Parameters.Controls.Add(Me.GrpBxParasFile)
        Me.Parameters.Controls.Add(Me.GrpBxParaTool)
        Me.Parameters.Controls.Add(Me.GrpBxParasDev)
        Me.Parameters.Controls.Add(Me.ProgBarParas)
        Me.Parameters.Controls.Add(Me.TCParameter)
        Me.Parameters.Location = New System.Drawing.Point(4, 22)
        Me.Parameters.Name = "Parameters"
        Me.Parameters.Padding = New System.Windows.Forms.Padding(3)
        Me.Parameters.Size = New System.Drawing.Size(852, 631)
        Me.Parameters.TabIndex = 1
        Me.Parameters.Text = "Parameter"
        Me.Parameters.UseVisualStyleBackColor = True
        '
        'GrpBxParasFile
        '
        Me.GrpBxParasFile.Controls.Add(Me.BtnSave)
        Me.GrpBxParasFile.Controls.Add(Me.BtnLoad)
        Me.GrpBxParasFile.Location = New System.Drawing.Point(577, 557)
        Me.GrpBxParasFile.Name = "GrpBxParasFile"
        Me.GrpBxParasFile.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParasFile.TabIndex = 16
        Me.GrpBxParasFile.TabStop = False
        Me.GrpBxParasFile.Text = "Projektdaten"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(147, 15)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(114, 25)
        Me.BtnSave.TabIndex = 15
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnLoad
        '
        Me.BtnLoad.Location = New System.Drawing.Point(5, 15)
        Me.BtnLoad.Name = "BtnLoad"
        Me.BtnLoad.Size = New System.Drawing.Size(114, 25)
        Me.BtnLoad.TabIndex = 14
        Me.BtnLoad.Text = "Load"
        Me.BtnLoad.UseVisualStyleBackColor = True
        '
        'GrpBxParaTool
        '
        Me.GrpBxParaTool.Controls.Add(Me.BtnValidateParas)
        Me.GrpBxParaTool.Controls.Add(Me.BtnSetDefaultParas)
        Me.GrpBxParaTool.Location = New System.Drawing.Point(285, 557)
        Me.GrpBxParaTool.Name = "GrpBxParaTool"
        Me.GrpBxParaTool.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParaTool.TabIndex = 15
        Me.GrpBxParaTool.TabStop = False
        '
        'BtnValidateParas
        '
        Me.BtnValidateParas.Location = New System.Drawing.Point(147, 15)
        Me.BtnValidateParas.Name = "BtnValidateParas"
        Me.BtnValidateParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnValidateParas.TabIndex = 12
        Me.BtnValidateParas.Text = "Prüfung Paras"
        Me.BtnValidateParas.UseVisualStyleBackColor = True
        '
        'BtnSetDefaultParas
        '
        Me.BtnSetDefaultParas.Location = New System.Drawing.Point(5, 15)
        Me.BtnSetDefaultParas.Name = "BtnSetDefaultParas"
        Me.BtnSetDefaultParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnSetDefaultParas.TabIndex = 11
        Me.BtnSetDefaultParas.Text = "Standard Paras"
        Me.BtnSetDefaultParas.UseVisualStyleBackColor = True
        '
        'GrpBxParasDev
        '
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasRead)
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasWrite)
        Me.GrpBxParasDev.Location = New System.Drawing.Point(3, 557)
        Me.GrpBxParasDev.Name = "GrpBxParasDev"
        Me.GrpBxParasDev.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParasDev.TabIndex = 14
        Me.GrpBxParasDev.TabStop = False
        Me.GrpBxParasDev.Text = "Gerät"
        '
        'BtnParasRead
        '
        Me.BtnParasRead.Location = New System.Drawing.Point(5, 15)
        Me.BtnParasRead.Name = "BtnParasRead"
        Me.BtnParasRead.Size = New System.Drawing.Size(114, 25)
        Me.BtnParasRead.TabIndex = 9
        Me.BtnParasRead.Text = "Auslesen"
        Me.BtnParasRead.UseVisualStyleBackColor = True
        '
        'BtnParasWrite
        '
        Me.BtnParasWrite.Location = New System.Drawing.Point(147, 15)
        Me.BtnParasWrite.Name = "BtnParasWrite"
        Me.BtnParasWrite.Size = New System.Drawing.Size(114, 25)
        Me.BtnParasWrite.TabIndex = 10
        Me.BtnParasWrite.Text = "Eintragen"
        Me.BtnParasWrite.UseVisualStyleBackColor = True
        '
        'ProgBarParas
        '
        Me.ProgBarParas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgBarParas.Location = New System.Drawing.Point(3, 606)
        Me.ProgBarParas.Name = "ProgBarParas"
        Me.ProgBarParas.Size = New System.Drawing.Size(846, 22)
        Me.ProgBarParas.TabIndex = 10
        Me.ProgBarParas.Visible = False
        '
        'TCParameter
        '
        Me.TCParameter.Controls.Add(Me.TbPgBrenner)
        Me.TCParameter.Controls.Add(Me.TbPgLimits)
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
        Me.TCParameter.Size = New System.Drawing.Size(846, 552)
        Me.TCParameter.TabIndex = 1
        '
        'TbPgBrenner
        '
        Me.TbPgBrenner.Controls.Add(Me.GroupBox14)
        Me.TbPgBrenner.Controls.Add(Me.GroupBox13)
        Me.TbPgBrenner.Controls.Add(Me.GroupBox12)
        Me.TbPgBrenner.Controls.Add(Me.GroupBox11)
        Me.TbPgBrenner.Location = New System.Drawing.Point(4, 22)
        Me.TbPgBrenner.Name = "TbPgBrenner"
        Me.TbPgBrenner.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgBrenner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TbPgBrenner.Size = New System.Drawing.Size(838, 526)
        Me.TbPgBrenner.TabIndex = 1
        Me.TbPgBrenner.Text = "Brenner"
        Me.TbPgBrenner.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.CbBxP03)
        Me.GroupBox14.Controls.Add(Me.Lbl03)
        Me.GroupBox14.Controls.Add(Me.LblP03)
        Me.GroupBox14.Controls.Add(Me.Lbl08)
        Me.GroupBox14.Controls.Add(Me.CbBxP08)
        Me.GroupBox14.Controls.Add(Me.LblP08)
        Me.GroupBox14.Controls.Add(Me.cbbxP96)
        Me.GroupBox14.Controls.Add(Me.CbbxP94)
        Me.GroupBox14.Controls.Add(Me.Lbl97)
        Me.GroupBox14.Controls.Add(Me.Lbl96)
        Me.GroupBox14.Controls.Add(Me.Lbl95)
        Me.GroupBox14.Controls.Add(Me.Lbl94)
        Me.GroupBox14.Controls.Add(Me.Lbl07)
        Me.GroupBox14.Controls.Add(Me.CbbxP07)
        Me.GroupBox14.Controls.Add(Me.LblP07)
        Me.GroupBox14.Controls.Add(Me.LblP94)
        Me.GroupBox14.Controls.Add(Me.TxtBxP97)
        Me.GroupBox14.Controls.Add(Me.LblP95)
        Me.GroupBox14.Controls.Add(Me.LblP97)
        Me.GroupBox14.Controls.Add(Me.TxtBxP94)
        Me.GroupBox14.Controls.Add(Me.TxtBxP96)
        Me.GroupBox14.Controls.Add(Me.TxtBxP95)
        Me.GroupBox14.Controls.Add(Me.LblP96)
        Me.GroupBox14.Location = New System.Drawing.Point(3, 178)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(829, 125)
        Me.GroupBox14.TabIndex = 2
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Verhalten im Anlauf"
        '
        'CbBxP03
        '
        Me.CbBxP03.FormattingEnabled = True
        Me.CbBxP03.Items.AddRange(New Object() {"1", "2", "3"})
        Me.CbBxP03.Location = New System.Drawing.Point(141, 102)
        Me.CbBxP03.Name = "CbBxP03"
        Me.CbBxP03.Size = New System.Drawing.Size(309, 21)
        Me.CbBxP03.TabIndex = 92
        Me.CbBxP03.Visible = False
        '
        'Lbl03
        '
        Me.Lbl03.AutoSize = True
        Me.Lbl03.Location = New System.Drawing.Point(90, 104)
        Me.Lbl03.Name = "Lbl03"
        Me.Lbl03.Size = New System.Drawing.Size(26, 13)
        Me.Lbl03.TabIndex = 91
        Me.Lbl03.Text = "P03"
        Me.Lbl03.Visible = False
        '
        'LblP03
        '
        Me.LblP03.AutoSize = True
        Me.LblP03.Location = New System.Drawing.Point(476, 104)
        Me.LblP03.Name = "LblP03"
        Me.LblP03.Size = New System.Drawing.Size(91, 13)
        Me.LblP03.TabIndex = 90
        Me.LblP03.Text = "Fremdlichtprüfung"
        Me.LblP03.Visible = False
        '
        'Lbl08
        '
        Me.Lbl08.AutoSize = True
        Me.Lbl08.Location = New System.Drawing.Point(436, 24)
        Me.Lbl08.Name = "Lbl08"
        Me.Lbl08.Size = New System.Drawing.Size(26, 13)
        Me.Lbl08.TabIndex = 88
        Me.Lbl08.Text = "P08"
        '
        'CbBxP08
        '
        Me.CbBxP08.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxP08.FormattingEnabled = True
        Me.CbBxP08.Items.AddRange(New Object() {"1", "2", "3"})
        Me.CbBxP08.Location = New System.Drawing.Point(487, 18)
        Me.CbBxP08.Name = "CbBxP08"
        Me.CbBxP08.Size = New System.Drawing.Size(106, 21)
        Me.CbBxP08.TabIndex = 3
        '
        'LblP08
        '
        Me.LblP08.AutoSize = True
        Me.LblP08.Location = New System.Drawing.Point(620, 29)
        Me.LblP08.Name = "LblP08"
        Me.LblP08.Size = New System.Drawing.Size(130, 13)
        Me.LblP08.TabIndex = 87
        Me.LblP08.Text = "Anlaufversuche Brenner 2"
        '
        'cbbxP96
        '
        Me.cbbxP96.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxP96.FormattingEnabled = True
        Me.cbbxP96.Items.AddRange(New Object() {"2", "3", "5", "10"})
        Me.cbbxP96.Location = New System.Drawing.Point(487, 48)
        Me.cbbxP96.Name = "cbbxP96"
        Me.cbbxP96.Size = New System.Drawing.Size(106, 21)
        Me.cbbxP96.TabIndex = 4
        '
        'CbbxP94
        '
        Me.CbbxP94.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP94.FormattingEnabled = True
        Me.CbbxP94.Items.AddRange(New Object() {"2", "3", "5", "10"})
        Me.CbbxP94.Location = New System.Drawing.Point(57, 48)
        Me.CbbxP94.Name = "CbbxP94"
        Me.CbbxP94.Size = New System.Drawing.Size(106, 21)
        Me.CbbxP94.TabIndex = 1
        '
        'Lbl97
        '
        Me.Lbl97.AutoSize = True
        Me.Lbl97.Location = New System.Drawing.Point(436, 78)
        Me.Lbl97.Name = "Lbl97"
        Me.Lbl97.Size = New System.Drawing.Size(26, 13)
        Me.Lbl97.TabIndex = 85
        Me.Lbl97.Text = "P97"
        '
        'Lbl96
        '
        Me.Lbl96.AutoSize = True
        Me.Lbl96.Location = New System.Drawing.Point(436, 51)
        Me.Lbl96.Name = "Lbl96"
        Me.Lbl96.Size = New System.Drawing.Size(26, 13)
        Me.Lbl96.TabIndex = 84
        Me.Lbl96.Text = "P96"
        '
        'Lbl95
        '
        Me.Lbl95.AutoSize = True
        Me.Lbl95.Location = New System.Drawing.Point(6, 77)
        Me.Lbl95.Name = "Lbl95"
        Me.Lbl95.Size = New System.Drawing.Size(26, 13)
        Me.Lbl95.TabIndex = 83
        Me.Lbl95.Text = "P95"
        '
        'Lbl94
        '
        Me.Lbl94.AutoSize = True
        Me.Lbl94.Location = New System.Drawing.Point(6, 50)
        Me.Lbl94.Name = "Lbl94"
        Me.Lbl94.Size = New System.Drawing.Size(26, 13)
        Me.Lbl94.TabIndex = 82
        Me.Lbl94.Text = "P94"
        '
        'Lbl07
        '
        Me.Lbl07.AutoSize = True
        Me.Lbl07.Location = New System.Drawing.Point(7, 24)
        Me.Lbl07.Name = "Lbl07"
        Me.Lbl07.Size = New System.Drawing.Size(26, 13)
        Me.Lbl07.TabIndex = 80
        Me.Lbl07.Text = "P07"
        '
        'CbbxP07
        '
        Me.CbbxP07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP07.FormattingEnabled = True
        Me.CbbxP07.Items.AddRange(New Object() {"1", "2", "3"})
        Me.CbbxP07.Location = New System.Drawing.Point(57, 18)
        Me.CbbxP07.Name = "CbbxP07"
        Me.CbbxP07.Size = New System.Drawing.Size(106, 21)
        Me.CbbxP07.TabIndex = 0
        '
        'LblP07
        '
        Me.LblP07.AutoSize = True
        Me.LblP07.Location = New System.Drawing.Point(191, 29)
        Me.LblP07.Name = "LblP07"
        Me.LblP07.Size = New System.Drawing.Size(130, 13)
        Me.LblP07.TabIndex = 13
        Me.LblP07.Text = "Anlaufversuche Brenner 1"
        '
        'LblP94
        '
        Me.LblP94.AutoSize = True
        Me.LblP94.Location = New System.Drawing.Point(191, 54)
        Me.LblP94.Name = "LblP94"
        Me.LblP94.Size = New System.Drawing.Size(92, 13)
        Me.LblP94.TabIndex = 15
        Me.LblP94.Text = "s Sicherheitszeit 1"
        '
        'TxtBxP97
        '
        Me.TxtBxP97.Location = New System.Drawing.Point(487, 74)
        Me.TxtBxP97.Name = "TxtBxP97"
        Me.TxtBxP97.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP97.TabIndex = 5
        '
        'LblP95
        '
        Me.LblP95.AutoSize = True
        Me.LblP95.Location = New System.Drawing.Point(191, 81)
        Me.LblP95.Name = "LblP95"
        Me.LblP95.Size = New System.Drawing.Size(126, 13)
        Me.LblP95.TabIndex = 17
        Me.LblP95.Text = "s Flammenstabilisierung 1"
        '
        'LblP97
        '
        Me.LblP97.AutoSize = True
        Me.LblP97.Location = New System.Drawing.Point(620, 81)
        Me.LblP97.Name = "LblP97"
        Me.LblP97.Size = New System.Drawing.Size(126, 13)
        Me.LblP97.TabIndex = 25
        Me.LblP97.Text = "s Flammenstabilisierung 2"
        '
        'TxtBxP94
        '
        Me.TxtBxP94.Location = New System.Drawing.Point(294, 52)
        Me.TxtBxP94.Name = "TxtBxP94"
        Me.TxtBxP94.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP94.TabIndex = 6
        Me.TxtBxP94.Visible = False
        '
        'TxtBxP96
        '
        Me.TxtBxP96.Location = New System.Drawing.Point(748, 47)
        Me.TxtBxP96.Name = "TxtBxP96"
        Me.TxtBxP96.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP96.TabIndex = 7
        Me.TxtBxP96.Visible = False
        '
        'TxtBxP95
        '
        Me.TxtBxP95.Location = New System.Drawing.Point(57, 75)
        Me.TxtBxP95.Name = "TxtBxP95"
        Me.TxtBxP95.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP95.TabIndex = 2
        '
        'LblP96
        '
        Me.LblP96.AutoSize = True
        Me.LblP96.Location = New System.Drawing.Point(620, 55)
        Me.LblP96.Name = "LblP96"
        Me.LblP96.Size = New System.Drawing.Size(92, 13)
        Me.LblP96.TabIndex = 21
        Me.LblP96.Text = "s Sicherheitszeit 2"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.cbbxP09)
        Me.GroupBox13.Controls.Add(Me.CbbxP06)
        Me.GroupBox13.Controls.Add(Me.CbbxP06_dyn)
        Me.GroupBox13.Controls.Add(Me.Lbl06)
        Me.GroupBox13.Controls.Add(Me.LblP06)
        Me.GroupBox13.Controls.Add(Me.TxtBxP09)
        Me.GroupBox13.Controls.Add(Me.Lbl19)
        Me.GroupBox13.Controls.Add(Me.Lbl09)
        Me.GroupBox13.Controls.Add(Me.cbbxP09_dyn)
        Me.GroupBox13.Controls.Add(Me.LblP09)
        Me.GroupBox13.Controls.Add(Me.CbbxP19)
        Me.GroupBox13.Controls.Add(Me.LblP19)
        Me.GroupBox13.Location = New System.Drawing.Point(3, 309)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(829, 101)
        Me.GroupBox13.TabIndex = 3
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Verhalten im Betrieb"
        '
        'cbbxP09
        '
        Me.cbbxP09.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxP09.FormattingEnabled = True
        Me.cbbxP09.Items.AddRange(New Object() {"(0) Aus", "(1) Brenner 1", "(2) Brenner 2", "(3) Brenner 1 & 2", "(4) Brenner 1 max. 5 in 15 Min. ", "(5) Brenner 2 max. 5 in 15 Min. ", "(6) Brenner 1 & 2 max. 5 in 15 Min. "})
        Me.cbbxP09.Location = New System.Drawing.Point(668, 46)
        Me.cbbxP09.Name = "cbbxP09"
        Me.cbbxP09.Size = New System.Drawing.Size(186, 21)
        Me.cbbxP09.TabIndex = 97
        Me.cbbxP09.Visible = False
        '
        'CbbxP06
        '
        Me.CbbxP06.FormattingEnabled = True
        Me.CbbxP06.Items.AddRange(New Object() {"(0) Aus", "(1) frei", "(2) Betrieb intermitterend UVS", "(3) Dauerbetrieb Ionisation/UVD", "(4) frei", "(5) Menox"})
        Me.CbbxP06.Location = New System.Drawing.Point(668, 20)
        Me.CbbxP06.Name = "CbbxP06"
        Me.CbbxP06.Size = New System.Drawing.Size(183, 21)
        Me.CbbxP06.TabIndex = 96
        Me.CbbxP06.Visible = False
        '
        'CbbxP06_dyn
        '
        Me.CbbxP06_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP06_dyn.FormattingEnabled = True
        Me.CbbxP06_dyn.Location = New System.Drawing.Point(58, 16)
        Me.CbbxP06_dyn.Name = "CbbxP06_dyn"
        Me.CbbxP06_dyn.Size = New System.Drawing.Size(307, 21)
        Me.CbbxP06_dyn.TabIndex = 0
        '
        'Lbl06
        '
        Me.Lbl06.AutoSize = True
        Me.Lbl06.Location = New System.Drawing.Point(7, 18)
        Me.Lbl06.Name = "Lbl06"
        Me.Lbl06.Size = New System.Drawing.Size(26, 13)
        Me.Lbl06.TabIndex = 94
        Me.Lbl06.Text = "P06"
        '
        'LblP06
        '
        Me.LblP06.AutoSize = True
        Me.LblP06.Location = New System.Drawing.Point(391, 22)
        Me.LblP06.Name = "LblP06"
        Me.LblP06.Size = New System.Drawing.Size(115, 13)
        Me.LblP06.TabIndex = 93
        Me.LblP06.Text = "Hochtemperaturbetrieb"
        '
        'TxtBxP09
        '
        Me.TxtBxP09.Location = New System.Drawing.Point(511, 46)
        Me.TxtBxP09.Name = "TxtBxP09"
        Me.TxtBxP09.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP09.TabIndex = 82
        Me.TxtBxP09.Visible = False
        '
        'Lbl19
        '
        Me.Lbl19.AutoSize = True
        Me.Lbl19.Location = New System.Drawing.Point(7, 71)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.Size = New System.Drawing.Size(26, 13)
        Me.Lbl19.TabIndex = 81
        Me.Lbl19.Text = "P19"
        '
        'Lbl09
        '
        Me.Lbl09.AutoSize = True
        Me.Lbl09.Location = New System.Drawing.Point(7, 44)
        Me.Lbl09.Name = "Lbl09"
        Me.Lbl09.Size = New System.Drawing.Size(26, 13)
        Me.Lbl09.TabIndex = 80
        Me.Lbl09.Text = "P09"
        '
        'cbbxP09_dyn
        '
        Me.cbbxP09_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxP09_dyn.FormattingEnabled = True
        Me.cbbxP09_dyn.Items.AddRange(New Object() {"(0) Aus", "(1) Brenner 1", "(2) Brenner 2", "(3) Brenner 1 & 2", "(4) Brenner 1 max. 5 in 15 Min. ", "(5) Brenner 2 max. 5 in 15 Min. ", "(6) Brenner 1 & 2 max. 5 in 15 Min. "})
        Me.cbbxP09_dyn.Location = New System.Drawing.Point(58, 42)
        Me.cbbxP09_dyn.Name = "cbbxP09_dyn"
        Me.cbbxP09_dyn.Size = New System.Drawing.Size(308, 21)
        Me.cbbxP09_dyn.TabIndex = 1
        '
        'LblP09
        '
        Me.LblP09.AutoSize = True
        Me.LblP09.Location = New System.Drawing.Point(391, 50)
        Me.LblP09.Name = "LblP09"
        Me.LblP09.Size = New System.Drawing.Size(70, 13)
        Me.LblP09.TabIndex = 23
        Me.LblP09.Text = "Wiederanlauf"
        '
        'CbbxP19
        '
        Me.CbbxP19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP19.FormattingEnabled = True
        Me.CbbxP19.Items.AddRange(New Object() {"1", "2"})
        Me.CbbxP19.Location = New System.Drawing.Point(58, 68)
        Me.CbbxP19.Name = "CbbxP19"
        Me.CbbxP19.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP19.TabIndex = 2
        '
        'LblP19
        '
        Me.LblP19.AutoSize = True
        Me.LblP19.Location = New System.Drawing.Point(391, 76)
        Me.LblP19.Name = "LblP19"
        Me.LblP19.Size = New System.Drawing.Size(119, 13)
        Me.LblP19.TabIndex = 28
        Me.LblP19.Text = "s Sicherheitszeit Betrieb"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Lbl02)
        Me.GroupBox12.Controls.Add(Me.TxtBxP02)
        Me.GroupBox12.Controls.Add(Me.LblP02)
        Me.GroupBox12.Controls.Add(Me.CbbxP04)
        Me.GroupBox12.Controls.Add(Me.Lbl01)
        Me.GroupBox12.Controls.Add(Me.Lbl04)
        Me.GroupBox12.Controls.Add(Me.TxtBxP01)
        Me.GroupBox12.Controls.Add(Me.CbbxP04_dyn)
        Me.GroupBox12.Controls.Add(Me.LblP04)
        Me.GroupBox12.Controls.Add(Me.LblP01)
        Me.GroupBox12.Location = New System.Drawing.Point(3, 92)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(829, 80)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Flammenüberwachung"
        '
        'Lbl02
        '
        Me.Lbl02.AutoSize = True
        Me.Lbl02.Location = New System.Drawing.Point(434, 51)
        Me.Lbl02.Name = "Lbl02"
        Me.Lbl02.Size = New System.Drawing.Size(26, 13)
        Me.Lbl02.TabIndex = 85
        Me.Lbl02.Text = "P02"
        '
        'TxtBxP02
        '
        Me.TxtBxP02.Location = New System.Drawing.Point(486, 48)
        Me.TxtBxP02.Name = "TxtBxP02"
        Me.TxtBxP02.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP02.TabIndex = 2
        '
        'LblP02
        '
        Me.LblP02.AutoSize = True
        Me.LblP02.Location = New System.Drawing.Point(617, 55)
        Me.LblP02.Name = "LblP02"
        Me.LblP02.Size = New System.Drawing.Size(114, 13)
        Me.LblP02.TabIndex = 84
        Me.LblP02.Text = "µA Abschaltschwelle 2"
        '
        'CbbxP04
        '
        Me.CbbxP04.FormattingEnabled = True
        Me.CbbxP04.Items.AddRange(New Object() {"(0) Ionisation ", "(1) UVS", "(2) UVD", "(3) Ionisation 1 und UVS 2", "(4) Ionisation 1 und UVD 2", "(5) UVS 1 und Ionisation 2", "(6) UVS 1 und UVD 2", "(7) UVD 1 und Ionisation 2", "(8) UVD 1 und UVS 2"})
        Me.CbbxP04.Location = New System.Drawing.Point(669, 18)
        Me.CbbxP04.Name = "CbbxP04"
        Me.CbbxP04.Size = New System.Drawing.Size(183, 21)
        Me.CbbxP04.TabIndex = 82
        Me.CbbxP04.Visible = False
        '
        'Lbl01
        '
        Me.Lbl01.AutoSize = True
        Me.Lbl01.Location = New System.Drawing.Point(7, 48)
        Me.Lbl01.Name = "Lbl01"
        Me.Lbl01.Size = New System.Drawing.Size(26, 13)
        Me.Lbl01.TabIndex = 81
        Me.Lbl01.Text = "P01"
        '
        'Lbl04
        '
        Me.Lbl04.AutoSize = True
        Me.Lbl04.Location = New System.Drawing.Point(7, 22)
        Me.Lbl04.Name = "Lbl04"
        Me.Lbl04.Size = New System.Drawing.Size(26, 13)
        Me.Lbl04.TabIndex = 80
        Me.Lbl04.Text = "P04"
        '
        'TxtBxP01
        '
        Me.TxtBxP01.Location = New System.Drawing.Point(58, 46)
        Me.TxtBxP01.Name = "TxtBxP01"
        Me.TxtBxP01.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP01.TabIndex = 1
        '
        'CbbxP04_dyn
        '
        Me.CbbxP04_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP04_dyn.FormattingEnabled = True
        Me.CbbxP04_dyn.Location = New System.Drawing.Point(58, 18)
        Me.CbbxP04_dyn.Name = "CbbxP04_dyn"
        Me.CbbxP04_dyn.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP04_dyn.TabIndex = 0
        '
        'LblP04
        '
        Me.LblP04.AutoSize = True
        Me.LblP04.Location = New System.Drawing.Point(391, 26)
        Me.LblP04.Name = "LblP04"
        Me.LblP04.Size = New System.Drawing.Size(114, 13)
        Me.LblP04.TabIndex = 11
        Me.LblP04.Text = "Flammenüberwachung"
        '
        'LblP01
        '
        Me.LblP01.AutoSize = True
        Me.LblP01.Location = New System.Drawing.Point(190, 52)
        Me.LblP01.Name = "LblP01"
        Me.LblP01.Size = New System.Drawing.Size(114, 13)
        Me.LblP01.TabIndex = 27
        Me.LblP01.Text = "µA Abschaltschwelle 1"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.cbbxP78)
        Me.GroupBox11.Controls.Add(Me.Lbl79)
        Me.GroupBox11.Controls.Add(Me.Lbl78)
        Me.GroupBox11.Controls.Add(Me.cbbxP78_dyn)
        Me.GroupBox11.Controls.Add(Me.LblP79)
        Me.GroupBox11.Controls.Add(Me.LblP78)
        Me.GroupBox11.Controls.Add(Me.CbbxP79)
        Me.GroupBox11.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(829, 80)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Applikation"
        '
        'cbbxP78
        '
        Me.cbbxP78.FormattingEnabled = True
        Me.cbbxP78.Items.AddRange(New Object() {"(0) Brenner 1", "(1) Brenner 1 mit Zündgas", "(2) Brenner 1 & Brenner 2", "(3) Brenner 1 & Brenner 2 mit Zündgas", "(4) Zweistufiger Brenner 1", "(5) Brenner 1 & zweistufiger Brenner 2", "(6) frei", "(7) frei", "(8) frei", "(9) frei", "(10) frei", "(11) Menox 1/0 und Brenner 1/0", "(12) Menox 1/0 und Brenner L/H/O", "(13) Menox 1/0 mit 2 Gaswegen", "(14) Menox  L/H/O mit 2 Gaswegen"})
        Me.cbbxP78.Location = New System.Drawing.Point(670, 18)
        Me.cbbxP78.Name = "cbbxP78"
        Me.cbbxP78.Size = New System.Drawing.Size(183, 21)
        Me.cbbxP78.TabIndex = 80
        Me.cbbxP78.Visible = False
        '
        'Lbl79
        '
        Me.Lbl79.AutoSize = True
        Me.Lbl79.Location = New System.Drawing.Point(7, 48)
        Me.Lbl79.Name = "Lbl79"
        Me.Lbl79.Size = New System.Drawing.Size(26, 13)
        Me.Lbl79.TabIndex = 79
        Me.Lbl79.Text = "P79"
        '
        'Lbl78
        '
        Me.Lbl78.AutoSize = True
        Me.Lbl78.Location = New System.Drawing.Point(7, 22)
        Me.Lbl78.Name = "Lbl78"
        Me.Lbl78.Size = New System.Drawing.Size(26, 13)
        Me.Lbl78.TabIndex = 78
        Me.Lbl78.Text = "P78"
        '
        'cbbxP78_dyn
        '
        Me.cbbxP78_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxP78_dyn.FormattingEnabled = True
        Me.cbbxP78_dyn.Location = New System.Drawing.Point(58, 18)
        Me.cbbxP78_dyn.Name = "cbbxP78_dyn"
        Me.cbbxP78_dyn.Size = New System.Drawing.Size(308, 21)
        Me.cbbxP78_dyn.TabIndex = 0
        '
        'LblP79
        '
        Me.LblP79.AutoSize = True
        Me.LblP79.Location = New System.Drawing.Point(391, 53)
        Me.LblP79.Name = "LblP79"
        Me.LblP79.Size = New System.Drawing.Size(68, 13)
        Me.LblP79.TabIndex = 77
        Me.LblP79.Text = "Zündbrenner"
        '
        'LblP78
        '
        Me.LblP78.AutoSize = True
        Me.LblP78.Location = New System.Drawing.Point(391, 26)
        Me.LblP78.Name = "LblP78"
        Me.LblP78.Size = New System.Drawing.Size(95, 13)
        Me.LblP78.TabIndex = 76
        Me.LblP78.Text = "Brennerapplikation"
        '
        'CbbxP79
        '
        Me.CbbxP79.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP79.FormattingEnabled = True
        Me.CbbxP79.Items.AddRange(New Object() {"(0) Mit Abschaltung", "(1) Im Dauerbetrieb"})
        Me.CbbxP79.Location = New System.Drawing.Point(58, 46)
        Me.CbbxP79.Name = "CbbxP79"
        Me.CbbxP79.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP79.TabIndex = 1
        '
        'TbPgLimits
        '
        Me.TbPgLimits.Controls.Add(Me.GroupBox10)
        Me.TbPgLimits.Location = New System.Drawing.Point(4, 22)
        Me.TbPgLimits.Name = "TbPgLimits"
        Me.TbPgLimits.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgLimits.Size = New System.Drawing.Size(838, 526)
        Me.TbPgLimits.TabIndex = 0
        Me.TbPgLimits.Text = "Limits"
        Me.TbPgLimits.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Lbl16)
        Me.GroupBox10.Controls.Add(Me.LblP16)
        Me.GroupBox10.Controls.Add(Me.CbbxP16)
        Me.GroupBox10.Controls.Add(Me.Lbl15)
        Me.GroupBox10.Controls.Add(Me.LblP15)
        Me.GroupBox10.Controls.Add(Me.CbbxP15)
        Me.GroupBox10.Location = New System.Drawing.Point(3, 7)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(829, 91)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        '
        'Lbl16
        '
        Me.Lbl16.AutoSize = True
        Me.Lbl16.Location = New System.Drawing.Point(6, 48)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.Size = New System.Drawing.Size(26, 13)
        Me.Lbl16.TabIndex = 86
        Me.Lbl16.Text = "P16"
        '
        'LblP16
        '
        Me.LblP16.AutoSize = True
        Me.LblP16.Location = New System.Drawing.Point(390, 53)
        Me.LblP16.Name = "LblP16"
        Me.LblP16.Size = New System.Drawing.Size(152, 13)
        Me.LblP16.TabIndex = 85
        Me.LblP16.Text = "Luftmangelsicherung verzögert"
        '
        'CbbxP16
        '
        Me.CbbxP16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP16.FormattingEnabled = True
        Me.CbbxP16.Items.AddRange(New Object() {"(0) Aus", "(1) Ein"})
        Me.CbbxP16.Location = New System.Drawing.Point(57, 46)
        Me.CbbxP16.Name = "CbbxP16"
        Me.CbbxP16.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP16.TabIndex = 1
        '
        'Lbl15
        '
        Me.Lbl15.AutoSize = True
        Me.Lbl15.Location = New System.Drawing.Point(6, 22)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.Size = New System.Drawing.Size(26, 13)
        Me.Lbl15.TabIndex = 83
        Me.Lbl15.Text = "P15"
        '
        'LblP15
        '
        Me.LblP15.AutoSize = True
        Me.LblP15.Location = New System.Drawing.Point(390, 26)
        Me.LblP15.Name = "LblP15"
        Me.LblP15.Size = New System.Drawing.Size(105, 13)
        Me.LblP15.TabIndex = 7
        Me.LblP15.Text = "Luftmangelsicherung"
        '
        'CbbxP15
        '
        Me.CbbxP15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP15.FormattingEnabled = True
        Me.CbbxP15.Items.AddRange(New Object() {"(0) Funktion Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.CbbxP15.Location = New System.Drawing.Point(57, 18)
        Me.CbbxP15.Name = "CbbxP15"
        Me.CbbxP15.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP15.TabIndex = 0
        '
        'TbPgAir
        '
        Me.TbPgAir.Controls.Add(Me.GrpBxP3x)
        Me.TbPgAir.Controls.Add(Me.GrpBxP4x)
        Me.TbPgAir.Controls.Add(Me.GrpBxP28)
        Me.TbPgAir.Location = New System.Drawing.Point(4, 22)
        Me.TbPgAir.Name = "TbPgAir"
        Me.TbPgAir.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgAir.Size = New System.Drawing.Size(838, 526)
        Me.TbPgAir.TabIndex = 2
        Me.TbPgAir.Text = "Luft"
        Me.TbPgAir.UseVisualStyleBackColor = True
        '
        'GrpBxP3x
        '
        Me.GrpBxP3x.Controls.Add(Me.Lbl39)
        Me.GrpBxP3x.Controls.Add(Me.TxtBxP39)
        Me.GrpBxP3x.Controls.Add(Me.LblP39)
        Me.GrpBxP3x.Controls.Add(Me.Lbl36)
        Me.GrpBxP3x.Controls.Add(Me.Lbl35)
        Me.GrpBxP3x.Controls.Add(Me.Lbl34)
        Me.GrpBxP3x.Controls.Add(Me.CbbxP35)
        Me.GrpBxP3x.Controls.Add(Me.LblP35)
        Me.GrpBxP3x.Controls.Add(Me.TxtBxP36)
        Me.GrpBxP3x.Controls.Add(Me.LblP36)
        Me.GrpBxP3x.Controls.Add(Me.TxtBxP34)
        Me.GrpBxP3x.Controls.Add(Me.LblP34)
        Me.GrpBxP3x.Location = New System.Drawing.Point(3, 61)
        Me.GrpBxP3x.Name = "GrpBxP3x"
        Me.GrpBxP3x.Size = New System.Drawing.Size(829, 130)
        Me.GrpBxP3x.TabIndex = 2
        Me.GrpBxP3x.TabStop = False
        Me.GrpBxP3x.Text = "Spülung"
        '
        'Lbl39
        '
        Me.Lbl39.AutoSize = True
        Me.Lbl39.Location = New System.Drawing.Point(6, 102)
        Me.Lbl39.Name = "Lbl39"
        Me.Lbl39.Size = New System.Drawing.Size(26, 13)
        Me.Lbl39.TabIndex = 91
        Me.Lbl39.Text = "P39"
        '
        'TxtBxP39
        '
        Me.TxtBxP39.Location = New System.Drawing.Point(55, 99)
        Me.TxtBxP39.Name = "TxtBxP39"
        Me.TxtBxP39.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP39.TabIndex = 3
        '
        'LblP39
        '
        Me.LblP39.AutoSize = True
        Me.LblP39.Location = New System.Drawing.Point(186, 106)
        Me.LblP39.Name = "LblP39"
        Me.LblP39.Size = New System.Drawing.Size(90, 13)
        Me.LblP39.TabIndex = 90
        Me.LblP39.Text = "s Luftnachlaufzeit"
        '
        'Lbl36
        '
        Me.Lbl36.AutoSize = True
        Me.Lbl36.Location = New System.Drawing.Point(6, 73)
        Me.Lbl36.Name = "Lbl36"
        Me.Lbl36.Size = New System.Drawing.Size(26, 13)
        Me.Lbl36.TabIndex = 87
        Me.Lbl36.Text = "P36"
        '
        'Lbl35
        '
        Me.Lbl35.AutoSize = True
        Me.Lbl35.Location = New System.Drawing.Point(6, 46)
        Me.Lbl35.Name = "Lbl35"
        Me.Lbl35.Size = New System.Drawing.Size(26, 13)
        Me.Lbl35.TabIndex = 86
        Me.Lbl35.Text = "P35"
        '
        'Lbl34
        '
        Me.Lbl34.AutoSize = True
        Me.Lbl34.Location = New System.Drawing.Point(6, 20)
        Me.Lbl34.Name = "Lbl34"
        Me.Lbl34.Size = New System.Drawing.Size(26, 13)
        Me.Lbl34.TabIndex = 85
        Me.Lbl34.Text = "P34"
        '
        'CbbxP35
        '
        Me.CbbxP35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP35.FormattingEnabled = True
        Me.CbbxP35.Items.AddRange(New Object() {"(0) Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.CbbxP35.Location = New System.Drawing.Point(55, 44)
        Me.CbbxP35.Name = "CbbxP35"
        Me.CbbxP35.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP35.TabIndex = 1
        '
        'LblP35
        '
        Me.LblP35.AutoSize = True
        Me.LblP35.Location = New System.Drawing.Point(388, 52)
        Me.LblP35.Name = "LblP35"
        Me.LblP35.Size = New System.Drawing.Size(118, 13)
        Me.LblP35.TabIndex = 19
        Me.LblP35.Text = "Luftströmung Vorspülen"
        '
        'TxtBxP36
        '
        Me.TxtBxP36.Location = New System.Drawing.Point(55, 71)
        Me.TxtBxP36.Name = "TxtBxP36"
        Me.TxtBxP36.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP36.TabIndex = 2
        '
        'LblP36
        '
        Me.LblP36.AutoSize = True
        Me.LblP36.Location = New System.Drawing.Point(186, 78)
        Me.LblP36.Name = "LblP36"
        Me.LblP36.Size = New System.Drawing.Size(81, 13)
        Me.LblP36.TabIndex = 31
        Me.LblP36.Text = "s Luftvorlaufzeit"
        '
        'TxtBxP34
        '
        Me.TxtBxP34.Location = New System.Drawing.Point(55, 18)
        Me.TxtBxP34.Name = "TxtBxP34"
        Me.TxtBxP34.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP34.TabIndex = 0
        '
        'LblP34
        '
        Me.LblP34.AutoSize = True
        Me.LblP34.Location = New System.Drawing.Point(186, 26)
        Me.LblP34.Name = "LblP34"
        Me.LblP34.Size = New System.Drawing.Size(66, 13)
        Me.LblP34.TabIndex = 29
        Me.LblP34.Text = "s Vorspülzeit"
        '
        'GrpBxP4x
        '
        Me.GrpBxP4x.Controls.Add(Me.Lbl50)
        Me.GrpBxP4x.Controls.Add(Me.LblP50)
        Me.GrpBxP4x.Controls.Add(Me.CbbxP50)
        Me.GrpBxP4x.Controls.Add(Me.Lbl49)
        Me.GrpBxP4x.Controls.Add(Me.LblP49)
        Me.GrpBxP4x.Controls.Add(Me.CbbxP49)
        Me.GrpBxP4x.Controls.Add(Me.Lbl48)
        Me.GrpBxP4x.Controls.Add(Me.LblP48)
        Me.GrpBxP4x.Controls.Add(Me.CbBxP48)
        Me.GrpBxP4x.Controls.Add(Me.Lbl44)
        Me.GrpBxP4x.Controls.Add(Me.Lbl43)
        Me.GrpBxP4x.Controls.Add(Me.Lbl42)
        Me.GrpBxP4x.Controls.Add(Me.Lbl41)
        Me.GrpBxP4x.Controls.Add(Me.Lbl40)
        Me.GrpBxP4x.Controls.Add(Me.CbbxP40)
        Me.GrpBxP4x.Controls.Add(Me.LblP40)
        Me.GrpBxP4x.Controls.Add(Me.LblP43)
        Me.GrpBxP4x.Controls.Add(Me.CbbxP41)
        Me.GrpBxP4x.Controls.Add(Me.CbbxP43)
        Me.GrpBxP4x.Controls.Add(Me.LblP41)
        Me.GrpBxP4x.Controls.Add(Me.TxtBxP44)
        Me.GrpBxP4x.Controls.Add(Me.LblP42)
        Me.GrpBxP4x.Controls.Add(Me.LblP44)
        Me.GrpBxP4x.Controls.Add(Me.TxtBxP42)
        Me.GrpBxP4x.Location = New System.Drawing.Point(3, 197)
        Me.GrpBxP4x.Name = "GrpBxP4x"
        Me.GrpBxP4x.Size = New System.Drawing.Size(829, 251)
        Me.GrpBxP4x.TabIndex = 1
        Me.GrpBxP4x.TabStop = False
        Me.GrpBxP4x.Text = "Leistungssteuerung"
        '
        'Lbl50
        '
        Me.Lbl50.AutoSize = True
        Me.Lbl50.Location = New System.Drawing.Point(6, 206)
        Me.Lbl50.Name = "Lbl50"
        Me.Lbl50.Size = New System.Drawing.Size(26, 13)
        Me.Lbl50.TabIndex = 97
        Me.Lbl50.Text = "P50"
        '
        'LblP50
        '
        Me.LblP50.AutoSize = True
        Me.LblP50.Location = New System.Drawing.Point(388, 210)
        Me.LblP50.Name = "LblP50"
        Me.LblP50.Size = New System.Drawing.Size(106, 13)
        Me.LblP50.TabIndex = 96
        Me.LblP50.Text = "Luftaktor bei Störung"
        '
        'CbbxP50
        '
        Me.CbbxP50.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP50.FormattingEnabled = True
        Me.CbbxP50.Items.AddRange(New Object() {"(0) Nicht ansteuerbar", "(1) Extern ansteuerbar"})
        Me.CbbxP50.Location = New System.Drawing.Point(55, 203)
        Me.CbbxP50.Name = "CbbxP50"
        Me.CbbxP50.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP50.TabIndex = 7
        '
        'Lbl49
        '
        Me.Lbl49.AutoSize = True
        Me.Lbl49.Location = New System.Drawing.Point(6, 180)
        Me.Lbl49.Name = "Lbl49"
        Me.Lbl49.Size = New System.Drawing.Size(26, 13)
        Me.Lbl49.TabIndex = 94
        Me.Lbl49.Text = "P49"
        '
        'LblP49
        '
        Me.LblP49.AutoSize = True
        Me.LblP49.Location = New System.Drawing.Point(388, 184)
        Me.LblP49.Name = "LblP49"
        Me.LblP49.Size = New System.Drawing.Size(107, 13)
        Me.LblP49.TabIndex = 93
        Me.LblP49.Text = "Luftaktor beim Anlauf"
        '
        'CbbxP49
        '
        Me.CbbxP49.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP49.FormattingEnabled = True
        Me.CbbxP49.Items.AddRange(New Object() {"(0) Nicht ansteuerbar", "(1) Extern ansteuerbar"})
        Me.CbbxP49.Location = New System.Drawing.Point(55, 176)
        Me.CbbxP49.Name = "CbbxP49"
        Me.CbbxP49.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP49.TabIndex = 6
        '
        'Lbl48
        '
        Me.Lbl48.AutoSize = True
        Me.Lbl48.Location = New System.Drawing.Point(6, 154)
        Me.Lbl48.Name = "Lbl48"
        Me.Lbl48.Size = New System.Drawing.Size(26, 13)
        Me.Lbl48.TabIndex = 91
        Me.Lbl48.Text = "P48"
        '
        'LblP48
        '
        Me.LblP48.AutoSize = True
        Me.LblP48.Location = New System.Drawing.Point(388, 158)
        Me.LblP48.Name = "LblP48"
        Me.LblP48.Size = New System.Drawing.Size(96, 13)
        Me.LblP48.TabIndex = 90
        Me.LblP48.Text = "Luftaktorsteuerung"
        '
        'CbBxP48
        '
        Me.CbBxP48.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxP48.FormattingEnabled = True
        Me.CbBxP48.Items.AddRange(New Object() {"(0) Öffnet bei ext. Ansteuerung", "(1) Öffnet mit Gasstufe 1", "(2) Öffnet mit Gasstufe 2", "(3) Regelfreigabe Betrieb/Standby", "(4) Öffnet mit V4 Zündbrenner"})
        Me.CbBxP48.Location = New System.Drawing.Point(55, 150)
        Me.CbBxP48.Name = "CbBxP48"
        Me.CbBxP48.Size = New System.Drawing.Size(308, 21)
        Me.CbBxP48.TabIndex = 5
        '
        'Lbl44
        '
        Me.Lbl44.AutoSize = True
        Me.Lbl44.Location = New System.Drawing.Point(6, 127)
        Me.Lbl44.Name = "Lbl44"
        Me.Lbl44.Size = New System.Drawing.Size(26, 13)
        Me.Lbl44.TabIndex = 88
        Me.Lbl44.Text = "P44"
        '
        'Lbl43
        '
        Me.Lbl43.AutoSize = True
        Me.Lbl43.Location = New System.Drawing.Point(6, 102)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.Size = New System.Drawing.Size(26, 13)
        Me.Lbl43.TabIndex = 87
        Me.Lbl43.Text = "P43"
        '
        'Lbl42
        '
        Me.Lbl42.AutoSize = True
        Me.Lbl42.Location = New System.Drawing.Point(6, 75)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.Size = New System.Drawing.Size(26, 13)
        Me.Lbl42.TabIndex = 86
        Me.Lbl42.Text = "P42"
        '
        'Lbl41
        '
        Me.Lbl41.AutoSize = True
        Me.Lbl41.Location = New System.Drawing.Point(6, 48)
        Me.Lbl41.Name = "Lbl41"
        Me.Lbl41.Size = New System.Drawing.Size(26, 13)
        Me.Lbl41.TabIndex = 85
        Me.Lbl41.Text = "P41"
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
        'CbbxP40
        '
        Me.CbbxP40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP40.FormattingEnabled = True
        Me.CbbxP40.Items.AddRange(New Object() {"(0) Aus", "(1) Mit IC 20", "(2) Mit IC 40", "(3) Mit RBW", "(4) --", "(5) Luftventil "})
        Me.CbbxP40.Location = New System.Drawing.Point(55, 18)
        Me.CbbxP40.Name = "CbbxP40"
        Me.CbbxP40.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP40.TabIndex = 0
        '
        'LblP40
        '
        Me.LblP40.AutoSize = True
        Me.LblP40.Location = New System.Drawing.Point(388, 26)
        Me.LblP40.Name = "LblP40"
        Me.LblP40.Size = New System.Drawing.Size(99, 13)
        Me.LblP40.TabIndex = 23
        Me.LblP40.Text = "Leistungssteuerung"
        '
        'LblP43
        '
        Me.LblP43.AutoSize = True
        Me.LblP43.Location = New System.Drawing.Point(388, 106)
        Me.LblP43.Name = "LblP43"
        Me.LblP43.Size = New System.Drawing.Size(87, 13)
        Me.LblP43.TabIndex = 43
        Me.LblP43.Text = "Kleinlastnachlauf"
        '
        'CbbxP41
        '
        Me.CbbxP41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP41.FormattingEnabled = True
        Me.CbbxP41.Items.AddRange(New Object() {"(0) Aus, Abfrage der Leistungen", "(1) Ein, bis Min./Max. Leistung", "(2) Ein, bis Max. Leistung", "(3) Ein, bis Min. Leistung"})
        Me.CbbxP41.Location = New System.Drawing.Point(55, 46)
        Me.CbbxP41.Name = "CbbxP41"
        Me.CbbxP41.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP41.TabIndex = 1
        '
        'CbbxP43
        '
        Me.CbbxP43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP43.FormattingEnabled = True
        Me.CbbxP43.Items.AddRange(New Object() {"(0) Aus", "(1) Bis minimale Leistung", "(2) 1s", "(3) 2s", "(4) 3s", "(5) 4s", "(6) 5s", "(7) 10s", "(8) 20s", "(9) 30s", "(10) 40s"})
        Me.CbbxP43.Location = New System.Drawing.Point(55, 98)
        Me.CbbxP43.Name = "CbbxP43"
        Me.CbbxP43.Size = New System.Drawing.Size(308, 21)
        Me.CbbxP43.TabIndex = 3
        '
        'LblP41
        '
        Me.LblP41.AutoSize = True
        Me.LblP41.Location = New System.Drawing.Point(388, 53)
        Me.LblP41.Name = "LblP41"
        Me.LblP41.Size = New System.Drawing.Size(83, 13)
        Me.LblP41.TabIndex = 25
        Me.LblP41.Text = "Laufzeitauswahl"
        '
        'TxtBxP44
        '
        Me.TxtBxP44.Location = New System.Drawing.Point(55, 124)
        Me.TxtBxP44.Name = "TxtBxP44"
        Me.TxtBxP44.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP44.TabIndex = 4
        '
        'LblP42
        '
        Me.LblP42.AutoSize = True
        Me.LblP42.Location = New System.Drawing.Point(186, 78)
        Me.LblP42.Name = "LblP42"
        Me.LblP42.Size = New System.Drawing.Size(52, 13)
        Me.LblP42.TabIndex = 33
        Me.LblP42.Text = "s Laufzeit"
        '
        'LblP44
        '
        Me.LblP44.AutoSize = True
        Me.LblP44.Location = New System.Drawing.Point(186, 131)
        Me.LblP44.Name = "LblP44"
        Me.LblP44.Size = New System.Drawing.Size(165, 13)
        Me.LblP44.TabIndex = 35
        Me.LblP44.Text = "s Verzögerungszeit Regelfreigabe"
        '
        'TxtBxP42
        '
        Me.TxtBxP42.Location = New System.Drawing.Point(55, 72)
        Me.TxtBxP42.Name = "TxtBxP42"
        Me.TxtBxP42.Size = New System.Drawing.Size(106, 20)
        Me.TxtBxP42.TabIndex = 2
        '
        'GrpBxP28
        '
        Me.GrpBxP28.Controls.Add(Me.Lbl28)
        Me.GrpBxP28.Controls.Add(Me.TxtBxP28)
        Me.GrpBxP28.Controls.Add(Me.LblP28)
    End Sub

End Class
